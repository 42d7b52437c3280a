Partial Class frmLunKouBeamGZ
    Inherits SGJSnet.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLunKouBeamGZ))
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox7 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox8 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox9 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox10 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.fPro = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.fProp = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PopupContainerControl9 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit17 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.PopupContainerControl1b = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSecondMatterSel1 = New SGJSnet.frmSecondMatterSel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmMuFangParam1 = New SGJSnet.frmMuFangParam()
        Me.PopupContainerControl1a = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmTopMatterSel1 = New SGJSnet.frmTopMatterSel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.BeamKua = New DevExpress.XtraEditors.TextEdit()
        Me.LBeamKua = New System.Windows.Forms.Label()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit5 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ButtonEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit()
        Me.ButtonEdit7 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit7 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.NKuaHX = New DevExpress.XtraEditors.TextEdit()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.NKuaZX = New DevExpress.XtraEditors.TextEdit()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.IfSheer = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Combo_Load = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TDeadLoad = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TLiveLoad = New DevExpress.XtraEditors.TextEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BtnStructCoff = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.Wind_JSJ2 = New SGJSnet.Wind_JSJ()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEdit6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.PopupContainerEdit8 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckFloor = New DevExpress.XtraEditors.CheckEdit()
        Me.FLLength = New DevExpress.XtraEditors.TextEdit()
        Me.FLThickness = New DevExpress.XtraEditors.TextEdit()
        Me.FLWidthRatio = New DevExpress.XtraEditors.TextEdit()
        Me.FLSteelRatio = New DevExpress.XtraEditors.TextEdit()
        Me.FLDays = New DevExpress.XtraEditors.TextEdit()
        Me.FLConLevel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.FLSteelLevel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.SlabE = New DevExpress.XtraEditors.TextEdit()
        Me.SlabM = New DevExpress.XtraEditors.TextEdit()
        Me.SlabStress = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SlabThickness = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.WoodStress = New DevExpress.XtraEditors.TextEdit()
        Me.WoodM = New DevExpress.XtraEditors.TextEdit()
        Me.WoodE = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fProp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl9.SuspendLayout()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1b, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1b.SuspendLayout()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerControl1a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1a.SuspendLayout()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.BeamKua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.NKuaHX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NKuaZX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IfSheer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.Combo_Load.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDeadLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLiveLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.ButtonEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.CheckFloor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLThickness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLWidthRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLSteelRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLConLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FLSteelLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.SlabE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlabM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlabStress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlabThickness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.WoodStress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WoodM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WoodE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        '
        'RepositoryItemComboBox7
        '
        Me.RepositoryItemComboBox7.Name = "RepositoryItemComboBox7"
        '
        'RepositoryItemComboBox8
        '
        Me.RepositoryItemComboBox8.Name = "RepositoryItemComboBox8"
        '
        'RepositoryItemComboBox9
        '
        Me.RepositoryItemComboBox9.Name = "RepositoryItemComboBox9"
        '
        'RepositoryItemComboBox10
        '
        Me.RepositoryItemComboBox10.Name = "RepositoryItemComboBox10"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'fPro
        '
        Me.fPro.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fPro.Name = "fPro"
        '
        'fProp
        '
        Me.fProp.Appearance.BackColor = System.Drawing.Color.Red
        Me.fProp.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fProp.Appearance.Options.UseBackColor = True
        Me.fProp.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fProp.AppearanceDropDown.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fProp.AppearanceDropDown.Options.UseBackColor = True
        Me.fProp.AppearanceDropDown.Options.UseBorderColor = True
        Me.fProp.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fProp.Name = "fProp"
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OkCancel_H1.Location = New System.Drawing.Point(494, 599)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(317, 42)
        Me.OkCancel_H1.TabIndex = 10
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PopupContainerControl9)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1b)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.TextEdit18)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1a)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit6)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1154, 733)
        Me.Panel1.TabIndex = 87
        '
        'PopupContainerControl9
        '
        Me.PopupContainerControl9.Controls.Add(Me.ComboBoxEdit11)
        Me.PopupContainerControl9.Controls.Add(Me.ComboBoxEdit17)
        Me.PopupContainerControl9.Location = New System.Drawing.Point(1004, 12)
        Me.PopupContainerControl9.Name = "PopupContainerControl9"
        Me.PopupContainerControl9.Size = New System.Drawing.Size(213, 61)
        Me.PopupContainerControl9.TabIndex = 152
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "支撑在原土上"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(5, 35)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"支撑在原土上", "支撑在回填土上"})
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit11.TabIndex = 86
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(5, 7)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(205, 18)
        Me.ComboBoxEdit17.TabIndex = 85
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(372, 34)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage5
        Me.XtraTabControl2.Size = New System.Drawing.Size(412, 559)
        Me.XtraTabControl2.TabIndex = 145
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.PictureEdit1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(407, 533)
        Me.XtraTabPage5.Text = "架体立面图"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 4)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit1.Size = New System.Drawing.Size(399, 526)
        Me.PictureEdit1.TabIndex = 127
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.PictureEdit2)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(407, 533)
        Me.XtraTabPage6.Text = "架体俯视图"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Location = New System.Drawing.Point(2, 4)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.InitialImageOptions.Image = CType(resources.GetObject("PictureEdit2.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.PictureEdit2.Size = New System.Drawing.Size(402, 526)
        Me.PictureEdit2.TabIndex = 109
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(794, 14)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(160, 35)
        Me.PopupContainerControl1.TabIndex = 144
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(150, 18)
        Me.ComboBoxEdit1.TabIndex = 85
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(389, 601)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(99, 26)
        Me.SimpleButton2.TabIndex = 143
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'PopupContainerControl1b
        '
        Me.PopupContainerControl1b.AutoSize = True
        Me.PopupContainerControl1b.Controls.Add(Me.FrmSecondMatterSel1)
        Me.PopupContainerControl1b.Location = New System.Drawing.Point(788, 534)
        Me.PopupContainerControl1b.Name = "PopupContainerControl1b"
        Me.PopupContainerControl1b.Size = New System.Drawing.Size(449, 385)
        Me.PopupContainerControl1b.TabIndex = 117
        '
        'FrmSecondMatterSel1
        '
        Me.FrmSecondMatterSel1.AutoSize = True
        Me.FrmSecondMatterSel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FrmSecondMatterSel1.Location = New System.Drawing.Point(6, 6)
        Me.FrmSecondMatterSel1.Name = "FrmSecondMatterSel1"
        Me.FrmSecondMatterSel1.Size = New System.Drawing.Size(440, 376)
        Me.FrmSecondMatterSel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(225, 657)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 12)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "梁侧的楼板计算长度(m)"
        Me.Label7.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(226, 680)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 12)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "梁侧的楼板情况"
        Me.Label25.Visible = False
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(467, 653)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.Mask.EditMask = "f"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit18.TabIndex = 109
        Me.TextEdit18.ToolTip = "梁侧楼板计算长度"
        Me.TextEdit18.Visible = False
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.FrmMuFangParam1)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(790, 70)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(208, 86)
        Me.PopupContainerControl2.TabIndex = 132
        '
        'FrmMuFangParam1
        '
        Me.FrmMuFangParam1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FrmMuFangParam1.Location = New System.Drawing.Point(1, 1)
        Me.FrmMuFangParam1.Name = "FrmMuFangParam1"
        Me.FrmMuFangParam1.Size = New System.Drawing.Size(202, 80)
        Me.FrmMuFangParam1.TabIndex = 0
        '
        'PopupContainerControl1a
        '
        Me.PopupContainerControl1a.AutoSize = True
        Me.PopupContainerControl1a.Controls.Add(Me.FrmTopMatterSel1)
        Me.PopupContainerControl1a.Location = New System.Drawing.Point(788, 183)
        Me.PopupContainerControl1a.Name = "PopupContainerControl1a"
        Me.PopupContainerControl1a.Size = New System.Drawing.Size(453, 392)
        Me.PopupContainerControl1a.TabIndex = 129
        '
        'FrmTopMatterSel1
        '
        Me.FrmTopMatterSel1.AutoSize = True
        Me.FrmTopMatterSel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FrmTopMatterSel1.Location = New System.Drawing.Point(3, 5)
        Me.FrmTopMatterSel1.Name = "FrmTopMatterSel1"
        Me.FrmTopMatterSel1.Size = New System.Drawing.Size(447, 384)
        Me.FrmTopMatterSel1.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(357, 14)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(403, 12)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "依据建筑施工承插型轮扣式模板支架安全技术规程T/CCIAT0003-2019"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "不考虑粱侧楼板荷载"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(400, 677)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"不考虑粱侧楼板荷载", "考虑粱单侧楼板荷载", "考虑粱两侧楼板荷载"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(146, 18)
        Me.ComboBoxEdit6.TabIndex = 108
        Me.ComboBoxEdit6.Visible = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(358, 622)
        Me.XtraTabControl1.TabIndex = 126
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(353, 596)
        Me.XtraTabPage1.Text = "架体参数"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.BeamKua)
        Me.GroupControl6.Controls.Add(Me.LBeamKua)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl6.Controls.Add(Me.TextEdit14)
        Me.GroupControl6.Controls.Add(Me.Label2)
        Me.GroupControl6.Controls.Add(Me.Label1)
        Me.GroupControl6.Controls.Add(Me.Label5)
        Me.GroupControl6.Controls.Add(Me.TextEdit15)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl6.Controls.Add(Me.Label63)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit5)
        Me.GroupControl6.Controls.Add(Me.TextEdit19)
        Me.GroupControl6.Controls.Add(Me.Label45)
        Me.GroupControl6.Controls.Add(Me.ButtonEdit4)
        Me.GroupControl6.Controls.Add(Me.SpinEdit3)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Controls.Add(Me.TextEdit23)
        Me.GroupControl6.Controls.Add(Me.SpinEdit4)
        Me.GroupControl6.Controls.Add(Me.ButtonEdit7)
        Me.GroupControl6.Controls.Add(Me.Label50)
        Me.GroupControl6.Controls.Add(Me.Label51)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit7)
        Me.GroupControl6.Controls.Add(Me.Label52)
        Me.GroupControl6.Controls.Add(Me.Label53)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(346, 253)
        Me.GroupControl6.TabIndex = 116
        Me.GroupControl6.Text = "梁底支撑参数"
        '
        'BeamKua
        '
        Me.BeamKua.EditValue = My.Resources.Resource1.pkpmcn
        Me.BeamKua.EnterMoveNextControl = True
        Me.BeamKua.Location = New System.Drawing.Point(116, 230)
        Me.BeamKua.Name = "BeamKua"
        Me.BeamKua.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BeamKua.Properties.Appearance.Options.UseFont = True
        Me.BeamKua.Properties.Mask.EditMask = "f"
        Me.BeamKua.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.BeamKua.Size = New System.Drawing.Size(58, 18)
        Me.BeamKua.TabIndex = 122
        Me.BeamKua.ToolTip = "梁跨度"
        '
        'LBeamKua
        '
        Me.LBeamKua.AutoSize = True
        Me.LBeamKua.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBeamKua.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LBeamKua.Location = New System.Drawing.Point(7, 233)
        Me.LBeamKua.Name = "LBeamKua"
        Me.LBeamKua.Size = New System.Drawing.Size(65, 12)
        Me.LBeamKua.TabIndex = 123
        Me.LBeamKua.Text = "梁跨度L(m)"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(241, 79)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(18, 18)
        Me.PopupContainerEdit2.TabIndex = 121
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(116, 206)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(59, 18)
        Me.TextEdit14.TabIndex = 117
        Me.TextEdit14.ToolTip = "梁截面宽度"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "梁截面宽度B(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(188, 212)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "梁截面高度D(m)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(188, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "楼板厚度(m)"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(280, 206)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit15.TabIndex = 118
        Me.TextEdit15.ToolTip = "梁截面高度"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(104, 26)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"顶托支撑-梁底次龙骨垂直梁跨度方向", "顶托支撑-梁底次龙骨平行梁跨度方向"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(234, 18)
        Me.ComboBoxEdit2.TabIndex = 116
        Me.ComboBoxEdit2.ToolTip = "承重架支设方式"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(188, 188)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(83, 12)
        Me.Label63.TabIndex = 69
        Me.Label63.Text = "次龙骨间距(m)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(7, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(125, 12)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = "梁底增加承重立杆根数"
        '
        'PopupContainerEdit5
        '
        Me.PopupContainerEdit5.Location = New System.Drawing.Point(136, 159)
        Me.PopupContainerEdit5.Name = "PopupContainerEdit5"
        Me.PopupContainerEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit5.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit5.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit5.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit5.Properties.PopupControl = Me.PopupContainerControl1b
        Me.PopupContainerEdit5.Size = New System.Drawing.Size(202, 18)
        Me.PopupContainerEdit5.TabIndex = 114
        Me.PopupContainerEdit5.ToolTip = "次龙骨材料选择"
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(280, 230)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.Mask.EditMask = "f"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit19.TabIndex = 110
        Me.TextEdit19.ToolTip = "梁两侧楼板厚度"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(6, 162)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(89, 12)
        Me.Label45.TabIndex = 115
        Me.Label45.Text = "次龙骨材料选择"
        '
        'ButtonEdit4
        '
        Me.ButtonEdit4.EditValue = "0.4"
        Me.ButtonEdit4.Location = New System.Drawing.Point(280, 182)
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.ButtonEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit4.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit4.Properties.Mask.EditMask = "f"
        Me.ButtonEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit4.Size = New System.Drawing.Size(58, 18)
        Me.ButtonEdit4.TabIndex = 91
        Me.ButtonEdit4.ToolTip = "梁底支撑小横杆间距"
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(259, 52)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        CType(Me.SpinEdit3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).Mask.EditMask = "d"
        CType(Me.SpinEdit3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit3.TabIndex = 1
        Me.SpinEdit3.ToolTip = "梁底增加承重立杆根数"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(7, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "承重架支设方式"
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = "0.8"
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(116, 182)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.Mask.EditMask = "f"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Size = New System.Drawing.Size(60, 18)
        Me.TextEdit23.TabIndex = 8
        Me.TextEdit23.ToolTip = "梁两侧立杆间距"
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(259, 79)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SpinEdit4.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        CType(Me.SpinEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).Mask.EditMask = "d"
        CType(Me.SpinEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        CType(Me.SpinEdit4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit).MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinEdit4.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit4.TabIndex = 3
        Me.SpinEdit4.ToolTip = "梁底木方根数"
        '
        'ButtonEdit7
        '
        Me.ButtonEdit7.EditValue = "软件自动调整"
        Me.ButtonEdit7.Location = New System.Drawing.Point(238, 106)
        Me.ButtonEdit7.Name = "ButtonEdit7"
        Me.ButtonEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit7.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit7.Size = New System.Drawing.Size(100, 18)
        Me.ButtonEdit7.TabIndex = 4
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(7, 188)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 12)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = "梁两侧立杆间距(m)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(6, 82)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(77, 12)
        Me.Label51.TabIndex = 62
        Me.Label51.Text = "梁底龙骨根数"
        '
        'PopupContainerEdit7
        '
        Me.PopupContainerEdit7.Location = New System.Drawing.Point(136, 133)
        Me.PopupContainerEdit7.Name = "PopupContainerEdit7"
        Me.PopupContainerEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit7.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit7.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit7.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit7.Properties.PopupControl = Me.PopupContainerControl1a
        Me.PopupContainerEdit7.Size = New System.Drawing.Size(202, 18)
        Me.PopupContainerEdit7.TabIndex = 5
        Me.PopupContainerEdit7.ToolTip = "顶托内托梁材料选择"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(6, 136)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(113, 12)
        Me.Label52.TabIndex = 64
        Me.Label52.Text = "顶托内托梁材料选择"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(6, 108)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(155, 12)
        Me.Label53.TabIndex = 63
        Me.Label53.Text = "梁底增加承重杆间距调整(m)"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.NKuaHX)
        Me.GroupControl3.Controls.Add(Me.Label58)
        Me.GroupControl3.Controls.Add(Me.NKuaZX)
        Me.GroupControl3.Controls.Add(Me.Label59)
        Me.GroupControl3.Controls.Add(Me.Label57)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.TextEdit3)
        Me.GroupControl3.Controls.Add(Me.Label8)
        Me.GroupControl3.Controls.Add(Me.IfSheer)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl3.Controls.Add(Me.Label56)
        Me.GroupControl3.Controls.Add(Me.Label34)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl3.Controls.Add(Me.Label35)
        Me.GroupControl3.Controls.Add(Me.Label31)
        Me.GroupControl3.Controls.Add(Me.Label30)
        Me.GroupControl3.Controls.Add(Me.TextEdit28)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl3.Controls.Add(Me.TextEdit21)
        Me.GroupControl3.Controls.Add(Me.TextEdit29)
        Me.GroupControl3.Controls.Add(Me.Label38)
        Me.GroupControl3.Controls.Add(Me.Label40)
        Me.GroupControl3.Controls.Add(Me.TextEdit10)
        Me.GroupControl3.Controls.Add(Me.Label41)
        Me.GroupControl3.Controls.Add(Me.Label42)
        Me.GroupControl3.Controls.Add(Me.TextEdit27)
        Me.GroupControl3.Controls.Add(Me.TextEdit16)
        Me.GroupControl3.Controls.Add(Me.TextEdit20)
        Me.GroupControl3.Controls.Add(Me.Label43)
        Me.GroupControl3.Controls.Add(Me.Label49)
        Me.GroupControl3.Controls.Add(Me.Label55)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit9)
        Me.GroupControl3.Controls.Add(Me.TextEdit30)
        Me.GroupControl3.Controls.Add(Me.Label27)
        Me.GroupControl3.Controls.Add(Me.Label28)
        Me.GroupControl3.Controls.Add(Me.TextEdit11)
        Me.GroupControl3.Controls.Add(Me.Label39)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl3.Controls.Add(Me.Label61)
        Me.GroupControl3.Controls.Add(Me.TextEdit9)
        Me.GroupControl3.Controls.Add(Me.Label62)
        Me.GroupControl3.Controls.Add(Me.Label64)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 257)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(346, 335)
        Me.GroupControl3.TabIndex = 115
        Me.GroupControl3.Text = "脚手架参数"
        '
        'NKuaHX
        '
        Me.NKuaHX.EditValue = "4"
        Me.NKuaHX.Enabled = False
        Me.NKuaHX.EnterMoveNextControl = True
        Me.NKuaHX.Location = New System.Drawing.Point(296, 314)
        Me.NKuaHX.Name = "NKuaHX"
        Me.NKuaHX.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NKuaHX.Properties.Appearance.Options.UseFont = True
        Me.NKuaHX.Properties.Mask.EditMask = "f"
        Me.NKuaHX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NKuaHX.Size = New System.Drawing.Size(42, 18)
        Me.NKuaHX.TabIndex = 204
        Me.NKuaHX.ToolTip = "跨数"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(260, 318)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 12)
        Me.Label58.TabIndex = 203
        Me.Label58.Text = "-横向"
        '
        'NKuaZX
        '
        Me.NKuaZX.EditValue = "3"
        Me.NKuaZX.Enabled = False
        Me.NKuaZX.EnterMoveNextControl = True
        Me.NKuaZX.Location = New System.Drawing.Point(215, 314)
        Me.NKuaZX.Name = "NKuaZX"
        Me.NKuaZX.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NKuaZX.Properties.Appearance.Options.UseFont = True
        Me.NKuaZX.Properties.Mask.EditMask = "f"
        Me.NKuaZX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NKuaZX.Size = New System.Drawing.Size(42, 18)
        Me.NKuaZX.TabIndex = 202
        Me.NKuaZX.ToolTip = "跨数"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(100, 318)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(113, 12)
        Me.Label59.TabIndex = 201
        Me.Label59.Text = "单元框架跨数: 纵向"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(227, 75)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(47, 12)
        Me.Label57.TabIndex = 200
        Me.Label57.Text = "纵距(m)"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "1.5"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(149, 74)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.DropDownRows = 8
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"0.3", "0.5", "0.6", "0.9", "1.2", "1.5", "1.8", "2.4"})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit4.TabIndex = 199
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "1.5"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(281, 72)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.DropDownRows = 8
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"0.3", "0.5", "0.6", "0.9", "1.2", "1.5", "1.8", "2.4"})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit3.TabIndex = 198
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(12, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(137, 12)
        Me.Label20.TabIndex = 197
        Me.Label20.Text = "梁板共用立杆： 横距(m)"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = "15.0"
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(259, 290)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Mask.EditMask = "f"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit3.TabIndex = 196
        Me.TextEdit3.ToolTip = "节点转动刚度"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(11, 296)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 12)
        Me.Label8.TabIndex = 195
        Me.Label8.Text = "节点转动刚度(kN.m/rad)"
        '
        'IfSheer
        '
        Me.IfSheer.EditValue = "无剪刀撑"
        Me.IfSheer.Location = New System.Drawing.Point(13, 315)
        Me.IfSheer.Name = "IfSheer"
        Me.IfSheer.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.IfSheer.Properties.Appearance.Options.UseFont = True
        Me.IfSheer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IfSheer.Properties.Items.AddRange(New Object() {"无剪刀撑", "有剪刀撑"})
        Me.IfSheer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.IfSheer.Size = New System.Drawing.Size(73, 18)
        Me.IfSheer.TabIndex = 194
        Me.IfSheer.ToolTip = "剪刀撑"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "8.0"
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(297, 170)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Mask.EditMask = "d"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(41, 18)
        Me.TextEdit1.TabIndex = 191
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(215, 173)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(77, 12)
        Me.Label56.TabIndex = 192
        Me.Label56.Text = "横向立杆跨数"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(278, 245)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        Me.Label34.TabIndex = 190
        Me.Label34.Text = "×"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "Q235"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(90, 269)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit10.TabIndex = 180
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(215, 245)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 189
        Me.Label35.Text = "Φ"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 199)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(167, 12)
        Me.Label31.TabIndex = 119
        Me.Label31.Text = "架体顶部竖向栏杆围挡高度(m)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(12, 271)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 12)
        Me.Label30.TabIndex = 179
        Me.Label30.Text = "立杆钢管材质"
        '
        'TextEdit28
        '
        Me.TextEdit28.EditValue = "3.0"
        Me.TextEdit28.EnterMoveNextControl = True
        Me.TextEdit28.Location = New System.Drawing.Point(296, 242)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit28.Properties.Appearance.Options.UseFont = True
        Me.TextEdit28.Properties.Mask.EditMask = "f"
        Me.TextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit28.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit28.TabIndex = 188
        Me.TextEdit28.ToolTip = "钢管壁厚"
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.EditValue = "Q235"
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(281, 266)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.ComboBoxEdit18.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit18.TabIndex = 176
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = "0.8"
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(259, 194)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit21.Properties.Mask.EditMask = "f"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit21.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit21.TabIndex = 118
        '
        'TextEdit29
        '
        Me.TextEdit29.EditValue = "48.3"
        Me.TextEdit29.EnterMoveNextControl = True
        Me.TextEdit29.Location = New System.Drawing.Point(233, 242)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit29.Properties.Appearance.Options.UseFont = True
        Me.TextEdit29.Properties.Mask.EditMask = "f"
        Me.TextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit29.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit29.TabIndex = 187
        Me.TextEdit29.ToolTip = "钢管直径"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(161, 271)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 12)
        Me.Label38.TabIndex = 175
        Me.Label38.Text = "水平杆钢管材质"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(278, 221)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 12)
        Me.Label40.TabIndex = 186
        Me.Label40.Text = "×"
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = "8.0"
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(127, 172)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Size = New System.Drawing.Size(41, 18)
        Me.TextEdit10.TabIndex = 177
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(215, 221)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 12)
        Me.Label41.TabIndex = 185
        Me.Label41.Text = "Φ"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(12, 175)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(107, 12)
        Me.Label42.TabIndex = 178
        Me.Label42.Text = "架体横向宽度B2(m)"
        '
        'TextEdit27
        '
        Me.TextEdit27.EditValue = "3.6"
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(296, 218)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.Mask.EditMask = "f"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit27.TabIndex = 184
        Me.TextEdit27.ToolTip = "钢管壁厚"
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = "8.0"
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(259, 146)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit16.Properties.Appearance.Options.UseFont = True
        Me.TextEdit16.Properties.Mask.EditMask = "f"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit16.TabIndex = 173
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = "48.3"
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(233, 218)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(42, 18)
        Me.TextEdit20.TabIndex = 183
        Me.TextEdit20.ToolTip = "钢管直径"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(12, 150)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(167, 12)
        Me.Label43.TabIndex = 174
        Me.Label43.Text = "架体纵向宽度(梁跨方向)B1(m)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(12, 221)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(77, 12)
        Me.Label49.TabIndex = 182
        Me.Label49.Text = "立杆钢管类型"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(11, 247)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 12)
        Me.Label55.TabIndex = 181
        Me.Label55.Text = "水平杆钢管类型"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "0.6"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(281, 48)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.DropDownRows = 5
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"0.6", "1.2", "1.8", "2.4", "3.0"})
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit9.TabIndex = 172
        '
        'TextEdit30
        '
        Me.TextEdit30.EditValue = "0.30"
        Me.TextEdit30.EnterMoveNextControl = True
        Me.TextEdit30.Location = New System.Drawing.Point(124, 98)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit30.Properties.Appearance.Options.UseFont = True
        Me.TextEdit30.Properties.Mask.EditMask = "f"
        Me.TextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit30.Size = New System.Drawing.Size(44, 18)
        Me.TextEdit30.TabIndex = 170
        Me.TextEdit30.ToolTip = "立杆伸出至模板支撑点长度"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(12, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 12)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "扫地杆高度h1(m)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(192, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 12)
        Me.Label28.TabIndex = 169
        Me.Label28.Text = "顶层步距h'(m)"
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = "0.30"
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(280, 98)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(58, 18)
        Me.TextEdit11.TabIndex = 167
        Me.TextEdit11.ToolTip = "立杆伸出至模板支撑点长度"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(193, 101)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 12)
        Me.Label39.TabIndex = 168
        Me.Label39.Text = "悬臂长度h2(m)"
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "1.8"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(111, 48)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.DropDownRows = 5
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"0.6", "1.2", "1.8", "2.4", "3.0"})
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(57, 18)
        Me.ComboBoxEdit8.TabIndex = 96
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = "1.5"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(259, 24)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.DropDownRows = 8
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"0.3", "0.5", "0.6", "0.9", "1.2", "1.5", "1.8", "2.4"})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit7.TabIndex = 95
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(12, 126)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(113, 12)
        Me.Label61.TabIndex = 71
        Me.Label61.Text = "脚手架搭设高度H(m)"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = "20"
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(259, 122)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 93
        Me.TextEdit9.ToolTip = "脚手架搭设高度"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(12, 52)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(89, 12)
        Me.Label62.TabIndex = 70
        Me.Label62.Text = "脚手架步距h(m)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(12, 27)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(149, 12)
        Me.Label64.TabIndex = 68
        Me.Label64.Text = "梁底立杆跨度方向间距l(m)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(353, 596)
        Me.XtraTabPage2.Text = "荷载参数"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.Label4)
        Me.GroupControl9.Controls.Add(Me.Combo_Load)
        Me.GroupControl9.Controls.Add(Me.TDeadLoad)
        Me.GroupControl9.Controls.Add(Me.Label12)
        Me.GroupControl9.Controls.Add(Me.TLiveLoad)
        Me.GroupControl9.Controls.Add(Me.Label33)
        Me.GroupControl9.Location = New System.Drawing.Point(3, 240)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(344, 143)
        Me.GroupControl9.TabIndex = 141
        Me.GroupControl9.Text = "荷载分项系数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(10, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "分项系数选择"
        '
        'Combo_Load
        '
        Me.Combo_Load.EditValue = "建筑结构可靠性设计统一标准GB50068"
        Me.Combo_Load.Location = New System.Drawing.Point(105, 37)
        Me.Combo_Load.Name = "Combo_Load"
        Me.Combo_Load.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Combo_Load.Properties.Appearance.Options.UseFont = True
        Me.Combo_Load.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_Load.Properties.Items.AddRange(New Object() {"建筑结构可靠性设计统一标准GB50068", "轮扣式模架安全技术规程T/CCIAT003", "自定义荷载分项系数"})
        Me.Combo_Load.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_Load.Size = New System.Drawing.Size(225, 18)
        Me.Combo_Load.TabIndex = 239
        Me.Combo_Load.ToolTip = "荷载分项系数选择"
        '
        'TDeadLoad
        '
        Me.TDeadLoad.EditValue = "1.30"
        Me.TDeadLoad.Enabled = False
        Me.TDeadLoad.EnterMoveNextControl = True
        Me.TDeadLoad.Location = New System.Drawing.Point(251, 61)
        Me.TDeadLoad.Name = "TDeadLoad"
        Me.TDeadLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TDeadLoad.Properties.Appearance.Options.UseFont = True
        Me.TDeadLoad.Properties.Mask.EditMask = "f"
        Me.TDeadLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TDeadLoad.Size = New System.Drawing.Size(79, 18)
        Me.TDeadLoad.TabIndex = 235
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "永久荷载分项系数"
        '
        'TLiveLoad
        '
        Me.TLiveLoad.EditValue = "1.50"
        Me.TLiveLoad.Enabled = False
        Me.TLiveLoad.EnterMoveNextControl = True
        Me.TLiveLoad.Location = New System.Drawing.Point(251, 85)
        Me.TLiveLoad.Name = "TLiveLoad"
        Me.TLiveLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TLiveLoad.Properties.Appearance.Options.UseFont = True
        Me.TLiveLoad.Properties.Mask.EditMask = "f"
        Me.TLiveLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TLiveLoad.Size = New System.Drawing.Size(79, 18)
        Me.TLiveLoad.TabIndex = 237
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(10, 89)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 12)
        Me.Label33.TabIndex = 238
        Me.Label33.Text = "可变荷载分项系数"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl2.Controls.Add(Me.Label54)
        Me.GroupControl2.Controls.Add(Me.Label32)
        Me.GroupControl2.Controls.Add(Me.TextEdit24)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.TextEdit17)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.TextEdit12)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(344, 231)
        Me.GroupControl2.TabIndex = 103
        Me.GroupControl2.Text = "荷载参数"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(143, 108)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(19, 23)
        Me.BtnStructCoff.TabIndex = 230
        Me.BtnStructCoff.Text = ".."
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(187, 113)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(101, 12)
        Me.Label54.TabIndex = 227
        Me.Label54.Text = "钢管强度折减系数"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(10, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 12)
        Me.Label32.TabIndex = 229
        Me.Label32.Text = "结构重要性系数"
        '
        'TextEdit24
        '
        Me.TextEdit24.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(105, 110)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit24.Properties.Mask.EditMask = "f"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit24.Size = New System.Drawing.Size(39, 18)
        Me.TextEdit24.TabIndex = 228
        Me.TextEdit24.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = "1.0"
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(291, 110)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(39, 18)
        Me.TextEdit6.TabIndex = 79
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(251, 86)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit17.TabIndex = 5
        Me.TextEdit17.ToolTip = "施工均布荷载标准值"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(251, 62)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 1
        Me.TextEdit2.ToolTip = "混凝土和钢筋自重"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(251, 35)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit12.TabIndex = 0
        Me.TextEdit12.ToolTip = "模板自重"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 90)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(155, 12)
        Me.Label21.TabIndex = 74
        Me.Label21.Text = "施工均布荷载标准值(kN/m2)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "混凝土和钢筋自重(kN/m3)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 12)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "模板自重(kN/m2)"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.Wind_JSJ2)
        Me.GroupControl8.Location = New System.Drawing.Point(3, 389)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(344, 204)
        Me.GroupControl8.TabIndex = 102
        Me.GroupControl8.Text = "风荷载参数"
        '
        'Wind_JSJ2
        '
        Me.Wind_JSJ2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Wind_JSJ2.Location = New System.Drawing.Point(8, 24)
        Me.Wind_JSJ2.Name = "Wind_JSJ2"
        Me.Wind_JSJ2.Size = New System.Drawing.Size(315, 175)
        Me.Wind_JSJ2.TabIndex = 0
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(353, 596)
        Me.XtraTabPage3.Text = "地基和楼板参数"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.ButtonEdit6)
        Me.GroupControl7.Controls.Add(Me.PopupContainerEdit8)
        Me.GroupControl7.Controls.Add(Me.TextEdit13)
        Me.GroupControl7.Controls.Add(Me.CheckEdit1)
        Me.GroupControl7.Controls.Add(Me.Label46)
        Me.GroupControl7.Controls.Add(Me.Label47)
        Me.GroupControl7.Controls.Add(Me.Label48)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 5)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(349, 163)
        Me.GroupControl7.TabIndex = 107
        Me.GroupControl7.Text = "地基参数"
        '
        'ButtonEdit6
        '
        Me.ButtonEdit6.Location = New System.Drawing.Point(251, 53)
        Me.ButtonEdit6.Name = "ButtonEdit6"
        Me.ButtonEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit6.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        CType(Me.ButtonEdit6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.ButtonEdit6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit6.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit6.TabIndex = 65
        '
        'PopupContainerEdit8
        '
        Me.PopupContainerEdit8.Location = New System.Drawing.Point(251, 107)
        Me.PopupContainerEdit8.Name = "PopupContainerEdit8"
        Me.PopupContainerEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit8.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit8.Properties.CloseOnOuterMouseClick = False
        CType(Me.PopupContainerEdit8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "f"
        CType(Me.PopupContainerEdit8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit8.Properties.PopupControl = Me.PopupContainerControl9
        Me.PopupContainerEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit8.Size = New System.Drawing.Size(79, 18)
        Me.PopupContainerEdit8.TabIndex = 67
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(251, 80)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit13.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit13.TabIndex = 66
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 24)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "是否验算地基承载力"
        Me.CheckEdit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckEdit1.Size = New System.Drawing.Size(134, 19)
        Me.CheckEdit1.TabIndex = 64
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(10, 113)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 12)
        Me.Label46.TabIndex = 61
        Me.Label46.Text = "地基承载力降低系数"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(10, 86)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(125, 12)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "基础底面扩展面积(m2)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(10, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(143, 12)
        Me.Label48.TabIndex = 57
        Me.Label48.Text = "地基承载力特征值(kN/m2)"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.CheckFloor)
        Me.GroupControl5.Controls.Add(Me.FLLength)
        Me.GroupControl5.Controls.Add(Me.FLThickness)
        Me.GroupControl5.Controls.Add(Me.FLWidthRatio)
        Me.GroupControl5.Controls.Add(Me.FLSteelRatio)
        Me.GroupControl5.Controls.Add(Me.FLDays)
        Me.GroupControl5.Controls.Add(Me.FLConLevel)
        Me.GroupControl5.Controls.Add(Me.FLSteelLevel)
        Me.GroupControl5.Controls.Add(Me.Label15)
        Me.GroupControl5.Controls.Add(Me.Label16)
        Me.GroupControl5.Controls.Add(Me.Label17)
        Me.GroupControl5.Controls.Add(Me.Label19)
        Me.GroupControl5.Controls.Add(Me.Label18)
        Me.GroupControl5.Controls.Add(Me.Label36)
        Me.GroupControl5.Controls.Add(Me.Label37)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 174)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(349, 419)
        Me.GroupControl5.TabIndex = 106
        Me.GroupControl5.Text = "架体底部楼板强度计算参数"
        '
        'CheckFloor
        '
        Me.CheckFloor.Location = New System.Drawing.Point(10, 29)
        Me.CheckFloor.Name = "CheckFloor"
        Me.CheckFloor.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckFloor.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckFloor.Properties.Appearance.Options.UseFont = True
        Me.CheckFloor.Properties.Appearance.Options.UseForeColor = True
        Me.CheckFloor.Properties.Caption = "是否验算楼板强度"
        Me.CheckFloor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckFloor.Size = New System.Drawing.Size(134, 19)
        Me.CheckFloor.TabIndex = 109
        '
        'FLLength
        '
        Me.FLLength.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLLength.EnterMoveNextControl = True
        Me.FLLength.Location = New System.Drawing.Point(251, 197)
        Me.FLLength.Name = "FLLength"
        Me.FLLength.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLLength.Properties.Appearance.Options.UseFont = True
        Me.FLLength.Properties.Mask.EditMask = "f"
        Me.FLLength.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLLength.Size = New System.Drawing.Size(79, 18)
        Me.FLLength.TabIndex = 107
        '
        'FLThickness
        '
        Me.FLThickness.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLThickness.EnterMoveNextControl = True
        Me.FLThickness.Location = New System.Drawing.Point(251, 170)
        Me.FLThickness.Name = "FLThickness"
        Me.FLThickness.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLThickness.Properties.Appearance.Options.UseFont = True
        Me.FLThickness.Properties.Mask.EditMask = "f"
        Me.FLThickness.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLThickness.Size = New System.Drawing.Size(79, 18)
        Me.FLThickness.TabIndex = 106
        Me.FLThickness.ToolTip = "计算楼板的厚度"
        '
        'FLWidthRatio
        '
        Me.FLWidthRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLWidthRatio.EnterMoveNextControl = True
        Me.FLWidthRatio.Location = New System.Drawing.Point(251, 221)
        Me.FLWidthRatio.Name = "FLWidthRatio"
        Me.FLWidthRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLWidthRatio.Properties.Appearance.Options.UseFont = True
        Me.FLWidthRatio.Properties.Mask.EditMask = "f"
        Me.FLWidthRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLWidthRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLWidthRatio.TabIndex = 105
        '
        'FLSteelRatio
        '
        Me.FLSteelRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLSteelRatio.EnterMoveNextControl = True
        Me.FLSteelRatio.Location = New System.Drawing.Point(251, 146)
        Me.FLSteelRatio.Name = "FLSteelRatio"
        Me.FLSteelRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelRatio.Properties.Appearance.Options.UseFont = True
        Me.FLSteelRatio.Properties.Mask.EditMask = "f"
        Me.FLSteelRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLSteelRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelRatio.TabIndex = 104
        '
        'FLDays
        '
        Me.FLDays.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLDays.EnterMoveNextControl = True
        Me.FLDays.Location = New System.Drawing.Point(251, 119)
        Me.FLDays.Name = "FLDays"
        Me.FLDays.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLDays.Properties.Appearance.Options.UseFont = True
        Me.FLDays.Properties.Mask.EditMask = "f"
        Me.FLDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLDays.Size = New System.Drawing.Size(79, 18)
        Me.FLDays.TabIndex = 103
        Me.FLDays.ToolTip = "每标准层施工天数"
        '
        'FLConLevel
        '
        Me.FLConLevel.Location = New System.Drawing.Point(251, 92)
        Me.FLConLevel.Name = "FLConLevel"
        Me.FLConLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLConLevel.Properties.Appearance.Options.UseFont = True
        Me.FLConLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLConLevel.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60"})
        Me.FLConLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLConLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLConLevel.TabIndex = 78
        Me.FLConLevel.ToolTip = "楼板的混凝土强度等级"
        '
        'FLSteelLevel
        '
        Me.FLSteelLevel.Location = New System.Drawing.Point(251, 65)
        Me.FLSteelLevel.Name = "FLSteelLevel"
        Me.FLSteelLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelLevel.Properties.Appearance.Options.UseFont = True
        Me.FLSteelLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLSteelLevel.Properties.Items.AddRange(New Object() {"Ⅰ级钢筋", "Ⅱ级钢筋", "Ⅲ级钢筋"})
        Me.FLSteelLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLSteelLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelLevel.TabIndex = 77
        Me.FLSteelLevel.ToolTip = "钢筋级别"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(10, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 12)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "计算楼板的长边长度(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 12)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "计算楼板的厚度(m)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(10, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 12)
        Me.Label17.TabIndex = 74
        Me.Label17.Text = "计算楼板的短边长度(m)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(10, 149)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 12)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "楼板截面配筋率(%)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(10, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "每标准层施工天数"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(10, 95)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(125, 12)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "楼板的混凝土强度等级"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 68)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "钢筋级别"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(353, 596)
        Me.XtraTabPage4.Text = "面板和木方参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.SlabE)
        Me.GroupControl4.Controls.Add(Me.SlabM)
        Me.GroupControl4.Controls.Add(Me.SlabStress)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label22)
        Me.GroupControl4.Controls.Add(Me.Label23)
        Me.GroupControl4.Controls.Add(Me.Label24)
        Me.GroupControl4.Controls.Add(Me.SlabThickness)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(347, 144)
        Me.GroupControl4.TabIndex = 111
        Me.GroupControl4.Text = "面板"
        '
        'SlabE
        '
        Me.SlabE.EditValue = My.Resources.Resource1.pkpmcn
        Me.SlabE.EnterMoveNextControl = True
        Me.SlabE.Location = New System.Drawing.Point(254, 111)
        Me.SlabE.Name = "SlabE"
        Me.SlabE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SlabE.Properties.Appearance.Options.UseFont = True
        Me.SlabE.Properties.Mask.EditMask = "f"
        Me.SlabE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SlabE.Size = New System.Drawing.Size(79, 18)
        Me.SlabE.TabIndex = 3
        '
        'SlabM
        '
        Me.SlabM.EditValue = My.Resources.Resource1.pkpmcn
        Me.SlabM.EnterMoveNextControl = True
        Me.SlabM.Location = New System.Drawing.Point(254, 84)
        Me.SlabM.Name = "SlabM"
        Me.SlabM.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SlabM.Properties.Appearance.Options.UseFont = True
        Me.SlabM.Properties.Mask.EditMask = "f"
        Me.SlabM.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SlabM.Size = New System.Drawing.Size(79, 18)
        Me.SlabM.TabIndex = 2
        '
        'SlabStress
        '
        Me.SlabStress.EditValue = My.Resources.Resource1.pkpmcn
        Me.SlabStress.EnterMoveNextControl = True
        Me.SlabStress.Location = New System.Drawing.Point(254, 57)
        Me.SlabStress.Name = "SlabStress"
        Me.SlabStress.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SlabStress.Properties.Appearance.Options.UseFont = True
        Me.SlabStress.Properties.Mask.EditMask = "f"
        Me.SlabStress.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SlabStress.Size = New System.Drawing.Size(79, 18)
        Me.SlabStress.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 12)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "面板的弹性模量(N/mm2)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(10, 87)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(155, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "面板抗弯强度设计值(N/mm2)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(10, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(155, 12)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "面板剪切强度设计值(N/mm2)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(10, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 12)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = "面板的厚度(mm)"
        '
        'SlabThickness
        '
        Me.SlabThickness.EditValue = My.Resources.Resource1.pkpmcn
        Me.SlabThickness.EnterMoveNextControl = True
        Me.SlabThickness.Location = New System.Drawing.Point(254, 30)
        Me.SlabThickness.Name = "SlabThickness"
        Me.SlabThickness.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SlabThickness.Properties.Appearance.Options.UseFont = True
        Me.SlabThickness.Properties.Mask.EditMask = "f"
        Me.SlabThickness.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SlabThickness.Size = New System.Drawing.Size(79, 18)
        Me.SlabThickness.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.WoodStress)
        Me.GroupControl1.Controls.Add(Me.WoodM)
        Me.GroupControl1.Controls.Add(Me.WoodE)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 153)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(347, 440)
        Me.GroupControl1.TabIndex = 112
        Me.GroupControl1.Text = "木方"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Location = New System.Drawing.Point(0, 124)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(347, 31)
        Me.SimpleButton3.TabIndex = 109
        Me.SimpleButton3.Text = "面板木方参数参考表"
        '
        'WoodStress
        '
        Me.WoodStress.EditValue = My.Resources.Resource1.pkpmcn
        Me.WoodStress.EnterMoveNextControl = True
        Me.WoodStress.Location = New System.Drawing.Point(254, 30)
        Me.WoodStress.Name = "WoodStress"
        Me.WoodStress.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.WoodStress.Properties.Appearance.Options.UseFont = True
        Me.WoodStress.Properties.Mask.EditMask = "f"
        Me.WoodStress.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.WoodStress.Size = New System.Drawing.Size(79, 18)
        Me.WoodStress.TabIndex = 0
        '
        'WoodM
        '
        Me.WoodM.EditValue = My.Resources.Resource1.pkpmcn
        Me.WoodM.EnterMoveNextControl = True
        Me.WoodM.Location = New System.Drawing.Point(254, 57)
        Me.WoodM.Name = "WoodM"
        Me.WoodM.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.WoodM.Properties.Appearance.Options.UseFont = True
        Me.WoodM.Properties.Mask.EditMask = "f"
        Me.WoodM.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.WoodM.Size = New System.Drawing.Size(79, 18)
        Me.WoodM.TabIndex = 1
        '
        'WoodE
        '
        Me.WoodE.EditValue = My.Resources.Resource1.pkpmcn
        Me.WoodE.EnterMoveNextControl = True
        Me.WoodE.Location = New System.Drawing.Point(254, 84)
        Me.WoodE.Name = "WoodE"
        Me.WoodE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.WoodE.Properties.Appearance.Options.UseFont = True
        Me.WoodE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.WoodE.Size = New System.Drawing.Size(79, 18)
        Me.WoodE.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "木方的弹性模量(N/mm2)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(10, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(155, 12)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "木方抗弯强度设计值(N/mm2)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(10, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 12)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "木方抗剪强度设计值(N/mm2)"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(150, 20)
        Me.ComboBoxEdit5.TabIndex = 85
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmLunKouBeamGZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1154, 733)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmLunKouBeamGZ"
        Me.Text = "轮扣式梁模板支架计算(梁板立杆共用)"
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl9.ResumeLayout(False)
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1b.ResumeLayout(False)
        Me.PopupContainerControl1b.PerformLayout()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        CType(Me.PopupContainerControl1a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1a.ResumeLayout(False)
        Me.PopupContainerControl1a.PerformLayout()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.BeamKua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.NKuaHX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NKuaZX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IfSheer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.Combo_Load.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDeadLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLiveLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.ButtonEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.CheckFloor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLWidthRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLSteelRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLConLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLSteelLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.SlabE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlabM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlabStress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlabThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.WoodStress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WoodM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WoodE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
