Partial Class frmClingJSJ_YN
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Label1.TabIndex = 169
        Me.Label1.Text = "建筑物层高(m)"
        Me.XtraTabPage4.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage4.Controls.Add(Me.PictureEdit1)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(778, 591)
        Me.XtraTabPage4.Text = "架体参数"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.TextEdit9)
        Me.GroupControl9.Controls.Add(Me.Label6)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl9.Controls.Add(Me.Label5)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl9.Controls.Add(Me.Label4)
        Me.GroupControl9.Controls.Add(Me.TextEdit4)
        Me.GroupControl9.Controls.Add(Me.Label3)
        Me.GroupControl9.Controls.Add(Me.TextEdit35)
        Me.GroupControl9.Controls.Add(Me.Label56)
        Me.GroupControl9.Controls.Add(Me.TextEdit34)
        Me.GroupControl9.Controls.Add(Me.Label55)
        Me.GroupControl9.Controls.Add(Me.TextEdit7)
        Me.GroupControl9.Controls.Add(Me.Label10)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl9.Controls.Add(Me.Label54)
        Me.GroupControl9.Controls.Add(Me.TextEdit33)
        Me.GroupControl9.Controls.Add(Me.Label53)
        Me.GroupControl9.Location = New System.Drawing.Point(8, 3)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(310, 281)
        Me.GroupControl9.TabIndex = 182
        Me.GroupControl9.Text = "竖向主框架参数"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = "0.14"
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(213, 111)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 193
        Me.TextEdit9.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit9.ToolTipController = Me.ToolTipController1
        Me.TextEdit9.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 12)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "导轨双内杆之间距离(m)"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "Φ25圆钢"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(171, 194)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit5.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit5.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit5.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Φ22圆钢", "Φ24圆钢", "Φ25圆钢", "Φ28圆钢", "Φ30圆钢"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(122, 18)
        Me.ComboBoxEdit5.TabIndex = 192
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 12)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "导轨小横杆和斜杆截面属性"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "Φ48×3.25"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(171, 140)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(122, 18)
        Me.ComboBoxEdit1.TabIndex = 190
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(10, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "导轨内杆截面属性"
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = "50.8"
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(213, 220)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit4.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit4.TabIndex = 187
        Me.TextEdit4.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit4.ToolTipController = Me.ToolTipController1
        Me.TextEdit4.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 12)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "立杆单位长度自重(N/m)"
        '
        'TextEdit35
        '
        Me.TextEdit35.EditValue = "0.50"
        Me.TextEdit35.EnterMoveNextControl = True
        Me.TextEdit35.Location = New System.Drawing.Point(213, 84)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit35.Properties.Appearance.Options.UseFont = True
        Me.TextEdit35.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit35.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit35.Properties.Mask.EditMask = "f"
        Me.TextEdit35.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit35.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit35.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit35.TabIndex = 185
        Me.TextEdit35.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit35.ToolTipController = Me.ToolTipController1
        Me.TextEdit35.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(10, 87)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(95, 12)
        Me.Label56.TabIndex = 186
        Me.Label56.Text = "导轨框架跨度(m)"
        '
        'TextEdit34
        '
        Me.TextEdit34.EditValue = "0.20"
        Me.TextEdit34.EnterMoveNextControl = True
        Me.TextEdit34.Location = New System.Drawing.Point(213, 57)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit34.Properties.Appearance.Options.UseFont = True
        Me.TextEdit34.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit34.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit34.Properties.Mask.EditMask = "f"
        Me.TextEdit34.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit34.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit34.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit34.TabIndex = 183
        Me.TextEdit34.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit34.ToolTipController = Me.ToolTipController1
        Me.TextEdit34.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(10, 59)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 12)
        Me.Label55.TabIndex = 184
        Me.Label55.Text = "导轨框架宽度(m)"
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = "2.5"
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(213, 248)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit7.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit7.TabIndex = 181
        Me.TextEdit7.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.ToolTipController = Me.ToolTipController1
        Me.TextEdit7.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 251)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 12)
        Me.Label10.TabIndex = 182
        Me.Label10.Text = "立杆长度(m)"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "60×40×2.5方钢管"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(171, 167)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"80×40×3方钢管", "60×40×2.5方钢管", "60×30×3方钢管", "40×20×3方钢管", "30×20×3方钢管"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(122, 18)
        Me.ComboBoxEdit3.TabIndex = 180
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(10, 170)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(101, 12)
        Me.Label54.TabIndex = 172
        Me.Label54.Text = "导轨外杆截面属性"
        '
        'TextEdit33
        '
        Me.TextEdit33.EditValue = "11.00"
        Me.TextEdit33.EnterMoveNextControl = True
        Me.TextEdit33.Location = New System.Drawing.Point(213, 30)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit33.Properties.Appearance.Options.UseFont = True
        Me.TextEdit33.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit33.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit33.Properties.Mask.EditMask = "f"
        Me.TextEdit33.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit33.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit33.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit33.TabIndex = 170
        Me.TextEdit33.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit33.ToolTipController = Me.ToolTipController1
        Me.TextEdit33.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(10, 33)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(95, 12)
        Me.Label53.TabIndex = 171
        Me.Label53.Text = "标准导轨长度(m)"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(324, 3)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit1.Size = New System.Drawing.Size(451, 584)
        Me.PictureEdit1.TabIndex = 181
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl4.Controls.Add(Me.TextEdit37)
        Me.GroupControl4.Controls.Add(Me.Label58)
        Me.GroupControl4.Controls.Add(Me.Label59)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl4.Controls.Add(Me.TextEdit8)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Location = New System.Drawing.Point(8, 290)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(310, 297)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "水平桁架参数"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "40×20×3方钢管"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(171, 108)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"80×40×3方钢管", "60×30×3方钢管", "40×20×3方钢管", "30×20×3方钢管"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(128, 18)
        Me.ComboBoxEdit4.TabIndex = 180
        '
        'TextEdit37
        '
        Me.TextEdit37.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit37.EnterMoveNextControl = True
        Me.TextEdit37.Location = New System.Drawing.Point(220, 80)
        Me.TextEdit37.Name = "TextEdit37"
        Me.TextEdit37.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit37.Properties.Appearance.Options.UseFont = True
        Me.TextEdit37.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit37.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit37.Properties.Mask.EditMask = "f"
        Me.TextEdit37.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit37.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit37.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit37.TabIndex = 179
        Me.TextEdit37.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit37.ToolTipController = Me.ToolTipController1
        Me.TextEdit37.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(10, 84)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(83, 12)
        Me.Label58.TabIndex = 181
        Me.Label58.Text = "小桁架宽度(m)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(10, 111)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(113, 12)
        Me.Label59.TabIndex = 182
        Me.Label59.Text = "小桁架杆件截面属性"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "40×20×3方钢管"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(171, 55)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"80×40×3方钢管", "60×30×3方钢管", "40×20×3方钢管", "30×20×3方钢管"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(128, 18)
        Me.ComboBoxEdit2.TabIndex = 3
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(220, 28)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit8.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit8.TabIndex = 1
        Me.TextEdit8.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.ToolTipController = Me.ToolTipController1
        Me.TextEdit8.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 177
        Me.Label9.Text = "桁架宽度(m)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 12)
        Me.Label8.TabIndex = 178
        Me.Label8.Text = "桁架杆件截面属性"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.PictureEdit2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(778, 591)
        Me.XtraTabPage2.Text = "附墙支承结构"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(332, 5)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit2.Size = New System.Drawing.Size(443, 583)
        Me.PictureEdit2.TabIndex = 182
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TextEdit12)
        Me.GroupControl6.Controls.Add(Me.TextEdit11)
        Me.GroupControl6.Controls.Add(Me.TextEdit10)
        Me.GroupControl6.Controls.Add(Me.Label23)
        Me.GroupControl6.Controls.Add(Me.TextEdit21)
        Me.GroupControl6.Controls.Add(Me.TextEdit22)
        Me.GroupControl6.Controls.Add(Me.TextEdit23)
        Me.GroupControl6.Controls.Add(Me.Label30)
        Me.GroupControl6.Controls.Add(Me.TextEdit24)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Controls.Add(Me.TextEdit25)
        Me.GroupControl6.Controls.Add(Me.Label28)
        Me.GroupControl6.Controls.Add(Me.Label32)
        Me.GroupControl6.Controls.Add(Me.Label24)
        Me.GroupControl6.Controls.Add(Me.Label27)
        Me.GroupControl6.Controls.Add(Me.TextEdit27)
        Me.GroupControl6.Controls.Add(Me.Label25)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.TextEdit26)
        Me.GroupControl6.Controls.Add(Me.Label31)
        Me.GroupControl6.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(317, 583)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "附墙支承结构"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = "10"
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(227, 271)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit12.Properties.Mask.EditMask = "d"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit12.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit12.TabIndex = 192
        Me.TextEdit12.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.ToolTipController = Me.ToolTipController1
        Me.TextEdit12.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = "70"
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(227, 244)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit11.Properties.Mask.EditMask = "d"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 191
        Me.TextEdit11.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.ToolTipController = Me.ToolTipController1
        Me.TextEdit11.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = "25"
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(227, 217)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit10.Properties.Mask.EditMask = "d"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit10.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit10.TabIndex = 190
        Me.TextEdit10.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit10.ToolTipController = Me.ToolTipController1
        Me.TextEdit10.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(10, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 180
        Me.Label23.Text = "AB长(mm)"
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = "250"
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(227, 28)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit21.Properties.Mask.EditMask = "d"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit21.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit21.TabIndex = 0
        Me.TextEdit21.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit21.ToolTipController = Me.ToolTipController1
        Me.TextEdit21.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'TextEdit22
        '
        Me.TextEdit22.EditValue = "323"
        Me.TextEdit22.EnterMoveNextControl = True
        Me.TextEdit22.Location = New System.Drawing.Point(227, 55)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit22.Properties.Appearance.Options.UseFont = True
        Me.TextEdit22.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit22.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit22.Properties.Mask.EditMask = "d"
        Me.TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit22.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit22.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit22.TabIndex = 1
        Me.TextEdit22.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit22.ToolTipController = Me.ToolTipController1
        Me.TextEdit22.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = "200"
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(227, 82)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit23.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit23.Properties.Mask.EditMask = "d"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit23.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit23.TabIndex = 2
        Me.TextEdit23.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit23.ToolTipController = Me.ToolTipController1
        Me.TextEdit23.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(10, 220)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 187
        Me.Label30.Text = "BH长(mm)"
        '
        'TextEdit24
        '
        Me.TextEdit24.EditValue = "405"
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(227, 108)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit24.Properties.Mask.EditMask = "d"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit24.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit24.TabIndex = 3
        Me.TextEdit24.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit24.ToolTipController = Me.ToolTipController1
        Me.TextEdit24.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(10, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "FG长(mm)"
        '
        'TextEdit25
        '
        Me.TextEdit25.EditValue = "25"
        Me.TextEdit25.EnterMoveNextControl = True
        Me.TextEdit25.Location = New System.Drawing.Point(227, 136)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.Mask.EditMask = "d"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit25.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(10, 139)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 12)
        Me.Label28.TabIndex = 185
        Me.Label28.Text = "DE长(mm)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
    End Sub

End Class
