Partial Class frmPanKouXT2021
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.LGroupControl1.Controls.Add(Me.LLabel13)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl8)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit12)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl7)
        Me.LGroupControl1.Controls.Add(Me.LLabel30)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl4)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl3)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl6)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit9)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit20)
        Me.LGroupControl1.Controls.Add(Me.LLabel29)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit2)
        Me.LGroupControl1.Controls.Add(Me.LLabel9)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit8)
        Me.LGroupControl1.Controls.Add(Me.LLabel14)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit6)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit5)
        Me.LGroupControl1.Controls.Add(Me.LLabel11)
        Me.LGroupControl1.Controls.Add(Me.LLabel10)
        Me.LGroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.LGroupControl1.Name = "LGroupControl1"
        Me.LGroupControl1.Size = New System.Drawing.Size(322, 358)
        Me.LGroupControl1.TabIndex = 84
        '
        'LComboBoxEdit1
        '
        Me.LComboBoxEdit1.EditValue = "2步2跨"
        Me.LComboBoxEdit1.Location = New System.Drawing.Point(180, 29)
        Me.LComboBoxEdit1.Name = "LComboBoxEdit1"
        Me.LComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.LComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit1.Properties.Items.AddRange(New Object() {"2步2跨", "2步3跨", "3步3跨", "自定义"})
        Me.LComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit1.Size = New System.Drawing.Size(137, 18)
        Me.LComboBoxEdit1.TabIndex = 143
        '
        'LLabel13
        '
        Me.LLabel13.AutoSize = True
        Me.LLabel13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel13.Location = New System.Drawing.Point(6, 32)
        Me.LLabel13.Name = "LLabel13"
        Me.LLabel13.Size = New System.Drawing.Size(89, 12)
        Me.LLabel13.TabIndex = 144
        Me.LLabel13.Text = "连墙件布置方式"
        '
        'LGroupControl8
        '
        Me.LGroupControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl8.Controls.Add(Me.LTextEdit31)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit30)
        Me.LGroupControl8.Controls.Add(Me.LLabel41)
        Me.LGroupControl8.Controls.Add(Me.LLabel39)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit26)
        Me.LGroupControl8.Controls.Add(Me.LLabel40)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit28)
        Me.LGroupControl8.Controls.Add(Me.LLabel43)
        Me.LGroupControl8.Controls.Add(Me.LLabel42)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit27)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit29)
        Me.LGroupControl8.Location = New System.Drawing.Point(27, 343)
        Me.LGroupControl8.Name = "LGroupControl8"
        Me.LGroupControl8.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl8.TabIndex = 239
        '
        'LTextEdit31
        '
        Me.LTextEdit31.EditValue = "22"
        Me.LTextEdit31.EnterMoveNextControl = True
        Me.LTextEdit31.Location = New System.Drawing.Point(203, 3)
        Me.LTextEdit31.Name = "LTextEdit31"
        Me.LTextEdit31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit31.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit31.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit31.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit31.Properties.Mask.EditMask = "f"
        Me.LTextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit31.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit31.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit31.TabIndex = 173
        '
        'LTextEdit30
        '
        Me.LTextEdit30.EditValue = "80"
        Me.LTextEdit30.EnterMoveNextControl = True
        Me.LTextEdit30.Location = New System.Drawing.Point(85, 51)
        Me.LTextEdit30.Name = "LTextEdit30"
        Me.LTextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit30.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit30.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit30.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit30.Properties.Mask.EditMask = "f"
        Me.LTextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit30.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit30.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit30.TabIndex = 172
        '
        'LLabel41
        '
        Me.LLabel41.AutoSize = True
        Me.LLabel41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel41.Location = New System.Drawing.Point(164, 54)
        Me.LLabel41.Name = "LLabel41"
        Me.LLabel41.Size = New System.Drawing.Size(95, 12)
        Me.LLabel41.TabIndex = 171
        Me.LLabel41.Text = "粘结强度(N/mm2)"
        '
        'LLabel39
        '
        Me.LLabel39.AutoSize = True
        Me.LLabel39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel39.Location = New System.Drawing.Point(5, 30)
        Me.LLabel39.Name = "LLabel39"
        Me.LLabel39.Size = New System.Drawing.Size(101, 12)
        Me.LLabel39.TabIndex = 169
        Me.LLabel39.Text = "预埋钢筋直径(mm)"
        '
        'LTextEdit26
        '
        Me.LTextEdit26.EditValue = "20"
        Me.LTextEdit26.EnterMoveNextControl = True
        Me.LTextEdit26.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit26.Name = "LTextEdit26"
        Me.LTextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit26.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit26.Properties.Mask.EditMask = "f"
        Me.LTextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit26.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit26.TabIndex = 170
        '
        'LLabel40
        '
        Me.LLabel40.AutoSize = True
        Me.LLabel40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel40.Location = New System.Drawing.Point(5, 6)
        Me.LLabel40.Name = "LLabel40"
        Me.LLabel40.Size = New System.Drawing.Size(191, 12)
        Me.LLabel40.TabIndex = 147
        Me.LLabel40.Text = "导接件钢筋直径d和有效直径d0(mm)"
        '
        'LTextEdit28
        '
        Me.LTextEdit28.EditValue = "170"
        Me.LTextEdit28.EnterMoveNextControl = True
        Me.LTextEdit28.Location = New System.Drawing.Point(262, 75)
        Me.LTextEdit28.Name = "LTextEdit28"
        Me.LTextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit28.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit28.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit28.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit28.Properties.Mask.EditMask = "f"
        Me.LTextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit28.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit28.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit28.TabIndex = 168
        '
        'LLabel43
        '
        Me.LLabel43.AutoSize = True
        Me.LLabel43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel43.Location = New System.Drawing.Point(5, 78)
        Me.LLabel43.Name = "LLabel43"
        Me.LLabel43.Size = New System.Drawing.Size(125, 12)
        Me.LLabel43.TabIndex = 150
        Me.LLabel43.Text = "钢筋抗拉强度f(N/mm2)"
        '
        'LLabel42
        '
        Me.LLabel42.AutoSize = True
        Me.LLabel42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel42.Location = New System.Drawing.Point(5, 54)
        Me.LLabel42.Name = "LLabel42"
        Me.LLabel42.Size = New System.Drawing.Size(77, 12)
        Me.LLabel42.TabIndex = 149
        Me.LLabel42.Text = "锚固长度(mm)"
        '
        'LTextEdit27
        '
        Me.LTextEdit27.EditValue = "20"
        Me.LTextEdit27.EnterMoveNextControl = True
        Me.LTextEdit27.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit27.Name = "LTextEdit27"
        Me.LTextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit27.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit27.Properties.Mask.EditMask = "f"
        Me.LTextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit27.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit27.TabIndex = 165
        '
        'LTextEdit29
        '
        Me.LTextEdit29.EditValue = "1.5"
        Me.LTextEdit29.EnterMoveNextControl = True
        Me.LTextEdit29.Location = New System.Drawing.Point(262, 51)
        Me.LTextEdit29.Name = "LTextEdit29"
        Me.LTextEdit29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit29.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit29.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit29.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit29.Properties.Mask.EditMask = "f"
        Me.LTextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit29.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit29.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit29.TabIndex = 167
        '
        'LComboBoxEdit12
        '
        Me.LComboBoxEdit12.EditValue = "扣件式钢管脚手架"
        Me.LComboBoxEdit12.Location = New System.Drawing.Point(186, 2)
        Me.LComboBoxEdit12.Name = "LComboBoxEdit12"
        Me.LComboBoxEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit12.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit12.Properties.Items.AddRange(New Object() {"扣件式钢管脚手架", "盘扣式钢管脚手架", "轮扣式钢管脚手架", "碗扣式钢管脚手架", "键插式钢管脚手架", "插卡型钢管脚手架"})
        Me.LComboBoxEdit12.Size = New System.Drawing.Size(136, 18)
        Me.LComboBoxEdit12.TabIndex = 196
        Me.LComboBoxEdit12.Visible = False
        '
        'LGroupControl7
        '
        Me.LGroupControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl7.Controls.Add(Me.LTextEdit25)
        Me.LGroupControl7.Controls.Add(Me.LLabel38)
        Me.LGroupControl7.Controls.Add(Me.LTextEdit11)
        Me.LGroupControl7.Controls.Add(Me.LLabel22)
        Me.LGroupControl7.Location = New System.Drawing.Point(78, 325)
        Me.LGroupControl7.Name = "LGroupControl7"
        Me.LGroupControl7.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl7.TabIndex = 238
        '
        'LTextEdit25
        '
        Me.LTextEdit25.EditValue = "10"
        Me.LTextEdit25.EnterMoveNextControl = True
        Me.LTextEdit25.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit25.Name = "LTextEdit25"
        Me.LTextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit25.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit25.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit25.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit25.Properties.Mask.EditMask = "f"
        Me.LTextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit25.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit25.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit25.TabIndex = 166
        '
        'LLabel38
        '
        Me.LLabel38.AutoSize = True
        Me.LLabel38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel38.Location = New System.Drawing.Point(5, 30)
        Me.LLabel38.Name = "LLabel38"
        Me.LLabel38.Size = New System.Drawing.Size(101, 12)
        Me.LLabel38.TabIndex = 165
        Me.LLabel38.Text = "柔性钢筋直径(mm)"
        '
        'LTextEdit11
        '
        Me.LTextEdit11.EditValue = "205"
        Me.LTextEdit11.EnterMoveNextControl = True
        Me.LTextEdit11.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit11.Name = "LTextEdit11"
        Me.LTextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit11.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit11.Properties.Mask.EditMask = "f"
        Me.LTextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit11.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit11.TabIndex = 164
        '
        'LLabel22
        '
        Me.LLabel22.AutoSize = True
        Me.LLabel22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel22.Location = New System.Drawing.Point(5, 6)
        Me.LLabel22.Name = "LLabel22"
        Me.LLabel22.Size = New System.Drawing.Size(167, 12)
        Me.LLabel22.TabIndex = 146
        Me.LLabel22.Text = "拉结柔性钢筋抗拉强度(N/mm2)"
        '
        'LLabel30
        '
        Me.LLabel30.AutoSize = True
        Me.LLabel30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel30.Location = New System.Drawing.Point(6, 152)
        Me.LLabel30.Name = "LLabel30"
        Me.LLabel30.Size = New System.Drawing.Size(149, 12)
        Me.LLabel30.TabIndex = 193
        Me.LLabel30.Text = "连墙件与架体扣件连接类型"
        '
        'LGroupControl4
        '
        Me.LGroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl4.Controls.Add(Me.LLabel36)
        Me.LGroupControl4.Controls.Add(Me.LComboBoxEdit11)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit22)
        Me.LGroupControl4.Controls.Add(Me.LLabel32)
        Me.LGroupControl4.Controls.Add(Me.LLabel33)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit23)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit21)
        Me.LGroupControl4.Controls.Add(Me.LLabel31)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit10)
        Me.LGroupControl4.Controls.Add(Me.LLabel21)
        Me.LGroupControl4.Location = New System.Drawing.Point(175, 313)
        Me.LGroupControl4.Name = "LGroupControl4"
        Me.LGroupControl4.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl4.TabIndex = 237
        '
        'LLabel36
        '
        Me.LLabel36.AutoSize = True
        Me.LLabel36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel36.Location = New System.Drawing.Point(5, 54)
        Me.LLabel36.Name = "LLabel36"
        Me.LLabel36.Size = New System.Drawing.Size(113, 12)
        Me.LLabel36.TabIndex = 171
        Me.LLabel36.Text = "预埋件锚筋材料类型"
        '
        'LComboBoxEdit11
        '
        Me.LComboBoxEdit11.EditValue = "HPB300"
        Me.LComboBoxEdit11.Location = New System.Drawing.Point(240, 51)
        Me.LComboBoxEdit11.Name = "LComboBoxEdit11"
        Me.LComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit11.Properties.Items.AddRange(New Object() {"HPB300", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500"})
        Me.LComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit11.Size = New System.Drawing.Size(76, 18)
        Me.LComboBoxEdit11.TabIndex = 172
        '
        'LTextEdit22
        '
        Me.LTextEdit22.EditValue = "4"
        Me.LTextEdit22.EnterMoveNextControl = True
        Me.LTextEdit22.Location = New System.Drawing.Point(262, 75)
        Me.LTextEdit22.Name = "LTextEdit22"
        Me.LTextEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit22.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit22.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit22.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit22.Properties.Mask.EditMask = "d"
        Me.LTextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit22.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit22.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit22.TabIndex = 170
        '
        'LLabel32
        '
        Me.LLabel32.AutoSize = True
        Me.LLabel32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel32.Location = New System.Drawing.Point(5, 78)
        Me.LLabel32.Name = "LLabel32"
        Me.LLabel32.Size = New System.Drawing.Size(125, 12)
        Me.LLabel32.TabIndex = 167
        Me.LLabel32.Text = "预埋件锚筋直径d1(mm)"
        '
        'LLabel33
        '
        Me.LLabel33.AutoSize = True
        Me.LLabel33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel33.Location = New System.Drawing.Point(199, 78)
        Me.LLabel33.Name = "LLabel33"
        Me.LLabel33.Size = New System.Drawing.Size(59, 12)
        Me.LLabel33.TabIndex = 168
        Me.LLabel33.Text = "锚筋个数n"
        '
        'LTextEdit23
        '
        Me.LTextEdit23.EditValue = "12"
        Me.LTextEdit23.EnterMoveNextControl = True
        Me.LTextEdit23.Location = New System.Drawing.Point(136, 75)
        Me.LTextEdit23.Name = "LTextEdit23"
        Me.LTextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit23.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit23.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit23.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit23.Properties.Mask.EditMask = "f"
        Me.LTextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit23.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit23.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit23.TabIndex = 169
        '
        'LTextEdit21
        '
        Me.LTextEdit21.EditValue = "10"
        Me.LTextEdit21.EnterMoveNextControl = True
        Me.LTextEdit21.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit21.Name = "LTextEdit21"
        Me.LTextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit21.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit21.Properties.Mask.EditMask = "f"
        Me.LTextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit21.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit21.TabIndex = 165
        '
        'LLabel31
        '
        Me.LLabel31.AutoSize = True
        Me.LLabel31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel31.Location = New System.Drawing.Point(5, 30)
        Me.LLabel31.Name = "LLabel31"
        Me.LLabel31.Size = New System.Drawing.Size(125, 12)
        Me.LLabel31.TabIndex = 164
        Me.LLabel31.Text = "预埋件锚板厚度t1(mm)"
        '
        'LTextEdit10
        '
        Me.LTextEdit10.EditValue = "185"
        Me.LTextEdit10.EnterMoveNextControl = True
        Me.LTextEdit10.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit10.Name = "LTextEdit10"
        Me.LTextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit10.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit10.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit10.Properties.Mask.EditMask = "f"
        Me.LTextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit10.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit10.TabIndex = 163
        '
        'LLabel21
        '
        Me.LLabel21.AutoSize = True
        Me.LLabel21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel21.Location = New System.Drawing.Point(5, 6)
        Me.LLabel21.Name = "LLabel21"
        Me.LLabel21.Size = New System.Drawing.Size(179, 12)
        Me.LLabel21.TabIndex = 145
        Me.LLabel21.Text = "对接焊缝抗拉抗压强度ft(N/mm2)"
        '
        'LGroupControl3
        '
        Me.LGroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl3.Controls.Add(Me.LLabel12)
        Me.LGroupControl3.Controls.Add(Me.LComboBoxEdit4)
        Me.LGroupControl3.Location = New System.Drawing.Point(242, 298)
        Me.LGroupControl3.Name = "LGroupControl3"
        Me.LGroupControl3.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl3.TabIndex = 236
        '
        'LLabel12
        '
        Me.LLabel12.AutoSize = True
        Me.LLabel12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel12.Location = New System.Drawing.Point(5, 6)
        Me.LLabel12.Name = "LLabel12"
        Me.LLabel12.Size = New System.Drawing.Size(149, 12)
        Me.LLabel12.TabIndex = 71
        Me.LLabel12.Text = "连墙件与结构扣件连接类型"
        '
        'LComboBoxEdit4
        '
        Me.LComboBoxEdit4.EditValue = "单扣件"
        Me.LComboBoxEdit4.Location = New System.Drawing.Point(246, 3)
        Me.LComboBoxEdit4.Name = "LComboBoxEdit4"
        Me.LComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit4.Properties.Items.AddRange(New Object() {"单扣件", "双扣件"})
        Me.LComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit4.Size = New System.Drawing.Size(70, 18)
        Me.LComboBoxEdit4.TabIndex = 158
        '
        'LGroupControl6
        '
        Me.LGroupControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl6.Controls.Add(Me.LTextEdit13)
        Me.LGroupControl6.Controls.Add(Me.LLabel6)
        Me.LGroupControl6.Controls.Add(Me.LLabel23)
        Me.LGroupControl6.Controls.Add(Me.LComboBoxEdit5)
        Me.LGroupControl6.Controls.Add(Me.LLabel24)
        Me.LGroupControl6.Controls.Add(Me.LLabel25)
        Me.LGroupControl6.Controls.Add(Me.LLabel26)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit12)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit15)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit14)
        Me.LGroupControl6.Location = New System.Drawing.Point(1, 170)
        Me.LGroupControl6.Name = "LGroupControl6"
        Me.LGroupControl6.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl6.TabIndex = 148
        '
        'LTextEdit13
        '
        Me.LTextEdit13.EditValue = "2"
        Me.LTextEdit13.EnterMoveNextControl = True
        Me.LTextEdit13.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit13.Name = "LTextEdit13"
        Me.LTextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit13.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit13.Properties.Mask.EditMask = "d"
        Me.LTextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit13.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit13.TabIndex = 166
        '
        'LLabel6
        '
        Me.LLabel6.AutoSize = True
        Me.LLabel6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel6.Location = New System.Drawing.Point(5, 78)
        Me.LLabel6.Name = "LLabel6"
        Me.LLabel6.Size = New System.Drawing.Size(89, 12)
        Me.LLabel6.TabIndex = 62
        Me.LLabel6.Text = "混凝土强度等级"
        '
        'LLabel23
        '
        Me.LLabel23.AutoSize = True
        Me.LLabel23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel23.Location = New System.Drawing.Point(5, 6)
        Me.LLabel23.Name = "LLabel23"
        Me.LLabel23.Size = New System.Drawing.Size(83, 12)
        Me.LLabel23.TabIndex = 147
        Me.LLabel23.Text = "螺栓直径d(mm)"
        '
        'LComboBoxEdit5
        '
        Me.LComboBoxEdit5.EditValue = "C30"
        Me.LComboBoxEdit5.Location = New System.Drawing.Point(262, 75)
        Me.LComboBoxEdit5.Name = "LComboBoxEdit5"
        Me.LComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit5.Properties.Items.AddRange(New Object() {"C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.LComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit5.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit5.TabIndex = 159
        '
        'LLabel24
        '
        Me.LLabel24.AutoSize = True
        Me.LLabel24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel24.Location = New System.Drawing.Point(180, 6)
        Me.LLabel24.Name = "LLabel24"
        Me.LLabel24.Size = New System.Drawing.Size(59, 12)
        Me.LLabel24.TabIndex = 148
        Me.LLabel24.Text = "螺栓数量N"
        '
        'LLabel25
        '
        Me.LLabel25.AutoSize = True
        Me.LLabel25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel25.Location = New System.Drawing.Point(5, 30)
        Me.LLabel25.Name = "LLabel25"
        Me.LLabel25.Size = New System.Drawing.Size(203, 12)
        Me.LLabel25.TabIndex = 149
        Me.LLabel25.Text = "混凝土与螺栓容许粘结强度τ(N/mm2)"
        '
        'LLabel26
        '
        Me.LLabel26.AutoSize = True
        Me.LLabel26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel26.Location = New System.Drawing.Point(5, 54)
        Me.LLabel26.Name = "LLabel26"
        Me.LLabel26.Size = New System.Drawing.Size(167, 12)
        Me.LLabel26.TabIndex = 150
        Me.LLabel26.Text = "螺栓抗拉强度设计值ft(N/mm2)"
        '
        'LTextEdit12
        '
        Me.LTextEdit12.EditValue = "18"
        Me.LTextEdit12.EnterMoveNextControl = True
        Me.LTextEdit12.Location = New System.Drawing.Point(97, 3)
        Me.LTextEdit12.Name = "LTextEdit12"
        Me.LTextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit12.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit12.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit12.Properties.Mask.EditMask = "f"
        Me.LTextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit12.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit12.TabIndex = 165
        '
        'LTextEdit15
        '
        Me.LTextEdit15.EditValue = "170"
        Me.LTextEdit15.EnterMoveNextControl = True
        Me.LTextEdit15.Location = New System.Drawing.Point(262, 51)
        Me.LTextEdit15.Name = "LTextEdit15"
        Me.LTextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit15.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit15.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit15.Properties.Mask.EditMask = "f"
        Me.LTextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit15.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit15.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit15.TabIndex = 168
        '
        'LTextEdit14
        '
        Me.LTextEdit14.EditValue = "1.5"
        Me.LTextEdit14.EnterMoveNextControl = True
        Me.LTextEdit14.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit14.Name = "LTextEdit14"
        Me.LTextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit14.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit14.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit14.Properties.Mask.EditMask = "f"
        Me.LTextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit14.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit14.TabIndex = 167
        '
        'LComboBoxEdit9
        '
        Me.LComboBoxEdit9.EditValue = "单扣件"
        Me.LComboBoxEdit9.Location = New System.Drawing.Point(247, 149)
        Me.LComboBoxEdit9.Name = "LComboBoxEdit9"
        Me.LComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit9.Properties.Items.AddRange(New Object() {"单扣件", "双扣件"})
        Me.LComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit9.Size = New System.Drawing.Size(70, 18)
        Me.LComboBoxEdit9.TabIndex = 194
        '
        'LTextEdit20
        '
        Me.LTextEdit20.EditValue = "3"
        Me.LTextEdit20.EnterMoveNextControl = True
        Me.LTextEdit20.Location = New System.Drawing.Point(263, 101)
        Me.LTextEdit20.Name = "LTextEdit20"
        Me.LTextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit20.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit20.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit20.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit20.Properties.Mask.EditMask = "f"
        Me.LTextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit20.Properties.Mask.UseMaskAsDisplayFormat = True
    End Sub

End Class
