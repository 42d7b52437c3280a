Partial Class frmPanKouXT2021

    ' The designer's first part: it makes the controls that InitializeComponentPart2..7 set up, sets out the
    ' ones no part places (the 荷载参数 tab's load and wind groups, the beam frame Frame7 of the 有联梁 variant,
    ' as the sister form frmPanKouXT has them), then runs those parts in order.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OkCancel1 = New SGJSnet.OkCancel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Frame5 = New DevExpress.XtraEditors.GroupControl()
        Me.Frame7 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit45 = New DevExpress.XtraEditors.TextEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextEdit46 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit47 = New DevExpress.XtraEditors.TextEdit()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextEdit48 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit49 = New DevExpress.XtraEditors.TextEdit()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextEdit51 = New DevExpress.XtraEditors.TextEdit()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextEdit52 = New DevExpress.XtraEditors.TextEdit()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit19 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit20 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextEdit43 = New DevExpress.XtraEditors.TextEdit()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LGroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LGroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.LComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel13 = New System.Windows.Forms.Label()
        Me.LGroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.LComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LGroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.LLabel30 = New System.Windows.Forms.Label()
        Me.LGroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LGroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LGroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel29 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel9 = New System.Windows.Forms.Label()
        Me.LTextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel14 = New System.Windows.Forms.Label()
        Me.LTextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel11 = New System.Windows.Forms.Label()
        Me.LLabel10 = New System.Windows.Forms.Label()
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
        Me.LTextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel38 = New System.Windows.Forms.Label()
        Me.LTextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel22 = New System.Windows.Forms.Label()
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
        Me.LLabel12 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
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
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit53 = New DevExpress.XtraEditors.TextEdit()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleJM1 = New SGJSnet.frmSuportPoleJM()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleDraw1 = New SGJSnet.frmSuportPoleDraw()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextEdit32 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit33 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit34 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit35 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit36 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit37 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit38 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit39 = New DevExpress.XtraEditors.TextEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextEdit31 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit16 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit17 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextEdit50 = New DevExpress.XtraEditors.TextEdit()
        Me.Picture1 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit4 = New DevExpress.XtraEditors.PictureEdit()
        Me.LPictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel45 = New System.Windows.Forms.Label()
        Me.TextEdit44 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit42 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.HeZhai_JSJ1 = New SGJSnet.HeZhai_JSJ()
        Me.Wind_JSJ1 = New SGJSnet.Wind_JSJ()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.BtnStructCoff = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.XtraTabPage9.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.GroupControl1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.LGroupControl1.SuspendLayout()
        Me.LGroupControl5.SuspendLayout()
        Me.LGroupControl8.SuspendLayout()
        Me.LGroupControl7.SuspendLayout()
        Me.LGroupControl4.SuspendLayout()
        Me.LGroupControl3.SuspendLayout()
        Me.LGroupControl6.SuspendLayout()
        Me.GroupControl4.SuspendLayout()
        Me.GroupControl6.SuspendLayout()
        Me.PopupContainerControl2.SuspendLayout()
        Me.PopupContainerControl1.SuspendLayout()
        Me.GroupControl3.SuspendLayout()
        Me.GroupControl2.SuspendLayout()
        Me.GroupControl9.SuspendLayout()
        Me.GroupControl8.SuspendLayout()
        Me.GroupControl7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        Me.XtraTabPage7.SuspendLayout()
        Me.XtraTabPage8.SuspendLayout()
        Me.LGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.TextEdit44)
        Me.GroupControl3.Controls.Add(Me.Label61)
        Me.GroupControl3.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl3.Controls.Add(Me.TextEdit41)
        Me.GroupControl3.Controls.Add(Me.Label52)
        Me.GroupControl3.Controls.Add(Me.HeZhai_JSJ1)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(320, 250)
        Me.GroupControl3.TabIndex = 28
        Me.GroupControl3.Text = "荷载参数"
        '
        'TextEdit44
        '
        Me.TextEdit44.EditValue = "1.0"
        Me.TextEdit44.EnterMoveNextControl = True
        Me.TextEdit44.Location = New System.Drawing.Point(206, 214)
        Me.TextEdit44.Name = "TextEdit44"
        Me.TextEdit44.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit44.Properties.Appearance.Options.UseFont = True
        Me.TextEdit44.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit44.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit44.Properties.Mask.EditMask = "f"
        Me.TextEdit44.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit44.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit44.Size = New System.Drawing.Size(86, 18)
        Me.TextEdit44.TabIndex = 106
        Me.TextEdit44.ToolTip = "承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(11, 220)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(125, 12)
        Me.Label61.TabIndex = 107
        Me.Label61.Text = "承载力设计值调整系数"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(291, 184)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(19, 23)
        Me.BtnStructCoff.TabIndex = 218
        Me.BtnStructCoff.Text = ".."
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(206, 187)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(86, 18)
        Me.TextEdit41.TabIndex = 104
        Me.TextEdit41.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(11, 193)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 12)
        Me.Label52.TabIndex = 105
        Me.Label52.Text = "结构重要性系数"
        '
        'HeZhai_JSJ1
        '
        Me.HeZhai_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HeZhai_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.HeZhai_JSJ1.Name = "HeZhai_JSJ1"
        Me.HeZhai_JSJ1.Size = New System.Drawing.Size(313, 168)
        Me.HeZhai_JSJ1.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 261)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(320, 170)
        Me.GroupControl2.TabIndex = 29
        Me.GroupControl2.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(302, 139)
        Me.Wind_JSJ1.TabIndex = 0
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.TextEdit42)
        Me.Frame7.Controls.Add(Me.Label53)
        Me.Frame7.Controls.Add(Me.TextEdit40)
        Me.Frame7.Controls.Add(Me.Label50)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit4)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit3)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit1)
        Me.Frame7.Controls.Add(Me.ComboBoxEdit2)
        Me.Frame7.Controls.Add(Me.TextEdit3)
        Me.Frame7.Controls.Add(Me.TextEdit2)
        Me.Frame7.Controls.Add(Me.TextEdit1)
        Me.Frame7.Controls.Add(Me.Label7)
        Me.Frame7.Controls.Add(Me.Label6)
        Me.Frame7.Controls.Add(Me.Label5)
        Me.Frame7.Controls.Add(Me.Label4)
        Me.Frame7.Controls.Add(Me.Label3)
        Me.Frame7.Controls.Add(Me.Label2)
        Me.Frame7.Controls.Add(Me.Label1)
        Me.Frame7.Location = New System.Drawing.Point(5, 335)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(321, 264)
        Me.Frame7.TabIndex = 1
        Me.Frame7.Text = "水平悬挑梁参数"
        '
        'TextEdit42
        '
        Me.TextEdit42.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit42.EnterMoveNextControl = True
        Me.TextEdit42.Location = New System.Drawing.Point(229, 155)
        Me.TextEdit42.Name = "TextEdit42"
        Me.TextEdit42.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit42.Properties.Appearance.Options.UseFont = True
        Me.TextEdit42.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit42.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit42.Properties.Mask.EditMask = "f"
        Me.TextEdit42.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit42.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit42.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit42.TabIndex = 14
        Me.TextEdit42.ToolTip = "锚固长度"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(10, 158)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 12)
        Me.Label53.TabIndex = 13
        Me.Label53.Text = "锚固长度L2(m)"
        '
        'TextEdit40
        '
        Me.TextEdit40.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit40.EnterMoveNextControl = True
        Me.TextEdit40.Location = New System.Drawing.Point(229, 203)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit40.Properties.Appearance.Options.UseFont = True
        Me.TextEdit40.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit40.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit40.Properties.Mask.EditMask = "f"
        Me.TextEdit40.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit40.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit40.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit40.TabIndex = 12
        Me.TextEdit40.ToolTip = "阳台作为锚固段长度"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(10, 206)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(131, 12)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "阳台作为锚固段长度(m)"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "0"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(190, 104)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit4.TabIndex = 5
        Me.ComboBoxEdit4.ToolTip = "次梁工字钢型号"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "工字钢"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(190, 77)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit3.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"工字钢", "槽钢-槽口水平[", "槽钢-槽口竖向U"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit3.TabIndex = 4
        Me.ComboBoxEdit3.ToolTip = "次梁截面特征"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "0"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(190, 50)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit1.TabIndex = 3
        Me.ComboBoxEdit1.ToolTip = "主梁工字钢型号"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "工字钢"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(190, 23)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"工字钢", "槽钢-槽口水平[", "槽钢-槽口竖向U"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(118, 18)
        Me.ComboBoxEdit2.TabIndex = 2
        Me.ComboBoxEdit2.ToolTip = "主梁截面特征"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(229, 227)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit3.Properties.Mask.EditMask = "f"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit3.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit3.TabIndex = 8
        Me.TextEdit3.ToolTip = "主梁间距几倍于立杆间距"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
