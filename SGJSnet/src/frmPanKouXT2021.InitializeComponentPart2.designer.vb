Partial Class frmPanKouXT2021
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(229, 179)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 7
        Me.TextEdit2.ToolTip = "支承点到锚固中心点距离Lc"

        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(229, 131)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit1.Size = New System.Drawing.Size(79, 18)
        '
        'SuperToolTip1
        '
        ToolTipTitleItem1.Text = "【 规范内容 】"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "悬挑钢梁固定段长度不应小于悬挑段长度的1.25倍。"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.TextEdit1.SuperTip = SuperToolTip1
        Me.TextEdit1.TabIndex = 6
        Me.TextEdit1.ToolTip = "悬挑长度"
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
        Me.OkCancel1.Location = New System.Drawing.Point(725, 102)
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
        Me.XtraTabControl2.Size = New System.Drawing.Size(341, 680)
        Me.XtraTabControl2.TabIndex = 0
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage9, Me.XtraTabPage2, Me.XtraTabPage4, Me.XtraTabPage1})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage3.Controls.Add(Me.Frame5)
        Me.XtraTabPage3.Controls.Add(Me.Frame7)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(336, 654)
        Me.XtraTabPage3.Text = "脚手架参数"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.CheckEdit4)
        Me.GroupControl1.Controls.Add(Me.TextEdit45)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.Label55)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl1.Controls.Add(Me.Label56)
        Me.GroupControl1.Controls.Add(Me.Label57)
        Me.GroupControl1.Controls.Add(Me.TextEdit46)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl1.Controls.Add(Me.TextEdit47)
        Me.GroupControl1.Controls.Add(Me.Label58)
        Me.GroupControl1.Controls.Add(Me.Label59)
        Me.GroupControl1.Controls.Add(Me.Label60)
        Me.GroupControl1.Controls.Add(Me.TextEdit48)
        Me.GroupControl1.Controls.Add(Me.TextEdit49)
        Me.GroupControl1.Controls.Add(Me.Label62)
        Me.GroupControl1.Controls.Add(Me.Label63)
        Me.GroupControl1.Controls.Add(Me.TextEdit51)
        Me.GroupControl1.Controls.Add(Me.Label67)
        Me.GroupControl1.Controls.Add(Me.TextEdit52)
        Me.GroupControl1.Controls.Add(Me.Label68)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit19)
        Me.GroupControl1.Controls.Add(Me.Label69)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit20)
        Me.GroupControl1.Controls.Add(Me.Label70)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl1.Controls.Add(Me.Label71)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(321, 326)
        Me.GroupControl1.TabIndex = 79
        Me.GroupControl1.Text = "脚手架搭设参数"
        '
        'CheckEdit4
        '
        Me.CheckEdit4.EditValue = True
        Me.CheckEdit4.Location = New System.Drawing.Point(9, 253)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit4.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit4.Properties.Caption = "自定义架体自重"
        Me.CheckEdit4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckEdit4.Size = New System.Drawing.Size(134, 19)
        Me.CheckEdit4.TabIndex = 177
        '
        'TextEdit45
        '
        Me.TextEdit45.EditValue = "0.16"
        Me.TextEdit45.Enabled = False
        Me.TextEdit45.EnterMoveNextControl = True
        Me.TextEdit45.Location = New System.Drawing.Point(229, 274)
        Me.TextEdit45.Name = "TextEdit45"
        Me.TextEdit45.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit45.Properties.Appearance.Options.UseFont = True
        Me.TextEdit45.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit45.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit45.Properties.Mask.EditMask = "f"
        Me.TextEdit45.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit45.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit45.Size = New System.Drawing.Size(80, 18)
        '
        'SuperToolTip2
        '
        ToolTipTitleItem2.Text = "说明:"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "1、软件自动计算架体结构自重时，参照原规范JGJ231-2010附录A的构件自重，并根据钢管截面换算" &
    "得到；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、自定义架体自重时，用户需要根据架体实际搭设情况，获取单根立杆承受的每米结构自重标准" &
    "值。"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.TextEdit45.SuperTip = SuperToolTip2
        Me.TextEdit45.TabIndex = 176
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(9, 280)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(209, 12)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "立杆承受的每米结构自重标准值(kN/m)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(249, 204)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 12)
        Me.Label55.TabIndex = 175
        Me.Label55.Text = "×"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "Q235"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(229, 177)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit5.TabIndex = 165
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(186, 204)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(17, 12)
        Me.Label56.TabIndex = 174
        Me.Label56.Text = "Φ"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(9, 183)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(77, 12)
        Me.Label57.TabIndex = 164
        Me.Label57.Text = "立杆钢管材质"
        '
        'TextEdit46
        '
        Me.TextEdit46.EditValue = "3.2"
        Me.TextEdit46.EnterMoveNextControl = True
        Me.TextEdit46.Location = New System.Drawing.Point(267, 201)
        Me.TextEdit46.Name = "TextEdit46"
        Me.TextEdit46.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit46.Properties.Appearance.Options.UseFont = True
        Me.TextEdit46.Properties.Mask.EditMask = "f"
        Me.TextEdit46.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit46.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit46.TabIndex = 173
        Me.TextEdit46.ToolTip = "钢管壁厚"
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.EditValue = "Q235"
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(229, 226)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.ComboBoxEdit18.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit18.TabIndex = 163
        '
        'TextEdit47
        '
        Me.TextEdit47.EditValue = "48"
        Me.TextEdit47.EnterMoveNextControl = True
        Me.TextEdit47.Location = New System.Drawing.Point(204, 201)
        Me.TextEdit47.Name = "TextEdit47"
        Me.TextEdit47.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit47.Properties.Appearance.Options.UseFont = True
        Me.TextEdit47.Properties.Mask.EditMask = "f"
        Me.TextEdit47.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit47.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit47.TabIndex = 172
        Me.TextEdit47.ToolTip = "钢管直径"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(9, 232)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(89, 12)
        Me.Label58.TabIndex = 162
        Me.Label58.Text = "水平杆钢管材质"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(249, 156)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(17, 12)
        Me.Label59.TabIndex = 171
        Me.Label59.Text = "×"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(186, 156)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(17, 12)
        Me.Label60.TabIndex = 170
        Me.Label60.Text = "Φ"
        '
        'TextEdit48
        '
        Me.TextEdit48.EditValue = "3.2"
        Me.TextEdit48.EnterMoveNextControl = True
        Me.TextEdit48.Location = New System.Drawing.Point(267, 153)
        Me.TextEdit48.Name = "TextEdit48"
        Me.TextEdit48.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit48.Properties.Appearance.Options.UseFont = True
        Me.TextEdit48.Properties.Mask.EditMask = "f"
        Me.TextEdit48.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit48.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit48.TabIndex = 169
        Me.TextEdit48.ToolTip = "钢管壁厚"
        '
        'TextEdit49
        '
        Me.TextEdit49.EditValue = "60"
        Me.TextEdit49.EnterMoveNextControl = True
        Me.TextEdit49.Location = New System.Drawing.Point(204, 153)
        Me.TextEdit49.Name = "TextEdit49"
        Me.TextEdit49.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit49.Properties.Appearance.Options.UseFont = True
        Me.TextEdit49.Properties.Mask.EditMask = "f"
        Me.TextEdit49.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit49.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit49.TabIndex = 168
        Me.TextEdit49.ToolTip = "钢管直径"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(10, 158)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(77, 12)
        Me.Label62.TabIndex = 167
        Me.Label62.Text = "立杆钢管类型"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(10, 207)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(89, 12)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "水平杆钢管类型"
        '
        'TextEdit51
        '
        Me.TextEdit51.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit51.EnterMoveNextControl = True
        Me.TextEdit51.Location = New System.Drawing.Point(229, 129)
        Me.TextEdit51.Name = "TextEdit51"
        Me.TextEdit51.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit51.Properties.Appearance.Options.UseFont = True
        Me.TextEdit51.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit51.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit51.Properties.Mask.EditMask = "f"
        Me.TextEdit51.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit51.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit51.Size = New System.Drawing.Size(80, 18)
        Me.TextEdit51.TabIndex = 71
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(10, 132)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(131, 12)
        Me.Label67.TabIndex = 72
        Me.Label67.Text = "内排架距离墙体距离(m)"
        '
        'TextEdit52
        '
        Me.TextEdit52.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit52.EnterMoveNextControl = True
        Me.TextEdit52.Location = New System.Drawing.Point(229, 103)
        Me.TextEdit52.Name = "TextEdit52"
        Me.TextEdit52.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit52.Properties.Appearance.Options.UseFont = True
        Me.TextEdit52.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit52.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit52.Properties.Mask.EditMask = "f"
        Me.TextEdit52.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit52.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit52.Size = New System.Drawing.Size(80, 18)
        Me.TextEdit52.TabIndex = 69
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(10, 106)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(107, 12)
        Me.Label68.TabIndex = 70
        Me.Label68.Text = "脚手架搭设高度(m)"
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.EditValue = "2.0"
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(229, 77)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit19.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Properties.Items.AddRange(New Object() {"0.5", "1.0", "1.5", "2.0", "2.5", "3.0"})
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit19.TabIndex = 67
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(10, 80)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(83, 12)
        Me.Label69.TabIndex = 68
        Me.Label69.Text = "脚手架步距(m)"
        '
        'ComboBoxEdit20
        '
        Me.ComboBoxEdit20.EditValue = "1.5"
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(229, 51)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit20.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Properties.Items.AddRange(New Object() {"0.3", "0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4", "2.7", "3.0"})
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit20.TabIndex = 65
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(10, 54)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(95, 12)
        Me.Label70.TabIndex = 66
        Me.Label70.Text = "立杆纵向间距(m)"
        '
        'ComboBoxEdit21
        '
        Me.ComboBoxEdit21.EditValue = "1.2"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(229, 25)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Properties.Items.AddRange(New Object() {"0.3", "0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4", "2.7", "3.0"})
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit21.TabIndex = 63
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(10, 28)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(131, 12)
        Me.Label71.TabIndex = 64
        Me.Label71.Text = "立杆横向间距或排距(m)"
        '
        'Frame5
        '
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
        Me.Frame5.Location = New System.Drawing.Point(332, 130)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(321, 314)
        Me.Frame5.TabIndex = 1
        Me.Frame5.Text = "水平悬挑梁参数"
        '
        'TextEdit43
        '
        Me.TextEdit43.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit43.EnterMoveNextControl = True
        Me.TextEdit43.Location = New System.Drawing.Point(229, 116)
        Me.TextEdit43.Name = "TextEdit43"
        Me.TextEdit43.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit43.Properties.Appearance.Options.UseFont = True
        Me.TextEdit43.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit43.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit43.Properties.Mask.EditMask = "f"
        Me.TextEdit43.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit43.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit43.Size = New System.Drawing.Size(79, 18)
        '
        'SuperToolTip3
        '
        ToolTipTitleItem3.Text = "【 规范内容 】"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "悬挑钢梁固定段长度不应小于悬挑段长度的1.25倍。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 参数说明 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "锚固长度包括伸入主体结构的长度和阳台作为锚固段的长度。"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.TextEdit43.SuperTip = SuperToolTip3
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
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(190, 64)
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
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(190, 38)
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
        Me.TextEdit4.Location = New System.Drawing.Point(229, 90)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit4.Size = New System.Drawing.Size(79, 18)
        '
        'SuperToolTip4
        '
        ToolTipTitleItem4.Text = "【 规范内容 】"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第6.10.5条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "悬挑钢梁固定段长度不应小于悬挑段长度的1.25倍。"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.TextEdit4.SuperTip = SuperToolTip4
        Me.TextEdit4.TabIndex = 2
        Me.TextEdit4.ToolTip = "悬挑长度"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(229, 140)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit5.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit5.TabIndex = 3
        Me.TextEdit5.ToolTip = "支承点到锚固中心点距离Lc"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(229, 165)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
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
        'XtraTabPage9
        '
        Me.XtraTabPage9.Controls.Add(Me.LGroupControl1)
        Me.XtraTabPage9.Controls.Add(Me.LGroupControl5)
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.Size = New System.Drawing.Size(336, 654)
        Me.XtraTabPage9.Text = "连墙件"
        '
        'LGroupControl1
        '
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit1)
    End Sub

End Class
