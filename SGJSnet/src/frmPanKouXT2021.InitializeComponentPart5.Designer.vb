Partial Class frmPanKouXT2021
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(148, 18)
        Me.PopupContainerEdit2.TabIndex = 22
        Me.PopupContainerEdit2.ToolTip = "支杆材料"
        Me.PopupContainerControl2.Controls.Add(Me.FrmSuportPoleJM1)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(721, 508)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(310, 188)
        Me.PopupContainerControl2.TabIndex = 93
        Me.FrmSuportPoleJM1.BackColor = System.Drawing.SystemColors.Window
        Me.FrmSuportPoleJM1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FrmSuportPoleJM1.Location = New System.Drawing.Point(3, 3)
        Me.FrmSuportPoleJM1.Name = "FrmSuportPoleJM1"
        Me.FrmSuportPoleJM1.Size = New System.Drawing.Size(306, 181)
        Me.FrmSuportPoleJM1.TabIndex = 0
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(11, 221)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 12)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "支撑间距(m)"
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(11, 248)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "支撑数量"
        Me.ComboBoxEdit12.EditValue = "共点"
        Me.ComboBoxEdit12.Enabled = False
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(224, 167)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit12.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"共点", "平行"})
        Me.ComboBoxEdit12.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit12.TabIndex = 23
        Me.TextEdit9.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit9.Enabled = False
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(224, 219)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 25
        Me.TextEdit9.ToolTip = "支撑间距"
        Me.TextEdit10.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit10.Enabled = False
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(224, 112)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit10.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit10.TabIndex = 20
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Enabled = False
        Me.SpinEdit1.Location = New System.Drawing.Point(224, 245)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit1.TabIndex = 26
        Me.SpinEdit1.ToolTip = "支撑数量"
        Me.ComboBoxEdit11.EditValue = "共点"
        Me.ComboBoxEdit11.Enabled = False
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(224, 85)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"共点", "平行"})
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit11.TabIndex = 19
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(223, 28)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit8.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit8.TabIndex = 16
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(11, 194)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(155, 12)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "下部支点与墙支点的距离(m)"
        Me.CheckEdit2.Location = New System.Drawing.Point(12, 139)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit2.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Caption = "下部是否布置支杆"
        Me.CheckEdit2.Size = New System.Drawing.Size(126, 19)
        ToolTipTitleItem1.Text = "规范规定："
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "扣件脚手架2011新规范6.10条规定：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "钢丝绳和钢拉杆不参与悬挑梁计算。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "正常计算时不需设置钢丝绳；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "特殊情况参与计算时选择设置钢丝绳。"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CheckEdit2.SuperTip = SuperToolTip1
        Me.CheckEdit2.TabIndex = 21
        Me.CheckEdit2.ToolTip = "下部是否布置支杆"
        Me.CheckEdit1.Location = New System.Drawing.Point(11, 55)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "上部是否布置钢丝绳"
        Me.CheckEdit1.Size = New System.Drawing.Size(142, 19)
        ToolTipTitleItem2.Text = "规范规定："
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "扣件脚手架2011新规范6.10条规定：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "钢丝绳和钢拉杆不参与悬挑梁计算。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "正常计算时不需设置钢丝绳；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "特殊情况参与计算时选择设置钢丝绳。"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.CheckEdit1.SuperTip = SuperToolTip2
        Me.CheckEdit1.TabIndex = 17
        Me.CheckEdit1.ToolTip = "上部是否布置钢丝绳"
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(11, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(167, 12)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "上部拉绳点与墙支点的距离(m)"
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(10, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(203, 12)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "挑梁第一道支(拉结)点与墙的距离(m)"
        Me.PopupContainerEdit1.Enabled = False
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(76, 85)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(148, 18)
        Me.PopupContainerEdit1.TabIndex = 18
        Me.PopupContainerEdit1.ToolTip = "钢绳材料"
        Me.PopupContainerControl1.Controls.Add(Me.FrmSuportPoleDraw1)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(721, 255)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(315, 247)
        Me.PopupContainerControl1.TabIndex = 94
        Me.FrmSuportPoleDraw1.BackColor = System.Drawing.Color.White
        Me.FrmSuportPoleDraw1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FrmSuportPoleDraw1.Location = New System.Drawing.Point(4, 4)
        Me.FrmSuportPoleDraw1.Name = "FrmSuportPoleDraw1"
        Me.FrmSuportPoleDraw1.Size = New System.Drawing.Size(308, 236)
        Me.FrmSuportPoleDraw1.TabIndex = 91
        Me.XtraTabPage4.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage4.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage4.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(336, 654)
        Me.XtraTabPage4.Text = "荷载参数"
        Me.XtraTabPage1.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(336, 654)
        Me.XtraTabPage1.Text = "预埋件"
        Me.GroupControl9.Controls.Add(Me.Label48)
        Me.GroupControl9.Controls.Add(Me.TextEdit32)
        Me.GroupControl9.Controls.Add(Me.TextEdit33)
        Me.GroupControl9.Controls.Add(Me.TextEdit34)
        Me.GroupControl9.Controls.Add(Me.TextEdit35)
        Me.GroupControl9.Controls.Add(Me.TextEdit36)
        Me.GroupControl9.Controls.Add(Me.TextEdit37)
        Me.GroupControl9.Controls.Add(Me.TextEdit38)
        Me.GroupControl9.Controls.Add(Me.TextEdit39)
        Me.GroupControl9.Controls.Add(Me.Label42)
        Me.GroupControl9.Controls.Add(Me.Label43)
        Me.GroupControl9.Controls.Add(Me.Label44)
        Me.GroupControl9.Controls.Add(Me.Label45)
        Me.GroupControl9.Controls.Add(Me.Label46)
        Me.GroupControl9.Controls.Add(Me.Label47)
        Me.GroupControl9.Location = New System.Drawing.Point(6, 418)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(323, 233)
        Me.GroupControl9.TabIndex = 33
        Me.GroupControl9.Text = "上部拉杆预埋件参数"
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Red
        Me.Label48.Location = New System.Drawing.Point(126, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(187, 14)
        Me.Label48.TabIndex = 98
        Me.Label48.Text = "如果不考虑拉杆，不输入下列参数"
        Me.TextEdit32.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit32.EnterMoveNextControl = True
        Me.TextEdit32.Location = New System.Drawing.Point(88, 98)
        Me.TextEdit32.Name = "TextEdit32"
        Me.TextEdit32.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit32.Properties.Appearance.Options.UseFont = True
        Me.TextEdit32.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit32.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit32.Properties.Mask.EditMask = "f"
        Me.TextEdit32.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit32.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit32.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit32.TabIndex = 54
        Me.TextEdit33.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit33.EnterMoveNextControl = True
        Me.TextEdit33.Location = New System.Drawing.Point(248, 74)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit33.Properties.Appearance.Options.UseFont = True
        Me.TextEdit33.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit33.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit33.Properties.Mask.EditMask = "f"
        Me.TextEdit33.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit33.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit33.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit33.TabIndex = 53
        Me.TextEdit34.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit34.EnterMoveNextControl = True
        Me.TextEdit34.Location = New System.Drawing.Point(88, 74)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit34.Properties.Appearance.Options.UseFont = True
        Me.TextEdit34.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit34.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit34.Properties.Mask.EditMask = "f"
        Me.TextEdit34.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit34.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit34.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit34.TabIndex = 52
        Me.TextEdit35.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit35.EnterMoveNextControl = True
        Me.TextEdit35.Location = New System.Drawing.Point(248, 50)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit35.Properties.Appearance.Options.UseFont = True
        Me.TextEdit35.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit35.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit35.Properties.Mask.EditMask = "f"
        Me.TextEdit35.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit35.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit35.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit35.TabIndex = 51
        Me.TextEdit36.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit36.EnterMoveNextControl = True
        Me.TextEdit36.Location = New System.Drawing.Point(88, 50)
        Me.TextEdit36.Name = "TextEdit36"
        Me.TextEdit36.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit36.Properties.Appearance.Options.UseFont = True
        Me.TextEdit36.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit36.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit36.Properties.Mask.EditMask = "f"
        Me.TextEdit36.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit36.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit36.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit36.TabIndex = 50
        Me.TextEdit37.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit37.EnterMoveNextControl = True
        Me.TextEdit37.Location = New System.Drawing.Point(128, 26)
        Me.TextEdit37.Name = "TextEdit37"
        Me.TextEdit37.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit37.Properties.Appearance.Options.UseFont = True
        Me.TextEdit37.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit37.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit37.Properties.Mask.EditMask = "f"
        Me.TextEdit37.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit37.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit37.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit37.TabIndex = 49
        Me.TextEdit38.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit38.EnterMoveNextControl = True
        Me.TextEdit38.Location = New System.Drawing.Point(190, 26)
        Me.TextEdit38.Name = "TextEdit38"
        Me.TextEdit38.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit38.Properties.Appearance.Options.UseFont = True
        Me.TextEdit38.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit38.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit38.Properties.Mask.EditMask = "f"
        Me.TextEdit38.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit38.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit38.Size = New System.Drawing.Size(52, 18)
        Me.TextEdit38.TabIndex = 48
        Me.TextEdit39.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit39.EnterMoveNextControl = True
        Me.TextEdit39.Location = New System.Drawing.Point(248, 26)
        Me.TextEdit39.Name = "TextEdit39"
        Me.TextEdit39.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit39.Properties.Appearance.Options.UseFont = True
        Me.TextEdit39.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit39.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit39.Properties.Mask.EditMask = "f"
        Me.TextEdit39.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit39.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit39.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit39.TabIndex = 47
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(5, 101)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(77, 12)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "锚筋层距(mm)"
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(170, 77)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(77, 12)
        Me.Label43.TabIndex = 43
        Me.Label43.Text = "锚筋排距(mm)"
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(5, 77)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(77, 12)
        Me.Label44.TabIndex = 45
        Me.Label44.Text = "锚筋直径(mm)"
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(5, 29)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(101, 12)
        Me.Label45.TabIndex = 44
        Me.Label45.Text = "锚板的厚宽高(mm)"
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(170, 56)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 12)
        Me.Label46.TabIndex = 42
        Me.Label46.Text = "锚筋层数"
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(5, 53)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 12)
        Me.Label47.TabIndex = 41
        Me.Label47.Text = "锚筋排数"
        Me.GroupControl8.Controls.Add(Me.Label49)
        Me.GroupControl8.Controls.Add(Me.TextEdit31)
        Me.GroupControl8.Controls.Add(Me.TextEdit30)
        Me.GroupControl8.Controls.Add(Me.TextEdit29)
        Me.GroupControl8.Controls.Add(Me.TextEdit28)
        Me.GroupControl8.Controls.Add(Me.TextEdit27)
        Me.GroupControl8.Controls.Add(Me.TextEdit24)
        Me.GroupControl8.Controls.Add(Me.TextEdit25)
        Me.GroupControl8.Controls.Add(Me.TextEdit26)
        Me.GroupControl8.Controls.Add(Me.Label36)
        Me.GroupControl8.Controls.Add(Me.Label37)
        Me.GroupControl8.Controls.Add(Me.Label38)
        Me.GroupControl8.Controls.Add(Me.Label39)
        Me.GroupControl8.Controls.Add(Me.Label40)
        Me.GroupControl8.Controls.Add(Me.Label41)
        Me.GroupControl8.Location = New System.Drawing.Point(6, 253)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(323, 159)
        Me.GroupControl8.TabIndex = 32
        Me.GroupControl8.Text = "下部支杆预埋件参数"
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(126, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(187, 14)
        Me.Label49.TabIndex = 99
        Me.Label49.Text = "如果不考虑支杆，不输入下列参数"
        Me.TextEdit31.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit31.EnterMoveNextControl = True
        Me.TextEdit31.Location = New System.Drawing.Point(88, 99)
        Me.TextEdit31.Name = "TextEdit31"
        Me.TextEdit31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit31.Properties.Appearance.Options.UseFont = True
        Me.TextEdit31.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit31.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit31.Properties.Mask.EditMask = "f"
        Me.TextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit31.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit31.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit31.TabIndex = 40
        Me.TextEdit30.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit30.EnterMoveNextControl = True
        Me.TextEdit30.Location = New System.Drawing.Point(248, 76)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit30.Properties.Appearance.Options.UseFont = True
        Me.TextEdit30.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit30.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit30.Properties.Mask.EditMask = "f"
        Me.TextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit30.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit30.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit30.TabIndex = 39
        Me.TextEdit29.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit29.EnterMoveNextControl = True
        Me.TextEdit29.Location = New System.Drawing.Point(88, 75)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit29.Properties.Appearance.Options.UseFont = True
        Me.TextEdit29.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit29.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit29.Properties.Mask.EditMask = "f"
        Me.TextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit29.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit29.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit29.TabIndex = 38
        Me.TextEdit28.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit28.EnterMoveNextControl = True
        Me.TextEdit28.Location = New System.Drawing.Point(248, 52)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit28.Properties.Appearance.Options.UseFont = True
        Me.TextEdit28.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit28.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit28.Properties.Mask.EditMask = "f"
        Me.TextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit28.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit28.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit28.TabIndex = 37
        Me.TextEdit27.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(88, 52)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit27.Properties.Mask.EditMask = "f"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit27.Size = New System.Drawing.Size(57, 18)
        Me.TextEdit27.TabIndex = 36
        Me.TextEdit24.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(128, 28)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit24.Properties.Mask.EditMask = "f"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit24.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit24.TabIndex = 35
        Me.TextEdit25.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit25.EnterMoveNextControl = True
        Me.TextEdit25.Location = New System.Drawing.Point(190, 28)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit25.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit25.Properties.Mask.EditMask = "f"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit25.Size = New System.Drawing.Size(52, 18)
        Me.TextEdit25.TabIndex = 34
        Me.TextEdit26.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit26.EnterMoveNextControl = True
        Me.TextEdit26.Location = New System.Drawing.Point(248, 28)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit26.Properties.Mask.EditMask = "f"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit26.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit26.TabIndex = 33
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(7, 102)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(77, 12)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "锚筋层距(mm)"
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(170, 81)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 12)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "锚筋排距(mm)"
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(5, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 12)
        Me.Label38.TabIndex = 31
        Me.Label38.Text = "锚筋直径(mm)"
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(5, 31)
    End Sub

End Class
