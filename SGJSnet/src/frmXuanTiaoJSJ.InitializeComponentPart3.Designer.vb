Partial Class frmXuanTiaoJSJ
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.XtraTabPage3.Controls.Add(Me.Frame5)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage3.Controls.Add(Me.Frame7)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(324, 654)
        Me.XtraTabPage3.Text = "脚手架参数"
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Button4)
        Me.Frame5.Controls.Add(Me.TextEdit43)
        Me.Frame5.Controls.Add(Me.Label54)
        Me.Frame5.Controls.Add(Me.ComboBoxEdit7)
        Me.Frame5.Controls.Add(Me.ComboBoxEdit8)
        Me.Frame5.Controls.Add(Me.TextEdit4)
        Me.Frame5.Controls.Add(Me.TextEdit5)
        Me.Frame5.Controls.Add(Me.TextEdit6)
        Me.Frame5.Controls.Add(Me.Label10)
        Me.Frame5.Controls.Add(Me.Label11)
        Me.Frame5.Controls.Add(Me.Label12)
        Me.Frame5.Controls.Add(Me.Label13)
        Me.Frame5.Controls.Add(Me.Label14)
        Me.Frame5.Location = New System.Drawing.Point(320, 182)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(314, 310)
        Me.Frame5.TabIndex = 1
        Me.Frame5.Text = "水平悬挑梁参数"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button4.Location = New System.Drawing.Point(131, 114)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(51, 23)
        Me.Button4.TabIndex = 144
        Me.Button4.Text = "最小值"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextEdit43
        '
        Me.TextEdit43.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit43.EnterMoveNextControl = True
        Me.TextEdit43.Location = New System.Drawing.Point(183, 116)
        Me.TextEdit43.Name = "TextEdit43"
        Me.TextEdit43.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit43.Properties.Appearance.Options.UseFont = True
        Me.TextEdit43.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit43.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit43.Properties.Mask.EditMask = "f"
        Me.TextEdit43.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit43.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit43.Size = New System.Drawing.Size(118, 18)
        ToolTipTitleItem1.Text = "【 规范内容 】"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "悬挑钢梁固定段长度不应小于悬挑段长度的1.25倍。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 参数说明 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "锚固长度包括伸入主体结构的长度和阳台作为锚固段的长度。"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.TextEdit43.SuperTip = SuperToolTip1
        Me.TextEdit43.TabIndex = 16
        Me.TextEdit43.ToolTip = "锚固长度"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(11, 119)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(83, 12)
        Me.Label54.TabIndex = 15
        Me.Label54.Text = "锚固长度L2(m)"
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(183, 64)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit7.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit7.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit7.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit7.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit7.TabIndex = 1
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "工字钢"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(183, 38)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit8.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit8.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit8.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit8.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"工字钢", "槽钢-槽口水平[", "槽钢-槽口竖向U"})
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit8.TabIndex = 0
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(183, 90)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit4.Size = New System.Drawing.Size(118, 18)
        ToolTipTitleItem2.Text = "【 规范内容 】"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "悬挑钢梁固定段长度不应小于悬挑段长度的1.25倍。"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.TextEdit4.SuperTip = SuperToolTip2
        Me.TextEdit4.TabIndex = 2
        Me.TextEdit4.ToolTip = "悬挑长度"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(183, 140)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit5.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit5.TabIndex = 3
        Me.TextEdit5.ToolTip = "支承点到锚固中心点距离Lc"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(183, 165)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit6.TabIndex = 4
        Me.TextEdit6.ToolTip = "阳台作为锚固段长度"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(10, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "工字钢型号"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(10, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "截面特征"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(10, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(131, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "阳台作为锚固段长度(m)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.Location = New System.Drawing.Point(10, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(167, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "支承点到锚固中心点距离Lc(m)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(10, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "悬挑长度L1(m)"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.LGroupControl1)
        Me.XtraTabPage8.Controls.Add(Me.LGroupControl5)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(324, 654)
        Me.XtraTabPage8.Text = "连墙件"
        '
        'LGroupControl1
        '
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit1)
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
        Me.LGroupControl1.Location = New System.Drawing.Point(2, 13)
        Me.LGroupControl1.Name = "LGroupControl1"
        Me.LGroupControl1.Size = New System.Drawing.Size(322, 361)
        Me.LGroupControl1.TabIndex = 82
        '
        'LComboBoxEdit1
        '
        Me.LComboBoxEdit1.EditValue = "2步2跨"
        Me.LComboBoxEdit1.Location = New System.Drawing.Point(180, 31)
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
        Me.LComboBoxEdit1.TabIndex = 240
        '
        'LLabel13
        '
        Me.LLabel13.AutoSize = True
        Me.LLabel13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel13.Location = New System.Drawing.Point(6, 34)
        Me.LLabel13.Name = "LLabel13"
        Me.LLabel13.Size = New System.Drawing.Size(89, 12)
        Me.LLabel13.TabIndex = 241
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
        Me.LGroupControl8.Location = New System.Drawing.Point(27, 334)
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
        Me.LGroupControl7.Location = New System.Drawing.Point(78, 316)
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
        Me.LLabel30.Location = New System.Drawing.Point(6, 154)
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
        Me.LGroupControl4.Location = New System.Drawing.Point(175, 304)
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
        Me.LGroupControl3.Location = New System.Drawing.Point(242, 289)
        Me.LGroupControl3.Name = "LGroupControl3"
    End Sub

End Class
