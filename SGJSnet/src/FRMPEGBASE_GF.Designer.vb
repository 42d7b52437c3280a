<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMPEGBASE_GF
    Inherits SGJSnet.BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMPEGBASE_GF))
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label21 = New System.Windows.Forms.Label()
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
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.OkCancel1 = New SGJSnet.OkCancel()
        Me.TowerParam1 = New SGJSnet.TowerParam()
        Me.TuGrid1 = New SGJSnet.TuGrid()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit16 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(55, 14)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "基础类型"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.CheckEdit1)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit15)
        Me.GroupControl2.Controls.Add(Me.TextEdit14)
        Me.GroupControl2.Controls.Add(Me.TextEdit13)
        Me.GroupControl2.Controls.Add(Me.TextEdit12)
        Me.GroupControl2.Controls.Add(Me.TextEdit11)
        Me.GroupControl2.Controls.Add(Me.Label23)
        Me.GroupControl2.Controls.Add(Me.Label22)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 259)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(278, 249)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "承台参数"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(195, 25)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit5.TabIndex = 0
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(7, 208)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "承台是否设置暗粱"
        Me.CheckEdit1.Size = New System.Drawing.Size(117, 19)
        Me.CheckEdit1.TabIndex = 8
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "C35"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(195, 143)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit4.TabIndex = 6
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(195, 166)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit15.TabIndex = 7
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(195, 117)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit14.TabIndex = 4
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(195, 94)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit13.TabIndex = 3
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(195, 71)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit12.TabIndex = 2
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(195, 48)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit11.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(9, 169)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 12)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "承台顶面覆土厚度D(m)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(9, 146)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "承台砼强度等级"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(9, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "承台长度Lc或宽度Bc(m)"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "HRB335"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(182, 25)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"HPB235", "HPB300", "HRB335", "HRBF335", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500", "PCB1420"})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit3.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(9, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "承台钢筋级别"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(9, 183)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 12)
        Me.Label34.TabIndex = 44
        Me.Label34.Text = "保护层厚度(mm)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(236, 669)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(119, 12)
        Me.Label35.TabIndex = 45
        Me.Label35.Text = "风荷载设计值(kN/m2)"
        Me.Label35.Visible = False
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(422, 664)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(68, 20)
        Me.PopupContainerEdit4.TabIndex = 4
        Me.PopupContainerEdit4.Visible = False
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Location = New System.Drawing.Point(752, 118)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(369, 255)
        Me.PopupContainerControl1.TabIndex = 75
        '
        'FrmWindPower_TD1
        '
        Me.FrmWindPower_TD1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FrmWindPower_TD1.Location = New System.Drawing.Point(2, 36)
        Me.FrmWindPower_TD1.Name = "FrmWindPower_TD1"
        Me.FrmWindPower_TD1.Size = New System.Drawing.Size(276, 188)
        Me.FrmWindPower_TD1.TabIndex = 0
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = "20"
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(193, 177)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.Mask.EditMask = "f"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit19.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(9, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "桩钢筋级别"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(9, 75)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 14)
        Me.Label25.TabIndex = 31
        Me.Label25.Text = "桩类型"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(9, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 14)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "桩砼强度等级"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(9, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 14)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "桩形状"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(241, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "桩直径d(m)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(241, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 14)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "桩的空心直径(m)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(9, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 12)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "桩最小配筋率(%)"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "HRB335"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(182, 34)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"HPB235", "HPB300", "HRB335", "HRBF335", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500", "PCB1420"})
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit6.TabIndex = 0
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "C35"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(145, 49)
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
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(56, 72)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"预制桩", "大直径灌注桩(清底干净)", "泥浆护壁钻(冲)孔灌注桩", "干作业钻孔灌注桩", "沉管灌注桩", "钢管桩", "预应力混凝土管桩"})
        Me.ComboBoxEdit7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(157, 20)
        Me.ComboBoxEdit7.TabIndex = 4
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(145, 25)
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
        Me.TextEdit16.Location = New System.Drawing.Point(377, 27)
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
        Me.TextEdit17.Location = New System.Drawing.Point(377, 50)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit17.TabIndex = 5
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(193, 133)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit3.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.PopupContainerEdit3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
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
        Me.PopupContainerControl3.Location = New System.Drawing.Point(756, 418)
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
        Me.Label33.Size = New System.Drawing.Size(227, 14)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "3. 对于预应力混凝土管桩不宜小于0.45%"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label32.Location = New System.Drawing.Point(7, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(160, 14)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "2. 对于预制桩不宜小于0.8%"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label31.Location = New System.Drawing.Point(7, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(305, 14)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "1. 对于灌注桩不宜小于0.2%～0.65%，小直径桩取高值"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(241, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(69, 14)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "桩间距a(m)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl3.Controls.Add(Me.Label36)
        Me.GroupControl3.Controls.Add(Me.CheckEdit2)
        Me.GroupControl3.Controls.Add(Me.TextEdit17)
        Me.GroupControl3.Controls.Add(Me.TextEdit16)
        Me.GroupControl3.Controls.Add(Me.Label38)
        Me.GroupControl3.Controls.Add(Me.SimpleButton7)
        Me.GroupControl3.Controls.Add(Me.TextEdit20)
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl3.Controls.Add(Me.Label29)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.GroupControl3.Controls.Add(Me.Label27)
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Location = New System.Drawing.Point(296, 240)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(450, 122)
        Me.GroupControl3.TabIndex = 5
        Me.GroupControl3.Text = "桩参数"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(377, 73)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(68, 22)
        Me.PopupContainerEdit1.TabIndex = 7
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.Label8)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(756, 389)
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
        Me.Label8.Size = New System.Drawing.Size(138, 14)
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
        Me.Label38.Location = New System.Drawing.Point(9, 101)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(99, 14)
        Me.Label38.TabIndex = 66
        Me.Label38.Text = "桩的入土深度(m)"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(377, 96)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(68, 21)
        Me.SimpleButton7.TabIndex = 9
        Me.SimpleButton7.Text = "格构参数"
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(145, 96)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(68, 20)
        Me.TextEdit20.TabIndex = 8
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(242, 99)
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
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(664, 377)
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
        Me.OkCancel1.Location = New System.Drawing.Point(756, 9)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.Size = New System.Drawing.Size(82, 100)
        Me.OkCancel1.TabIndex = 76
        '
        'TowerParam1
        '
        Me.TowerParam1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TowerParam1.Location = New System.Drawing.Point(3, 30)
        Me.TowerParam1.Name = "TowerParam1"
        Me.TowerParam1.Size = New System.Drawing.Size(278, 223)
        Me.TowerParam1.TabIndex = 1
        '
        'TuGrid1
        '
        Me.TuGrid1.Location = New System.Drawing.Point(296, 368)
        Me.TuGrid1.Name = "TuGrid1"
        Me.TuGrid1.Size = New System.Drawing.Size(450, 170)
        Me.TuGrid1.TabIndex = 8
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(520, 377)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        CType(Me.SpinEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(56, 18)
        Me.SpinEdit1.TabIndex = 6
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(481, 10)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(262, 222)
        Me.PictureEdit2.TabIndex = 110
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(296, 10)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(189, 222)
        Me.PictureEdit1.TabIndex = 109
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerEdit4)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit9)
        Me.Panel1.Controls.Add(Me.SpinEdit1)
        Me.Panel1.Controls.Add(Me.PictureEdit1)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.TuGrid1)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.GroupControl3)
        Me.Panel1.Controls.Add(Me.PictureEdit2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1146, 760)
        Me.Panel1.TabIndex = 111
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(290, 540)
        Me.XtraTabControl1.TabIndex = 111
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage5})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.TowerParam1)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(284, 511)
        Me.XtraTabPage1.Text = "基本参数"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(284, 511)
        Me.XtraTabPage2.Text = "实际配筋参数"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit14)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit13)
        Me.GroupControl5.Controls.Add(Me.Label4)
        Me.GroupControl5.Location = New System.Drawing.Point(5, 404)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(274, 104)
        Me.GroupControl5.TabIndex = 8
        Me.GroupControl5.Text = "承台暗梁配筋参数"
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.EditValue = "15"
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(193, 50)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit14.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.ComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit13.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit13.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit13.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(9, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 12)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "承台暗梁钢筋直径（mm）"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.GroupControl4.Controls.Add(Me.TextEdit2)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit15)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl4.Controls.Add(Me.Label34)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit16)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.TextEdit19)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Controls.Add(Me.Label21)
        Me.GroupControl4.Location = New System.Drawing.Point(5, 185)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(274, 213)
        Me.GroupControl4.TabIndex = 7
        Me.GroupControl4.Text = "承台配筋参数"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(9, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 12)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "承台钢筋抗拉强度(N/mm2)"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = "215"
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(193, 49)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit2.TabIndex = 47
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "150"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(193, 151)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"200", "190", "180", "170", "160", "150", "140", "130", "120", "110", "100", "90", "80", "70", "60", "50"})
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit15.TabIndex = 37
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "20"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(193, 73)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(9, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 12)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "承台顶部钢筋间距(mm)"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "150"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(193, 99)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"200", "190", "180", "170", "160", "150", "140", "130", "120", "110", "100", "90", "80", "70", "60", "50"})
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit10.TabIndex = 0
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "20"
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(193, 125)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit16.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(9, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 12)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "承台顶部钢筋直径（mm）"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(9, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 12)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "承台底部钢筋直径（mm）"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(9, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "承台底部钢筋间距（mm）"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit12)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit3)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl1.Controls.Add(Me.Label24)
        Me.GroupControl1.Controls.Add(Me.Label30)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(274, 176)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "桩配筋参数"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(9, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "桩钢筋抗拉强度(N/mm2)"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "215"
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(193, 58)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(68, 18)
        Me.TextEdit1.TabIndex = 45
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "22"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(193, 82)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit11.TabIndex = 2
        '
        'ComboBoxEdit12
        '
        Me.ComboBoxEdit12.EditValue = "15"
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(193, 107)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit12.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(68, 18)
        Me.ComboBoxEdit12.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(9, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "桩钢筋直径（mm）"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(9, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "桩钢筋根数"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(284, 511)
        Me.XtraTabPage5.Text = "风荷载参数"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.FrmWindPower_TD1)
        Me.GroupControl6.Location = New System.Drawing.Point(2, 4)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(280, 504)
        Me.GroupControl6.TabIndex = 0
        '
        'FRMPEGBASE_GF
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1146, 760)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "FRMPEGBASE_GF"
        Me.Tag = My.Resources.Resource1.pkpmcn
        Me.Text = "矩形承台桩基础计算"
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents OkCancel1 As SGJSnet.OkCancel
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TowerParam1 As SGJSnet.TowerParam
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents FrmWindPower_TD1 As SGJSnet.frmWindPower_TD
    Public WithEvents TuGrid1 As SGJSnet.TuGrid
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Public WithEvents ComboBoxEdit14 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
End Class
