Imports DevExpress.XtraEditors.Controls

Partial Class frmPanKouManTang
    Inherits BaseForm

    'Windows 窗体设计器所需的
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "结构重要性系数"
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(239, 107)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = "d"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit2.TabIndex = 113
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(239, 131)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = "d"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit3.TabIndex = 114
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(11, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "同时施工层数"
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(11, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 12)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "脚手板自重标准值(kN/m2)"
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(11, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 12)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "均布荷载标准值(kN/m2)"
        Me.TextEdit2.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(239, 155)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit2.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit2.TabIndex = 115
        Me.TextEdit2.ToolTip = "规范：4.2.1  4  脚手架上吊挂的安全设施（安全网）的荷载应按实际情况采用，密目式安全立网均布荷载标准值不应低于0.01kN /㎡"
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(11, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 119
        Me.Label14.Text = "脚手板铺设层数"
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(11, 161)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(143, 12)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "安全设施与安全网(kN/m2)"
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(11, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 12)
        Me.Label21.TabIndex = 117
        Me.Label21.Text = "栏杆、挡脚手板标准值(kN/m)"
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(11, 210)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(101, 12)
        Me.Label60.TabIndex = 78
        Me.Label60.Text = "钢管强度折减系数"
        Me.TextEdit34.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit34.EnterMoveNextControl = True
        Me.TextEdit34.Location = New System.Drawing.Point(239, 203)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit34.Properties.Appearance.Options.UseFont = True
        Me.TextEdit34.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit34.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit34.Properties.Mask.EditMask = "f"
        Me.TextEdit34.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit34.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit34.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit34.TabIndex = 77
        Me.XtraTabPage6.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(355, 409)
        Me.XtraTabPage6.Text = "地基或楼板参数"
        Me.GroupControl10.Controls.Add(Me.CheckEdit3)
        Me.GroupControl10.Controls.Add(Me.ButtonEdit2)
        Me.GroupControl10.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl10.Controls.Add(Me.Label64)
        Me.GroupControl10.Controls.Add(Me.TextEdit35)
        Me.GroupControl10.Controls.Add(Me.Label65)
        Me.GroupControl10.Controls.Add(Me.Label66)
        Me.GroupControl10.Location = New System.Drawing.Point(3, 7)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(344, 131)
        Me.GroupControl10.TabIndex = 1
        Me.GroupControl10.Text = "地基参数"
        Me.CheckEdit3.Location = New System.Drawing.Point(10, 24)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "是否验算地基承载力"
        Me.CheckEdit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckEdit3.Size = New System.Drawing.Size(134, 19)
        Me.CheckEdit3.TabIndex = 64
        Me.ButtonEdit2.Location = New System.Drawing.Point(251, 51)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit2.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Properties.Mask.EditMask = "f"
        Me.ButtonEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit2.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit2.TabIndex = 0
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(251, 105)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(79, 18)
        Me.PopupContainerEdit2.TabIndex = 2
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(782, 41)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(160, 35)
        Me.PopupContainerControl1.TabIndex = 143
        Me.ComboBoxEdit4.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(150, 18)
        Me.ComboBoxEdit4.TabIndex = 85
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(10, 108)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(113, 12)
        Me.Label64.TabIndex = 61
        Me.Label64.Text = "地基承载力降低系数"
        Me.TextEdit35.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit35.EnterMoveNextControl = True
        Me.TextEdit35.Location = New System.Drawing.Point(251, 78)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit35.Properties.Appearance.Options.UseFont = True
        Me.TextEdit35.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit35.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit35.Properties.Mask.EditMask = "f"
        Me.TextEdit35.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit35.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit35.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit35.TabIndex = 1
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(10, 81)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(125, 12)
        Me.Label65.TabIndex = 59
        Me.Label65.Text = "基础底面扩展面积(m2)"
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(10, 54)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(143, 12)
        Me.Label66.TabIndex = 57
        Me.Label66.Text = "地基承载力特征值(kN/m2)"
        Me.GroupControl11.Controls.Add(Me.CheckFloor)
        Me.GroupControl11.Controls.Add(Me.FLLength)
        Me.GroupControl11.Controls.Add(Me.FLThickness)
        Me.GroupControl11.Controls.Add(Me.FLWidthRatio)
        Me.GroupControl11.Controls.Add(Me.FLSteelRatio)
        Me.GroupControl11.Controls.Add(Me.FLDays)
        Me.GroupControl11.Controls.Add(Me.FLConLevel)
        Me.GroupControl11.Controls.Add(Me.FLSteelLevel)
        Me.GroupControl11.Controls.Add(Me.Label41)
        Me.GroupControl11.Controls.Add(Me.Label49)
        Me.GroupControl11.Controls.Add(Me.Label56)
        Me.GroupControl11.Controls.Add(Me.Label57)
        Me.GroupControl11.Controls.Add(Me.Label58)
        Me.GroupControl11.Controls.Add(Me.Label59)
        Me.GroupControl11.Controls.Add(Me.Label50)
        Me.GroupControl11.Location = New System.Drawing.Point(3, 144)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(344, 258)
        Me.GroupControl11.TabIndex = 104
        Me.GroupControl11.Text = "楼板强度计算参数"
        Me.CheckFloor.Location = New System.Drawing.Point(10, 36)
        Me.CheckFloor.Name = "CheckFloor"
        Me.CheckFloor.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckFloor.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckFloor.Properties.Appearance.Options.UseFont = True
        Me.CheckFloor.Properties.Appearance.Options.UseForeColor = True
        Me.CheckFloor.Properties.Caption = "是否验算楼板强度"
        Me.CheckFloor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckFloor.Size = New System.Drawing.Size(134, 19)
        Me.CheckFloor.TabIndex = 139
        Me.FLLength.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.FLLength.EnterMoveNextControl = True
        Me.FLLength.Location = New System.Drawing.Point(251, 205)
        Me.FLLength.Name = "FLLength"
        Me.FLLength.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLLength.Properties.Appearance.Options.UseFont = True
        Me.FLLength.Properties.Mask.EditMask = "f"
        Me.FLLength.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLLength.Size = New System.Drawing.Size(79, 18)
        Me.FLLength.TabIndex = 138
        Me.FLThickness.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.FLThickness.EnterMoveNextControl = True
        Me.FLThickness.Location = New System.Drawing.Point(251, 178)
        Me.FLThickness.Name = "FLThickness"
        Me.FLThickness.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLThickness.Properties.Appearance.Options.UseFont = True
        Me.FLThickness.Properties.Mask.EditMask = "f"
        Me.FLThickness.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLThickness.Size = New System.Drawing.Size(79, 18)
        Me.FLThickness.TabIndex = 137
        Me.FLThickness.ToolTip = "计算楼板的厚度"
        Me.FLWidthRatio.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.FLWidthRatio.EnterMoveNextControl = True
        Me.FLWidthRatio.Location = New System.Drawing.Point(251, 229)
        Me.FLWidthRatio.Name = "FLWidthRatio"
        Me.FLWidthRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLWidthRatio.Properties.Appearance.Options.UseFont = True
        Me.FLWidthRatio.Properties.Mask.EditMask = "f"
        Me.FLWidthRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLWidthRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLWidthRatio.TabIndex = 136
        Me.FLSteelRatio.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.FLSteelRatio.EnterMoveNextControl = True
        Me.FLSteelRatio.Location = New System.Drawing.Point(251, 153)
        Me.FLSteelRatio.Name = "FLSteelRatio"
        Me.FLSteelRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelRatio.Properties.Appearance.Options.UseFont = True
        Me.FLSteelRatio.Properties.Mask.EditMask = "f"
        Me.FLSteelRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLSteelRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelRatio.TabIndex = 135
        Me.FLDays.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.FLDays.EnterMoveNextControl = True
        Me.FLDays.Location = New System.Drawing.Point(251, 126)
        Me.FLDays.Name = "FLDays"
        Me.FLDays.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLDays.Properties.Appearance.Options.UseFont = True
        Me.FLDays.Properties.Mask.EditMask = "f"
        Me.FLDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLDays.Size = New System.Drawing.Size(79, 18)
        Me.FLDays.TabIndex = 134
        Me.FLDays.ToolTip = "每标准层施工天数"
        Me.FLConLevel.Location = New System.Drawing.Point(251, 99)
        Me.FLConLevel.Name = "FLConLevel"
        Me.FLConLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLConLevel.Properties.Appearance.Options.UseFont = True
        Me.FLConLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLConLevel.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60"})
        Me.FLConLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLConLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLConLevel.TabIndex = 133
        Me.FLConLevel.ToolTip = "楼板的混凝土强度等级"
        Me.FLSteelLevel.Location = New System.Drawing.Point(251, 72)
        Me.FLSteelLevel.Name = "FLSteelLevel"
        Me.FLSteelLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelLevel.Properties.Appearance.Options.UseFont = True
        Me.FLSteelLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLSteelLevel.Properties.Items.AddRange(New Object() {"Ⅰ级钢筋", "Ⅱ级钢筋", "Ⅲ级钢筋"})
        Me.FLSteelLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLSteelLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelLevel.TabIndex = 132
        Me.FLSteelLevel.ToolTip = "钢筋级别"
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(10, 208)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(131, 12)
        Me.Label41.TabIndex = 131
        Me.Label41.Text = "计算楼板的长边长度(m)"
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(10, 181)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(107, 12)
        Me.Label49.TabIndex = 130
        Me.Label49.Text = "计算楼板的厚度(m)"
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(10, 232)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(131, 12)
        Me.Label56.TabIndex = 129
        Me.Label56.Text = "计算楼板的短边长度(m)"
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(10, 156)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(107, 12)
        Me.Label57.TabIndex = 128
        Me.Label57.Text = "楼板截面配筋率(%)"
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(10, 129)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(101, 12)
        Me.Label58.TabIndex = 127
        Me.Label58.Text = "每标准层施工天数"
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(10, 102)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(125, 12)
        Me.Label59.TabIndex = 126
        Me.Label59.Text = "楼板的混凝土强度等级"
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(10, 75)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 12)
        Me.Label50.TabIndex = 125
        Me.Label50.Text = "钢筋级别"
        Me.OkCancel_H2.Location = New System.Drawing.Point(408, 405)
        Me.OkCancel_H2.Name = "OkCancel_H2"
        Me.OkCancel_H2.Size = New System.Drawing.Size(317, 42)
        Me.OkCancel_H2.TabIndex = 140
        Me.ComboBoxEdit9.EditValue = "建筑施工脚手架安全技术统一标准GB51210-2016"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(432, 14)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"建筑施工脚手架安全技术统一标准GB51210-2016", "建筑施工承插型盘扣式钢管支架安全技术规程JGJ231-2010"})
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(331, 18)
        Me.ComboBoxEdit9.TabIndex = 138
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(374, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "规范选择"
        Me.PictureEdit1.Location = New System.Drawing.Point(378, 41)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(385, 462)
        Me.PictureEdit1.TabIndex = 123
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(360, 521)
        Me.XtraTabControl1.TabIndex = 122
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(355, 495)
        Me.XtraTabPage1.Text = "架体参数"
        Me.XtraTabPage2.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(355, 495)
        Me.XtraTabPage2.Text = "荷载参数"
        Me.GroupControl8.Controls.Add(Me.Wind_JSJ2)
        Me.GroupControl8.Location = New System.Drawing.Point(5, 306)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(344, 186)
        Me.GroupControl8.TabIndex = 102
        Me.GroupControl8.Text = "风荷载参数"
        Me.Wind_JSJ2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_JSJ2.Location = New System.Drawing.Point(8, 25)
        Me.Wind_JSJ2.Name = "Wind_JSJ2"
        Me.Wind_JSJ2.Size = New System.Drawing.Size(315, 103)
        Me.Wind_JSJ2.TabIndex = 0
        Me.GroupControl9.Controls.Add(Me.Label29)
        Me.GroupControl9.Controls.Add(Me.TextEdit26)
        Me.GroupControl9.Controls.Add(Me.Label30)
        Me.GroupControl9.Controls.Add(Me.TextEdit25)
        Me.GroupControl9.Controls.Add(Me.Label32)
        Me.GroupControl9.Controls.Add(Me.TextEdit27)
        Me.GroupControl9.Controls.Add(Me.TextEdit1)
        Me.GroupControl9.Controls.Add(Me.Label2)
        Me.GroupControl9.Controls.Add(Me.ButtonEdit8)
        Me.GroupControl9.Controls.Add(Me.TextEdit17)
        Me.GroupControl9.Controls.Add(Me.TextEdit14)
        Me.GroupControl9.Controls.Add(Me.Label51)
        Me.GroupControl9.Controls.Add(Me.TextEdit15)
        Me.GroupControl9.Controls.Add(Me.TextEdit16)
        Me.GroupControl9.Controls.Add(Me.Label52)
        Me.GroupControl9.Controls.Add(Me.Label12)
        Me.GroupControl9.Controls.Add(Me.TextEdit6)
        Me.GroupControl9.Controls.Add(Me.Label53)
        Me.GroupControl9.Controls.Add(Me.Label54)
        Me.GroupControl9.Controls.Add(Me.Label55)
        Me.GroupControl9.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(344, 295)
        Me.GroupControl9.TabIndex = 0
        Me.GroupControl9.Text = "荷载参数"
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.Location = New System.Drawing.Point(10, 266)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(215, 12)
        Me.Label29.TabIndex = 127
        Me.Label29.Text = "模板支撑架顶部竖向栏杆围挡的高度(m)"
        Me.TextEdit26.EditValue = "0.8"
        Me.TextEdit26.EnterMoveNextControl = True
        Me.TextEdit26.Location = New System.Drawing.Point(251, 261)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit26.Properties.Mask.EditMask = "f"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit26.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit26.TabIndex = 126
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 240)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(101, 12)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "顺风方向支架跨数"
        Me.TextEdit25.EditValue = "8"
        Me.TextEdit25.EnterMoveNextControl = True
        Me.TextEdit25.Location = New System.Drawing.Point(251, 235)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit25.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit25.Properties.Mask.EditMask = "d"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit25.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit25.TabIndex = 124
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 214)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(131, 12)
        Me.Label32.TabIndex = 123
        Me.Label32.Text = "堆放荷载标准值(kN/m2)"
        Me.TextEdit27.EditValue = "1.0"
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(251, 209)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit27.Properties.Mask.EditMask = "f"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit27.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit27.TabIndex = 122
        Me.TextEdit1.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(251, 156)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit1.TabIndex = 75
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "模板支架宽度(m)"
        Me.ButtonEdit8.Location = New System.Drawing.Point(251, 103)
        Me.ButtonEdit8.Name = "ButtonEdit8"
        Me.ButtonEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit8.Properties.Appearance.Options.UseFont = True
    End Sub
End Class
