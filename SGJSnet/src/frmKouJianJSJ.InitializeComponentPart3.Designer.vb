Partial Class frmKouJianJSJ
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKouJianJSJ))
        Me.TextEdit4.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit4.TabIndex = 234
        Me.TextEdit4.ToolTip = "动力系数"
        Me.TextEdit4.Visible = False
        Me.GroupControl4.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.TextEdit2)
        Me.GroupControl4.Controls.Add(Me.Label1)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 245)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(323, 116)
        Me.GroupControl4.TabIndex = 6
        Me.GroupControl4.Text = "地基参数"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit1.Location = New System.Drawing.Point(210, 29)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit1.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        CType(Me.ButtonEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.ButtonEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit1.Size = New System.Drawing.Size(100, 18)
        Me.ButtonEdit1.TabIndex = 6
        Me.ButtonEdit1.Tag = "地基承载力特征值"
        Me.ButtonEdit1.ToolTip = "地基承载力特征值"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(210, 72)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl5
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit1.TabIndex = 8
        Me.PopupContainerEdit1.ToolTip = "地基承载力降低系数"
        '
        'PopupContainerControl5
        '
        Me.PopupContainerControl5.Controls.Add(Me.ComboBoxEdit8)
        Me.PopupContainerControl5.Controls.Add(Me.ComboBoxEdit7)
        Me.PopupContainerControl5.Location = New System.Drawing.Point(792, 212)
        Me.PopupContainerControl5.Name = "PopupContainerControl5"
        Me.PopupContainerControl5.Size = New System.Drawing.Size(213, 61)
        Me.PopupContainerControl5.TabIndex = 146
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "支撑在回填土上"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(3, 35)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"支撑在原土上", "支撑在回填土上"})
        CType(Me.ComboBoxEdit8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit8.TabIndex = 86
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        CType(Me.ComboBoxEdit7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit7.TabIndex = 85
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 12)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "地基承载力降低系数"
        '
        'TextEdit2
        '
        Me.TextEdit2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(210, 51)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit2.Size = New System.Drawing.Size(100, 18)
        Me.TextEdit2.TabIndex = 7
        Me.TextEdit2.Tag = "基础底面扩展面积(m#2#)"
        Me.TextEdit2.ToolTip = "基础底面扩展面积(m2)"
        Me.TextEdit2.ToolTipController = Me.ToolTipController1
        Me.TextEdit2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "基础底面扩展面积(m2)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "地基承载力特征值(kN/m2)"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(792, 289)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(155, 28)
        Me.PopupContainerControl1.TabIndex = 86
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        CType(Me.ComboBoxEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(150, 18)
        Me.ComboBoxEdit5.TabIndex = 85
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Num_JSJ1)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 373)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(323, 150)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "杆件用量计算"
        '
        'Num_JSJ1
        '
        Me.Num_JSJ1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_JSJ1.Location = New System.Drawing.Point(2, 23)
        Me.Num_JSJ1.Name = "Num_JSJ1"
        Me.Num_JSJ1.Size = New System.Drawing.Size(318, 78)
        Me.Num_JSJ1.TabIndex = 4
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "全敞开脚手架"
        Me.ComboBoxEdit3.Enabled = False
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(795, 335)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"全敞开脚手架", "全封闭脚手架", "敞开、框架和开洞墙"})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(146, 18)
        Me.ComboBoxEdit3.TabIndex = 83
        Me.ComboBoxEdit3.Visible = False
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "A类"
        Me.ComboBoxEdit4.Enabled = False
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(801, 361)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"A类", "B类", "C类"})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(146, 18)
        Me.ComboBoxEdit4.TabIndex = 84
        Me.ComboBoxEdit4.Visible = False
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel_H1.Location = New System.Drawing.Point(489, 526)
        Me.OkCancel_H1.Margin = New System.Windows.Forms.Padding(4)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(229, 31)
        Me.OkCancel_H1.TabIndex = 10
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit4)
        Me.Panel1.Controls.Add(Me.TextEdit4)
        Me.Panel1.Controls.Add(Me.PopupContainerControl5)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit3)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.Label_WithWallType)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl4)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit9)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Controls.Add(Me.Combo_WithWall)
        Me.Panel1.Controls.Add(Me.Label_WithWall)
        Me.Panel1.Controls.Add(Me.Combo_WithWallType)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1270, 608)
        Me.Panel1.TabIndex = 87
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(344, 31)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(413, 493)
        Me.XtraTabControl2.TabIndex = 142
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage5, Me.XtraTabPage4, Me.XtraTabPage7})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.PictureEdit1)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(408, 467)
        Me.XtraTabPage3.Text = "小横杆在上"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(4, 3)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.InitialImageOptions.Image = CType(resources.GetObject("PictureEdit1.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(401, 461)
        Me.PictureEdit1.TabIndex = 109
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.PictureEdit2)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(408, 467)
        Me.XtraTabPage5.Text = "大横杆在上"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit2.Size = New System.Drawing.Size(402, 461)
        Me.PictureEdit2.TabIndex = 111
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.PictureEdit3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(408, 467)
        Me.XtraTabPage4.Text = "架体正立面"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Size = New System.Drawing.Size(402, 461)
        Me.PictureEdit3.TabIndex = 112
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.LPictureEdit1)
        Me.XtraTabPage7.Controls.Add(Me.LGroupBox1)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(408, 467)
        Me.XtraTabPage7.Text = "连墙件示意图"
        '
        'LPictureEdit1
        '
        Me.LPictureEdit1.Location = New System.Drawing.Point(3, 3)
        Me.LPictureEdit1.Name = "LPictureEdit1"
        Me.LPictureEdit1.Properties.InitialImageOptions.Image = CType(resources.GetObject("LPictureEdit1.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.LPictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.LPictureEdit1.Size = New System.Drawing.Size(402, 430)
        Me.LPictureEdit1.TabIndex = 110
        '
        'LGroupBox1
        '
        Me.LGroupBox1.Controls.Add(Me.LComboBoxEdit13)
        Me.LGroupBox1.Controls.Add(Me.LLabel45)
        Me.LGroupBox1.Location = New System.Drawing.Point(172, 432)
        Me.LGroupBox1.Name = "LGroupBox1"
        Me.LGroupBox1.Size = New System.Drawing.Size(232, 31)
        Me.LGroupBox1.TabIndex = 236
        Me.LGroupBox1.TabStop = False
        '
        'LComboBoxEdit13
        '
        Me.LComboBoxEdit13.EditValue = "三段式连墙件"
        Me.LComboBoxEdit13.Location = New System.Drawing.Point(66, 7)
        Me.LComboBoxEdit13.Name = "LComboBoxEdit13"
        Me.LComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit13.Properties.Items.AddRange(New Object() {"三段式连墙件"})
        CType(Me.LComboBoxEdit13.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit13.Size = New System.Drawing.Size(161, 18)
        Me.LComboBoxEdit13.TabIndex = 158
        '
        'LLabel45
        '
        Me.LLabel45.AutoSize = True
        Me.LLabel45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel45.Location = New System.Drawing.Point(9, 9)
        Me.LLabel45.Name = "LLabel45"
        Me.LLabel45.Size = New System.Drawing.Size(53, 12)
        Me.LLabel45.TabIndex = 157
        Me.LLabel45.Text = "连接方式"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(314, 12)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(31, 12)
        Me.Label44.TabIndex = 139
        Me.Label44.Text = "规范"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "施工脚手架通用规范GB55023-2022"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(354, 7)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"建筑施工脚手架安全技术统一标准GB51210-2016", "建筑施工扣件式钢管脚手架安全技术规范JGJ130-2011", "施工脚手架通用规范GB55023-2022", "建筑施工扣件式钢管脚手架安全技术标准T/CECS699-2020"})
        CType(Me.ComboBoxEdit9.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(390, 20)
        Me.ComboBoxEdit9.TabIndex = 140
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(9, 10)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(335, 555)
        Me.XtraTabControl1.TabIndex = 141
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage6, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(329, 526)
        Me.XtraTabPage1.Text = "架体设计参数"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.LGroupControl1)
        Me.XtraTabPage6.Controls.Add(Me.LGroupControl5)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(329, 526)
        Me.XtraTabPage6.Text = "连墙件参数"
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
        Me.LGroupControl1.Controls.Add(Me.LTextEdit20)
        Me.LGroupControl1.Controls.Add(Me.LLabel29)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit9)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit2)
        Me.LGroupControl1.Controls.Add(Me.LLabel9)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit8)
        Me.LGroupControl1.Controls.Add(Me.LLabel14)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit6)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit5)
        Me.LGroupControl1.Controls.Add(Me.LLabel11)
        Me.LGroupControl1.Controls.Add(Me.LLabel10)
        Me.LGroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.LGroupControl1.Name = "LGroupControl1"
        Me.LGroupControl1.Size = New System.Drawing.Size(322, 346)
        Me.LGroupControl1.TabIndex = 80
        '
        'LComboBoxEdit1
        '
        Me.LComboBoxEdit1.EditValue = "2步2跨"
        Me.LComboBoxEdit1.Location = New System.Drawing.Point(180, 28)
        Me.LComboBoxEdit1.Name = "LComboBoxEdit1"
        Me.LComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.LComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.LComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit1.Properties.Items.AddRange(New Object() {"2步2跨", "2步3跨", "3步3跨", "自定义"})
        CType(Me.LComboBoxEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit1.Size = New System.Drawing.Size(137, 18)
        Me.LComboBoxEdit1.TabIndex = 260
        '
        'LLabel13
        '
        Me.LLabel13.AutoSize = True
        Me.LLabel13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel13.Location = New System.Drawing.Point(6, 31)
        Me.LLabel13.Name = "LLabel13"
        Me.LLabel13.Size = New System.Drawing.Size(89, 12)
        Me.LLabel13.TabIndex = 261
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
        Me.LGroupControl8.Location = New System.Drawing.Point(27, 321)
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
        Me.LGroupControl7.Location = New System.Drawing.Point(78, 303)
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
    End Sub

End Class
