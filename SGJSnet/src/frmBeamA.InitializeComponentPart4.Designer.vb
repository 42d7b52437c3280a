Partial Class frmBeamA
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TextEdit34.Properties.Appearance.Options.UseFont = True
        Me.TextEdit34.Properties.Mask.EditMask = "f"
        Me.TextEdit34.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit34.Size = New System.Drawing.Size(52, 18)
        Me.TextEdit34.TabIndex = 230
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 249)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(167, 12)
        Me.Label31.TabIndex = 119
        Me.Label31.Text = "架体顶部竖向栏杆围挡高度(m)"
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = "0.8"
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(259, 247)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit21.Properties.Mask.EditMask = "f"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit21.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit21.TabIndex = 118
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(10, 317)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 12)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "梁侧的楼板情况"
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = "8.0"
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(259, 224)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit10.TabIndex = 177
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(12, 225)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(107, 12)
        Me.Label42.TabIndex = 178
        Me.Label42.Text = "架体横向宽度B2(m)"
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = "8.0"
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(259, 199)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit16.Properties.Appearance.Options.UseFont = True
        Me.TextEdit16.Properties.Mask.EditMask = "f"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit16.TabIndex = 173
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(12, 201)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(167, 12)
        Me.Label43.TabIndex = 174
        Me.Label43.Text = "架体纵向宽度(梁跨方向)B1(m)"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "0.6"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(259, 102)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.DropDownRows = 5
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"0.6", "1.2", "1.8", "2.4", "3.0"})
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit9.TabIndex = 172
        '
        'TextEdit30
        '
        Me.TextEdit30.EditValue = "0.30"
        Me.TextEdit30.EnterMoveNextControl = True
        Me.TextEdit30.Location = New System.Drawing.Point(259, 126)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit30.Properties.Appearance.Options.UseFont = True
        Me.TextEdit30.Properties.Mask.EditMask = "f"
        Me.TextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit30.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit30.TabIndex = 170
        Me.TextEdit30.ToolTip = "立杆伸出至模板支撑点长度"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "两侧有楼板"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(220, 314)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"独立梁无楼板", "单侧有楼板或边梁", "两侧有楼板"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit6.TabIndex = 108
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(10, 129)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 12)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "扫地杆高度h1(m)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(10, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 12)
        Me.Label28.TabIndex = 169
        Me.Label28.Text = "顶层步距h'(m)"
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = "0.30"
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(259, 150)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 167
        Me.TextEdit11.ToolTip = "立杆伸出至模板支撑点长度"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(10, 153)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 12)
        Me.Label39.TabIndex = 168
        Me.Label39.Text = "悬臂长度h2(m)"
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "1.8"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(259, 78)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.DropDownRows = 5
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"0.6", "1.2", "1.8", "2.4", "3.0"})
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit8.TabIndex = 96
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = "1.5"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(259, 30)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.DropDownRows = 8
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"0.3", "0.5", "0.6", "0.9", "1.2", "1.5", "1.8", "2.4"})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit7.TabIndex = 95
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(12, 177)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(113, 12)
        Me.Label61.TabIndex = 71
        Me.Label61.Text = "脚手架搭设高度H(m)"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = "20"
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(259, 174)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 93
        Me.TextEdit9.ToolTip = "脚手架搭设高度"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(10, 81)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(89, 12)
        Me.Label62.TabIndex = 70
        Me.Label62.Text = "脚手架步距h(m)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(12, 33)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(149, 12)
        Me.Label64.TabIndex = 68
        Me.Label64.Text = "梁底立杆跨度方向间距l(m)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(354, 596)
        Me.XtraTabPage2.Text = "荷载参数"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.Label4)
        Me.GroupControl9.Controls.Add(Me.Combo_Load)
        Me.GroupControl9.Controls.Add(Me.TDeadLoad)
        Me.GroupControl9.Controls.Add(Me.Label12)
        Me.GroupControl9.Controls.Add(Me.TLiveLoad)
        Me.GroupControl9.Controls.Add(Me.Label33)
        Me.GroupControl9.Location = New System.Drawing.Point(3, 240)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(348, 143)
        Me.GroupControl9.TabIndex = 141
        Me.GroupControl9.Text = "荷载分项系数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(10, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "分项系数选择"
        '
        'Combo_Load
        '
        Me.Combo_Load.EditValue = "建筑结构可靠性设计统一标准GB50068"
        Me.Combo_Load.Location = New System.Drawing.Point(105, 37)
        Me.Combo_Load.Name = "Combo_Load"
        Me.Combo_Load.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Combo_Load.Properties.Appearance.Options.UseFont = True
        Me.Combo_Load.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Load.Properties.Items.AddRange(New Object() {"建筑结构可靠性设计统一标准GB50068", "自定义荷载分项系数"})
        Me.Combo_Load.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Load.Size = New System.Drawing.Size(225, 18)
        Me.Combo_Load.TabIndex = 239
        Me.Combo_Load.ToolTip = "荷载分项系数选择"
        '
        'TDeadLoad
        '
        Me.TDeadLoad.EditValue = "1.30"
        Me.TDeadLoad.Enabled = False
        Me.TDeadLoad.EnterMoveNextControl = True
        Me.TDeadLoad.Location = New System.Drawing.Point(251, 61)
        Me.TDeadLoad.Name = "TDeadLoad"
        Me.TDeadLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TDeadLoad.Properties.Appearance.Options.UseFont = True
        Me.TDeadLoad.Properties.Mask.EditMask = "f"
        Me.TDeadLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TDeadLoad.Size = New System.Drawing.Size(79, 18)
        Me.TDeadLoad.TabIndex = 235
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "永久荷载分项系数"
        '
        'TLiveLoad
        '
        Me.TLiveLoad.EditValue = "1.50"
        Me.TLiveLoad.Enabled = False
        Me.TLiveLoad.EnterMoveNextControl = True
        Me.TLiveLoad.Location = New System.Drawing.Point(251, 85)
        Me.TLiveLoad.Name = "TLiveLoad"
        Me.TLiveLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TLiveLoad.Properties.Appearance.Options.UseFont = True
        Me.TLiveLoad.Properties.Mask.EditMask = "f"
        Me.TLiveLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TLiveLoad.Size = New System.Drawing.Size(79, 18)
        Me.TLiveLoad.TabIndex = 237
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(10, 89)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 12)
        Me.Label33.TabIndex = 238
        Me.Label33.Text = "可变荷载分项系数"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TextEdit26)
        Me.GroupControl2.Controls.Add(Me.Label52)
        Me.GroupControl2.Controls.Add(Me.Tuozuo_conf)
        Me.GroupControl2.Controls.Add(Me.LTuozuo_conf)
        Me.GroupControl2.Controls.Add(Me.TextEdit18)
        Me.GroupControl2.Controls.Add(Me.Label24)
        Me.GroupControl2.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl2.Controls.Add(Me.Label54)
        Me.GroupControl2.Controls.Add(Me.Label32)
        Me.GroupControl2.Controls.Add(Me.TextEdit24)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.TextEdit17)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.TextEdit12)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(348, 231)
        Me.GroupControl2.TabIndex = 103
        Me.GroupControl2.Text = "荷载参数"
        '
        'TextEdit26
        '
        Me.TextEdit26.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit26.EnterMoveNextControl = True
        Me.TextEdit26.Location = New System.Drawing.Point(251, 134)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.Mask.EditMask = "f"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit26.TabIndex = 233
        Me.TextEdit26.ToolTip = "堆放荷载标准值"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.Location = New System.Drawing.Point(10, 137)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(131, 12)
        Me.Label52.TabIndex = 234
        Me.Label52.Text = "堆放荷载标准值(kN/m2)"
        '
        'Tuozuo_conf
        '
        Me.Tuozuo_conf.EditValue = "0.8"
        Me.Tuozuo_conf.EnterMoveNextControl = True
        Me.Tuozuo_conf.Location = New System.Drawing.Point(251, 209)
        Me.Tuozuo_conf.Name = "Tuozuo_conf"
        Me.Tuozuo_conf.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Tuozuo_conf.Properties.Appearance.Options.UseFont = True
        Me.Tuozuo_conf.Properties.Mask.EditMask = "f3"
        Me.Tuozuo_conf.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Tuozuo_conf.Size = New System.Drawing.Size(79, 18)
        Me.Tuozuo_conf.TabIndex = 229
        '
        'LTuozuo_conf
        '
        Me.LTuozuo_conf.AutoSize = True
        Me.LTuozuo_conf.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTuozuo_conf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LTuozuo_conf.Location = New System.Drawing.Point(10, 211)
        Me.LTuozuo_conf.Name = "LTuozuo_conf"
        Me.LTuozuo_conf.Size = New System.Drawing.Size(161, 12)
        Me.LTuozuo_conf.TabIndex = 230
        Me.LTuozuo_conf.Text = "截面组合龙骨受力不均匀系数"
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(251, 110)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.Mask.EditMask = "f"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit18.TabIndex = 231
        Me.TextEdit18.ToolTip = "其他可变荷载标准值"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.Location = New System.Drawing.Point(10, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(155, 12)
        Me.Label24.TabIndex = 232
        Me.Label24.Text = "其他可变荷载标准值(kN/m2)"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(311, 156)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(19, 23)
        Me.BtnStructCoff.TabIndex = 230
        Me.BtnStructCoff.Text = ".."
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(10, 187)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(125, 12)
        Me.Label54.TabIndex = 227
        Me.Label54.Text = "承载力设计值调整系数"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(10, 162)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 12)
        Me.Label32.TabIndex = 229
        Me.Label32.Text = "结构重要性系数"
        '
        'TextEdit24
        '
        Me.TextEdit24.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(251, 158)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit24.Properties.Mask.EditMask = "f"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit24.Size = New System.Drawing.Size(61, 18)
        Me.TextEdit24.TabIndex = 228
        Me.TextEdit24.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = "1.0"
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(251, 185)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit6.TabIndex = 79
        Me.TextEdit6.ToolTip = "承载力设计值调整系数"
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(251, 86)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit17.TabIndex = 5
        Me.TextEdit17.ToolTip = "施工均布荷载标准值"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(251, 62)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 1
        Me.TextEdit2.ToolTip = "混凝土和钢筋自重"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(251, 35)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit12.TabIndex = 0
        Me.TextEdit12.ToolTip = "模板自重"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(155, 12)
        Me.Label21.TabIndex = 74
        Me.Label21.Text = "施工均布荷载标准值(kN/m2)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "混凝土和钢筋自重(kN/m3)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 12)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "模板自重(kN/m2)"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.Wind_JSJ2)
        Me.GroupControl8.Location = New System.Drawing.Point(3, 389)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(348, 204)
        Me.GroupControl8.TabIndex = 102
        Me.GroupControl8.Text = "风荷载参数"
        '
        'Wind_JSJ2
        '
        Me.Wind_JSJ2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Wind_JSJ2.Location = New System.Drawing.Point(8, 24)
        Me.Wind_JSJ2.Name = "Wind_JSJ2"
        Me.Wind_JSJ2.Size = New System.Drawing.Size(315, 153)
        Me.Wind_JSJ2.TabIndex = 0
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(354, 596)
        Me.XtraTabPage3.Text = "地基和楼板参数"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.ButtonEdit6)
        Me.GroupControl7.Controls.Add(Me.PopupContainerEdit8)
        Me.GroupControl7.Controls.Add(Me.TextEdit13)
        Me.GroupControl7.Controls.Add(Me.CheckEdit1)
        Me.GroupControl7.Controls.Add(Me.Label46)
        Me.GroupControl7.Controls.Add(Me.Label47)
        Me.GroupControl7.Controls.Add(Me.Label48)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 5)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(349, 163)
        Me.GroupControl7.TabIndex = 107
        Me.GroupControl7.Text = "地基参数"
        '
        'ButtonEdit6
        '
        Me.ButtonEdit6.Location = New System.Drawing.Point(251, 53)
        Me.ButtonEdit6.Name = "ButtonEdit6"
        Me.ButtonEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit6.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit6.Properties.Mask.EditMask = "f"
        Me.ButtonEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit6.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit6.TabIndex = 65
        '
        'PopupContainerEdit8
        '
        Me.PopupContainerEdit8.Location = New System.Drawing.Point(251, 107)
        Me.PopupContainerEdit8.Name = "PopupContainerEdit8"
        Me.PopupContainerEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit8.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit8.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit8.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit8.Properties.PopupControl = Me.PopupContainerControl9
        Me.PopupContainerEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit8.Size = New System.Drawing.Size(79, 18)
        Me.PopupContainerEdit8.TabIndex = 67
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(251, 80)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit13.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit13.TabIndex = 66
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 24)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "是否验算地基承载力"
        Me.CheckEdit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckEdit1.Size = New System.Drawing.Size(134, 19)
        Me.CheckEdit1.TabIndex = 64
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(10, 113)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 12)
        Me.Label46.TabIndex = 61
        Me.Label46.Text = "地基承载力降低系数"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(10, 86)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(125, 12)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "基础底面扩展面积(m2)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(10, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(143, 12)
        Me.Label48.TabIndex = 57
        Me.Label48.Text = "地基承载力特征值(kN/m2)"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.CheckFloor)
        Me.GroupControl5.Controls.Add(Me.FLLength)
        Me.GroupControl5.Controls.Add(Me.FLThickness)
        Me.GroupControl5.Controls.Add(Me.FLWidthRatio)
        Me.GroupControl5.Controls.Add(Me.FLSteelRatio)
        Me.GroupControl5.Controls.Add(Me.FLDays)
        Me.GroupControl5.Controls.Add(Me.FLConLevel)
        Me.GroupControl5.Controls.Add(Me.FLSteelLevel)
        Me.GroupControl5.Controls.Add(Me.Label15)
        Me.GroupControl5.Controls.Add(Me.Label16)
        Me.GroupControl5.Controls.Add(Me.Label17)
        Me.GroupControl5.Controls.Add(Me.Label19)
        Me.GroupControl5.Controls.Add(Me.Label18)
        Me.GroupControl5.Controls.Add(Me.Label36)
        Me.GroupControl5.Controls.Add(Me.Label37)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 174)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(349, 419)
        Me.GroupControl5.TabIndex = 106
    End Sub

End Class
