Partial Class frmXuanTiaoJSJ
    Inherits SGJSnet.BaseForm

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label_JSJ As System.Windows.Forms.Label
    Friend WithEvents Label_Coff As System.Windows.Forms.Label
    Friend WithEvents Label_WallDist As System.Windows.Forms.Label
    Friend WithEvents Label_Num As System.Windows.Forms.Label
    Friend WithEvents Label_Lb As System.Windows.Forms.Label
    Friend WithEvents Label_La As System.Windows.Forms.Label
    Friend WithEvents Label_h As System.Windows.Forms.Label
    Friend WithEvents Label_High As System.Windows.Forms.Label
    Friend WithEvents Label_SetType As System.Windows.Forms.Label
    Friend WithEvents Label_TubeType As System.Windows.Forms.Label
    Friend WithEvents Label_WithWallType As System.Windows.Forms.Label
    Friend WithEvents Label_WithWall As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents L_dynamicCoeff As System.Windows.Forms.Label
    Friend WithEvents L_dynamicLoad As System.Windows.Forms.Label
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents HeZhai_JSJ1 As HeZhai_JSJ
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Num_JSJ1 As Num_JSJ
    Friend WithEvents Frame7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OkCancel1 As OkCancel
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Frame5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LGroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel13 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel41 As System.Windows.Forms.Label
    Friend WithEvents LLabel39 As System.Windows.Forms.Label
    Friend WithEvents LLabel40 As System.Windows.Forms.Label
    Friend WithEvents LLabel43 As System.Windows.Forms.Label
    Friend WithEvents LLabel42 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel38 As System.Windows.Forms.Label
    Friend WithEvents LLabel22 As System.Windows.Forms.Label
    Friend WithEvents LLabel30 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel36 As System.Windows.Forms.Label
    Friend WithEvents LLabel32 As System.Windows.Forms.Label
    Friend WithEvents LLabel33 As System.Windows.Forms.Label
    Friend WithEvents LLabel31 As System.Windows.Forms.Label
    Friend WithEvents LLabel21 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel12 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel6 As System.Windows.Forms.Label
    Friend WithEvents LLabel23 As System.Windows.Forms.Label
    Friend WithEvents LLabel24 As System.Windows.Forms.Label
    Friend WithEvents LLabel25 As System.Windows.Forms.Label
    Friend WithEvents LLabel26 As System.Windows.Forms.Label
    Friend WithEvents LLabel29 As System.Windows.Forms.Label
    Friend WithEvents LLabel9 As System.Windows.Forms.Label
    Friend WithEvents LLabel14 As System.Windows.Forms.Label
    Friend WithEvents LLabel11 As System.Windows.Forms.Label
    Friend WithEvents LLabel10 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel20 As System.Windows.Forms.Label
    Friend WithEvents LLabel4 As System.Windows.Forms.Label
    Friend WithEvents LLabel5 As System.Windows.Forms.Label
    Friend WithEvents LLabel27 As System.Windows.Forms.Label
    Friend WithEvents LLabel19 As System.Windows.Forms.Label
    Friend WithEvents LLabel18 As System.Windows.Forms.Label
    Friend WithEvents LLabel17 As System.Windows.Forms.Label
    Friend WithEvents LLabel16 As System.Windows.Forms.Label
    Friend WithEvents LLabel15 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents FrmSuportPoleJM1 As frmSuportPoleJM
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents FrmSuportPoleDraw1 As frmSuportPoleDraw
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LLabel45 As System.Windows.Forms.Label
    Friend WithEvents LPictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Combo_JSJ = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_JSJ = New System.Windows.Forms.Label()
        Me.Label_Coff = New System.Windows.Forms.Label()
        Me.Txt_Lb = New DevExpress.XtraEditors.TextEdit()
        Me.Label_WallDist = New System.Windows.Forms.Label()
        Me.Txt_h = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_Coff = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_High = New DevExpress.XtraEditors.TextEdit()
        Me.Label_Num = New System.Windows.Forms.Label()
        Me.Label_Lb = New System.Windows.Forms.Label()
        Me.Txt_WallDist = New DevExpress.XtraEditors.TextEdit()
        Me.Combo_TubeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_La = New System.Windows.Forms.Label()
        Me.Txt_La = New DevExpress.XtraEditors.TextEdit()
        Me.Label_h = New System.Windows.Forms.Label()
        Me.Combo_SetType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_High = New System.Windows.Forms.Label()
        Me.Spin_Num = New DevExpress.XtraEditors.SpinEdit()
        Me.Label_SetType = New System.Windows.Forms.Label()
        Me.Label_TubeType = New System.Windows.Forms.Label()
        Me.Label_WithWallType = New System.Windows.Forms.Label()
        Me.Combo_WithWall = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label_WithWall = New System.Windows.Forms.Label()
        Me.Combo_WithWallType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.g_dynamicCoeff = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicCoeff = New System.Windows.Forms.Label()
        Me.g_dynamicLoad = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicLoad = New System.Windows.Forms.Label()
        Me.BtnStructCoff = New System.Windows.Forms.Button()
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.HeZhai_JSJ1 = New HeZhai_JSJ()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Wind_JSJ1 = New Wind_JSJ()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.Num_JSJ1 = New Num_JSJ()
        Me.Frame7 = New DevExpress.XtraEditors.GroupControl()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextEdit42 = New DevExpress.XtraEditors.TextEdit()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OkCancel1 = New OkCancel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.Frame5 = New DevExpress.XtraEditors.GroupControl()
        Me.Button4 = New System.Windows.Forms.Button()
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
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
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
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit44 = New DevExpress.XtraEditors.TextEdit()
        Me.Label55 = New System.Windows.Forms.Label()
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
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleJM1 = New frmSuportPoleJM()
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
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleDraw1 = New frmSuportPoleDraw()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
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
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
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
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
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
        Me.Picture1 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit4 = New DevExpress.XtraEditors.PictureEdit()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.LGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLabel45 = New System.Windows.Forms.Label()
        Me.LPictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_JSJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Lb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_h.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Coff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_High.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_WallDist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_TubeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_La.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_SetType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Num.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWallType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.g_dynamicCoeff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g_dynamicLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame7.SuspendLayout()
        CType(Me.TextEdit42.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.Frame5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.TextEdit43.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage8.SuspendLayout()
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
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TextEdit44.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.TextEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit39.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        Me.XtraTabPage9.SuspendLayout()
        Me.LGroupBox1.SuspendLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Button1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.Combo_JSJ)
        Me.GroupControl1.Controls.Add(Me.Label_JSJ)
        Me.GroupControl1.Controls.Add(Me.Label_Coff)
        Me.GroupControl1.Controls.Add(Me.Txt_Lb)
        Me.GroupControl1.Controls.Add(Me.Label_WallDist)
        Me.GroupControl1.Controls.Add(Me.Txt_h)
        Me.GroupControl1.Controls.Add(Me.Txt_Coff)
        Me.GroupControl1.Controls.Add(Me.Txt_High)
        Me.GroupControl1.Controls.Add(Me.Label_Num)
        Me.GroupControl1.Controls.Add(Me.Label_Lb)
        Me.GroupControl1.Controls.Add(Me.Txt_WallDist)
        Me.GroupControl1.Controls.Add(Me.Combo_TubeType)
        Me.GroupControl1.Controls.Add(Me.Label_La)
        Me.GroupControl1.Controls.Add(Me.Txt_La)
        Me.GroupControl1.Controls.Add(Me.Label_h)
        Me.GroupControl1.Controls.Add(Me.Combo_SetType)
        Me.GroupControl1.Controls.Add(Me.Label_High)
        Me.GroupControl1.Controls.Add(Me.Spin_Num)
        Me.GroupControl1.Controls.Add(Me.Label_SetType)
        Me.GroupControl1.Controls.Add(Me.Label_TubeType)
        Me.GroupControl1.Location = New System.Drawing.Point(7, 5)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(314, 330)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "脚手架搭设参数"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(182, -1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 23)
        Me.Button1.TabIndex = 89
        Me.Button1.Text = "脚手架常用尺寸"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "完全卸荷"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(188, 272)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"没有采用卸荷方法", "卸荷按照构造考虑", "完全卸荷"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(119, 18)
        Me.ComboBoxEdit5.TabIndex = 1
        Me.ComboBoxEdit5.ToolTip = "钢丝绳卸荷计算"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label18.Location = New System.Drawing.Point(3, 275)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 12)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "钢丝绳卸荷计算"
        '
        'Combo_JSJ
        '
        Me.Combo_JSJ.EditValue = "双排"
        Me.Combo_JSJ.Location = New System.Drawing.Point(208, 28)
        Me.Combo_JSJ.Name = "Combo_JSJ"
        Me.Combo_JSJ.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_JSJ.Properties.Appearance.Options.UseFont = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(236, 246, 255)
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.Combo_JSJ.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_JSJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_JSJ.Properties.Items.AddRange(New Object() {"单排", "双排"})
        Me.Combo_JSJ.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_JSJ.Size = New System.Drawing.Size(99, 18)
        Me.Combo_JSJ.TabIndex = 263
        Me.Combo_JSJ.Tag = My.Resources.Resource1.pkpmcn
        Me.Combo_JSJ.ToolTip = "脚手架类型"
        '
        'Label_JSJ
        '
        Me.Label_JSJ.AutoSize = True
        Me.Label_JSJ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_JSJ.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_JSJ.Location = New System.Drawing.Point(3, 31)
        Me.Label_JSJ.Name = "Label_JSJ"
        Me.Label_JSJ.Size = New System.Drawing.Size(65, 12)
        Me.Label_JSJ.TabIndex = 273
        Me.Label_JSJ.Text = "脚手架类型"
        '
        'Label_Coff
        '
        Me.Label_Coff.AutoSize = True
        Me.Label_Coff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Coff.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_Coff.Location = New System.Drawing.Point(3, 251)
        Me.Label_Coff.Name = "Label_Coff"
        Me.Label_Coff.Size = New System.Drawing.Size(101, 12)
        Me.Label_Coff.TabIndex = 282
        Me.Label_Coff.Text = "钢管强度折减系数"
        '
        'Txt_Lb
        '
        Me.Txt_Lb.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Lb.EnterMoveNextControl = True
        Me.Txt_Lb.Location = New System.Drawing.Point(208, 52)
        Me.Txt_Lb.Name = "Txt_Lb"
        Me.Txt_Lb.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Lb.Properties.Appearance.Options.UseFont = True
        Me.Txt_Lb.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Lb.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Lb.Properties.Mask.EditMask = "f"
        Me.Txt_Lb.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Lb.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Lb.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem1.Text = "【 规范内容 】"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "《建筑施工扣件式钢管脚手架安全技术规范》的条文说明第6.1.1条" & vbCrLf & "【 数据条件 】" & vbCrLf & "1、一般1.2～2.0" & vbCrLf & "2、请点击上面的按钮，根据弹出的对话框取值"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.Txt_Lb.SuperTip = SuperToolTip1
        Me.Txt_Lb.TabIndex = 268
        Me.Txt_Lb.ToolTip = "立杆纵向间距"
        '
        'Label_WallDist
        '
        Me.Label_WallDist.AutoSize = True
        Me.Label_WallDist.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WallDist.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_WallDist.Location = New System.Drawing.Point(3, 127)
        Me.Label_WallDist.Name = "Label_WallDist"
        Me.Label_WallDist.Size = New System.Drawing.Size(131, 12)
        Me.Label_WallDist.TabIndex = 281
        Me.Label_WallDist.Text = "内排架距离墙体长度(m)"
        '
        'Txt_h
        '
        Me.Txt_h.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_h.EnterMoveNextControl = True
        Me.Txt_h.Location = New System.Drawing.Point(208, 100)
        Me.Txt_h.Name = "Txt_h"
        Me.Txt_h.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_h.Properties.Appearance.Options.UseFont = True
        Me.Txt_h.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_h.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_h.Properties.Mask.EditMask = "f"
        Me.Txt_h.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_h.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_h.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem2.Text = "【 规范内容 】"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)表6.1.1-1" & vbCrLf & "【 数据条件 】" & vbCrLf & "双排架一般1.50或1.80"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.Txt_h.SuperTip = SuperToolTip2
        Me.Txt_h.TabIndex = 269
        Me.Txt_h.ToolTip = "脚手架步距"
        '
        'Txt_Coff
        '
        Me.Txt_Coff.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Coff.EnterMoveNextControl = True
        Me.Txt_Coff.Location = New System.Drawing.Point(208, 248)
        Me.Txt_Coff.Name = "Txt_Coff"
        Me.Txt_Coff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Coff.Properties.Appearance.Options.UseFont = True
        Me.Txt_Coff.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Coff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Coff.Properties.Mask.EditMask = "f"
        Me.Txt_Coff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Coff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Coff.Size = New System.Drawing.Size(99, 18)
        ToolTipItem3.Text = "钢管强度折减系数：" & vbCrLf & "钢管使用过程中，强度折减；" & vbCrLf & "应取0~1.0之间的数值。"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.Txt_Coff.SuperTip = SuperToolTip3
        Me.Txt_Coff.TabIndex = 274
        Me.Txt_Coff.ToolTip = "钢管强度折减系数"
        '
        'Txt_High
        '
        Me.Txt_High.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_High.EnterMoveNextControl = True
        Me.Txt_High.Location = New System.Drawing.Point(208, 148)
        Me.Txt_High.Name = "Txt_High"
        Me.Txt_High.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_High.Properties.Appearance.Options.UseFont = True
        Me.Txt_High.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_High.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_High.Properties.Mask.EditMask = "f"
        Me.Txt_High.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_High.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_High.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem3.Text = "【 规范内容 】"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.2条" & vbCrLf & "单排脚手架搭设高度不应超过24m；" & vbCrLf & "双排脚手架搭设高度不宜超过50m，" & vbCrLf & "高度超过50m的双排脚手架，应采用分段搭设等措施。"
        SuperToolTip4.Items.Add(ToolTipTitleItem3)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.Txt_High.SuperTip = SuperToolTip4
        Me.Txt_High.TabIndex = 270
        Me.Txt_High.ToolTip = "脚手架搭设高度"
        '
        'Label_Num
        '
        Me.Label_Num.AutoSize = True
        Me.Label_Num.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Num.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_Num.Location = New System.Drawing.Point(3, 203)
        Me.Label_Num.Name = "Label_Num"
        Me.Label_Num.Size = New System.Drawing.Size(161, 12)
        Me.Label_Num.TabIndex = 280
        Me.Label_Num.Text = "大横杆上主节点间小横杆根数"
        '
        'Label_Lb
        '
        Me.Label_Lb.AutoSize = True
        Me.Label_Lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lb.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_Lb.Location = New System.Drawing.Point(3, 54)
        Me.Label_Lb.Name = "Label_Lb"
        Me.Label_Lb.Size = New System.Drawing.Size(95, 12)
        Me.Label_Lb.TabIndex = 272
        Me.Label_Lb.Text = "立杆横向间距(m)"
        '
        'Txt_WallDist
        '
        Me.Txt_WallDist.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_WallDist.EnterMoveNextControl = True
        Me.Txt_WallDist.Location = New System.Drawing.Point(208, 124)
        Me.Txt_WallDist.Name = "Txt_WallDist"
        Me.Txt_WallDist.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WallDist.Properties.Appearance.Options.UseFont = True
        Me.Txt_WallDist.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_WallDist.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_WallDist.Properties.Mask.EditMask = "f"
        Me.Txt_WallDist.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_WallDist.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_WallDist.Size = New System.Drawing.Size(99, 18)
        Me.Txt_WallDist.TabIndex = 271
        Me.Txt_WallDist.ToolTip = "内排架距离墙体长度"
        '
        'Combo_TubeType
        '
        Me.Combo_TubeType.EditValue = "Φ48.3×3.6"
        Me.Combo_TubeType.Location = New System.Drawing.Point(208, 224)
        Me.Combo_TubeType.Name = "Combo_TubeType"
        Me.Combo_TubeType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_TubeType.Properties.Appearance.Options.UseFont = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(236, 246, 255)
        Me.Combo_TubeType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_TubeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_TubeType.Properties.DropDownRows = 20
        Me.Combo_TubeType.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5", "Φ48.3×3.5", "Φ48.3×3.25", "Φ48.3×3.2", "Φ48.3×3.0", "Φ48.3×2.9", "Φ48.3×2.8", "Φ48.3×2.7", "Φ48.3×2.6", "Φ48.3×2.5"})
        Me.Combo_TubeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_TubeType.Size = New System.Drawing.Size(99, 18)
        ToolTipTitleItem4.Text = "【 规范内容 】"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第3.1.2条" & vbCrLf & "宜采用ф48.3×3.6钢管。"""
        SuperToolTip5.Items.Add(ToolTipTitleItem4)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.Combo_TubeType.SuperTip = SuperToolTip5
        Me.Combo_TubeType.TabIndex = 264
        Me.Combo_TubeType.ToolTip = "钢管外径"
        '
        'Label_La
        '
        Me.Label_La.AutoSize = True
        Me.Label_La.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_La.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.Label_La.Location = New System.Drawing.Point(3, 79)
        Me.Label_La.Name = "Label_La"
        Me.Label_La.Size = New System.Drawing.Size(95, 12)
        Me.Label_La.TabIndex = 275
        Me.Label_La.Text = "立杆纵向间距(m)"
        '
        'Txt_La
        '
        Me.Txt_La.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_La.EnterMoveNextControl = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
