Partial Class frmKouJianJSJ
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKouJianJSJ))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label_Coff = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_WallDist = New System.Windows.Forms.Label()
        Me.Txt_Coff = New DevExpress.XtraEditors.TextEdit()
        Me.Label_Num = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txt_WallDist = New DevExpress.XtraEditors.TextEdit()
        Me.Label_La = New System.Windows.Forms.Label()
        Me.Label_h = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label_High = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label_SetType = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_TubeType = New System.Windows.Forms.Label()
        Me.Spin_Num = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_SetType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Combo_JSJ = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Txt_La = New DevExpress.XtraEditors.TextEdit()
        Me.Combo_TubeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_Lb = New System.Windows.Forms.Label()
        Me.Txt_High = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_h = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_Lb = New DevExpress.XtraEditors.TextEdit()
        Me.Label_JSJ = New System.Windows.Forms.Label()
        Me.Label_WithWallType = New System.Windows.Forms.Label()
        Me.Combo_WithWall = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_WithWallType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_WithWall = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Wind_JSJ1 = New SGJSnet.Wind_JSJ()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.g_dynamicCoeff = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicCoeff = New System.Windows.Forms.Label()
        Me.g_dynamicLoad = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicLoad = New System.Windows.Forms.Label()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl4 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit4 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.BtnStructCoff = New System.Windows.Forms.Button()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl5 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.Num_JSJ1 = New SGJSnet.Num_JSJ()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.LPictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.LGroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel13 = New System.Windows.Forms.Label()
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
        Me.LComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LGroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.LTextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel38 = New System.Windows.Forms.Label()
        Me.LTextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel22 = New System.Windows.Forms.Label()
        Me.LLabel30 = New System.Windows.Forms.Label()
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
        Me.LGroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LLabel12 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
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
        Me.LTextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel29 = New System.Windows.Forms.Label()
        Me.LComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel9 = New System.Windows.Forms.Label()
        Me.LTextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel14 = New System.Windows.Forms.Label()
        Me.LTextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.LTextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.LLabel11 = New System.Windows.Forms.Label()
        Me.LLabel10 = New System.Windows.Forms.Label()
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
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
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
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Txt_Coff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_WallDist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Num.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_SetType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_JSJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_La.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_TubeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_High.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_h.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Lb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWallType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.g_dynamicCoeff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g_dynamicLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl4.SuspendLayout()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl3.SuspendLayout()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl5.SuspendLayout()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupBox1.SuspendLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.LGroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl1.SuspendLayout()
        CType(Me.LComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl8.SuspendLayout()
        CType(Me.LTextEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl7.SuspendLayout()
        CType(Me.LTextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl4.SuspendLayout()
        CType(Me.LComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl3.SuspendLayout()
        CType(Me.LComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LGroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LGroupControl6.SuspendLayout()
        CType(Me.LTextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XtraTabPage2.SuspendLayout()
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
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label_Coff)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label_WallDist)
        Me.GroupControl1.Controls.Add(Me.Txt_Coff)
        Me.GroupControl1.Controls.Add(Me.Label_Num)
        Me.GroupControl1.Controls.Add(Me.Button1)
        Me.GroupControl1.Controls.Add(Me.Txt_WallDist)
        Me.GroupControl1.Controls.Add(Me.Label_La)
        Me.GroupControl1.Controls.Add(Me.Label_h)
        Me.GroupControl1.Controls.Add(Me.CheckBox1)
        Me.GroupControl1.Controls.Add(Me.Label_High)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.Label_SetType)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label_TubeType)
        Me.GroupControl1.Controls.Add(Me.Spin_Num)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.Combo_SetType)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.CheckBox2)
        Me.GroupControl1.Controls.Add(Me.Combo_JSJ)
        Me.GroupControl1.Controls.Add(Me.Txt_La)
        Me.GroupControl1.Controls.Add(Me.Combo_TubeType)
        Me.GroupControl1.Controls.Add(Me.Label_Lb)
        Me.GroupControl1.Controls.Add(Me.Txt_High)
        Me.GroupControl1.Controls.Add(Me.Txt_h)
        Me.GroupControl1.Controls.Add(Me.Txt_Lb)
        Me.GroupControl1.Controls.Add(Me.Label_JSJ)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(323, 364)
        Me.GroupControl1.TabIndex = 78
        Me.GroupControl1.Text = "脚手架搭设参数"
        '
        'Label_Coff
        '
        Me.Label_Coff.AutoSize = True
        Me.Label_Coff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Coff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Coff.Location = New System.Drawing.Point(7, 250)
        Me.Label_Coff.Name = "Label_Coff"
        Me.Label_Coff.Size = New System.Drawing.Size(101, 12)
        Me.Label_Coff.TabIndex = 262
        Me.Label_Coff.Text = "钢管强度折减系数"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(150, 322)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "卸荷方式"
        '
        'Label_WallDist
        '
        Me.Label_WallDist.AutoSize = True
        Me.Label_WallDist.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WallDist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WallDist.Location = New System.Drawing.Point(7, 126)
        Me.Label_WallDist.Name = "Label_WallDist"
        Me.Label_WallDist.Size = New System.Drawing.Size(131, 12)
        Me.Label_WallDist.TabIndex = 261
        Me.Label_WallDist.Text = "内排架距离墙体长度(m)"
        '
        'Txt_Coff
        '
        Me.Txt_Coff.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Coff.EnterMoveNextControl = True
        Me.Txt_Coff.Location = New System.Drawing.Point(212, 247)
        Me.Txt_Coff.Name = "Txt_Coff"
        Me.Txt_Coff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Coff.Properties.Appearance.Options.UseFont = True
        Me.Txt_Coff.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Coff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Coff.Properties.Mask.EditMask = "f"
        Me.Txt_Coff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Coff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Coff.Size = New System.Drawing.Size(99, 18)
        ToolTipItem2.Text = "钢管强度折减系数：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "钢管使用过程中，强度折减；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "应取0~1.0之间的数值。"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.Txt_Coff.SuperTip = SuperToolTip2
        Me.Txt_Coff.TabIndex = 217
        Me.Txt_Coff.ToolTip = "钢管强度折减系数"
        '
        'Label_Num
        '
        Me.Label_Num.AutoSize = True
        Me.Label_Num.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Num.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Num.Location = New System.Drawing.Point(7, 202)
        Me.Label_Num.Name = "Label_Num"
        Me.Label_Num.Size = New System.Drawing.Size(161, 12)
        Me.Label_Num.TabIndex = 260
        Me.Label_Num.Text = "大横杆上主节点间小横杆根数"
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(164, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(147, 22)
        Me.Button1.TabIndex = 88
        Me.Button1.Text = "脚手架常用尺寸"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Txt_WallDist
        '
        Me.Txt_WallDist.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_WallDist.EnterMoveNextControl = True
        Me.Txt_WallDist.Location = New System.Drawing.Point(212, 123)
        Me.Txt_WallDist.Name = "Txt_WallDist"
        Me.Txt_WallDist.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WallDist.Properties.Appearance.Options.UseFont = True
        Me.Txt_WallDist.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_WallDist.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_WallDist.Properties.Mask.EditMask = "f"
        Me.Txt_WallDist.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_WallDist.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_WallDist.Size = New System.Drawing.Size(99, 18)
        Me.Txt_WallDist.TabIndex = 205
        Me.Txt_WallDist.ToolTip = "内排架距离墙体长度"
        '
        'Label_La
        '
        Me.Label_La.AutoSize = True
        Me.Label_La.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_La.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_La.Location = New System.Drawing.Point(7, 78)
        Me.Label_La.Name = "Label_La"
        Me.Label_La.Size = New System.Drawing.Size(95, 12)
        Me.Label_La.TabIndex = 253
        Me.Label_La.Text = "立杆纵向间距(m)"
        '
        'Label_h
        '
        Me.Label_h.AutoSize = True
        Me.Label_h.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_h.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_h.Location = New System.Drawing.Point(7, 102)
        Me.Label_h.Name = "Label_h"
        Me.Label_h.Size = New System.Drawing.Size(83, 12)
        Me.Label_h.TabIndex = 254
        Me.Label_h.Text = "脚手架步距(m)"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(7, 273)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox1.TabIndex = 143
        Me.CheckBox1.Text = "设置双立杆"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label_High
        '
        Me.Label_High.AutoSize = True
        Me.Label_High.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_High.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_High.Location = New System.Drawing.Point(7, 150)
        Me.Label_High.Name = "Label_High"
        Me.Label_High.Size = New System.Drawing.Size(107, 12)
        Me.Label_High.TabIndex = 255
        Me.Label_High.Text = "脚手架搭设高度(m)"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.Enabled = False
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(268, 271)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit3.Properties.Mask.EditMask = "f"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit3.Size = New System.Drawing.Size(43, 18)
        Me.TextEdit3.TabIndex = 1
        Me.TextEdit3.ToolTip = "双管高度"
        '
        'Label_SetType
        '
        Me.Label_SetType.AutoSize = True
        Me.Label_SetType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SetType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_SetType.Location = New System.Drawing.Point(7, 176)
        Me.Label_SetType.Name = "Label_SetType"
        Me.Label_SetType.Size = New System.Drawing.Size(77, 12)
        Me.Label_SetType.TabIndex = 258
        Me.Label_SetType.Text = "大小横杆布置"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(182, 273)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 12)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "双立杆高度(m)"
        '
        'Label_TubeType
        '
        Me.Label_TubeType.AutoSize = True
        Me.Label_TubeType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TubeType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_TubeType.Location = New System.Drawing.Point(7, 226)
        Me.Label_TubeType.Name = "Label_TubeType"
        Me.Label_TubeType.Size = New System.Drawing.Size(53, 12)
        Me.Label_TubeType.TabIndex = 256
        Me.Label_TubeType.Text = "钢管外径"
        '
        'Spin_Num
        '
        Me.Spin_Num.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Spin_Num.Location = New System.Drawing.Point(212, 199)
        Me.Spin_Num.Name = "Spin_Num"
        Me.Spin_Num.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spin_Num.Properties.Appearance.Options.UseFont = True
        Me.Spin_Num.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Spin_Num.Properties.Mask.EditMask = "d"
        Me.Spin_Num.Properties.MaxValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Spin_Num.Size = New System.Drawing.Size(99, 18)
        Me.Spin_Num.TabIndex = 200
        Me.Spin_Num.ToolTip = "大(小)横杆根数"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "不计算卸荷"
        Me.ComboBoxEdit1.Enabled = False
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(206, 319)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"不计算卸荷", "按构造考虑", "完全卸荷"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(105, 18)
        Me.ComboBoxEdit1.TabIndex = 3
        Me.ComboBoxEdit1.ToolTip = "钢丝绳卸荷计算"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "按照构造考虑"
        Me.ComboBoxEdit2.Enabled = False
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(155, 295)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"按照构造考虑", "取两倍截面积", "取两倍截面积按0.7折减"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(156, 18)
        Me.ComboBoxEdit2.TabIndex = 2
        Me.ComboBoxEdit2.ToolTip = "双管计算方法"
        '
        'Combo_SetType
        '
        Me.Combo_SetType.EditValue = "小横杆在上"
        Me.Combo_SetType.Location = New System.Drawing.Point(190, 171)
        Me.Combo_SetType.Name = "Combo_SetType"
        Me.Combo_SetType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_SetType.Properties.Appearance.Options.UseFont = True
        Me.Combo_SetType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_SetType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.Combo_SetType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.Combo_SetType.Properties.Items.AddRange(New Object() {"小横杆在上", "大横杆在上"})
        Me.Combo_SetType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_SetType.Size = New System.Drawing.Size(121, 22)
        Me.Combo_SetType.TabIndex = 199
        Me.Combo_SetType.ToolTip = "大小横杆布置"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(7, 297)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "双立杆计算方法"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(7, 320)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox2.TabIndex = 144
        Me.CheckBox2.Text = "设置钢丝绳卸荷"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Combo_JSJ
        '
        Me.Combo_JSJ.EditValue = "双排"
        Me.Combo_JSJ.Location = New System.Drawing.Point(212, 27)
        Me.Combo_JSJ.Name = "Combo_JSJ"
        Me.Combo_JSJ.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_JSJ.Properties.Appearance.Options.UseFont = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_JSJ.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_JSJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_JSJ.Properties.Items.AddRange(New Object() {"单排", "双排"})
        Me.Combo_JSJ.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_JSJ.Size = New System.Drawing.Size(99, 18)
        Me.Combo_JSJ.TabIndex = 195
        Me.Combo_JSJ.Tag = My.Resources.Resource1.pkpmcn
        Me.Combo_JSJ.ToolTip = "脚手架类型"
        '
        'Txt_La
        '
        Me.Txt_La.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_La.EnterMoveNextControl = True
        Me.Txt_La.Location = New System.Drawing.Point(212, 75)
        Me.Txt_La.Name = "Txt_La"
        Me.Txt_La.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_La.Properties.Appearance.Options.UseFont = True
        Me.Txt_La.Properties.DisplayFormat.FormatString = "#.00"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
