Partial Class frmPanKouManTang
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4"})
        Me.ComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit7.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 12)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "立杆纵向间距(m)"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "1.2"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(246, 25)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit6.TabIndex = 63
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 12)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "立杆横向间距或排距(m)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "钢管强度折减系数"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(251, 183)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit6.TabIndex = 77
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Location = New System.Drawing.Point(399, 508)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(317, 42)
        Me.OkCancel_H1.TabIndex = 10
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.ComboBoxEdit1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.PictureEdit2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.OkCancel_H2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 472)
        Me.Panel1.TabIndex = 87
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "建筑施工脚手架安全技术统一标准GB51210-2016"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(432, 14)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"建筑施工脚手架安全技术统一标准GB51210-2016", "建筑施工承插型盘扣式钢管支架安全技术规程JGJ231-2010", "建筑结构可靠性设计统一标准GB50068-2018 "})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(331, 18)
        Me.ComboBoxEdit1.TabIndex = 144
        '
        'PopupContainerControl4
        '
        Me.PopupContainerControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.PopupContainerControl4.Controls.Add(Me.Label40)
        Me.PopupContainerControl4.Location = New System.Drawing.Point(787, 181)
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl4.TabIndex = 147
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"防护脚手架", "装修脚手架", "结构脚手架"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit2.TabIndex = 63
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(2, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 12)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "脚手架用途"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(374, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "规范选择"
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit15)
        Me.PopupContainerControl3.Controls.Add(Me.Label22)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(782, 98)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl3.TabIndex = 146
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"冲压钢脚手板", "竹串片脚手板", "木脚手板", "竹笆脚手板"})
        Me.ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit15.TabIndex = 56
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(2, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 12)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "脚手板类别"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(378, 41)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(385, 352)
        Me.PictureEdit2.TabIndex = 142
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.ComboBoxEdit16)
        Me.PopupContainerControl2.Controls.Add(Me.Label34)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(782, 139)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(208, 32)
        Me.PopupContainerControl2.TabIndex = 145
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(85, 5)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"栏杆、冲压钢脚手板挡板 ", "栏杆、竹串片脚手板挡板", "栏杆、木脚手板挡板"})
        Me.ComboBoxEdit16.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit16.TabIndex = 57
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(2, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 12)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "栏杆,档板类型"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage4
        Me.XtraTabControl2.Size = New System.Drawing.Size(360, 435)
        Me.XtraTabControl2.TabIndex = 141
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(355, 409)
        Me.XtraTabPage4.Text = "架体参数"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit19)
        Me.GroupControl2.Controls.Add(Me.Label35)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit20)
        Me.GroupControl2.Controls.Add(Me.Label36)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl2.Controls.Add(Me.Label37)
        Me.GroupControl2.Controls.Add(Me.TextEdit11)
        Me.GroupControl2.Controls.Add(Me.Label38)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit22)
        Me.GroupControl2.Controls.Add(Me.Label42)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit23)
        Me.GroupControl2.Controls.Add(Me.Label43)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit24)
        Me.GroupControl2.Controls.Add(Me.Label45)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 7)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(347, 392)
        Me.GroupControl2.TabIndex = 78
        Me.GroupControl2.Text = "脚手架搭设参数"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = "1.20"
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(263, 146)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(79, 18)
        ToolTipTitleItem4.Text = "立杆计算长度修正系数η"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "盘扣规范JGJ231-2010规定：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "水平杆步距为0.5m或1m时，可取1.60；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "水平杆步距为1.5m时，可取1.20；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "其他情况请参照相应规范或规定取值。"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.TextEdit5.SuperTip = SuperToolTip4
        Me.TextEdit5.TabIndex = 138
        Me.TextEdit5.ToolTip = "立杆计算长度修正系数η"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(10, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 12)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "立杆计算长度修正系数η"
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.EditValue = "A-SG-1500(Φ48×2.5×1440)"
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(130, 231)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit19.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Properties.Items.AddRange(New Object() {"A-SG-300(Φ48×2.5×240)", "A-SG-600(Φ48×2.5×540)", "A-SG-900(Φ48×2.5×840)", "A-SG-1200(Φ48×2.5×1140)", "A-SG-1500(Φ48×2.5×1440)", "A-SG-1800(Φ48×2.5×1740)", "A-SG-2000(Φ48×2.5×1940)", "B-SG-300(Φ42×2.5×240)", "B-SG-600(Φ42×2.5×540)", "B-SG-900(Φ42×2.5×840)", "B-SG" & _
                "-1200(Φ42×2.5×1140)", "B-SG-1500(Φ42×2.5×1440)", "B-SG-1800(Φ42×2.5×1740)", "B-SG-2000(Φ42×2.5×1940)", "1.57M横杆(Φ48.3×3.2×1570)", "2.57M横杆(Φ48.3×3.2×2570)", "SH-A-SG-600(Φ48×3.2×540)", "SH-A-SG-900(Φ48×3.2×840)", "SH-A-SG-1200(Φ48×3.2×1140)", "SH-A-SG-1500(Φ48×3.2×1440)", "SH-A-SG-1800(Φ48×3.2×1740)", "SH-A-SG-2400(Φ48×3.2×2340)", "Ab-SG-30" & _
                "0(Φ48×2.7×240)", "Ab-SG-600(Φ48×2.7×540)", "Ab-SG-900(Φ48×2.7×840)", "Ab-SG-1200(Φ48×2.7×1140)", "Ab-SG-1500(Φ48×2.7×1440)", "Ab-SG-1800(Φ48×2.7×1740)", "Ab-SG-2000(Φ48×2.7×1940)", "Ai-SG-300(Φ48×2.75×240)", "Ai-SG-600(Φ48×2.75×540)", "Ai-SG-900(Φ48×2.75×840)", "Ai-SG-1200(Φ48×2.75×1140)", "Ai-SG-1500(Φ48×2.75×1440)", "Ai-SG-1800(Φ48×2.75×1740)", _
                "Ai-SG-2000(Φ48×2.75×1940)"})
        Me.ComboBoxEdit19.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(212, 18)
        Me.ComboBoxEdit19.TabIndex = 83
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(10, 233)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 12)
        Me.Label35.TabIndex = 84
        Me.Label35.Text = "纵向横杆钢管类型"
        '
        'ComboBoxEdit20
        '
        Me.ComboBoxEdit20.EditValue = "A-SG-900(Φ48×2.5×840)"
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(130, 203)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit20.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Properties.Items.AddRange(New Object() {"A-SG-300(Φ48×2.5×240)", "A-SG-600(Φ48×2.5×540)", "A-SG-900(Φ48×2.5×840)", "A-SG-1200(Φ48×2.5×1140)", "A-SG-1500(Φ48×2.5×1440)", "A-SG-1800(Φ48×2.5×1740)", "A-SG-2000(Φ48×2.5×1940)", "B-SG-300(Φ42×2.5×240)", "B-SG-600(Φ42×2.5×540)", "B-SG-900(Φ42×2.5×840)", "B-SG" & _
                "-1200(Φ42×2.5×1140)", "B-SG-1500(Φ42×2.5×1440)", "B-SG-1800(Φ42×2.5×1740)", "B-SG-2000(Φ42×2.5×1940)", "1.57M横杆(Φ48.3×3.2×1570)", "2.57M横杆(Φ48.3×3.2×2570)", "SH-A-SG-600(Φ48×3.2×540)", "SH-A-SG-900(Φ48×3.2×840)", "SH-A-SG-1200(Φ48×3.2×1140)", "SH-A-SG-1500(Φ48×3.2×1440)", "SH-A-SG-1800(Φ48×3.2×1740)", "SH-A-SG-2400(Φ48×3.2×2340)", "Ab-SG-30" & _
                "0(Φ48×2.7×240)", "Ab-SG-600(Φ48×2.7×540)", "Ab-SG-900(Φ48×2.7×840)", "Ab-SG-1200(Φ48×2.7×1140)", "Ab-SG-1500(Φ48×2.7×1440)", "Ab-SG-1800(Φ48×2.7×1740)", "Ab-SG-2000(Φ48×2.7×1940)", "Ai-SG-300(Φ48×2.75×240)", "Ai-SG-600(Φ48×2.75×540)", "Ai-SG-900(Φ48×2.75×840)", "Ai-SG-1200(Φ48×2.75×1140)", "Ai-SG-1500(Φ48×2.75×1440)", "Ai-SG-1800(Φ48×2.75×1740)", _
                "Ai-SG-2000(Φ48×2.75×1940)"})
        Me.ComboBoxEdit20.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(212, 18)
        Me.ComboBoxEdit20.TabIndex = 81
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(10, 205)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 12)
        Me.Label36.TabIndex = 82
        Me.Label36.Text = "横向横杆钢管类型"
        '
        'ComboBoxEdit21
        '
        Me.ComboBoxEdit21.EditValue = "A-LG-2000(Φ60×3.2×2000)"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(130, 174)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Properties.Items.AddRange(New Object() {"A-LG-500(Φ60×3.2×500)", "A-LG-1000(Φ60×3.2×1000)", "A-LG-1500(Φ60×3.2×1500)", "A-LG-2000(Φ60×3.2×2000)", "A-LG-2500(Φ60×3.2×2500)", "A-LG-3000(Φ60×3.2×3000)", "B-LG-500(Φ48×3.2×500)", "B-LG-1000(Φ48×3.2×1000)", "B-LG-1500(Φ48×3.2×1500)", "B-LG-2000(Φ48×3.2×2000)", "B-LG-250" & _
                "0(Φ48×3.2×2500)", "B-LG-3000(Φ48×3.2×3000)", "2.0M(Φ48.3×3.2×2000)", "SH-A-LG-600(Φ60×3.2×600)", "SH-A-LG-1200(Φ60×3.2×1200)", "SH-A-LG-1800(Φ60×3.2×1800)", "SH-A-LG-2400(Φ60×3.2×2400)", "SH-B-LG-600(Φ48×3.2×600)", "SH-B-LG-1200(Φ48×3.2×1200)", "SH-B-LG-1800(Φ48×3.2×1800)", "SH-B-LG-2400(Φ48×3.2×2400)", "Bs-LG-500(Φ48×2.7×500)", "Bs-LG-1000(Φ48×2.7×1000)", "Bs-LG-1500(Φ48×2.7×1500)", _
                "Bs-LG-2000(Φ48×2.7×2000)", "Bs-LG-2500(Φ48×2.7×2500)", "Bs-LG-3000(Φ48×2.7×3000)", "Bi-LG-500(Φ48×2.75×500)", "Bi-LG-1000(Φ48×2.75×1000)", "Bi-LG-1500(Φ48×2.75×1500)", "Bi-LG-2000(Φ48×2.75×2000)", "Bi-LG-2500(Φ48×2.75×2500)", "Bi-LG-3000(Φ48×2.75×3000)"})
        Me.ComboBoxEdit21.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(212, 18)
        Me.ComboBoxEdit21.TabIndex = 79
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 176)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 12)
        Me.Label37.TabIndex = 80
        Me.Label37.Text = "立杆钢管类型"
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = "15.0"
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(263, 120)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 71
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(10, 122)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(107, 12)
        Me.Label38.TabIndex = 70
        Me.Label38.Text = "脚手架搭设高度(m)"
        '
        'ComboBoxEdit22
        '
        Me.ComboBoxEdit22.EditValue = "2.0"
        Me.ComboBoxEdit22.Location = New System.Drawing.Point(263, 95)
        Me.ComboBoxEdit22.Name = "ComboBoxEdit22"
        Me.ComboBoxEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit22.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit22.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit22.Properties.Items.AddRange(New Object() {"0.6", "0.9", "1.0", "1.2", "1.5", "1.8", "2.0", "2.4", "2.5", "3.0"})
        Me.ComboBoxEdit22.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit22.TabIndex = 67
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(10, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 12)
        Me.Label42.TabIndex = 68
        Me.Label42.Text = "脚手架步距(m)"
        '
        'ComboBoxEdit23
        '
        Me.ComboBoxEdit23.EditValue = "1.5"
        Me.ComboBoxEdit23.Location = New System.Drawing.Point(263, 68)
        Me.ComboBoxEdit23.Name = "ComboBoxEdit23"
        Me.ComboBoxEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit23.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit23.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit23.Properties.Items.AddRange(New Object() {"0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4"})
        Me.ComboBoxEdit23.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit23.TabIndex = 65
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(10, 71)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(95, 12)
        Me.Label43.TabIndex = 66
        Me.Label43.Text = "立杆纵向间距(m)"
        '
        'ComboBoxEdit24
        '
        Me.ComboBoxEdit24.EditValue = "1.2"
        Me.ComboBoxEdit24.Location = New System.Drawing.Point(263, 41)
        Me.ComboBoxEdit24.Name = "ComboBoxEdit24"
        Me.ComboBoxEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit24.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit24.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit24.Properties.Items.AddRange(New Object() {"0.6", "0.9", "1.2", "1.5", "1.8", "2.1", "2.4"})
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
        Me.XtraTabPage5.Size = New System.Drawing.Size(355, 409)
        Me.XtraTabPage5.Text = "荷载参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 243)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(344, 163)
        Me.GroupControl4.TabIndex = 102
        Me.GroupControl4.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(8, 25)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(315, 133)
        Me.Wind_JSJ1.TabIndex = 0
        '
        'GroupControl6
        '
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
        Me.GroupControl6.Controls.Add(Me.Label60)
        Me.GroupControl6.Controls.Add(Me.TextEdit34)
        Me.GroupControl6.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(344, 232)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "荷载参数"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(320, 176)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(19, 23)
        Me.BtnStructCoff.TabIndex = 223
        Me.BtnStructCoff.Text = ".."
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(239, 80)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit4.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl4
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit4.TabIndex = 126
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(239, 56)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit1.TabIndex = 125
        '
        'PopupContainerEdit5
        '
        Me.PopupContainerEdit5.Location = New System.Drawing.Point(239, 29)
        Me.PopupContainerEdit5.Name = "PopupContainerEdit5"
        Me.PopupContainerEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit5.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit5.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit5.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit5.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit5.TabIndex = 124
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(239, 179)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(82, 18)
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
    End Sub

End Class
