Partial Class frmKouJianJSJ
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim ToolTip47 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem47 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem47 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip48 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem48 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem48 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip42 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem42 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'Txt_La
        '
        Me.Txt_La.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_La.Properties.Mask.EditMask = "f"
        Me.Txt_La.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_La.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_La.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem47.Text = "【 规范内容 】"
        ToolTipItem47.LeftIndent = 6
        ToolTipItem47.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.1条" & Global.Microsoft.VisualBasic.ChrW(34) & " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、两步三跨双排架一般1" & _
    ".05,1.30,1.55" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、三步三跨双排架一般1.05,1.30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3、单排架一般1.20,1.40" & Global.Microsoft.VisualBasic.ChrW(34) & ""
        ToolTip47.Items.Add(ToolTipTitleItem47)
        ToolTip47.Items.Add(ToolTipItem47)
        Me.Txt_La.SuperTip = ToolTip47
        Me.Txt_La.TabIndex = 201
        Me.Txt_La.ToolTip = "立杆横向间距"
        '
        'Combo_TubeType
        '
        Me.Combo_TubeType.EditValue = "Φ48.3×3.6"
        Me.Combo_TubeType.Location = New System.Drawing.Point(212, 223)
        Me.Combo_TubeType.Name = "Combo_TubeType"
        Me.Combo_TubeType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_TubeType.Properties.Appearance.Options.UseFont = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_TubeType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_TubeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.Combo_TubeType.Properties.DropDownRows = 20
        Me.Combo_TubeType.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5", "Φ48.3×3.5", "Φ48.3×3.25", "Φ48.3×3.2", "Φ48.3×3.0", "Φ48.3×2.9", "Φ48.3×2.8", "Φ48.3×2.7", "Φ48.3×2.6", "Φ48.3×2.5"})
        Me.Combo_TubeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Combo_TubeType.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem48.Text = "【 规范内容 】"
        ToolTipItem48.LeftIndent = 6
        ToolTipItem48.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第3.1.2条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "宜采用ф48.3×3.6钢管。" & Global.Microsoft.VisualBasic.ChrW(34) & ""
        ToolTip48.Items.Add(ToolTipTitleItem48)
        ToolTip48.Items.Add(ToolTipItem48)
        Me.Combo_TubeType.SuperTip = ToolTip48
        Me.Combo_TubeType.TabIndex = 196
        Me.Combo_TubeType.ToolTip = "钢管外径"
        '
        'Label_Lb
        '
        Me.Label_Lb.AutoSize = True
        Me.Label_Lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Lb.Location = New System.Drawing.Point(7, 53)
        Me.Label_Lb.Name = "Label_Lb"
        Me.Label_Lb.Size = New System.Drawing.Size(95, 12)
        Me.Label_Lb.TabIndex = 206
        Me.Label_Lb.Text = "立杆横向间距(m)"
        '
        'Txt_High
        '
        Me.Txt_High.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_High.EnterMoveNextControl = True
        Me.Txt_High.Location = New System.Drawing.Point(212, 147)
        Me.Txt_High.Name = "Txt_High"
        Me.Txt_High.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_High.Properties.Appearance.Options.UseFont = True
        Me.Txt_High.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_High.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_High.Properties.Mask.EditMask = "f"
        Me.Txt_High.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_High.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_High.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem42.Text = "【 规范内容 】"
        ToolTipItem42.LeftIndent = 6
        ToolTipItem42.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.2条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "单排脚手架搭设高度不应超过24m；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "双排脚手架搭设高度不宜超过50m，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "高度超过50m的双排脚手架，应采用分段搭设等措施。"
        ToolTip42.Items.Add(ToolTipTitleItem42)
        ToolTip42.Items.Add(ToolTipItem42)
        Me.Txt_High.SuperTip = ToolTip42
        Me.Txt_High.TabIndex = 204
        Me.Txt_High.ToolTip = "脚手架搭设高度"
        '
        'Txt_h
        '
        Me.Txt_h.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_h.EnterMoveNextControl = True
        Me.Txt_h.Location = New System.Drawing.Point(212, 99)
        Me.Txt_h.Name = "Txt_h"
        Me.Txt_h.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_h.Properties.Appearance.Options.UseFont = True
        Me.Txt_h.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_h.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_h.Properties.Mask.EditMask = "f"
        Me.Txt_h.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_h.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_h.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem21.Text = "【 规范内容 】"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)表6.1.1-1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "双排架一般1.50或1.80"
        ToolTip21.Items.Add(ToolTipTitleItem21)
        ToolTip21.Items.Add(ToolTipItem19)
        Me.Txt_h.SuperTip = ToolTip21
        Me.Txt_h.TabIndex = 203
        Me.Txt_h.ToolTip = "脚手架步距"
        '
        'Txt_Lb
        '
        Me.Txt_Lb.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Lb.EnterMoveNextControl = True
        Me.Txt_Lb.Location = New System.Drawing.Point(212, 51)
        Me.Txt_Lb.Name = "Txt_Lb"
        Me.Txt_Lb.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Lb.Properties.Appearance.Options.UseFont = True
        Me.Txt_Lb.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Lb.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Lb.Properties.Mask.EditMask = "f"
        Me.Txt_Lb.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Lb.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Lb.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem24.Text = "【 规范内容 】"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "《建筑施工扣件式钢管脚手架安全技术规范》的条文说明第6.1.1条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、一般1.2～2.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、请点击上面的按钮，根据弹出的对话框取值"
        ToolTip24.Items.Add(ToolTipTitleItem24)
        ToolTip24.Items.Add(ToolTipItem22)
        Me.Txt_Lb.SuperTip = ToolTip24
        Me.Txt_Lb.TabIndex = 202
        Me.Txt_Lb.ToolTip = "立杆纵向间距"
        '
        'Label_JSJ
        '
        Me.Label_JSJ.AutoSize = True
        Me.Label_JSJ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_JSJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_JSJ.Location = New System.Drawing.Point(7, 30)
        Me.Label_JSJ.Name = "Label_JSJ"
        Me.Label_JSJ.Size = New System.Drawing.Size(65, 12)
        Me.Label_JSJ.TabIndex = 210
        Me.Label_JSJ.Text = "脚手架类型"
        '
        'Label_WithWallType
        '
        Me.Label_WithWallType.AutoSize = True
        Me.Label_WithWallType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWallType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWallType.Location = New System.Drawing.Point(804, 429)
        Me.Label_WithWallType.Name = "Label_WithWallType"
        Me.Label_WithWallType.Size = New System.Drawing.Size(89, 12)
        Me.Label_WithWallType.TabIndex = 259
        Me.Label_WithWallType.Text = "连墙件连接方式"
        Me.Label_WithWallType.Visible = False
        '
        'Combo_WithWall
        '
        Me.Combo_WithWall.EditValue = "2步3跨"
        Me.Combo_WithWall.Location = New System.Drawing.Point(1009, 402)
        Me.Combo_WithWall.Name = "Combo_WithWall"
        Me.Combo_WithWall.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWall.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWall.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.Combo_WithWall.Properties.Items.AddRange(New Object() {"3步3跨", "2步3跨", "1步3跨", "3步2跨", "2步2跨", "1步2跨", "3步1跨", "2步1跨", "1步1跨"})
        Me.Combo_WithWall.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Combo_WithWall.Size = New System.Drawing.Size(99, 18)
        Me.Combo_WithWall.TabIndex = 197
        Me.Combo_WithWall.ToolTip = "连墙件布置"
        Me.Combo_WithWall.Visible = False
        '
        'Combo_WithWallType
        '
        Me.Combo_WithWallType.EditValue = "单扣件连接"
        Me.Combo_WithWallType.Location = New System.Drawing.Point(1009, 426)
        Me.Combo_WithWallType.Name = "Combo_WithWallType"
        Me.Combo_WithWallType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWallType.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWallType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.Combo_WithWallType.Properties.Items.AddRange(New Object() {"单扣件连接", "双扣件连接", "焊缝连接", "螺栓连接", "膨胀螺栓", "单排架连墙件", "预埋钢管扣件连接", "预埋钢筋焊缝连接"})
        Me.Combo_WithWallType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Combo_WithWallType.Size = New System.Drawing.Size(99, 18)
        Me.Combo_WithWallType.TabIndex = 198
        Me.Combo_WithWallType.ToolTip = "连墙件连接方式"
        Me.Combo_WithWallType.Visible = False
        '
        'Label_WithWall
        '
        Me.Label_WithWall.AutoSize = True
        Me.Label_WithWall.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWall.Location = New System.Drawing.Point(804, 405)
        Me.Label_WithWall.Name = "Label_WithWall"
        Me.Label_WithWall.Size = New System.Drawing.Size(65, 12)
        Me.Label_WithWall.TabIndex = 257
        Me.Label_WithWall.Text = "连墙件布置"
        Me.Label_WithWall.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 367)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(323, 156)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Wind_JSJ1.Margin = New System.Windows.Forms.Padding(5)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(309, 123)
        Me.Wind_JSJ1.TabIndex = 9
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.g_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.L_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.g_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.L_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit3)
        Me.GroupControl3.Controls.Add(Me.SpinEdit2)
        Me.GroupControl3.Controls.Add(Me.SpinEdit3)
        Me.GroupControl3.Controls.Add(Me.Label23)
        Me.GroupControl3.Controls.Add(Me.Label24)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit4)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Controls.Add(Me.TextEdit5)
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.Label27)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.GroupControl3.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl3.Controls.Add(Me.Label29)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(323, 236)
        Me.GroupControl3.TabIndex = 5
        Me.GroupControl3.Text = "荷载参数"
        '
        'g_dynamicCoeff
        '
        Me.g_dynamicCoeff.EditValue = "1.35"
        Me.g_dynamicCoeff.EnterMoveNextControl = True
        Me.g_dynamicCoeff.Location = New System.Drawing.Point(210, 201)
        Me.g_dynamicCoeff.Name = "g_dynamicCoeff"
        Me.g_dynamicCoeff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicCoeff.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.EditMask = "f"
        Me.g_dynamicCoeff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicCoeff.Size = New System.Drawing.Size(100, 18)
        Me.g_dynamicCoeff.TabIndex = 232
        Me.g_dynamicCoeff.ToolTip = "动力系数"
        Me.g_dynamicCoeff.Visible = False
        '
        'L_dynamicCoeff
        '
        Me.L_dynamicCoeff.AutoSize = True
        Me.L_dynamicCoeff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicCoeff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicCoeff.Location = New System.Drawing.Point(12, 202)
        Me.L_dynamicCoeff.Name = "L_dynamicCoeff"
        Me.L_dynamicCoeff.Size = New System.Drawing.Size(53, 12)
        Me.L_dynamicCoeff.TabIndex = 233
        Me.L_dynamicCoeff.Text = "动力系数"
        Me.L_dynamicCoeff.Visible = False
        '
        'g_dynamicLoad
        '
        Me.g_dynamicLoad.EditValue = My.Resources.Resource1.pkpmcn
        Me.g_dynamicLoad.EnterMoveNextControl = True
        Me.g_dynamicLoad.Location = New System.Drawing.Point(210, 177)
        Me.g_dynamicLoad.Name = "g_dynamicLoad"
        Me.g_dynamicLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicLoad.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicLoad.Properties.Mask.EditMask = "f"
        Me.g_dynamicLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicLoad.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicLoad.Size = New System.Drawing.Size(100, 18)
        ToolTipTitleItem30.Text = "GB55023-2022施工脚手架通用规范"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "4.2.6 对于脚手架上的动力荷载，应将振动、冲击物体的自重乘以动力系数1.35后计入可变荷载标准值。"
        ToolTip30.Items.Add(ToolTipTitleItem30)
        ToolTip30.Items.Add(ToolTipItem28)
        Me.g_dynamicLoad.SuperTip = ToolTip30
        Me.g_dynamicLoad.TabIndex = 230
        Me.g_dynamicLoad.Visible = False
        '
        'L_dynamicLoad
        '
        Me.L_dynamicLoad.AutoSize = True
        Me.L_dynamicLoad.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicLoad.Location = New System.Drawing.Point(12, 180)
        Me.L_dynamicLoad.Name = "L_dynamicLoad"
        Me.L_dynamicLoad.Size = New System.Drawing.Size(95, 12)
        Me.L_dynamicLoad.TabIndex = 231
        Me.L_dynamicLoad.Text = "动力荷载(kN/m2)"
        Me.L_dynamicLoad.Visible = False
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(210, 48)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit2.TabIndex = 219
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.ComboBoxEdit14)
        Me.PopupContainerControl2.Controls.Add(Me.Label21)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(792, 78)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(208, 32)
        Me.PopupContainerControl2.TabIndex = 144
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.EditValue = "栏杆、竹串片脚手板挡板"
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(85, 5)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit14.Properties.Items.AddRange(New Object() {"栏杆、冲压钢脚手板挡板 ", "栏杆、竹串片脚手板挡板", "栏杆、木脚手板挡板"})
        Me.ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit14.TabIndex = 57
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(2, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 12)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "栏杆,档板类型"
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(210, 70)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit3.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit3.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit3.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl4
        Me.PopupContainerEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit3.TabIndex = 220
        '
        'PopupContainerControl4
        '
        Me.PopupContainerControl4.Controls.Add(Me.ComboBoxEdit15)
        Me.PopupContainerControl4.Controls.Add(Me.Label22)
        Me.PopupContainerControl4.Location = New System.Drawing.Point(792, 122)
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl4.TabIndex = 143
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "砌筑工程作业"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"砌筑工程作业", "其他主体结构工程作业", "装饰装修作业", "防护", "其他"})
        Me.ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit15.TabIndex = 63
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(2, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 12)
        Me.Label22.TabIndex = 62
        Me.Label22.Text = "脚手架用途"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(210, 91)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = "d"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit2.TabIndex = 221
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(210, 112)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = "d"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit3.TabIndex = 222
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(12, 113)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 12)
        Me.Label23.TabIndex = 229
        Me.Label23.Text = "同时施工层数"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(12, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(143, 12)
        Me.Label24.TabIndex = 224
        Me.Label24.Text = "脚手板自重标准值(kN/m2)"
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(210, 27)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit4.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit4.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit4.TabIndex = 218
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.PopupContainerControl3.Controls.Add(Me.Label20)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(792, 37)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl3.TabIndex = 145
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "竹串片脚手板"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"冲压钢脚手板", "竹串片脚手板", "木脚手板", "竹笆脚手板"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit6.TabIndex = 56
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(2, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 12)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "脚手板类别"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(12, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(155, 12)
        Me.Label25.TabIndex = 228
        Me.Label25.Text = "施工均布荷载标准值(kN/m2)"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(210, 134)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit5.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit5.TabIndex = 223
        Me.TextEdit5.ToolTip = "规范：4.2.1  4  脚手架上吊挂的安全设施（安全网）的荷载应按实际情况采用，密目式安全立网均布荷载标准值不应低于0.01kN /㎡"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(12, 92)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 12)
        Me.Label26.TabIndex = 227
        Me.Label26.Text = "脚手板铺设层数"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(12, 135)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(143, 12)
        Me.Label27.TabIndex = 226
        Me.Label27.Text = "安全设施与安全网(kN/m2)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(12, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(161, 12)
        Me.Label28.TabIndex = 225
        Me.Label28.Text = "栏杆、挡脚手板标准值(kN/m)"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(286, 155)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(26, 18)
        Me.BtnStructCoff.TabIndex = 217
        Me.BtnStructCoff.Text = ">>"
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "1.00"
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(210, 155)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit1.Properties.Mask.EditMask = "f1"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit1.Size = New System.Drawing.Size(78, 18)
        Me.TextEdit1.TabIndex = 102
        Me.TextEdit1.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(12, 156)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 103
        Me.Label29.Text = "结构重要性系数"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(780, 463)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox3.TabIndex = 235
        Me.CheckBox3.Text = "功能测试"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = "2.22"
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(858, 461)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
    End Sub
End Class
