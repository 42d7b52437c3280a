Partial Class frmXuanTiaoJSJ
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXuanTiaoJSJ))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'Txt_La
        '
        Me.Txt_La.Location = New System.Drawing.Point(208, 76)
        Me.Txt_La.Name = "Txt_La"
        Me.Txt_La.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_La.Properties.Appearance.Options.UseFont = True
        Me.Txt_La.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_La.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_La.Properties.Mask.EditMask = "f"
        Me.Txt_La.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_La.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_La.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem1.Text = "【 规范内容 】"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.1条"" " _
            & vbCrLf & "【 数据条件 】" & vbCrLf & "1、两步三跨双排架一般1.05,1.30,1.55" & vbCrLf & "2、三步三跨" & _
            "双排架一般1.05,1.30" & vbCrLf & "3、单排架一般1.20,1.40"""
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.Txt_La.SuperTip = SuperToolTip1
        Me.Txt_La.TabIndex = 267
        Me.Txt_La.ToolTip = "立杆横向间距"
        '
        'Label_h
        '
        Me.Label_h.AutoSize = True
        Me.Label_h.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_h.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_h.Location = New System.Drawing.Point(3, 103)
        Me.Label_h.Name = "Label_h"
        Me.Label_h.Size = New System.Drawing.Size(83, 12)
        Me.Label_h.TabIndex = 276
        Me.Label_h.Text = "脚手架步距(m)"
        '
        'Combo_SetType
        '
        Me.Combo_SetType.EditValue = "小横杆在上"
        Me.Combo_SetType.Location = New System.Drawing.Point(186, 172)
        Me.Combo_SetType.Name = "Combo_SetType"
        Me.Combo_SetType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_SetType.Properties.Appearance.Options.UseFont = True
        Me.Combo_SetType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_SetType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.Combo_SetType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.Combo_SetType.Properties.Items.AddRange(New Object() {"小横杆在上", "大横杆在上"})
        Me.Combo_SetType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_SetType.Size = New System.Drawing.Size(121, 22)
        Me.Combo_SetType.TabIndex = 265
        Me.Combo_SetType.ToolTip = "大小横杆布置"
        '
        'Label_High
        '
        Me.Label_High.AutoSize = True
        Me.Label_High.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_High.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_High.Location = New System.Drawing.Point(3, 151)
        Me.Label_High.Name = "Label_High"
        Me.Label_High.Size = New System.Drawing.Size(107, 12)
        Me.Label_High.TabIndex = 277
        Me.Label_High.Text = "脚手架搭设高度(m)"
        '
        'Spin_Num
        '
        Me.Spin_Num.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Spin_Num.Location = New System.Drawing.Point(208, 200)
        Me.Spin_Num.Name = "Spin_Num"
        Me.Spin_Num.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spin_Num.Properties.Appearance.Options.UseFont = True
        Me.Spin_Num.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Spin_Num.Properties.Mask.EditMask = "d"
        Me.Spin_Num.Properties.MaxValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Spin_Num.Size = New System.Drawing.Size(99, 18)
        Me.Spin_Num.TabIndex = 266
        Me.Spin_Num.ToolTip = "大(小)横杆根数"
        '
        'Label_SetType
        '
        Me.Label_SetType.AutoSize = True
        Me.Label_SetType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SetType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_SetType.Location = New System.Drawing.Point(3, 177)
        Me.Label_SetType.Name = "Label_SetType"
        Me.Label_SetType.Size = New System.Drawing.Size(77, 12)
        Me.Label_SetType.TabIndex = 279
        Me.Label_SetType.Text = "大小横杆布置"
        '
        'Label_TubeType
        '
        Me.Label_TubeType.AutoSize = True
        Me.Label_TubeType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TubeType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_TubeType.Location = New System.Drawing.Point(3, 227)
        Me.Label_TubeType.Name = "Label_TubeType"
        Me.Label_TubeType.Size = New System.Drawing.Size(53, 12)
        Me.Label_TubeType.TabIndex = 278
        Me.Label_TubeType.Text = "钢管外径"
        '
        'Label_WithWallType
        '
        Me.Label_WithWallType.AutoSize = True
        Me.Label_WithWallType.Enabled = False
        Me.Label_WithWallType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWallType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWallType.Location = New System.Drawing.Point(798, 606)
        Me.Label_WithWallType.Name = "Label_WithWallType"
        Me.Label_WithWallType.Size = New System.Drawing.Size(89, 12)
        Me.Label_WithWallType.TabIndex = 286
        Me.Label_WithWallType.Text = "连墙件连接方式"
        Me.Label_WithWallType.Visible = False
        '
        'Combo_WithWall
        '
        Me.Combo_WithWall.EditValue = "2步3跨"
        Me.Combo_WithWall.Enabled = False
        Me.Combo_WithWall.Location = New System.Drawing.Point(1003, 579)
        Me.Combo_WithWall.Name = "Combo_WithWall"
        Me.Combo_WithWall.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWall.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWall.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_WithWall.Properties.Items.AddRange(New Object() {"3步3跨", "2步3跨", "1步3跨", "3步2跨", "2步2跨", "1步2跨", "3步1跨", "2步1跨", "1步1跨"})
        Me.Combo_WithWall.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_WithWall.Size = New System.Drawing.Size(99, 18)
        Me.Combo_WithWall.TabIndex = 283
        Me.Combo_WithWall.ToolTip = "连墙件布置"
        Me.Combo_WithWall.Visible = False
        '
        'Label_WithWall
        '
        Me.Label_WithWall.AutoSize = True
        Me.Label_WithWall.Enabled = False
        Me.Label_WithWall.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWall.Location = New System.Drawing.Point(798, 582)
        Me.Label_WithWall.Name = "Label_WithWall"
        Me.Label_WithWall.Size = New System.Drawing.Size(65, 12)
        Me.Label_WithWall.TabIndex = 285
        Me.Label_WithWall.Text = "连墙件布置"
        Me.Label_WithWall.Visible = False
        '
        'Combo_WithWallType
        '
        Me.Combo_WithWallType.EditValue = "单扣件连接"
        Me.Combo_WithWallType.Enabled = False
        Me.Combo_WithWallType.Location = New System.Drawing.Point(1003, 603)
        Me.Combo_WithWallType.Name = "Combo_WithWallType"
        Me.Combo_WithWallType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWallType.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWallType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_WithWallType.Properties.Items.AddRange(New Object() {"单扣件连接", "双扣件连接", "焊缝连接", "螺栓连接", "膨胀螺栓", "单排架连墙件", "预埋钢管扣件连接", "预埋钢筋焊缝连接"})
        Me.Combo_WithWallType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_WithWallType.Size = New System.Drawing.Size(99, 18)
        Me.Combo_WithWallType.TabIndex = 284
        Me.Combo_WithWallType.ToolTip = "连墙件连接方式"
        Me.Combo_WithWallType.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.g_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.L_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.g_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.L_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl3.Controls.Add(Me.TextEdit41)
        Me.GroupControl3.Controls.Add(Me.Label52)
        Me.GroupControl3.Controls.Add(Me.HeZhai_JSJ1)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(315, 273)
        Me.GroupControl3.TabIndex = 28
        Me.GroupControl3.Text = "荷载参数"
        '
        'g_dynamicCoeff
        '
        Me.g_dynamicCoeff.EditValue = "1.35"
        Me.g_dynamicCoeff.EnterMoveNextControl = True
        Me.g_dynamicCoeff.Location = New System.Drawing.Point(206, 237)
        Me.g_dynamicCoeff.Name = "g_dynamicCoeff"
        Me.g_dynamicCoeff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicCoeff.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.EditMask = "f"
        Me.g_dynamicCoeff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicCoeff.Size = New System.Drawing.Size(100, 18)
        Me.g_dynamicCoeff.TabIndex = 236
        Me.g_dynamicCoeff.ToolTip = "动力系数"
        '
        'L_dynamicCoeff
        '
        Me.L_dynamicCoeff.AutoSize = True
        Me.L_dynamicCoeff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicCoeff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicCoeff.Location = New System.Drawing.Point(11, 240)
        Me.L_dynamicCoeff.Name = "L_dynamicCoeff"
        Me.L_dynamicCoeff.Size = New System.Drawing.Size(53, 12)
        Me.L_dynamicCoeff.TabIndex = 237
        Me.L_dynamicCoeff.Text = "动力系数"
        '
        'g_dynamicLoad
        '
        Me.g_dynamicLoad.EditValue = My.Resources.Resource1.pkpmcn
        Me.g_dynamicLoad.EnterMoveNextControl = True
        Me.g_dynamicLoad.Location = New System.Drawing.Point(206, 213)
        Me.g_dynamicLoad.Name = "g_dynamicLoad"
        Me.g_dynamicLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicLoad.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicLoad.Properties.Mask.EditMask = "f"
        Me.g_dynamicLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicLoad.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicLoad.Size = New System.Drawing.Size(100, 18)
        ToolTipTitleItem5.Text = "GB55023-2022施工脚手架通用规范"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "4.2.6 对于脚手架上的动力荷载，应将振动、冲击物体的自重乘以动力系数1.35后计入可变荷载标准值。"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.g_dynamicLoad.SuperTip = SuperToolTip5
        Me.g_dynamicLoad.TabIndex = 234
        '
        'L_dynamicLoad
        '
        Me.L_dynamicLoad.AutoSize = True
        Me.L_dynamicLoad.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicLoad.Location = New System.Drawing.Point(11, 216)
        Me.L_dynamicLoad.Name = "L_dynamicLoad"
        Me.L_dynamicLoad.Size = New System.Drawing.Size(95, 12)
        Me.L_dynamicLoad.TabIndex = 235
        Me.L_dynamicLoad.Text = "动力荷载(kN/m2)"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(281, 187)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(25, 18)
        Me.BtnStructCoff.TabIndex = 218
        Me.BtnStructCoff.Text = ">>"
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(206, 187)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(74, 18)
        Me.TextEdit41.TabIndex = 104
        Me.TextEdit41.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(11, 193)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 12)
        Me.Label52.TabIndex = 105
        Me.Label52.Text = "结构重要性系数"
        '
        'HeZhai_JSJ1
        '
        Me.HeZhai_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HeZhai_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.HeZhai_JSJ1.Name = "HeZhai_JSJ1"
        Me.HeZhai_JSJ1.Size = New System.Drawing.Size(308, 168)
        Me.HeZhai_JSJ1.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 284)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(315, 170)
        Me.GroupControl2.TabIndex = 29
        Me.GroupControl2.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(302, 139)
        Me.Wind_JSJ1.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Num_JSJ1)
        Me.GroupControl5.Location = New System.Drawing.Point(5, 460)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(315, 191)
        Me.GroupControl5.TabIndex = 30
        Me.GroupControl5.Text = "杆件用量计算"
        '
        'Num_JSJ1
        '
        Me.Num_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Num_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Num_JSJ1.Name = "Num_JSJ1"
        Me.Num_JSJ1.Size = New System.Drawing.Size(308, 92)
        Me.Num_JSJ1.TabIndex = 0
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.Button3)
        Me.Frame7.Controls.Add(Me.TextEdit42)
        Me.Frame7.Controls.Add(Me.Label53)
        Me.Frame7.Controls.Add(Me.TextEdit40)
        Me.Frame7.Controls.Add(Me.Label50)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit4)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit3)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit1)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit2)
        Me.Frame7.Controls.Add(Me.TextEdit3)
        Me.Frame7.Controls.Add(Me.TextEdit2)
        Me.Frame7.Controls.Add(Me.TextEdit1)
        Me.Frame7.Controls.Add(Me.Label7)
        Me.Frame7.Controls.Add(Me.Label6)
        Me.Frame7.Controls.Add(Me.Label5)
        Me.Frame7.Controls.Add(Me.Label4)
        Me.Frame7.Controls.Add(Me.Label3)
        Me.Frame7.Controls.Add(Me.Label2)
        Me.Frame7.Controls.Add(Me.Label1)
        Me.Frame7.Location = New System.Drawing.Point(7, 341)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(314, 310)
        Me.Frame7.TabIndex = 1
        Me.Frame7.Text = "水平悬挑梁参数"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(131, 153)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(51, 23)
        Me.Button3.TabIndex = 143
        Me.Button3.Text = "最小值"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextEdit42
        '
        Me.TextEdit42.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit42.EnterMoveNextControl = True
        Me.TextEdit42.Location = New System.Drawing.Point(182, 155)
        Me.TextEdit42.Name = "TextEdit42"
        Me.TextEdit42.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit42.Properties.Appearance.Options.UseFont = True
        Me.TextEdit42.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit42.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit42.Properties.Mask.EditMask = "f"
        Me.TextEdit42.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit42.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit42.Size = New System.Drawing.Size(118, 18)
        ToolTipTitleItem6.Text = "【 规范内容 】"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & vbCrLf & "悬挑钢梁固定" & _
            "段长度不应小于悬挑段长度的1.25倍。" & vbCrLf & vbCrLf & "【 参数说明 】" & vbCrLf & "锚固长度包括伸入主体结构的长度和阳台作为" & _
            "锚固段的长度。"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.TextEdit42.SuperTip = SuperToolTip6
        Me.TextEdit42.TabIndex = 14
        Me.TextEdit42.ToolTip = "锚固长度："
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(10, 158)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 12)
        Me.Label53.TabIndex = 13
        Me.Label53.Text = "锚固长度L2(m)"
        '
        'TextEdit40
        '
        Me.TextEdit40.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit40.EnterMoveNextControl = True
        Me.TextEdit40.Location = New System.Drawing.Point(182, 203)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit40.Properties.Appearance.Options.UseFont = True
        Me.TextEdit40.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit40.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit40.Properties.Mask.EditMask = "f"
        Me.TextEdit40.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit40.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit40.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit40.TabIndex = 12
        Me.TextEdit40.ToolTip = "阳台作为锚固段长度"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(10, 206)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(131, 12)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "阳台作为锚固段长度(m)"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "0"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(182, 104)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit4.TabIndex = 5
        Me.ComboBoxEdit4.ToolTip = "次梁工字钢型号"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "工字钢"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(182, 77)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"工字钢", "槽钢-槽口水平[", "槽钢-槽口竖向U"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit3.TabIndex = 4
        Me.ComboBoxEdit3.ToolTip = "次梁截面特征"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "0"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(182, 50)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit1.TabIndex = 3
        Me.ComboBoxEdit1.ToolTip = "主梁工字钢型号"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "工字钢"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(182, 23)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"工字钢", "槽钢-槽口水平[", "槽钢-槽口竖向U"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit2.TabIndex = 2
        Me.ComboBoxEdit2.ToolTip = "主梁截面特征"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(182, 227)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit3.Properties.Mask.EditMask = "d"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit3.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit3.TabIndex = 8
        Me.TextEdit3.ToolTip = "注：有联梁时，主梁位置有立杆，两根主梁之间立杆均匀分布"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(182, 179)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit2.Size = New System.Drawing.Size(118, 18)
        Me.TextEdit2.TabIndex = 7
        Me.TextEdit2.ToolTip = "支承点到锚固中心点距离Lc"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(182, 131)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit1.Size = New System.Drawing.Size(118, 18)
        ToolTipTitleItem7.Text = "【 规范内容 】"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & vbCrLf & "悬挑钢梁固定" & _
            "段长度不应小于悬挑段长度的1.25倍。" & vbCrLf & vbCrLf & "【 参数说明 】" & vbCrLf & "悬挑长度:支撑点到悬挑梁最外端的距离"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.TextEdit1.SuperTip = SuperToolTip7
        Me.TextEdit1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "次梁工字钢型号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "次梁截面特征"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "主梁工字钢型号"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(10, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "主梁截面特征"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "主梁间距几倍于立杆间距"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "支承点到锚固中心点距离Lc(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "悬挑长度L1(m)"
        '
        'OkCancel1
        '
        Me.OkCancel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel1.Location = New System.Drawing.Point(724, 77)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.Size = New System.Drawing.Size(110, 151)
        Me.OkCancel1.TabIndex = 31
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 12)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(329, 680)
        Me.XtraTabControl2.TabIndex = 0
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage8, Me.XtraTabPage2, Me.XtraTabPage4, Me.XtraTabPage1})
    End Sub
End Class
