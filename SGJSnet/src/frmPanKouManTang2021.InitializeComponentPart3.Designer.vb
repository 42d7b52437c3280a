Partial Public Class frmPanKouManTang2021
    Inherits SGJSnet.BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'ComboBoxEdit24
        '
        Me.ComboBoxEdit24.Location = New System.Drawing.Point(227, 41)
        Me.ComboBoxEdit24.Name = "ComboBoxEdit24"
        Me.ComboBoxEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit24.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit24.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit24.Properties.Items.AddRange(New Object() {"0.3", "0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4", "2.7", "3.0"})
        Me.ComboBoxEdit24.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit24.TabIndex = 63
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(10, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(131, 12)
        Me.Label45.TabIndex = 64
        Me.Label45.Text = "立杆横向间距或排距(m)"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(320, 409)
        Me.XtraTabPage5.Text = "荷载参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 243)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(312, 163)
        Me.GroupControl4.TabIndex = 102
        Me.GroupControl4.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(8, 25)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(299, 138)
        Me.Wind_JSJ1.TabIndex = 0
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TextEdit36)
        Me.GroupControl6.Controls.Add(Me.Label61)
        Me.GroupControl6.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit4)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit5)
        Me.GroupControl6.Controls.Add(Me.TextEdit41)
        Me.GroupControl6.Controls.Add(Me.Label4)
        Me.GroupControl6.Controls.Add(Me.SpinEdit2)
        Me.GroupControl6.Controls.Add(Me.SpinEdit3)
        Me.GroupControl6.Controls.Add(Me.Label5)
        Me.GroupControl6.Controls.Add(Me.Label6)
        Me.GroupControl6.Controls.Add(Me.Label13)
        Me.GroupControl6.Controls.Add(Me.TextEdit2)
        Me.GroupControl6.Controls.Add(Me.Label14)
        Me.GroupControl6.Controls.Add(Me.Label20)
        Me.GroupControl6.Controls.Add(Me.Label21)
        Me.GroupControl6.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(310, 232)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "荷载参数"
        '
        'TextEdit36
        '
        Me.TextEdit36.EditValue = "1.0"
        Me.TextEdit36.EnterMoveNextControl = True
        Me.TextEdit36.Location = New System.Drawing.Point(199, 203)
        Me.TextEdit36.Name = "TextEdit36"
        Me.TextEdit36.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit36.Properties.Appearance.Options.UseFont = True
        Me.TextEdit36.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit36.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit36.Properties.Mask.EditMask = "f"
        Me.TextEdit36.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit36.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit36.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit36.TabIndex = 224
        Me.TextEdit36.ToolTip = "承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(11, 209)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(125, 12)
        Me.Label61.TabIndex = 225
        Me.Label61.Text = "承载力设计值调整系数"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(274, 179)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(25, 19)
        Me.BtnStructCoff.TabIndex = 223
        Me.BtnStructCoff.Text = "》"
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(199, 80)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit4.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit4.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl4
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit4.TabIndex = 126
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(199, 56)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit1.TabIndex = 125
        '
        'PopupContainerEdit5
        '
        Me.PopupContainerEdit5.Location = New System.Drawing.Point(199, 29)
        Me.PopupContainerEdit5.Name = "PopupContainerEdit5"
        Me.PopupContainerEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit5.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit5.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit5.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit5.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit5.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit5.TabIndex = 124
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(199, 179)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(76, 18)
        Me.TextEdit41.TabIndex = 122
        Me.TextEdit41.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(11, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "结构重要性系数"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(199, 107)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = "d"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit2.TabIndex = 113
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(199, 131)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = "d"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit3.TabIndex = 114
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(11, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "同时施工层数"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(11, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 12)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "脚手板自重标准值(kN/m2)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(11, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 12)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "均布荷载标准值(kN/m2)"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(199, 155)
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
        Me.TextEdit2.ToolTip = "规范：4.2.1  4  脚手架上吊挂的安全设施（安全网）的荷载应按实际情况采用，密目式" & _
    "安全立网均布荷载标准值不应低于0.01kN /㎡"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(11, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 119
        Me.Label14.Text = "脚手板铺设层数"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(11, 162)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(143, 12)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "安全设施与安全网(kN/m2)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(11, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 12)
        Me.Label21.TabIndex = 117
        Me.Label21.Text = "栏杆、挡脚手板标准值(kN/m)"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(320, 409)
        Me.XtraTabPage6.Text = "地基或楼板参数"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.CheckEdit3)
        Me.GroupControl10.Controls.Add(Me.ButtonEdit2)
        Me.GroupControl10.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl10.Controls.Add(Me.Label64)
        Me.GroupControl10.Controls.Add(Me.TextEdit35)
        Me.GroupControl10.Controls.Add(Me.Label65)
        Me.GroupControl10.Controls.Add(Me.Label66)
        Me.GroupControl10.Location = New System.Drawing.Point(3, 7)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(314, 131)
        Me.GroupControl10.TabIndex = 1
        Me.GroupControl10.Text = "地基参数"
        '
        'CheckEdit3
        '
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
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(224, 51)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit2.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Properties.Mask.EditMask = "f"
        Me.ButtonEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit2.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit2.TabIndex = 0
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(224, 105)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl9
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(79, 18)
        Me.PopupContainerEdit2.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(10, 108)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(113, 12)
        Me.Label64.TabIndex = 61
        Me.Label64.Text = "地基承载力降低系数"
        '
        'TextEdit35
        '
        Me.TextEdit35.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit35.EnterMoveNextControl = True
        Me.TextEdit35.Location = New System.Drawing.Point(224, 78)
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
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(10, 81)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(125, 12)
        Me.Label65.TabIndex = 59
        Me.Label65.Text = "基础底面扩展面积(m2)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(10, 54)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(143, 12)
        Me.Label66.TabIndex = 57
        Me.Label66.Text = "地基承载力特征值(kN/m2)"
        '
        'GroupControl11
        '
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
        Me.GroupControl11.Size = New System.Drawing.Size(314, 258)
        Me.GroupControl11.TabIndex = 104
        Me.GroupControl11.Text = "楼板强度计算参数"
        '
        'CheckFloor
        '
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
        '
        'FLLength
        '
        Me.FLLength.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLLength.EnterMoveNextControl = True
        Me.FLLength.Location = New System.Drawing.Point(224, 205)
        Me.FLLength.Name = "FLLength"
        Me.FLLength.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLLength.Properties.Appearance.Options.UseFont = True
        Me.FLLength.Properties.Mask.EditMask = "f"
        Me.FLLength.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLLength.Size = New System.Drawing.Size(79, 18)
        Me.FLLength.TabIndex = 138
        '
        'FLThickness
        '
        Me.FLThickness.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLThickness.EnterMoveNextControl = True
        Me.FLThickness.Location = New System.Drawing.Point(224, 178)
        Me.FLThickness.Name = "FLThickness"
        Me.FLThickness.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLThickness.Properties.Appearance.Options.UseFont = True
        Me.FLThickness.Properties.Mask.EditMask = "f"
        Me.FLThickness.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLThickness.Size = New System.Drawing.Size(79, 18)
        Me.FLThickness.TabIndex = 137
        Me.FLThickness.ToolTip = "计算楼板的厚度"
        '
        'FLWidthRatio
        '
        Me.FLWidthRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLWidthRatio.EnterMoveNextControl = True
        Me.FLWidthRatio.Location = New System.Drawing.Point(224, 229)
        Me.FLWidthRatio.Name = "FLWidthRatio"
        Me.FLWidthRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLWidthRatio.Properties.Appearance.Options.UseFont = True
        Me.FLWidthRatio.Properties.Mask.EditMask = "f"
        Me.FLWidthRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLWidthRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLWidthRatio.TabIndex = 136
        '
        'FLSteelRatio
        '
        Me.FLSteelRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLSteelRatio.EnterMoveNextControl = True
        Me.FLSteelRatio.Location = New System.Drawing.Point(224, 153)
        Me.FLSteelRatio.Name = "FLSteelRatio"
        Me.FLSteelRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelRatio.Properties.Appearance.Options.UseFont = True
        Me.FLSteelRatio.Properties.Mask.EditMask = "f"
        Me.FLSteelRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLSteelRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelRatio.TabIndex = 135
        '
        'FLDays
        '
        Me.FLDays.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLDays.EnterMoveNextControl = True
        Me.FLDays.Location = New System.Drawing.Point(224, 126)
        Me.FLDays.Name = "FLDays"
        Me.FLDays.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLDays.Properties.Appearance.Options.UseFont = True
        Me.FLDays.Properties.Mask.EditMask = "f"
        Me.FLDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLDays.Size = New System.Drawing.Size(79, 18)
        Me.FLDays.TabIndex = 134
        Me.FLDays.ToolTip = "每标准层施工天数"
        '
        'FLConLevel
        '
        Me.FLConLevel.Location = New System.Drawing.Point(224, 99)
        Me.FLConLevel.Name = "FLConLevel"
        Me.FLConLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLConLevel.Properties.Appearance.Options.UseFont = True
        Me.FLConLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLConLevel.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60"})
        Me.FLConLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLConLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLConLevel.TabIndex = 133
        Me.FLConLevel.ToolTip = "楼板的混凝土强度等级"
        '
        'FLSteelLevel
        '
        Me.FLSteelLevel.Location = New System.Drawing.Point(224, 72)
        Me.FLSteelLevel.Name = "FLSteelLevel"
        Me.FLSteelLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelLevel.Properties.Appearance.Options.UseFont = True
        Me.FLSteelLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLSteelLevel.Properties.Items.AddRange(New Object() {"Ⅰ级钢筋", "Ⅱ级钢筋", "Ⅲ级钢筋"})
        Me.FLSteelLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLSteelLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelLevel.TabIndex = 132
        Me.FLSteelLevel.ToolTip = "钢筋级别"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(10, 208)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(131, 12)
        Me.Label41.TabIndex = 131
        Me.Label41.Text = "计算楼板的长边长度(m)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(10, 181)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(107, 12)
        Me.Label49.TabIndex = 130
        Me.Label49.Text = "计算楼板的厚度(m)"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(10, 232)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(131, 12)
        Me.Label56.TabIndex = 129
        Me.Label56.Text = "计算楼板的短边长度(m)"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(10, 156)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(107, 12)
        Me.Label57.TabIndex = 128
        Me.Label57.Text = "楼板截面配筋率(%)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(10, 129)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(101, 12)
        Me.Label58.TabIndex = 127
        Me.Label58.Text = "每标准层施工天数"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(10, 102)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(125, 12)
        Me.Label59.TabIndex = 126
        Me.Label59.Text = "楼板的混凝土强度等级"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(10, 75)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 12)
        Me.Label50.TabIndex = 125
        Me.Label50.Text = "钢筋级别"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(782, 41)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(160, 35)
        Me.PopupContainerControl1.TabIndex = 143
        '
        'ComboBoxEdit4
        '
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
        '
        'OkCancel_H2
        '
        Me.OkCancel_H2.Location = New System.Drawing.Point(373, 405)
        Me.OkCancel_H2.Name = "OkCancel_H2"
        Me.OkCancel_H2.Size = New System.Drawing.Size(317, 42)
        Me.OkCancel_H2.TabIndex = 140
        '
        'ComboBoxEdit9
        '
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
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(374, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "规范选择"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(378, 41)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(385, 462)
        Me.PictureEdit1.TabIndex = 123
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(360, 521)
    End Sub
End Class
