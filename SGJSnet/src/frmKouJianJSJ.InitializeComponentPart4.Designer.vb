Partial Class frmKouJianJSJ
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Me.LLabel30.Location = New System.Drawing.Point(6, 127)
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
        Me.LGroupControl4.Location = New System.Drawing.Point(175, 291)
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
        Me.LGroupControl3.Location = New System.Drawing.Point(242, 276)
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
        Me.LGroupControl6.Location = New System.Drawing.Point(1, 169)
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
        'LTextEdit20
        '
        Me.LTextEdit20.EditValue = "3"
        Me.LTextEdit20.EnterMoveNextControl = True
        Me.LTextEdit20.Location = New System.Drawing.Point(263, 100)
        Me.LTextEdit20.Name = "LTextEdit20"
        Me.LTextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit20.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit20.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit20.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit20.Properties.Mask.EditMask = "f"
        Me.LTextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit20.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit20.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit20.TabIndex = 163
        '
        'LLabel29
        '
        Me.LLabel29.AutoSize = True
        Me.LLabel29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel29.Location = New System.Drawing.Point(6, 103)
        Me.LLabel29.Name = "LLabel29"
        Me.LLabel29.Size = New System.Drawing.Size(233, 12)
        Me.LLabel29.TabIndex = 162
        Me.LLabel29.Text = "连墙件约束脚手架平面外变形轴向力N0(kN)"
        '
        'LComboBoxEdit9
        '
        Me.LComboBoxEdit9.EditValue = "单扣件"
        Me.LComboBoxEdit9.Location = New System.Drawing.Point(247, 124)
        Me.LComboBoxEdit9.Name = "LComboBoxEdit9"
        Me.LComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit9.Properties.Items.AddRange(New Object() {"单扣件", "双扣件"})
        Me.LComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit9.Size = New System.Drawing.Size(70, 18)
        Me.LComboBoxEdit9.TabIndex = 194
        '
        'LComboBoxEdit2
        '
        Me.LComboBoxEdit2.EditValue = "既拉又撑螺栓连接"
        Me.LComboBoxEdit2.Location = New System.Drawing.Point(181, 145)
        Me.LComboBoxEdit2.Name = "LComboBoxEdit2"
        Me.LComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit2.Properties.Items.AddRange(New Object() {"扣件连接", "焊接连接", "螺栓连接", "膨胀螺栓连接", "软拉硬撑连接", "既拉又撑螺栓连接"})
        Me.LComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit2.Size = New System.Drawing.Size(136, 18)
        Me.LComboBoxEdit2.TabIndex = 156
        '
        'LLabel9
        '
        Me.LLabel9.AutoSize = True
        Me.LLabel9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel9.Location = New System.Drawing.Point(6, 148)
        Me.LLabel9.Name = "LLabel9"
        Me.LLabel9.Size = New System.Drawing.Size(125, 12)
        Me.LLabel9.TabIndex = 68
        Me.LLabel9.Text = "连墙件与结构连接方式"
        '
        'LTextEdit8
        '
        Me.LTextEdit8.EditValue = "0.6"
        Me.LTextEdit8.EnterMoveNextControl = True
        Me.LTextEdit8.Location = New System.Drawing.Point(263, 76)
        Me.LTextEdit8.Name = "LTextEdit8"
        Me.LTextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit8.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit8.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit8.Properties.Mask.EditMask = "f"
        Me.LTextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit8.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit8.TabIndex = 161
        '
        'LLabel14
        '
        Me.LLabel14.AutoSize = True
        Me.LLabel14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel14.Location = New System.Drawing.Point(6, 79)
        Me.LLabel14.Name = "LLabel14"
        Me.LLabel14.Size = New System.Drawing.Size(119, 12)
        Me.LLabel14.TabIndex = 143
        Me.LLabel14.Text = "连墙件计算长度L0(m)"
        '
        'LTextEdit6
        '
        Me.LTextEdit6.EditValue = "3"
        Me.LTextEdit6.Enabled = False
        Me.LTextEdit6.EnterMoveNextControl = True
        Me.LTextEdit6.Location = New System.Drawing.Point(263, 52)
        Me.LTextEdit6.Name = "LTextEdit6"
        Me.LTextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit6.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit6.Properties.Mask.EditMask = "f"
        Me.LTextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit6.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit6.TabIndex = 159
        '
        'LTextEdit5
        '
        Me.LTextEdit5.EditValue = "2.4"
        Me.LTextEdit5.Enabled = False
        Me.LTextEdit5.EnterMoveNextControl = True
        Me.LTextEdit5.Location = New System.Drawing.Point(114, 52)
        Me.LTextEdit5.Name = "LTextEdit5"
        Me.LTextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit5.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit5.Properties.Mask.EditMask = "f"
        Me.LTextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit5.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit5.TabIndex = 154
        '
        'LLabel11
        '
        Me.LLabel11.AutoSize = True
        Me.LLabel11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel11.Location = New System.Drawing.Point(6, 55)
        Me.LLabel11.Name = "LLabel11"
        Me.LLabel11.Size = New System.Drawing.Size(107, 12)
        Me.LLabel11.TabIndex = 70
        Me.LLabel11.Text = "连墙件水平间距(m)"
        '
        'LLabel10
        '
        Me.LLabel10.AutoSize = True
        Me.LLabel10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel10.Location = New System.Drawing.Point(181, 55)
        Me.LLabel10.Name = "LLabel10"
        Me.LLabel10.Size = New System.Drawing.Size(71, 12)
        Me.LLabel10.TabIndex = 69
        Me.LLabel10.Text = "竖向间距(m)"
        '
        'LGroupControl5
        '
        Me.LGroupControl5.Controls.Add(Me.LTextEdit18)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit17)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit16)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit9)
        Me.LGroupControl5.Controls.Add(Me.LLabel20)
        Me.LGroupControl5.Controls.Add(Me.LLabel4)
        Me.LGroupControl5.Controls.Add(Me.LLabel5)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit8)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit10)
        Me.LGroupControl5.Controls.Add(Me.LLabel27)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit7)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit6)
        Me.LGroupControl5.Controls.Add(Me.LLabel19)
        Me.LGroupControl5.Controls.Add(Me.LLabel18)
        Me.LGroupControl5.Controls.Add(Me.LLabel17)
        Me.LGroupControl5.Controls.Add(Me.LLabel16)
        Me.LGroupControl5.Controls.Add(Me.LLabel15)
        Me.LGroupControl5.Location = New System.Drawing.Point(3, 355)
        Me.LGroupControl5.Name = "LGroupControl5"
        Me.LGroupControl5.Size = New System.Drawing.Size(322, 167)
        Me.LGroupControl5.TabIndex = 79
        Me.LGroupControl5.Text = "连墙件截面参数"
        '
        'LTextEdit18
        '
        Me.LTextEdit18.EditValue = "205"
        Me.LTextEdit18.EnterMoveNextControl = True
        Me.LTextEdit18.Location = New System.Drawing.Point(259, 97)
        Me.LTextEdit18.Name = "LTextEdit18"
        Me.LTextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit18.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit18.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit18.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit18.Properties.Mask.EditMask = "f"
        Me.LTextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit18.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit18.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit18.TabIndex = 200
        '
        'LTextEdit17
        '
        Me.LTextEdit17.EditValue = "41.4"
        Me.LTextEdit17.EnterMoveNextControl = True
        Me.LTextEdit17.Location = New System.Drawing.Point(259, 73)
        Me.LTextEdit17.Name = "LTextEdit17"
        Me.LTextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit17.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit17.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit17.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit17.Properties.Mask.EditMask = "f"
        Me.LTextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit17.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit17.TabIndex = 199
        '
        'LTextEdit16
        '
        Me.LTextEdit16.EditValue = "143000.00"
        Me.LTextEdit16.EnterMoveNextControl = True
        Me.LTextEdit16.Location = New System.Drawing.Point(78, 73)
        Me.LTextEdit16.Name = "LTextEdit16"
        Me.LTextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit16.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit16.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit16.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit16.Properties.Mask.EditMask = "f"
        Me.LTextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit16.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit16.Size = New System.Drawing.Size(70, 18)
        Me.LTextEdit16.TabIndex = 198
        '
        'LTextEdit9
        '
        Me.LTextEdit9.EditValue = "15"
        Me.LTextEdit9.EnterMoveNextControl = True
        Me.LTextEdit9.Location = New System.Drawing.Point(259, 121)
        Me.LTextEdit9.Name = "LTextEdit9"
        Me.LTextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit9.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit9.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit9.Properties.Mask.EditMask = "f"
        Me.LTextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit9.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit9.TabIndex = 162
        '
        'LLabel20
        '
        Me.LLabel20.AutoSize = True
        Me.LLabel20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel20.Location = New System.Drawing.Point(5, 124)
        Me.LLabel20.Name = "LLabel20"
        Me.LLabel20.Size = New System.Drawing.Size(155, 12)
        Me.LLabel20.TabIndex = 144
        Me.LLabel20.Text = "单个连墙件最大承载力P(kN)"
        '
        'LLabel4
        '
        Me.LLabel4.AutoSize = True
        Me.LLabel4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel4.Location = New System.Drawing.Point(238, 52)
        Me.LLabel4.Name = "LLabel4"
        Me.LLabel4.Size = New System.Drawing.Size(17, 12)
        Me.LLabel4.TabIndex = 197
        Me.LLabel4.Text = "×"
        '
        'LLabel5
        '
        Me.LLabel5.AutoSize = True
        Me.LLabel5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel5.Location = New System.Drawing.Point(160, 52)
        Me.LLabel5.Name = "LLabel5"
        Me.LLabel5.Size = New System.Drawing.Size(17, 12)
        Me.LLabel5.TabIndex = 196
        Me.LLabel5.Text = "Φ"
        '
        'LComboBoxEdit8
        '
        Me.LComboBoxEdit8.EditValue = "3.6"
        Me.LComboBoxEdit8.Location = New System.Drawing.Point(259, 49)
        Me.LComboBoxEdit8.Name = "LComboBoxEdit8"
        Me.LComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit8.Properties.Items.AddRange(New Object() {"3.6", "3.5", "3.2", "3.0", "2.9", "2.8"})
        Me.LComboBoxEdit8.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit8.TabIndex = 195
        '
        'LComboBoxEdit10
        '
        Me.LComboBoxEdit10.EditValue = "48.3"
        Me.LComboBoxEdit10.Location = New System.Drawing.Point(180, 49)
        Me.LComboBoxEdit10.Name = "LComboBoxEdit10"
        Me.LComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit10.Properties.Items.AddRange(New Object() {"48.3", "48", "51"})
        Me.LComboBoxEdit10.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit10.TabIndex = 194
        '
        'LLabel27
        '
        Me.LLabel27.AutoSize = True
    End Sub
End Class
