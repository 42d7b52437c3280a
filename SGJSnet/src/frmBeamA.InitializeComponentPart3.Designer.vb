Partial Class frmBeamA
    Inherits SGJSnet.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBeamA))
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"标准型", "重型"})
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(94, 18)
        Me.ComboBoxEdit10.TabIndex = 232
        Me.ComboBoxEdit10.ToolTip = "剪刀撑"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 12)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "支架类型(盘扣类型用)"
        '
        'NKuaHX
        '
        Me.NKuaHX.EditValue = "4"
        Me.NKuaHX.Enabled = False
        Me.NKuaHX.EnterMoveNextControl = True
        Me.NKuaHX.Location = New System.Drawing.Point(273, 80)
        Me.NKuaHX.Name = "NKuaHX"
        Me.NKuaHX.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NKuaHX.Properties.Appearance.Options.UseFont = True
        Me.NKuaHX.Properties.Mask.EditMask = "f"
        Me.NKuaHX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NKuaHX.Size = New System.Drawing.Size(42, 18)
        Me.NKuaHX.TabIndex = 199
        Me.NKuaHX.ToolTip = "跨数"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(237, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 198
        Me.Label20.Text = "-横向"
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "否"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(221, 32)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"是", "否"})
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(94, 18)
        Me.ComboBoxEdit11.TabIndex = 231
        '
        'NKuaZX
        '
        Me.NKuaZX.EditValue = "3"
        Me.NKuaZX.Enabled = False
        Me.NKuaZX.EnterMoveNextControl = True
        Me.NKuaZX.Location = New System.Drawing.Point(192, 80)
        Me.NKuaZX.Name = "NKuaZX"
        Me.NKuaZX.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NKuaZX.Properties.Appearance.Options.UseFont = True
        Me.NKuaZX.Properties.Mask.EditMask = "f"
        Me.NKuaZX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NKuaZX.Size = New System.Drawing.Size(42, 18)
        Me.NKuaZX.TabIndex = 197
        Me.NKuaZX.ToolTip = "跨数"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(5, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(137, 12)
        Me.Label23.TabIndex = 230
        Me.Label23.Text = "架体是否与既有结构连接"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(5, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 12)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "单元框架跨数:             纵向"
        '
        'IfSheer
        '
        Me.IfSheer.EditValue = "无剪刀撑"
        Me.IfSheer.Location = New System.Drawing.Point(221, 56)
        Me.IfSheer.Name = "IfSheer"
        Me.IfSheer.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.IfSheer.Properties.Appearance.Options.UseFont = True
        Me.IfSheer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IfSheer.Properties.Items.AddRange(New Object() {"无剪刀撑", "普通型", "加强型"})
        Me.IfSheer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.IfSheer.Size = New System.Drawing.Size(94, 18)
        Me.IfSheer.TabIndex = 194
        Me.IfSheer.ToolTip = "剪刀撑"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(5, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = "剪刀撑设置"
        '
        'PopupContainerControl9
        '
        Me.PopupContainerControl9.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl9.Controls.Add(Me.ComboBoxEdit17)
        Me.PopupContainerControl9.Location = New System.Drawing.Point(1023, 207)
        Me.PopupContainerControl9.Name = "PopupContainerControl9"
        Me.PopupContainerControl9.Size = New System.Drawing.Size(213, 61)
        Me.PopupContainerControl9.TabIndex = 152
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "支撑在原土上"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(5, 35)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"支撑在原土上", "支撑在回填土上"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit3.TabIndex = 86
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(5, 7)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit17.TabIndex = 85
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(373, 245)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage5
        Me.XtraTabControl2.Size = New System.Drawing.Size(465, 389)
        Me.XtraTabControl2.TabIndex = 145
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.AxImageShow1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(460, 363)
        Me.XtraTabPage5.Text = "架体立面图"
        '
        'AxImageShow1
        '
        Me.AxImageShow1.AccessibleRole = System.Windows.Forms.AccessibleRole.IpAddress
        Me.AxImageShow1.Enabled = True
        Me.AxImageShow1.Location = New System.Drawing.Point(3, 3)
        Me.AxImageShow1.Name = "AxImageShow1"
        Me.AxImageShow1.OcxState = CType(resources.GetObject("AxImageShow1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxImageShow1.Size = New System.Drawing.Size(454, 381)
        Me.AxImageShow1.TabIndex = 119
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.PageVisible = False
        Me.XtraTabPage6.Size = New System.Drawing.Size(460, 363)
        Me.XtraTabPage6.Text = "架体俯视图"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(1023, 286)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(160, 35)
        Me.PopupContainerControl1.TabIndex = 144
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(150, 18)
        Me.ComboBoxEdit1.TabIndex = 85
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(393, 648)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(99, 26)
        Me.SimpleButton2.TabIndex = 143
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.FrmMuFangParam1)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(1019, 342)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(208, 86)
        Me.PopupContainerControl2.TabIndex = 132
        '
        'FrmMuFangParam1
        '
        Me.FrmMuFangParam1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FrmMuFangParam1.Location = New System.Drawing.Point(1, 1)
        Me.FrmMuFangParam1.Name = "FrmMuFangParam1"
        Me.FrmMuFangParam1.Size = New System.Drawing.Size(202, 80)
        Me.FrmMuFangParam1.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(851, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(403, 12)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "依据建筑施工承插型轮扣式模板支架安全技术规程T/CCIAT0003-2019"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(359, 622)
        Me.XtraTabControl1.TabIndex = 126
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(354, 596)
        Me.XtraTabPage1.Text = "架体参数"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TextEdit27)
        Me.GroupControl6.Controls.Add(Me.Label10)
        Me.GroupControl6.Controls.Add(Me.TextEdit20)
        Me.GroupControl6.Controls.Add(Me.BeamKua)
        Me.GroupControl6.Controls.Add(Me.LBeamKua)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl6.Controls.Add(Me.TextEdit14)
        Me.GroupControl6.Controls.Add(Me.Label2)
        Me.GroupControl6.Controls.Add(Me.Label1)
        Me.GroupControl6.Controls.Add(Me.TextEdit15)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl6.Controls.Add(Me.Label63)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.SpinEdit3)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Controls.Add(Me.TextEdit23)
        Me.GroupControl6.Controls.Add(Me.SpinEdit4)
        Me.GroupControl6.Controls.Add(Me.ButtonEdit7)
        Me.GroupControl6.Controls.Add(Me.Label50)
        Me.GroupControl6.Controls.Add(Me.Label51)
        Me.GroupControl6.Controls.Add(Me.Label53)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(348, 215)
        Me.GroupControl6.TabIndex = 116
        Me.GroupControl6.Text = "梁底支撑参数"
        '
        'TextEdit27
        '
        Me.TextEdit27.EditValue = "0.8"
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(259, 142)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.Mask.EditMask = "f"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit27.TabIndex = 128
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(185, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 12)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "楼板厚度(m)"
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(280, 190)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit20.TabIndex = 126
        Me.TextEdit20.ToolTip = "楼板厚度"
        '
        'BeamKua
        '
        Me.BeamKua.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.BeamKua.EnterMoveNextControl = True
        Me.BeamKua.Location = New System.Drawing.Point(101, 190)
        Me.BeamKua.Name = "BeamKua"
        Me.BeamKua.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BeamKua.Properties.Appearance.Options.UseFont = True
        Me.BeamKua.Properties.Mask.EditMask = "f"
        Me.BeamKua.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.BeamKua.Size = New System.Drawing.Size(58, 18)
        Me.BeamKua.TabIndex = 124
        Me.BeamKua.ToolTip = "梁跨度"
        '
        'LBeamKua
        '
        Me.LBeamKua.AutoSize = True
        Me.LBeamKua.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBeamKua.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LBeamKua.Location = New System.Drawing.Point(7, 193)
        Me.LBeamKua.Name = "LBeamKua"
        Me.LBeamKua.Size = New System.Drawing.Size(65, 12)
        Me.LBeamKua.TabIndex = 125
        Me.LBeamKua.Text = "梁跨度L(m)"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(241, 70)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(18, 18)
        Me.PopupContainerEdit2.TabIndex = 121
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(101, 166)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit14.TabIndex = 117
        Me.TextEdit14.ToolTip = "梁截面宽度"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "梁截面宽度B(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(185, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "梁截面高度D(m)"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(280, 166)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit15.TabIndex = 118
        Me.TextEdit15.ToolTip = "梁截面高度"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "顶托支撑B,梁底次龙骨平行梁跨度方向"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(104, 22)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"顶托支撑-梁底次龙骨垂直梁跨度方向", "顶托支撑-梁底次龙骨平行梁跨度方向"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(234, 18)
        Me.ComboBoxEdit2.TabIndex = 116
        Me.ComboBoxEdit2.ToolTip = "承重架支设方式"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(7, 145)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(131, 12)
        Me.Label63.TabIndex = 69
        Me.Label63.Text = "梁底支撑次龙骨间距(m)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(7, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(125, 12)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = "梁底增加承重立杆根数"
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(259, 46)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = "d"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit3.TabIndex = 1
        Me.SpinEdit3.ToolTip = "梁底增加承重立杆根数"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(7, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "承重架支设方式"
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = "0.8"
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(259, 118)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.Mask.EditMask = "f"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit23.TabIndex = 8
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(259, 70)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit4.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit4.Properties.Mask.EditMask = "d"
        Me.SpinEdit4.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit4.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinEdit4.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit4.TabIndex = 3
        Me.SpinEdit4.ToolTip = "梁底木方根数"
        '
        'ButtonEdit7
        '
        Me.ButtonEdit7.EditValue = "软件自动调整"
        Me.ButtonEdit7.Location = New System.Drawing.Point(220, 94)
        Me.ButtonEdit7.Name = "ButtonEdit7"
        Me.ButtonEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit7.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit7.Size = New System.Drawing.Size(118, 18)
        Me.ButtonEdit7.TabIndex = 4
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(7, 121)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(131, 12)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = "梁底支撑次龙骨长度(m)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(6, 73)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(77, 12)
        Me.Label51.TabIndex = 62
        Me.Label51.Text = "梁底龙骨根数"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(6, 96)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(155, 12)
        Me.Label53.TabIndex = 63
        Me.Label53.Text = "梁底增加承重杆间距调整(m)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.TextEdit35)
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.GroupControl3.Controls.Add(Me.TextEdit31)
        Me.GroupControl3.Controls.Add(Me.Label7)
        Me.GroupControl3.Controls.Add(Me.Label41)
        Me.GroupControl3.Controls.Add(Me.TextEdit33)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.TextEdit34)
        Me.GroupControl3.Controls.Add(Me.Label31)
        Me.GroupControl3.Controls.Add(Me.TextEdit21)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Controls.Add(Me.TextEdit10)
        Me.GroupControl3.Controls.Add(Me.Label42)
        Me.GroupControl3.Controls.Add(Me.TextEdit16)
        Me.GroupControl3.Controls.Add(Me.Label43)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit9)
        Me.GroupControl3.Controls.Add(Me.TextEdit30)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl3.Controls.Add(Me.Label27)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.GroupControl3.Controls.Add(Me.TextEdit11)
        Me.GroupControl3.Controls.Add(Me.Label39)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl3.Controls.Add(Me.Label61)
        Me.GroupControl3.Controls.Add(Me.TextEdit9)
        Me.GroupControl3.Controls.Add(Me.Label62)
        Me.GroupControl3.Controls.Add(Me.Label64)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 224)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(348, 368)
        Me.GroupControl3.TabIndex = 115
        '
        'TextEdit35
        '
        Me.TextEdit35.EditValue = "0.9"
        Me.TextEdit35.EnterMoveNextControl = True
        Me.TextEdit35.Location = New System.Drawing.Point(259, 294)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit35.Properties.Appearance.Options.UseFont = True
        Me.TextEdit35.Properties.Mask.EditMask = "f"
        Me.TextEdit35.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit35.Size = New System.Drawing.Size(79, 18)
        ToolTipTitleItem12.Text = "架体顶层步距修正系数γ"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "盘扣规范JGJ231规定：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "架体顶层步距h'为1.0m或1.5m时，可取0.9；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "顶层步距h'为0.5m时，可取1.5；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "其他情况请参照相应规范或规定取值。"
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.TextEdit35.SuperTip = SuperToolTip12
        Me.TextEdit35.TabIndex = 238
        Me.TextEdit35.ToolTip = "立杆计算长度修正系数η"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 297)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 12)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "架体顶层步距修正系数γ"
        '
        'TextEdit31
        '
        Me.TextEdit31.EditValue = "1.20"
        Me.TextEdit31.EnterMoveNextControl = True
        Me.TextEdit31.Location = New System.Drawing.Point(259, 271)
        Me.TextEdit31.Name = "TextEdit31"
        Me.TextEdit31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit31.Properties.Appearance.Options.UseFont = True
        Me.TextEdit31.Properties.Mask.EditMask = "f"
        Me.TextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit31.Size = New System.Drawing.Size(79, 18)
        ToolTipTitleItem11.Text = "立杆计算长度修正系数η"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "【JGJ/T231-2021】：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h=0.5m或1m 时,取值1.5；h=1.5m时,取值1.05；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【JGJ231-2010】：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h=0.5m或1m时,取值1.6；h=1.5m时，取值 1.20。"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.TextEdit31.SuperTip = SuperToolTip11
        Me.TextEdit31.TabIndex = 235
        Me.TextEdit31.ToolTip = "立杆计算长度修正系数η"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 273)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 12)
        Me.Label7.TabIndex = 236
        Me.Label7.Text = "立杆计算长度修正系数η"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(229, 57)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 12)
        Me.Label41.TabIndex = 232
        Me.Label41.Text = "纵距(m)"
        '
        'TextEdit33
        '
        Me.TextEdit33.EditValue = "1.2"
        Me.TextEdit33.Location = New System.Drawing.Point(280, 54)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit33.Properties.Appearance.Options.UseFont = True
        Me.TextEdit33.Properties.Mask.EditMask = "f"
        Me.TextEdit33.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit33.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit33.TabIndex = 231
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(10, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 12)
        Me.Label14.TabIndex = 229
        Me.Label14.Text = "梁侧板底立杆间距：横距(m)"
        '
        'TextEdit34
        '
        Me.TextEdit34.EditValue = "1.2"
        Me.TextEdit34.Location = New System.Drawing.Point(167, 54)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))

    End Sub

End Class
