Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports TableLayoutPanel = System.Windows.Forms.TableLayoutPanel
Imports CheckBox = System.Windows.Forms.CheckBox

Partial Class frmPanKouJSJ2021
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        '
        'LTextEdit12
        '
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
        Me.LComboBoxEdit9.Location = New System.Drawing.Point(247, 148)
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
        'LComboBoxEdit2
        '
        Me.LComboBoxEdit2.EditValue = "既拉又撑螺栓连接"
        Me.LComboBoxEdit2.Location = New System.Drawing.Point(181, 124)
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
        Me.LLabel9.Location = New System.Drawing.Point(6, 127)
        Me.LLabel9.Name = "LLabel9"
        Me.LLabel9.Size = New System.Drawing.Size(89, 12)
        Me.LLabel9.TabIndex = 68
        Me.LLabel9.Text = "连墙件连接方式"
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
        Me.LGroupControl5.Location = New System.Drawing.Point(5, 337)
        Me.LGroupControl5.Name = "LGroupControl5"
        Me.LGroupControl5.Size = New System.Drawing.Size(322, 174)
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
        Me.XtraTabPage2.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(334, 514)
        Me.XtraTabPage2.Text = "荷载参数"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(360, 508)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(82, 26)
        Me.SimpleButton2.TabIndex = 119
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "施工脚手架通用规范GB55023-2022"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(365, 11)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"脚手架安全技术统一标准GB51210-2016", "承插型盘扣式钢管支架安全技术规程JGJ231-2010", "施工脚手架通用规范GB55023-2022", "承插型盘扣式钢管脚手架安全技术标准JGJ/T231-2021"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(336, 18)
        Me.ComboBoxEdit1.TabIndex = 140
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmPanKouJSJ2021
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(964, 718)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPanKouJSJ2021"
        Me.Text = "盘扣式钢管脚手架计算(2021)"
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
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl4.ResumeLayout(False)
        Me.PopupContainerControl4.PerformLayout()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl9.ResumeLayout(False)
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupBox1.ResumeLayout(False)
        Me.LGroupBox1.PerformLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.LGroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl1.ResumeLayout(False)
        Me.LGroupControl1.PerformLayout()
        CType(Me.LComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl8.ResumeLayout(False)
        Me.LGroupControl8.PerformLayout()
        CType(Me.LTextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl7.ResumeLayout(False)
        Me.LGroupControl7.PerformLayout()
        CType(Me.LTextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl4.ResumeLayout(False)
        Me.LGroupControl4.PerformLayout()
        CType(Me.LComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl3.ResumeLayout(False)
        Me.LGroupControl3.PerformLayout()
        CType(Me.LComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl6.ResumeLayout(False)
        Me.LGroupControl6.PerformLayout()
        CType(Me.LTextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl5.ResumeLayout(False)
        Me.LGroupControl5.PerformLayout()
        CType(Me.LTextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
