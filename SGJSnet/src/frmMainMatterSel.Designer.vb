<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMatterSel
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.matType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LmatType = New System.Windows.Forms.Label()
        Me.LmatSection = New System.Windows.Forms.Label()
        Me.matSection = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.matSectionC = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LmatCTube = New System.Windows.Forms.Label()
        Me.matCTubeT = New DevExpress.XtraEditors.TextEdit()
        Me.matCTubeH = New DevExpress.XtraEditors.TextEdit()
        Me.matCTubeB = New DevExpress.XtraEditors.TextEdit()
        Me.matCTubeC = New DevExpress.XtraEditors.TextEdit()
        Me.LmatSquareTube = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.matSquareTubeT = New DevExpress.XtraEditors.TextEdit()
        Me.matSquareTubeH = New DevExpress.XtraEditors.TextEdit()
        Me.matSquareTubeB = New DevExpress.XtraEditors.TextEdit()
        Me.LmatTube = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.matTubeD = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.matTubeT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Lmat_ff = New System.Windows.Forms.Label()
        Me.mat_tt = New DevExpress.XtraEditors.TextEdit()
        Me.Lmat_EE = New System.Windows.Forms.Label()
        Me.mat_ff = New DevExpress.XtraEditors.TextEdit()
        Me.Lmat_WW = New System.Windows.Forms.Label()
        Me.mat_WW = New DevExpress.XtraEditors.TextEdit()
        Me.Lmat_II = New System.Windows.Forms.Label()
        Me.mat_II = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.matWoodH = New DevExpress.XtraEditors.TextEdit()
        Me.matWoodB = New DevExpress.XtraEditors.TextEdit()
        Me.LmatWood = New System.Windows.Forms.Label()
        Me.Lmat_tt = New System.Windows.Forms.Label()
        Me.mat_EE = New DevExpress.XtraEditors.TextEdit()
        Me.mat_AA = New DevExpress.XtraEditors.TextEdit()
        Me.Lmat_AA = New System.Windows.Forms.Label()
        Me.mat_GG = New DevExpress.XtraEditors.TextEdit()
        Me.Lmat_GG = New System.Windows.Forms.Label()
        Me.matSectionSelf = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LTuozuo_conf = New System.Windows.Forms.Label()
        Me.Tuozuo_conf = New DevExpress.XtraEditors.TextEdit()
        Me.Tuozuo_Num = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTuozuo_Num = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.matSectionSteel = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.matType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSectionC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matCTubeT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matCTubeH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matCTubeB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matCTubeC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSquareTubeT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSquareTubeH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSquareTubeB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matTubeD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matTubeT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_tt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_ff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_WW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_II.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matWoodH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matWoodB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_EE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_AA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mat_GG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.matSectionSelf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.Tuozuo_conf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tuozuo_Num.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.matSectionSteel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'matType
        '
        Me.matType.EditValue = "工字钢"
        Me.matType.Location = New System.Drawing.Point(161, 2)
        Me.matType.Name = "matType"
        Me.matType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matType.Properties.Appearance.Options.UseFont = True
        Me.matType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matType.Properties.Items.AddRange(New Object() {"工字钢", "槽钢U口水平", "槽钢U口竖直", "木方", "钢管", "方钢管", "钢筋", "C型钢U口水平", "C型钢U口竖直", "自定义类型"})
        Me.matType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.matType.Size = New System.Drawing.Size(173, 18)
        Me.matType.TabIndex = 2
        '
        'LmatType
        '
        Me.LmatType.AutoSize = True
        Me.LmatType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatType.Location = New System.Drawing.Point(3, 5)
        Me.LmatType.Name = "LmatType"
        Me.LmatType.Size = New System.Drawing.Size(53, 12)
        Me.LmatType.TabIndex = 121
        Me.LmatType.Text = "材质类型"
        '
        'LmatSection
        '
        Me.LmatSection.AutoSize = True
        Me.LmatSection.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatSection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatSection.Location = New System.Drawing.Point(3, 26)
        Me.LmatSection.Name = "LmatSection"
        Me.LmatSection.Size = New System.Drawing.Size(53, 12)
        Me.LmatSection.TabIndex = 122
        Me.LmatSection.Text = "截面类型"
        '
        'matSection
        '
        Me.matSection.EditValue = "20a号工字钢"
        Me.matSection.Location = New System.Drawing.Point(161, 23)
        Me.matSection.Name = "matSection"
        Me.matSection.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSection.Properties.Appearance.Options.UseFont = True
        Me.matSection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matSection.Properties.Items.AddRange(New Object() {"10号工字钢", "12.6号工字钢", "14号工字钢", "16号工字钢", "18号工字钢", "20a号工字钢", "20b号工字钢", "22a号工字钢", "22b号工字钢", "25a号工字钢", "25b号工字钢", "28a号工字钢", "28b号工字钢", "32a号工字钢", "32b号工字钢", "32c号工字钢", "36a号工字钢", "36b号工字钢", "36c号工字钢", "40a号工字钢", "40b号工字钢", "40c号工字钢", "45a号工字钢", "45b号工字钢", "45c号工字钢", "50a号工字钢", "50b号工字钢", "50c号工字钢", "56a号工字钢", "56b号工字钢", "56c号工字钢", "63a号工字钢", "63b号工字钢", "63c号工字钢"})
        Me.matSection.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.matSection.Size = New System.Drawing.Size(173, 18)
        Me.matSection.TabIndex = 123
        '
        'matSectionC
        '
        Me.matSectionC.EditValue = "[20a槽钢"
        Me.matSectionC.Location = New System.Drawing.Point(365, 11)
        Me.matSectionC.Name = "matSectionC"
        Me.matSectionC.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSectionC.Properties.Appearance.Options.UseFont = True
        Me.matSectionC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matSectionC.Properties.Items.AddRange(New Object() {"[5槽钢", "[6.3槽钢", "[8槽钢", "[10槽钢", "[12.6槽钢", "[14a槽钢", "[14b槽钢", "[16a槽钢", "[16b槽钢", "[18a槽钢", "[18b槽钢", "[20a槽钢", "[20b槽钢", "[22a槽钢", "[22b槽钢", "[25a槽钢", "[25b槽钢", "[25c槽钢", "[28a槽钢", "[28b槽钢", "[28c槽钢", "[32a槽钢", "[32b槽钢", "[32c槽钢", "[36a槽钢", "[36b槽钢", "[36c槽钢", "[40a槽钢", "[40b槽钢", "[40c槽钢"})
        Me.matSectionC.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.matSectionC.Size = New System.Drawing.Size(173, 18)
        Me.matSectionC.TabIndex = 124
        '
        'LmatCTube
        '
        Me.LmatCTube.AutoSize = True
        Me.LmatCTube.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatCTube.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatCTube.Location = New System.Drawing.Point(3, 3)
        Me.LmatCTube.Name = "LmatCTube"
        Me.LmatCTube.Size = New System.Drawing.Size(113, 12)
        Me.LmatCTube.TabIndex = 125
        Me.LmatCTube.Text = "C型钢(H*B*C*t)(mm)"
        '
        'matCTubeT
        '
        Me.matCTubeT.EditValue = "3"
        Me.matCTubeT.EnterMoveNextControl = True
        Me.matCTubeT.Location = New System.Drawing.Point(295, 0)
        Me.matCTubeT.Name = "matCTubeT"
        Me.matCTubeT.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matCTubeT.Properties.Appearance.Options.UseFont = True
        Me.matCTubeT.Properties.Mask.EditMask = "f2"
        Me.matCTubeT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matCTubeT.Size = New System.Drawing.Size(38, 18)
        Me.matCTubeT.TabIndex = 132
        '
        'matCTubeH
        '
        Me.matCTubeH.EditValue = "80"
        Me.matCTubeH.EnterMoveNextControl = True
        Me.matCTubeH.Location = New System.Drawing.Point(161, 0)
        Me.matCTubeH.Name = "matCTubeH"
        Me.matCTubeH.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matCTubeH.Properties.Appearance.Options.UseFont = True
        Me.matCTubeH.Properties.Mask.EditMask = "f1"
        Me.matCTubeH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matCTubeH.Size = New System.Drawing.Size(38, 18)
        Me.matCTubeH.TabIndex = 128
        '
        'matCTubeB
        '
        Me.matCTubeB.EditValue = "40"
        Me.matCTubeB.EnterMoveNextControl = True
        Me.matCTubeB.Location = New System.Drawing.Point(204, 0)
        Me.matCTubeB.Name = "matCTubeB"
        Me.matCTubeB.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matCTubeB.Properties.Appearance.Options.UseFont = True
        Me.matCTubeB.Properties.Mask.EditMask = "f1"
        Me.matCTubeB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matCTubeB.Size = New System.Drawing.Size(38, 18)
        Me.matCTubeB.TabIndex = 127
        '
        'matCTubeC
        '
        Me.matCTubeC.EditValue = "20"
        Me.matCTubeC.EnterMoveNextControl = True
        Me.matCTubeC.Location = New System.Drawing.Point(247, 0)
        Me.matCTubeC.Name = "matCTubeC"
        Me.matCTubeC.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matCTubeC.Properties.Appearance.Options.UseFont = True
        Me.matCTubeC.Properties.Mask.EditMask = "f1"
        Me.matCTubeC.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matCTubeC.Size = New System.Drawing.Size(38, 18)
        Me.matCTubeC.TabIndex = 126
        '
        'LmatSquareTube
        '
        Me.LmatSquareTube.AutoSize = True
        Me.LmatSquareTube.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatSquareTube.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatSquareTube.Location = New System.Drawing.Point(3, 3)
        Me.LmatSquareTube.Name = "LmatSquareTube"
        Me.LmatSquareTube.Size = New System.Drawing.Size(107, 12)
        Me.LmatSquareTube.TabIndex = 133
        Me.LmatSquareTube.Text = "方钢管(H*B*t)(mm)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(267, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "×"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(204, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 137
        Me.Label8.Text = "×"
        '
        'matSquareTubeT
        '
        Me.matSquareTubeT.EditValue = "3"
        Me.matSquareTubeT.EnterMoveNextControl = True
        Me.matSquareTubeT.Location = New System.Drawing.Point(295, 0)
        Me.matSquareTubeT.Name = "matSquareTubeT"
        Me.matSquareTubeT.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSquareTubeT.Properties.Appearance.Options.UseFont = True
        Me.matSquareTubeT.Properties.Mask.EditMask = "f2"
        Me.matSquareTubeT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matSquareTubeT.Size = New System.Drawing.Size(38, 18)
        Me.matSquareTubeT.TabIndex = 136
        '
        'matSquareTubeH
        '
        Me.matSquareTubeH.EditValue = "50"
        Me.matSquareTubeH.EnterMoveNextControl = True
        Me.matSquareTubeH.Location = New System.Drawing.Point(161, 0)
        Me.matSquareTubeH.Name = "matSquareTubeH"
        Me.matSquareTubeH.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSquareTubeH.Properties.Appearance.Options.UseFont = True
        Me.matSquareTubeH.Properties.Mask.EditMask = "f1"
        Me.matSquareTubeH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matSquareTubeH.Size = New System.Drawing.Size(38, 18)
        Me.matSquareTubeH.TabIndex = 135
        '
        'matSquareTubeB
        '
        Me.matSquareTubeB.EditValue = "50"
        Me.matSquareTubeB.EnterMoveNextControl = True
        Me.matSquareTubeB.Location = New System.Drawing.Point(223, 0)
        Me.matSquareTubeB.Name = "matSquareTubeB"
        Me.matSquareTubeB.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSquareTubeB.Properties.Appearance.Options.UseFont = True
        Me.matSquareTubeB.Properties.Mask.EditMask = "f1"
        Me.matSquareTubeB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matSquareTubeB.Size = New System.Drawing.Size(38, 18)
        Me.matSquareTubeB.TabIndex = 134
        '
        'LmatTube
        '
        Me.LmatTube.AutoSize = True
        Me.LmatTube.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatTube.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatTube.Location = New System.Drawing.Point(3, 3)
        Me.LmatTube.Name = "LmatTube"
        Me.LmatTube.Size = New System.Drawing.Size(53, 12)
        Me.LmatTube.TabIndex = 139
        Me.LmatTube.Text = "钢管(mm)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(245, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "×"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(161, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 178
        Me.Label35.Text = "Φ"
        '
        'matTubeD
        '
        Me.matTubeD.EditValue = "48.3"
        Me.matTubeD.Location = New System.Drawing.Point(181, 0)
        Me.matTubeD.Name = "matTubeD"
        Me.matTubeD.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matTubeD.Properties.Appearance.Options.UseFont = True
        Me.matTubeD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matTubeD.Properties.DropDownRows = 11
        Me.matTubeD.Properties.Items.AddRange(New Object() {"26.8", "42", "48", "48.3", "51", "57", "60", "219", "273", "325", "377", "426", "500", "529", "600", "609", "630", "720"})
        Me.matTubeD.Size = New System.Drawing.Size(58, 18)
        Me.matTubeD.TabIndex = 180
        '
        'matTubeT
        '
        Me.matTubeT.EditValue = "3.6"
        Me.matTubeT.Location = New System.Drawing.Point(273, 0)
        Me.matTubeT.Name = "matTubeT"
        Me.matTubeT.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matTubeT.Properties.Appearance.Options.UseFont = True
        Me.matTubeT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matTubeT.Properties.DropDownRows = 11
        Me.matTubeT.Properties.Items.AddRange(New Object() {"2.2", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9", "3.0", "3.2", "3.25", "3.5", "3.6", "5", "6", "7", "8", "10", "12"})
        Me.matTubeT.Size = New System.Drawing.Size(60, 18)
        Me.matTubeT.TabIndex = 181
        '
        'Lmat_ff
        '
        Me.Lmat_ff.AutoSize = True
        Me.Lmat_ff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_ff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_ff.Location = New System.Drawing.Point(167, 6)
        Me.Lmat_ff.Name = "Lmat_ff"
        Me.Lmat_ff.Size = New System.Drawing.Size(101, 12)
        Me.Lmat_ff.TabIndex = 189
        Me.Lmat_ff.Text = "抗弯强度f(N/mm2)"
        '
        'mat_tt
        '
        Me.mat_tt.EditValue = My.Resources.Resource1.pkpmcn
        Me.mat_tt.EnterMoveNextControl = True
        Me.mat_tt.Location = New System.Drawing.Point(278, 23)
        Me.mat_tt.Name = "mat_tt"
        Me.mat_tt.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_tt.Properties.Appearance.Options.UseFont = True
        Me.mat_tt.Properties.Mask.EditMask = "f2"
        Me.mat_tt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_tt.Size = New System.Drawing.Size(56, 18)
        Me.mat_tt.TabIndex = 188
        '
        'Lmat_EE
        '
        Me.Lmat_EE.AutoSize = True
        Me.Lmat_EE.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_EE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_EE.Location = New System.Drawing.Point(167, 46)
        Me.Lmat_EE.Name = "Lmat_EE"
        Me.Lmat_EE.Size = New System.Drawing.Size(101, 12)
        Me.Lmat_EE.TabIndex = 187
        Me.Lmat_EE.Text = "弹性模量E(N/mm2)"
        '
        'mat_ff
        '
        Me.mat_ff.EditValue = My.Resources.Resource1.pkpmcn
        Me.mat_ff.EnterMoveNextControl = True
        Me.mat_ff.Location = New System.Drawing.Point(278, 3)
        Me.mat_ff.Name = "mat_ff"
        Me.mat_ff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_ff.Properties.Appearance.Options.UseFont = True
        Me.mat_ff.Properties.Mask.EditMask = "f2"
        Me.mat_ff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_ff.Size = New System.Drawing.Size(56, 18)
        Me.mat_ff.TabIndex = 186
        '
        'Lmat_WW
        '
        Me.Lmat_WW.AutoSize = True
        Me.Lmat_WW.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_WW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_WW.Location = New System.Drawing.Point(3, 26)
        Me.Lmat_WW.Name = "Lmat_WW"
        Me.Lmat_WW.Size = New System.Drawing.Size(101, 12)
        Me.Lmat_WW.TabIndex = 185
        Me.Lmat_WW.Text = "截面抵抗矩W(cm3)"
        '
        'mat_WW
        '
        Me.mat_WW.EditValue = My.Resources.Resource1.pkpmcn
        Me.mat_WW.EnterMoveNextControl = True
        Me.mat_WW.Location = New System.Drawing.Point(107, 23)
        Me.mat_WW.Name = "mat_WW"
        Me.mat_WW.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_WW.Properties.Appearance.Options.UseFont = True
        Me.mat_WW.Properties.Mask.EditMask = "f3"
        Me.mat_WW.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_WW.Size = New System.Drawing.Size(56, 18)
        Me.mat_WW.TabIndex = 184
        '
        'Lmat_II
        '
        Me.Lmat_II.AutoSize = True
        Me.Lmat_II.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_II.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_II.Location = New System.Drawing.Point(3, 6)
        Me.Lmat_II.Name = "Lmat_II"
        Me.Lmat_II.Size = New System.Drawing.Size(101, 12)
        Me.Lmat_II.TabIndex = 183
        Me.Lmat_II.Text = "截面惯性矩I(cm4)"
        '
        'mat_II
        '
        Me.mat_II.EditValue = My.Resources.Resource1.pkpmcn
        Me.mat_II.EnterMoveNextControl = True
        Me.mat_II.Location = New System.Drawing.Point(107, 3)
        Me.mat_II.Name = "mat_II"
        Me.mat_II.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_II.Properties.Appearance.Options.UseFont = True
        Me.mat_II.Properties.Mask.EditMask = "f3"
        Me.mat_II.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_II.Size = New System.Drawing.Size(56, 18)
        Me.mat_II.TabIndex = 182
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(236, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "×"
        '
        'matWoodH
        '
        Me.matWoodH.EditValue = "80"
        Me.matWoodH.EnterMoveNextControl = True
        Me.matWoodH.Location = New System.Drawing.Point(278, 1)
        Me.matWoodH.Name = "matWoodH"
        Me.matWoodH.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matWoodH.Properties.Appearance.Options.UseFont = True
        Me.matWoodH.Properties.Mask.EditMask = "f1"
        Me.matWoodH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matWoodH.Size = New System.Drawing.Size(55, 18)
        Me.matWoodH.TabIndex = 191
        '
        'matWoodB
        '
        Me.matWoodB.EditValue = "50"
        Me.matWoodB.EnterMoveNextControl = True
        Me.matWoodB.Location = New System.Drawing.Point(162, 1)
        Me.matWoodB.Name = "matWoodB"
        Me.matWoodB.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matWoodB.Properties.Appearance.Options.UseFont = True
        Me.matWoodB.Properties.Mask.EditMask = "f1"
        Me.matWoodB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.matWoodB.Size = New System.Drawing.Size(55, 18)
        Me.matWoodB.TabIndex = 190
        '
        'LmatWood
        '
        Me.LmatWood.AutoSize = True
        Me.LmatWood.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LmatWood.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LmatWood.Location = New System.Drawing.Point(4, 4)
        Me.LmatWood.Name = "LmatWood"
        Me.LmatWood.Size = New System.Drawing.Size(83, 12)
        Me.LmatWood.TabIndex = 193
        Me.LmatWood.Text = "木方(B*H)(mm)"
        '
        'Lmat_tt
        '
        Me.Lmat_tt.AutoSize = True
        Me.Lmat_tt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_tt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_tt.Location = New System.Drawing.Point(167, 26)
        Me.Lmat_tt.Name = "Lmat_tt"
        Me.Lmat_tt.Size = New System.Drawing.Size(107, 12)
        Me.Lmat_tt.TabIndex = 194
        Me.Lmat_tt.Text = "抗剪强度τ(N/mm2)"
        '
        'mat_EE
        '
        Me.mat_EE.EditValue = "206000"
        Me.mat_EE.EnterMoveNextControl = True
        Me.mat_EE.Location = New System.Drawing.Point(278, 43)
        Me.mat_EE.Name = "mat_EE"
        Me.mat_EE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_EE.Properties.Appearance.Options.UseFont = True
        Me.mat_EE.Properties.Mask.EditMask = "d"
        Me.mat_EE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_EE.Size = New System.Drawing.Size(56, 18)
        Me.mat_EE.TabIndex = 195
        '
        'mat_AA
        '
        Me.mat_AA.EditValue = My.Resources.Resource1.pkpmcn
        Me.mat_AA.EnterMoveNextControl = True
        Me.mat_AA.Location = New System.Drawing.Point(107, 43)
        Me.mat_AA.Name = "mat_AA"
        Me.mat_AA.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_AA.Properties.Appearance.Options.UseFont = True
        Me.mat_AA.Properties.Mask.EditMask = "f2"
        Me.mat_AA.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_AA.Size = New System.Drawing.Size(56, 18)
        Me.mat_AA.TabIndex = 197
        '
        'Lmat_AA
        '
        Me.Lmat_AA.AutoSize = True
        Me.Lmat_AA.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_AA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_AA.Location = New System.Drawing.Point(3, 46)
        Me.Lmat_AA.Name = "Lmat_AA"
        Me.Lmat_AA.Size = New System.Drawing.Size(89, 12)
        Me.Lmat_AA.TabIndex = 196
        Me.Lmat_AA.Text = "截面面积A(mm2)"
        '
        'mat_GG
        '
        Me.mat_GG.EditValue = "0.112"
        Me.mat_GG.EnterMoveNextControl = True
        Me.mat_GG.Location = New System.Drawing.Point(107, 83)
        Me.mat_GG.Name = "mat_GG"
        Me.mat_GG.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mat_GG.Properties.Appearance.Options.UseFont = True
        Me.mat_GG.Properties.Mask.EditMask = "f4"
        Me.mat_GG.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.mat_GG.Size = New System.Drawing.Size(56, 18)
        Me.mat_GG.TabIndex = 199
        '
        'Lmat_GG
        '
        Me.Lmat_GG.AutoSize = True
        Me.Lmat_GG.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lmat_GG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Lmat_GG.Location = New System.Drawing.Point(3, 86)
        Me.Lmat_GG.Name = "Lmat_GG"
        Me.Lmat_GG.Size = New System.Drawing.Size(71, 12)
        Me.Lmat_GG.TabIndex = 198
        Me.Lmat_GG.Text = "自重G(kN/m)"
        '
        'matSectionSelf
        '
        Me.matSectionSelf.EditValue = "钢包木"
        Me.matSectionSelf.EnterMoveNextControl = True
        Me.matSectionSelf.Location = New System.Drawing.Point(366, 43)
        Me.matSectionSelf.Name = "matSectionSelf"
        Me.matSectionSelf.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSectionSelf.Properties.Appearance.Options.UseFont = True
        Me.matSectionSelf.Size = New System.Drawing.Size(173, 18)
        Me.matSectionSelf.TabIndex = 200
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl2.Controls.Add(Me.LTuozuo_conf)
        Me.GroupControl2.Controls.Add(Me.Tuozuo_conf)
        Me.GroupControl2.Controls.Add(Me.Tuozuo_Num)
        Me.GroupControl2.Controls.Add(Me.LTuozuo_Num)
        Me.GroupControl2.Controls.Add(Me.mat_II)
        Me.GroupControl2.Controls.Add(Me.Lmat_II)
        Me.GroupControl2.Controls.Add(Me.mat_GG)
        Me.GroupControl2.Controls.Add(Me.mat_WW)
        Me.GroupControl2.Controls.Add(Me.Lmat_GG)
        Me.GroupControl2.Controls.Add(Me.Lmat_WW)
        Me.GroupControl2.Controls.Add(Me.mat_AA)
        Me.GroupControl2.Controls.Add(Me.mat_ff)
        Me.GroupControl2.Controls.Add(Me.Lmat_AA)
        Me.GroupControl2.Controls.Add(Me.Lmat_EE)
        Me.GroupControl2.Controls.Add(Me.mat_EE)
        Me.GroupControl2.Controls.Add(Me.mat_tt)
        Me.GroupControl2.Controls.Add(Me.Lmat_ff)
        Me.GroupControl2.Controls.Add(Me.Lmat_tt)
        Me.GroupControl2.Location = New System.Drawing.Point(0, 69)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(336, 103)
        Me.GroupControl2.TabIndex = 201
        '
        'LTuozuo_conf
        '
        Me.LTuozuo_conf.AutoSize = True
        Me.LTuozuo_conf.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTuozuo_conf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LTuozuo_conf.Location = New System.Drawing.Point(167, 66)
        Me.LTuozuo_conf.Name = "LTuozuo_conf"
        Me.LTuozuo_conf.Size = New System.Drawing.Size(101, 12)
        Me.LTuozuo_conf.TabIndex = 232
        Me.LTuozuo_conf.Text = "多截面不均匀系数"
        '
        'Tuozuo_conf
        '
        Me.Tuozuo_conf.EditValue = "0.8"
        Me.Tuozuo_conf.EnterMoveNextControl = True
        Me.Tuozuo_conf.Location = New System.Drawing.Point(277, 63)
        Me.Tuozuo_conf.Name = "Tuozuo_conf"
        Me.Tuozuo_conf.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Tuozuo_conf.Properties.Appearance.Options.UseFont = True
        Me.Tuozuo_conf.Properties.Mask.EditMask = "f3"
        Me.Tuozuo_conf.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Tuozuo_conf.Size = New System.Drawing.Size(56, 18)
        Me.Tuozuo_conf.TabIndex = 231
        '
        'Tuozuo_Num
        '
        Me.Tuozuo_Num.EditValue = "1"
        Me.Tuozuo_Num.Location = New System.Drawing.Point(107, 63)
        Me.Tuozuo_Num.Name = "Tuozuo_Num"
        Me.Tuozuo_Num.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Tuozuo_Num.Properties.Appearance.Options.UseFont = True
        Me.Tuozuo_Num.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Tuozuo_Num.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.Tuozuo_Num.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Tuozuo_Num.Size = New System.Drawing.Size(56, 18)
        Me.Tuozuo_Num.TabIndex = 228
        '
        'LTuozuo_Num
        '
        Me.LTuozuo_Num.AutoSize = True
        Me.LTuozuo_Num.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTuozuo_Num.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LTuozuo_Num.Location = New System.Drawing.Point(3, 66)
        Me.LTuozuo_Num.Name = "LTuozuo_Num"
        Me.LTuozuo_Num.Size = New System.Drawing.Size(77, 12)
        Me.LTuozuo_Num.TabIndex = 227
        Me.LTuozuo_Num.Text = "截面组合数量"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl1.Controls.Add(Me.LmatWood)
        Me.GroupControl1.Controls.Add(Me.matWoodB)
        Me.GroupControl1.Controls.Add(Me.matWoodH)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Location = New System.Drawing.Point(0, 43)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(336, 23)
        Me.GroupControl1.TabIndex = 202
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl4.Controls.Add(Me.LmatSquareTube)
        Me.GroupControl4.Controls.Add(Me.matSquareTubeB)
        Me.GroupControl4.Controls.Add(Me.matSquareTubeH)
        Me.GroupControl4.Controls.Add(Me.matSquareTubeT)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Location = New System.Drawing.Point(365, 95)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(336, 23)
        Me.GroupControl4.TabIndex = 204
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl5.Controls.Add(Me.LmatCTube)
        Me.GroupControl5.Controls.Add(Me.matCTubeC)
        Me.GroupControl5.Controls.Add(Me.matCTubeB)
        Me.GroupControl5.Controls.Add(Me.matCTubeH)
        Me.GroupControl5.Controls.Add(Me.matCTubeT)
        Me.GroupControl5.Location = New System.Drawing.Point(365, 124)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(336, 23)
        Me.GroupControl5.TabIndex = 205
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl3.Controls.Add(Me.LmatTube)
        Me.GroupControl3.Controls.Add(Me.Label35)
        Me.GroupControl3.Controls.Add(Me.Label34)
        Me.GroupControl3.Controls.Add(Me.matTubeD)
        Me.GroupControl3.Controls.Add(Me.matTubeT)
        Me.GroupControl3.Location = New System.Drawing.Point(365, 66)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(336, 23)
        Me.GroupControl3.TabIndex = 205
        '
        'matSectionSteel
        '
        Me.matSectionSteel.EditValue = "Φ18"
        Me.matSectionSteel.Location = New System.Drawing.Point(544, 11)
        Me.matSectionSteel.Name = "matSectionSteel"
        Me.matSectionSteel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.matSectionSteel.Properties.Appearance.Options.UseFont = True
        Me.matSectionSteel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.matSectionSteel.Properties.Items.AddRange(New Object() {"Φ12", "Φ14", "Φ16", "Φ18", "Φ20", "Φ22", "Φ25", "Φ28", "Φ32", "Φ36", "Φ40"})
        Me.matSectionSteel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.matSectionSteel.Size = New System.Drawing.Size(173, 18)
        Me.matSectionSteel.TabIndex = 206
        '
        'frmMainMatterSel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.matSectionSteel)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.matSectionSelf)
        Me.Controls.Add(Me.matSectionC)
        Me.Controls.Add(Me.matSection)
        Me.Controls.Add(Me.LmatSection)
        Me.Controls.Add(Me.LmatType)
        Me.Controls.Add(Me.matType)
        Me.Name = "frmMainMatterSel"
        Me.Size = New System.Drawing.Size(721, 177)
        CType(Me.matType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSectionC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matCTubeT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matCTubeH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matCTubeB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matCTubeC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSquareTubeT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSquareTubeH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSquareTubeB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matTubeD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matTubeT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_tt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_ff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_WW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_II.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matWoodH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matWoodB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_EE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_AA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mat_GG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.matSectionSelf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.Tuozuo_conf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_Num.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.matSectionSteel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents matType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LmatType As System.Windows.Forms.Label
    Friend WithEvents LmatSection As System.Windows.Forms.Label
    Public WithEvents matSection As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents matSectionC As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LmatCTube As System.Windows.Forms.Label
    Public WithEvents matCTubeT As DevExpress.XtraEditors.TextEdit
    Public WithEvents matCTubeH As DevExpress.XtraEditors.TextEdit
    Public WithEvents matCTubeB As DevExpress.XtraEditors.TextEdit
    Public WithEvents matCTubeC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LmatSquareTube As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents matSquareTubeT As DevExpress.XtraEditors.TextEdit
    Public WithEvents matSquareTubeH As DevExpress.XtraEditors.TextEdit
    Public WithEvents matSquareTubeB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LmatTube As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents matTubeD As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents matTubeT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Lmat_ff As System.Windows.Forms.Label
    Public WithEvents mat_tt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Lmat_EE As System.Windows.Forms.Label
    Public WithEvents mat_ff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Lmat_WW As System.Windows.Forms.Label
    Public WithEvents mat_WW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Lmat_II As System.Windows.Forms.Label
    Public WithEvents mat_II As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents matWoodH As DevExpress.XtraEditors.TextEdit
    Public WithEvents matWoodB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LmatWood As System.Windows.Forms.Label
    Friend WithEvents Lmat_tt As System.Windows.Forms.Label
    Public WithEvents mat_EE As DevExpress.XtraEditors.TextEdit
    Public WithEvents mat_AA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Lmat_AA As System.Windows.Forms.Label
    Public WithEvents mat_GG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Lmat_GG As System.Windows.Forms.Label
    Public WithEvents matSectionSelf As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Public WithEvents matSectionSteel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Tuozuo_Num As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LTuozuo_Num As System.Windows.Forms.Label
    Friend WithEvents LTuozuo_conf As System.Windows.Forms.Label
    Public WithEvents Tuozuo_conf As DevExpress.XtraEditors.TextEdit
End Class
