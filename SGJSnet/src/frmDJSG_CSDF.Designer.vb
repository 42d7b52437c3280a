<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_CSDF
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.fra_ab1 = New DevExpress.XtraEditors.GroupControl
        Me.mfg_CDJL = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.spinCDR = New DevExpress.XtraEditors.SpinEdit
        Me.fra_ab2 = New DevExpress.XtraEditors.PanelControl
        Me.cboHNTQD = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboWJJXH = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboSNPZ = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbo_ab = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboListMethod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.fra_CSD = New DevExpress.XtraEditors.PanelControl
        Me.lblCSD_jg = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblCSD = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblCSD_a = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCSD_b = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.fra_JSF = New DevExpress.XtraEditors.PanelControl
        Me.lblYHQL_jg = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblYHQL_h = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblJSCS_a = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblJSCS_b = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblYHQL_y = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.mfg_CWJL = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.spinWDR = New DevExpress.XtraEditors.SpinEdit
        Me.txtWD = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.fra_ab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fra_ab1.SuspendLayout()
        CType(Me.mfg_CDJL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinCDR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fra_ab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fra_ab2.SuspendLayout()
        CType(Me.cboHNTQD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWJJXH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSNPZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbo_ab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboListMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fra_CSD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fra_CSD.SuspendLayout()
        CType(Me.fra_JSF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fra_JSF.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.mfg_CWJL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinWDR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmdOutPut)
        Me.Panel1.Controls.Add(Me.cmdCal)
        Me.Panel1.Controls.Add(Me.PanelControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 463)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(455, 425)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 176
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(357, 425)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 175
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(259, 425)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 174
        Me.cmdCal.Text = "计算"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.fra_ab1)
        Me.PanelControl1.Controls.Add(Me.fra_ab2)
        Me.PanelControl1.Controls.Add(Me.cbo_ab)
        Me.PanelControl1.Controls.Add(Me.cboListMethod)
        Me.PanelControl1.Controls.Add(Me.fra_CSD)
        Me.PanelControl1.Controls.Add(Me.fra_JSF)
        Me.PanelControl1.Controls.Add(Me.GroupControl2)
        Me.PanelControl1.Controls.Add(Me.txtWD)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(520, 404)
        Me.PanelControl1.TabIndex = 0
        '
        'fra_ab1
        '
        Me.fra_ab1.Controls.Add(Me.mfg_CDJL)
        Me.fra_ab1.Controls.Add(Me.Label7)
        Me.fra_ab1.Controls.Add(Me.spinCDR)
        Me.fra_ab1.Location = New System.Drawing.Point(15, 68)
        Me.fra_ab1.Name = "fra_ab1"
        Me.fra_ab1.Size = New System.Drawing.Size(492, 107)
        Me.fra_ab1.TabIndex = 2
        Me.fra_ab1.Text = "混凝土标准养护强度"
        '
        'mfg_CDJL
        '
        Me.mfg_CDJL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mfg_CDJL.Location = New System.Drawing.Point(2, 21)
        Me.mfg_CDJL.MainView = Me.GridView1
        Me.mfg_CDJL.Name = "mfg_CDJL"
        Me.mfg_CDJL.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.mfg_CDJL.Size = New System.Drawing.Size(488, 84)
        Me.mfg_CDJL.TabIndex = 10
        Me.mfg_CDJL.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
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
        Me.GridView1.GridControl = Me.mfg_CDJL
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(350, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "表格行数"
        '
        'spinCDR
        '
        Me.spinCDR.EditValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinCDR.Location = New System.Drawing.Point(411, 1)
        Me.spinCDR.Name = "spinCDR"
        Me.spinCDR.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.spinCDR.Properties.Appearance.Options.UseFont = True
        Me.spinCDR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spinCDR.Properties.Mask.EditMask = "d"
        Me.spinCDR.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinCDR.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinCDR.Size = New System.Drawing.Size(79, 18)
        Me.spinCDR.TabIndex = 215
        '
        'fra_ab2
        '
        Me.fra_ab2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.fra_ab2.Controls.Add(Me.cboHNTQD)
        Me.fra_ab2.Controls.Add(Me.cboWJJXH)
        Me.fra_ab2.Controls.Add(Me.cboSNPZ)
        Me.fra_ab2.Controls.Add(Me.Label17)
        Me.fra_ab2.Controls.Add(Me.Label15)
        Me.fra_ab2.Controls.Add(Me.Label13)
        Me.fra_ab2.Location = New System.Drawing.Point(15, 68)
        Me.fra_ab2.Name = "fra_ab2"
        Me.fra_ab2.Size = New System.Drawing.Size(492, 107)
        Me.fra_ab2.TabIndex = 6
        '
        'cboHNTQD
        '
        Me.cboHNTQD.EditValue = My.Resources.Resource1.pkpmcn
        Me.cboHNTQD.Location = New System.Drawing.Point(94, 57)
        Me.cboHNTQD.Name = "cboHNTQD"
        Me.cboHNTQD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHNTQD.Properties.Items.AddRange(New Object() {"C20", "C30"})
        Me.cboHNTQD.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboHNTQD.Size = New System.Drawing.Size(140, 20)
        Me.cboHNTQD.TabIndex = 180
        '
        'cboWJJXH
        '
        Me.cboWJJXH.EditValue = My.Resources.Resource1.pkpmcn
        Me.cboWJJXH.Location = New System.Drawing.Point(94, 30)
        Me.cboWJJXH.Name = "cboWJJXH"
        Me.cboWJJXH.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWJJXH.Properties.Items.AddRange(New Object() {"Ⅰ", "Ⅱ"})
        Me.cboWJJXH.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboWJJXH.Size = New System.Drawing.Size(140, 20)
        Me.cboWJJXH.TabIndex = 179
        '
        'cboSNPZ
        '
        Me.cboSNPZ.EditValue = My.Resources.Resource1.pkpmcn
        Me.cboSNPZ.Location = New System.Drawing.Point(94, 3)
        Me.cboSNPZ.Name = "cboSNPZ"
        Me.cboSNPZ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSNPZ.Properties.Items.AddRange(New Object() {"普通硅酸盐", "矿渣硅酸盐"})
        Me.cboSNPZ.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSNPZ.Size = New System.Drawing.Size(140, 20)
        Me.cboSNPZ.TabIndex = 178
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(1, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 14)
        Me.Label17.TabIndex = 175
        Me.Label17.Text = "混凝土强度等级"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(1, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 14)
        Me.Label15.TabIndex = 175
        Me.Label15.Text = "外加剂型号"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(1, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 14)
        Me.Label13.TabIndex = 175
        Me.Label13.Text = "水泥品种"
        '
        'cbo_ab
        '
        Me.cbo_ab.EditValue = My.Resources.Resource1.pkpmcn
        Me.cbo_ab.Location = New System.Drawing.Point(367, 41)
        Me.cbo_ab.Name = "cbo_ab"
        Me.cbo_ab.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cbo_ab.Properties.Appearance.Options.UseFont = True
        Me.cbo_ab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbo_ab.Properties.Items.AddRange(New Object() {"标准试块确定", "外加剂查表"})
        Me.cbo_ab.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbo_ab.Size = New System.Drawing.Size(140, 18)
        Me.cbo_ab.TabIndex = 218
        '
        'cboListMethod
        '
        Me.cboListMethod.Location = New System.Drawing.Point(109, 41)
        Me.cboListMethod.Name = "cboListMethod"
        Me.cboListMethod.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cboListMethod.Properties.Appearance.Options.UseFont = True
        Me.cboListMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboListMethod.Properties.Items.AddRange(New Object() {"等效龄期法", "成熟度法"})
        Me.cboListMethod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboListMethod.Size = New System.Drawing.Size(140, 18)
        Me.cboListMethod.TabIndex = 217
        '
        'fra_CSD
        '
        Me.fra_CSD.Controls.Add(Me.lblCSD_jg)
        Me.fra_CSD.Controls.Add(Me.Label10)
        Me.fra_CSD.Controls.Add(Me.lblCSD)
        Me.fra_CSD.Controls.Add(Me.Label9)
        Me.fra_CSD.Controls.Add(Me.lblCSD_a)
        Me.fra_CSD.Controls.Add(Me.Label5)
        Me.fra_CSD.Controls.Add(Me.lblCSD_b)
        Me.fra_CSD.Controls.Add(Me.Label8)
        Me.fra_CSD.Location = New System.Drawing.Point(15, 293)
        Me.fra_CSD.Name = "fra_CSD"
        Me.fra_CSD.Size = New System.Drawing.Size(492, 98)
        Me.fra_CSD.TabIndex = 4
        '
        'lblCSD_jg
        '
        Me.lblCSD_jg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCSD_jg.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lblCSD_jg.ForeColor = System.Drawing.Color.Blue
        Me.lblCSD_jg.Location = New System.Drawing.Point(110, 66)
        Me.lblCSD_jg.Name = "lblCSD_jg"
        Me.lblCSD_jg.Size = New System.Drawing.Size(368, 21)
        Me.lblCSD_jg.TabIndex = 187
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(5, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 12)
        Me.Label10.TabIndex = 186
        Me.Label10.Text = "混凝土强度(MPa)"
        '
        'lblCSD
        '
        Me.lblCSD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCSD.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lblCSD.ForeColor = System.Drawing.Color.Blue
        Me.lblCSD.Location = New System.Drawing.Point(82, 39)
        Me.lblCSD.Name = "lblCSD"
        Me.lblCSD.Size = New System.Drawing.Size(140, 21)
        Me.lblCSD.TabIndex = 185
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(5, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "成熟度值(M)"
        '
        'lblCSD_a
        '
        Me.lblCSD_a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCSD_a.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lblCSD_a.ForeColor = System.Drawing.Color.Blue
        Me.lblCSD_a.Location = New System.Drawing.Point(82, 11)
        Me.lblCSD_a.Name = "lblCSD_a"
        Me.lblCSD_a.Size = New System.Drawing.Size(140, 21)
        Me.lblCSD_a.TabIndex = 184
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(5, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 182
        Me.Label5.Text = "计算参数(a)"
        '
        'lblCSD_b
        '
        Me.lblCSD_b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCSD_b.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lblCSD_b.ForeColor = System.Drawing.Color.Blue
        Me.lblCSD_b.Location = New System.Drawing.Point(341, 11)
        Me.lblCSD_b.Name = "lblCSD_b"
        Me.lblCSD_b.Size = New System.Drawing.Size(140, 21)
        Me.lblCSD_b.TabIndex = 181
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(263, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 12)
        Me.Label8.TabIndex = 180
        Me.Label8.Text = "计算参数(b)"
        '
        'fra_JSF
        '
        Me.fra_JSF.Controls.Add(Me.lblYHQL_jg)
        Me.fra_JSF.Controls.Add(Me.Label14)
        Me.fra_JSF.Controls.Add(Me.lblYHQL_h)
        Me.fra_JSF.Controls.Add(Me.Label16)
        Me.fra_JSF.Controls.Add(Me.lblJSCS_a)
        Me.fra_JSF.Controls.Add(Me.Label18)
        Me.fra_JSF.Controls.Add(Me.lblJSCS_b)
        Me.fra_JSF.Controls.Add(Me.Label12)
        Me.fra_JSF.Controls.Add(Me.lblYHQL_y)
        Me.fra_JSF.Controls.Add(Me.Label11)
        Me.fra_JSF.Location = New System.Drawing.Point(15, 294)
        Me.fra_JSF.Name = "fra_JSF"
        Me.fra_JSF.Size = New System.Drawing.Size(492, 98)
        Me.fra_JSF.TabIndex = 5
        '
        'lblYHQL_jg
        '
        Me.lblYHQL_jg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYHQL_jg.ForeColor = System.Drawing.Color.Blue
        Me.lblYHQL_jg.Location = New System.Drawing.Point(113, 66)
        Me.lblYHQL_jg.Name = "lblYHQL_jg"
        Me.lblYHQL_jg.Size = New System.Drawing.Size(368, 21)
        Me.lblYHQL_jg.TabIndex = 186
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 12)
        Me.Label14.TabIndex = 185
        Me.Label14.Text = "混凝土强度(MPa)"
        '
        'lblYHQL_h
        '
        Me.lblYHQL_h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYHQL_h.ForeColor = System.Drawing.Color.Blue
        Me.lblYHQL_h.Location = New System.Drawing.Point(85, 38)
        Me.lblYHQL_h.Name = "lblYHQL_h"
        Me.lblYHQL_h.Size = New System.Drawing.Size(140, 21)
        Me.lblYHQL_h.TabIndex = 183
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(8, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 12)
        Me.Label16.TabIndex = 182
        Me.Label16.Text = "养护龄期(h)"
        '
        'lblJSCS_a
        '
        Me.lblJSCS_a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJSCS_a.ForeColor = System.Drawing.Color.Blue
        Me.lblJSCS_a.Location = New System.Drawing.Point(85, 10)
        Me.lblJSCS_a.Name = "lblJSCS_a"
        Me.lblJSCS_a.Size = New System.Drawing.Size(140, 21)
        Me.lblJSCS_a.TabIndex = 184
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(8, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 12)
        Me.Label18.TabIndex = 181
        Me.Label18.Text = "计算参数(a)"
        '
        'lblJSCS_b
        '
        Me.lblJSCS_b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJSCS_b.ForeColor = System.Drawing.Color.Blue
        Me.lblJSCS_b.Location = New System.Drawing.Point(341, 10)
        Me.lblJSCS_b.Name = "lblJSCS_b"
        Me.lblJSCS_b.Size = New System.Drawing.Size(140, 21)
        Me.lblJSCS_b.TabIndex = 179
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(263, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 178
        Me.Label12.Text = "计算参数(b)"
        '
        'lblYHQL_y
        '
        Me.lblYHQL_y.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYHQL_y.ForeColor = System.Drawing.Color.Blue
        Me.lblYHQL_y.Location = New System.Drawing.Point(341, 38)
        Me.lblYHQL_y.Name = "lblYHQL_y"
        Me.lblYHQL_y.Size = New System.Drawing.Size(140, 21)
        Me.lblYHQL_y.TabIndex = 180
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(264, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "养护龄期(d)"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.mfg_CWJL)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.spinWDR)
        Me.GroupControl2.Location = New System.Drawing.Point(15, 181)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(492, 107)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "混凝土浇筑后测温记录及计算"
        '
        'mfg_CWJL
        '
        Me.mfg_CWJL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mfg_CWJL.Location = New System.Drawing.Point(2, 21)
        Me.mfg_CWJL.MainView = Me.GridView2
        Me.mfg_CWJL.Name = "mfg_CWJL"
        Me.mfg_CWJL.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2})
        Me.mfg_CWJL.Size = New System.Drawing.Size(488, 84)
        Me.mfg_CWJL.TabIndex = 218
        Me.mfg_CWJL.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView2.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView2.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView2.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView2.GridControl = Me.mfg_CWJL
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(350, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 217
        Me.Label6.Text = "表格行数"
        '
        'spinWDR
        '
        Me.spinWDR.EditValue = New Decimal(New Integer() {8, 0, 0, 0})
        Me.spinWDR.Location = New System.Drawing.Point(411, 1)
        Me.spinWDR.Name = "spinWDR"
        Me.spinWDR.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.spinWDR.Properties.Appearance.Options.UseFont = True
        Me.spinWDR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spinWDR.Properties.Mask.EditMask = "d"
        Me.spinWDR.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinWDR.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinWDR.Size = New System.Drawing.Size(79, 18)
        Me.spinWDR.TabIndex = 216
        '
        'txtWD
        '
        Me.txtWD.EditValue = "20"
        Me.txtWD.EnterMoveNextControl = True
        Me.txtWD.Location = New System.Drawing.Point(109, 14)
        Me.txtWD.Name = "txtWD"
        Me.txtWD.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.txtWD.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.txtWD.Properties.Appearance.Options.UseFont = True
        Me.txtWD.Properties.Appearance.Options.UseForeColor = True
        Me.txtWD.Properties.Mask.EditMask = "f"
        Me.txtWD.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtWD.Size = New System.Drawing.Size(100, 18)
        Me.txtWD.TabIndex = 176
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(258, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 12)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "回归系数确定方法"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Brown
        Me.Label2.Location = New System.Drawing.Point(215, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 14)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "℃"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = "成熟度计算方法"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "标准养护温度"
        '
        'frmDJSG_CSDF
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 463)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_CSDF"
        Me.Text = "用成熟度法计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.fra_ab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra_ab1.ResumeLayout(False)
        Me.fra_ab1.PerformLayout()
        CType(Me.mfg_CDJL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinCDR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fra_ab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra_ab2.ResumeLayout(False)
        Me.fra_ab2.PerformLayout()
        CType(Me.cboHNTQD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWJJXH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSNPZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbo_ab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboListMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fra_CSD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra_CSD.ResumeLayout(False)
        Me.fra_CSD.PerformLayout()
        CType(Me.fra_JSF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra_JSF.ResumeLayout(False)
        Me.fra_JSF.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.mfg_CWJL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinWDR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
    Public WithEvents txtWD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fra_ab1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fra_CSD As DevExpress.XtraEditors.PanelControl
    Friend WithEvents fra_JSF As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cboListMethod As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents cbo_ab As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents spinWDR As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents fra_ab2 As DevExpress.XtraEditors.PanelControl
    Public WithEvents cboHNTQD As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents cboWJJXH As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents cboSNPZ As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblCSD_jg As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCSD As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCSD_a As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCSD_b As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblYHQL_jg As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblYHQL_h As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblJSCS_a As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblJSCS_b As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblYHQL_y As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents spinCDR As DevExpress.XtraEditors.SpinEdit
    Public WithEvents mfg_CWJL As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Public WithEvents mfg_CDJL As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
