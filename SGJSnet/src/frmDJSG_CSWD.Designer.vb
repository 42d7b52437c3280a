Partial Class frmDJSG_CSWD
    Inherits SGJSnet.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdNext_0 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut_0 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_0 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.xz1 = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.t0_c1 = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.ts_c = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.tw_c = New DevExpress.XtraEditors.TextEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.tMix_c = New DevExpress.XtraEditors.TextEdit
        Me.pg_c = New DevExpress.XtraEditors.TextEdit
        Me.ps_c = New DevExpress.XtraEditors.TextEdit
        Me.tg_c = New DevExpress.XtraEditors.TextEdit
        Me.tc_c = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.gMix_c = New DevExpress.XtraEditors.TextEdit
        Me.gg_c = New DevExpress.XtraEditors.TextEdit
        Me.gs_c = New DevExpress.XtraEditors.TextEdit
        Me.gc_c = New DevExpress.XtraEditors.TextEdit
        Me.gw_c = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdNext_1 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut_1 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.xz2 = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.Label32 = New System.Windows.Forms.Label
        Me.t1_c1 = New DevExpress.XtraEditors.TextEdit
        Me.t0_c2 = New DevExpress.XtraEditors.TextEdit
        Me.Label31 = New System.Windows.Forms.Label
        Me.td_c = New DevExpress.XtraEditors.TextEdit
        Me.Label30 = New System.Windows.Forms.Label
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdNext_add = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut_5 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.Label47 = New System.Windows.Forms.Label
        Me.lmdd_c = New DevExpress.XtraEditors.TextEdit
        Me.v_c = New DevExpress.XtraEditors.TextEdit
        Me.Label51 = New System.Windows.Forms.Label
        Me.f_c = New DevExpress.XtraEditors.TextEdit
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.Label40 = New System.Windows.Forms.Label
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.whc_c = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.cmdCal_5 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.alf_c0 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.k_c = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.m_c = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.option1 = New DevExpress.XtraEditors.RadioGroup
        Me.cmdNext_2 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.xz3 = New DevExpress.XtraEditors.RadioGroup
        Me.cmdCal_2 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut_2 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.t2_c1 = New DevExpress.XtraEditors.TextEdit
        Me.Label29 = New System.Windows.Forms.Label
        Me.cdout_c = New DevExpress.XtraEditors.TextEdit
        Me.Label28 = New System.Windows.Forms.Label
        Me.cdin_c = New DevExpress.XtraEditors.TextEdit
        Me.Label27 = New System.Windows.Forms.Label
        Me.ct_c = New DevExpress.XtraEditors.TextEdit
        Me.Label26 = New System.Windows.Forms.Label
        Me.clamd_c = New DevExpress.XtraEditors.TextEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.ct2_c = New DevExpress.XtraEditors.TextEdit
        Me.Label24 = New System.Windows.Forms.Label
        Me.t_c = New DevExpress.XtraEditors.TextEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.gj_c = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.cw_c = New DevExpress.XtraEditors.TextEdit
        Me.cg_c = New DevExpress.XtraEditors.TextEdit
        Me.cc_c = New DevExpress.XtraEditors.TextEdit
        Me.n_c = New DevExpress.XtraEditors.TextEdit
        Me.tt_c = New DevExpress.XtraEditors.TextEdit
        Me.sg_c = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.alf_c = New System.Windows.Forms.Label
        Me.t1_c2 = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdNext_3 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.Label39 = New System.Windows.Forms.Label
        Me.t3_c1 = New DevExpress.XtraEditors.TextEdit
        Me.Label38 = New System.Windows.Forms.Label
        Me.tm_c = New DevExpress.XtraEditors.TextEdit
        Me.Label37 = New System.Windows.Forms.Label
        Me.cm_c = New DevExpress.XtraEditors.TextEdit
        Me.Label36 = New System.Windows.Forms.Label
        Me.cn_c = New DevExpress.XtraEditors.TextEdit
        Me.Label35 = New System.Windows.Forms.Label
        Me.gm_c = New DevExpress.XtraEditors.TextEdit
        Me.Label34 = New System.Windows.Forms.Label
        Me.gn_c = New DevExpress.XtraEditors.TextEdit
        Me.t2_c2 = New DevExpress.XtraEditors.TextEdit
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.xz4 = New DevExpress.XtraEditors.RadioGroup
        Me.cmdOutPut_3 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_3 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdOutPut_4 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.Label48 = New System.Windows.Forms.Label
        Me.t4_c = New DevExpress.XtraEditors.TextEdit
        Me.Label49 = New System.Windows.Forms.Label
        Me.cps_c = New DevExpress.XtraEditors.TextEdit
        Me.Label50 = New System.Windows.Forms.Label
        Me.cs_c = New DevExpress.XtraEditors.TextEdit
        Me.Label52 = New System.Windows.Forms.Label
        Me.tsc_c = New DevExpress.XtraEditors.TextEdit
        Me.t3_c2 = New DevExpress.XtraEditors.TextEdit
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.xz5 = New DevExpress.XtraEditors.RadioGroup
        Me.cmdCal_4 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.xz1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.t0_c1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tw_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tMix_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pg_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ps_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tg_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tc_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gMix_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gg_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gs_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gw_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.xz2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.t1_c1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0_c2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.td_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.lmdd_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.whc_c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.option1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.xz3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.t2_c1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cdout_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cdin_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ct_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clamd_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ct2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gj_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cw_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cg_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cc_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tt_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sg_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1_c2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.t3_c1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tm_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cm_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cn_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gm_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gn_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t2_c2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.xz4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.t4_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cps_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cs_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsc_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t3_c2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.xz5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 453)
        Me.Panel1.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(539, 446)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.cmdNext_0)
        Me.XtraTabPage1.Controls.Add(Me.cmdOutPut_0)
        Me.XtraTabPage1.Controls.Add(Me.cmdCal_0)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage1.Text = "拌合物温度"
        '
        'cmdNext_0
        '
        Me.cmdNext_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_0.Appearance.Options.UseFont = True
        Me.cmdNext_0.Location = New System.Drawing.Point(438, 303)
        Me.cmdNext_0.Name = "cmdNext_0"
        Me.cmdNext_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_0.TabIndex = 176
        Me.cmdNext_0.Text = ">>下一步"
        '
        'cmdOutPut_0
        '
        Me.cmdOutPut_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_0.Appearance.Options.UseFont = True
        Me.cmdOutPut_0.Location = New System.Drawing.Point(438, 264)
        Me.cmdOutPut_0.Name = "cmdOutPut_0"
        Me.cmdOutPut_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_0.TabIndex = 175
        Me.cmdOutPut_0.Text = "输出"
        '
        'cmdCal_0
        '
        Me.cmdCal_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_0.Appearance.Options.UseFont = True
        Me.cmdCal_0.Location = New System.Drawing.Point(438, 225)
        Me.cmdCal_0.Name = "cmdCal_0"
        Me.cmdCal_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_0.TabIndex = 174
        Me.cmdCal_0.Text = "计算"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.xz1)
        Me.GroupControl1.Location = New System.Drawing.Point(7, 217)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(408, 120)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "计算选择"
        '
        'xz1
        '
        Me.xz1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz1.Location = New System.Drawing.Point(2, 21)
        Me.xz1.Name = "xz1"
        Me.xz1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz1.Properties.Appearance.Options.UseFont = True
        Me.xz1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "给出水温和砂温计算砼拌合物温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "给出砂温和拌合物的温度反算水温"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "给出水温和拌合物的温度反算砂温")})
        Me.xz1.Size = New System.Drawing.Size(404, 97)
        Me.xz1.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.t0_c1)
        Me.PanelControl2.Controls.Add(Me.Label13)
        Me.PanelControl2.Controls.Add(Me.ts_c)
        Me.PanelControl2.Controls.Add(Me.Label12)
        Me.PanelControl2.Controls.Add(Me.tw_c)
        Me.PanelControl2.Controls.Add(Me.Label11)
        Me.PanelControl2.Location = New System.Drawing.Point(7, 166)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(521, 45)
        Me.PanelControl2.TabIndex = 1
        '
        't0_c1
        '
        Me.t0_c1.EditValue = My.Resources.Resource1.pkpmcn
        Me.t0_c1.EnterMoveNextControl = True
        Me.t0_c1.Location = New System.Drawing.Point(438, 13)
        Me.t0_c1.Name = "t0_c1"
        Me.t0_c1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t0_c1.Properties.Appearance.Options.UseFont = True
        Me.t0_c1.Properties.Mask.EditMask = "f"
        Me.t0_c1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t0_c1.Size = New System.Drawing.Size(70, 18)
        Me.t0_c1.TabIndex = 183
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(307, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 12)
        Me.Label13.TabIndex = 182
        Me.Label13.Text = "混凝土拌合物温度(℃)"
        '
        'ts_c
        '
        Me.ts_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ts_c.EnterMoveNextControl = True
        Me.ts_c.Location = New System.Drawing.Point(226, 13)
        Me.ts_c.Name = "ts_c"
        Me.ts_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ts_c.Properties.Appearance.Options.UseFont = True
        Me.ts_c.Properties.Mask.EditMask = "f"
        Me.ts_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ts_c.Size = New System.Drawing.Size(70, 18)
        Me.ts_c.TabIndex = 183
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(155, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 182
        Me.Label12.Text = "砂温度(℃)"
        '
        'tw_c
        '
        Me.tw_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tw_c.EnterMoveNextControl = True
        Me.tw_c.Location = New System.Drawing.Point(79, 13)
        Me.tw_c.Name = "tw_c"
        Me.tw_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tw_c.Properties.Appearance.Options.UseFont = True
        Me.tw_c.Properties.Mask.EditMask = "f"
        Me.tw_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tw_c.Size = New System.Drawing.Size(70, 18)
        Me.tw_c.TabIndex = 183
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 182
        Me.Label11.Text = "水温度(℃)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.tMix_c)
        Me.PanelControl1.Controls.Add(Me.pg_c)
        Me.PanelControl1.Controls.Add(Me.ps_c)
        Me.PanelControl1.Controls.Add(Me.tg_c)
        Me.PanelControl1.Controls.Add(Me.tc_c)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.Label8)
        Me.PanelControl1.Controls.Add(Me.Label9)
        Me.PanelControl1.Controls.Add(Me.Label10)
        Me.PanelControl1.Controls.Add(Me.gMix_c)
        Me.PanelControl1.Controls.Add(Me.gg_c)
        Me.PanelControl1.Controls.Add(Me.gs_c)
        Me.PanelControl1.Controls.Add(Me.gc_c)
        Me.PanelControl1.Controls.Add(Me.gw_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(521, 152)
        Me.PanelControl1.TabIndex = 0
        '
        'tMix_c
        '
        Me.tMix_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tMix_c.EnterMoveNextControl = True
        Me.tMix_c.Location = New System.Drawing.Point(408, 121)
        Me.tMix_c.Name = "tMix_c"
        Me.tMix_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tMix_c.Properties.Appearance.Options.UseFont = True
        Me.tMix_c.Properties.Mask.EditMask = "f"
        Me.tMix_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tMix_c.Size = New System.Drawing.Size(100, 18)
        Me.tMix_c.TabIndex = 195
        '
        'pg_c
        '
        Me.pg_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.pg_c.EnterMoveNextControl = True
        Me.pg_c.Location = New System.Drawing.Point(408, 94)
        Me.pg_c.Name = "pg_c"
        Me.pg_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.pg_c.Properties.Appearance.Options.UseFont = True
        Me.pg_c.Properties.Mask.EditMask = "f"
        Me.pg_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.pg_c.Size = New System.Drawing.Size(100, 18)
        Me.pg_c.TabIndex = 194
        '
        'ps_c
        '
        Me.ps_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ps_c.EnterMoveNextControl = True
        Me.ps_c.Location = New System.Drawing.Point(408, 67)
        Me.ps_c.Name = "ps_c"
        Me.ps_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ps_c.Properties.Appearance.Options.UseFont = True
        Me.ps_c.Properties.Mask.EditMask = "f"
        Me.ps_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ps_c.Size = New System.Drawing.Size(100, 18)
        Me.ps_c.TabIndex = 193
        '
        'tg_c
        '
        Me.tg_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tg_c.EnterMoveNextControl = True
        Me.tg_c.Location = New System.Drawing.Point(408, 40)
        Me.tg_c.Name = "tg_c"
        Me.tg_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tg_c.Properties.Appearance.Options.UseFont = True
        Me.tg_c.Properties.Mask.EditMask = "f"
        Me.tg_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tg_c.Size = New System.Drawing.Size(100, 18)
        Me.tg_c.TabIndex = 192
        '
        'tc_c
        '
        Me.tc_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tc_c.EnterMoveNextControl = True
        Me.tc_c.Location = New System.Drawing.Point(408, 13)
        Me.tc_c.Name = "tc_c"
        Me.tc_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tc_c.Properties.Appearance.Options.UseFont = True
        Me.tc_c.Properties.Mask.EditMask = "f"
        Me.tc_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tc_c.Size = New System.Drawing.Size(100, 18)
        Me.tc_c.TabIndex = 191
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(298, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "掺合料温度(℃)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(298, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 189
        Me.Label7.Text = "石含水率(%)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(298, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 12)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "砂含水率(%)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(298, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 187
        Me.Label9.Text = "石的温度(℃)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(298, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 12)
        Me.Label10.TabIndex = 186
        Me.Label10.Text = "水泥温度(℃)"
        '
        'gMix_c
        '
        Me.gMix_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gMix_c.EnterMoveNextControl = True
        Me.gMix_c.Location = New System.Drawing.Point(152, 121)
        Me.gMix_c.Name = "gMix_c"
        Me.gMix_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gMix_c.Properties.Appearance.Options.UseFont = True
        Me.gMix_c.Properties.Mask.EditMask = "f"
        Me.gMix_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gMix_c.Size = New System.Drawing.Size(100, 18)
        Me.gMix_c.TabIndex = 185
        '
        'gg_c
        '
        Me.gg_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gg_c.EnterMoveNextControl = True
        Me.gg_c.Location = New System.Drawing.Point(152, 94)
        Me.gg_c.Name = "gg_c"
        Me.gg_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gg_c.Properties.Appearance.Options.UseFont = True
        Me.gg_c.Properties.Mask.EditMask = "f"
        Me.gg_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gg_c.Size = New System.Drawing.Size(100, 18)
        Me.gg_c.TabIndex = 184
        '
        'gs_c
        '
        Me.gs_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gs_c.EnterMoveNextControl = True
        Me.gs_c.Location = New System.Drawing.Point(152, 67)
        Me.gs_c.Name = "gs_c"
        Me.gs_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gs_c.Properties.Appearance.Options.UseFont = True
        Me.gs_c.Properties.Mask.EditMask = "f"
        Me.gs_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gs_c.Size = New System.Drawing.Size(100, 18)
        Me.gs_c.TabIndex = 183
        '
        'gc_c
        '
        Me.gc_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gc_c.EnterMoveNextControl = True
        Me.gc_c.Location = New System.Drawing.Point(152, 40)
        Me.gc_c.Name = "gc_c"
        Me.gc_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gc_c.Properties.Appearance.Options.UseFont = True
        Me.gc_c.Properties.Mask.EditMask = "f"
        Me.gc_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gc_c.Size = New System.Drawing.Size(100, 18)
        Me.gc_c.TabIndex = 182
        '
        'gw_c
        '
        Me.gw_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gw_c.EnterMoveNextControl = True
        Me.gw_c.Location = New System.Drawing.Point(152, 13)
        Me.gw_c.Name = "gw_c"
        Me.gw_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gw_c.Properties.Appearance.Options.UseFont = True
        Me.gw_c.Properties.Mask.EditMask = "f"
        Me.gw_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gw_c.Size = New System.Drawing.Size(100, 18)
        Me.gw_c.TabIndex = 181
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 12)
        Me.Label5.TabIndex = 180
        Me.Label5.Text = "每立方米掺合料用量(kg)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "每立方米石用量(kg)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 178
        Me.Label3.Text = "每立方米砂用量(kg)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 12)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "每立方米水泥用量(kg)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "每立方米水用量(kg)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.cmdNext_1)
        Me.XtraTabPage2.Controls.Add(Me.cmdOutPut_1)
        Me.XtraTabPage2.Controls.Add(Me.cmdCal_1)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage2.Text = "出机温度"
        '
        'cmdNext_1
        '
        Me.cmdNext_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_1.Appearance.Options.UseFont = True
        Me.cmdNext_1.Location = New System.Drawing.Point(437, 225)
        Me.cmdNext_1.Name = "cmdNext_1"
        Me.cmdNext_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_1.TabIndex = 179
        Me.cmdNext_1.Text = ">>下一步"
        '
        'cmdOutPut_1
        '
        Me.cmdOutPut_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_1.Appearance.Options.UseFont = True
        Me.cmdOutPut_1.Location = New System.Drawing.Point(336, 225)
        Me.cmdOutPut_1.Name = "cmdOutPut_1"
        Me.cmdOutPut_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_1.TabIndex = 178
        Me.cmdOutPut_1.Text = "输出"
        '
        'cmdCal_1
        '
        Me.cmdCal_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_1.Appearance.Options.UseFont = True
        Me.cmdCal_1.Location = New System.Drawing.Point(235, 225)
        Me.cmdCal_1.Name = "cmdCal_1"
        Me.cmdCal_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_1.TabIndex = 177
        Me.cmdCal_1.Text = "计算"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.xz2)
        Me.GroupControl3.Location = New System.Drawing.Point(7, 115)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(521, 96)
        Me.GroupControl3.TabIndex = 4
        Me.GroupControl3.Text = "计算选择"
        '
        'xz2
        '
        Me.xz2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz2.Location = New System.Drawing.Point(2, 21)
        Me.xz2.Name = "xz2"
        Me.xz2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz2.Properties.Appearance.Options.UseFont = True
        Me.xz2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算混凝土出机温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算混凝土拌合物温度")})
        Me.xz2.Size = New System.Drawing.Size(517, 73)
        Me.xz2.TabIndex = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.Label32)
        Me.PanelControl4.Controls.Add(Me.t1_c1)
        Me.PanelControl4.Controls.Add(Me.t0_c2)
        Me.PanelControl4.Controls.Add(Me.Label31)
        Me.PanelControl4.Controls.Add(Me.td_c)
        Me.PanelControl4.Controls.Add(Me.Label30)
        Me.PanelControl4.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(521, 101)
        Me.PanelControl4.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(8, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 12)
        Me.Label32.TabIndex = 201
        Me.Label32.Text = "混凝土出机温度(℃)"
        '
        't1_c1
        '
        Me.t1_c1.EditValue = My.Resources.Resource1.pkpmcn
        Me.t1_c1.EnterMoveNextControl = True
        Me.t1_c1.Location = New System.Drawing.Point(155, 68)
        Me.t1_c1.Name = "t1_c1"
        Me.t1_c1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t1_c1.Properties.Appearance.Options.UseFont = True
        Me.t1_c1.Properties.Mask.EditMask = "f"
        Me.t1_c1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t1_c1.Size = New System.Drawing.Size(100, 18)
        Me.t1_c1.TabIndex = 200
        '
        't0_c2
        '
        Me.t0_c2.EditValue = My.Resources.Resource1.pkpmcn
        Me.t0_c2.EnterMoveNextControl = True
        Me.t0_c2.Location = New System.Drawing.Point(155, 40)
        Me.t0_c2.Name = "t0_c2"
        Me.t0_c2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t0_c2.Properties.Appearance.Options.UseFont = True
        Me.t0_c2.Properties.Mask.EditMask = "f"
        Me.t0_c2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t0_c2.Size = New System.Drawing.Size(100, 18)
        Me.t0_c2.TabIndex = 199
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(8, 43)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(113, 12)
        Me.Label31.TabIndex = 198
        Me.Label31.Text = "拌合物理论温度(℃)"
        '
        'td_c
        '
        Me.td_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.td_c.EnterMoveNextControl = True
        Me.td_c.Location = New System.Drawing.Point(155, 13)
        Me.td_c.Name = "td_c"
        Me.td_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.td_c.Properties.Appearance.Options.UseFont = True
        Me.td_c.Properties.Mask.EditMask = "f"
        Me.td_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.td_c.Size = New System.Drawing.Size(100, 18)
        Me.td_c.TabIndex = 197
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(8, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(113, 12)
        Me.Label30.TabIndex = 196
        Me.Label30.Text = "搅拌机棚内温度(℃)"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.cmdNext_add)
        Me.XtraTabPage3.Controls.Add(Me.cmdOutPut_5)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage3.Controls.Add(Me.cmdCal_5)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl8)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage3.Text = "温度损失系数"
        '
        'cmdNext_add
        '
        Me.cmdNext_add.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_add.Appearance.Options.UseFont = True
        Me.cmdNext_add.Location = New System.Drawing.Point(438, 214)
        Me.cmdNext_add.Name = "cmdNext_add"
        Me.cmdNext_add.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_add.TabIndex = 181
        Me.cmdNext_add.Text = ">>下一步"
        '
        'cmdOutPut_5
        '
        Me.cmdOutPut_5.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_5.Appearance.Options.UseFont = True
        Me.cmdOutPut_5.Location = New System.Drawing.Point(438, 181)
        Me.cmdOutPut_5.Name = "cmdOutPut_5"
        Me.cmdOutPut_5.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_5.TabIndex = 180
        Me.cmdOutPut_5.Text = "输出"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.Label47)
        Me.GroupControl7.Controls.Add(Me.lmdd_c)
        Me.GroupControl7.Controls.Add(Me.v_c)
        Me.GroupControl7.Controls.Add(Me.Label51)
        Me.GroupControl7.Controls.Add(Me.f_c)
        Me.GroupControl7.Controls.Add(Me.Label54)
        Me.GroupControl7.Location = New System.Drawing.Point(7, 14)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(250, 119)
        Me.GroupControl7.TabIndex = 0
        Me.GroupControl7.Text = "运输的混凝土参数"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(8, 91)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 12)
        Me.Label47.TabIndex = 207
        Me.Label47.Text = "混凝土导热系数"
        '
        'lmdd_c
        '
        Me.lmdd_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.lmdd_c.EnterMoveNextControl = True
        Me.lmdd_c.Location = New System.Drawing.Point(137, 88)
        Me.lmdd_c.Name = "lmdd_c"
        Me.lmdd_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lmdd_c.Properties.Appearance.Options.UseFont = True
        Me.lmdd_c.Properties.Mask.EditMask = "f"
        Me.lmdd_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.lmdd_c.Size = New System.Drawing.Size(100, 18)
        Me.lmdd_c.TabIndex = 206
        '
        'v_c
        '
        Me.v_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v_c.EnterMoveNextControl = True
        Me.v_c.Location = New System.Drawing.Point(137, 61)
        Me.v_c.Name = "v_c"
        Me.v_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v_c.Properties.Appearance.Options.UseFont = True
        Me.v_c.Properties.Mask.EditMask = "f"
        Me.v_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v_c.Size = New System.Drawing.Size(100, 18)
        Me.v_c.TabIndex = 205
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(8, 64)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(113, 12)
        Me.Label51.TabIndex = 204
        Me.Label51.Text = "运输混凝土体积(m3)"
        '
        'f_c
        '
        Me.f_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.f_c.EnterMoveNextControl = True
        Me.f_c.Location = New System.Drawing.Point(137, 34)
        Me.f_c.Name = "f_c"
        Me.f_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.f_c.Properties.Appearance.Options.UseFont = True
        Me.f_c.Properties.Mask.EditMask = "f"
        Me.f_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.f_c.Size = New System.Drawing.Size(100, 18)
        Me.f_c.TabIndex = 203
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(8, 37)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 12)
        Me.Label54.TabIndex = 202
        Me.Label54.Text = "散热面面积(m2)"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.Label40)
        Me.GroupControl8.Controls.Add(Me.SpinEdit1)
        Me.GroupControl8.Controls.Add(Me.whc_c)
        Me.GroupControl8.Location = New System.Drawing.Point(263, 14)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(265, 119)
        Me.GroupControl8.TabIndex = 1
        Me.GroupControl8.Text = "围护层参数"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label40.Location = New System.Drawing.Point(123, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 12)
        Me.Label40.TabIndex = 218
        Me.Label40.Text = "表格行数"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(184, 1)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit1.TabIndex = 217
        '
        'whc_c
        '
        Me.whc_c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.whc_c.Location = New System.Drawing.Point(2, 21)
        Me.whc_c.MainView = Me.GridView1
        Me.whc_c.Name = "whc_c"
        Me.whc_c.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.whc_c.Size = New System.Drawing.Size(261, 96)
        Me.whc_c.TabIndex = 11
        Me.whc_c.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView1.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView1.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView1.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView1.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.GridControl = Me.whc_c
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'cmdCal_5
        '
        Me.cmdCal_5.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_5.Appearance.Options.UseFont = True
        Me.cmdCal_5.Location = New System.Drawing.Point(438, 148)
        Me.cmdCal_5.Name = "cmdCal_5"
        Me.cmdCal_5.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_5.TabIndex = 179
        Me.cmdCal_5.Text = "计算"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.alf_c0)
        Me.PanelControl8.Controls.Add(Me.Label62)
        Me.PanelControl8.Controls.Add(Me.k_c)
        Me.PanelControl8.Controls.Add(Me.Label60)
        Me.PanelControl8.Controls.Add(Me.m_c)
        Me.PanelControl8.Controls.Add(Me.Label59)
        Me.PanelControl8.Location = New System.Drawing.Point(7, 139)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(408, 100)
        Me.PanelControl8.TabIndex = 2
        '
        'alf_c0
        '
        Me.alf_c0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.alf_c0.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.alf_c0.ForeColor = System.Drawing.Color.Blue
        Me.alf_c0.Location = New System.Drawing.Point(137, 68)
        Me.alf_c0.Name = "alf_c0"
        Me.alf_c0.Size = New System.Drawing.Size(100, 21)
        Me.alf_c0.TabIndex = 192
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(8, 69)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(77, 12)
        Me.Label62.TabIndex = 191
        Me.Label62.Text = "温度损失系数"
        '
        'k_c
        '
        Me.k_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.k_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.k_c.ForeColor = System.Drawing.Color.Blue
        Me.k_c.Location = New System.Drawing.Point(137, 41)
        Me.k_c.Name = "k_c"
        Me.k_c.Size = New System.Drawing.Size(100, 21)
        Me.k_c.TabIndex = 190
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(8, 42)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(101, 12)
        Me.Label60.TabIndex = 189
        Me.Label60.Text = "围护层总传热系数"
        '
        'm_c
        '
        Me.m_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.m_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.m_c.ForeColor = System.Drawing.Color.Blue
        Me.m_c.Location = New System.Drawing.Point(137, 14)
        Me.m_c.Name = "m_c"
        Me.m_c.Size = New System.Drawing.Size(100, 21)
        Me.m_c.TabIndex = 188
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(8, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(77, 12)
        Me.Label59.TabIndex = 187
        Me.Label59.Text = "结构表面系数"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.option1)
        Me.XtraTabPage4.Controls.Add(Me.cmdNext_2)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Controls.Add(Me.cmdCal_2)
        Me.XtraTabPage4.Controls.Add(Me.cmdOutPut_2)
        Me.XtraTabPage4.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage4.Text = "入模温度"
        '
        'option1
        '
        Me.option1.Location = New System.Drawing.Point(7, 12)
        Me.option1.Name = "option1"
        Me.option1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.option1.Properties.Appearance.Options.UseFont = True
        Me.option1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "温度损失系数由运输工具决定"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "温度损失系数使用计算结果")})
        Me.option1.Size = New System.Drawing.Size(520, 39)
        Me.option1.TabIndex = 180
        '
        'cmdNext_2
        '
        Me.cmdNext_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_2.Appearance.Options.UseFont = True
        Me.cmdNext_2.Location = New System.Drawing.Point(437, 380)
        Me.cmdNext_2.Name = "cmdNext_2"
        Me.cmdNext_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_2.TabIndex = 179
        Me.cmdNext_2.Text = ">>下一步"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.xz3)
        Me.GroupControl2.Location = New System.Drawing.Point(7, 294)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(408, 120)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "计算选择"
        '
        'xz3
        '
        Me.xz3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz3.Location = New System.Drawing.Point(2, 21)
        Me.xz3.Name = "xz3"
        Me.xz3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz3.Properties.Appearance.Options.UseFont = True
        Me.xz3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算混凝土入模温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算混凝土出机温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算温度损失系数")})
        Me.xz3.Size = New System.Drawing.Size(404, 97)
        Me.xz3.TabIndex = 0
        '
        'cmdCal_2
        '
        Me.cmdCal_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_2.Appearance.Options.UseFont = True
        Me.cmdCal_2.Location = New System.Drawing.Point(437, 302)
        Me.cmdCal_2.Name = "cmdCal_2"
        Me.cmdCal_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_2.TabIndex = 177
        Me.cmdCal_2.Text = "计算"
        '
        'cmdOutPut_2
        '
        Me.cmdOutPut_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_2.Appearance.Options.UseFont = True
        Me.cmdOutPut_2.Location = New System.Drawing.Point(437, 341)
        Me.cmdOutPut_2.Name = "cmdOutPut_2"
        Me.cmdOutPut_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_2.TabIndex = 178
        Me.cmdOutPut_2.Text = "输出"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.t2_c1)
        Me.PanelControl3.Controls.Add(Me.Label29)
        Me.PanelControl3.Controls.Add(Me.cdout_c)
        Me.PanelControl3.Controls.Add(Me.Label28)
        Me.PanelControl3.Controls.Add(Me.cdin_c)
        Me.PanelControl3.Controls.Add(Me.Label27)
        Me.PanelControl3.Controls.Add(Me.ct_c)
        Me.PanelControl3.Controls.Add(Me.Label26)
        Me.PanelControl3.Controls.Add(Me.clamd_c)
        Me.PanelControl3.Controls.Add(Me.Label25)
        Me.PanelControl3.Controls.Add(Me.ct2_c)
        Me.PanelControl3.Controls.Add(Me.Label24)
        Me.PanelControl3.Controls.Add(Me.t_c)
        Me.PanelControl3.Controls.Add(Me.Label23)
        Me.PanelControl3.Controls.Add(Me.gj_c)
        Me.PanelControl3.Controls.Add(Me.Label22)
        Me.PanelControl3.Controls.Add(Me.cw_c)
        Me.PanelControl3.Controls.Add(Me.cg_c)
        Me.PanelControl3.Controls.Add(Me.cc_c)
        Me.PanelControl3.Controls.Add(Me.n_c)
        Me.PanelControl3.Controls.Add(Me.tt_c)
        Me.PanelControl3.Controls.Add(Me.sg_c)
        Me.PanelControl3.Controls.Add(Me.Label21)
        Me.PanelControl3.Controls.Add(Me.Label20)
        Me.PanelControl3.Controls.Add(Me.Label19)
        Me.PanelControl3.Controls.Add(Me.Label18)
        Me.PanelControl3.Controls.Add(Me.Label17)
        Me.PanelControl3.Controls.Add(Me.Label16)
        Me.PanelControl3.Controls.Add(Me.Label15)
        Me.PanelControl3.Controls.Add(Me.alf_c)
        Me.PanelControl3.Controls.Add(Me.t1_c2)
        Me.PanelControl3.Controls.Add(Me.Label14)
        Me.PanelControl3.Location = New System.Drawing.Point(7, 57)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(520, 233)
        Me.PanelControl3.TabIndex = 0
        '
        't2_c1
        '
        Me.t2_c1.EditValue = My.Resources.Resource1.pkpmcn
        Me.t2_c1.EnterMoveNextControl = True
        Me.t2_c1.Location = New System.Drawing.Point(407, 202)
        Me.t2_c1.Name = "t2_c1"
        Me.t2_c1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t2_c1.Properties.Appearance.Options.UseFont = True
        Me.t2_c1.Properties.Mask.EditMask = "f"
        Me.t2_c1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t2_c1.Size = New System.Drawing.Size(100, 18)
        Me.t2_c1.TabIndex = 215
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(265, 205)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(113, 12)
        Me.Label29.TabIndex = 214
        Me.Label29.Text = "混凝土入模温度(℃)"
        '
        'cdout_c
        '
        Me.cdout_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cdout_c.EnterMoveNextControl = True
        Me.cdout_c.Location = New System.Drawing.Point(407, 175)
        Me.cdout_c.Name = "cdout_c"
        Me.cdout_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cdout_c.Properties.Appearance.Options.UseFont = True
        Me.cdout_c.Properties.Mask.EditMask = "f"
        Me.cdout_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cdout_c.Size = New System.Drawing.Size(100, 18)
        Me.cdout_c.TabIndex = 213
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(265, 178)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(131, 12)
        Me.Label28.TabIndex = 212
        Me.Label28.Text = "混凝土泵管外围直径(m)"
        '
        'cdin_c
        '
        Me.cdin_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cdin_c.EnterMoveNextControl = True
        Me.cdin_c.Location = New System.Drawing.Point(407, 148)
        Me.cdin_c.Name = "cdin_c"
        Me.cdin_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cdin_c.Properties.Appearance.Options.UseFont = True
        Me.cdin_c.Properties.Mask.EditMask = "f"
        Me.cdin_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cdin_c.Size = New System.Drawing.Size(100, 18)
        Me.cdin_c.TabIndex = 211
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(265, 151)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(107, 12)
        Me.Label27.TabIndex = 210
        Me.Label27.Text = "混凝土泵管内径(m)"
        '
        'ct_c
        '
        Me.ct_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ct_c.EnterMoveNextControl = True
        Me.ct_c.Location = New System.Drawing.Point(407, 121)
        Me.ct_c.Name = "ct_c"
        Me.ct_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ct_c.Properties.Appearance.Options.UseFont = True
        Me.ct_c.Properties.Mask.EditMask = "f"
        Me.ct_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ct_c.Size = New System.Drawing.Size(100, 18)
        Me.ct_c.TabIndex = 209
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(265, 124)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 12)
        Me.Label26.TabIndex = 208
        Me.Label26.Text = "管外保温层厚度(m)"
        '
        'clamd_c
        '
        Me.clamd_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.clamd_c.EnterMoveNextControl = True
        Me.clamd_c.Location = New System.Drawing.Point(407, 94)
        Me.clamd_c.Name = "clamd_c"
        Me.clamd_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.clamd_c.Properties.Appearance.Options.UseFont = True
        Me.clamd_c.Properties.Mask.EditMask = "f"
        Me.clamd_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.clamd_c.Size = New System.Drawing.Size(100, 18)
        Me.clamd_c.TabIndex = 207
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(265, 97)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 12)
        Me.Label25.TabIndex = 206
        Me.Label25.Text = "管外保温材料导热系数"
        '
        'ct2_c
        '
        Me.ct2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ct2_c.EnterMoveNextControl = True
        Me.ct2_c.Location = New System.Drawing.Point(407, 67)
        Me.ct2_c.Name = "ct2_c"
        Me.ct2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ct2_c.Properties.Appearance.Options.UseFont = True
        Me.ct2_c.Properties.Mask.EditMask = "f"
        Me.ct2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ct2_c.Size = New System.Drawing.Size(100, 18)
        Me.ct2_c.TabIndex = 205
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(265, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(131, 12)
        Me.Label24.TabIndex = 204
        Me.Label24.Text = "混凝土泵管输送时间(h)"
        '
        't_c
        '
        Me.t_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t_c.EnterMoveNextControl = True
        Me.t_c.Location = New System.Drawing.Point(407, 40)
        Me.t_c.Name = "t_c"
        Me.t_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t_c.Properties.Appearance.Options.UseFont = True
        Me.t_c.Properties.Mask.EditMask = "f"
        Me.t_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t_c.Size = New System.Drawing.Size(100, 18)
        Me.t_c.TabIndex = 203
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(265, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 12)
        Me.Label23.TabIndex = 202
        Me.Label23.Text = "混凝土运输时间(h)"
        '
        'gj_c
        '
        Me.gj_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gj_c.Location = New System.Drawing.Point(407, 13)
        Me.gj_c.Name = "gj_c"
        Me.gj_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gj_c.Properties.Appearance.Options.UseFont = True
        Me.gj_c.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.gj_c.Properties.Items.AddRange(New Object() {"混凝土搅拌车", "开敞式大型车", "开敞式小型车", "封闭式自卸车", "手推车或吊斗"})
        Me.gj_c.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.gj_c.Size = New System.Drawing.Size(100, 18)
        Me.gj_c.TabIndex = 201
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(265, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 12)
        Me.Label22.TabIndex = 200
        Me.Label22.Text = "混凝土运输工具"
        '
        'cw_c
        '
        Me.cw_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cw_c.EnterMoveNextControl = True
        Me.cw_c.Location = New System.Drawing.Point(150, 202)
        Me.cw_c.Name = "cw_c"
        Me.cw_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cw_c.Properties.Appearance.Options.UseFont = True
        Me.cw_c.Properties.Mask.EditMask = "f"
        Me.cw_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cw_c.Size = New System.Drawing.Size(100, 18)
        Me.cw_c.TabIndex = 199
        '
        'cg_c
        '
        Me.cg_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cg_c.EnterMoveNextControl = True
        Me.cg_c.Location = New System.Drawing.Point(150, 175)
        Me.cg_c.Name = "cg_c"
        Me.cg_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cg_c.Properties.Appearance.Options.UseFont = True
        Me.cg_c.Properties.Mask.EditMask = "f"
        Me.cg_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cg_c.Size = New System.Drawing.Size(100, 18)
        Me.cg_c.TabIndex = 198
        '
        'cc_c
        '
        Me.cc_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cc_c.EnterMoveNextControl = True
        Me.cc_c.Location = New System.Drawing.Point(150, 148)
        Me.cc_c.Name = "cc_c"
        Me.cc_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cc_c.Properties.Appearance.Options.UseFont = True
        Me.cc_c.Properties.Mask.EditMask = "f"
        Me.cc_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cc_c.Size = New System.Drawing.Size(100, 18)
        Me.cc_c.TabIndex = 197
        '
        'n_c
        '
        Me.n_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.n_c.EnterMoveNextControl = True
        Me.n_c.Location = New System.Drawing.Point(150, 121)
        Me.n_c.Name = "n_c"
        Me.n_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.n_c.Properties.Appearance.Options.UseFont = True
        Me.n_c.Properties.Mask.EditMask = "f"
        Me.n_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.n_c.Size = New System.Drawing.Size(100, 18)
        Me.n_c.TabIndex = 196
        '
        'tt_c
        '
        Me.tt_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tt_c.EnterMoveNextControl = True
        Me.tt_c.Location = New System.Drawing.Point(150, 94)
        Me.tt_c.Name = "tt_c"
        Me.tt_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tt_c.Properties.Appearance.Options.UseFont = True
        Me.tt_c.Properties.Mask.EditMask = "f"
        Me.tt_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tt_c.Size = New System.Drawing.Size(100, 18)
        Me.tt_c.TabIndex = 195
        '
        'sg_c
        '
        Me.sg_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.sg_c.Location = New System.Drawing.Point(150, 67)
        Me.sg_c.Name = "sg_c"
        Me.sg_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.sg_c.Properties.Appearance.Options.UseFont = True
        Me.sg_c.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sg_c.Properties.Items.AddRange(New Object() {"现场拌制运输", "现场拌制泵送", "商品混凝土泵送"})
        Me.sg_c.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sg_c.Size = New System.Drawing.Size(100, 18)
        Me.sg_c.TabIndex = 194
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(8, 205)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 193
        Me.Label21.Text = "透风系数"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(8, 178)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(131, 12)
        Me.Label20.TabIndex = 192
        Me.Label20.Text = "混凝土质量密度(kg/m3)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(8, 151)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(143, 12)
        Me.Label19.TabIndex = 191
        Me.Label19.Text = "混凝土比热容(kJ/(kg.K))"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(8, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 12)
        Me.Label18.TabIndex = 190
        Me.Label18.Text = "混凝土倒运次数"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 12)
        Me.Label17.TabIndex = 189
        Me.Label17.Text = "室外大气温度(℃)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 12)
        Me.Label16.TabIndex = 188
        Me.Label16.Text = "混凝土施工方式"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 12)
        Me.Label15.TabIndex = 187
        Me.Label15.Text = "混凝土出机温度(℃)"
        '
        'alf_c
        '
        Me.alf_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.alf_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.alf_c.ForeColor = System.Drawing.Color.Blue
        Me.alf_c.Location = New System.Drawing.Point(150, 12)
        Me.alf_c.Name = "alf_c"
        Me.alf_c.Size = New System.Drawing.Size(100, 21)
        Me.alf_c.TabIndex = 186
        '
        't1_c2
        '
        Me.t1_c2.EditValue = My.Resources.Resource1.pkpmcn
        Me.t1_c2.EnterMoveNextControl = True
        Me.t1_c2.Location = New System.Drawing.Point(150, 40)
        Me.t1_c2.Name = "t1_c2"
        Me.t1_c2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t1_c2.Properties.Appearance.Options.UseFont = True
        Me.t1_c2.Properties.Mask.EditMask = "f"
        Me.t1_c2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t1_c2.Size = New System.Drawing.Size(100, 18)
        Me.t1_c2.TabIndex = 185
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 184
        Me.Label14.Text = "温度损失系数"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.cmdNext_3)
        Me.XtraTabPage5.Controls.Add(Me.PanelControl5)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage5.Controls.Add(Me.cmdOutPut_3)
        Me.XtraTabPage5.Controls.Add(Me.cmdCal_3)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage5.Text = "吸热后温度"
        '
        'cmdNext_3
        '
        Me.cmdNext_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdNext_3.Appearance.Options.UseFont = True
        Me.cmdNext_3.Location = New System.Drawing.Point(432, 255)
        Me.cmdNext_3.Name = "cmdNext_3"
        Me.cmdNext_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdNext_3.TabIndex = 182
        Me.cmdNext_3.Text = ">>下一步"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.Label39)
        Me.PanelControl5.Controls.Add(Me.t3_c1)
        Me.PanelControl5.Controls.Add(Me.Label38)
        Me.PanelControl5.Controls.Add(Me.tm_c)
        Me.PanelControl5.Controls.Add(Me.Label37)
        Me.PanelControl5.Controls.Add(Me.cm_c)
        Me.PanelControl5.Controls.Add(Me.Label36)
        Me.PanelControl5.Controls.Add(Me.cn_c)
        Me.PanelControl5.Controls.Add(Me.Label35)
        Me.PanelControl5.Controls.Add(Me.gm_c)
        Me.PanelControl5.Controls.Add(Me.Label34)
        Me.PanelControl5.Controls.Add(Me.gn_c)
        Me.PanelControl5.Controls.Add(Me.t2_c2)
        Me.PanelControl5.Controls.Add(Me.Label33)
        Me.PanelControl5.Location = New System.Drawing.Point(3, 12)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(521, 127)
        Me.PanelControl5.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(266, 97)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(89, 12)
        Me.Label39.TabIndex = 213
        Me.Label39.Text = "吸热后温度(℃)"
        '
        't3_c1
        '
        Me.t3_c1.EditValue = My.Resources.Resource1.pkpmcn
        Me.t3_c1.EnterMoveNextControl = True
        Me.t3_c1.Location = New System.Drawing.Point(406, 94)
        Me.t3_c1.Name = "t3_c1"
        Me.t3_c1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t3_c1.Properties.Appearance.Options.UseFont = True
        Me.t3_c1.Properties.Mask.EditMask = "f"
        Me.t3_c1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t3_c1.Size = New System.Drawing.Size(100, 18)
        Me.t3_c1.TabIndex = 212
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(266, 70)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 12)
        Me.Label38.TabIndex = 211
        Me.Label38.Text = "模板温度(℃)"
        '
        'tm_c
        '
        Me.tm_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tm_c.EnterMoveNextControl = True
        Me.tm_c.Location = New System.Drawing.Point(406, 67)
        Me.tm_c.Name = "tm_c"
        Me.tm_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tm_c.Properties.Appearance.Options.UseFont = True
        Me.tm_c.Properties.Mask.EditMask = "f"
        Me.tm_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tm_c.Size = New System.Drawing.Size(100, 18)
        Me.tm_c.TabIndex = 210
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(266, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(107, 12)
        Me.Label37.TabIndex = 209
        Me.Label37.Text = "模板比热(kJ/kg.K)"
        '
        'cm_c
        '
        Me.cm_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cm_c.EnterMoveNextControl = True
        Me.cm_c.Location = New System.Drawing.Point(406, 40)
        Me.cm_c.Name = "cm_c"
        Me.cm_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cm_c.Properties.Appearance.Options.UseFont = True
        Me.cm_c.Properties.Mask.EditMask = "f"
        Me.cm_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cm_c.Size = New System.Drawing.Size(100, 18)
        Me.cm_c.TabIndex = 208
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(266, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 12)
        Me.Label36.TabIndex = 207
        Me.Label36.Text = "混凝土比热(kJ/kg.K)"
        '
        'cn_c
        '
        Me.cn_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cn_c.EnterMoveNextControl = True
        Me.cn_c.Location = New System.Drawing.Point(406, 13)
        Me.cn_c.Name = "cn_c"
        Me.cn_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cn_c.Properties.Appearance.Options.UseFont = True
        Me.cn_c.Properties.Mask.EditMask = "f"
        Me.cn_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cn_c.Size = New System.Drawing.Size(100, 18)
        Me.cn_c.TabIndex = 206
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(8, 70)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 12)
        Me.Label35.TabIndex = 205
        Me.Label35.Text = "模板钢筋总重量(kg)"
        '
        'gm_c
        '
        Me.gm_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gm_c.EnterMoveNextControl = True
        Me.gm_c.Location = New System.Drawing.Point(137, 67)
        Me.gm_c.Name = "gm_c"
        Me.gm_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gm_c.Properties.Appearance.Options.UseFont = True
        Me.gm_c.Properties.Mask.EditMask = "f"
        Me.gm_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gm_c.Size = New System.Drawing.Size(100, 18)
        Me.gm_c.TabIndex = 204
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(8, 43)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 12)
        Me.Label34.TabIndex = 203
        Me.Label34.Text = "混凝土用量(kg/m3)"
        '
        'gn_c
        '
        Me.gn_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gn_c.EnterMoveNextControl = True
        Me.gn_c.Location = New System.Drawing.Point(137, 40)
        Me.gn_c.Name = "gn_c"
        Me.gn_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gn_c.Properties.Appearance.Options.UseFont = True
        Me.gn_c.Properties.Mask.EditMask = "f"
        Me.gn_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gn_c.Size = New System.Drawing.Size(100, 18)
        Me.gn_c.TabIndex = 202
        '
        't2_c2
        '
        Me.t2_c2.EditValue = My.Resources.Resource1.pkpmcn
        Me.t2_c2.EnterMoveNextControl = True
        Me.t2_c2.Location = New System.Drawing.Point(137, 13)
        Me.t2_c2.Name = "t2_c2"
        Me.t2_c2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t2_c2.Properties.Appearance.Options.UseFont = True
        Me.t2_c2.Properties.Mask.EditMask = "f"
        Me.t2_c2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t2_c2.Size = New System.Drawing.Size(100, 18)
        Me.t2_c2.TabIndex = 201
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(8, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(113, 12)
        Me.Label33.TabIndex = 200
        Me.Label33.Text = "混凝土入模温度(℃)"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.xz4)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 145)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(521, 96)
        Me.GroupControl4.TabIndex = 5
        Me.GroupControl4.Text = "计算选择"
        '
        'xz4
        '
        Me.xz4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz4.Location = New System.Drawing.Point(2, 21)
        Me.xz4.Name = "xz4"
        Me.xz4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz4.Properties.Appearance.Options.UseFont = True
        Me.xz4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算混凝土入模被模板吸热后温度"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算混凝土入模温度")})
        Me.xz4.Size = New System.Drawing.Size(517, 73)
        Me.xz4.TabIndex = 0
        '
        'cmdOutPut_3
        '
        Me.cmdOutPut_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_3.Appearance.Options.UseFont = True
        Me.cmdOutPut_3.Location = New System.Drawing.Point(331, 255)
        Me.cmdOutPut_3.Name = "cmdOutPut_3"
        Me.cmdOutPut_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_3.TabIndex = 181
        Me.cmdOutPut_3.Text = "输出"
        '
        'cmdCal_3
        '
        Me.cmdCal_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_3.Appearance.Options.UseFont = True
        Me.cmdCal_3.Location = New System.Drawing.Point(230, 255)
        Me.cmdCal_3.Name = "cmdCal_3"
        Me.cmdCal_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_3.TabIndex = 180
        Me.cmdCal_3.Text = "计算"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.cmdOutPut_4)
        Me.XtraTabPage6.Controls.Add(Me.PanelControl7)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage6.Controls.Add(Me.cmdCal_4)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(533, 417)
        Me.XtraTabPage6.Text = "砼养护初温"
        '
        'cmdOutPut_4
        '
        Me.cmdOutPut_4.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_4.Appearance.Options.UseFont = True
        Me.cmdOutPut_4.Location = New System.Drawing.Point(436, 236)
        Me.cmdOutPut_4.Name = "cmdOutPut_4"
        Me.cmdOutPut_4.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_4.TabIndex = 186
        Me.cmdOutPut_4.Text = "输出"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.Label48)
        Me.PanelControl7.Controls.Add(Me.t4_c)
        Me.PanelControl7.Controls.Add(Me.Label49)
        Me.PanelControl7.Controls.Add(Me.cps_c)
        Me.PanelControl7.Controls.Add(Me.Label50)
        Me.PanelControl7.Controls.Add(Me.cs_c)
        Me.PanelControl7.Controls.Add(Me.Label52)
        Me.PanelControl7.Controls.Add(Me.tsc_c)
        Me.PanelControl7.Controls.Add(Me.t3_c2)
        Me.PanelControl7.Controls.Add(Me.Label53)
        Me.PanelControl7.Location = New System.Drawing.Point(7, 20)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(521, 100)
        Me.PanelControl7.TabIndex = 183
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(255, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, 12)
        Me.Label48.TabIndex = 211
        Me.Label48.Text = "混凝土养护初温(℃)"
        '
        't4_c
        '
        Me.t4_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t4_c.EnterMoveNextControl = True
        Me.t4_c.Location = New System.Drawing.Point(406, 67)
        Me.t4_c.Name = "t4_c"
        Me.t4_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t4_c.Properties.Appearance.Options.UseFont = True
        Me.t4_c.Properties.Mask.EditMask = "f"
        Me.t4_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t4_c.Size = New System.Drawing.Size(100, 18)
        Me.t4_c.TabIndex = 210
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(255, 43)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(143, 12)
        Me.Label49.TabIndex = 209
        Me.Label49.Text = "保温材料热容量(kJ/m3.K)"
        '
        'cps_c
        '
        Me.cps_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cps_c.EnterMoveNextControl = True
        Me.cps_c.Location = New System.Drawing.Point(406, 40)
        Me.cps_c.Name = "cps_c"
        Me.cps_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cps_c.Properties.Appearance.Options.UseFont = True
        Me.cps_c.Properties.Mask.EditMask = "f"
        Me.cps_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cps_c.Size = New System.Drawing.Size(100, 18)
        Me.cps_c.TabIndex = 208
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(255, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(131, 12)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "混凝土热容量(kJ/m3.K)"
        '
        'cs_c
        '
        Me.cs_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.cs_c.EnterMoveNextControl = True
        Me.cs_c.Location = New System.Drawing.Point(406, 13)
        Me.cs_c.Name = "cs_c"
        Me.cs_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cs_c.Properties.Appearance.Options.UseFont = True
        Me.cs_c.Properties.Mask.EditMask = "f"
        Me.cs_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.cs_c.Size = New System.Drawing.Size(100, 18)
        Me.cs_c.TabIndex = 206
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(8, 43)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(101, 12)
        Me.Label52.TabIndex = 203
        Me.Label52.Text = "室外平均温度(℃)"
        '
        'tsc_c
        '
        Me.tsc_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tsc_c.EnterMoveNextControl = True
        Me.tsc_c.Location = New System.Drawing.Point(137, 40)
        Me.tsc_c.Name = "tsc_c"
        Me.tsc_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tsc_c.Properties.Appearance.Options.UseFont = True
        Me.tsc_c.Properties.Mask.EditMask = "f"
        Me.tsc_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tsc_c.Size = New System.Drawing.Size(100, 18)
        Me.tsc_c.TabIndex = 202
        '
        't3_c2
        '
        Me.t3_c2.EditValue = My.Resources.Resource1.pkpmcn
        Me.t3_c2.EnterMoveNextControl = True
        Me.t3_c2.Location = New System.Drawing.Point(137, 13)
        Me.t3_c2.Name = "t3_c2"
        Me.t3_c2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t3_c2.Properties.Appearance.Options.UseFont = True
        Me.t3_c2.Properties.Mask.EditMask = "f"
        Me.t3_c2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t3_c2.Size = New System.Drawing.Size(100, 18)
        Me.t3_c2.TabIndex = 201
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(8, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(125, 12)
        Me.Label53.TabIndex = 200
        Me.Label53.Text = "吸热后混凝土温度(℃)"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.xz5)
        Me.GroupControl6.Location = New System.Drawing.Point(7, 126)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(521, 96)
        Me.GroupControl6.TabIndex = 184
        Me.GroupControl6.Text = "计算选择"
        '
        'xz5
        '
        Me.xz5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xz5.Location = New System.Drawing.Point(2, 21)
        Me.xz5.Name = "xz5"
        Me.xz5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xz5.Properties.Appearance.Options.UseFont = True
        Me.xz5.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "计算混凝土养护初温"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "反算混凝土入模被钢材吸热后温度")})
        Me.xz5.Size = New System.Drawing.Size(517, 73)
        Me.xz5.TabIndex = 0
        '
        'cmdCal_4
        '
        Me.cmdCal_4.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_4.Appearance.Options.UseFont = True
        Me.cmdCal_4.Location = New System.Drawing.Point(335, 236)
        Me.cmdCal_4.Name = "cmdCal_4"
        Me.cmdCal_4.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_4.TabIndex = 185
        Me.cmdCal_4.Text = "计算"
        '
        'frmDJSG_CSWD
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 453)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_CSWD"
        Me.Text = "计算混凝土养护时的初温"
        Me.Panel1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.xz1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.t0_c1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tw_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tMix_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pg_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ps_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tg_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tc_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gMix_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gg_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gs_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gw_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.xz2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.t1_c1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0_c2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.td_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.lmdd_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.whc_c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.option1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.xz3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.t2_c1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cdout_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cdin_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ct_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clamd_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ct2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gj_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cw_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cg_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cc_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tt_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sg_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1_c2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.t3_c1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tm_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cm_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cn_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gm_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gn_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t2_c2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.xz4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.t4_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cps_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cs_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsc_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t3_c2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.xz5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
