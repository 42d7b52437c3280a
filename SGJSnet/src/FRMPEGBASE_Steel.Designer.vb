<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMPEGBASE_Steel
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMPEGBASE_Steel))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit4 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmWindPower_TD1 = New SGJSnet.frmWindPower_TD()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.OkCancel1 = New SGJSnet.OkCancel()
        Me.TowerParam1 = New SGJSnet.TowerParam()
        Me.TuGrid1 = New SGJSnet.TuGrid()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XtraTabControl3 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit17 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit16 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit19 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit20 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.XtraTabControl4 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl3.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl3.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "4桩基础"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(205, 8)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"4桩基础", "5桩基础", "9桩基础"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(14, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "基础类型"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.CheckEdit1)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl2.Controls.Add(Me.TextEdit15)
        Me.GroupControl2.Controls.Add(Me.TextEdit14)
        Me.GroupControl2.Controls.Add(Me.TextEdit13)
        Me.GroupControl2.Controls.Add(Me.TextEdit12)
        Me.GroupControl2.Controls.Add(Me.TextEdit11)
        Me.GroupControl2.Controls.Add(Me.Label23)
        Me.GroupControl2.Controls.Add(Me.Label22)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 259)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(268, 231)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "柱顶承台参数"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(195, 25)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit5.TabIndex = 0
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(7, 209)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "承台是否设置暗粱"
        Me.CheckEdit1.Size = New System.Drawing.Size(117, 19)
        Me.CheckEdit1.TabIndex = 8
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "C35"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(195, 164)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit4.TabIndex = 6
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "HRB335"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(195, 140)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"HPB235", "HPB300", "HRB335", "HRBF335", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit3.TabIndex = 5
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(195, 187)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit15.TabIndex = 7
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(195, 117)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit14.TabIndex = 4
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(195, 94)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit13.TabIndex = 3
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(195, 71)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit12.TabIndex = 2
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(195, 48)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit11.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(9, 190)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 12)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "承台顶面覆土厚度D(m)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(9, 167)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "承台砼强度等级"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(9, 144)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "承台钢筋级别"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(9, 121)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 12)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "地下水位标高(m)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(9, 98)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 12)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "承台顶面标高(m)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(9, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "承台箍筋间距(mm)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(9, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 12)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "承台厚度Hc(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(9, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "承台长度Lc或宽度Bc(m)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(15, 502)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 12)
        Me.Label34.TabIndex = 44
        Me.Label34.Text = "保护层厚度(mm)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(15, 524)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(119, 12)
        Me.Label35.TabIndex = 45
        Me.Label35.Text = "风荷载设计值(kN/m2)"
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(201, 519)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit4.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(68, 20)
        Me.PopupContainerEdit4.TabIndex = 4
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.FrmWindPower_TD1)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(739, 118)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(295, 194)
        Me.PopupContainerControl1.TabIndex = 75
        '
        'FrmWindPower_TD1
        '
        Me.FrmWindPower_TD1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmWindPower_TD1.Location = New System.Drawing.Point(3, 3)
        Me.FrmWindPower_TD1.Name = "FrmWindPower_TD1"
        Me.FrmWindPower_TD1.Size = New System.Drawing.Size(289, 187)
        Me.FrmWindPower_TD1.TabIndex = 0
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(201, 497)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Mask.EditMask = "f"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit19.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(9, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "桩钢筋级别"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(9, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 12)
        Me.Label25.TabIndex = 31
        Me.Label25.Text = "桩型与工艺"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(9, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "桩砼强度等级"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(230, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 12)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "桩形状"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(230, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "桩直径d(m)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(230, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 12)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "桩的空心直径(m)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(9, 75)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 12)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "桩最小配筋率(%)"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "HRB335"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(139, 3)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"HPB235", "HPB300", "HRB335", "HRBF335", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit6.TabIndex = 0
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "C35"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(139, 26)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit5.TabIndex = 2
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = "预制桩"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(96, 49)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"预制桩", "大直径灌注桩(清底干净)", "泥浆护壁钻(冲)孔灌注桩", "干作业钻孔灌注桩(d<0.8m)", "沉管灌注桩", "钢管桩"})
        Me.ComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(111, 20)
        Me.ComboBoxEdit7.TabIndex = 4
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(364, 3)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"圆桩", "方桩"})
        Me.ComboBoxEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit8.TabIndex = 1
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(364, 26)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Mask.EditMask = "f"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit16.TabIndex = 3
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(364, 49)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit17.TabIndex = 5
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(139, 72)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit3.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit3.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(68, 22)
        Me.PopupContainerEdit3.TabIndex = 6
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.Label33)
        Me.PopupContainerControl3.Controls.Add(Me.Label32)
        Me.PopupContainerControl3.Controls.Add(Me.Label31)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(743, 369)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(275, 67)
        Me.PopupContainerControl3.TabIndex = 112
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label33.Location = New System.Drawing.Point(7, 46)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(221, 12)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "3. 对于预应力混凝土管桩不宜小于0.45%"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label32.Location = New System.Drawing.Point(7, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(155, 12)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "2. 对于预制桩不宜小于0.8%"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label31.Location = New System.Drawing.Point(7, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(293, 12)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "1. 对于灌注桩不宜小于0.2%～0.65%，小直径桩取高值"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(230, 52)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 12)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "桩间距a(m)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl3.Controls.Add(Me.Label36)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit3)
        Me.GroupControl3.Controls.Add(Me.CheckEdit2)
        Me.GroupControl3.Controls.Add(Me.TextEdit17)
        Me.GroupControl3.Controls.Add(Me.TextEdit16)
        Me.GroupControl3.Controls.Add(Me.Label38)
        Me.GroupControl3.Controls.Add(Me.TextEdit20)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl3.Controls.Add(Me.Label30)
        Me.GroupControl3.Controls.Add(Me.Label29)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.GroupControl3.Controls.Add(Me.Label27)
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Controls.Add(Me.Label24)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(439, 121)
        Me.GroupControl3.TabIndex = 5
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(364, 72)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit1.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit1.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(68, 22)
        Me.PopupContainerEdit1.TabIndex = 7
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.Label8)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(743, 340)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(126, 23)
        Me.PopupContainerControl2.TabIndex = 113
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label8.Location = New System.Drawing.Point(2, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "如果为实心桩，请输入0!"
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(330, 151)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = "桩是否空心"
        Me.CheckEdit2.Size = New System.Drawing.Size(81, 19)
        Me.CheckEdit2.TabIndex = 60
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(9, 98)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(95, 12)
        Me.Label38.TabIndex = 66
        Me.Label38.Text = "桩的入土深度(m)"
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(139, 95)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit20.TabIndex = 8
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(190, 708)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(68, 21)
        Me.SimpleButton7.TabIndex = 9
        Me.SimpleButton7.Text = "格构参数"
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(57, 711)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "是否计算格构柱"
        Me.CheckEdit3.Size = New System.Drawing.Size(110, 19)
        Me.CheckEdit3.TabIndex = 72
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "特征值"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(657, 424)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"特征值", "标准值"})
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit9.TabIndex = 7
        '
        'OkCancel1
        '
        Me.OkCancel1.Location = New System.Drawing.Point(743, 9)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.Size = New System.Drawing.Size(82, 100)
        Me.OkCancel1.TabIndex = 76
        '
        'TowerParam1
        '
        Me.TowerParam1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TowerParam1.Location = New System.Drawing.Point(2, 30)
        Me.TowerParam1.Name = "TowerParam1"
        Me.TowerParam1.Size = New System.Drawing.Size(272, 223)
        Me.TowerParam1.TabIndex = 1
        '
        'TuGrid1
        '
        Me.TuGrid1.Location = New System.Drawing.Point(289, 415)
        Me.TuGrid1.Name = "TuGrid1"
        Me.TuGrid1.Size = New System.Drawing.Size(450, 175)
        Me.TuGrid1.TabIndex = 8
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(513, 424)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(56, 18)
        Me.SpinEdit1.TabIndex = 6
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(3, 2)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(443, 222)
        Me.PictureEdit2.TabIndex = 110
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.XtraTabControl4)
        Me.Panel1.Controls.Add(Me.XtraTabControl3)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit9)
        Me.Panel1.Controls.Add(Me.SpinEdit1)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.TuGrid1)
        Me.Panel1.Controls.Add(Me.SimpleButton7)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Controls.Add(Me.CheckEdit3)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1087, 760)
        Me.Panel1.TabIndex = 111
        '
        'XtraTabControl3
        '
        Me.XtraTabControl3.Location = New System.Drawing.Point(288, 3)
        Me.XtraTabControl3.Name = "XtraTabControl3"
        Me.XtraTabControl3.SelectedTabPage = Me.XtraTabPage6
        Me.XtraTabControl3.Size = New System.Drawing.Size(454, 255)
        Me.XtraTabControl3.TabIndex = 115
        Me.XtraTabControl3.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage6, Me.XtraTabPage7})
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.PictureEdit2)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(448, 226)
        Me.XtraTabPage6.Text = "塔吊示意图"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.PictureEdit1)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(448, 226)
        Me.XtraTabPage7.Text = "格构柱示意图"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(3, 2)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(443, 222)
        Me.PictureEdit1.TabIndex = 111
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(288, 259)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage4
        Me.XtraTabControl2.Size = New System.Drawing.Size(452, 155)
        Me.XtraTabControl2.TabIndex = 114
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage4, Me.XtraTabPage5})
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(446, 126)
        Me.XtraTabPage4.Text = "桩参数"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(446, 126)
        Me.XtraTabPage5.Text = "格构柱参数"
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl8.Controls.Add(Me.TextEdit9)
        Me.GroupControl8.Controls.Add(Me.Label10)
        Me.GroupControl8.Controls.Add(Me.TextEdit2)
        Me.GroupControl8.Controls.Add(Me.Label12)
        Me.GroupControl8.Controls.Add(Me.Label13)
        Me.GroupControl8.Controls.Add(Me.TextEdit23)
        Me.GroupControl8.Controls.Add(Me.TextEdit24)
        Me.GroupControl8.Controls.Add(Me.TextEdit25)
        Me.GroupControl8.Controls.Add(Me.ComboBoxEdit17)
        Me.GroupControl8.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl8.Controls.Add(Me.TextEdit26)
        Me.GroupControl8.Controls.Add(Me.TextEdit27)
        Me.GroupControl8.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl8.Controls.Add(Me.Label41)
        Me.GroupControl8.Controls.Add(Me.Label49)
        Me.GroupControl8.Controls.Add(Me.Label50)
        Me.GroupControl8.Controls.Add(Me.Label51)
        Me.GroupControl8.Controls.Add(Me.Label52)
        Me.GroupControl8.Controls.Add(Me.Label53)
        Me.GroupControl8.Location = New System.Drawing.Point(3, 5)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(439, 118)
        Me.GroupControl8.TabIndex = 0
        '
        'TextEdit9
        '
        Me.TextEdit9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit9.EditValue = "2.0"
        Me.TextEdit9.Location = New System.Drawing.Point(172, 84)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit9.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit9.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit9.Properties.Mask.EditMask = "f3"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 85
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(7, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "格构柱插入桩体长度(m)"
        '
        'TextEdit2
        '
        Me.TextEdit2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit2.Location = New System.Drawing.Point(364, 84)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit2.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit2.Properties.Mask.EditMask = "f3"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit2.Size = New System.Drawing.Size(67, 18)
        Me.TextEdit2.TabIndex = 74
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(172, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(16, 17)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "×"
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(269, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(95, 12)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "缀板竖向净距(m)"
        '
        'TextEdit23
        '
        Me.TextEdit23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit23.Location = New System.Drawing.Point(364, 60)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit23.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit23.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit23.Properties.Mask.EditMask = "f3"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit23.Size = New System.Drawing.Size(67, 18)
        Me.TextEdit23.TabIndex = 73
        '
        'TextEdit24
        '
        Me.TextEdit24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit24.Location = New System.Drawing.Point(364, 6)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit24.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit24.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit24.Properties.Mask.EditMask = "f3"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit24.Size = New System.Drawing.Size(67, 18)
        Me.TextEdit24.TabIndex = 71
        '
        'TextEdit25
        '
        Me.TextEdit25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit25.Location = New System.Drawing.Point(364, 33)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit25.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit25.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit25.Properties.Mask.EditMask = "f3"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit25.Size = New System.Drawing.Size(67, 18)
        Me.TextEdit25.TabIndex = 72
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(40, 32)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit17.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(212, 18)
        Me.ComboBoxEdit17.TabIndex = 67
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(82, 6)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit18.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Properties.Items.AddRange(New Object() {"角钢+角钢缀条", "槽钢+角钢缀条", "角钢+缀板", "槽钢+缀板", "角钢+钢筋缀条", "槽钢+钢筋缀条"})
        Me.ComboBoxEdit18.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(171, 18)
        Me.ComboBoxEdit18.TabIndex = 66
        '
        'TextEdit26
        '
        Me.TextEdit26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit26.Location = New System.Drawing.Point(107, 58)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit26.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit26.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit26.Properties.Mask.EditMask = "f3"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit26.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit26.TabIndex = 69
        Me.TextEdit26.Visible = False
        '
        'TextEdit27
        '
        Me.TextEdit27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEdit27.Location = New System.Drawing.Point(194, 58)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit27.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEdit27.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit27.Properties.Mask.EditMask = "f3"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEdit27.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit27.TabIndex = 70
        Me.TextEdit27.Visible = False
        '
        'ComboBoxEdit21
        '
        Me.ComboBoxEdit21.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(40, 58)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit21.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(212, 18)
        Me.ComboBoxEdit21.TabIndex = 68
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(7, 33)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(29, 12)
        Me.Label41.TabIndex = 82
        Me.Label41.Text = "主肢"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(7, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 81
        Me.Label49.Text = "缀条"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(269, 63)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(83, 12)
        Me.Label50.TabIndex = 80
        Me.Label50.Text = "格构柱净高(m)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(269, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(83, 12)
        Me.Label51.TabIndex = 79
        Me.Label51.Text = "截面尺寸a1(m)"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(269, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(83, 12)
        Me.Label52.TabIndex = 78
        Me.Label52.Text = "截面尺寸b1(m)"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(7, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(65, 12)
        Me.Label53.TabIndex = 77
        Me.Label53.Text = "格构柱类型"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(283, 587)
        Me.XtraTabControl1.TabIndex = 111
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.Label35)
        Me.XtraTabPage1.Controls.Add(Me.TowerParam1)
        Me.XtraTabPage1.Controls.Add(Me.PopupContainerEdit4)
        Me.XtraTabPage1.Controls.Add(Me.Label34)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit19)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(277, 558)
        Me.XtraTabPage1.Text = "基本参数"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(277, 558)
        Me.XtraTabPage2.Text = "实际配筋参数"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit14)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit13)
        Me.GroupControl5.Controls.Add(Me.Label4)
        Me.GroupControl5.Location = New System.Drawing.Point(7, 291)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(266, 264)
        Me.GroupControl5.TabIndex = 8
        Me.GroupControl5.Text = "承台暗梁配筋参数"
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.EditValue = "15"
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(193, 50)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit14.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(9, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "承台暗梁钢筋根数"
        '
        'ComboBoxEdit13
        '
        Me.ComboBoxEdit13.EditValue = "20"
        Me.ComboBoxEdit13.Location = New System.Drawing.Point(193, 28)
        Me.ComboBoxEdit13.Name = "ComboBoxEdit13"
        Me.ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit13.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit13.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit13.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(9, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 12)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "承台暗梁钢筋直径（mm）"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit15)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit16)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Location = New System.Drawing.Point(7, 129)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(266, 153)
        Me.GroupControl4.TabIndex = 7
        Me.GroupControl4.Text = "承台配筋参数"
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "150"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(193, 104)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"200", "190", "180", "170", "160", "150", "140", "130", "120", "110", "100", "90", "80", "70", "60", "50"})
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit15.TabIndex = 37
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "20"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(193, 28)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(9, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 12)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "承台顶部钢筋间距(mm)"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "150"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(193, 50)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"200", "190", "180", "170", "160", "150", "140", "130", "120", "110", "100", "90", "80", "70", "60", "50"})
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit10.TabIndex = 0
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "20"
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(193, 82)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit16.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(9, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 12)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "承台顶部钢筋直径（mm）"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(9, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 12)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "承台底部钢筋直径（mm）"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(9, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "承台底部钢筋间距（mm）"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit12)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Location = New System.Drawing.Point(7, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(266, 112)
        Me.GroupControl1.TabIndex = 6
        Me.GroupControl1.Text = "桩配筋参数"
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "22"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(193, 30)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit11.TabIndex = 2
        '
        'ComboBoxEdit12
        '
        Me.ComboBoxEdit12.EditValue = "15"
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(193, 53)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit12.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(9, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "桩钢筋直径（mm）"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(9, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "桩钢筋根数"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(277, 558)
        Me.XtraTabPage3.Text = "钢平台参数"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.TextEdit8)
        Me.GroupControl7.Controls.Add(Me.ComboBoxEdit19)
        Me.GroupControl7.Controls.Add(Me.ComboBoxEdit20)
        Me.GroupControl7.Controls.Add(Me.TextEdit10)
        Me.GroupControl7.Controls.Add(Me.TextEdit18)
        Me.GroupControl7.Controls.Add(Me.TextEdit21)
        Me.GroupControl7.Controls.Add(Me.TextEdit22)
        Me.GroupControl7.Controls.Add(Me.Label42)
        Me.GroupControl7.Controls.Add(Me.Label43)
        Me.GroupControl7.Controls.Add(Me.Label44)
        Me.GroupControl7.Controls.Add(Me.Label45)
        Me.GroupControl7.Controls.Add(Me.Label46)
        Me.GroupControl7.Controls.Add(Me.Label47)
        Me.GroupControl7.Controls.Add(Me.Label48)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 183)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(268, 372)
        Me.GroupControl7.TabIndex = 4
        Me.GroupControl7.Text = "连接结点参数"
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = "2"
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(195, 25)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit8.TabIndex = 0
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.EditValue = "四边简支"
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(116, 164)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Properties.Items.AddRange(New Object() {"四边简支", "三边简支，一边固支", "两边简支，两边固支Ａ", "两边简支，两边固支Ｂ", "一边简支，三边固支", "四边固支"})
        Me.ComboBoxEdit19.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(147, 20)
        Me.ComboBoxEdit19.TabIndex = 6
        '
        'ComboBoxEdit20
        '
        Me.ComboBoxEdit20.EditValue = "双向板"
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(195, 140)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Properties.Items.AddRange(New Object() {"单向板", "双向板"})
        Me.ComboBoxEdit20.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(68, 20)
        Me.ComboBoxEdit20.TabIndex = 5
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = "215"
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(195, 117)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit10.TabIndex = 4
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = "75"
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(195, 94)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Mask.EditMask = "f"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit18.TabIndex = 3
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = "200"
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(195, 71)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Mask.EditMask = "f"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit21.TabIndex = 2
        '
        'TextEdit22
        '
        Me.TextEdit22.EditValue = "16"
        Me.TextEdit22.EnterMoveNextControl = True
        Me.TextEdit22.Location = New System.Drawing.Point(195, 48)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Mask.EditMask = "f"
        Me.TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit22.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit22.TabIndex = 1
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(9, 167)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 12)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "双向板支撑形式"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(9, 144)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 12)
        Me.Label43.TabIndex = 34
        Me.Label43.Text = "钢平台验算方式"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(9, 121)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(89, 12)
        Me.Label44.TabIndex = 33
        Me.Label44.Text = "抗弯强度设计值"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(9, 98)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(77, 12)
        Me.Label45.TabIndex = 32
        Me.Label45.Text = "节点板宽(mm)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(9, 75)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 12)
        Me.Label46.TabIndex = 31
        Me.Label46.Text = "节点板长(mm)"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(9, 51)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(77, 12)
        Me.Label47.TabIndex = 30
        Me.Label47.Text = "节点板厚(mm)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(9, 28)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 12)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "单边节点板个数"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TextEdit1)
        Me.GroupControl6.Controls.Add(Me.TextEdit4)
        Me.GroupControl6.Controls.Add(Me.TextEdit6)
        Me.GroupControl6.Controls.Add(Me.TextEdit7)
        Me.GroupControl6.Controls.Add(Me.Label15)
        Me.GroupControl6.Controls.Add(Me.Label37)
        Me.GroupControl6.Controls.Add(Me.Label39)
        Me.GroupControl6.Controls.Add(Me.Label40)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(268, 172)
        Me.GroupControl6.TabIndex = 3
        Me.GroupControl6.Text = "钢平台参数"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "1.50"
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(195, 25)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = "0.50"
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(195, 94)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit4.TabIndex = 3
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = "6.0"
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(195, 71)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit6.TabIndex = 2
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = "50"
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(195, 48)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit7.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(9, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "平台底面标高(m)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(9, 75)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 12)
        Me.Label37.TabIndex = 31
        Me.Label37.Text = "平台总重(kN)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(9, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(89, 12)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "平台厚度Hs(mm)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(9, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 12)
        Me.Label40.TabIndex = 29
        Me.Label40.Text = "平台宽度Bs(m)"
        '
        'XtraTabControl4
        '
        Me.XtraTabControl4.Location = New System.Drawing.Point(787, 465)
        Me.XtraTabControl4.Name = "XtraTabControl4"
        Me.XtraTabControl4.SelectedTabPage = Me.XtraTabPage8
        Me.XtraTabControl4.Size = New System.Drawing.Size(288, 242)
        Me.XtraTabControl4.TabIndex = 122
        Me.XtraTabControl4.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage8, Me.XtraTabPage9})
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(282, 213)
        Me.XtraTabPage8.Text = "塔吊参数"
        '
        'XtraTabPage9
        '
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.Size = New System.Drawing.Size(282, 213)
        Me.XtraTabPage9.Text = "风荷载参数"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        '
        'FRMPEGBASE_Steel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1087, 760)
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2007 Pink"
        Me.Name = "FRMPEGBASE_Steel"
        Me.Tag = My.Resources.Resource1.pkpmcn
        Me.Text = "钢平台桩基础计算"
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl3.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
