<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_MGMB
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
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.q6_c = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.q5_c = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.q4_c = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.q3_c = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.q2_c = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.q1_c = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.z2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.z1_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.a2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.k2_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.t_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.td_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.t0_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.v_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.k1_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tcp_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tk_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.n_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.z2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.z1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k2_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.td_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k1_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcp_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmdOutPut)
        Me.Panel1.Controls.Add(Me.cmdCal)
        Me.Panel1.Controls.Add(Me.PanelControl2)
        Me.Panel1.Controls.Add(Me.PanelControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(589, 363)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(486, 321)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 194
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(388, 321)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 193
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(290, 321)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 192
        Me.cmdCal.Text = "计算"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.q6_c)
        Me.PanelControl2.Controls.Add(Me.Label17)
        Me.PanelControl2.Controls.Add(Me.q5_c)
        Me.PanelControl2.Controls.Add(Me.Label19)
        Me.PanelControl2.Controls.Add(Me.q4_c)
        Me.PanelControl2.Controls.Add(Me.Label21)
        Me.PanelControl2.Controls.Add(Me.q3_c)
        Me.PanelControl2.Controls.Add(Me.Label12)
        Me.PanelControl2.Controls.Add(Me.q2_c)
        Me.PanelControl2.Controls.Add(Me.Label10)
        Me.PanelControl2.Controls.Add(Me.q1_c)
        Me.PanelControl2.Controls.Add(Me.Label14)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 204)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(565, 103)
        Me.PanelControl2.TabIndex = 191
        '
        'q6_c
        '
        Me.q6_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q6_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q6_c.ForeColor = System.Drawing.Color.Blue
        Me.q6_c.Location = New System.Drawing.Point(451, 71)
        Me.q6_c.Name = "q6_c"
        Me.q6_c.Size = New System.Drawing.Size(100, 21)
        Me.q6_c.TabIndex = 198
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(287, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 12)
        Me.Label17.TabIndex = 197
        Me.Label17.Text = "混凝土全部加热的总热量(kJ)"
        '
        'q5_c
        '
        Me.q5_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q5_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q5_c.ForeColor = System.Drawing.Color.Blue
        Me.q5_c.Location = New System.Drawing.Point(451, 42)
        Me.q5_c.Name = "q5_c"
        Me.q5_c.Size = New System.Drawing.Size(100, 21)
        Me.q5_c.TabIndex = 196
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(287, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(155, 12)
        Me.Label19.TabIndex = 195
        Me.Label19.Text = "等温期经模板散发热量(W/h)"
        '
        'q4_c
        '
        Me.q4_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q4_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q4_c.ForeColor = System.Drawing.Color.Blue
        Me.q4_c.Location = New System.Drawing.Point(451, 13)
        Me.q4_c.Name = "q4_c"
        Me.q4_c.Size = New System.Drawing.Size(100, 21)
        Me.q4_c.TabIndex = 194
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(287, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(149, 12)
        Me.Label21.TabIndex = 193
        Me.Label21.Text = "混凝土升温期所需热量(kJ)"
        '
        'q3_c
        '
        Me.q3_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q3_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q3_c.ForeColor = System.Drawing.Color.Blue
        Me.q3_c.Location = New System.Drawing.Point(181, 71)
        Me.q3_c.Name = "q3_c"
        Me.q3_c.Size = New System.Drawing.Size(100, 21)
        Me.q3_c.TabIndex = 192
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(8, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(173, 12)
        Me.Label12.TabIndex = 191
        Me.Label12.Text = "混凝土初温到终温所需热量(kJ)"
        '
        'q2_c
        '
        Me.q2_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q2_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q2_c.ForeColor = System.Drawing.Color.Blue
        Me.q2_c.Location = New System.Drawing.Point(181, 42)
        Me.q2_c.Name = "q2_c"
        Me.q2_c.Size = New System.Drawing.Size(100, 21)
        Me.q2_c.TabIndex = 190
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(155, 12)
        Me.Label10.TabIndex = 189
        Me.Label10.Text = "混凝土经模板散发热量(W/h)"
        '
        'q1_c
        '
        Me.q1_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.q1_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q1_c.ForeColor = System.Drawing.Color.Blue
        Me.q1_c.Location = New System.Drawing.Point(181, 13)
        Me.q1_c.Name = "q1_c"
        Me.q1_c.Size = New System.Drawing.Size(100, 21)
        Me.q1_c.TabIndex = 188
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 12)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "毛孔向混凝土散发热量(W/h)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.z2_c)
        Me.PanelControl1.Controls.Add(Me.Label15)
        Me.PanelControl1.Controls.Add(Me.z1_c)
        Me.PanelControl1.Controls.Add(Me.Label13)
        Me.PanelControl1.Controls.Add(Me.a2_c)
        Me.PanelControl1.Controls.Add(Me.Label11)
        Me.PanelControl1.Controls.Add(Me.k2_c)
        Me.PanelControl1.Controls.Add(Me.Label9)
        Me.PanelControl1.Controls.Add(Me.t_c)
        Me.PanelControl1.Controls.Add(Me.Label8)
        Me.PanelControl1.Controls.Add(Me.td_c)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.t0_c)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.v_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.k1_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.tcp_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.tk_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.n_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(565, 186)
        Me.PanelControl1.TabIndex = 190
        '
        'z2_c
        '
        Me.z2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.z2_c.EnterMoveNextControl = True
        Me.z2_c.Location = New System.Drawing.Point(451, 148)
        Me.z2_c.Name = "z2_c"
        Me.z2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.z2_c.Properties.Appearance.Options.UseFont = True
        Me.z2_c.Properties.Mask.EditMask = "f"
        Me.z2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.z2_c.Size = New System.Drawing.Size(100, 18)
        Me.z2_c.TabIndex = 205
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(301, 151)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 12)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "混凝土等温加热时间(h)"
        '
        'z1_c
        '
        Me.z1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.z1_c.EnterMoveNextControl = True
        Me.z1_c.Location = New System.Drawing.Point(451, 121)
        Me.z1_c.Name = "z1_c"
        Me.z1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.z1_c.Properties.Appearance.Options.UseFont = True
        Me.z1_c.Properties.Mask.EditMask = "f"
        Me.z1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.z1_c.Size = New System.Drawing.Size(100, 18)
        Me.z1_c.TabIndex = 203
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(301, 124)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 12)
        Me.Label13.TabIndex = 202
        Me.Label13.Text = "混凝土升温加热时间(h)"
        '
        'a2_c
        '
        Me.a2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.a2_c.EnterMoveNextControl = True
        Me.a2_c.Location = New System.Drawing.Point(181, 148)
        Me.a2_c.Name = "a2_c"
        Me.a2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.a2_c.Properties.Appearance.Options.UseFont = True
        Me.a2_c.Properties.Mask.EditMask = "f"
        Me.a2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.a2_c.Size = New System.Drawing.Size(100, 18)
        Me.a2_c.TabIndex = 201
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 12)
        Me.Label11.TabIndex = 200
        Me.Label11.Text = "模板散热表面面积(m2)"
        '
        'k2_c
        '
        Me.k2_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.k2_c.EnterMoveNextControl = True
        Me.k2_c.Location = New System.Drawing.Point(181, 121)
        Me.k2_c.Name = "k2_c"
        Me.k2_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.k2_c.Properties.Appearance.Options.UseFont = True
        Me.k2_c.Properties.Mask.EditMask = "f"
        Me.k2_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.k2_c.Size = New System.Drawing.Size(100, 18)
        Me.k2_c.TabIndex = 199
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 12)
        Me.Label9.TabIndex = 198
        Me.Label9.Text = "模板的传热系数(W/m2.K)"
        '
        't_c
        '
        Me.t_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t_c.EnterMoveNextControl = True
        Me.t_c.Location = New System.Drawing.Point(451, 94)
        Me.t_c.Name = "t_c"
        Me.t_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t_c.Properties.Appearance.Options.UseFont = True
        Me.t_c.Properties.Mask.EditMask = "f"
        Me.t_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t_c.Size = New System.Drawing.Size(100, 18)
        Me.t_c.TabIndex = 197
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(301, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 12)
        Me.Label8.TabIndex = 196
        Me.Label8.Text = "混凝土加热最终温度(℃)"
        '
        'td_c
        '
        Me.td_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.td_c.EnterMoveNextControl = True
        Me.td_c.Location = New System.Drawing.Point(451, 67)
        Me.td_c.Name = "td_c"
        Me.td_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.td_c.Properties.Appearance.Options.UseFont = True
        Me.td_c.Properties.Mask.EditMask = "f"
        Me.td_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.td_c.Size = New System.Drawing.Size(100, 18)
        Me.td_c.TabIndex = 195
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(301, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 12)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "室外大气温度(℃)"
        '
        't0_c
        '
        Me.t0_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t0_c.EnterMoveNextControl = True
        Me.t0_c.Location = New System.Drawing.Point(451, 40)
        Me.t0_c.Name = "t0_c"
        Me.t0_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t0_c.Properties.Appearance.Options.UseFont = True
        Me.t0_c.Properties.Mask.EditMask = "f"
        Me.t0_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t0_c.Size = New System.Drawing.Size(100, 18)
        Me.t0_c.TabIndex = 193
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(301, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 192
        Me.Label6.Text = "混凝土初温(℃)"
        '
        'v_c
        '
        Me.v_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v_c.EnterMoveNextControl = True
        Me.v_c.Location = New System.Drawing.Point(451, 13)
        Me.v_c.Name = "v_c"
        Me.v_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v_c.Properties.Appearance.Options.UseFont = True
        Me.v_c.Properties.Mask.EditMask = "f"
        Me.v_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v_c.Size = New System.Drawing.Size(100, 18)
        Me.v_c.TabIndex = 191
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(301, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "混凝土体积(m3)"
        '
        'k1_c
        '
        Me.k1_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.k1_c.EnterMoveNextControl = True
        Me.k1_c.Location = New System.Drawing.Point(181, 94)
        Me.k1_c.Name = "k1_c"
        Me.k1_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.k1_c.Properties.Appearance.Options.UseFont = True
        Me.k1_c.Properties.Mask.EditMask = "f"
        Me.k1_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.k1_c.Size = New System.Drawing.Size(100, 18)
        Me.k1_c.TabIndex = 189
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 12)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "毛管向砼传热系数(W/m2.K)"
        '
        'tcp_c
        '
        Me.tcp_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tcp_c.EnterMoveNextControl = True
        Me.tcp_c.Location = New System.Drawing.Point(181, 67)
        Me.tcp_c.Name = "tcp_c"
        Me.tcp_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tcp_c.Properties.Appearance.Options.UseFont = True
        Me.tcp_c.Properties.Mask.EditMask = "f"
        Me.tcp_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tcp_c.Size = New System.Drawing.Size(100, 18)
        Me.tcp_c.TabIndex = 187
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 12)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "混凝土加热的平均温度(℃)"
        '
        'tk_c
        '
        Me.tk_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tk_c.EnterMoveNextControl = True
        Me.tk_c.Location = New System.Drawing.Point(181, 40)
        Me.tk_c.Name = "tk_c"
        Me.tk_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tk_c.Properties.Appearance.Options.UseFont = True
        Me.tk_c.Properties.Mask.EditMask = "f"
        Me.tk_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tk_c.Size = New System.Drawing.Size(100, 18)
        Me.tk_c.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 12)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "毛管中蒸汽平均温度(℃)"
        '
        'n_c
        '
        Me.n_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.n_c.EnterMoveNextControl = True
        Me.n_c.Location = New System.Drawing.Point(181, 13)
        Me.n_c.Name = "n_c"
        Me.n_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.n_c.Properties.Appearance.Options.UseFont = True
        Me.n_c.Properties.Mask.EditMask = "f"
        Me.n_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.n_c.Size = New System.Drawing.Size(100, 18)
        Me.n_c.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "毛管数量"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        '
        'frmDJSG_MGMB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 363)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_MGMB"
        Me.Text = "毛管模板法热工计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.z2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.z1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k2_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.td_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k1_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcp_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents q3_c As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents q2_c As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents q1_c As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents t_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents td_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents t0_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents v_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents k1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents tcp_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tk_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents n_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents a2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents k2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents q6_c As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents q5_c As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents q4_c As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents z2_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents z1_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
End Class
