<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaoPoGeneral_1
    Inherits SGJSnet.BaseForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaoPoGeneral_1))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.PopupContainerControl8 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PopupContainerControl7 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerEdit9 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit8 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.PopupContainerEdit7 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl6 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit6 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl5 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PictureEdit32 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit31 = New DevExpress.XtraEditors.PictureEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerEdit5 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl4 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PictureEdit23 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit22 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit21 = New DevExpress.XtraEditors.PictureEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.PopupContainerEdit4 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Panel1.SuspendLayout()
        CType(Me.PopupContainerControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl8.SuspendLayout()
        CType(Me.PopupContainerControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl7.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl6.SuspendLayout()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl5.SuspendLayout()
        CType(Me.PictureEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl4.SuspendLayout()
        CType(Me.PictureEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl3.SuspendLayout()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl8)
        Me.Panel1.Controls.Add(Me.PopupContainerControl7)
        Me.Panel1.Controls.Add(Me.GroupControl4)
        Me.Panel1.Controls.Add(Me.GroupControl3)
        Me.Panel1.Controls.Add(Me.GroupControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl6)
        Me.Panel1.Controls.Add(Me.PopupContainerControl5)
        Me.Panel1.Controls.Add(Me.PopupContainerControl4)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.GroupControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(778, 418)
        Me.Panel1.TabIndex = 1
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel_H1.Location = New System.Drawing.Point(369, 363)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(313, 35)
        Me.OkCancel_H1.TabIndex = 346
        '
        'PopupContainerControl8
        '
        Me.PopupContainerControl8.Controls.Add(Me.Label21)
        Me.PopupContainerControl8.Location = New System.Drawing.Point(889, 86)
        Me.PopupContainerControl8.Name = "PopupContainerControl8"
        Me.PopupContainerControl8.Size = New System.Drawing.Size(145, 30)
        Me.PopupContainerControl8.TabIndex = 345
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label21.Location = New System.Drawing.Point(6, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(137, 14)
        Me.Label21.TabIndex = 322
        Me.Label21.Text = "a = 1.3 H, 或者 a = 1.4"
        '
        'PopupContainerControl7
        '
        Me.PopupContainerControl7.Controls.Add(Me.Label34)
        Me.PopupContainerControl7.Location = New System.Drawing.Point(765, 86)
        Me.PopupContainerControl7.Name = "PopupContainerControl7"
        Me.PopupContainerControl7.Size = New System.Drawing.Size(118, 30)
        Me.PopupContainerControl7.TabIndex = 345
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label34.Location = New System.Drawing.Point(6, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(100, 14)
        Me.Label34.TabIndex = 322
        Me.Label34.Text = "L = (0.6～0.8) H"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit9)
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit8)
        Me.GroupControl4.Controls.Add(Me.PictureEdit1)
        Me.GroupControl4.Controls.Add(Me.CheckEdit4)
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit7)
        Me.GroupControl4.Controls.Add(Me.Label31)
        Me.GroupControl4.Controls.Add(Me.Label30)
        Me.GroupControl4.Controls.Add(Me.TextEdit10)
        Me.GroupControl4.Controls.Add(Me.Label29)
        Me.GroupControl4.Controls.Add(Me.Label28)
        Me.GroupControl4.Controls.Add(Me.Label27)
        Me.GroupControl4.Controls.Add(Me.TextEdit9)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.Label23)
        Me.GroupControl4.Location = New System.Drawing.Point(341, 136)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(418, 221)
        Me.GroupControl4.TabIndex = 344
        Me.GroupControl4.Text = "冻土爆破特征"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(329, 190)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"粘土", "砂砾土", "腐殖土、砂土"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit5.TabIndex = 347
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(329, 164)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"标准爆破", "松动爆破"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit4.TabIndex = 347
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(263, 138)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"硝铵炸药", "梯恩梯、苦味酸", "硝化甘油", "黑火药"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit3.TabIndex = 346
        '
        'PopupContainerEdit9
        '
        Me.PopupContainerEdit9.Location = New System.Drawing.Point(307, 110)
        Me.PopupContainerEdit9.Name = "PopupContainerEdit9"
        Me.PopupContainerEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit9.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit9.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit9.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit9.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit9.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit9.Properties.PopupControl = Me.PopupContainerControl8
        Me.PopupContainerEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit9.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit9.TabIndex = 340
        '
        'PopupContainerEdit8
        '
        Me.PopupContainerEdit8.Location = New System.Drawing.Point(307, 56)
        Me.PopupContainerEdit8.Name = "PopupContainerEdit8"
        Me.PopupContainerEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit8.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit8.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit8.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit8.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit8.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit8.Properties.PopupControl = Me.PopupContainerControl7
        Me.PopupContainerEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit8.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit8.TabIndex = 340
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 30)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(202, 180)
        Me.PictureEdit1.TabIndex = 322
        '
        'CheckEdit4
        '
        Me.CheckEdit4.Location = New System.Drawing.Point(158, 0)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit4.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit4.Properties.Caption = "冻土爆破计算"
        Me.CheckEdit4.Size = New System.Drawing.Size(123, 19)
        Me.CheckEdit4.TabIndex = 2
        '
        'PopupContainerEdit7
        '
        Me.PopupContainerEdit7.Location = New System.Drawing.Point(87, 0)
        Me.PopupContainerEdit7.Name = "PopupContainerEdit7"
        Me.PopupContainerEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit7.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit7.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit7.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit7.Properties.PopupControl = Me.PopupContainerControl6
        Me.PopupContainerEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit7.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit7.TabIndex = 1
        '
        'PopupContainerControl6
        '
        Me.PopupContainerControl6.Controls.Add(Me.Label22)
        Me.PopupContainerControl6.Location = New System.Drawing.Point(765, 12)
        Me.PopupContainerControl6.Name = "PopupContainerControl6"
        Me.PopupContainerControl6.Size = New System.Drawing.Size(283, 65)
        Me.PopupContainerControl6.TabIndex = 340
        '
        'Label22
        '
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label22.Location = New System.Drawing.Point(6, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(276, 60)
        Me.Label22.TabIndex = 322
        Me.Label22.Text = "冻土爆破适用于冻结土壤、厚度不大于2.0 m 的地区，炮孔直径30～75mm之间，孔深" & _
    "不应超过冻土厚度，以免爆炸力量消耗在炸软土而影响爆炸效果。"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(206, 193)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 337
        Me.Label31.Text = "土壤类别"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(206, 167)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 337
        Me.Label30.Text = "爆破类型"
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(329, 84)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit10.TabIndex = 344
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(206, 141)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 337
        Me.Label29.Text = "炸药种类"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(206, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(101, 12)
        Me.Label28.TabIndex = 337
        Me.Label28.Text = "相邻炮孔间距a(m)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(206, 87)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(89, 12)
        Me.Label27.TabIndex = 337
        Me.Label27.Text = "最小抵抗线W(m)"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(329, 30)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 344
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(206, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 337
        Me.Label26.Text = "炮孔深度L(m)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(206, 33)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(89, 12)
        Me.Label23.TabIndex = 337
        Me.Label23.Text = "冻土层厚度H(m)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl3.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl3.Controls.Add(Me.Label15)
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.TextEdit8)
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.GroupControl3.Controls.Add(Me.TextEdit6)
        Me.GroupControl3.Controls.Add(Me.Label12)
        Me.GroupControl3.Controls.Add(Me.Label11)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit6)
        Me.GroupControl3.Location = New System.Drawing.Point(341, 12)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(418, 118)
        Me.GroupControl3.TabIndex = 344
        Me.GroupControl3.Text = "定向爆破特征"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(117, 83)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"岩石硝铵(1号)", "岩石硝铵(2号)", "露天硝铵(2、3号)", "62%胶质炸药", "35%胶质炸药", "混合胶质炸药", "梯恩梯", "铵油炸药", "黑火药"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit2.TabIndex = 346
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(329, 57)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit1.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.Mask.EditMask = "f"
        Me.ButtonEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit1.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit1.TabIndex = 345
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(206, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(89, 24)
        Me.Label15.TabIndex = 338
        Me.Label15.Text = "炸药单位消耗量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q(kg/m3)"
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(158, 0)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "定向爆破计算"
        Me.CheckEdit3.Size = New System.Drawing.Size(123, 19)
        Me.CheckEdit3.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(206, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 337
        Me.Label14.Text = "抛掷率(%)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(10, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 337
        Me.Label13.Text = "炸药种类"
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(329, 31)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit8.TabIndex = 344
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(117, 57)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit7.TabIndex = 344
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(117, 31)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit6.TabIndex = 344
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(113, 12)
        Me.Label12.TabIndex = 337
        Me.Label12.Text = "自然地面坡度α(°)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(10, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "最小抵抗线W(m)"
        '
        'PopupContainerEdit6
        '
        Me.PopupContainerEdit6.Location = New System.Drawing.Point(89, 0)
        Me.PopupContainerEdit6.Name = "PopupContainerEdit6"
        Me.PopupContainerEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit6.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit6.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit6.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit6.Properties.PopupControl = Me.PopupContainerControl5
        Me.PopupContainerEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit6.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit6.TabIndex = 1
        '
        'PopupContainerControl5
        '
        Me.PopupContainerControl5.Controls.Add(Me.PictureEdit32)
        Me.PopupContainerControl5.Controls.Add(Me.PictureEdit31)
        Me.PopupContainerControl5.Controls.Add(Me.Label24)
        Me.PopupContainerControl5.Controls.Add(Me.Label25)
        Me.PopupContainerControl5.Location = New System.Drawing.Point(767, 122)
        Me.PopupContainerControl5.Name = "PopupContainerControl5"
        Me.PopupContainerControl5.Size = New System.Drawing.Size(283, 337)
        Me.PopupContainerControl5.TabIndex = 340
        '
        'PictureEdit32
        '
        Me.PictureEdit32.Location = New System.Drawing.Point(9, 218)
        Me.PictureEdit32.Name = "PictureEdit32"
        Me.PictureEdit32.Size = New System.Drawing.Size(263, 113)
        Me.PictureEdit32.TabIndex = 322
        '
        'PictureEdit31
        '
        Me.PictureEdit31.Location = New System.Drawing.Point(9, 99)
        Me.PictureEdit31.Name = "PictureEdit31"
        Me.PictureEdit31.Size = New System.Drawing.Size(263, 113)
        Me.PictureEdit31.TabIndex = 322
        '
        'Label24
        '
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label24.Location = New System.Drawing.Point(6, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(276, 33)
        Me.Label24.TabIndex = 322
        Me.Label24.Text = "爆破作用指数，当抛掷率为60%时，不同α情况下，可查下表采用，对于其他抛掷率，可" & _
    "按下述公式计算n值："
        '
        'Label25
        '
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label25.Location = New System.Drawing.Point(6, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(276, 61)
        Me.Label25.TabIndex = 322
        Me.Label25.Text = "定向爆破是一种加强抛掷爆破，它是人为利用辅助药包先爆，造成定向坑，隔2～3s后再" & _
    "起爆主药包。道路工程中，采用定向爆破可用于以借为填或移挖作填。"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.TextEdit1)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit5)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.CheckEdit2)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 136)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(323, 221)
        Me.GroupControl2.TabIndex = 343
        Me.GroupControl2.Text = "微差爆破特征"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(234, 160)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit5.TabIndex = 344
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(234, 134)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit4.TabIndex = 344
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(234, 108)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit3.TabIndex = 344
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(234, 82)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 344
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(234, 56)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit1.TabIndex = 344
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(212, 30)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"坚硬岩石", "松软岩石"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(101, 18)
        Me.ComboBoxEdit1.TabIndex = 340
        '
        'PopupContainerEdit5
        '
        Me.PopupContainerEdit5.Location = New System.Drawing.Point(124, 0)
        Me.PopupContainerEdit5.Name = "PopupContainerEdit5"
        Me.PopupContainerEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit5.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit5.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit5.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit5.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit5.Properties.PopupControl = Me.PopupContainerControl4
        Me.PopupContainerEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit5.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit5.TabIndex = 1
        '
        'PopupContainerControl4
        '
        Me.PopupContainerControl4.Controls.Add(Me.PictureEdit23)
        Me.PopupContainerControl4.Controls.Add(Me.PictureEdit22)
        Me.PopupContainerControl4.Controls.Add(Me.PictureEdit21)
        Me.PopupContainerControl4.Controls.Add(Me.Label20)
        Me.PopupContainerControl4.Controls.Add(Me.Label19)
        Me.PopupContainerControl4.Controls.Add(Me.Label18)
        Me.PopupContainerControl4.Controls.Add(Me.Label17)
        Me.PopupContainerControl4.Controls.Add(Me.Label16)
        Me.PopupContainerControl4.Location = New System.Drawing.Point(12, 380)
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(283, 315)
        Me.PopupContainerControl4.TabIndex = 340
        '
        'PictureEdit23
        '
        Me.PictureEdit23.Location = New System.Drawing.Point(114, 255)
        Me.PictureEdit23.Name = "PictureEdit23"
        Me.PictureEdit23.Size = New System.Drawing.Size(61, 36)
        Me.PictureEdit23.TabIndex = 322
        '
        'PictureEdit22
        '
        Me.PictureEdit22.Location = New System.Drawing.Point(83, 166)
        Me.PictureEdit22.Name = "PictureEdit22"
        Me.PictureEdit22.Size = New System.Drawing.Size(122, 55)
        Me.PictureEdit22.TabIndex = 322
        '
        'PictureEdit21
        '
        Me.PictureEdit21.Location = New System.Drawing.Point(110, 99)
        Me.PictureEdit21.Name = "PictureEdit21"
        Me.PictureEdit21.Size = New System.Drawing.Size(68, 28)
        Me.PictureEdit21.TabIndex = 322
        '
        'Label20
        '
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label20.Location = New System.Drawing.Point(4, 293)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(276, 14)
        Me.Label20.TabIndex = 322
        Me.Label20.Text = "一般微差间隔时间位25～75ms。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label19
        '
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label19.Location = New System.Drawing.Point(4, 224)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(276, 33)
        Me.Label19.TabIndex = 322
        Me.Label19.Text = "根据地震波干扰降震理论计算表明，微差爆破降震效果最佳时间间隔应为岩石自震周期" & _
    "值T的一半，即："
        '
        'Label18
        '
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label18.Location = New System.Drawing.Point(4, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(276, 33)
        Me.Label18.TabIndex = 322
        Me.Label18.Text = "在实际应用中，当岩层变化比较大时，可用以下公式计算确定最佳微差间隔时间："
        '
        'Label17
        '
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label17.Location = New System.Drawing.Point(6, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(276, 33)
        Me.Label17.TabIndex = 322
        Me.Label17.Text = "微差间隔时间是微差爆破成败的关键因素。微差爆破最佳间隔时间通常用下式计算："
        '
        'Label16
        '
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label16.Location = New System.Drawing.Point(6, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(276, 61)
        Me.Label16.TabIndex = 322
        Me.Label16.Text = "微差爆破是一种应用特制的毫秒延期雷管、毫秒继爆管或微差起爆器，以毫秒(ms)级时" & _
    "差顺序起爆各个(组)药包的爆破技术。它能有效地控制冲击波、震动和噪声在最小限度内。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 163)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 339
        Me.Label10.Text = "开挖划分阶段数"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 339
        Me.Label9.Text = "爆破作用系数α"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 339
        Me.Label8.Text = "场地系数Kc"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 339
        Me.Label7.Text = "最小抵抗线W(m)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(71, 12)
        Me.Label6.TabIndex = 339
        Me.Label6.Text = "爆源距Rd(m)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 339
        Me.Label5.Text = "岩石类型"
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(160, 1)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit2.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Caption = "微差爆破计算"
        Me.CheckEdit2.Size = New System.Drawing.Size(154, 19)
        Me.CheckEdit2.TabIndex = 2
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.Label4)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(765, 465)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(157, 39)
        Me.PopupContainerControl3.TabIndex = 342
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(148, 28)
        Me.Label4.TabIndex = 322
        Me.Label4.Text = "W = 21.5d" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W = 0.5～0.6 H,对于坚石"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.Label35)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(765, 510)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(207, 39)
        Me.PopupContainerControl2.TabIndex = 341
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label35.Location = New System.Drawing.Point(6, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(200, 28)
        Me.Label35.TabIndex = 322
        Me.Label35.Text = "光面爆破：a ≤ 0.8 W； 或者a=16d" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "预裂爆破：a = (8～12)d"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.Label33)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(301, 453)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(283, 150)
        Me.PopupContainerControl1.TabIndex = 340
        '
        'Label33
        '
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label33.Location = New System.Drawing.Point(6, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(276, 140)
        Me.Label33.TabIndex = 322
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit3)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit4)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(323, 118)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "光面和预裂爆破特征"
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(212, 86)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit3.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit3.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit3.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit3.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit3.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit3.TabIndex = 340
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 339
        Me.Label3.Text = "炮孔间距a(m)"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(212, 58)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit2.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit2.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit2.TabIndex = 338
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 337
        Me.Label2.Text = "最小抵抗线W(m)"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(212, 30)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit1.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit1.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit1.TabIndex = 336
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 323
        Me.Label1.Text = "炮孔直径d(m)"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(160, 1)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "光面爆破和预裂爆破计算"
        Me.CheckEdit1.Size = New System.Drawing.Size(154, 19)
        Me.CheckEdit1.TabIndex = 2
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(124, 0)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit4.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit4.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit4.TabIndex = 1
        '
        'frmBaoPoGeneral_1
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(778, 418)
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Name = "frmBaoPoGeneral_1"
        Me.Text = "常用爆破计算二"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PopupContainerControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl8.ResumeLayout(False)
        Me.PopupContainerControl8.PerformLayout()
        CType(Me.PopupContainerControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl7.ResumeLayout(False)
        Me.PopupContainerControl7.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl6.ResumeLayout(False)
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl5.ResumeLayout(False)
        CType(Me.PictureEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl4.ResumeLayout(False)
        CType(Me.PictureEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents PopupContainerEdit5 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PictureEdit22 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit21 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit23 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit6 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PopupContainerControl5 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PictureEdit32 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit31 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit7 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PopupContainerControl6 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl8 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl7 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit8 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit9 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents OkCancel_H1 As SGJSnet.OkCancel_H
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
End Class
