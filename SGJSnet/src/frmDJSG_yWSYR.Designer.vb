<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_yWSYR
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
        Me.Label2_4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label2_0 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Text1_5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text1_10 = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text1_4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text1_9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text1_8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text1_7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text1_6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text1_3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text1_2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text1_1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1_0 = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.Text1_5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(575, 357)
        Me.Panel1.TabIndex = 2
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(470, 297)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 187
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(470, 254)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 186
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(470, 211)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 185
        Me.cmdCal.Text = "计算"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.Label2_4)
        Me.PanelControl2.Controls.Add(Me.Label11)
        Me.PanelControl2.Controls.Add(Me.Label2_3)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Controls.Add(Me.Label2_2)
        Me.PanelControl2.Controls.Add(Me.Label62)
        Me.PanelControl2.Controls.Add(Me.Label2_1)
        Me.PanelControl2.Controls.Add(Me.Label60)
        Me.PanelControl2.Controls.Add(Me.Label2_0)
        Me.PanelControl2.Controls.Add(Me.Label59)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 199)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(440, 147)
        Me.PanelControl2.TabIndex = 184
        '
        'Label2_4
        '
        Me.Label2_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2_4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2_4.ForeColor = System.Drawing.Color.Blue
        Me.Label2_4.Location = New System.Drawing.Point(178, 119)
        Me.Label2_4.Name = "Label2_4"
        Me.Label2_4.Size = New System.Drawing.Size(239, 21)
        Me.Label2_4.TabIndex = 204
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 12)
        Me.Label11.TabIndex = 203
        Me.Label11.Text = "养护到t3时平均温度Tm(℃)"
        '
        'Label2_3
        '
        Me.Label2_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2_3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2_3.ForeColor = System.Drawing.Color.Blue
        Me.Label2_3.Location = New System.Drawing.Point(178, 92)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(239, 21)
        Me.Label2_3.TabIndex = 202
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(8, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(149, 12)
        Me.Label9.TabIndex = 201
        Me.Label9.Text = "养护开始到t3时温度T4(℃)"
        '
        'Label2_2
        '
        Me.Label2_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2_2.ForeColor = System.Drawing.Color.Blue
        Me.Label2_2.Location = New System.Drawing.Point(178, 65)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(239, 21)
        Me.Label2_2.TabIndex = 200
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(8, 66)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(65, 12)
        Me.Label62.TabIndex = 199
        Me.Label62.Text = "综合参数η"
        '
        'Label2_1
        '
        Me.Label2_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2_1.ForeColor = System.Drawing.Color.Blue
        Me.Label2_1.Location = New System.Drawing.Point(178, 38)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(239, 21)
        Me.Label2_1.TabIndex = 198
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(8, 39)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(65, 12)
        Me.Label60.TabIndex = 197
        Me.Label60.Text = "综合参数φ"
        '
        'Label2_0
        '
        Me.Label2_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2_0.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2_0.ForeColor = System.Drawing.Color.Blue
        Me.Label2_0.Location = New System.Drawing.Point(178, 11)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(239, 21)
        Me.Label2_0.TabIndex = 196
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(8, 12)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(65, 12)
        Me.Label59.TabIndex = 195
        Me.Label59.Text = "综合参数θ"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Text1_5)
        Me.PanelControl1.Controls.Add(Me.Label13)
        Me.PanelControl1.Controls.Add(Me.Text1_10)
        Me.PanelControl1.Controls.Add(Me.Label12)
        Me.PanelControl1.Controls.Add(Me.Text1_4)
        Me.PanelControl1.Controls.Add(Me.Label10)
        Me.PanelControl1.Controls.Add(Me.Text1_9)
        Me.PanelControl1.Controls.Add(Me.Label8)
        Me.PanelControl1.Controls.Add(Me.Text1_8)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.Text1_7)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.Text1_6)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.Text1_3)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.Text1_2)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.Text1_1)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Text1_0)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(551, 181)
        Me.PanelControl1.TabIndex = 1
        '
        'Text1_5
        '
        Me.Text1_5.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_5.EnterMoveNextControl = True
        Me.Text1_5.Location = New System.Drawing.Point(178, 148)
        Me.Text1_5.Name = "Text1_5"
        Me.Text1_5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_5.Properties.Appearance.Options.UseFont = True
        Me.Text1_5.Properties.Mask.EditMask = "f"
        Me.Text1_5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_5.Size = New System.Drawing.Size(79, 18)
        Me.Text1_5.TabIndex = 215
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 214
        Me.Label13.Text = "透风系数 w"
        '
        'Text1_10
        '
        Me.Text1_10.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_10.EnterMoveNextControl = True
        Me.Text1_10.Location = New System.Drawing.Point(456, 121)
        Me.Text1_10.Name = "Text1_10"
        Me.Text1_10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_10.Properties.Appearance.Options.UseFont = True
        Me.Text1_10.Properties.Mask.EditMask = "f"
        Me.Text1_10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_10.Size = New System.Drawing.Size(79, 18)
        Me.Text1_10.TabIndex = 213
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(263, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 12)
        Me.Label12.TabIndex = 212
        Me.Label12.Text = "每立方米混凝土水泥用量(kg/m3)"
        '
        'Text1_4
        '
        Me.Text1_4.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_4.EnterMoveNextControl = True
        Me.Text1_4.Location = New System.Drawing.Point(178, 121)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_4.Properties.Appearance.Options.UseFont = True
        Me.Text1_4.Properties.Mask.EditMask = "f"
        Me.Text1_4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_4.Size = New System.Drawing.Size(79, 18)
        Me.Text1_4.TabIndex = 211
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 12)
        Me.Label10.TabIndex = 210
        Me.Label10.Text = "混凝土质量密度Pc (kg/m3)"
        '
        'Text1_9
        '
        Me.Text1_9.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_9.EnterMoveNextControl = True
        Me.Text1_9.Location = New System.Drawing.Point(456, 94)
        Me.Text1_9.Name = "Text1_9"
        Me.Text1_9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_9.Properties.Appearance.Options.UseFont = True
        Me.Text1_9.Properties.Mask.EditMask = "f"
        Me.Text1_9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_9.Size = New System.Drawing.Size(79, 18)
        Me.Text1_9.TabIndex = 209
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(263, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(173, 12)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "水泥水化放热速度系数Vce(h-1)"
        '
        'Text1_8
        '
        Me.Text1_8.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_8.EnterMoveNextControl = True
        Me.Text1_8.Location = New System.Drawing.Point(456, 67)
        Me.Text1_8.Name = "Text1_8"
        Me.Text1_8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_8.Properties.Appearance.Options.UseFont = True
        Me.Text1_8.Properties.Mask.EditMask = "f"
        Me.Text1_8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_8.Size = New System.Drawing.Size(79, 18)
        Me.Text1_8.TabIndex = 207
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(263, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 12)
        Me.Label7.TabIndex = 206
        Me.Label7.Text = "水泥水化放热量Qce(kJ/kg)"
        '
        'Text1_7
        '
        Me.Text1_7.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_7.EnterMoveNextControl = True
        Me.Text1_7.Location = New System.Drawing.Point(456, 40)
        Me.Text1_7.Name = "Text1_7"
        Me.Text1_7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_7.Properties.Appearance.Options.UseFont = True
        Me.Text1_7.Properties.Mask.EditMask = "f"
        Me.Text1_7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_7.Size = New System.Drawing.Size(79, 18)
        Me.Text1_7.TabIndex = 205
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(263, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 12)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "围护层传热系数K(kJ/(m2.h.K))"
        '
        'Text1_6
        '
        Me.Text1_6.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_6.EnterMoveNextControl = True
        Me.Text1_6.Location = New System.Drawing.Point(456, 13)
        Me.Text1_6.Name = "Text1_6"
        Me.Text1_6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_6.Properties.Appearance.Options.UseFont = True
        Me.Text1_6.Properties.Mask.EditMask = "f"
        Me.Text1_6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_6.Size = New System.Drawing.Size(79, 18)
        Me.Text1_6.TabIndex = 203
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(263, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 12)
        Me.Label5.TabIndex = 202
        Me.Label5.Text = "结构表面系数Ms (m-1)"
        '
        'Text1_3
        '
        Me.Text1_3.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_3.EnterMoveNextControl = True
        Me.Text1_3.Location = New System.Drawing.Point(178, 94)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_3.Properties.Appearance.Options.UseFont = True
        Me.Text1_3.Properties.Mask.EditMask = "f"
        Me.Text1_3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_3.Size = New System.Drawing.Size(79, 18)
        Me.Text1_3.TabIndex = 201
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 12)
        Me.Label4.TabIndex = 200
        Me.Label4.Text = "混凝土比热容Cc (kJ/(kg.K))"
        '
        'Text1_2
        '
        Me.Text1_2.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_2.EnterMoveNextControl = True
        Me.Text1_2.Location = New System.Drawing.Point(178, 67)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_2.Properties.Appearance.Options.UseFont = True
        Me.Text1_2.Properties.Mask.EditMask = "f"
        Me.Text1_2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_2.Size = New System.Drawing.Size(79, 18)
        Me.Text1_2.TabIndex = 199
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 12)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "养护时间内平均气温Tm,a(℃)"
        '
        'Text1_1
        '
        Me.Text1_1.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_1.EnterMoveNextControl = True
        Me.Text1_1.Location = New System.Drawing.Point(178, 40)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_1.Properties.Appearance.Options.UseFont = True
        Me.Text1_1.Properties.Mask.EditMask = "f"
        Me.Text1_1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_1.Size = New System.Drawing.Size(79, 18)
        Me.Text1_1.TabIndex = 197
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 12)
        Me.Label2.TabIndex = 196
        Me.Label2.Text = "混凝土养护时间t3(h)"
        '
        'Text1_0
        '
        Me.Text1_0.EditValue = My.Resources.Resource1.pkpmcn
        Me.Text1_0.EnterMoveNextControl = True
        Me.Text1_0.Location = New System.Drawing.Point(178, 13)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_0.Properties.Appearance.Options.UseFont = True
        Me.Text1_0.Properties.Mask.EditMask = "f"
        Me.Text1_0.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_0.Size = New System.Drawing.Size(79, 18)
        Me.Text1_0.TabIndex = 195
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 12)
        Me.Label1.TabIndex = 194
        Me.Label1.Text = "混凝土浇筑完成时温度T3(℃)"
        '
        'frmDJSG_yWSYR
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 357)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_yWSYR"
        Me.Text = "吴氏蓄热法养护计算(行业规程推荐方法)"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.Text1_5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents Text1_9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Text1_8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Text1_7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Text1_6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Text1_3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Text1_2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Text1_1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Text1_0 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label2_4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label2_0 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Text1_5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Text1_10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Text1_4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
