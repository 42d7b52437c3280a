Partial Class frmLianQN
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLianQN))
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.LGroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit31 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel41 = New System.Windows.Forms.Label()
        Me.LLabel39 = New System.Windows.Forms.Label()
        Me.LTextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel40 = New System.Windows.Forms.Label()
        Me.LTextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel43 = New System.Windows.Forms.Label()
        Me.LLabel42 = New System.Windows.Forms.Label()
        Me.LTextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.LGroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel38 = New System.Windows.Forms.Label()
        Me.LTextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel22 = New System.Windows.Forms.Label()
        Me.LGroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LLabel12 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LGroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LLabel36 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel32 = New System.Windows.Forms.Label()
        Me.LLabel33 = New System.Windows.Forms.Label()
        Me.LTextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel31 = New System.Windows.Forms.Label()
        Me.LTextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel21 = New System.Windows.Forms.Label()
        Me.LGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel45 = New System.Windows.Forms.Label()
        Me.LXtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.LXtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.LPictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LXtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.LXtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.LGroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel44 = New System.Windows.Forms.Label()
        Me.LLabel30 = New System.Windows.Forms.Label()
        Me.LGroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel6 = New System.Windows.Forms.Label()
        Me.LLabel23 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel24 = New System.Windows.Forms.Label()
        Me.LLabel25 = New System.Windows.Forms.Label()
        Me.LLabel26 = New System.Windows.Forms.Label()
        Me.LTextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.LComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel34 = New System.Windows.Forms.Label()
        Me.LLabel29 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel9 = New System.Windows.Forms.Label()
        Me.LTextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel35 = New System.Windows.Forms.Label()
        Me.LLabel14 = New System.Windows.Forms.Label()
        Me.LTextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.LComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel11 = New System.Windows.Forms.Label()
        Me.LLabel10 = New System.Windows.Forms.Label()
        Me.LLabel8 = New System.Windows.Forms.Label()
        Me.LLabel7 = New System.Windows.Forms.Label()
        Me.LLabel3 = New System.Windows.Forms.Label()
        Me.LLabel2 = New System.Windows.Forms.Label()
        Me.LLabel1 = New System.Windows.Forms.Label()
        Me.LTextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.LGroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel20 = New System.Windows.Forms.Label()
        Me.LLabel4 = New System.Windows.Forms.Label()
        Me.LLabel5 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel27 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel19 = New System.Windows.Forms.Label()
        Me.LLabel18 = New System.Windows.Forms.Label()
        Me.LLabel17 = New System.Windows.Forms.Label()
        Me.LLabel16 = New System.Windows.Forms.Label()
        Me.LLabel15 = New System.Windows.Forms.Label()
        Me.LXtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.LGroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel37 = New System.Windows.Forms.Label()
        Me.LCheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.LTextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel28 = New System.Windows.Forms.Label()
        Me.LWind_JSJ1 = New SGJSnet.Wind_JSJ()
        Me.LTextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel13 = New System.Windows.Forms.Label()
        CType(Me.LGroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl8.SuspendLayout()
        CType(Me.LTextEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl7.SuspendLayout()
        CType(Me.LTextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl3.SuspendLayout()
        CType(Me.LComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl4.SuspendLayout()
        CType(Me.LComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupBox1.SuspendLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LXtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LXtraTabControl2.SuspendLayout()
        Me.LXtraTabPage3.SuspendLayout()
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LXtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LXtraTabControl1.SuspendLayout()
        Me.LXtraTabPage1.SuspendLayout()
        CType(Me.LGroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl1.SuspendLayout()
        CType(Me.LComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl6.SuspendLayout()
        CType(Me.LTextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl5.SuspendLayout()
        CType(Me.LTextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LXtraTabPage2.SuspendLayout()
        CType(Me.LGroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl2.SuspendLayout()
        CType(Me.LTextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LCheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel_H1.Location = New System.Drawing.Point(391, 515)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(317, 42)
        Me.OkCancel_H1.TabIndex = 143
        '
        'LGroupControl8
        '
        Me.LGroupControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl8.Controls.Add(Me.LTextEdit31)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit30)
        Me.LGroupControl8.Controls.Add(Me.LLabel41)
        Me.LGroupControl8.Controls.Add(Me.LLabel39)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit26)
        Me.LGroupControl8.Controls.Add(Me.LLabel40)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit28)
        Me.LGroupControl8.Controls.Add(Me.LLabel43)
        Me.LGroupControl8.Controls.Add(Me.LLabel42)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit27)
        Me.LGroupControl8.Controls.Add(Me.LTextEdit29)
        Me.LGroupControl8.Location = New System.Drawing.Point(800, 335)
        Me.LGroupControl8.Name = "LGroupControl8"
        Me.LGroupControl8.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl8.TabIndex = 176
        '
        'LTextEdit31
        '
        Me.LTextEdit31.EditValue = "22"
        Me.LTextEdit31.EnterMoveNextControl = True
        Me.LTextEdit31.Location = New System.Drawing.Point(203, 3)
        Me.LTextEdit31.Name = "LTextEdit31"
        Me.LTextEdit31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit31.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit31.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit31.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit31.Properties.Mask.EditMask = "f"
        Me.LTextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit31.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit31.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit31.TabIndex = 173
        '
        'LTextEdit30
        '
        Me.LTextEdit30.EditValue = "80"
        Me.LTextEdit30.EnterMoveNextControl = True
        Me.LTextEdit30.Location = New System.Drawing.Point(85, 51)
        Me.LTextEdit30.Name = "LTextEdit30"
        Me.LTextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit30.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit30.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit30.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit30.Properties.Mask.EditMask = "f"
        Me.LTextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit30.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit30.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit30.TabIndex = 172
        '
        'LLabel41
        '
        Me.LLabel41.AutoSize = True
        Me.LLabel41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel41.Location = New System.Drawing.Point(164, 54)
        Me.LLabel41.Name = "LLabel41"
        Me.LLabel41.Size = New System.Drawing.Size(95, 12)
        Me.LLabel41.TabIndex = 171
        Me.LLabel41.Text = "粘结强度(N/mm2)"
        '
        'LLabel39
        '
        Me.LLabel39.AutoSize = True
        Me.LLabel39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel39.Location = New System.Drawing.Point(5, 30)
        Me.LLabel39.Name = "LLabel39"
        Me.LLabel39.Size = New System.Drawing.Size(125, 12)
        Me.LLabel39.TabIndex = 169
        Me.LLabel39.Text = "预埋螺纹钢筋直径(mm)"
        '
        'LTextEdit26
        '
        Me.LTextEdit26.EditValue = "20"
        Me.LTextEdit26.EnterMoveNextControl = True
        Me.LTextEdit26.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit26.Name = "LTextEdit26"
        Me.LTextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit26.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit26.Properties.Mask.EditMask = "f"
        Me.LTextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit26.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit26.TabIndex = 170
        '
        'LLabel40
        '
        Me.LLabel40.AutoSize = True
        Me.LLabel40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel40.Location = New System.Drawing.Point(5, 6)
        Me.LLabel40.Name = "LLabel40"
        Me.LLabel40.Size = New System.Drawing.Size(191, 12)
        Me.LLabel40.TabIndex = 147
        Me.LLabel40.Text = "导接件钢筋直径d和有效直径d0(mm)"
        '
        'LTextEdit28
        '
        Me.LTextEdit28.EditValue = "170"
        Me.LTextEdit28.EnterMoveNextControl = True
        Me.LTextEdit28.Location = New System.Drawing.Point(262, 75)
        Me.LTextEdit28.Name = "LTextEdit28"
        Me.LTextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit28.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit28.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit28.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit28.Properties.Mask.EditMask = "f"
        Me.LTextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit28.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit28.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit28.TabIndex = 168
        '
        'LLabel43
        '
        Me.LLabel43.AutoSize = True
        Me.LLabel43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel43.Location = New System.Drawing.Point(5, 78)
        Me.LLabel43.Name = "LLabel43"
        Me.LLabel43.Size = New System.Drawing.Size(125, 12)
        Me.LLabel43.TabIndex = 150
        Me.LLabel43.Text = "钢筋抗拉强度f(N/mm2)"
        '
        'LLabel42
        '
        Me.LLabel42.AutoSize = True
        Me.LLabel42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel42.Location = New System.Drawing.Point(5, 54)
        Me.LLabel42.Name = "LLabel42"
        Me.LLabel42.Size = New System.Drawing.Size(77, 12)
        Me.LLabel42.TabIndex = 149
        Me.LLabel42.Text = "锚固深度(mm)"
        '
        'LTextEdit27
        '
        Me.LTextEdit27.EditValue = "20"
        Me.LTextEdit27.EnterMoveNextControl = True
        Me.LTextEdit27.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit27.Name = "LTextEdit27"
        Me.LTextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit27.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit27.Properties.Mask.EditMask = "f"
        Me.LTextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit27.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit27.TabIndex = 165
        '
        'LTextEdit29
        '
        Me.LTextEdit29.EditValue = "1.5"
        Me.LTextEdit29.EnterMoveNextControl = True
        Me.LTextEdit29.Location = New System.Drawing.Point(262, 51)
        Me.LTextEdit29.Name = "LTextEdit29"
        Me.LTextEdit29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit29.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit29.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit29.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit29.Properties.Mask.EditMask = "f"
        Me.LTextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit29.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit29.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit29.TabIndex = 167
        '
        'LGroupControl7
        '
        Me.LGroupControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl7.Controls.Add(Me.LTextEdit25)
        Me.LGroupControl7.Controls.Add(Me.LLabel38)
        Me.LGroupControl7.Controls.Add(Me.LTextEdit11)
        Me.LGroupControl7.Controls.Add(Me.LLabel22)
        Me.LGroupControl7.Location = New System.Drawing.Point(800, 233)
        Me.LGroupControl7.Name = "LGroupControl7"
        Me.LGroupControl7.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl7.TabIndex = 175
        '
        'LTextEdit25
        '
        Me.LTextEdit25.EditValue = "10"
        Me.LTextEdit25.EnterMoveNextControl = True
        Me.LTextEdit25.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit25.Name = "LTextEdit25"
        Me.LTextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit25.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit25.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit25.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit25.Properties.Mask.EditMask = "f"
        Me.LTextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit25.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit25.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit25.TabIndex = 166
        '
        'LLabel38
        '
        Me.LLabel38.AutoSize = True
        Me.LLabel38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel38.Location = New System.Drawing.Point(5, 30)
        Me.LLabel38.Name = "LLabel38"
        Me.LLabel38.Size = New System.Drawing.Size(101, 12)
        Me.LLabel38.TabIndex = 165
        Me.LLabel38.Text = "柔性钢筋直径(mm)"
        '
        'LTextEdit11
        '
        Me.LTextEdit11.EditValue = "205"
        Me.LTextEdit11.EnterMoveNextControl = True
        Me.LTextEdit11.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit11.Name = "LTextEdit11"
        Me.LTextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit11.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit11.Properties.Mask.EditMask = "f"
        Me.LTextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit11.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit11.TabIndex = 164
        '
        'LLabel22
        '
        Me.LLabel22.AutoSize = True
        Me.LLabel22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel22.Location = New System.Drawing.Point(5, 6)
        Me.LLabel22.Name = "LLabel22"
        Me.LLabel22.Size = New System.Drawing.Size(167, 12)
        Me.LLabel22.TabIndex = 146
        Me.LLabel22.Text = "拉结柔性钢筋抗拉强度(N/mm2)"
        '
        'LGroupControl3
        '
        Me.LGroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl3.Controls.Add(Me.LLabel12)
        Me.LGroupControl3.Controls.Add(Me.LComboBoxEdit4)
        Me.LGroupControl3.Location = New System.Drawing.Point(800, 28)
        Me.LGroupControl3.Name = "LGroupControl3"
        Me.LGroupControl3.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl3.TabIndex = 173
        '
        'LLabel12
        '
        Me.LLabel12.AutoSize = True
        Me.LLabel12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel12.Location = New System.Drawing.Point(5, 6)
        Me.LLabel12.Name = "LLabel12"
        Me.LLabel12.Size = New System.Drawing.Size(149, 12)
        Me.LLabel12.TabIndex = 71
        Me.LLabel12.Text = "连墙件与结构扣件连接类型"
        '
        'LComboBoxEdit4
        '
        Me.LComboBoxEdit4.EditValue = "单扣件"
        Me.LComboBoxEdit4.Location = New System.Drawing.Point(246, 3)
        Me.LComboBoxEdit4.Name = "LComboBoxEdit4"
        Me.LComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit4.Properties.Items.AddRange(New Object() {"单扣件", "双扣件"})
        Me.LComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit4.Size = New System.Drawing.Size(70, 18)
        Me.LComboBoxEdit4.TabIndex = 158
        '
        'LGroupControl4
        '
        Me.LGroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl4.Controls.Add(Me.LLabel36)
        Me.LGroupControl4.Controls.Add(Me.LComboBoxEdit11)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit22)
        Me.LGroupControl4.Controls.Add(Me.LLabel32)
        Me.LGroupControl4.Controls.Add(Me.LLabel33)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit23)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit21)
        Me.LGroupControl4.Controls.Add(Me.LLabel31)
        Me.LGroupControl4.Controls.Add(Me.LTextEdit10)
        Me.LGroupControl4.Controls.Add(Me.LLabel21)
        Me.LGroupControl4.Location = New System.Drawing.Point(800, 131)
        Me.LGroupControl4.Name = "LGroupControl4"
        Me.LGroupControl4.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl4.TabIndex = 174
        '
        'LLabel36
        '
        Me.LLabel36.AutoSize = True
        Me.LLabel36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel36.Location = New System.Drawing.Point(5, 54)
        Me.LLabel36.Name = "LLabel36"
        Me.LLabel36.Size = New System.Drawing.Size(113, 12)
        Me.LLabel36.TabIndex = 171
        Me.LLabel36.Text = "预埋件锚筋材料类型"
        '
        'LComboBoxEdit11
        '
        Me.LComboBoxEdit11.EditValue = "HPB300"
        Me.LComboBoxEdit11.Location = New System.Drawing.Point(240, 51)
        Me.LComboBoxEdit11.Name = "LComboBoxEdit11"
        Me.LComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit11.Properties.Items.AddRange(New Object() {"HPB300", "HRB400", "HRBF400", "RRB400", "HRB500", "HRBF500"})
        Me.LComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit11.Size = New System.Drawing.Size(76, 18)
        Me.LComboBoxEdit11.TabIndex = 172
        '
        'LTextEdit22
        '
        Me.LTextEdit22.EditValue = "4"
        Me.LTextEdit22.EnterMoveNextControl = True
        Me.LTextEdit22.Location = New System.Drawing.Point(262, 75)
        Me.LTextEdit22.Name = "LTextEdit22"
        Me.LTextEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit22.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit22.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit22.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit22.Properties.Mask.EditMask = "d"
        Me.LTextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit22.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit22.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit22.TabIndex = 170
        '
        'LLabel32
        '
        Me.LLabel32.AutoSize = True
        Me.LLabel32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel32.Location = New System.Drawing.Point(5, 78)
        Me.LLabel32.Name = "LLabel32"
        Me.LLabel32.Size = New System.Drawing.Size(125, 12)
        Me.LLabel32.TabIndex = 167
        Me.LLabel32.Text = "预埋件锚筋直径d1(mm)"
        '
        'LLabel33
        '
        Me.LLabel33.AutoSize = True
        Me.LLabel33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel33.Location = New System.Drawing.Point(199, 78)
        Me.LLabel33.Name = "LLabel33"
        Me.LLabel33.Size = New System.Drawing.Size(59, 12)
        Me.LLabel33.TabIndex = 168
        Me.LLabel33.Text = "锚筋个数n"
        '
        'LTextEdit23
        '
        Me.LTextEdit23.EditValue = "12"
        Me.LTextEdit23.EnterMoveNextControl = True
        Me.LTextEdit23.Location = New System.Drawing.Point(136, 75)
        Me.LTextEdit23.Name = "LTextEdit23"
        Me.LTextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit23.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit23.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit23.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit23.Properties.Mask.EditMask = "f"
        Me.LTextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit23.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit23.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit23.TabIndex = 169
        '
        'LTextEdit21
        '
        Me.LTextEdit21.EditValue = "10"
        Me.LTextEdit21.EnterMoveNextControl = True
        Me.LTextEdit21.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit21.Name = "LTextEdit21"
        Me.LTextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit21.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit21.Properties.Mask.EditMask = "f"
        Me.LTextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit21.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit21.TabIndex = 165
        '
        'LLabel31
        '
        Me.LLabel31.AutoSize = True
        Me.LLabel31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel31.Location = New System.Drawing.Point(5, 30)
        Me.LLabel31.Name = "LLabel31"
        Me.LLabel31.Size = New System.Drawing.Size(125, 12)
        Me.LLabel31.TabIndex = 164
        Me.LLabel31.Text = "预埋件锚板厚度t1(mm)"
        '
        'LTextEdit10
        '
        Me.LTextEdit10.EditValue = "185"
        Me.LTextEdit10.EnterMoveNextControl = True
        Me.LTextEdit10.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit10.Name = "LTextEdit10"
        Me.LTextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit10.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit10.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit10.Properties.Mask.EditMask = "f"
        Me.LTextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit10.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit10.TabIndex = 163
        '
        'LLabel21
        '
        Me.LLabel21.AutoSize = True
        Me.LLabel21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel21.Location = New System.Drawing.Point(5, 6)
        Me.LLabel21.Name = "LLabel21"
        Me.LLabel21.Size = New System.Drawing.Size(179, 12)
        Me.LLabel21.TabIndex = 145
        Me.LLabel21.Text = "对接焊缝抗拉抗压强度ft(N/mm2)"
        '
        'LGroupBox1
        '
        Me.LGroupBox1.Controls.Add(Me.LComboBoxEdit13)
        Me.LGroupBox1.Controls.Add(Me.LLabel45)
        Me.LGroupBox1.Location = New System.Drawing.Point(515, -3)
        Me.LGroupBox1.Name = "LGroupBox1"
        Me.LGroupBox1.Size = New System.Drawing.Size(231, 28)
        Me.LGroupBox1.TabIndex = 172
        Me.LGroupBox1.TabStop = False
        '
        'LComboBoxEdit13
        '
        Me.LComboBoxEdit13.EditValue = "三段式连墙件"
        Me.LComboBoxEdit13.Location = New System.Drawing.Point(66, 10)
        Me.LComboBoxEdit13.Name = "LComboBoxEdit13"
        Me.LComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit13.Properties.Items.AddRange(New Object() {"三段式连墙件"})
        Me.LComboBoxEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit13.Size = New System.Drawing.Size(161, 18)
        Me.LComboBoxEdit13.TabIndex = 158
        '
        'LLabel45
        '
        Me.LLabel45.AutoSize = True
        Me.LLabel45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel45.Location = New System.Drawing.Point(11, 13)
        Me.LLabel45.Name = "LLabel45"
        Me.LLabel45.Size = New System.Drawing.Size(53, 12)
        Me.LLabel45.TabIndex = 157
        Me.LLabel45.Text = "连接方式"
        '
        'LXtraTabControl2
        '
        Me.LXtraTabControl2.Location = New System.Drawing.Point(338, 7)
        Me.LXtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.LXtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LXtraTabControl2.Name = "LXtraTabControl2"
        Me.LXtraTabControl2.SelectedTabPage = Me.LXtraTabPage3
        Me.LXtraTabControl2.Size = New System.Drawing.Size(415, 501)
        Me.LXtraTabControl2.TabIndex = 171
        Me.LXtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.LXtraTabPage3})
        '
        'LXtraTabPage3
        '
        Me.LXtraTabPage3.Controls.Add(Me.LPictureEdit1)
        Me.LXtraTabPage3.Name = "LXtraTabPage3"
        Me.LXtraTabPage3.Size = New System.Drawing.Size(410, 475)
        Me.LXtraTabPage3.Text = "连墙件示意图"
        '
        'LPictureEdit1
        '
        Me.LPictureEdit1.Location = New System.Drawing.Point(4, 3)
        Me.LPictureEdit1.Name = "LPictureEdit1"
        Me.LPictureEdit1.Properties.InitialImageOptions.Image = CType(resources.GetObject("LPictureEdit1.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.LPictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.LPictureEdit1.Size = New System.Drawing.Size(403, 469)
        Me.LPictureEdit1.TabIndex = 109
        '
        'LXtraTabControl1
        '
        Me.LXtraTabControl1.Location = New System.Drawing.Point(3, 7)
        Me.LXtraTabControl1.Name = "LXtraTabControl1"
        Me.LXtraTabControl1.SelectedTabPage = Me.LXtraTabPage1
        Me.LXtraTabControl1.Size = New System.Drawing.Size(334, 537)
        Me.LXtraTabControl1.TabIndex = 170
        Me.LXtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.LXtraTabPage1, Me.LXtraTabPage2})
        '
        'LXtraTabPage1
        '
        Me.LXtraTabPage1.Controls.Add(Me.LGroupControl1)
        Me.LXtraTabPage1.Controls.Add(Me.LGroupControl5)
        Me.LXtraTabPage1.Name = "LXtraTabPage1"
        Me.LXtraTabPage1.Size = New System.Drawing.Size(328, 508)
        Me.LXtraTabPage1.Text = "基本参数"
        '
        'LGroupControl1
        '
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit12)
        Me.LGroupControl1.Controls.Add(Me.LLabel44)
        Me.LGroupControl1.Controls.Add(Me.LLabel30)
        Me.LGroupControl1.Controls.Add(Me.LGroupControl6)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit9)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit20)
        Me.LGroupControl1.Controls.Add(Me.LLabel34)
        Me.LGroupControl1.Controls.Add(Me.LLabel29)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit2)
        Me.LGroupControl1.Controls.Add(Me.LLabel9)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit8)
        Me.LGroupControl1.Controls.Add(Me.LLabel35)
        Me.LGroupControl1.Controls.Add(Me.LLabel14)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit6)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit3)
        Me.LGroupControl1.Controls.Add(Me.LComboBoxEdit1)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit5)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit4)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit2)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit1)
        Me.LGroupControl1.Controls.Add(Me.LLabel11)
        Me.LGroupControl1.Controls.Add(Me.LLabel10)
        Me.LGroupControl1.Controls.Add(Me.LLabel8)
        Me.LGroupControl1.Controls.Add(Me.LLabel7)
        Me.LGroupControl1.Controls.Add(Me.LLabel3)
        Me.LGroupControl1.Controls.Add(Me.LLabel2)
        Me.LGroupControl1.Controls.Add(Me.LLabel1)
        Me.LGroupControl1.Controls.Add(Me.LTextEdit3)
        Me.LGroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.LGroupControl1.Name = "LGroupControl1"
        Me.LGroupControl1.Size = New System.Drawing.Size(322, 341)
        Me.LGroupControl1.TabIndex = 78
        '
        'LComboBoxEdit12
        '
        Me.LComboBoxEdit12.EditValue = "扣件式钢管脚手架"
        Me.LComboBoxEdit12.Location = New System.Drawing.Point(180, 28)
        Me.LComboBoxEdit12.Name = "LComboBoxEdit12"
        Me.LComboBoxEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit12.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit12.Properties.Items.AddRange(New Object() {"扣件式钢管脚手架", "盘扣式钢管脚手架", "轮扣式钢管脚手架", "碗扣式钢管脚手架", "键插式钢管脚手架", "插卡型钢管脚手架"})
        Me.LComboBoxEdit12.Size = New System.Drawing.Size(136, 18)
        Me.LComboBoxEdit12.TabIndex = 196
        '
        'LLabel44
        '
        Me.LLabel44.AutoSize = True
        Me.LLabel44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel44.Location = New System.Drawing.Point(5, 31)
        Me.LLabel44.Name = "LLabel44"
        Me.LLabel44.Size = New System.Drawing.Size(77, 12)
        Me.LLabel44.TabIndex = 195
        Me.LLabel44.Text = "架体类型选择"
        '
        'LLabel30
        '
        Me.LLabel30.AutoSize = True
        Me.LLabel30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel30.Location = New System.Drawing.Point(5, 223)
        Me.LLabel30.Name = "LLabel30"
        Me.LLabel30.Size = New System.Drawing.Size(149, 12)
        Me.LLabel30.TabIndex = 193
        Me.LLabel30.Text = "连墙件与架体扣件连接类型"
        '
        'LGroupControl6
        '
        Me.LGroupControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LGroupControl6.Controls.Add(Me.LTextEdit13)
        Me.LGroupControl6.Controls.Add(Me.LLabel6)
        Me.LGroupControl6.Controls.Add(Me.LLabel23)
        Me.LGroupControl6.Controls.Add(Me.LComboBoxEdit5)
        Me.LGroupControl6.Controls.Add(Me.LLabel24)
        Me.LGroupControl6.Controls.Add(Me.LLabel25)
        Me.LGroupControl6.Controls.Add(Me.LLabel26)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit12)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit15)
        Me.LGroupControl6.Controls.Add(Me.LTextEdit14)
        Me.LGroupControl6.Location = New System.Drawing.Point(0, 241)
        Me.LGroupControl6.Name = "LGroupControl6"
        Me.LGroupControl6.Size = New System.Drawing.Size(322, 96)
        Me.LGroupControl6.TabIndex = 148
        '
        'LTextEdit13
        '
        Me.LTextEdit13.EditValue = "2"
        Me.LTextEdit13.EnterMoveNextControl = True
        Me.LTextEdit13.Location = New System.Drawing.Point(262, 3)
        Me.LTextEdit13.Name = "LTextEdit13"
        Me.LTextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit13.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit13.Properties.Mask.EditMask = "d"
        Me.LTextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit13.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit13.TabIndex = 166
        '
        'LLabel6
        '
        Me.LLabel6.AutoSize = True
        Me.LLabel6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel6.Location = New System.Drawing.Point(5, 78)
        Me.LLabel6.Name = "LLabel6"
        Me.LLabel6.Size = New System.Drawing.Size(89, 12)
        Me.LLabel6.TabIndex = 62
        Me.LLabel6.Text = "混凝土强度等级"
        '
        'LLabel23
        '
        Me.LLabel23.AutoSize = True
        Me.LLabel23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel23.Location = New System.Drawing.Point(5, 6)
        Me.LLabel23.Name = "LLabel23"
        Me.LLabel23.Size = New System.Drawing.Size(83, 12)
        Me.LLabel23.TabIndex = 147
        Me.LLabel23.Text = "螺栓直径d(mm)"
        '
        'LComboBoxEdit5
        '
        Me.LComboBoxEdit5.EditValue = "C30"
        Me.LComboBoxEdit5.Location = New System.Drawing.Point(262, 75)
        Me.LComboBoxEdit5.Name = "LComboBoxEdit5"
        Me.LComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit5.Properties.Items.AddRange(New Object() {"C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.LComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit5.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit5.TabIndex = 159
        '
        'LLabel24
        '
        Me.LLabel24.AutoSize = True
        Me.LLabel24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel24.Location = New System.Drawing.Point(180, 6)
        Me.LLabel24.Name = "LLabel24"
        Me.LLabel24.Size = New System.Drawing.Size(59, 12)
        Me.LLabel24.TabIndex = 148
        Me.LLabel24.Text = "螺栓数量N"
        '
        'LLabel25
        '
        Me.LLabel25.AutoSize = True
        Me.LLabel25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel25.Location = New System.Drawing.Point(5, 30)
        Me.LLabel25.Name = "LLabel25"
        Me.LLabel25.Size = New System.Drawing.Size(203, 12)
        Me.LLabel25.TabIndex = 149
        Me.LLabel25.Text = "混凝土与螺栓容许粘结强度τ(N/mm2)"
        '
        'LLabel26
        '
        Me.LLabel26.AutoSize = True
        Me.LLabel26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel26.Location = New System.Drawing.Point(5, 54)
        Me.LLabel26.Name = "LLabel26"
        Me.LLabel26.Size = New System.Drawing.Size(167, 12)
        Me.LLabel26.TabIndex = 150
        Me.LLabel26.Text = "螺栓抗拉强度设计值ft(N/mm2)"
        '
        'LTextEdit12
        '
        Me.LTextEdit12.EditValue = "18"
        Me.LTextEdit12.EnterMoveNextControl = True
        Me.LTextEdit12.Location = New System.Drawing.Point(97, 3)
        Me.LTextEdit12.Name = "LTextEdit12"
        Me.LTextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit12.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit12.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit12.Properties.Mask.EditMask = "f"
        Me.LTextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit12.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit12.TabIndex = 165
        '
        'LTextEdit15
        '
        Me.LTextEdit15.EditValue = "170"
        Me.LTextEdit15.EnterMoveNextControl = True
        Me.LTextEdit15.Location = New System.Drawing.Point(262, 51)
        Me.LTextEdit15.Name = "LTextEdit15"
        Me.LTextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit15.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit15.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit15.Properties.Mask.EditMask = "f"
        Me.LTextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit15.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit15.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit15.TabIndex = 168
        '
        'LTextEdit14
        '
        Me.LTextEdit14.EditValue = "1.5"
        Me.LTextEdit14.EnterMoveNextControl = True
        Me.LTextEdit14.Location = New System.Drawing.Point(262, 27)
        Me.LTextEdit14.Name = "LTextEdit14"
        Me.LTextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit14.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit14.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit14.Properties.Mask.EditMask = "f"
        Me.LTextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit14.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit14.TabIndex = 167
        '
        'LComboBoxEdit9
        '
        Me.LComboBoxEdit9.EditValue = "单扣件"
        Me.LComboBoxEdit9.Location = New System.Drawing.Point(246, 220)
        Me.LComboBoxEdit9.Name = "LComboBoxEdit9"
        Me.LComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit9.Properties.Items.AddRange(New Object() {"单扣件", "双扣件"})
        Me.LComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit9.Size = New System.Drawing.Size(70, 18)
        Me.LComboBoxEdit9.TabIndex = 194
        '
        'LTextEdit20
        '
        Me.LTextEdit20.EditValue = "3"
        Me.LTextEdit20.EnterMoveNextControl = True
        Me.LTextEdit20.Location = New System.Drawing.Point(262, 172)
        Me.LTextEdit20.Name = "LTextEdit20"
        Me.LTextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit20.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit20.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit20.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit20.Properties.Mask.EditMask = "f"
        Me.LTextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit20.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit20.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit20.TabIndex = 163
        '
        'LLabel34
        '
        Me.LLabel34.AutoSize = True
        Me.LLabel34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel34.Location = New System.Drawing.Point(238, 103)
        Me.LLabel34.Name = "LLabel34"
        Me.LLabel34.Size = New System.Drawing.Size(17, 12)
        Me.LLabel34.TabIndex = 192
        Me.LLabel34.Text = "×"
        '
        'LLabel29
        '
        Me.LLabel29.AutoSize = True
        Me.LLabel29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel29.Location = New System.Drawing.Point(5, 175)
        Me.LLabel29.Name = "LLabel29"
        Me.LLabel29.Size = New System.Drawing.Size(233, 12)
        Me.LLabel29.TabIndex = 162
        Me.LLabel29.Text = "连墙件约束脚手架平面外变形轴向力N0(kN)"
        '
        'LComboBoxEdit2
        '
        Me.LComboBoxEdit2.EditValue = "既拉又撑螺栓连接"
        Me.LComboBoxEdit2.Location = New System.Drawing.Point(180, 196)
        Me.LComboBoxEdit2.Name = "LComboBoxEdit2"
        Me.LComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit2.Properties.Items.AddRange(New Object() {"扣件连接", "焊接连接", "螺栓连接", "膨胀螺栓连接", "软拉硬撑连接", "既拉又撑螺栓连接"})
        Me.LComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit2.Size = New System.Drawing.Size(136, 18)
        Me.LComboBoxEdit2.TabIndex = 156
        '
        'LLabel9
        '
        Me.LLabel9.AutoSize = True
        Me.LLabel9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel9.Location = New System.Drawing.Point(5, 199)
        Me.LLabel9.Name = "LLabel9"
        Me.LLabel9.Size = New System.Drawing.Size(89, 12)
        Me.LLabel9.TabIndex = 68
        Me.LLabel9.Text = "连墙件连接方式"
        '
        'LTextEdit8
        '
        Me.LTextEdit8.EditValue = "0.6"
        Me.LTextEdit8.EnterMoveNextControl = True
        Me.LTextEdit8.Location = New System.Drawing.Point(262, 148)
        Me.LTextEdit8.Name = "LTextEdit8"
        Me.LTextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit8.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit8.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit8.Properties.Mask.EditMask = "f"
        Me.LTextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit8.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit8.TabIndex = 161
        '
        'LLabel35
        '
        Me.LLabel35.AutoSize = True
        Me.LLabel35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel35.Location = New System.Drawing.Point(160, 103)
        Me.LLabel35.Name = "LLabel35"
        Me.LLabel35.Size = New System.Drawing.Size(17, 12)
        Me.LLabel35.TabIndex = 191
        Me.LLabel35.Text = "Φ"
        '
        'LLabel14
        '
        Me.LLabel14.AutoSize = True
        Me.LLabel14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel14.Location = New System.Drawing.Point(5, 151)
        Me.LLabel14.Name = "LLabel14"
        Me.LLabel14.Size = New System.Drawing.Size(119, 12)
        Me.LLabel14.TabIndex = 143
        Me.LLabel14.Text = "连墙件计算长度L0(m)"
        '
        'LTextEdit6
        '
        Me.LTextEdit6.EditValue = "3"
        Me.LTextEdit6.EnterMoveNextControl = True
        Me.LTextEdit6.Location = New System.Drawing.Point(262, 124)
        Me.LTextEdit6.Name = "LTextEdit6"
        Me.LTextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit6.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit6.Properties.Mask.EditMask = "f"
        Me.LTextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit6.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit6.TabIndex = 159
        '
        'LComboBoxEdit3
        '
        Me.LComboBoxEdit3.EditValue = "3.6"
        Me.LComboBoxEdit3.Location = New System.Drawing.Point(262, 100)
        Me.LComboBoxEdit3.Name = "LComboBoxEdit3"
        Me.LComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit3.Properties.Items.AddRange(New Object() {"3.6", "3.5", "3.2", "3.0", "2.9", "2.8"})
        Me.LComboBoxEdit3.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit3.TabIndex = 157
        '
        'LComboBoxEdit1
        '
        Me.LComboBoxEdit1.EditValue = "48.3"
        Me.LComboBoxEdit1.Location = New System.Drawing.Point(180, 100)
        Me.LComboBoxEdit1.Name = "LComboBoxEdit1"
        Me.LComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit1.Properties.Items.AddRange(New Object() {"48.3", "48", "51"})
        Me.LComboBoxEdit1.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit1.TabIndex = 155
        '
        'LTextEdit5
        '
        Me.LTextEdit5.EditValue = "2.4"
        Me.LTextEdit5.EnterMoveNextControl = True
        Me.LTextEdit5.Location = New System.Drawing.Point(113, 124)
        Me.LTextEdit5.Name = "LTextEdit5"
        Me.LTextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit5.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit5.Properties.Mask.EditMask = "f"
        Me.LTextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit5.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit5.TabIndex = 154
        '
        'LTextEdit4
        '
        Me.LTextEdit4.EditValue = "1.5"
        Me.LTextEdit4.EnterMoveNextControl = True
        Me.LTextEdit4.Location = New System.Drawing.Point(262, 52)
        Me.LTextEdit4.Name = "LTextEdit4"
        Me.LTextEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit4.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit4.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit4.Properties.Mask.EditMask = "f"
        Me.LTextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit4.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit4.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit4.TabIndex = 153
        '
        'LTextEdit2
        '
        Me.LTextEdit2.EditValue = "1.2"
        Me.LTextEdit2.EnterMoveNextControl = True
        Me.LTextEdit2.Location = New System.Drawing.Point(113, 76)
        Me.LTextEdit2.Name = "LTextEdit2"
        Me.LTextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit2.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit2.Properties.Mask.EditMask = "f"
        Me.LTextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit2.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit2.TabIndex = 152
        '
        'LTextEdit1
        '
        Me.LTextEdit1.EditValue = "20"
        Me.LTextEdit1.EnterMoveNextControl = True
        Me.LTextEdit1.Location = New System.Drawing.Point(113, 52)
        Me.LTextEdit1.Name = "LTextEdit1"
        Me.LTextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit1.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit1.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit1.Properties.Mask.EditMask = "f"
        Me.LTextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit1.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit1.TabIndex = 151
        '
        'LLabel11
        '
        Me.LLabel11.AutoSize = True
        Me.LLabel11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel11.Location = New System.Drawing.Point(5, 127)
        Me.LLabel11.Name = "LLabel11"
        Me.LLabel11.Size = New System.Drawing.Size(107, 12)
        Me.LLabel11.TabIndex = 70
        Me.LLabel11.Text = "连墙件水平间距(m)"
        '
        'LLabel10
        '
        Me.LLabel10.AutoSize = True
        Me.LLabel10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel10.Location = New System.Drawing.Point(180, 127)
        Me.LLabel10.Name = "LLabel10"
        Me.LLabel10.Size = New System.Drawing.Size(71, 12)
        Me.LLabel10.TabIndex = 69
        Me.LLabel10.Text = "竖向间距(m)"
        '
        'LLabel8
        '
        Me.LLabel8.AutoSize = True
        Me.LLabel8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel8.Location = New System.Drawing.Point(5, 103)
        Me.LLabel8.Name = "LLabel8"
        Me.LLabel8.Size = New System.Drawing.Size(77, 12)
        Me.LLabel8.TabIndex = 67
        Me.LLabel8.Text = "架体钢管类型"
        '
        'LLabel7
        '
        Me.LLabel7.AutoSize = True
        Me.LLabel7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel7.Location = New System.Drawing.Point(180, 56)
        Me.LLabel7.Name = "LLabel7"
        Me.LLabel7.Size = New System.Drawing.Size(77, 12)
        Me.LLabel7.TabIndex = 66
        Me.LLabel7.Text = "架体步距h(m)"
        '
        'LLabel3
        '
        Me.LLabel3.AutoSize = True
        Me.LLabel3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel3.Location = New System.Drawing.Point(180, 79)
        Me.LLabel3.Name = "LLabel3"
        Me.LLabel3.Size = New System.Drawing.Size(59, 12)
        Me.LLabel3.TabIndex = 65
        Me.LLabel3.Text = "横距lb(m)"
        '
        'LLabel2
        '
        Me.LLabel2.AutoSize = True
        Me.LLabel2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel2.Location = New System.Drawing.Point(5, 79)
        Me.LLabel2.Name = "LLabel2"
        Me.LLabel2.Size = New System.Drawing.Size(83, 12)
        Me.LLabel2.TabIndex = 64
        Me.LLabel2.Text = "立杆纵距la(m)"
        '
        'LLabel1
        '
        Me.LLabel1.AutoSize = True
        Me.LLabel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel1.Location = New System.Drawing.Point(5, 55)
        Me.LLabel1.Name = "LLabel1"
        Me.LLabel1.Size = New System.Drawing.Size(71, 12)
        Me.LLabel1.TabIndex = 63
        Me.LLabel1.Text = "架体高度(m)"
        '
        'LTextEdit3
        '
        Me.LTextEdit3.EditValue = "1.05"
        Me.LTextEdit3.EnterMoveNextControl = True
        Me.LTextEdit3.Location = New System.Drawing.Point(262, 76)
        Me.LTextEdit3.Name = "LTextEdit3"
        Me.LTextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit3.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit3.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit3.Properties.Mask.EditMask = "f"
        Me.LTextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit3.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit3.TabIndex = 1
        '
        'LGroupControl5
        '
        Me.LGroupControl5.Controls.Add(Me.LTextEdit18)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit17)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit16)
        Me.LGroupControl5.Controls.Add(Me.LTextEdit9)
        Me.LGroupControl5.Controls.Add(Me.LLabel20)
        Me.LGroupControl5.Controls.Add(Me.LLabel4)
        Me.LGroupControl5.Controls.Add(Me.LLabel5)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit8)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit10)
        Me.LGroupControl5.Controls.Add(Me.LLabel27)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit7)
        Me.LGroupControl5.Controls.Add(Me.LComboBoxEdit6)
        Me.LGroupControl5.Controls.Add(Me.LLabel19)
        Me.LGroupControl5.Controls.Add(Me.LLabel18)
        Me.LGroupControl5.Controls.Add(Me.LLabel17)
        Me.LGroupControl5.Controls.Add(Me.LLabel16)
        Me.LGroupControl5.Controls.Add(Me.LLabel15)
        Me.LGroupControl5.Location = New System.Drawing.Point(3, 348)
        Me.LGroupControl5.Name = "LGroupControl5"
        Me.LGroupControl5.Size = New System.Drawing.Size(322, 157)
        Me.LGroupControl5.TabIndex = 4
        Me.LGroupControl5.Text = "连墙件截面参数"
        '
        'LTextEdit18
        '
        Me.LTextEdit18.EditValue = "205"
        Me.LTextEdit18.EnterMoveNextControl = True
        Me.LTextEdit18.Location = New System.Drawing.Point(259, 97)
        Me.LTextEdit18.Name = "LTextEdit18"
        Me.LTextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit18.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit18.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit18.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit18.Properties.Mask.EditMask = "f"
        Me.LTextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit18.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit18.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit18.TabIndex = 200
        '
        'LTextEdit17
        '
        Me.LTextEdit17.EditValue = "41.4"
        Me.LTextEdit17.EnterMoveNextControl = True
        Me.LTextEdit17.Location = New System.Drawing.Point(259, 73)
        Me.LTextEdit17.Name = "LTextEdit17"
        Me.LTextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit17.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit17.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit17.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit17.Properties.Mask.EditMask = "f"
        Me.LTextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit17.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit17.TabIndex = 199
        '
        'LTextEdit16
        '
        Me.LTextEdit16.EditValue = "143000.00"
        Me.LTextEdit16.EnterMoveNextControl = True
        Me.LTextEdit16.Location = New System.Drawing.Point(78, 73)
        Me.LTextEdit16.Name = "LTextEdit16"
        Me.LTextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit16.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit16.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit16.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit16.Properties.Mask.EditMask = "f"
        Me.LTextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit16.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit16.Size = New System.Drawing.Size(70, 18)
        Me.LTextEdit16.TabIndex = 198
        '
        'LTextEdit9
        '
        Me.LTextEdit9.EditValue = "15"
        Me.LTextEdit9.EnterMoveNextControl = True
        Me.LTextEdit9.Location = New System.Drawing.Point(259, 121)
        Me.LTextEdit9.Name = "LTextEdit9"
        Me.LTextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit9.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit9.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit9.Properties.Mask.EditMask = "f"
        Me.LTextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit9.Size = New System.Drawing.Size(54, 18)
        Me.LTextEdit9.TabIndex = 162
        '
        'LLabel20
        '
        Me.LLabel20.AutoSize = True
        Me.LLabel20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel20.Location = New System.Drawing.Point(5, 124)
        Me.LLabel20.Name = "LLabel20"
        Me.LLabel20.Size = New System.Drawing.Size(155, 12)
        Me.LLabel20.TabIndex = 144
        Me.LLabel20.Text = "单个连墙件最大承载力P(kN)"
        '
        'LLabel4
        '
        Me.LLabel4.AutoSize = True
        Me.LLabel4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel4.Location = New System.Drawing.Point(238, 52)
        Me.LLabel4.Name = "LLabel4"
        Me.LLabel4.Size = New System.Drawing.Size(17, 12)
        Me.LLabel4.TabIndex = 197
        Me.LLabel4.Text = "×"
        '
        'LLabel5
        '
        Me.LLabel5.AutoSize = True
        Me.LLabel5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel5.Location = New System.Drawing.Point(160, 52)
        Me.LLabel5.Name = "LLabel5"
        Me.LLabel5.Size = New System.Drawing.Size(17, 12)
        Me.LLabel5.TabIndex = 196
        Me.LLabel5.Text = "Φ"
        '
        'LComboBoxEdit8
        '
        Me.LComboBoxEdit8.EditValue = "3.6"
        Me.LComboBoxEdit8.Location = New System.Drawing.Point(259, 49)
        Me.LComboBoxEdit8.Name = "LComboBoxEdit8"
        Me.LComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit8.Properties.Items.AddRange(New Object() {"3.6", "3.5", "3.2", "3.0", "2.9", "2.8"})
        Me.LComboBoxEdit8.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit8.TabIndex = 195
        '
        'LComboBoxEdit10
        '
        Me.LComboBoxEdit10.EditValue = "48.3"
        Me.LComboBoxEdit10.Location = New System.Drawing.Point(180, 49)
        Me.LComboBoxEdit10.Name = "LComboBoxEdit10"
        Me.LComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit10.Properties.Items.AddRange(New Object() {"48.3", "48", "51"})
        Me.LComboBoxEdit10.Size = New System.Drawing.Size(54, 18)
        Me.LComboBoxEdit10.TabIndex = 194
        '
        'LLabel27
        '
        Me.LLabel27.AutoSize = True
        Me.LLabel27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel27.Location = New System.Drawing.Point(5, 52)
        Me.LLabel27.Name = "LLabel27"
        Me.LLabel27.Size = New System.Drawing.Size(89, 12)
        Me.LLabel27.TabIndex = 193
        Me.LLabel27.Text = "连墙件钢管类型"
        '
        'LComboBoxEdit7
        '
        Me.LComboBoxEdit7.EditValue = "10号工字钢"
        Me.LComboBoxEdit7.Location = New System.Drawing.Point(201, 25)
        Me.LComboBoxEdit7.Name = "LComboBoxEdit7"
        Me.LComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit7.Size = New System.Drawing.Size(112, 18)
        Me.LComboBoxEdit7.TabIndex = 161
        '
        'LComboBoxEdit6
        '
        Me.LComboBoxEdit6.EditValue = "钢管"
        Me.LComboBoxEdit6.Location = New System.Drawing.Point(40, 25)
        Me.LComboBoxEdit6.Name = "LComboBoxEdit6"
        Me.LComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit6.Properties.Items.AddRange(New Object() {"钢管", "工字钢", "槽钢", "角钢", "工具式连墙件", "自定义"})
        Me.LComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit6.Size = New System.Drawing.Size(108, 18)
        Me.LComboBoxEdit6.TabIndex = 160
        '
        'LLabel19
        '
        Me.LLabel19.AutoSize = True
        Me.LLabel19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel19.Location = New System.Drawing.Point(5, 100)
        Me.LLabel19.Name = "LLabel19"
        Me.LLabel19.Size = New System.Drawing.Size(137, 12)
        Me.LLabel19.TabIndex = 148
        Me.LLabel19.Text = "抗压强度设计值f(N/mm2)"
        '
        'LLabel18
        '
        Me.LLabel18.AutoSize = True
        Me.LLabel18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel18.Location = New System.Drawing.Point(173, 76)
        Me.LLabel18.Name = "LLabel18"
        Me.LLabel18.Size = New System.Drawing.Size(83, 12)
        Me.LLabel18.TabIndex = 147
        Me.LLabel18.Text = "回转半径i(mm)"
        '
        'LLabel17
        '
        Me.LLabel17.AutoSize = True
        Me.LLabel17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel17.Location = New System.Drawing.Point(5, 76)
        Me.LLabel17.Name = "LLabel17"
        Me.LLabel17.Size = New System.Drawing.Size(71, 12)
        Me.LLabel17.TabIndex = 146
        Me.LLabel17.Text = "截面积(mm2)"
        '
        'LLabel16
        '
        Me.LLabel16.AutoSize = True
        Me.LLabel16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel16.Location = New System.Drawing.Point(166, 28)
        Me.LLabel16.Name = "LLabel16"
        Me.LLabel16.Size = New System.Drawing.Size(29, 12)
        Me.LLabel16.TabIndex = 145
        Me.LLabel16.Text = "型号"
        '
        'LLabel15
        '
        Me.LLabel15.AutoSize = True
        Me.LLabel15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel15.Location = New System.Drawing.Point(5, 28)
        Me.LLabel15.Name = "LLabel15"
        Me.LLabel15.Size = New System.Drawing.Size(29, 12)
        Me.LLabel15.TabIndex = 144
        Me.LLabel15.Text = "类型"
        '
        'LXtraTabPage2
        '
        Me.LXtraTabPage2.Controls.Add(Me.LGroupControl2)
        Me.LXtraTabPage2.Name = "LXtraTabPage2"
        Me.LXtraTabPage2.Size = New System.Drawing.Size(328, 508)
        Me.LXtraTabPage2.Text = "荷载参数"
        '
        'LGroupControl2
        '
        Me.LGroupControl2.Controls.Add(Me.LTextEdit24)
        Me.LGroupControl2.Controls.Add(Me.LLabel37)
        Me.LGroupControl2.Controls.Add(Me.LCheckEdit1)
        Me.LGroupControl2.Controls.Add(Me.LTextEdit19)
        Me.LGroupControl2.Controls.Add(Me.LLabel28)
        Me.LGroupControl2.Controls.Add(Me.LWind_JSJ1)
        Me.LGroupControl2.Controls.Add(Me.LTextEdit7)
        Me.LGroupControl2.Controls.Add(Me.LLabel13)
        Me.LGroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.LGroupControl2.Name = "LGroupControl2"
        Me.LGroupControl2.Size = New System.Drawing.Size(321, 502)
        Me.LGroupControl2.TabIndex = 7
        Me.LGroupControl2.Text = "风荷载参数"
        '
        'LTextEdit24
        '
        Me.LTextEdit24.EditValue = "1.0"
        Me.LTextEdit24.EnterMoveNextControl = True
        Me.LTextEdit24.Location = New System.Drawing.Point(172, 170)
        Me.LTextEdit24.Name = "LTextEdit24"
        Me.LTextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit24.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit24.Properties.DisplayFormat.FormatString = "#.0"
        Me.LTextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit24.Properties.Mask.EditMask = "f1"
        Me.LTextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit24.Size = New System.Drawing.Size(102, 18)
        Me.LTextEdit24.TabIndex = 169
        '
        'LLabel37
        '
        Me.LLabel37.AutoSize = True
        Me.LLabel37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel37.Location = New System.Drawing.Point(10, 173)
        Me.LLabel37.Name = "LLabel37"
        Me.LLabel37.Size = New System.Drawing.Size(89, 12)
        Me.LLabel37.TabIndex = 168
        Me.LLabel37.Text = "结构重要性系数"
        '
        'LCheckEdit1
        '
        Me.LCheckEdit1.Location = New System.Drawing.Point(27, 25)
        Me.LCheckEdit1.Name = "LCheckEdit1"
        Me.LCheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LCheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.LCheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.LCheckEdit1.Properties.Caption = "自定义风荷载标准值"
        Me.LCheckEdit1.Size = New System.Drawing.Size(145, 19)
        Me.LCheckEdit1.TabIndex = 167
        '
        'LTextEdit19
        '
        Me.LTextEdit19.EditValue = "0.5366"
        Me.LTextEdit19.Enabled = False
        Me.LTextEdit19.EnterMoveNextControl = True
        Me.LTextEdit19.Location = New System.Drawing.Point(172, 146)
        Me.LTextEdit19.Name = "LTextEdit19"
        Me.LTextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit19.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit19.Properties.DisplayFormat.FormatString = "#.000"
        Me.LTextEdit19.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit19.Properties.Mask.EditMask = "f3"
        Me.LTextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit19.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit19.Size = New System.Drawing.Size(102, 18)
        Me.LTextEdit19.TabIndex = 166
        '
        'LLabel28
        '
        Me.LLabel28.AutoSize = True
        Me.LLabel28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel28.Location = New System.Drawing.Point(10, 149)
        Me.LLabel28.Name = "LLabel28"
        Me.LLabel28.Size = New System.Drawing.Size(131, 12)
        Me.LLabel28.TabIndex = 165
        Me.LLabel28.Text = "风荷载标准值Wk(kN/m2)"
        '
        'LWind_JSJ1
        '
        Me.LWind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LWind_JSJ1.Location = New System.Drawing.Point(5, 25)
        Me.LWind_JSJ1.Name = "LWind_JSJ1"
        Me.LWind_JSJ1.Size = New System.Drawing.Size(314, 103)
        Me.LWind_JSJ1.TabIndex = 10
        '
        'LTextEdit7
        '
        Me.LTextEdit7.EditValue = "1.0"
        Me.LTextEdit7.EnterMoveNextControl = True
        Me.LTextEdit7.Location = New System.Drawing.Point(172, 194)
        Me.LTextEdit7.Name = "LTextEdit7"
        Me.LTextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LTextEdit7.Properties.Appearance.Options.UseFont = True
        Me.LTextEdit7.Properties.DisplayFormat.FormatString = "#.00"
        Me.LTextEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.LTextEdit7.Properties.Mask.EditMask = "f"
        Me.LTextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.LTextEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.LTextEdit7.Size = New System.Drawing.Size(102, 18)
        Me.LTextEdit7.TabIndex = 160
        '
        'LLabel13
        '
        Me.LLabel13.AutoSize = True
        Me.LLabel13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel13.Location = New System.Drawing.Point(10, 197)
        Me.LLabel13.Name = "LLabel13"
        Me.LLabel13.Size = New System.Drawing.Size(113, 12)
        Me.LLabel13.TabIndex = 72
        Me.LLabel13.Text = "扣件抗滑移折减系数"
        '
        'frmLianQN
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.ClientSize = New System.Drawing.Size(1173, 703)
        Me.Controls.Add(Me.LGroupControl8)
        Me.Controls.Add(Me.LGroupControl7)
        Me.Controls.Add(Me.LGroupControl3)
        Me.Controls.Add(Me.LGroupControl4)
        Me.Controls.Add(Me.LGroupBox1)
        Me.Controls.Add(Me.LXtraTabControl2)
        Me.Controls.Add(Me.LXtraTabControl1)
        Me.Controls.Add(Me.OkCancel_H1)
        Me.Name = "frmLianQN"
        Me.Text = "连墙件通用计算(测试)"
        CType(Me.LGroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl8.ResumeLayout(False)
        Me.LGroupControl8.PerformLayout()
        CType(Me.LTextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl7.ResumeLayout(False)
        Me.LGroupControl7.PerformLayout()
        CType(Me.LTextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl3.ResumeLayout(False)
        Me.LGroupControl3.PerformLayout()
        CType(Me.LComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl4.ResumeLayout(False)
        Me.LGroupControl4.PerformLayout()
        CType(Me.LComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupBox1.ResumeLayout(False)
        Me.LGroupBox1.PerformLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LXtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LXtraTabControl2.ResumeLayout(False)
        Me.LXtraTabPage3.ResumeLayout(False)
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LXtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LXtraTabControl1.ResumeLayout(False)
        Me.LXtraTabPage1.ResumeLayout(False)
        CType(Me.LGroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl1.ResumeLayout(False)
        Me.LGroupControl1.PerformLayout()
        CType(Me.LComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl6.ResumeLayout(False)
        Me.LGroupControl6.PerformLayout()
        CType(Me.LTextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl5.ResumeLayout(False)
        Me.LGroupControl5.PerformLayout()
        CType(Me.LTextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LXtraTabPage2.ResumeLayout(False)
        CType(Me.LGroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl2.ResumeLayout(False)
        Me.LGroupControl2.PerformLayout()
        CType(Me.LTextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LCheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
