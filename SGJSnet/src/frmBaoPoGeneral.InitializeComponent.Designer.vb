Partial Class frmBaoPoGeneral
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaoPoGeneral))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PopupContainerControl11 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PopupContainerControl4 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PopupContainerControl8 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.PopupContainerControl12 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PopupContainerControl14 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.PopupContainerControl5 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PopupContainerControl10 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PopupContainerControl7 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.PopupContainerControl13 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.PopupContainerControl9 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PopupContainerControl6 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.OkCancel_H1 = New OkCancel_H()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit13 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PictureEdit4 = New DevExpress.XtraEditors.PictureEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit14 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonEdit13 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit14 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit9 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerEdit11 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerEdit10 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit12 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit11 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit6 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerEdit7 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit8 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonEdit7 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit4 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ButtonEdit4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.PopupContainerEdit5 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Panel1.SuspendLayout()
        CType(Me.PopupContainerControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl11.SuspendLayout()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl4.SuspendLayout()
        CType(Me.PopupContainerControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl8.SuspendLayout()
        CType(Me.PopupContainerControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl12.SuspendLayout()
        CType(Me.PopupContainerControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl14.SuspendLayout()
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl5.SuspendLayout()
        CType(Me.PopupContainerControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl10.SuspendLayout()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl3.SuspendLayout()
        CType(Me.PopupContainerControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl7.SuspendLayout()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl13.SuspendLayout()
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl9.SuspendLayout()
        CType(Me.PopupContainerControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl6.SuspendLayout()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.PopupContainerEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PopupContainerEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PopupContainerEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PopupContainerControl11)
        Me.Panel1.Controls.Add(Me.PopupContainerControl4)
        Me.Panel1.Controls.Add(Me.PopupContainerControl8)
        Me.Panel1.Controls.Add(Me.PopupContainerControl12)
        Me.Panel1.Controls.Add(Me.PopupContainerControl14)
        Me.Panel1.Controls.Add(Me.PopupContainerControl5)
        Me.Panel1.Controls.Add(Me.PopupContainerControl10)
        Me.Panel1.Controls.Add(Me.PopupContainerControl3)
        Me.Panel1.Controls.Add(Me.PopupContainerControl7)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl13)
        Me.Panel1.Controls.Add(Me.PopupContainerControl9)
        Me.Panel1.Controls.Add(Me.PopupContainerControl6)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Controls.Add(Me.GroupControl4)
        Me.Panel1.Controls.Add(Me.GroupControl3)
        Me.Panel1.Controls.Add(Me.GroupControl2)
        Me.Panel1.Controls.Add(Me.GroupControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 598)
        Me.Panel1.TabIndex = 1
        '
        'PopupContainerControl11
        '
        Me.PopupContainerControl11.Controls.Add(Me.Label43)
        Me.PopupContainerControl11.Location = New System.Drawing.Point(1140, 151)
        Me.PopupContainerControl11.Name = "PopupContainerControl11"
        Me.PopupContainerControl11.Size = New System.Drawing.Size(118, 24)
        Me.PopupContainerControl11.TabIndex = 340
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label43.Location = New System.Drawing.Point(6, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(104, 14)
        Me.Label43.TabIndex = 322
        Me.Label43.Text = "a = (0.7～1.4) W"
        '
        'PopupContainerControl4
        '
        Me.PopupContainerControl4.Controls.Add(Me.Label36)
        Me.PopupContainerControl4.Location = New System.Drawing.Point(1052, 70)
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(118, 24)
        Me.PopupContainerControl4.TabIndex = 340
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label36.Location = New System.Drawing.Point(6, 5)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(105, 14)
        Me.Label36.TabIndex = 322
        Me.Label36.Text = "b = (0.8～1.2) W"
        '
        'PopupContainerControl8
        '
        Me.PopupContainerControl8.Controls.Add(Me.Label40)
        Me.PopupContainerControl8.Location = New System.Drawing.Point(928, 329)
        Me.PopupContainerControl8.Name = "PopupContainerControl8"
        Me.PopupContainerControl8.Size = New System.Drawing.Size(206, 110)
        Me.PopupContainerControl8.TabIndex = 340
        '
        'Label40
        '
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label40.Location = New System.Drawing.Point(6, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(199, 103)
        Me.Label40.TabIndex = 322
        Me.Label40.Text = "排距b：b = (0.8～1.2) W" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "炮孔间距a：a = (0.8～2.0) W" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "堵塞" & _
    "长度l1：l1 = (0.5～0.9) W" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "药壶与预开边坡间最小距离B：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "B = (0.15～0.20) W, 坚石或次坚石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "B = (0.20～0.25) W, 软石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "B = (0.30～0.35) W, 土质"
        '
        'PopupContainerControl12
        '
        Me.PopupContainerControl12.Controls.Add(Me.Label44)
        Me.PopupContainerControl12.Location = New System.Drawing.Point(1139, 293)
        Me.PopupContainerControl12.Name = "PopupContainerControl12"
        Me.PopupContainerControl12.Size = New System.Drawing.Size(127, 52)
        Me.PopupContainerControl12.TabIndex = 340
        '
        'Label44
        '
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label44.Location = New System.Drawing.Point(6, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(120, 44)
        Me.Label44.TabIndex = 322
        Me.Label44.Text = "H < 10m,取0.6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "H = 10～15m,取0.5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "H > 15m,取0.4"
        '
        'PopupContainerControl14
        '
        Me.PopupContainerControl14.Controls.Add(Me.Label46)
        Me.PopupContainerControl14.Location = New System.Drawing.Point(1140, 353)
        Me.PopupContainerControl14.Name = "PopupContainerControl14"
        Me.PopupContainerControl14.Size = New System.Drawing.Size(157, 52)
        Me.PopupContainerControl14.TabIndex = 340
        '
        'Label46
        '
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label46.Location = New System.Drawing.Point(6, 5)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(148, 44)
        Me.Label46.TabIndex = 322
        Me.Label46.Text = "W = 0.3 H,对于软石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W = 0.4 H,对于次坚石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W = 0.5～0.6 H,对于坚石"
        '
        'PopupContainerControl5
        '
        Me.PopupContainerControl5.Controls.Add(Me.Label37)
        Me.PopupContainerControl5.Location = New System.Drawing.Point(928, 151)
        Me.PopupContainerControl5.Name = "PopupContainerControl5"
        Me.PopupContainerControl5.Size = New System.Drawing.Size(206, 52)
        Me.PopupContainerControl5.TabIndex = 340
        '
        'Label37
        '
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label37.Location = New System.Drawing.Point(6, 5)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(197, 44)
        Me.Label37.TabIndex = 322
        Me.Label37.Text = "h = (1.1～1.15) H,对于坚硬岩石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h = H,对于硬岩石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h = (0.85～0.95) H ,对于松软岩石"
        '
        'PopupContainerControl10
        '
        Me.PopupContainerControl10.Controls.Add(Me.Label42)
        Me.PopupContainerControl10.Location = New System.Drawing.Point(1120, 106)
        Me.PopupContainerControl10.Name = "PopupContainerControl10"
        Me.PopupContainerControl10.Size = New System.Drawing.Size(189, 39)
        Me.PopupContainerControl10.TabIndex = 340
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label42.Location = New System.Drawing.Point(6, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(171, 28)
        Me.Label42.TabIndex = 322
        Me.Label42.Text = "h = (0.15～0.35) W,对于岩石" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "h = (0.10～0.20) W,对于土"
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.Label35)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(928, 106)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(192, 39)
        Me.PopupContainerControl3.TabIndex = 340
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label35.Location = New System.Drawing.Point(6, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(180, 28)
        Me.Label35.TabIndex = 322
        Me.Label35.Text = "a = (1.4～2.0) W,用火雷管起爆" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a = (0.8～2.0) W,用电雷管起爆"
        '
        'PopupContainerControl7
        '
        Me.PopupContainerControl7.Controls.Add(Me.Label39)
        Me.PopupContainerControl7.Location = New System.Drawing.Point(928, 293)
        Me.PopupContainerControl7.Name = "PopupContainerControl7"
        Me.PopupContainerControl7.Size = New System.Drawing.Size(118, 30)
        Me.PopupContainerControl7.TabIndex = 340
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label39.Location = New System.Drawing.Point(6, 7)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(106, 14)
        Me.Label39.TabIndex = 322
        Me.Label39.Text = "W = (0.5～0.8) H"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.Label34)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(928, 70)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(118, 30)
        Me.PopupContainerControl2.TabIndex = 340
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label34.Location = New System.Drawing.Point(6, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(106, 14)
        Me.Label34.TabIndex = 322
        Me.Label34.Text = "W = (0.5～0.9) H"
        '
        'PopupContainerControl13
        '
        Me.PopupContainerControl13.Controls.Add(Me.Label45)
        Me.PopupContainerControl13.Location = New System.Drawing.Point(1217, 445)
        Me.PopupContainerControl13.Name = "PopupContainerControl13"
        Me.PopupContainerControl13.Size = New System.Drawing.Size(283, 78)
        Me.PopupContainerControl13.TabIndex = 339
        '
        'Label45
        '
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label45.Location = New System.Drawing.Point(6, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(276, 71)
        Me.Label45.TabIndex = 322
        Me.Label45.Text = "猫洞爆破是指炮眼直径20～50cm，深度2～6m，炮眼成水平或略有倾斜，采用集中药包进行爆破的方法。最佳使用条件为软石或次坚石，阶梯高度H大于两倍炮眼深度，自然地面坡度为70度左右，猫洞炮梯段高度一般应大于4m，小于12m。"
        '
        'PopupContainerControl9
        '
        Me.PopupContainerControl9.Controls.Add(Me.Label41)
        Me.PopupContainerControl9.Location = New System.Drawing.Point(928, 445)
        Me.PopupContainerControl9.Name = "PopupContainerControl9"
        Me.PopupContainerControl9.Size = New System.Drawing.Size(283, 78)
        Me.PopupContainerControl9.TabIndex = 339
        '
        'Label41
        '
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label41.Location = New System.Drawing.Point(6, 4)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(276, 71)
        Me.Label41.TabIndex = 322
        Me.Label41.Text = "深孔爆破是指炮眼孔径大于75mm，炮眼深度大于5m以上(一般深度为8～12m)，使用延长药包爆破，多用于深基坑、料场的松爆、场地平整以及高阶梯爆破各种岩石，依炮孔位置不同，分垂直深孔、倾斜深孔和水平深孔。"
        '
        'PopupContainerControl6
        '
        Me.PopupContainerControl6.Controls.Add(Me.Label38)
        Me.PopupContainerControl6.Location = New System.Drawing.Point(928, 209)
        Me.PopupContainerControl6.Name = "PopupContainerControl6"
        Me.PopupContainerControl6.Size = New System.Drawing.Size(283, 78)
        Me.PopupContainerControl6.TabIndex = 339
        '
        'Label38
        '
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label38.Location = New System.Drawing.Point(6, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(276, 71)
        Me.Label38.TabIndex = 322
        Me.Label38.Text = "药壶爆破是在爆孔底部放入少量炸药，经过一次或多次爆破扩大成圆球的形状，将炸药集中装入药壶重而进行爆破的一种方法。多用于硬土及软石爆破，爆破层高度不大于10～12m，孔深不小于2.5～3.0m，炮孔可采用直孔、平孔和斜孔形" & _
    "式。"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.Label33)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(928, 12)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(283, 52)
        Me.PopupContainerControl1.TabIndex = 339
        '
        'Label33
        '
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label33.Location = New System.Drawing.Point(6, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(276, 45)
        Me.Label33.TabIndex = 322
        Me.Label33.Text = "浅孔爆破是指直径微25～75mm，孔深在5m以下，利用延长药包进行爆破的方法。多用于建筑物、构筑物基坑及碎石骨料场开挖，多采用台阶式布置。"
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel_H1.Location = New System.Drawing.Point(479, 547)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(316, 33)
        Me.OkCancel_H1.TabIndex = 338
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit13)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit9)
        Me.GroupControl4.Controls.Add(Me.PictureEdit4)
        Me.GroupControl4.Controls.Add(Me.TextEdit7)
        Me.GroupControl4.Controls.Add(Me.Label27)
        Me.GroupControl4.Controls.Add(Me.TextEdit8)
        Me.GroupControl4.Controls.Add(Me.ButtonEdit14)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.ButtonEdit13)
        Me.GroupControl4.Controls.Add(Me.Label30)
        Me.GroupControl4.Controls.Add(Me.Label32)
        Me.GroupControl4.Controls.Add(Me.Label29)
        Me.GroupControl4.Controls.Add(Me.Label31)
        Me.GroupControl4.Controls.Add(Me.PopupContainerEdit14)
        Me.GroupControl4.Controls.Add(Me.Label28)
        Me.GroupControl4.Controls.Add(Me.CheckEdit4)
        Me.GroupControl4.Location = New System.Drawing.Point(470, 293)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(452, 248)
        Me.GroupControl4.TabIndex = 337
        Me.GroupControl4.Text = "猫洞爆破特征"
        '
        'PopupContainerEdit13
        '
        Me.PopupContainerEdit13.Location = New System.Drawing.Point(87, 0)
        Me.PopupContainerEdit13.Name = "PopupContainerEdit13"
        Me.PopupContainerEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit13.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit13.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit13.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit13.Properties.PopupControl = Me.PopupContainerControl13
        Me.PopupContainerEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit13.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit13.TabIndex = 339
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(296, 166)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"岩石硝铵(1号)", "岩石硝铵(2号)", "露天硝铵(2、3号)", "62%胶质炸药", "35%胶质炸药", "混合胶质炸药", "梯恩梯", "铵油炸药", "黑火药"})
        Me.ComboBoxEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit8.TabIndex = 336
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(362, 192)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"抛掷爆破", "松动爆破"})
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit9.TabIndex = 336
        '
        'PictureEdit4
        '
        Me.PictureEdit4.Location = New System.Drawing.Point(9, 30)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Size = New System.Drawing.Size(222, 208)
        Me.PictureEdit4.TabIndex = 321
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(362, 30)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit7.TabIndex = 323
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(239, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(77, 12)
        Me.Label27.TabIndex = 322
        Me.Label27.Text = "炮孔深度h(m)"
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(362, 56)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit8.TabIndex = 323
        '
        'ButtonEdit14
        '
        Me.ButtonEdit14.Location = New System.Drawing.Point(362, 138)
        Me.ButtonEdit14.Name = "ButtonEdit14"
        Me.ButtonEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit14.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit14.Properties.Mask.EditMask = "f"
        Me.ButtonEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit14.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit14.TabIndex = 335
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(239, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 322
        Me.Label26.Text = "阶梯高度H(m)"
        '
        'ButtonEdit13
        '
        Me.ButtonEdit13.Location = New System.Drawing.Point(362, 110)
        Me.ButtonEdit13.Name = "ButtonEdit13"
        Me.ButtonEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit13.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit13.Properties.Mask.EditMask = "f"
        Me.ButtonEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit13.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit13.TabIndex = 335
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(239, 135)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(89, 24)
        Me.Label30.TabIndex = 322
        Me.Label30.Text = "炸药单位消耗量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q(kg/m3)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(239, 195)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(53, 12)
        Me.Label32.TabIndex = 322
        Me.Label32.Text = "爆破类型"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(239, 114)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 322
        Me.Label29.Text = "地面坡度α(°)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(239, 169)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 322
        Me.Label31.Text = "炸药种类"
        '
        'PopupContainerEdit14
        '
        Me.PopupContainerEdit14.Location = New System.Drawing.Point(340, 82)
        Me.PopupContainerEdit14.Name = "PopupContainerEdit14"
        Me.PopupContainerEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit14.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit14.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit14.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit14.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit14.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit14.Properties.PopupControl = Me.PopupContainerControl14
        Me.PopupContainerEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit14.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit14.TabIndex = 335
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(239, 87)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(89, 12)
        Me.Label28.TabIndex = 322
        Me.Label28.Text = "最小抵抗线W(m)"
        '
        'CheckEdit4
        '
        Me.CheckEdit4.Location = New System.Drawing.Point(149, 1)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit4.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit4.Properties.Caption = "猫洞爆破计算"
        Me.CheckEdit4.Size = New System.Drawing.Size(106, 19)
        Me.CheckEdit4.TabIndex = 1
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit9)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit11)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit10)
        Me.GroupControl3.Controls.Add(Me.PopupContainerEdit12)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.TextEdit5)
        Me.GroupControl3.Controls.Add(Me.ButtonEdit11)
        Me.GroupControl3.Controls.Add(Me.Label18)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Controls.Add(Me.TextEdit4)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.TextEdit6)
        Me.GroupControl3.Controls.Add(Me.Label21)
        Me.GroupControl3.Controls.Add(Me.Label22)
        Me.GroupControl3.Controls.Add(Me.Label23)
        Me.GroupControl3.Controls.Add(Me.Label24)
        Me.GroupControl3.Controls.Add(Me.PictureEdit3)
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.GroupControl3.Location = New System.Drawing.Point(470, 12)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(452, 275)
        Me.GroupControl3.TabIndex = 336
        Me.GroupControl3.Text = "深孔爆破特征"
        '
        'PopupContainerEdit9
        '
        Me.PopupContainerEdit9.Location = New System.Drawing.Point(87, 0)
        Me.PopupContainerEdit9.Name = "PopupContainerEdit9"
        Me.PopupContainerEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit9.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit9.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit9.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit9.Properties.PopupControl = Me.PopupContainerControl9
        Me.PopupContainerEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit9.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit9.TabIndex = 339
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(362, 246)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"抛掷爆破", "松动爆破"})
        Me.ComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit7.TabIndex = 336
        '
        'PopupContainerEdit11
        '
        Me.PopupContainerEdit11.Location = New System.Drawing.Point(340, 110)
        Me.PopupContainerEdit11.Name = "PopupContainerEdit11"
        Me.PopupContainerEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit11.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit11.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit11.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit11.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit11.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit11.Properties.PopupControl = Me.PopupContainerControl11
        Me.PopupContainerEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit11.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit11.TabIndex = 335
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(296, 220)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"岩石硝铵(1号)", "岩石硝铵(2号)", "露天硝铵(2、3号)", "62%胶质炸药", "35%胶质炸药", "混合胶质炸药", "梯恩梯", "铵油炸药", "黑火药"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit6.TabIndex = 336
        '
        'PopupContainerEdit10
        '
        Me.PopupContainerEdit10.Location = New System.Drawing.Point(340, 56)
        Me.PopupContainerEdit10.Name = "PopupContainerEdit10"
        Me.PopupContainerEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit10.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit10.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit10.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit10.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit10.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit10.Properties.PopupControl = Me.PopupContainerControl10
        Me.PopupContainerEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit10.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit10.TabIndex = 335
        '
        'PopupContainerEdit12
        '
        Me.PopupContainerEdit12.Location = New System.Drawing.Point(340, 138)
        Me.PopupContainerEdit12.Name = "PopupContainerEdit12"
        Me.PopupContainerEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit12.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit12.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit12.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit12.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit12.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit12.Properties.PopupControl = Me.PopupContainerControl12
        Me.PopupContainerEdit12.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit12.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit12.TabIndex = 335
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(239, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(89, 24)
        Me.Label17.TabIndex = 322
        Me.Label17.Text = "炸药单位消耗量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q(kg/m3)"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(362, 84)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit5.TabIndex = 323
        '
        'ButtonEdit11
        '
        Me.ButtonEdit11.Location = New System.Drawing.Point(362, 192)
        Me.ButtonEdit11.Name = "ButtonEdit11"
        Me.ButtonEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit11.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit11.Properties.Mask.EditMask = "f"
        Me.ButtonEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit11.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit11.TabIndex = 335
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(239, 249)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 322
        Me.Label18.Text = "爆破类型"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(239, 223)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(53, 12)
        Me.Label19.TabIndex = 322
        Me.Label19.Text = "炸药种类"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(239, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(77, 12)
        Me.Label25.TabIndex = 322
        Me.Label25.Text = "炮孔密度系数"
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(362, 30)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit4.TabIndex = 323
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(239, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 322
        Me.Label20.Text = "装药长度系数"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(362, 166)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit6.TabIndex = 323
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(239, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 322
        Me.Label21.Text = "炮孔间距a(m)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(239, 87)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(77, 12)
        Me.Label22.TabIndex = 322
        Me.Label22.Text = "炮孔直径D(m)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(239, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(77, 12)
        Me.Label23.TabIndex = 322
        Me.Label23.Text = "钻根长度h(m)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(239, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 322
        Me.Label24.Text = "阶梯高度H(m)"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.Location = New System.Drawing.Point(9, 30)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Size = New System.Drawing.Size(222, 236)
        Me.PictureEdit3.TabIndex = 321
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(149, 0)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "深孔爆破计算"
        Me.CheckEdit3.Size = New System.Drawing.Size(106, 19)
        Me.CheckEdit3.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit6)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit7)
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit8)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Controls.Add(Me.ButtonEdit7)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.Label12)
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Controls.Add(Me.PictureEdit2)
        Me.GroupControl2.Controls.Add(Me.CheckEdit2)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 293)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(452, 248)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "药壶爆破特征"
        '
        'PopupContainerEdit6
        '
        Me.PopupContainerEdit6.Location = New System.Drawing.Point(87, 0)
        Me.PopupContainerEdit6.Name = "PopupContainerEdit6"
        Me.PopupContainerEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit6.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit6.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit6.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit6.Properties.PopupControl = Me.PopupContainerControl6
        Me.PopupContainerEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit6.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit6.TabIndex = 339
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(362, 110)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"1 : 1.0", "1 : 0.9", "1 : 0.8", "1 : 0.7", "1 : 0.6", "1 : 0.5", "1 : 0.4", "1 : 0.3", "1 : 0.2"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit5.TabIndex = 336
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(362, 218)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"抛掷爆破", "松动爆破"})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit4.TabIndex = 336
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(296, 192)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"岩石硝铵(1号)", "岩石硝铵(2号)", "露天硝铵(2、3号)", "62%胶质炸药", "35%胶质炸药", "混合胶质炸药", "梯恩梯", "铵油炸药", "黑火药"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit3.TabIndex = 336
        '
        'PopupContainerEdit7
        '
        Me.PopupContainerEdit7.Location = New System.Drawing.Point(340, 82)
        Me.PopupContainerEdit7.Name = "PopupContainerEdit7"
        Me.PopupContainerEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit7.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit7.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit7.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit7.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit7.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit7.Properties.PopupControl = Me.PopupContainerControl7
        Me.PopupContainerEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit7.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit7.TabIndex = 335
        '
        'PopupContainerEdit8
        '
        Me.PopupContainerEdit8.Location = New System.Drawing.Point(340, 136)
        Me.PopupContainerEdit8.Name = "PopupContainerEdit8"
        Me.PopupContainerEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit8.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit8.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit8.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit8.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit8.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit8.Properties.PopupControl = Me.PopupContainerControl8
        Me.PopupContainerEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit8.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit8.TabIndex = 335
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(239, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 24)
        Me.Label9.TabIndex = 322
        Me.Label9.Text = "炸药单位消耗量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q(kg/m3)"
        '
        'ButtonEdit7
        '
        Me.ButtonEdit7.Location = New System.Drawing.Point(362, 164)
        Me.ButtonEdit7.Name = "ButtonEdit7"
        Me.ButtonEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit7.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit7.Properties.Mask.EditMask = "f"
        Me.ButtonEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit7.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit7.TabIndex = 335
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(239, 221)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 322
        Me.Label10.Text = "爆破类型"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(239, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 322
        Me.Label11.Text = "炸药种类"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(239, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 322
        Me.Label12.Text = "炸药壶用药系数"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(239, 111)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 322
        Me.Label13.Text = "坡度比"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(362, 56)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Mask.EditMask = "f"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit3.TabIndex = 323
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(362, 30)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 323
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(239, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 322
        Me.Label14.Text = "最小抵抗线W(m)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(239, 59)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(101, 12)
        Me.Label15.TabIndex = 322
        Me.Label15.Text = "炮孔垂直深度h(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(239, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 322
        Me.Label16.Text = "阶梯高度H(m)"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(9, 30)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Size = New System.Drawing.Size(222, 208)
        Me.PictureEdit2.TabIndex = 321
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(149, 0)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit2.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Caption = "药壶爆破计算"
        Me.CheckEdit2.Size = New System.Drawing.Size(106, 19)
        Me.CheckEdit2.TabIndex = 1
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit4)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.ButtonEdit4)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit5)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit3)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.PictureEdit1)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(452, 275)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "浅孔爆破特征"
        '
        'PopupContainerEdit4
        '
        Me.PopupContainerEdit4.Location = New System.Drawing.Point(87, 0)
        Me.PopupContainerEdit4.Name = "PopupContainerEdit4"
        Me.PopupContainerEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit4.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject10, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit4.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit4.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit4.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit4.Size = New System.Drawing.Size(22, 22)
        Me.PopupContainerEdit4.TabIndex = 0
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(362, 234)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"抛掷爆破", "松动爆破"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit2.TabIndex = 336
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(296, 208)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"岩石硝铵(1号)", "岩石硝铵(2号)", "露天硝铵(2、3号)", "62%胶质炸药", "35%胶质炸药", "混合胶质炸药", "梯恩梯", "铵油炸药", "黑火药"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(145, 18)
        Me.ComboBoxEdit1.TabIndex = 336
        '
        'ButtonEdit4
        '
        Me.ButtonEdit4.Location = New System.Drawing.Point(362, 166)
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.ButtonEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEdit4.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit4.Properties.Mask.EditMask = "f"
        Me.ButtonEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ButtonEdit4.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit4.TabIndex = 335
        '
        'PopupContainerEdit5
        '
        Me.PopupContainerEdit5.Location = New System.Drawing.Point(340, 56)
        Me.PopupContainerEdit5.Name = "PopupContainerEdit5"
        Me.PopupContainerEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit5.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit5.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject11, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit5.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit5.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit5.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit5.Properties.PopupControl = Me.PopupContainerControl5
        Me.PopupContainerEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit5.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit5.TabIndex = 335
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(340, 138)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit3.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit3.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject12, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit3.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit3.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit3.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl4
        Me.PopupContainerEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit3.TabIndex = 335
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(239, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(89, 24)
        Me.Label6.TabIndex = 322
        Me.Label6.Text = "炸药单位消耗量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q(kg/m3)"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(340, 110)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit2.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit2.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit2.TabIndex = 335
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(239, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 322
        Me.Label8.Text = "爆破类型"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(239, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 322
        Me.Label7.Text = "炸药种类"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(239, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 322
        Me.Label5.Text = "排距b(m)"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(340, 82)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("PopupContainerEdit1.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject14, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.PopupContainerEdit1.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PopupContainerEdit1.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(101, 22)
        Me.PopupContainerEdit1.TabIndex = 335
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(239, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 322
        Me.Label4.Text = "炮孔间距a(m)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(239, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 322
        Me.Label3.Text = "最小抵抗线W(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(239, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 322
        Me.Label1.Text = "钻孔深度h(m)"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(362, 30)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit1.TabIndex = 323
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(239, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 322
        Me.Label2.Text = "阶梯高度H(m)"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(9, 30)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(222, 233)
        Me.PictureEdit1.TabIndex = 321
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(149, 1)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "浅孔爆破计算"
        Me.CheckEdit1.Size = New System.Drawing.Size(106, 19)
        Me.CheckEdit1.TabIndex = 1
        '
        'frmBaoPoGeneral
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(928, 598)
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Name = "frmBaoPoGeneral"
        Me.Text = "常用爆破计算一"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PopupContainerControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl11.ResumeLayout(False)
        Me.PopupContainerControl11.PerformLayout()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl4.ResumeLayout(False)
        Me.PopupContainerControl4.PerformLayout()
        CType(Me.PopupContainerControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl8.ResumeLayout(False)
        CType(Me.PopupContainerControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl12.ResumeLayout(False)
        CType(Me.PopupContainerControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl14.ResumeLayout(False)
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl5.ResumeLayout(False)
        CType(Me.PopupContainerControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl10.ResumeLayout(False)
        Me.PopupContainerControl10.PerformLayout()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.PopupContainerControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl7.ResumeLayout(False)
        Me.PopupContainerControl7.PerformLayout()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.PopupContainerControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl13.ResumeLayout(False)
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl9.ResumeLayout(False)
        CType(Me.PopupContainerControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl6.ResumeLayout(False)
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.PopupContainerEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.PopupContainerEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.PopupContainerEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
