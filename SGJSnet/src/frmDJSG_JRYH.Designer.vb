<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_JRYH
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdNext_0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut_0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal_0 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.xz1 = New DevExpress.XtraEditors.RadioGroup()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.t1_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.v1_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.th_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t4_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdNext_1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut_1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal_1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.xz2 = New DevExpress.XtraEditors.RadioGroup()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.t2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.p2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t1_cc = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ts_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.p1_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdNext_2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut_2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal_2 = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.t3_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.v2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tce_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.th_cc = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.tz_c = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t3_ccc = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.t2_ccc = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.t1_ccc = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cmdOutPut_3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal_3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.xz1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.t1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.th_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t4_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.xz2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.t2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1_cc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.t3_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tce_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.th_cc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 290)
        Me.Panel1.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(486, 284)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.cmdNext_0)
        Me.XtraTabPage1.Controls.Add(Me.cmdOutPut_0)
        Me.XtraTabPage1.Controls.Add(Me.cmdCal_0)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(480, 255)
        Me.XtraTabPage1.Text = "升温时间"
        '
        'cmdNext_0
        '
        Me.cmdNext_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_0.Appearance.Options.UseFont = True
        Me.cmdNext_0.Location = New System.Drawing.Point(382, 193)
        Me.cmdNext_0.Name = "cmdNext_0"
        Me.cmdNext_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_0.TabIndex = 182
        Me.cmdNext_0.Text = ">>下一步"
        '
        'cmdOutPut_0
        '
        Me.cmdOutPut_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_0.Appearance.Options.UseFont = True
        Me.cmdOutPut_0.Location = New System.Drawing.Point(281, 193)
        Me.cmdOutPut_0.Name = "cmdOutPut_0"
        Me.cmdOutPut_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_0.TabIndex = 181
        Me.cmdOutPut_0.Text = "输出"
        '
        'cmdCal_0
        '
        Me.cmdCal_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_0.Appearance.Options.UseFont = True
        Me.cmdCal_0.Location = New System.Drawing.Point(180, 193)
        Me.cmdCal_0.Name = "cmdCal_0"
        Me.cmdCal_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_0.TabIndex = 180
        Me.cmdCal_0.Text = "计算"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.xz1)
        Me.GroupControl1.Location = New System.Drawing.Point(7, 87)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(466, 92)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "计算选择"
        '
        'xz1
        '
        Me.xz1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz1.Location = New System.Drawing.Point(2, 21)
        Me.xz1.Name = "xz1"
        Me.xz1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz1.Properties.Appearance.Options.UseFont = True
        Me.xz1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算升温养护时间"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算混凝土养护初温"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算等温养护温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算升温速度")})
        Me.xz1.Size = New System.Drawing.Size(462, 69)
        Me.xz1.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.t1_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.v1_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.th_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.t4_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(466, 73)
        Me.PanelControl1.TabIndex = 0
        '
        't1_c
        '
        Me.t1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t1_c.EnterMoveNextControl = True
        Me.t1_c.Location = New System.Drawing.Point(352, 40)
        Me.t1_c.Name = "t1_c"
        Me.t1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t1_c.Properties.Appearance.Options.UseFont = True
        Me.t1_c.Properties.Mask.EditMask = "f"
        Me.t1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t1_c.Size = New System.Drawing.Size(100, 18)
        Me.t1_c.TabIndex = 191
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(246, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 12)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "升温养护时间(h)"
        '
        'v1_c
        '
        Me.v1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v1_c.EnterMoveNextControl = True
        Me.v1_c.Location = New System.Drawing.Point(352, 13)
        Me.v1_c.Name = "v1_c"
        Me.v1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v1_c.Properties.Appearance.Options.UseFont = True
        Me.v1_c.Properties.Mask.EditMask = "f"
        Me.v1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v1_c.Size = New System.Drawing.Size(100, 18)
        Me.v1_c.TabIndex = 189
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(246, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "升温速度(℃/h)"
        '
        'th_c
        '
        Me.th_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.th_c.EnterMoveNextControl = True
        Me.th_c.Location = New System.Drawing.Point(127, 40)
        Me.th_c.Name = "th_c"
        Me.th_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.th_c.Properties.Appearance.Options.UseFont = True
        Me.th_c.Properties.Mask.EditMask = "f"
        Me.th_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.th_c.Size = New System.Drawing.Size(100, 18)
        Me.th_c.TabIndex = 187
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "等温养护温度(℃)"
        '
        't4_c
        '
        Me.t4_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t4_c.EnterMoveNextControl = True
        Me.t4_c.Location = New System.Drawing.Point(127, 13)
        Me.t4_c.Name = "t4_c"
        Me.t4_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t4_c.Properties.Appearance.Options.UseFont = True
        Me.t4_c.Properties.Mask.EditMask = "f"
        Me.t4_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t4_c.Size = New System.Drawing.Size(100, 18)
        Me.t4_c.TabIndex = 185
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "混凝土养护初温(℃)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.cmdNext_1)
        Me.XtraTabPage2.Controls.Add(Me.cmdOutPut_1)
        Me.XtraTabPage2.Controls.Add(Me.cmdCal_1)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(480, 255)
        Me.XtraTabPage2.Text = "等温时间"
        '
        'cmdNext_1
        '
        Me.cmdNext_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_1.Appearance.Options.UseFont = True
        Me.cmdNext_1.Location = New System.Drawing.Point(382, 218)
        Me.cmdNext_1.Name = "cmdNext_1"
        Me.cmdNext_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_1.TabIndex = 187
        Me.cmdNext_1.Text = ">>下一步"
        '
        'cmdOutPut_1
        '
        Me.cmdOutPut_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_1.Appearance.Options.UseFont = True
        Me.cmdOutPut_1.Location = New System.Drawing.Point(281, 218)
        Me.cmdOutPut_1.Name = "cmdOutPut_1"
        Me.cmdOutPut_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_1.TabIndex = 186
        Me.cmdOutPut_1.Text = "输出"
        '
        'cmdCal_1
        '
        Me.cmdCal_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_1.Appearance.Options.UseFont = True
        Me.cmdCal_1.Location = New System.Drawing.Point(180, 218)
        Me.cmdCal_1.Name = "cmdCal_1"
        Me.cmdCal_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_1.TabIndex = 185
        Me.cmdCal_1.Text = "计算"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.xz2)
        Me.GroupControl2.Location = New System.Drawing.Point(7, 112)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(466, 92)
        Me.GroupControl2.TabIndex = 184
        Me.GroupControl2.Text = "计算选择"
        '
        'xz2
        '
        Me.xz2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz2.Location = New System.Drawing.Point(2, 21)
        Me.xz2.Name = "xz2"
        Me.xz2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz2.Properties.Appearance.Options.UseFont = True
        Me.xz2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算等温养护时间"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算升温养护时间")})
        Me.xz2.Size = New System.Drawing.Size(462, 69)
        Me.xz2.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.t2_c)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Controls.Add(Me.p2_c)
        Me.PanelControl2.Controls.Add(Me.Label5)
        Me.PanelControl2.Controls.Add(Me.t1_cc)
        Me.PanelControl2.Controls.Add(Me.Label6)
        Me.PanelControl2.Controls.Add(Me.ts_c)
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.PanelControl2.Controls.Add(Me.p1_c)
        Me.PanelControl2.Controls.Add(Me.Label8)
        Me.PanelControl2.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(466, 98)
        Me.PanelControl2.TabIndex = 183
        '
        't2_c
        '
        Me.t2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t2_c.EnterMoveNextControl = True
        Me.t2_c.Location = New System.Drawing.Point(352, 67)
        Me.t2_c.Name = "t2_c"
        Me.t2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t2_c.Properties.Appearance.Options.UseFont = True
        Me.t2_c.Properties.Mask.EditMask = "f"
        Me.t2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t2_c.Size = New System.Drawing.Size(100, 18)
        Me.t2_c.TabIndex = 193
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(234, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 12)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "等温养护时间(h)"
        '
        'p2_c
        '
        Me.p2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.p2_c.EnterMoveNextControl = True
        Me.p2_c.Location = New System.Drawing.Point(352, 40)
        Me.p2_c.Name = "p2_c"
        Me.p2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p2_c.Properties.Appearance.Options.UseFont = True
        Me.p2_c.Properties.Mask.EditMask = "f"
        Me.p2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.p2_c.Size = New System.Drawing.Size(100, 18)
        Me.p2_c.TabIndex = 191
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(234, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "等温当量时间系数"
        '
        't1_cc
        '
        Me.t1_cc.EditValue = My.Resources.Resource1.pkpmcn
        Me.t1_cc.EnterMoveNextControl = True
        Me.t1_cc.Location = New System.Drawing.Point(352, 13)
        Me.t1_cc.Name = "t1_cc"
        Me.t1_cc.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t1_cc.Properties.Appearance.Options.UseFont = True
        Me.t1_cc.Properties.Mask.EditMask = "f"
        Me.t1_cc.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t1_cc.Size = New System.Drawing.Size(100, 18)
        Me.t1_cc.TabIndex = 189
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(234, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "升温当量时间系数"
        '
        'ts_c
        '
        Me.ts_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ts_c.EnterMoveNextControl = True
        Me.ts_c.Location = New System.Drawing.Point(110, 40)
        Me.ts_c.Name = "ts_c"
        Me.ts_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ts_c.Properties.Appearance.Options.UseFont = True
        Me.ts_c.Properties.Mask.EditMask = "f"
        Me.ts_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ts_c.Size = New System.Drawing.Size(100, 18)
        Me.ts_c.TabIndex = 187
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 12)
        Me.Label7.TabIndex = 186
        Me.Label7.Text = "达到强度时间(d)"
        '
        'p1_c
        '
        Me.p1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.p1_c.EnterMoveNextControl = True
        Me.p1_c.Location = New System.Drawing.Point(110, 13)
        Me.p1_c.Name = "p1_c"
        Me.p1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p1_c.Properties.Appearance.Options.UseFont = True
        Me.p1_c.Properties.Mask.EditMask = "f"
        Me.p1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.p1_c.Size = New System.Drawing.Size(100, 18)
        Me.p1_c.TabIndex = 185
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 12)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "升温养护时间(h)"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.cmdNext_2)
        Me.XtraTabPage3.Controls.Add(Me.cmdOutPut_2)
        Me.XtraTabPage3.Controls.Add(Me.cmdCal_2)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(480, 255)
        Me.XtraTabPage3.Text = "降温时间"
        '
        'cmdNext_2
        '
        Me.cmdNext_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_2.Appearance.Options.UseFont = True
        Me.cmdNext_2.Location = New System.Drawing.Point(382, 95)
        Me.cmdNext_2.Name = "cmdNext_2"
        Me.cmdNext_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_2.TabIndex = 190
        Me.cmdNext_2.Text = ">>下一步"
        '
        'cmdOutPut_2
        '
        Me.cmdOutPut_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_2.Appearance.Options.UseFont = True
        Me.cmdOutPut_2.Location = New System.Drawing.Point(281, 95)
        Me.cmdOutPut_2.Name = "cmdOutPut_2"
        Me.cmdOutPut_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_2.TabIndex = 189
        Me.cmdOutPut_2.Text = "输出"
        '
        'cmdCal_2
        '
        Me.cmdCal_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_2.Appearance.Options.UseFont = True
        Me.cmdCal_2.Location = New System.Drawing.Point(180, 95)
        Me.cmdCal_2.Name = "cmdCal_2"
        Me.cmdCal_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_2.TabIndex = 188
        Me.cmdCal_2.Text = "计算"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.t3_c)
        Me.PanelControl3.Controls.Add(Me.Label11)
        Me.PanelControl3.Controls.Add(Me.v2_c)
        Me.PanelControl3.Controls.Add(Me.Label12)
        Me.PanelControl3.Controls.Add(Me.tce_c)
        Me.PanelControl3.Controls.Add(Me.Label13)
        Me.PanelControl3.Controls.Add(Me.th_cc)
        Me.PanelControl3.Controls.Add(Me.Label14)
        Me.PanelControl3.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(466, 73)
        Me.PanelControl3.TabIndex = 184
        '
        't3_c
        '
        Me.t3_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t3_c.EnterMoveNextControl = True
        Me.t3_c.Location = New System.Drawing.Point(352, 40)
        Me.t3_c.Name = "t3_c"
        Me.t3_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t3_c.Properties.Appearance.Options.UseFont = True
        Me.t3_c.Properties.Mask.EditMask = "f"
        Me.t3_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t3_c.Size = New System.Drawing.Size(100, 18)
        Me.t3_c.TabIndex = 191
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(234, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 12)
        Me.Label11.TabIndex = 190
        Me.Label11.Text = "混凝土降温时间(h)"
        '
        'v2_c
        '
        Me.v2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v2_c.EnterMoveNextControl = True
        Me.v2_c.Location = New System.Drawing.Point(352, 13)
        Me.v2_c.Name = "v2_c"
        Me.v2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v2_c.Properties.Appearance.Options.UseFont = True
        Me.v2_c.Properties.Mask.EditMask = "f"
        Me.v2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v2_c.Size = New System.Drawing.Size(100, 18)
        Me.v2_c.TabIndex = 189
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(234, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 188
        Me.Label12.Text = "降温速度(℃/h)"
        '
        'tce_c
        '
        Me.tce_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tce_c.EnterMoveNextControl = True
        Me.tce_c.Location = New System.Drawing.Point(110, 40)
        Me.tce_c.Name = "tce_c"
        Me.tce_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tce_c.Properties.Appearance.Options.UseFont = True
        Me.tce_c.Properties.Mask.EditMask = "f"
        Me.tce_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tce_c.Size = New System.Drawing.Size(100, 18)
        Me.tce_c.TabIndex = 187
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 12)
        Me.Label13.TabIndex = 186
        Me.Label13.Text = "降温终了温度(℃)"
        '
        'th_cc
        '
        Me.th_cc.EditValue = My.Resources.Resource1.pkpmcn
        Me.th_cc.EnterMoveNextControl = True
        Me.th_cc.Location = New System.Drawing.Point(110, 13)
        Me.th_cc.Name = "th_cc"
        Me.th_cc.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.th_cc.Properties.Appearance.Options.UseFont = True
        Me.th_cc.Properties.Mask.EditMask = "f"
        Me.th_cc.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.th_cc.Size = New System.Drawing.Size(100, 18)
        Me.th_cc.TabIndex = 185
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 12)
        Me.Label14.TabIndex = 184
        Me.Label14.Text = "等温养护温度(℃)"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.PanelControl8)
        Me.XtraTabPage4.Controls.Add(Me.cmdOutPut_3)
        Me.XtraTabPage4.Controls.Add(Me.cmdCal_3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(480, 255)
        Me.XtraTabPage4.Text = "总加热时间"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.tz_c)
        Me.PanelControl8.Controls.Add(Me.Label15)
        Me.PanelControl8.Controls.Add(Me.t3_ccc)
        Me.PanelControl8.Controls.Add(Me.Label62)
        Me.PanelControl8.Controls.Add(Me.t2_ccc)
        Me.PanelControl8.Controls.Add(Me.Label60)
        Me.PanelControl8.Controls.Add(Me.t1_ccc)
        Me.PanelControl8.Controls.Add(Me.Label59)
        Me.PanelControl8.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(466, 131)
        Me.PanelControl8.TabIndex = 192
        '
        'tz_c
        '
        Me.tz_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tz_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tz_c.ForeColor = System.Drawing.Color.Blue
        Me.tz_c.Location = New System.Drawing.Point(137, 95)
        Me.tz_c.Name = "tz_c"
        Me.tz_c.Size = New System.Drawing.Size(150, 21)
        Me.tz_c.TabIndex = 194
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 12)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "总加热时间(h)"
        '
        't3_ccc
        '
        Me.t3_ccc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.t3_ccc.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t3_ccc.ForeColor = System.Drawing.Color.Blue
        Me.t3_ccc.Location = New System.Drawing.Point(137, 68)
        Me.t3_ccc.Name = "t3_ccc"
        Me.t3_ccc.Size = New System.Drawing.Size(150, 21)
        Me.t3_ccc.TabIndex = 192
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(8, 69)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(95, 12)
        Me.Label62.TabIndex = 191
        Me.Label62.Text = "降温养护时间(h)"
        '
        't2_ccc
        '
        Me.t2_ccc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.t2_ccc.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t2_ccc.ForeColor = System.Drawing.Color.Blue
        Me.t2_ccc.Location = New System.Drawing.Point(137, 41)
        Me.t2_ccc.Name = "t2_ccc"
        Me.t2_ccc.Size = New System.Drawing.Size(150, 21)
        Me.t2_ccc.TabIndex = 190
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(8, 42)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(95, 12)
        Me.Label60.TabIndex = 189
        Me.Label60.Text = "等温养护时间(h)"
        '
        't1_ccc
        '
        Me.t1_ccc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.t1_ccc.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t1_ccc.ForeColor = System.Drawing.Color.Blue
        Me.t1_ccc.Location = New System.Drawing.Point(137, 14)
        Me.t1_ccc.Name = "t1_ccc"
        Me.t1_ccc.Size = New System.Drawing.Size(150, 21)
        Me.t1_ccc.TabIndex = 188
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(8, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(95, 12)
        Me.Label59.TabIndex = 187
        Me.Label59.Text = "升温养护时间(h)"
        '
        'cmdOutPut_3
        '
        Me.cmdOutPut_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_3.Appearance.Options.UseFont = True
        Me.cmdOutPut_3.Location = New System.Drawing.Point(382, 153)
        Me.cmdOutPut_3.Name = "cmdOutPut_3"
        Me.cmdOutPut_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_3.TabIndex = 191
        Me.cmdOutPut_3.Text = "输出"
        '
        'cmdCal_3
        '
        Me.cmdCal_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_3.Appearance.Options.UseFont = True
        Me.cmdCal_3.Location = New System.Drawing.Point(281, 153)
        Me.cmdCal_3.Name = "cmdCal_3"
        Me.cmdCal_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_3.TabIndex = 190
        Me.cmdCal_3.Text = "计算"
        '
        'frmDJSG_JRYH
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 290)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_JRYH"
        Me.Text = "计算混凝土加热养护各阶段的时间"
        Me.Panel1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.xz1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.t1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.th_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t4_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.xz2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.t2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1_cc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.t3_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tce_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.th_cc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents th_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents t4_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents t1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents v1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents xz1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmdNext_0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut_0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNext_1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut_1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents xz2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Public WithEvents p2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents t1_cc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ts_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents p1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents t2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Public WithEvents t3_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents v2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents tce_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents th_cc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdNext_2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut_2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut_3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tz_c As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents t3_ccc As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents t2_ccc As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents t1_ccc As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label

End Class
