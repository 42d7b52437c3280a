Partial Class frmPanKouXT2021
    Inherits SGJSnet.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LTextEdit20.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit20.TabIndex = 163
        '
        'LLabel29
        '
        Me.LLabel29.AutoSize = True
        Me.LLabel29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel29.Location = New System.Drawing.Point(6, 104)
        Me.LLabel29.Name = "LLabel29"
        Me.LLabel29.Size = New System.Drawing.Size(233, 12)
        Me.LLabel29.TabIndex = 162
        Me.LLabel29.Text = "连墙件约束脚手架平面外变形轴向力N0(kN)"
        '
        'LComboBoxEdit2
        '
        Me.LComboBoxEdit2.EditValue = "既拉又撑螺栓连接"
        Me.LComboBoxEdit2.Location = New System.Drawing.Point(181, 125)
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
        Me.LLabel9.Location = New System.Drawing.Point(6, 128)
        Me.LLabel9.Name = "LLabel9"
        Me.LLabel9.Size = New System.Drawing.Size(89, 12)
        Me.LLabel9.TabIndex = 68
        Me.LLabel9.Text = "连墙件连接方式"
        '
        'LTextEdit8
        '
        Me.LTextEdit8.EditValue = "0.6"
        Me.LTextEdit8.EnterMoveNextControl = True
        Me.LTextEdit8.Location = New System.Drawing.Point(263, 77)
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
        Me.LLabel14.Location = New System.Drawing.Point(6, 80)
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
        Me.LTextEdit6.Location = New System.Drawing.Point(263, 53)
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
        Me.LTextEdit5.Location = New System.Drawing.Point(114, 53)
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
        Me.LLabel11.Location = New System.Drawing.Point(6, 56)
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
        Me.LLabel10.Location = New System.Drawing.Point(181, 56)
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
        Me.LGroupControl5.Location = New System.Drawing.Point(6, 370)
        Me.LGroupControl5.Name = "LGroupControl5"
        Me.LGroupControl5.Size = New System.Drawing.Size(322, 276)
        Me.LGroupControl5.TabIndex = 83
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
        Me.XtraTabPage2.Size = New System.Drawing.Size(336, 654)
        Me.XtraTabPage2.Text = "支撑参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TextEdit53)
        Me.GroupControl4.Controls.Add(Me.Label72)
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
        Me.GroupControl4.Location = New System.Drawing.Point(11, 7)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(314, 239)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "支点参数"
        '
        'TextEdit53
        '
        Me.TextEdit53.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit53.EnterMoveNextControl = True
        Me.TextEdit53.Location = New System.Drawing.Point(223, 178)
        Me.TextEdit53.Name = "TextEdit53"
        Me.TextEdit53.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit53.Properties.Appearance.Options.UseFont = True
        Me.TextEdit53.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit53.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit53.Properties.Mask.EditMask = "f"
        Me.TextEdit53.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit53.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit53.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit53.TabIndex = 76
        Me.TextEdit53.ToolTip = "拉环直径"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(10, 181)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(77, 12)
        Me.Label72.TabIndex = 75
        Me.Label72.Text = "拉环直径(mm)"
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(224, 154)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit14.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit14.TabIndex = 74
        Me.TextEdit14.ToolTip = "拉环个数或螺栓对数"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(11, 157)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 12)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "拉环个数/螺栓对数"
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(224, 128)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit13.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit13.TabIndex = 72
        Me.TextEdit13.ToolTip = "保护层厚度"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(11, 131)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 12)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "保护层厚度(mm)"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(223, 102)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit12.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit12.TabIndex = 70
        Me.TextEdit12.ToolTip = "楼板厚度"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(11, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 69
        Me.Label24.Text = "楼板厚度(mm)"
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(223, 202)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit7.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit7.TabIndex = 15
        Me.TextEdit7.ToolTip = "连接螺栓直径"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "C15"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(223, 78)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit10.TabIndex = 14
        Me.ComboBoxEdit10.ToolTip = "楼板混凝土号"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "螺栓连接"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(202, 55)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"螺栓连接", "U型钢筋拉环"})
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit9.TabIndex = 12
        Me.ComboBoxEdit9.ToolTip = "水平支撑梁与楼板连接方式"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "铰接"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(223, 28)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"铰接", "固接", "拉接"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit6.TabIndex = 11
        Me.ComboBoxEdit6.ToolTip = "墙支点计算条件"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, 81)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "楼板混凝土号"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(10, 205)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "连接螺栓直径(mm)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 12)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "水平支撑梁与楼板连接"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "支点计算条件"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.CheckEdit3)
        Me.GroupControl6.Controls.Add(Me.Button2)
        Me.GroupControl6.Controls.Add(Me.TextEdit11)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl6.Controls.Add(Me.Label21)
        Me.GroupControl6.Controls.Add(Me.Label22)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit12)
        Me.GroupControl6.Controls.Add(Me.TextEdit9)
        Me.GroupControl6.Controls.Add(Me.TextEdit10)
        Me.GroupControl6.Controls.Add(Me.SpinEdit1)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl6.Controls.Add(Me.TextEdit8)
        Me.GroupControl6.Controls.Add(Me.Label20)
        Me.GroupControl6.Controls.Add(Me.CheckEdit2)
        Me.GroupControl6.Controls.Add(Me.CheckEdit1)
        Me.GroupControl6.Controls.Add(Me.Label19)
        Me.GroupControl6.Controls.Add(Me.Label17)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl6.Location = New System.Drawing.Point(11, 253)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(314, 393)
        Me.GroupControl6.TabIndex = 96
        Me.GroupControl6.Text = "支杆或拉绳布置"
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(163, 55)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "钢丝绳是否参与计算"
        Me.CheckEdit3.Size = New System.Drawing.Size(139, 19)
        ToolTipTitleItem1.Text = "规范规定："
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "扣件脚手架2011新规范6.10条规定：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "钢丝绳和钢拉杆不参与悬挑梁计算。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "正常计算时不需设置钢丝绳；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "特殊情况参与计算时选择设置钢丝绳。"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CheckEdit3.SuperTip = SuperToolTip1
        Me.CheckEdit3.TabIndex = 91
        Me.CheckEdit3.ToolTip = "钢丝绳是否参与计算"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(185, -1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 23)
        Me.Button2.TabIndex = 90
        Me.Button2.Text = "支撑布置提示"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.Enabled = False
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(224, 191)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 24
        Me.TextEdit11.ToolTip = "下部支点与墙支点的距离"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.PopupContainerEdit2.Enabled = False
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(76, 167)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub


End Class
