<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_DRQF
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.q1_c = New System.Windows.Forms.Label
        Me.cmdOutPut_2 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_0 = New DevExpress.XtraEditors.SimpleButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.tw_c = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.t_c = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.xf_c = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.s_c = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.alf_c = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.lmd_c = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.f1_c = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdOutPut_0 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_1 = New DevExpress.XtraEditors.SimpleButton
        Me.qh_c = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.q2_c = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.r_c = New DevExpress.XtraEditors.TextEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.f2_c = New DevExpress.XtraEditors.TextEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdOutPut_1 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_2 = New DevExpress.XtraEditors.SimpleButton
        Me.p_c = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.qs_c = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.z_c = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.t0_c = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.v_c = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.gm_c = New DevExpress.XtraEditors.TextEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.c_c = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdOutPut_3 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal_3 = New DevExpress.XtraEditors.SimpleButton
        Me.num_c = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.Label18 = New System.Windows.Forms.Label
        Me.name_c = New DevExpress.XtraEditors.TextEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Pe_c = New DevExpress.XtraEditors.TextEdit
        Me.yita_c = New DevExpress.XtraEditors.TextEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tw_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xf_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.alf_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lmd_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.z_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gm_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.name_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pe_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.yita_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(517, 282)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(415, 239)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 179
        Me.cmdExit.Text = "退出"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(514, 222)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.q1_c)
        Me.XtraTabPage1.Controls.Add(Me.cmdOutPut_2)
        Me.XtraTabPage1.Controls.Add(Me.cmdCal_0)
        Me.XtraTabPage1.Controls.Add(Me.Label14)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(508, 193)
        Me.XtraTabPage1.Text = "基层面传热"
        '
        'q1_c
        '
        Me.q1_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q1_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q1_c.ForeColor = System.Drawing.Color.Blue
        Me.q1_c.Location = New System.Drawing.Point(136, 154)
        Me.q1_c.Name = "q1_c"
        Me.q1_c.Size = New System.Drawing.Size(155, 21)
        Me.q1_c.TabIndex = 190
        '
        'cmdOutPut_2
        '
        Me.cmdOutPut_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_2.Appearance.Options.UseFont = True
        Me.cmdOutPut_2.Location = New System.Drawing.Point(411, 152)
        Me.cmdOutPut_2.Name = "cmdOutPut_2"
        Me.cmdOutPut_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_2.TabIndex = 178
        Me.cmdOutPut_2.Text = "输出"
        '
        'cmdCal_0
        '
        Me.cmdCal_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_0.Appearance.Options.UseFont = True
        Me.cmdCal_0.Location = New System.Drawing.Point(313, 152)
        Me.cmdCal_0.Name = "cmdCal_0"
        Me.cmdCal_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_0.TabIndex = 177
        Me.cmdCal_0.Text = "计算"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(15, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 12)
        Me.Label14.TabIndex = 189
        Me.Label14.Text = "基层面传热量(kJ/h)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.tw_c)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.t_c)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.xf_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.s_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.alf_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.lmd_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.f1_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(494, 127)
        Me.PanelControl1.TabIndex = 0
        '
        'tw_c
        '
        Me.tw_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tw_c.EnterMoveNextControl = True
        Me.tw_c.Location = New System.Drawing.Point(381, 94)
        Me.tw_c.Name = "tw_c"
        Me.tw_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tw_c.Properties.Appearance.Options.UseFont = True
        Me.tw_c.Properties.Mask.EditMask = "f"
        Me.tw_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tw_c.Size = New System.Drawing.Size(100, 18)
        Me.tw_c.TabIndex = 195
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(253, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "室外气温(℃)"
        '
        't_c
        '
        Me.t_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t_c.EnterMoveNextControl = True
        Me.t_c.Location = New System.Drawing.Point(381, 67)
        Me.t_c.Name = "t_c"
        Me.t_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t_c.Properties.Appearance.Options.UseFont = True
        Me.t_c.Properties.Mask.EditMask = "f"
        Me.t_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t_c.Size = New System.Drawing.Size(100, 18)
        Me.t_c.TabIndex = 193
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(253, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 192
        Me.Label6.Text = "养护平均温度(℃)"
        '
        'xf_c
        '
        Me.xf_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.xf_c.EnterMoveNextControl = True
        Me.xf_c.Location = New System.Drawing.Point(381, 40)
        Me.xf_c.Name = "xf_c"
        Me.xf_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.xf_c.Properties.Appearance.Options.UseFont = True
        Me.xf_c.Properties.Mask.EditMask = "f"
        Me.xf_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.xf_c.Size = New System.Drawing.Size(100, 18)
        Me.xf_c.TabIndex = 191
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(253, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 12)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "混凝土断面面积(m2)"
        '
        's_c
        '
        Me.s_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.s_c.EnterMoveNextControl = True
        Me.s_c.Location = New System.Drawing.Point(129, 94)
        Me.s_c.Name = "s_c"
        Me.s_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_c.Properties.Appearance.Options.UseFont = True
        Me.s_c.Properties.Mask.EditMask = "f"
        Me.s_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.s_c.Size = New System.Drawing.Size(100, 18)
        Me.s_c.TabIndex = 189
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 12)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "混凝土断面周长(m)"
        '
        'alf_c
        '
        Me.alf_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.alf_c.EnterMoveNextControl = True
        Me.alf_c.Location = New System.Drawing.Point(129, 67)
        Me.alf_c.Name = "alf_c"
        Me.alf_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.alf_c.Properties.Appearance.Options.UseFont = True
        Me.alf_c.Properties.Mask.EditMask = "f"
        Me.alf_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.alf_c.Size = New System.Drawing.Size(100, 18)
        Me.alf_c.TabIndex = 187
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "表面散热系数"
        '
        'lmd_c
        '
        Me.lmd_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.lmd_c.EnterMoveNextControl = True
        Me.lmd_c.Location = New System.Drawing.Point(129, 40)
        Me.lmd_c.Name = "lmd_c"
        Me.lmd_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lmd_c.Properties.Appearance.Options.UseFont = True
        Me.lmd_c.Properties.Mask.EditMask = "f"
        Me.lmd_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.lmd_c.Size = New System.Drawing.Size(100, 18)
        Me.lmd_c.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "材料导热系数"
        '
        'f1_c
        '
        Me.f1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.f1_c.EnterMoveNextControl = True
        Me.f1_c.Location = New System.Drawing.Point(129, 13)
        Me.f1_c.Name = "f1_c"
        Me.f1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.f1_c.Properties.Appearance.Options.UseFont = True
        Me.f1_c.Properties.Mask.EditMask = "f"
        Me.f1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.f1_c.Size = New System.Drawing.Size(100, 18)
        Me.f1_c.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "基层接触面积(m2)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.cmdOutPut_0)
        Me.XtraTabPage2.Controls.Add(Me.cmdCal_1)
        Me.XtraTabPage2.Controls.Add(Me.qh_c)
        Me.XtraTabPage2.Controls.Add(Me.Label13)
        Me.XtraTabPage2.Controls.Add(Me.q2_c)
        Me.XtraTabPage2.Controls.Add(Me.Label11)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(508, 193)
        Me.XtraTabPage2.Text = "模板传热"
        '
        'cmdOutPut_0
        '
        Me.cmdOutPut_0.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_0.Appearance.Options.UseFont = True
        Me.cmdOutPut_0.Location = New System.Drawing.Point(411, 143)
        Me.cmdOutPut_0.Name = "cmdOutPut_0"
        Me.cmdOutPut_0.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_0.TabIndex = 196
        Me.cmdOutPut_0.Text = "输出"
        '
        'cmdCal_1
        '
        Me.cmdCal_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_1.Appearance.Options.UseFont = True
        Me.cmdCal_1.Location = New System.Drawing.Point(411, 105)
        Me.cmdCal_1.Name = "cmdCal_1"
        Me.cmdCal_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_1.TabIndex = 195
        Me.cmdCal_1.Text = "计算"
        '
        'qh_c
        '
        Me.qh_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.qh_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.qh_c.ForeColor = System.Drawing.Color.Blue
        Me.qh_c.Location = New System.Drawing.Point(165, 147)
        Me.qh_c.Name = "qh_c"
        Me.qh_c.Size = New System.Drawing.Size(155, 21)
        Me.qh_c.TabIndex = 194
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(19, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 12)
        Me.Label13.TabIndex = 193
        Me.Label13.Text = "恒温阶段消耗热量(kJ/h)"
        '
        'q2_c
        '
        Me.q2_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q2_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q2_c.ForeColor = System.Drawing.Color.Blue
        Me.q2_c.Location = New System.Drawing.Point(165, 107)
        Me.q2_c.Name = "q2_c"
        Me.q2_c.Size = New System.Drawing.Size(155, 21)
        Me.q2_c.TabIndex = 192
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(19, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 12)
        Me.Label11.TabIndex = 191
        Me.Label11.Text = "模板传热量(kJ/h)"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.r_c)
        Me.PanelControl2.Controls.Add(Me.Label8)
        Me.PanelControl2.Controls.Add(Me.f2_c)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(494, 74)
        Me.PanelControl2.TabIndex = 0
        '
        'r_c
        '
        Me.r_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.r_c.EnterMoveNextControl = True
        Me.r_c.Location = New System.Drawing.Point(146, 39)
        Me.r_c.Name = "r_c"
        Me.r_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.r_c.Properties.Appearance.Options.UseFont = True
        Me.r_c.Properties.Mask.EditMask = "f"
        Me.r_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.r_c.Size = New System.Drawing.Size(100, 18)
        Me.r_c.TabIndex = 189
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 12)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "模板总热阻(m2.K/W)"
        '
        'f2_c
        '
        Me.f2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.f2_c.EnterMoveNextControl = True
        Me.f2_c.Location = New System.Drawing.Point(146, 12)
        Me.f2_c.Name = "f2_c"
        Me.f2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.f2_c.Properties.Appearance.Options.UseFont = True
        Me.f2_c.Properties.Mask.EditMask = "f"
        Me.f2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.f2_c.Size = New System.Drawing.Size(100, 18)
        Me.f2_c.TabIndex = 187
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 186
        Me.Label9.Text = "模板面积(m2)"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.cmdOutPut_1)
        Me.XtraTabPage3.Controls.Add(Me.cmdCal_2)
        Me.XtraTabPage3.Controls.Add(Me.p_c)
        Me.XtraTabPage3.Controls.Add(Me.Label19)
        Me.XtraTabPage3.Controls.Add(Me.qs_c)
        Me.XtraTabPage3.Controls.Add(Me.Label21)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(508, 193)
        Me.XtraTabPage3.Text = "升温消耗热量"
        '
        'cmdOutPut_1
        '
        Me.cmdOutPut_1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_1.Appearance.Options.UseFont = True
        Me.cmdOutPut_1.Location = New System.Drawing.Point(411, 157)
        Me.cmdOutPut_1.Name = "cmdOutPut_1"
        Me.cmdOutPut_1.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_1.TabIndex = 200
        Me.cmdOutPut_1.Text = "输出"
        '
        'cmdCal_2
        '
        Me.cmdCal_2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_2.Appearance.Options.UseFont = True
        Me.cmdCal_2.Location = New System.Drawing.Point(411, 121)
        Me.cmdCal_2.Name = "cmdCal_2"
        Me.cmdCal_2.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_2.TabIndex = 199
        Me.cmdCal_2.Text = "计算"
        '
        'p_c
        '
        Me.p_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p_c.ForeColor = System.Drawing.Color.Blue
        Me.p_c.Location = New System.Drawing.Point(158, 157)
        Me.p_c.Name = "p_c"
        Me.p_c.Size = New System.Drawing.Size(155, 21)
        Me.p_c.TabIndex = 198
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(12, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 12)
        Me.Label19.TabIndex = 197
        Me.Label19.Text = "所需电功率(W)"
        '
        'qs_c
        '
        Me.qs_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.qs_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.qs_c.ForeColor = System.Drawing.Color.Blue
        Me.qs_c.Location = New System.Drawing.Point(158, 123)
        Me.qs_c.Name = "qs_c"
        Me.qs_c.Size = New System.Drawing.Size(155, 21)
        Me.qs_c.TabIndex = 196
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(12, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(137, 12)
        Me.Label21.TabIndex = 195
        Me.Label21.Text = "升温阶段消耗热量(kJ/h)"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.z_c)
        Me.PanelControl3.Controls.Add(Me.Label10)
        Me.PanelControl3.Controls.Add(Me.t0_c)
        Me.PanelControl3.Controls.Add(Me.Label12)
        Me.PanelControl3.Controls.Add(Me.v_c)
        Me.PanelControl3.Controls.Add(Me.Label15)
        Me.PanelControl3.Controls.Add(Me.gm_c)
        Me.PanelControl3.Controls.Add(Me.Label16)
        Me.PanelControl3.Controls.Add(Me.c_c)
        Me.PanelControl3.Controls.Add(Me.Label17)
        Me.PanelControl3.Location = New System.Drawing.Point(7, 8)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(494, 100)
        Me.PanelControl3.TabIndex = 0
        '
        'z_c
        '
        Me.z_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.z_c.EnterMoveNextControl = True
        Me.z_c.Location = New System.Drawing.Point(379, 66)
        Me.z_c.Name = "z_c"
        Me.z_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.z_c.Properties.Appearance.Options.UseFont = True
        Me.z_c.Properties.Mask.EditMask = "f"
        Me.z_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.z_c.Size = New System.Drawing.Size(100, 18)
        Me.z_c.TabIndex = 203
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(269, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 12)
        Me.Label10.TabIndex = 202
        Me.Label10.Text = "升温时间(h)"
        '
        't0_c
        '
        Me.t0_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t0_c.EnterMoveNextControl = True
        Me.t0_c.Location = New System.Drawing.Point(379, 39)
        Me.t0_c.Name = "t0_c"
        Me.t0_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t0_c.Properties.Appearance.Options.UseFont = True
        Me.t0_c.Properties.Mask.EditMask = "f"
        Me.t0_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t0_c.Size = New System.Drawing.Size(100, 18)
        Me.t0_c.TabIndex = 201
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(269, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 200
        Me.Label12.Text = "混凝土初温(℃)"
        '
        'v_c
        '
        Me.v_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v_c.EnterMoveNextControl = True
        Me.v_c.Location = New System.Drawing.Point(136, 66)
        Me.v_c.Name = "v_c"
        Me.v_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v_c.Properties.Appearance.Options.UseFont = True
        Me.v_c.Properties.Mask.EditMask = "f"
        Me.v_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v_c.Size = New System.Drawing.Size(100, 18)
        Me.v_c.TabIndex = 199
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 12)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "混凝土体积(m3)"
        '
        'gm_c
        '
        Me.gm_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.gm_c.EnterMoveNextControl = True
        Me.gm_c.Location = New System.Drawing.Point(136, 39)
        Me.gm_c.Name = "gm_c"
        Me.gm_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.gm_c.Properties.Appearance.Options.UseFont = True
        Me.gm_c.Properties.Mask.EditMask = "f"
        Me.gm_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.gm_c.Size = New System.Drawing.Size(100, 18)
        Me.gm_c.TabIndex = 197
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 12)
        Me.Label16.TabIndex = 196
        Me.Label16.Text = "混凝土密度(kg/m3)"
        '
        'c_c
        '
        Me.c_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.c_c.EnterMoveNextControl = True
        Me.c_c.Location = New System.Drawing.Point(136, 12)
        Me.c_c.Name = "c_c"
        Me.c_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.c_c.Properties.Appearance.Options.UseFont = True
        Me.c_c.Properties.Mask.EditMask = "f"
        Me.c_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.c_c.Size = New System.Drawing.Size(100, 18)
        Me.c_c.TabIndex = 195
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(119, 12)
        Me.Label17.TabIndex = 194
        Me.Label17.Text = "混凝土比热(kJ/kg.K)"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.cmdOutPut_3)
        Me.XtraTabPage4.Controls.Add(Me.cmdCal_3)
        Me.XtraTabPage4.Controls.Add(Me.num_c)
        Me.XtraTabPage4.Controls.Add(Me.Label24)
        Me.XtraTabPage4.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(508, 193)
        Me.XtraTabPage4.Text = "加热器数量"
        '
        'cmdOutPut_3
        '
        Me.cmdOutPut_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut_3.Appearance.Options.UseFont = True
        Me.cmdOutPut_3.Location = New System.Drawing.Point(411, 158)
        Me.cmdOutPut_3.Name = "cmdOutPut_3"
        Me.cmdOutPut_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut_3.TabIndex = 207
        Me.cmdOutPut_3.Text = "输出"
        '
        'cmdCal_3
        '
        Me.cmdCal_3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal_3.Appearance.Options.UseFont = True
        Me.cmdCal_3.Location = New System.Drawing.Point(411, 122)
        Me.cmdCal_3.Name = "cmdCal_3"
        Me.cmdCal_3.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal_3.TabIndex = 206
        Me.cmdCal_3.Text = "计算"
        '
        'num_c
        '
        Me.num_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.num_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.num_c.ForeColor = System.Drawing.Color.Blue
        Me.num_c.Location = New System.Drawing.Point(164, 150)
        Me.num_c.Name = "num_c"
        Me.num_c.Size = New System.Drawing.Size(155, 21)
        Me.num_c.TabIndex = 205
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(18, 151)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 12)
        Me.Label24.TabIndex = 204
        Me.Label24.Text = "加热器数量N"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.Label18)
        Me.PanelControl4.Controls.Add(Me.name_c)
        Me.PanelControl4.Controls.Add(Me.Label20)
        Me.PanelControl4.Controls.Add(Me.Pe_c)
        Me.PanelControl4.Controls.Add(Me.yita_c)
        Me.PanelControl4.Controls.Add(Me.Label22)
        Me.PanelControl4.Location = New System.Drawing.Point(8, 13)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(493, 101)
        Me.PanelControl4.TabIndex = 203
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(8, 69)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 200
        Me.Label18.Text = "加热器功率Ｐ(kW)"
        '
        'name_c
        '
        Me.name_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.name_c.EnterMoveNextControl = True
        Me.name_c.Location = New System.Drawing.Point(164, 13)
        Me.name_c.Name = "name_c"
        Me.name_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.name_c.Properties.Appearance.Options.UseFont = True
        Me.name_c.Size = New System.Drawing.Size(82, 18)
        Me.name_c.TabIndex = 199
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(8, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 198
        Me.Label20.Text = "加热器效率η"
        '
        'Pe_c
        '
        Me.Pe_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.Pe_c.EnterMoveNextControl = True
        Me.Pe_c.Location = New System.Drawing.Point(164, 66)
        Me.Pe_c.Name = "Pe_c"
        Me.Pe_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Pe_c.Properties.Appearance.Options.UseFont = True
        Me.Pe_c.Properties.Mask.EditMask = "f"
        Me.Pe_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Pe_c.Size = New System.Drawing.Size(82, 18)
        Me.Pe_c.TabIndex = 191
        '
        'yita_c
        '
        Me.yita_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.yita_c.EnterMoveNextControl = True
        Me.yita_c.Location = New System.Drawing.Point(164, 40)
        Me.yita_c.Name = "yita_c"
        Me.yita_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.yita_c.Properties.Appearance.Options.UseFont = True
        Me.yita_c.Properties.Mask.EditMask = "f"
        Me.yita_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.yita_c.Size = New System.Drawing.Size(82, 18)
        Me.yita_c.TabIndex = 191
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(8, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 12)
        Me.Label22.TabIndex = 190
        Me.Label22.Text = "加热器名称"
        '
        'frmDJSG_DRQF
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 282)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_DRQF"
        Me.Text = "电热器法热工计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tw_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xf_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.alf_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lmd_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.z_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gm_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage4.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.name_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pe_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yita_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Public WithEvents f1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents tw_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents t_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents xf_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents s_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents alf_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lmd_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents q1_c As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut_2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents qh_c As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents q2_c As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Public WithEvents r_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents f2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdOutPut_0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Public WithEvents z_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents t0_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents v_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents gm_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents c_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmdOutPut_1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents p_c As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents qs_c As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmdOutPut_3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal_3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents num_c As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents name_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Pe_c As DevExpress.XtraEditors.TextEdit
    Public WithEvents yita_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
