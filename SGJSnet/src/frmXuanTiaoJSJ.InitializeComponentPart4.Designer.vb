Partial Class frmXuanTiaoJSJ
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'LGroupControl3
        '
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
        Me.LGroupControl6.Location = New System.Drawing.Point(1, 172)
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
        Me.LComboBoxEdit9.Location = New System.Drawing.Point(247, 151)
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
        Me.LTextEdit20.Location = New System.Drawing.Point(263, 103)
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
        Me.LLabel29.Location = New System.Drawing.Point(6, 106)
        Me.LLabel29.Name = "LLabel29"
        Me.LLabel29.Size = New System.Drawing.Size(233, 12)
        Me.LLabel29.TabIndex = 162
        Me.LLabel29.Text = "连墙件约束脚手架平面外变形轴向力N0(kN)"
        '
        'LComboBoxEdit2
        '
        Me.LComboBoxEdit2.EditValue = "既拉又撑螺栓连接"
        Me.LComboBoxEdit2.Location = New System.Drawing.Point(181, 127)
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
        Me.LLabel9.Location = New System.Drawing.Point(6, 130)
        Me.LLabel9.Name = "LLabel9"
        Me.LLabel9.Size = New System.Drawing.Size(89, 12)
        Me.LLabel9.TabIndex = 68
        Me.LLabel9.Text = "连墙件连接方式"
        '
        'LTextEdit8
        '
        Me.LTextEdit8.EditValue = "0.6"
        Me.LTextEdit8.EnterMoveNextControl = True
        Me.LTextEdit8.Location = New System.Drawing.Point(263, 79)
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
        Me.LLabel14.Location = New System.Drawing.Point(6, 82)
        Me.LLabel14.Name = "LLabel14"
        Me.LLabel14.Size = New System.Drawing.Size(119, 12)
        Me.LLabel14.TabIndex = 143
        Me.LLabel14.Text = "连墙件计算长度L0(m)"
        '
        'LTextEdit6
        '
        Me.LTextEdit6.EditValue = "3"
        Me.LTextEdit6.EnterMoveNextControl = True
        Me.LTextEdit6.Location = New System.Drawing.Point(263, 55)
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
        Me.LTextEdit5.EnterMoveNextControl = True
        Me.LTextEdit5.Location = New System.Drawing.Point(114, 55)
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
        Me.LLabel11.Location = New System.Drawing.Point(6, 58)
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
        Me.LLabel10.Location = New System.Drawing.Point(181, 58)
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
        Me.LGroupControl5.Location = New System.Drawing.Point(2, 380)
        Me.LGroupControl5.Name = "LGroupControl5"
        Me.LGroupControl5.Size = New System.Drawing.Size(322, 271)
        Me.LGroupControl5.TabIndex = 81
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
        Me.LLabel27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel27.Location = New System.Drawing.Point(5, 52)
        Me.LLabel27.Name = "LLabel27"
        Me.LLabel27.Size = New System.Drawing.Size(89, 12)
        Me.LLabel27.TabIndex = 193
        Me.LLabel27.Text = "连墙件钢管类型"
        '
        'LComboBoxEdit7
        '
        Me.LComboBoxEdit7.EditValue = "10号工字钢"
        Me.LComboBoxEdit7.Location = New System.Drawing.Point(201, 25)
        Me.LComboBoxEdit7.Name = "LComboBoxEdit7"
        Me.LComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit7.Size = New System.Drawing.Size(112, 18)
        Me.LComboBoxEdit7.TabIndex = 161
        '
        'LComboBoxEdit6
        '
        Me.LComboBoxEdit6.EditValue = "钢管"
        Me.LComboBoxEdit6.Location = New System.Drawing.Point(40, 25)
        Me.LComboBoxEdit6.Name = "LComboBoxEdit6"
        Me.LComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit6.Properties.Items.AddRange(New Object() {"钢管", "工字钢", "槽钢", "角钢", "工具式连墙件", "自定义"})
        Me.LComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit6.Size = New System.Drawing.Size(108, 18)
        Me.LComboBoxEdit6.TabIndex = 160
        '
        'LLabel19
        '
        Me.LLabel19.AutoSize = True
        Me.LLabel19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel19.Location = New System.Drawing.Point(5, 100)
        Me.LLabel19.Name = "LLabel19"
        Me.LLabel19.Size = New System.Drawing.Size(137, 12)
        Me.LLabel19.TabIndex = 148
        Me.LLabel19.Text = "抗压强度设计值f(N/mm2)"
        '
        'LLabel18
        '
        Me.LLabel18.AutoSize = True
        Me.LLabel18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel18.Location = New System.Drawing.Point(173, 76)
        Me.LLabel18.Name = "LLabel18"
        Me.LLabel18.Size = New System.Drawing.Size(83, 12)
        Me.LLabel18.TabIndex = 147
        Me.LLabel18.Text = "回转半径i(mm)"
        '
        'LLabel17
        '
        Me.LLabel17.AutoSize = True
        Me.LLabel17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel17.Location = New System.Drawing.Point(5, 76)
        Me.LLabel17.Name = "LLabel17"
        Me.LLabel17.Size = New System.Drawing.Size(71, 12)
        Me.LLabel17.TabIndex = 146
        Me.LLabel17.Text = "截面积(mm2)"
        '
        'LLabel16
        '
        Me.LLabel16.AutoSize = True
        Me.LLabel16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel16.Location = New System.Drawing.Point(166, 28)
        Me.LLabel16.Name = "LLabel16"
        Me.LLabel16.Size = New System.Drawing.Size(29, 12)
        Me.LLabel16.TabIndex = 145
        Me.LLabel16.Text = "型号"
        '
        'LLabel15
        '
        Me.LLabel15.AutoSize = True
        Me.LLabel15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel15.Location = New System.Drawing.Point(5, 28)
        Me.LLabel15.Name = "LLabel15"
        Me.LLabel15.Size = New System.Drawing.Size(29, 12)
        Me.LLabel15.TabIndex = 144
        Me.LLabel15.Text = "类型"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(324, 654)
        Me.XtraTabPage2.Text = "支撑参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TextEdit44)
        Me.GroupControl4.Controls.Add(Me.Label55)
        Me.GroupControl4.Controls.Add(Me.TextEdit14)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.TextEdit13)
        Me.GroupControl4.Controls.Add(Me.Label25)
        Me.GroupControl4.Controls.Add(Me.TextEdit12)
        Me.GroupControl4.Controls.Add(Me.Label24)
        Me.GroupControl4.Controls.Add(Me.TextEdit7)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit9)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl4.Controls.Add(Me.Label16)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 7)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(318, 239)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "支点参数"
        '
        'TextEdit44
        '
        Me.TextEdit44.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit44.Enabled = False
        Me.TextEdit44.EnterMoveNextControl = True
        Me.TextEdit44.Location = New System.Drawing.Point(182, 104)
        Me.TextEdit44.Name = "TextEdit44"
        Me.TextEdit44.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit44.Properties.Appearance.Options.UseFont = True
        Me.TextEdit44.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit44.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit44.Properties.Mask.EditMask = "f"
        Me.TextEdit44.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit44.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit44.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit44.TabIndex = 76
        Me.TextEdit44.ToolTip = "U型钢筋直径"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(10, 107)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 12)
        Me.Label55.TabIndex = 75
        Me.Label55.Text = "U型钢筋直径(mm)"
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(182, 180)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit14.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit14.TabIndex = 74
        Me.TextEdit14.ToolTip = "拉环个数或螺栓对数"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(11, 183)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 12)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "拉环个数/螺栓对数"
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(182, 154)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit13.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit13.TabIndex = 72
        Me.TextEdit13.ToolTip = "保护层厚度"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(11, 157)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 12)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "保护层厚度(mm)"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(182, 128)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
    End Sub
End Class
