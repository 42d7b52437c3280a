Partial Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainDev))
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItemGroup2 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItemGroup3 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        EditorButtonImageOptions1 = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.panelContainer2 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockMessg = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.lvNews = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.pmAppMain = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.idNew = New DevExpress.XtraBars.BarButtonItem()
        Me.pmNew = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.iOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.idSave = New DevExpress.XtraBars.BarSubItem()
        Me.iExit = New DevExpress.XtraBars.BarButtonItem()
        Me.pccAppMenu = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.pcAppMenuFileLabels = New DevExpress.XtraEditors.PanelControl()
        Me.labelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.panelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.iDanger = New DevExpress.XtraBars.BarButtonItem()
        Me.iGraph = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.iEmerg = New DevExpress.XtraBars.BarButtonItem()
        Me.iImport = New DevExpress.XtraBars.BarButtonItem()
        Me.iAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.iSave = New DevExpress.XtraBars.BarButtonItem()
        Me.iSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.iInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.iTextStyle = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.iFont = New DevExpress.XtraBars.BarButtonItem()
        Me.gddFont = New DevExpress.XtraBars.Ribbon.GalleryDropDown(Me.components)
        Me.beiFontSize = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.bbiFontColorPopup1 = New DevExpress.XtraBars.BarButtonItem()
        Me.popupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.iFontColor = New DevExpress.XtraBars.BarButtonItem()
        Me.gddFontColor = New DevExpress.XtraBars.Ribbon.GalleryDropDown(Me.components)
        Me.iStyleSave = New DevExpress.XtraBars.BarButtonItem()
        Me.iRef = New DevExpress.XtraBars.BarButtonItem()
        Me.iWinProj = New DevExpress.XtraBars.BarCheckItem()
        Me.iWinTool = New DevExpress.XtraBars.BarCheckItem()
        Me.iWinFangan = New DevExpress.XtraBars.BarCheckItem()
        Me.iWinFastcal = New DevExpress.XtraBars.BarCheckItem()
        Me.iPopAddProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopEditProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopRenameProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopDelProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iCal = New DevExpress.XtraBars.BarButtonItem()
        Me.iAppendTab = New DevExpress.XtraBars.BarButtonItem()
        Me.iRefs = New DevExpress.XtraBars.BarButtonItem()
        Me.iHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.iUpload = New DevExpress.XtraBars.BarButtonItem()
        Me.iNote = New DevExpress.XtraBars.BarButtonItem()
        Me.iAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.biStyle = New DevExpress.XtraBars.BarEditItem()
        Me.riicStyle = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.beScheme = New DevExpress.XtraBars.BarEditItem()
        Me.repositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.iCell = New DevExpress.XtraBars.BarButtonItem()
        Me.hyperLinkFENBEVO = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.iConColor1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.iConColor2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.iCheckTab = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.imageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.iPopFangAn = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopUpload = New DevExpress.XtraBars.BarButtonItem()
        Me.iProjUpload = New DevExpress.XtraBars.BarButtonItem()
        Me.biLogin = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.iDSRef = New DevExpress.XtraBars.BarButtonItem()
        Me.iElec = New DevExpress.XtraBars.BarButtonItem()
        Me.iShop = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopCopyProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iPopPasteProj = New DevExpress.XtraBars.BarButtonItem()
        Me.iBookSelect = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RP1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.iJSJ = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.ribbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.siPosition = New DevExpress.XtraBars.BarButtonItem()
        Me.siModified = New DevExpress.XtraBars.BarButtonItem()
        Me.siDocName = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.DockFangAn = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer3 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.LstFangAn = New DevExpress.XtraTreeList.TreeList()
        Me.TColFAID = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TColFAName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TColFAPID = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TColFAType = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.panelContainer1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockProj = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer1 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.lstPro = New DevExpress.XtraTreeList.TreeList()
        Me.TLColProjName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TLColProjTag = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.DockToolBox = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer2 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.LstMenu = New DevExpress.XtraTreeList.TreeList()
        Me.TLColID = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TLColName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TLColPid = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TLColType = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.DockFastCal = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer4 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.BookFast = New SGJSnet.BookCon()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.AlertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.bgFont = New DevExpress.XtraBars.BarButtonGroup()
        Me.imageCollection3 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lstCulcuNote = New System.Windows.Forms.ListView()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelContainer2.SuspendLayout()
        Me.DockMessg.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmAppMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pccAppMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pccAppMenu.SuspendLayout()
        CType(Me.pcAppMenuFileLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gddFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gddFontColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riicStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockFangAn.SuspendLayout()
        Me.ControlContainer3.SuspendLayout()
        CType(Me.LstFangAn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelContainer1.SuspendLayout()
        Me.DockProj.SuspendLayout()
        Me.ControlContainer1.SuspendLayout()
        CType(Me.lstPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockToolBox.SuspendLayout()
        Me.ControlContainer2.SuspendLayout()
        CType(Me.LstMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockFastCal.SuspendLayout()
        Me.ControlContainer4.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'DockManager1
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.panelContainer2, Me.panelContainer1, Me.DockFastCal})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        'panelContainer2
        Me.panelContainer2.Controls.Add(Me.DockMessg)
        Me.panelContainer2.Controls.Add(Me.DockFangAn)
        Me.panelContainer2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.panelContainer2.ID = New System.Guid("062afbac-cd49-4f39-a1b8-c731fe5689ba")
        Me.panelContainer2.Location = New System.Drawing.Point(815, 128)
        Me.panelContainer2.Name = "panelContainer2"
        Me.panelContainer2.OriginalSize = New System.Drawing.Size(161, 200)
        Me.panelContainer2.SavedSizeFactor = 0.0R
        Me.panelContainer2.Size = New System.Drawing.Size(161, 371)
        Me.panelContainer2.Text = "panelContainer2"
        'DockMessg
        Me.DockMessg.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockMessg.Appearance.Options.UseBackColor = True
        Me.DockMessg.Controls.Add(Me.DockPanel1_Container)
        Me.DockMessg.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockMessg.FloatSize = New System.Drawing.Size(300, 200)
        Me.DockMessg.FloatVertical = True
        Me.DockMessg.ID = New System.Guid("f9f61338-b0a4-4fe3-b32d-54f47db87dbf")
        Me.DockMessg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DockMessg.Location = New System.Drawing.Point(0, 0)
        Me.DockMessg.Name = "DockMessg"
        Me.DockMessg.Options.ShowMaximizeButton = False
        Me.DockMessg.OriginalSize = New System.Drawing.Size(161, 189)
        Me.DockMessg.SavedSizeFactor = 0.0R
        Me.DockMessg.Size = New System.Drawing.Size(161, 189)
        Me.DockMessg.Text = "PKPM动态"
        'DockPanel1_Container
        Me.DockPanel1_Container.Controls.Add(Me.lvNews)
        Me.DockPanel1_Container.Controls.Add(Me.MemoEdit1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(5, 25)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(152, 159)
        Me.DockPanel1_Container.TabIndex = 0
        'lvNews
        Me.lvNews.AutoArrange = False
        Me.lvNews.BackColor = System.Drawing.Color.White
        Me.lvNews.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvNews.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lvNews.LabelWrap = False
        Me.lvNews.Location = New System.Drawing.Point(0, 0)
        Me.lvNews.MultiSelect = False
        Me.lvNews.Name = "lvNews"
        Me.lvNews.ShowGroups = False
        Me.lvNews.ShowItemToolTips = True
        Me.lvNews.Size = New System.Drawing.Size(152, 159)
        Me.lvNews.SmallImageList = Me.ImageList3
        Me.lvNews.TabIndex = 37
        Me.lvNews.UseCompatibleStateImageBehavior = False
        Me.lvNews.View = System.Windows.Forms.View.List
        'ImageList3
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "news")
        Me.ImageList3.Images.SetKeyName(1, "news1")
        'MemoEdit1
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.MemoEdit1.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit1.MenuManager = Me.RibbonControl1
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit1.Properties.ReadOnly = True
        Me.MemoEdit1.Size = New System.Drawing.Size(152, 159)
        Me.MemoEdit1.TabIndex = 36
        'RibbonControl1
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.pmAppMain
        Me.RibbonControl1.ApplicationButtonText = Nothing
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.imageCollection2
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.idNew, Me.iDanger, Me.iOpen, Me.iGraph, Me.BarButtonSaveAs, Me.iEmerg, Me.iImport, Me.iAdd, Me.idSave, Me.iSave, Me.iSaveAs, Me.iInfo, Me.iTextStyle, Me.iFont, Me.beiFontSize, Me.bbiFontColorPopup1, Me.iFontColor, Me.iExit, Me.iStyleSave, Me.iRef, Me.iWinProj, Me.iWinTool, Me.iWinFangan, Me.iWinFastcal, Me.iPopAddProj, Me.iPopEditProj, Me.iPopRenameProj, Me.iPopDelProj, Me.iCal, Me.iAppendTab, Me.iRefs, Me.iHelp, Me.iUpload, Me.iNote, Me.iAbout, Me.biStyle, Me.beScheme, Me.iCell, Me.hyperLinkFENBEVO, Me.iConColor1, Me.iConColor2, Me.iCheckTab, Me.iPopFangAn, Me.iPopUpload, Me.iProjUpload, Me.biLogin, Me.iDSRef, Me.iElec, Me.iShop, Me.iPopCopyProj, Me.iPopPasteProj, Me.iBookSelect})
        Me.RibbonControl1.LargeImages = Me.imageCollection1
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 118
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.biStyle)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.beScheme)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.biLogin)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.RibbonControl1.ExpandCollapseItem)
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RP1, Me.RP2, Me.RP3, Me.RP4})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemFontEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemSpinEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemButtonEdit1, Me.RepositoryItemTextEdit4, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemComboBox2, Me.RepositoryItemPictureEdit1, Me.riicStyle, Me.repositoryItemComboBox3, Me.RepositoryItemPictureEdit2, Me.RepositoryItemColorEdit1, Me.RepositoryItemColorEdit2, Me.RepositoryItemCheckEdit2, Me.RepositoryItemCheckEdit3})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(976, 128)
        Me.RibbonControl1.StatusBar = Me.ribbonStatusBar1
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.RibbonControl1.TransparentEditorsMode = DevExpress.Utils.DefaultBoolean.[True]
        'pmAppMain
        Me.pmAppMain.ItemLinks.Add(Me.idNew)
        Me.pmAppMain.ItemLinks.Add(Me.iOpen)
        Me.pmAppMain.ItemLinks.Add(Me.idSave, True)
        Me.pmAppMain.ItemLinks.Add(Me.iExit, True)
        Me.pmAppMain.Name = "pmAppMain"
        Me.pmAppMain.Ribbon = Me.RibbonControl1
        Me.pmAppMain.RightPaneControlContainer = Me.pccAppMenu
        Me.pmAppMain.ShowRightPane = True
        'idNew
        Me.idNew.Caption = "新建"
        Me.idNew.Description = "新建工程文件"
        Me.idNew.DropDownControl = Me.pmNew
        Me.idNew.Hint = "新建PKPM安全计算工程文件"
        Me.idNew.Id = 0
        Me.idNew.ImageOptions.ImageIndex = 6
        Me.idNew.ImageOptions.LargeImageIndex = 0
        Me.idNew.Name = "idNew"
        'pmNew
        Me.pmNew.Name = "pmNew"
        Me.pmNew.Ribbon = Me.RibbonControl1
        'iOpen
        Me.iOpen.Caption = "打开..."
        Me.iOpen.Description = "打开工程文件"
        Me.iOpen.Hint = "打开PKPM安全计算工程文件"
        Me.iOpen.Id = 2
        Me.iOpen.ImageOptions.ImageIndex = 7
        Me.iOpen.ImageOptions.LargeImageIndex = 9
        Me.iOpen.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O))
        Me.iOpen.Name = "iOpen"
        Me.iOpen.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        'idSave
        Me.idSave.Caption = "保存"
        Me.idSave.Description = "保存PKPM安全计算文件"
        Me.idSave.Hint = "保存PKPM安全计算文件"
        Me.idSave.Id = 15
        Me.idSave.ImageOptions.ImageIndex = 10
        Me.idSave.ImageOptions.LargeImageIndex = 7
        Me.idSave.Name = "idSave"
        Me.idSave.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'iExit
        Me.iExit.Caption = "退出"
        Me.iExit.Id = 31
        Me.iExit.ImageOptions.ImageIndex = 22
        Me.iExit.ImageOptions.LargeImageIndex = 1
        Me.iExit.Name = "iExit"
        'pccAppMenu
        Me.pccAppMenu.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pccAppMenu.Controls.Add(Me.pcAppMenuFileLabels)
        Me.pccAppMenu.Controls.Add(Me.labelControl1)
        Me.pccAppMenu.Controls.Add(Me.panelControl1)
        Me.pccAppMenu.Location = New System.Drawing.Point(223, 128)
        Me.pccAppMenu.Name = "pccAppMenu"
        Me.pccAppMenu.Ribbon = Me.RibbonControl1
        Me.pccAppMenu.Size = New System.Drawing.Size(319, 149)
        Me.pccAppMenu.TabIndex = 18
        Me.pccAppMenu.Visible = False
        'pcAppMenuFileLabels
        Me.pcAppMenuFileLabels.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcAppMenuFileLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcAppMenuFileLabels.Location = New System.Drawing.Point(10, 17)
        Me.pcAppMenuFileLabels.Name = "pcAppMenuFileLabels"
        Me.pcAppMenuFileLabels.Size = New System.Drawing.Size(309, 132)
        Me.pcAppMenuFileLabels.TabIndex = 2
        'labelControl1
        Me.labelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelControl1.Appearance.Options.UseFont = True
        Me.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.labelControl1.LineLocation = DevExpress.XtraEditors.LineLocation.[Bottom]
        Me.labelControl1.LineVisible = True
        Me.labelControl1.Location = New System.Drawing.Point(10, 0)
        Me.labelControl1.Name = "labelControl1"
        Me.labelControl1.Size = New System.Drawing.Size(309, 17)
        Me.labelControl1.TabIndex = 0
        Me.labelControl1.Text = "最近打开文件:"
        'panelControl1
        Me.panelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelControl1.Location = New System.Drawing.Point(0, 0)
        Me.panelControl1.Name = "panelControl1"
        Me.panelControl1.Size = New System.Drawing.Size(10, 149)
        Me.panelControl1.TabIndex = 1
        'imageCollection2
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imageCollection2.Images.SetKeyName(29, "CrossReferenceInsert.png")
        Me.imageCollection2.Images.SetKeyName(30, "popadd.png")
        Me.imageCollection2.Images.SetKeyName(31, "PropertySheet.png")
        Me.imageCollection2.Images.SetKeyName(32, "mdi.png")
        Me.imageCollection2.Images.SetKeyName(34, "dayreport.bmp")
        Me.imageCollection2.Images.SetKeyName(35, "UploadProj.png")
        Me.imageCollection2.Images.SetKeyName(36, "登陆16.png")
        'iDanger
        Me.iDanger.Caption = "危险源控制"
        Me.iDanger.Id = 1
        Me.iDanger.ImageOptions.LargeImageIndex = 12
        Me.iDanger.Name = "iDanger"
        Me.iDanger.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.iDanger.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'iGraph
        Me.iGraph.Caption = "节点详图集"
        Me.iGraph.Id = 4
        Me.iGraph.ImageOptions.LargeImageIndex = 13
        Me.iGraph.Name = "iGraph"
        Me.iGraph.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'BarButtonSaveAs
        Me.BarButtonSaveAs.Caption = "另存为"
        Me.BarButtonSaveAs.Id = 6
        Me.BarButtonSaveAs.Name = "BarButtonSaveAs"
        'iEmerg
        Me.iEmerg.Caption = "应急预案"
        Me.iEmerg.Id = 7
        Me.iEmerg.ImageOptions.LargeImageIndex = 14
        Me.iEmerg.Name = "iEmerg"
        Me.iEmerg.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'iImport
        Me.iImport.Caption = "导入工程"
        Me.iImport.Description = "从其他文件中导入工程"
        Me.iImport.Hint = "从其他文件中导入工程"
        Me.iImport.Id = 12
        Me.iImport.ImageOptions.ImageIndex = 29
        Me.iImport.ImageOptions.LargeImageIndex = 10
        Me.iImport.Name = "iImport"
        Me.iImport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'iAdd
        Me.iAdd.Caption = "增加工程"
        Me.iAdd.Id = 13
        Me.iAdd.ImageOptions.ImageIndex = 30
        Me.iAdd.Name = "iAdd"
        Me.iAdd.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        'iSave
        Me.iSave.Caption = "保存"
        Me.iSave.Description = "保存工程文件"
        Me.iSave.Hint = "保存PKPM安全计算工程文件"
        Me.iSave.Id = 16
        Me.iSave.ImageOptions.ImageIndex = 10
        Me.iSave.ImageOptions.LargeImageIndex = 7
        Me.iSave.Name = "iSave"
        'iSaveAs
        Me.iSaveAs.Caption = "另存为..."
        Me.iSaveAs.Description = "另存工程文件"
        Me.iSaveAs.Hint = "另存PKPM安全计算工程文件"
        Me.iSaveAs.Id = 17
        Me.iSaveAs.ImageOptions.ImageIndex = 21
        Me.iSaveAs.ImageOptions.LargeImageIndex = 2
        Me.iSaveAs.Name = "iSaveAs"
        'iInfo
        Me.iInfo.Caption = "工程信息"
        Me.iInfo.Description = "工程基本信息"
        Me.iInfo.Hint = "工程基本信息"
        Me.iInfo.Id = 18
        Me.iInfo.ImageOptions.ImageIndex = 31
        Me.iInfo.ImageOptions.LargeImageIndex = 11
        Me.iInfo.Name = "iInfo"
        Me.iInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'iTextStyle
        Me.iTextStyle.AutoHideEdit = False
        Me.iTextStyle.Caption = "计算书样式"
        Me.iTextStyle.Edit = Me.RepositoryItemComboBox2
        Me.iTextStyle.EditValue = My.Resources.Resource1.pkpmcn
        Me.iTextStyle.EditWidth = 80
        Me.iTextStyle.Id = 19
        Me.iTextStyle.Name = "iTextStyle"
        'RepositoryItemComboBox2
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Minus)})
        Me.RepositoryItemComboBox2.HideSelection = False
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"标题1", "标题2", "标题3", "正文", "结论"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        'iFont
        Me.iFont.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.iFont.Caption = "  计算书样式字体..."
        Me.iFont.DropDownControl = Me.gddFont
        Me.iFont.Id = 23
        Me.iFont.ImageOptions.ImageIndex = 4
        Me.iFont.Name = "iFont"
        Me.iFont.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        'gddFont
        Me.gddFont.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.gddFont.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.gddFont.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = True
        Me.gddFont.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.gddFont.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.gddFont.Gallery.Appearance.ItemDescriptionAppearance.Normal.Options.UseTextOptions = True
        Me.gddFont.Gallery.Appearance.ItemDescriptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.gddFont.Gallery.Appearance.ItemDescriptionAppearance.Normal.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.gddFont.Gallery.ColumnCount = 1
        Me.gddFont.Gallery.FixedImageSize = False
        GalleryItemGroup1.Caption = "Main"
        Me.gddFont.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.gddFont.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Left
        Me.gddFont.Gallery.RowCount = 6
        Me.gddFont.Gallery.ShowGroupCaption = False
        Me.gddFont.Gallery.ShowItemText = True
        Me.gddFont.Gallery.SizeMode = DevExpress.XtraBars.Ribbon.GallerySizeMode.Vertical
        Me.gddFont.ItemLinks.Add(Me.beiFontSize)
        Me.gddFont.ItemLinks.Add(Me.bbiFontColorPopup1)
        Me.gddFont.Name = "gddFont"
        Me.gddFont.Ribbon = Me.RibbonControl1
        'beiFontSize
        Me.beiFontSize.Caption = "标题文字"
        Me.beiFontSize.Edit = Me.RepositoryItemSpinEdit1
        Me.beiFontSize.Id = 24
        Me.beiFontSize.Name = "beiFontSize"
        'RepositoryItemSpinEdit1
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Mask.EditMask = "N00"
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {1638, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        'bbiFontColorPopup1
        Me.bbiFontColorPopup1.ActAsDropDown = True
        Me.bbiFontColorPopup1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.bbiFontColorPopup1.Caption = "样式颜色"
        Me.bbiFontColorPopup1.Description = "样式颜色"
        Me.bbiFontColorPopup1.DropDownControl = Me.popupControlContainer1
        Me.bbiFontColorPopup1.Id = 27
        Me.bbiFontColorPopup1.Name = "bbiFontColorPopup1"
        'popupControlContainer1
        Me.popupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popupControlContainer1.Location = New System.Drawing.Point(609, 190)
        Me.popupControlContainer1.Name = "popupControlContainer1"
        Me.popupControlContainer1.Size = New System.Drawing.Size(0, 0)
        Me.popupControlContainer1.TabIndex = 23
        Me.popupControlContainer1.Visible = False
        'iFontColor
        Me.iFontColor.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.iFontColor.Caption = "  计算书样式颜色   "
        Me.iFontColor.DropDownControl = Me.gddFontColor
        Me.iFontColor.Id = 30
        Me.iFontColor.ImageOptions.ImageIndex = 5
        Me.iFontColor.Name = "iFontColor"
        Me.iFontColor.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        'gddFontColor
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gddFontColor.Gallery.FilterCaption = "All Colors"
        Me.gddFontColor.Gallery.FixedImageSize = False
        GalleryItemGroup2.Caption = "Web颜色"
        GalleryItemGroup3.Caption = "System颜色"
        Me.gddFontColor.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup2, GalleryItemGroup3})
        Me.gddFontColor.Gallery.ImageSize = New System.Drawing.Size(48, 16)
        Me.gddFontColor.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Top
        Me.gddFontColor.Gallery.RowCount = 5
        Me.gddFontColor.Gallery.ShowItemText = True
        Me.gddFontColor.Gallery.SizeMode = DevExpress.XtraBars.Ribbon.GallerySizeMode.Both
        Me.gddFontColor.Name = "gddFontColor"
        Me.gddFontColor.Ribbon = Me.RibbonControl1
        'iStyleSave
        Me.iStyleSave.Caption = "保存样式"
        Me.iStyleSave.Id = 36
        Me.iStyleSave.ImageOptions.LargeImageIndex = 15
        Me.iStyleSave.Name = "iStyleSave"
        'iRef
        Me.iRef.Caption = "安全生产法规"
        Me.iRef.Id = 38
        Me.iRef.ImageOptions.LargeImageIndex = 17
        Me.iRef.Name = "iRef"
        'iWinProj
        Me.iWinProj.BindableChecked = True
        Me.iWinProj.Caption = "工程管理区"
        Me.iWinProj.Checked = True
        Me.iWinProj.Id = 39
        Me.iWinProj.ImageOptions.LargeImageIndex = 25
        Me.iWinProj.Name = "iWinProj"
        'iWinTool
        Me.iWinTool.BindableChecked = True
        Me.iWinTool.Caption = "计算工具箱区"
        Me.iWinTool.Checked = True
        Me.iWinTool.Id = 40
        Me.iWinTool.ImageOptions.LargeImageIndex = 19
        Me.iWinTool.Name = "iWinTool"
        'iWinFangan
        Me.iWinFangan.BindableChecked = True
        Me.iWinFangan.Caption = "施工专项方案区"
        Me.iWinFangan.Checked = True
        Me.iWinFangan.Id = 41
        Me.iWinFangan.ImageOptions.LargeImageIndex = 20
        Me.iWinFangan.Name = "iWinFangan"
        'iWinFastcal
        Me.iWinFastcal.BindableChecked = True
        Me.iWinFastcal.Caption = "快速计算结果区"
        Me.iWinFastcal.Checked = True
        Me.iWinFastcal.Id = 42
        Me.iWinFastcal.ImageOptions.LargeImageIndex = 21
        Me.iWinFastcal.Name = "iWinFastcal"
        Me.iWinFastcal.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        'iPopAddProj
        Me.iPopAddProj.Caption = "新建工程"
        Me.iPopAddProj.Id = 43
        Me.iPopAddProj.ImageOptions.ImageIndex = 30
        Me.iPopAddProj.Name = "iPopAddProj"
        'iPopEditProj
        Me.iPopEditProj.Caption = "修改工程信息"
        Me.iPopEditProj.Id = 44
        Me.iPopEditProj.Name = "iPopEditProj"
        'iPopRenameProj
        Me.iPopRenameProj.Caption = "更改名称"
        Me.iPopRenameProj.Id = 45
        Me.iPopRenameProj.Name = "iPopRenameProj"
        'iPopDelProj
        Me.iPopDelProj.Caption = "删除"
        Me.iPopDelProj.Id = 46
        Me.iPopDelProj.ImageOptions.ImageIndex = 33
        Me.iPopDelProj.Name = "iPopDelProj"
        'iCal
        Me.iCal.Caption = "计算器"
        Me.iCal.Id = 47
        Me.iCal.ImageOptions.LargeImageIndex = 23
        Me.iCal.Name = "iCal"
        'iAppendTab
        Me.iAppendTab.Caption = "附录表"
        Me.iAppendTab.Id = 48
        Me.iAppendTab.ImageOptions.LargeImageIndex = 24
        Me.iAppendTab.Name = "iAppendTab"
        'iRefs
        Me.iRefs.Caption = "施工常用数据"
        Me.iRefs.Id = 49
        Me.iRefs.ImageOptions.LargeImageIndex = 26
        Me.iRefs.Name = "iRefs"
        'iHelp
        Me.iHelp.Caption = "帮助主题"
        Me.iHelp.Id = 50
        Me.iHelp.ImageOptions.LargeImageIndex = 22
        Me.iHelp.Name = "iHelp"
        'iUpload
        Me.iUpload.Caption = "在线升级"
        Me.iUpload.Id = 51
        Me.iUpload.ImageOptions.LargeImageIndex = 27
        Me.iUpload.Name = "iUpload"
        'iNote
        Me.iNote.Caption = "升版说明"
        Me.iNote.Id = 52
        Me.iNote.ImageOptions.LargeImageIndex = 28
        Me.iNote.Name = "iNote"
        'iAbout
        Me.iAbout.Caption = "关于"
        Me.iAbout.Id = 53
        Me.iAbout.ImageOptions.LargeImageIndex = 29
        Me.iAbout.Name = "iAbout"
        'biStyle
        Me.biStyle.Caption = "窗体风格"
        Me.biStyle.Edit = Me.riicStyle
        Me.biStyle.EditWidth = 80
        Me.biStyle.Hint = "窗体风格"
        Me.biStyle.Id = 56
        Me.biStyle.Name = "biStyle"
        'riicStyle
        Me.riicStyle.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.riicStyle.Appearance.Options.UseFont = True
        Me.riicStyle.AutoHeight = False
        Me.riicStyle.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riicStyle.Name = "riicStyle"
        'beScheme
        Me.beScheme.Caption = "  颜色"
        Me.beScheme.Edit = Me.repositoryItemComboBox3
        Me.beScheme.EditWidth = 60
        Me.beScheme.Id = 57
        Me.beScheme.Name = "beScheme"
        'repositoryItemComboBox3
        Me.repositoryItemComboBox3.AutoHeight = False
        Me.repositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemComboBox3.Name = "repositoryItemComboBox3"
        Me.repositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        'iCell
        Me.iCell.Caption = "安全检查表"
        Me.iCell.Id = 58
        Me.iCell.ImageOptions.LargeImageIndex = 31
        Me.iCell.Name = "iCell"
        Me.iCell.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'hyperLinkFENBEVO
        Me.hyperLinkFENBEVO.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.hyperLinkFENBEVO.CanOpenEdit = False
        Me.hyperLinkFENBEVO.Caption = "技术专线：01000000000  QQ交流群：10000001(1群) / 10000002 (2群)    PKPM官网:"
        Me.hyperLinkFENBEVO.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.hyperLinkFENBEVO.Edit = Me.RepositoryItemPictureEdit2
        Me.hyperLinkFENBEVO.EditWidth = 18
        Me.hyperLinkFENBEVO.Id = 59
        Me.hyperLinkFENBEVO.Name = "hyperLinkFENBEVO"
        'RepositoryItemPictureEdit2
        Me.RepositoryItemPictureEdit2.AllowFocused = False
        Me.RepositoryItemPictureEdit2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        'iConColor1
        Me.iConColor1.Caption = "满足要求   "
        Me.iConColor1.Edit = Me.RepositoryItemColorEdit1
        Me.iConColor1.EditWidth = 48
        Me.iConColor1.Id = 61
        Me.iConColor1.Name = "iConColor1"
        Me.iConColor1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.iConColor1.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'RepositoryItemColorEdit1
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        'iConColor2
        Me.iConColor2.Caption = "不满足要求"
        Me.iConColor2.Edit = Me.RepositoryItemColorEdit2
        Me.iConColor2.EditWidth = 48
        Me.iConColor2.Id = 62
        Me.iConColor2.Name = "iConColor2"
        Me.iConColor2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.iConColor2.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'RepositoryItemColorEdit2
        Me.RepositoryItemColorEdit2.AutoHeight = False
        Me.RepositoryItemColorEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit2.Name = "RepositoryItemColorEdit2"
        'iCheckTab
        Me.iCheckTab.Edit = Me.RepositoryItemCheckEdit2
        Me.iCheckTab.EditValue = False
        Me.iCheckTab.EditWidth = 90
        Me.iCheckTab.Id = 65
        Me.iCheckTab.Name = "iCheckTab"
        Me.iCheckTab.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'RepositoryItemCheckEdit2
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.AutoWidth = True
        Me.RepositoryItemCheckEdit2.Caption = "表格计算书"
        Me.RepositoryItemCheckEdit2.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.RepositoryItemCheckEdit2.ImageOptions.Images = Me.imageCollection1
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        'imageCollection1
        Me.imageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.imageCollection1.ImageStream = CType(resources.GetObject("imageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imageCollection1.Images.SetKeyName(10, "CrossReferenceInsert.png")
        Me.imageCollection1.Images.SetKeyName(11, "GroupSourceControlShow.png")
        Me.imageCollection1.Images.SetKeyName(12, "shield.png")
        Me.imageCollection1.Images.SetKeyName(13, "blueprint.png")
        Me.imageCollection1.Images.SetKeyName(14, "document_mark_as_final.png")
        Me.imageCollection1.Images.SetKeyName(15, "save-color.png")
        Me.imageCollection1.Images.SetKeyName(16, "book2.png")
        Me.imageCollection1.Images.SetKeyName(17, "books2.png")
        Me.imageCollection1.Images.SetKeyName(31, "安全检查表.png")
        Me.imageCollection1.Images.SetKeyName(32, "UploadXmlFile.png")
        Me.imageCollection1.Images.SetKeyName(33, "计算参考表.png")
        Me.imageCollection1.Images.SetKeyName(34, "临电.png")
        Me.imageCollection1.Images.SetKeyName(35, "bt-jsj.png")
        Me.imageCollection1.Images.SetKeyName(36, "bt-jd.png")
        'iPopFangAn
        Me.iPopFangAn.Caption = "方案生成"
        Me.iPopFangAn.Id = 66
        Me.iPopFangAn.Name = "iPopFangAn"
        'iPopUpload
        Me.iPopUpload.Caption = "上传..."
        Me.iPopUpload.Id = 67
        Me.iPopUpload.Name = "iPopUpload"
        Me.iPopUpload.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'iProjUpload
        Me.iProjUpload.Caption = "工程上传"
        Me.iProjUpload.Id = 68
        Me.iProjUpload.ImageOptions.ImageIndex = 35
        Me.iProjUpload.ImageOptions.LargeImageIndex = 32
        Me.iProjUpload.Name = "iProjUpload"
        Me.iProjUpload.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        'biLogin
        Me.biLogin.Caption = "管理平台: 未登陆"
        Me.biLogin.Edit = Me.RepositoryItemButtonEdit1
        Me.biLogin.EditWidth = 40
        Me.biLogin.Id = 75
        Me.biLogin.ImageOptions.ImageIndex = 36
        Me.biLogin.ItemAppearance.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.biLogin.ItemAppearance.Hovered.Options.UseFont = True
        Me.biLogin.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.biLogin.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Blue
        Me.biLogin.ItemAppearance.Normal.Options.UseFont = True
        Me.biLogin.ItemAppearance.Normal.Options.UseForeColor = True
        Me.biLogin.Name = "biLogin"
        'RepositoryItemButtonEdit1
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "登陆", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, SerializableAppearanceObject8, SerializableAppearanceObject5, SerializableAppearanceObject6, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        'iDSRef
        Me.iDSRef.Caption = "计算参数表"
        Me.iDSRef.Id = 78
        Me.iDSRef.ImageOptions.LargeImageIndex = 33
        Me.iDSRef.Name = "iDSRef"
        'iElec
        Me.iElec.Caption = "临时用电"
        Me.iElec.Id = 79
        Me.iElec.ImageOptions.LargeImageIndex = 34
        Me.iElec.Name = "iElec"
        'iShop
        Me.iShop.Caption = "官方商城"
        Me.iShop.Id = 110
        Me.iShop.ImageOptions.LargeImageIndex = 36
        Me.iShop.Name = "iShop"
        'iPopCopyProj
        Me.iPopCopyProj.Caption = "复制"
        Me.iPopCopyProj.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.iPopCopyProj.Id = 113
        Me.iPopCopyProj.ImageOptions.ImageIndex = 1
        Me.iPopCopyProj.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C))
        Me.iPopCopyProj.Name = "iPopCopyProj"
        'iPopPasteProj
        Me.iPopPasteProj.Caption = "粘贴"
        Me.iPopPasteProj.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.iPopPasteProj.Id = 114
        Me.iPopPasteProj.ImageOptions.ImageIndex = 8
        Me.iPopPasteProj.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V))
        Me.iPopPasteProj.Name = "iPopPasteProj"
        'iBookSelect
        Me.iBookSelect.Caption = "显式/隐式"
        Me.iBookSelect.Edit = Me.RepositoryItemCheckEdit3
        Me.iBookSelect.EditValue = True
        Me.iBookSelect.Id = 117
        Me.iBookSelect.ImageOptions.LargeImageIndex = 10
        Me.iBookSelect.Name = "iBookSelect"
        Me.iBookSelect.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'RepositoryItemCheckEdit3
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        'RP1
        Me.RP1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup2, Me.RibbonPageGroup9, Me.RibbonPageGroup6})
        Me.RP1.ImageOptions.Image = My.Resources.Resources.文件
        Me.RP1.Name = "RP1"
        Me.RP1.Text = "文件"
        'RibbonPageGroup1
        Me.RibbonPageGroup1.ItemLinks.Add(Me.idNew)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iOpen)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iAdd)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.idSave)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iSave)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iSaveAs)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup1.Text = "文件管理"
        'RibbonPageGroup4
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iImport)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iProjUpload)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iInfo)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.ShowCaptionButton = False
        Me.RibbonPageGroup4.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup4.Text = "工程管理"
        'RibbonPageGroup5
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iTextStyle, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iFont)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iFontColor)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iConColor1)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iConColor2)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iStyleSave)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup5.Text = "计算书设置"
        'RibbonPageGroup2
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iElec)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iDanger)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iGraph)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iEmerg)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iRef)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iCell)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iDSRef)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iJSJ)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.iShop)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.RibbonPageGroup2.Text = "安全助手"
        'iJSJ
        Me.iJSJ.Caption = "复杂脚手架"
        Me.iJSJ.Id = 80
        Me.iJSJ.ImageOptions.LargeImageIndex = 35
        Me.iJSJ.Name = "iJSJ"
        ToolTipTitleItem1.Appearance.Image = My.Resources.Resources.bt_jsj
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.ImageOptions.Image = My.Resources.Resources.bt_jsj
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.iJSJ.SuperTip = SuperToolTip1
        'RibbonPageGroup9
        Me.RibbonPageGroup9.ItemLinks.Add(Me.iCheckTab)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.ShowCaptionButton = False
        Me.RibbonPageGroup9.Text = "计算书格式"
        Me.RibbonPageGroup9.Visible = False
        'RibbonPageGroup6
        Me.RibbonPageGroup6.ItemLinks.Add(Me.iExit, True)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        'RP2
        Me.RP2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7})
        Me.RP2.ImageOptions.Image = My.Resources.Resources.工具
        Me.RP2.Name = "RP2"
        Me.RP2.Text = "工具"
        'RibbonPageGroup7
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iCal)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iAppendTab)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iRefs)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        'RP3
        Me.RP3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.RP3.ImageOptions.Image = My.Resources.Resources.窗口
        Me.RP3.Name = "RP3"
        Me.RP3.Text = "窗口"
        'RibbonPageGroup3
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinProj)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinTool)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinFangan)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinFastcal)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "窗口布局设置"
        'RP4
        Me.RP4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8})
        Me.RP4.ImageOptions.Image = My.Resources.Resources.帮助
        Me.RP4.Name = "RP4"
        Me.RP4.Text = "帮助"
        'RibbonPageGroup8
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iHelp)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iUpload)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iNote)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iAbout)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iBookSelect)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.ShowCaptionButton = False
        'RepositoryItemCheckEdit1
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        'RepositoryItemComboBox1
        Me.RepositoryItemComboBox1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"标题 1", "标题 2", "标题 3", "正文", "结论"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        'RepositoryItemFontEdit1
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        'RepositoryItemTextEdit2
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        'RepositoryItemTextEdit3
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        'RepositoryItemTextEdit4
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        'RepositoryItemPopupContainerEdit1
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        'RepositoryItemPictureEdit1
        Me.RepositoryItemPictureEdit1.AllowFocused = False
        Me.RepositoryItemPictureEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.PictureAlignment = System.Drawing.ContentAlignment.MiddleLeft
        'ribbonStatusBar1
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siPosition)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siModified, True)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siDocName, True)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.hyperLinkFENBEVO)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.BarEditItem1)
        Me.ribbonStatusBar1.Location = New System.Drawing.Point(0, 499)
        Me.ribbonStatusBar1.Name = "ribbonStatusBar1"
        Me.ribbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.ribbonStatusBar1.Size = New System.Drawing.Size(976, 25)
        'siPosition
        Me.siPosition.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siPosition.Id = 0
        Me.siPosition.Name = "siPosition"
        'siModified
        Me.siModified.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siModified.Id = 1
        Me.siModified.Name = "siModified"
        Me.siModified.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        'siDocName
        Me.siDocName.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siDocName.Id = 2
        Me.siDocName.Name = "siDocName"
        'BarEditItem1
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.BarEditItem1.CanOpenEdit = False
        Me.BarEditItem1.Edit = Me.RepositoryItemPictureEdit1
        Me.BarEditItem1.EditWidth = 100
        Me.BarEditItem1.Id = 92
        Me.BarEditItem1.Name = "BarEditItem1"
        'DockFangAn
        Me.DockFangAn.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockFangAn.Appearance.Options.UseBackColor = True
        Me.DockFangAn.Controls.Add(Me.ControlContainer3)
        Me.DockFangAn.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockFangAn.ID = New System.Guid("e2a07654-eed6-43d2-b6f6-72fb412ec3cc")
        Me.DockFangAn.Location = New System.Drawing.Point(0, 189)
        Me.DockFangAn.Name = "DockFangAn"
        Me.DockFangAn.Options.ShowMaximizeButton = False
        Me.DockFangAn.OriginalSize = New System.Drawing.Size(161, 182)
        Me.DockFangAn.SavedSizeFactor = 0.0R
        Me.DockFangAn.Size = New System.Drawing.Size(161, 182)
        Me.DockFangAn.Text = "安全施工专项方案"
        'ControlContainer3
        Me.ControlContainer3.Controls.Add(Me.LstFangAn)
        Me.ControlContainer3.Location = New System.Drawing.Point(5, 25)
        Me.ControlContainer3.Name = "ControlContainer3"
        Me.ControlContainer3.Size = New System.Drawing.Size(152, 153)
        Me.ControlContainer3.TabIndex = 0
        'LstFangAn
        Me.LstFangAn.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstFangAn.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.LightSkyBlue
        Me.LstFangAn.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Blue
        Me.LstFangAn.Appearance.FocusedCell.Options.UseBackColor = True
        Me.LstFangAn.Appearance.FocusedCell.Options.UseForeColor = True
        Me.LstFangAn.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LstFangAn.Appearance.TreeLine.Options.UseBackColor = True
        Me.LstFangAn.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstFangAn.Appearance.VertLine.Options.UseBackColor = True
        Me.LstFangAn.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TColFAID, Me.TColFAName, Me.TColFAPID, Me.TColFAType})
        Me.LstFangAn.CustomizationFormBounds = New System.Drawing.Rectangle(1101, 388, 266, 250)
        Me.LstFangAn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstFangAn.Location = New System.Drawing.Point(0, 0)
        Me.LstFangAn.Name = "LstFangAn"
        Me.LstFangAn.BeginUnboundLoad()
        Me.LstFangAn.AppendNode(New Object() {"方案", Nothing, Nothing, Nothing}, -1, 0, 1, -1)
        Me.LstFangAn.EndUnboundLoad()
        Me.LstFangAn.OptionsBehavior.Editable = False
        Me.LstFangAn.OptionsBehavior.PopulateServiceColumns = True
        Me.LstFangAn.OptionsView.ShowColumns = False
        Me.LstFangAn.OptionsView.ShowHorzLines = False
        Me.LstFangAn.OptionsView.ShowIndicator = False
        Me.LstFangAn.OptionsView.ShowVertLines = False
        Me.LstFangAn.SelectImageList = Me.ImageList2
        Me.LstFangAn.Size = New System.Drawing.Size(152, 153)
        Me.LstFangAn.TabIndex = 12
        'TColFAID
        Me.TColFAID.Caption = "TreeListColumn1"
        Me.TColFAID.FieldName = "mid"
        Me.TColFAID.Name = "TColFAID"
        'TColFAName
        Me.TColFAName.Caption = "方案名称"
        Me.TColFAName.FieldName = "mname"
        Me.TColFAName.MinWidth = 77
        Me.TColFAName.Name = "TColFAName"
        Me.TColFAName.Visible = True
        Me.TColFAName.VisibleIndex = 0
        Me.TColFAName.Width = 93
        'TColFAPID
        Me.TColFAPID.Caption = "TreeListColumn2"
        Me.TColFAPID.FieldName = "pmenuid"
        Me.TColFAPID.Name = "TColFAPID"
        'TColFAType
        Me.TColFAType.Caption = "TreeListColumn3"
        Me.TColFAType.FieldName = "mtype"
        Me.TColFAType.Name = "TColFAType"
        'ImageList2
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "f-c")
        Me.ImageList2.Images.SetKeyName(1, "f-o")
        Me.ImageList2.Images.SetKeyName(2, "f")
        Me.ImageList2.Images.SetKeyName(3, "h")
        Me.ImageList2.Images.SetKeyName(4, "FUN.png")
        'panelContainer1
        Me.panelContainer1.Controls.Add(Me.DockProj)
        Me.panelContainer1.Controls.Add(Me.DockToolBox)
        Me.panelContainer1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.panelContainer1.ID = New System.Guid("a3b0ad8c-f342-4621-82a0-ef36603cf42c")
        Me.panelContainer1.Location = New System.Drawing.Point(0, 128)
        Me.panelContainer1.Name = "panelContainer1"
        Me.panelContainer1.OriginalSize = New System.Drawing.Size(312, 9556)
        Me.panelContainer1.SavedSizeFactor = 0.0R
        Me.panelContainer1.Size = New System.Drawing.Size(312, 371)
        Me.panelContainer1.Text = "panelContainer1"
        'DockProj
        Me.DockProj.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockProj.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockProj.Appearance.Options.UseBackColor = True
        Me.DockProj.Appearance.Options.UseFont = True
        Me.DockProj.Controls.Add(Me.ControlContainer1)
        Me.DockProj.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockProj.ID = New System.Guid("23c957fa-4f90-4d41-bfad-0482fb4daba3")
        Me.DockProj.Location = New System.Drawing.Point(0, 0)
        Me.DockProj.Name = "DockProj"
        Me.DockProj.Options.ShowMaximizeButton = False
        Me.DockProj.OriginalSize = New System.Drawing.Size(221, 185)
        Me.DockProj.SavedSizeFactor = 0.0R
        Me.DockProj.Size = New System.Drawing.Size(312, 185)
        Me.DockProj.Text = "工程管理"
        'ControlContainer1
        Me.ControlContainer1.Controls.Add(Me.lstPro)
        Me.ControlContainer1.Location = New System.Drawing.Point(4, 25)
        Me.ControlContainer1.Name = "ControlContainer1"
        Me.ControlContainer1.Size = New System.Drawing.Size(303, 155)
        Me.ControlContainer1.TabIndex = 0
        'lstPro
        Me.lstPro.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.lstPro.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.lstPro.Appearance.Empty.Options.UseBackColor = True
        Me.lstPro.Appearance.Empty.Options.UseFont = True
        Me.lstPro.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.lstPro.Appearance.EvenRow.BorderColor = System.Drawing.Color.Ivory
        Me.lstPro.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.EvenRow.Options.UseBackColor = True
        Me.lstPro.Appearance.EvenRow.Options.UseBorderColor = True
        Me.lstPro.Appearance.EvenRow.Options.UseFont = True
        Me.lstPro.Appearance.EvenRow.Options.UseForeColor = True
        Me.lstPro.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstPro.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.LightSkyBlue
        Me.lstPro.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Blue
        Me.lstPro.Appearance.FocusedCell.Options.UseBackColor = True
        Me.lstPro.Appearance.FocusedCell.Options.UseForeColor = True
        Me.lstPro.Appearance.FocusedCell.Options.UseTextOptions = True
        Me.lstPro.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lstPro.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.lstPro.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.lstPro.Appearance.FocusedRow.Options.UseBackColor = True
        Me.lstPro.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.lstPro.Appearance.FocusedRow.Options.UseFont = True
        Me.lstPro.Appearance.FocusedRow.Options.UseForeColor = True
        Me.lstPro.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.FooterPanel.Options.UseBackColor = True
        Me.lstPro.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.lstPro.Appearance.FooterPanel.Options.UseForeColor = True
        Me.lstPro.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.GroupButton.Options.UseBackColor = True
        Me.lstPro.Appearance.GroupButton.Options.UseBorderColor = True
        Me.lstPro.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lstPro.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lstPro.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.GroupFooter.Options.UseBackColor = True
        Me.lstPro.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.lstPro.Appearance.GroupFooter.Options.UseForeColor = True
        Me.lstPro.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lstPro.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lstPro.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.lstPro.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.lstPro.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.lstPro.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lstPro.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.lstPro.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstPro.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.lstPro.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.lstPro.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.lstPro.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.HorzLine.Options.UseBackColor = True
        Me.lstPro.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.lstPro.Appearance.OddRow.BorderColor = System.Drawing.Color.Ivory
        Me.lstPro.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.OddRow.Options.UseBackColor = True
        Me.lstPro.Appearance.OddRow.Options.UseBorderColor = True
        Me.lstPro.Appearance.OddRow.Options.UseFont = True
        Me.lstPro.Appearance.OddRow.Options.UseForeColor = True
        Me.lstPro.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.lstPro.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.lstPro.Appearance.Preview.Options.UseFont = True
        Me.lstPro.Appearance.Preview.Options.UseForeColor = True
        Me.lstPro.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.lstPro.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.lstPro.Appearance.Row.Options.UseBackColor = True
        Me.lstPro.Appearance.Row.Options.UseForeColor = True
        Me.lstPro.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.lstPro.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.Yellow
        Me.lstPro.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstPro.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lstPro.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Maroon
        Me.lstPro.Appearance.SelectedRow.Options.UseBackColor = True
        Me.lstPro.Appearance.SelectedRow.Options.UseBorderColor = True
        Me.lstPro.Appearance.SelectedRow.Options.UseFont = True
        Me.lstPro.Appearance.SelectedRow.Options.UseForeColor = True
        Me.lstPro.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lstPro.Appearance.TreeLine.Options.UseBackColor = True
        Me.lstPro.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lstPro.Appearance.VertLine.Options.UseBackColor = True
        Me.lstPro.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TLColProjName, Me.TLColProjTag})
        Me.lstPro.CustomizationFormBounds = New System.Drawing.Rectangle(35, 219, 250, 200)
        Me.lstPro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPro.Location = New System.Drawing.Point(0, 0)
        Me.lstPro.Name = "lstPro"
        Me.lstPro.BeginUnboundLoad()
        Me.lstPro.AppendNode(New Object() {Nothing, Nothing}, -1)
        Me.lstPro.EndUnboundLoad()
        Me.lstPro.OptionsBehavior.Editable = False
        Me.lstPro.OptionsView.ShowColumns = False
        Me.lstPro.OptionsView.ShowHorzLines = False
        Me.lstPro.OptionsView.ShowIndicator = False
        Me.lstPro.OptionsView.ShowVertLines = False
        Me.lstPro.SelectImageList = Me.ImageList2
        Me.lstPro.Size = New System.Drawing.Size(303, 155)
        Me.lstPro.TabIndex = 25
        'TLColProjName
        Me.TLColProjName.Caption = "工程名称"
        Me.TLColProjName.FieldName = "工程名称"
        Me.TLColProjName.MinWidth = 75
        Me.TLColProjName.Name = "TLColProjName"
        Me.TLColProjName.OptionsColumn.AllowEdit = False
        Me.TLColProjName.OptionsColumn.AllowMove = False
        Me.TLColProjName.Visible = True
        Me.TLColProjName.VisibleIndex = 0
        Me.TLColProjName.Width = 138
        'TLColProjTag
        Me.TLColProjTag.Caption = "key"
        Me.TLColProjTag.FieldName = "key"
        Me.TLColProjTag.Name = "TLColProjTag"
        'DockToolBox
        Me.DockToolBox.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockToolBox.Appearance.Options.UseBackColor = True
        Me.DockToolBox.Controls.Add(Me.ControlContainer2)
        Me.DockToolBox.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockToolBox.FloatSize = New System.Drawing.Size(200, 176)
        Me.DockToolBox.FloatVertical = True
        Me.DockToolBox.ID = New System.Guid("c4b22439-014f-4861-beb0-0fdcfc015c89")
        Me.DockToolBox.Location = New System.Drawing.Point(0, 185)
        Me.DockToolBox.Name = "DockToolBox"
        Me.DockToolBox.Options.ShowMaximizeButton = False
        Me.DockToolBox.OriginalSize = New System.Drawing.Size(221, 186)
        Me.DockToolBox.SavedSizeFactor = 0.0R
        Me.DockToolBox.Size = New System.Drawing.Size(312, 186)
        Me.DockToolBox.Text = "安全计算工具箱"
        'ControlContainer2
        Me.ControlContainer2.Controls.Add(Me.LstMenu)
        Me.ControlContainer2.Location = New System.Drawing.Point(4, 25)
        Me.ControlContainer2.Name = "ControlContainer2"
        Me.ControlContainer2.Size = New System.Drawing.Size(303, 157)
        Me.ControlContainer2.TabIndex = 0
        'LstMenu
        Me.LstMenu.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.LstMenu.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.LstMenu.Appearance.Empty.Options.UseBackColor = True
        Me.LstMenu.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.LstMenu.Appearance.EvenRow.BorderColor = System.Drawing.Color.Ivory
        Me.LstMenu.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.EvenRow.Options.UseBackColor = True
        Me.LstMenu.Appearance.EvenRow.Options.UseBorderColor = True
        Me.LstMenu.Appearance.EvenRow.Options.UseForeColor = True
        Me.LstMenu.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstMenu.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.LightSkyBlue
        Me.LstMenu.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Blue
        Me.LstMenu.Appearance.FocusedCell.Options.UseBackColor = True
        Me.LstMenu.Appearance.FocusedCell.Options.UseForeColor = True
        Me.LstMenu.Appearance.FocusedCell.Options.UseTextOptions = True
        Me.LstMenu.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LstMenu.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.LstMenu.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.LstMenu.Appearance.FocusedRow.Options.UseBackColor = True
        Me.LstMenu.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.LstMenu.Appearance.FocusedRow.Options.UseFont = True
        Me.LstMenu.Appearance.FocusedRow.Options.UseForeColor = True
        Me.LstMenu.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.FooterPanel.Options.UseBackColor = True
        Me.LstMenu.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.LstMenu.Appearance.FooterPanel.Options.UseForeColor = True
        Me.LstMenu.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.GroupButton.Options.UseBackColor = True
        Me.LstMenu.Appearance.GroupButton.Options.UseBorderColor = True
        Me.LstMenu.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LstMenu.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LstMenu.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.GroupFooter.Options.UseBackColor = True
        Me.LstMenu.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.LstMenu.Appearance.GroupFooter.Options.UseForeColor = True
        Me.LstMenu.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LstMenu.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LstMenu.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.LstMenu.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.LstMenu.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.LstMenu.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LstMenu.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.LstMenu.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstMenu.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.LstMenu.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.LstMenu.Appearance.HideSelectionRow.Options.UseFont = True
        Me.LstMenu.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.LstMenu.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.HorzLine.Options.UseBackColor = True
        Me.LstMenu.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.LstMenu.Appearance.OddRow.BorderColor = System.Drawing.Color.Ivory
        Me.LstMenu.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.OddRow.Options.UseBackColor = True
        Me.LstMenu.Appearance.OddRow.Options.UseBorderColor = True
        Me.LstMenu.Appearance.OddRow.Options.UseForeColor = True
        Me.LstMenu.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.LstMenu.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.LstMenu.Appearance.Preview.Options.UseFont = True
        Me.LstMenu.Appearance.Preview.Options.UseForeColor = True
        Me.LstMenu.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.LstMenu.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.LstMenu.Appearance.Row.Options.UseBackColor = True
        Me.LstMenu.Appearance.Row.Options.UseForeColor = True
        Me.LstMenu.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.LstMenu.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.Yellow
        Me.LstMenu.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LstMenu.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LstMenu.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Maroon
        Me.LstMenu.Appearance.SelectedRow.Options.UseBackColor = True
        Me.LstMenu.Appearance.SelectedRow.Options.UseBorderColor = True
        Me.LstMenu.Appearance.SelectedRow.Options.UseFont = True
        Me.LstMenu.Appearance.SelectedRow.Options.UseForeColor = True
        Me.LstMenu.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LstMenu.Appearance.TreeLine.Options.UseBackColor = True
        Me.LstMenu.Appearance.TreeLine.Options.UseFont = True
        Me.LstMenu.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LstMenu.Appearance.VertLine.Options.UseBackColor = True
        Me.LstMenu.Appearance.VertLine.Options.UseFont = True
        Me.LstMenu.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TLColID, Me.TLColName, Me.TLColPid, Me.TLColType})
        Me.LstMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstMenu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstMenu.Location = New System.Drawing.Point(0, 0)
        Me.LstMenu.Name = "LstMenu"
        Me.LstMenu.BeginUnboundLoad()
        Me.LstMenu.AppendNode(New Object() {"主功能", Nothing, Nothing, Nothing}, -1, -1, 0, -1)
        Me.LstMenu.EndUnboundLoad()
        Me.LstMenu.OptionsBehavior.Editable = False
        Me.LstMenu.OptionsFind.AlwaysVisible = True
        Me.LstMenu.OptionsFind.ExpandNodesOnIncrementalSearch = True
        Me.LstMenu.OptionsFind.FindDelay = 200
        Me.LstMenu.OptionsFind.FindMode = DevExpress.XtraTreeList.FindMode.Always
        Me.LstMenu.OptionsFind.FindNullPrompt = "请输入查询关键字..."
        Me.LstMenu.OptionsFind.ShowClearButton = False
        Me.LstMenu.OptionsFind.ShowCloseButton = False
        Me.LstMenu.OptionsFind.ShowFindButton = False
        Me.LstMenu.OptionsView.ShowColumns = False
        Me.LstMenu.OptionsView.ShowHorzLines = False
        Me.LstMenu.OptionsView.ShowIndicator = False
        Me.LstMenu.OptionsView.ShowVertLines = False
        Me.LstMenu.SelectImageList = Me.ImageList2
        Me.LstMenu.Size = New System.Drawing.Size(303, 157)
        Me.LstMenu.TabIndex = 14
        'TLColID
        Me.TLColID.Caption = "功能id"
        Me.TLColID.FieldName = "mid"
        Me.TLColID.Name = "TLColID"
        'TLColName
        Me.TLColName.Caption = "功能名称"
        Me.TLColName.FieldName = "mname"
        Me.TLColName.MinWidth = 59
        Me.TLColName.Name = "TLColName"
        Me.TLColName.Visible = True
        Me.TLColName.VisibleIndex = 0
        'TLColPid
        Me.TLColPid.Caption = "父功能id"
        Me.TLColPid.FieldName = "pmenuid"
        Me.TLColPid.Name = "TLColPid"
        'TLColType
        Me.TLColType.Caption = "功能type"
        Me.TLColType.FieldName = "mtype"
        Me.TLColType.Name = "TLColType"
        'DockFastCal
        Me.DockFastCal.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockFastCal.Appearance.Options.UseBackColor = True
        Me.DockFastCal.Controls.Add(Me.ControlContainer4)
        Me.DockFastCal.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockFastCal.FloatVertical = True
        Me.DockFastCal.ID = New System.Guid("c8fbb690-fd8b-476b-a835-9a9997cee4cf")
        Me.DockFastCal.Location = New System.Drawing.Point(312, 397)
        Me.DockFastCal.Name = "DockFastCal"
        Me.DockFastCal.Options.ShowMaximizeButton = False
        Me.DockFastCal.OriginalSize = New System.Drawing.Size(200, 102)
        Me.DockFastCal.SavedSizeFactor = 0.0R
        Me.DockFastCal.Size = New System.Drawing.Size(503, 102)
        Me.DockFastCal.Text = "快速计算"
        'ControlContainer4
        Me.ControlContainer4.Controls.Add(Me.BookFast)
        Me.ControlContainer4.Location = New System.Drawing.Point(4, 26)
        Me.ControlContainer4.Name = "ControlContainer4"
        Me.ControlContainer4.Size = New System.Drawing.Size(495, 72)
        Me.ControlContainer4.TabIndex = 0
        'BookFast
        Me.BookFast.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BookFast.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookFast.Location = New System.Drawing.Point(0, 0)
        Me.BookFast.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BookFast.Name = "BookFast"
        Me.BookFast.Size = New System.Drawing.Size(495, 72)
        Me.BookFast.TabIndex = 0
        'ToolTip
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 2000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 20
        'ImageList1
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Black
        Me.ImageList1.Images.SetKeyName(0, "new.png")
        Me.ImageList1.Images.SetKeyName(1, "open.png")
        Me.ImageList1.Images.SetKeyName(2, "Save.png")
        Me.ImageList1.Images.SetKeyName(3, "SaveAs.png")
        Me.ImageList1.Images.SetKeyName(4, "import.png")
        Me.ImageList1.Images.SetKeyName(5, "info.png")
        Me.ImageList1.Images.SetKeyName(6, "exit.png")
        Me.ImageList1.Images.SetKeyName(7, "样式设置.ico")
        Me.ImageList1.Images.SetKeyName(8, "Cal.png")
        Me.ImageList1.Images.SetKeyName(9, "Tab.png")
        Me.ImageList1.Images.SetKeyName(10, "book.png")
        Me.ImageList1.Images.SetKeyName(11, "Database.png")
        Me.ImageList1.Images.SetKeyName(12, "保存设置.ico")
        Me.ImageList1.Images.SetKeyName(13, "帮助主题.ico")
        Me.ImageList1.Images.SetKeyName(14, "gc.png")
        Me.ImageList1.Images.SetKeyName(15, "upload.png")
        Me.ImageList1.Images.SetKeyName(16, "关于.ico")
        Me.ImageList1.Images.SetKeyName(17, "addproj.bmp")
        Me.ImageList1.Images.SetKeyName(18, "文件.png")
        Me.ImageList1.Images.SetKeyName(19, "工具.png")
        Me.ImageList1.Images.SetKeyName(20, "窗口.png")
        Me.ImageList1.Images.SetKeyName(21, "i.png")
        'PopupMenu1
        Me.PopupMenu1.ItemLinks.Add(Me.iPopAddProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopEditProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopRenameProj, True)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopCopyProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopPasteProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopDelProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopFangAn, True)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopUpload)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        'Timer1
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 600000
        'XtraTabbedMdiManager1
        Me.XtraTabbedMdiManager1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.Appearance.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderHotTracked.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.PageClient.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.PageClient.Options.UseFont = True
        Me.XtraTabbedMdiManager1.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeaderAndOnMouseHover
        Me.XtraTabbedMdiManager1.FloatOnDoubleClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabbedMdiManager1.FloatOnDrag = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabbedMdiManager1.Images = Me.imageCollection2
        Me.XtraTabbedMdiManager1.MdiParent = Me
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'AlertControl1
        Me.AlertControl1.FormMaxCount = 1
        Me.AlertControl1.Images = Me.ImageList1
        Me.AlertControl1.ShowToolTips = False
        'bgFont
        Me.bgFont.Caption = "Font"
        Me.bgFont.Id = 0
        Me.bgFont.Name = "bgFont"
        'imageCollection3
        Me.imageCollection3.ImageSize = New System.Drawing.Size(15, 15)
        Me.imageCollection3.ImageStream = CType(resources.GetObject("imageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        'lstCulcuNote
        Me.lstCulcuNote.Location = New System.Drawing.Point(223, 282)
        Me.lstCulcuNote.Name = "lstCulcuNote"
        Me.lstCulcuNote.Size = New System.Drawing.Size(319, 65)
        Me.lstCulcuNote.SmallImageList = Me.ImageList2
        Me.lstCulcuNote.TabIndex = 29
        Me.lstCulcuNote.UseCompatibleStateImageBehavior = False
        Me.lstCulcuNote.View = System.Windows.Forms.View.List
        Me.lstCulcuNote.Visible = False
        'DefaultLookAndFeel1
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Blue"
        'frmMainDev
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(976, 524)
        Me.Controls.Add(Me.lstCulcuNote)
        Me.Controls.Add(Me.popupControlContainer1)
        Me.Controls.Add(Me.pccAppMenu)
        Me.Controls.Add(Me.DockFastCal)
        Me.Controls.Add(Me.panelContainer1)
        Me.Controls.Add(Me.panelContainer2)
        Me.Controls.Add(Me.ribbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMainDev"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PKPM建筑施工安全设施计算软件"
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelContainer2.ResumeLayout(False)
        Me.DockMessg.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmAppMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pccAppMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pccAppMenu.ResumeLayout(False)
        CType(Me.pcAppMenuFileLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gddFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gddFontColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riicStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockFangAn.ResumeLayout(False)
        Me.ControlContainer3.ResumeLayout(False)
        CType(Me.LstFangAn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelContainer1.ResumeLayout(False)
        Me.DockProj.ResumeLayout(False)
        Me.ControlContainer1.ResumeLayout(False)
        CType(Me.lstPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockToolBox.ResumeLayout(False)
        Me.ControlContainer2.ResumeLayout(False)
        CType(Me.LstMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockFastCal.ResumeLayout(False)
        Me.ControlContainer4.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
