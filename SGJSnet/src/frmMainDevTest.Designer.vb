Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Partial Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItemGroup2 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItemGroup3 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainDevTest))
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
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
        Me.riicStyle = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.repositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.iCell = New DevExpress.XtraBars.BarButtonItem()
        Me.hyperLinkPKPM = New DevExpress.XtraBars.BarEditItem()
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
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.iDSRef = New DevExpress.XtraBars.BarButtonItem()
        Me.iElec = New DevExpress.XtraBars.BarButtonItem()
        Me.iShop = New DevExpress.XtraBars.BarButtonItem()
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
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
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
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockFastCal.SuspendLayout()
        Me.ControlContainer4.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockFastCal})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "news")
        Me.ImageList3.Images.SetKeyName(1, "news1")
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.pmAppMain
        Me.RibbonControl1.ApplicationButtonText = Nothing
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.imageCollection2
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.idNew, Me.iDanger, Me.iOpen, Me.iGraph, Me.BarButtonSaveAs, Me.iEmerg, Me.iImport, Me.iAdd, Me.idSave, Me.iSave, Me.iSaveAs, Me.iInfo, Me.iTextStyle, Me.iFont, Me.beiFontSize, Me.bbiFontColorPopup1, Me.iFontColor, Me.iExit, Me.iStyleSave, Me.iRef, Me.iWinProj, Me.iWinTool, Me.iWinFangan, Me.iWinFastcal, Me.iPopAddProj, Me.iPopEditProj, Me.iPopRenameProj, Me.iPopDelProj, Me.iCal, Me.iAppendTab, Me.iRefs, Me.iHelp, Me.iUpload, Me.iNote, Me.iAbout, Me.iCell, Me.hyperLinkPKPM, Me.iConColor1, Me.iConColor2, Me.iCheckTab, Me.iPopFangAn, Me.iPopUpload, Me.iProjUpload, Me.iDSRef, Me.iElec, Me.iShop})
        Me.RibbonControl1.LargeImages = Me.imageCollection1
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 112
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.RibbonControl1.ExpandCollapseItem)
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RP1, Me.RP2, Me.RP3, Me.RP4})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemFontEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemSpinEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemButtonEdit1, Me.RepositoryItemTextEdit4, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemComboBox2, Me.RepositoryItemPictureEdit1, Me.riicStyle, Me.repositoryItemComboBox3, Me.RepositoryItemPictureEdit2, Me.RepositoryItemColorEdit1, Me.RepositoryItemColorEdit2, Me.RepositoryItemCheckEdit2})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(1435, 128)
        Me.RibbonControl1.StatusBar = Me.ribbonStatusBar1
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.RibbonControl1.TransparentEditors = True
        '
        'pmAppMain
        '
        Me.pmAppMain.ItemLinks.Add(Me.idNew)
        Me.pmAppMain.ItemLinks.Add(Me.iOpen)
        Me.pmAppMain.ItemLinks.Add(Me.idSave, True)
        Me.pmAppMain.ItemLinks.Add(Me.iExit, True)
        Me.pmAppMain.Name = "pmAppMain"
        Me.pmAppMain.Ribbon = Me.RibbonControl1
        Me.pmAppMain.RightPaneControlContainer = Me.pccAppMenu
        Me.pmAppMain.ShowRightPane = True
        '
        'idNew
        '
        Me.idNew.Caption = "新建"
        Me.idNew.DropDownControl = Me.pmNew
        Me.idNew.Id = 0
        Me.idNew.ImageIndex = 6
        Me.idNew.LargeImageIndex = 0
        Me.idNew.Name = "idNew"
        '
        'pmNew
        '
        Me.pmNew.Name = "pmNew"
        Me.pmNew.Ribbon = Me.RibbonControl1
        '
        'iOpen
        '
        Me.iOpen.Caption = "打开..."
        Me.iOpen.Description = "打开PKPM安全计算文件"
        Me.iOpen.Hint = "打开PKPM安全计算文件"
        Me.iOpen.Id = 2
        Me.iOpen.ImageIndex = 7
        Me.iOpen.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys))
        Me.iOpen.LargeImageIndex = 9
        Me.iOpen.Name = "iOpen"
        Me.iOpen.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'idSave
        '
        Me.idSave.Caption = "保存"
        Me.idSave.Description = "保存PKPM安全计算文件"
        Me.idSave.Hint = "保存PKPM安全计算文件"
        Me.idSave.Id = 15
        Me.idSave.ImageIndex = 10
        Me.idSave.LargeImageIndex = 7
        Me.idSave.Name = "idSave"
        Me.idSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'iExit
        '
        Me.iExit.Caption = "退出"
        Me.iExit.Id = 31
        Me.iExit.ImageIndex = 22
        Me.iExit.LargeImageIndex = 1
        Me.iExit.Name = "iExit"
        '
        'pccAppMenu
        '
        Me.pccAppMenu.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pccAppMenu.Controls.Add(Me.pcAppMenuFileLabels)
        Me.pccAppMenu.Controls.Add(Me.labelControl1)
        Me.pccAppMenu.Controls.Add(Me.panelControl1)
        Me.pccAppMenu.Location = New System.Drawing.Point(260, 149)
        Me.pccAppMenu.Name = "pccAppMenu"
        Me.pccAppMenu.Ribbon = Me.RibbonControl1
        Me.pccAppMenu.Size = New System.Drawing.Size(372, 174)
        Me.pccAppMenu.TabIndex = 18
        Me.pccAppMenu.Visible = False
        '
        'pcAppMenuFileLabels
        '
        Me.pcAppMenuFileLabels.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcAppMenuFileLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcAppMenuFileLabels.Location = New System.Drawing.Point(12, 20)
        Me.pcAppMenuFileLabels.Name = "pcAppMenuFileLabels"
        Me.pcAppMenuFileLabels.Size = New System.Drawing.Size(360, 154)
        Me.pcAppMenuFileLabels.TabIndex = 2
        '
        'labelControl1
        '
        Me.labelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.labelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.labelControl1.LineLocation = DevExpress.XtraEditors.LineLocation.Left
        Me.labelControl1.LineVisible = True
        Me.labelControl1.Location = New System.Drawing.Point(12, 0)
        Me.labelControl1.Name = "labelControl1"
        Me.labelControl1.Size = New System.Drawing.Size(360, 20)
        Me.labelControl1.TabIndex = 0
        Me.labelControl1.Text = "最近打开文件:"
        '
        'panelControl1
        '
        Me.panelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelControl1.Location = New System.Drawing.Point(0, 0)
        Me.panelControl1.Name = "panelControl1"
        Me.panelControl1.Size = New System.Drawing.Size(12, 174)
        Me.panelControl1.TabIndex = 1
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imageCollection2.Images.SetKeyName(29, "CrossReferenceInsert.png")
        Me.imageCollection2.Images.SetKeyName(30, "popadd.png")
        Me.imageCollection2.Images.SetKeyName(31, "PropertySheet.png")
        Me.imageCollection2.Images.SetKeyName(32, "mdi.png")
        Me.imageCollection2.Images.SetKeyName(34, "dayreport.bmp")
        Me.imageCollection2.Images.SetKeyName(35, "UploadProj.png")
        Me.imageCollection2.Images.SetKeyName(36, "登陆16.png")
        '
        'iDanger
        '
        Me.iDanger.Caption = "危险源控制"
        Me.iDanger.Id = 1
        Me.iDanger.LargeImageIndex = 12
        Me.iDanger.Name = "iDanger"
        Me.iDanger.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.iDanger.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'iGraph
        '
        Me.iGraph.Caption = "节点详图集"
        Me.iGraph.Id = 4
        Me.iGraph.LargeImageIndex = 13
        Me.iGraph.Name = "iGraph"
        Me.iGraph.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonSaveAs
        '
        Me.BarButtonSaveAs.Caption = "另存为"
        Me.BarButtonSaveAs.Id = 6
        Me.BarButtonSaveAs.Name = "BarButtonSaveAs"
        '
        'iEmerg
        '
        Me.iEmerg.Caption = "应急预案"
        Me.iEmerg.Id = 7
        Me.iEmerg.LargeImageIndex = 14
        Me.iEmerg.Name = "iEmerg"
        Me.iEmerg.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'iImport
        '
        Me.iImport.Caption = "导入工程"
        Me.iImport.Description = "从其他文件中导入工程"
        Me.iImport.Hint = "从其他文件中导入工程"
        Me.iImport.Id = 12
        Me.iImport.ImageIndex = 29
        Me.iImport.LargeImageIndex = 10
        Me.iImport.Name = "iImport"
        Me.iImport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'iAdd
        '
        Me.iAdd.Caption = "增加工程"
        Me.iAdd.Id = 13
        Me.iAdd.ImageIndex = 30
        Me.iAdd.Name = "iAdd"
        Me.iAdd.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'iSave
        '
        Me.iSave.Caption = "保存"
        Me.iSave.Description = "保存"
        Me.iSave.Hint = "保存"
        Me.iSave.Id = 16
        Me.iSave.ImageIndex = 10
        Me.iSave.LargeImageIndex = 7
        Me.iSave.Name = "iSave"
        '
        'iSaveAs
        '
        Me.iSaveAs.Caption = "另存为..."
        Me.iSaveAs.Description = "另存为"
        Me.iSaveAs.Hint = "另存为"
        Me.iSaveAs.Id = 17
        Me.iSaveAs.ImageIndex = 21
        Me.iSaveAs.LargeImageIndex = 2
        Me.iSaveAs.Name = "iSaveAs"
        '
        'iInfo
        '
        Me.iInfo.Caption = "工程信息"
        Me.iInfo.Description = "工程基本信息"
        Me.iInfo.Hint = "工程基本信息"
        Me.iInfo.Id = 18
        Me.iInfo.ImageIndex = 31
        Me.iInfo.LargeImageIndex = 11
        Me.iInfo.Name = "iInfo"
        Me.iInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'iTextStyle
        '
        Me.iTextStyle.AutoHideEdit = False
        Me.iTextStyle.Caption = "计算书样式"
        Me.iTextStyle.Edit = Me.RepositoryItemComboBox2
        Me.iTextStyle.EditValue = My.Resources.Resource1.pkpmcn
        Me.iTextStyle.Id = 19
        Me.iTextStyle.Name = "iTextStyle"
        Me.iTextStyle.Width = 80
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Minus)})
        Me.RepositoryItemComboBox2.HideSelection = False
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"标题1", "标题2", "标题3", "正文", "结论"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'iFont
        '
        Me.iFont.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iFont.Caption = "  计算书样式字体..."
        Me.iFont.DropDownControl = Me.gddFont
        Me.iFont.Id = 23
        Me.iFont.ImageIndex = 4
        Me.iFont.Name = "iFont"
        Me.iFont.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'gddFont
        '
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
        '
        'beiFontSize
        '
        Me.beiFontSize.Caption = "标题文字"
        Me.beiFontSize.Edit = Me.RepositoryItemSpinEdit1
        Me.beiFontSize.Id = 24
        Me.beiFontSize.Name = "beiFontSize"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Mask.EditMask = "N00"
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {1638, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'bbiFontColorPopup1
        '
        Me.bbiFontColorPopup1.ActAsDropDown = True
        Me.bbiFontColorPopup1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.bbiFontColorPopup1.Caption = "样式颜色"
        Me.bbiFontColorPopup1.Description = "样式颜色"
        Me.bbiFontColorPopup1.DropDownControl = Me.popupControlContainer1
        Me.bbiFontColorPopup1.Id = 27
        Me.bbiFontColorPopup1.Name = "bbiFontColorPopup1"
        '
        'popupControlContainer1
        '
        Me.popupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popupControlContainer1.Location = New System.Drawing.Point(710, 222)
        Me.popupControlContainer1.Name = "popupControlContainer1"
        Me.popupControlContainer1.Size = New System.Drawing.Size(0, 0)
        Me.popupControlContainer1.TabIndex = 23
        Me.popupControlContainer1.Visible = False
        '
        'iFontColor
        '
        Me.iFontColor.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iFontColor.Caption = "  计算书样式颜色   "
        Me.iFontColor.DropDownControl = Me.gddFontColor
        Me.iFontColor.Id = 30
        Me.iFontColor.ImageIndex = 5
        Me.iFontColor.Name = "iFontColor"
        Me.iFontColor.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'gddFontColor
        '
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.gddFontColor.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gddFontColor.Gallery.FilterCaption = "All Colors"
        Me.gddFontColor.Gallery.FixedImageSize = False
        GalleryItemGroup2.Caption = "Web颜色"
        GalleryItemGroup3.Caption = "System颜色"
        Me.gddFontColor.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup2, GalleryItemGroup3})
        Me.gddFontColor.Gallery.ImageSize = New System.Drawing.Size(48, 16)
        Me.gddFontColor.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Right
        Me.gddFontColor.Gallery.RowCount = 5
        Me.gddFontColor.Gallery.ShowItemText = True
        Me.gddFontColor.Gallery.SizeMode = DevExpress.XtraBars.Ribbon.GallerySizeMode.Both
        Me.gddFontColor.Name = "gddFontColor"
        Me.gddFontColor.Ribbon = Me.RibbonControl1
        '
        'iStyleSave
        '
        Me.iStyleSave.Caption = "保存样式"
        Me.iStyleSave.Id = 36
        Me.iStyleSave.LargeImageIndex = 15
        Me.iStyleSave.Name = "iStyleSave"
        '
        'iRef
        '
        Me.iRef.Caption = "安全生产法规"
        Me.iRef.Id = 38
        Me.iRef.LargeImageIndex = 17
        Me.iRef.Name = "iRef"
        '
        'iWinProj
        '
        Me.iWinProj.Caption = "工程管理区"
        Me.iWinProj.Checked = True
        Me.iWinProj.Id = 39
        Me.iWinProj.LargeImageIndex = 25
        Me.iWinProj.Name = "iWinProj"
        '
        'iWinTool
        '
        Me.iWinTool.Caption = "计算工具箱区"
        Me.iWinTool.Checked = True
        Me.iWinTool.Id = 40
        Me.iWinTool.LargeImageIndex = 19
        Me.iWinTool.Name = "iWinTool"
        '
        'iWinFangan
        '
        Me.iWinFangan.Caption = "施工专项方案区"
        Me.iWinFangan.Checked = True
        Me.iWinFangan.Id = 41
        Me.iWinFangan.LargeImageIndex = 20
        Me.iWinFangan.Name = "iWinFangan"
        '
        'iWinFastcal
        '
        Me.iWinFastcal.Caption = "快速计算结果区"
        Me.iWinFastcal.Checked = True
        Me.iWinFastcal.Id = 42
        Me.iWinFastcal.LargeImageIndex = 21
        Me.iWinFastcal.Name = "iWinFastcal"
        Me.iWinFastcal.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'iPopAddProj
        '
        Me.iPopAddProj.Caption = "新建工程"
        Me.iPopAddProj.Id = 43
        Me.iPopAddProj.ImageIndex = 30
        Me.iPopAddProj.Name = "iPopAddProj"
        '
        'iPopEditProj
        '
        Me.iPopEditProj.Caption = "修改工程信息"
        Me.iPopEditProj.Id = 44
        Me.iPopEditProj.Name = "iPopEditProj"
        '
        'iPopRenameProj
        '
        Me.iPopRenameProj.Caption = "更改名称"
        Me.iPopRenameProj.Id = 45
        Me.iPopRenameProj.Name = "iPopRenameProj"
        '
        'iPopDelProj
        '
        Me.iPopDelProj.Caption = "删除"
        Me.iPopDelProj.Id = 46
        Me.iPopDelProj.ImageIndex = 33
        Me.iPopDelProj.Name = "iPopDelProj"
        '
        'iCal
        '
        Me.iCal.Caption = "计算器"
        Me.iCal.Id = 47
        Me.iCal.LargeImageIndex = 23
        Me.iCal.Name = "iCal"
        '
        'iAppendTab
        '
        Me.iAppendTab.Caption = "附录表"
        Me.iAppendTab.Id = 48
        Me.iAppendTab.LargeImageIndex = 24
        Me.iAppendTab.Name = "iAppendTab"
        '
        'iRefs
        '
        Me.iRefs.Caption = "施工常用数据"
        Me.iRefs.Id = 49
        Me.iRefs.LargeImageIndex = 26
        Me.iRefs.Name = "iRefs"
        '
        'iHelp
        '
        Me.iHelp.Caption = "帮助主题"
        Me.iHelp.Id = 50
        Me.iHelp.LargeImageIndex = 22
        Me.iHelp.Name = "iHelp"
        '
        'iUpload
        '
        Me.iUpload.Caption = "在线升级"
        Me.iUpload.Id = 51
        Me.iUpload.LargeImageIndex = 27
        Me.iUpload.Name = "iUpload"
        '
        'iNote
        '
        Me.iNote.Caption = "升版说明"
        Me.iNote.Id = 52
        Me.iNote.LargeImageIndex = 28
        Me.iNote.Name = "iNote"
        '
        'iAbout
        '
        Me.iAbout.Caption = "关于"
        Me.iAbout.Id = 53
        Me.iAbout.LargeImageIndex = 29
        Me.iAbout.Name = "iAbout"
        '
        'riicStyle
        '
        Me.riicStyle.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.riicStyle.Appearance.Options.UseFont = True
        Me.riicStyle.AutoHeight = False
        Me.riicStyle.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riicStyle.Name = "riicStyle"
        '
        'repositoryItemComboBox3
        '
        Me.repositoryItemComboBox3.AutoHeight = False
        Me.repositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemComboBox3.Name = "repositoryItemComboBox3"
        Me.repositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'iCell
        '
        Me.iCell.Caption = "安全检查表"
        Me.iCell.Id = 58
        Me.iCell.LargeImageIndex = 31
        Me.iCell.Name = "iCell"
        Me.iCell.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'hyperLinkPKPM
        '
        Me.hyperLinkPKPM.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.hyperLinkPKPM.CanOpenEdit = False
        Me.hyperLinkPKPM.Caption = "PKPM施工软件－技术专线：010-00000000  QQ交流群：100000001 / 100000002"
        Me.hyperLinkPKPM.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.hyperLinkPKPM.Edit = Me.RepositoryItemPictureEdit2
        Me.hyperLinkPKPM.Id = 59
        Me.hyperLinkPKPM.Name = "hyperLinkPKPM"
        Me.hyperLinkPKPM.Width = 18
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.AllowFocused = False
        Me.RepositoryItemPictureEdit2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'iConColor1
        '
        Me.iConColor1.Caption = "满足要求   "
        Me.iConColor1.Edit = Me.RepositoryItemColorEdit1
        Me.iConColor1.Id = 61
        Me.iConColor1.Name = "iConColor1"
        Me.iConColor1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.iConColor1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.iConColor1.Width = 40
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'iConColor2
        '
        Me.iConColor2.Caption = "不满足要求"
        Me.iConColor2.Edit = Me.RepositoryItemColorEdit2
        Me.iConColor2.Id = 62
        Me.iConColor2.Name = "iConColor2"
        Me.iConColor2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.iConColor2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.iConColor2.Width = 40
        '
        'RepositoryItemColorEdit2
        '
        Me.RepositoryItemColorEdit2.AutoHeight = False
        Me.RepositoryItemColorEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit2.Name = "RepositoryItemColorEdit2"
        '
        'iCheckTab
        '
        Me.iCheckTab.Edit = Me.RepositoryItemCheckEdit2
        Me.iCheckTab.EditValue = False
        Me.iCheckTab.Id = 65
        Me.iCheckTab.Name = "iCheckTab"
        Me.iCheckTab.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.iCheckTab.Width = 90
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.AutoWidth = True
        Me.RepositoryItemCheckEdit2.Caption = "表格计算书"
        Me.RepositoryItemCheckEdit2.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.RepositoryItemCheckEdit2.Images = Me.imageCollection1
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'imageCollection1
        '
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
        '
        'iPopFangAn
        '
        Me.iPopFangAn.Caption = "方案生成"
        Me.iPopFangAn.Id = 66
        Me.iPopFangAn.Name = "iPopFangAn"
        '
        'iPopUpload
        '
        Me.iPopUpload.Caption = "上传..."
        Me.iPopUpload.Id = 67
        Me.iPopUpload.Name = "iPopUpload"
        Me.iPopUpload.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'iProjUpload
        '
        Me.iProjUpload.Caption = "工程上传"
        Me.iProjUpload.Id = 68
        Me.iProjUpload.ImageIndex = 35
        Me.iProjUpload.LargeImageIndex = 32
        Me.iProjUpload.Name = "iProjUpload"
        Me.iProjUpload.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "登陆", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, My.Resources.Resource1.pkpmcn, Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'iDSRef
        '
        Me.iDSRef.Caption = "计算参数表"
        Me.iDSRef.Id = 78
        Me.iDSRef.LargeImageIndex = 33
        Me.iDSRef.Name = "iDSRef"
        '
        'iElec
        '
        Me.iElec.Caption = "临时用电"
        Me.iElec.Id = 79
        Me.iElec.LargeImageIndex = 34
        Me.iElec.Name = "iElec"
        '
        'iShop
        '
        Me.iShop.Caption = "官方商城"
        Me.iShop.Id = 110
        Me.iShop.LargeGlyph = My.Resources.Resources.bt_jd
        Me.iShop.Name = "iShop"
        '
        'RP1
        '
        Me.RP1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup2, Me.RibbonPageGroup9, Me.RibbonPageGroup6})
        Me.RP1.Image = My.Resources.Resources.文件
        Me.RP1.Name = "RP1"
        Me.RP1.Text = "文件"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.AllowMinimize = False
        Me.RibbonPageGroup1.ItemLinks.Add(Me.idNew)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iOpen)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iAdd)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.idSave)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iSave)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.iSaveAs)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "文件管理"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowMinimize = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iImport)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iProjUpload)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.iInfo)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.ShowCaptionButton = False
        Me.RibbonPageGroup4.Text = "工程管理"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.AllowMinimize = False
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iTextStyle, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iFont)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iFontColor)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iConColor1)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iConColor2)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.iStyleSave)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "计算书设置"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.AllowMinimize = False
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
        Me.RibbonPageGroup2.Text = "安全助手"
        '
        'iJSJ
        '
        Me.iJSJ.Caption = "复杂脚手架"
        Me.iJSJ.Id = 80
        Me.iJSJ.LargeGlyph = My.Resources.Resources.bt_jsj
        Me.iJSJ.LargeImageIndex = 18
        Me.iJSJ.Name = "iJSJ"
        ToolTipTitleItem3.Appearance.Image = My.Resources.Resources.bt_jsj
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.Image = My.Resources.Resources.bt_jsj
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        Me.iJSJ.SuperTip = SuperToolTip3
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.iCheckTab)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.ShowCaptionButton = False
        Me.RibbonPageGroup9.Text = "计算书格式"
        Me.RibbonPageGroup9.Visible = False
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.iExit, True)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        '
        'RP2
        '
        Me.RP2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7})
        Me.RP2.Image = My.Resources.Resources.工具
        Me.RP2.Name = "RP2"
        Me.RP2.Text = "工具"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iCal)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iAppendTab)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.iRefs)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        '
        'RP3
        '
        Me.RP3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.RP3.Image = My.Resources.Resources.窗口
        Me.RP3.Name = "RP3"
        Me.RP3.Text = "窗口"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinProj)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinTool)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinFangan)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.iWinFastcal)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "窗口布局设置"
        '
        'RP4
        '
        Me.RP4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8})
        Me.RP4.Image = My.Resources.Resources.帮助
        Me.RP4.Name = "RP4"
        Me.RP4.Text = "帮助"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iHelp)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iUpload)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iNote)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.iAbout)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.ShowCaptionButton = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"标题 1", "标题 2", "标题 3", "正文", "结论"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.AllowFocused = False
        Me.RepositoryItemPictureEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'ribbonStatusBar1
        '
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siPosition)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siModified, True)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.siDocName, True)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.hyperLinkPKPM)
        Me.ribbonStatusBar1.ItemLinks.Add(Me.BarEditItem1)
        Me.ribbonStatusBar1.Location = New System.Drawing.Point(0, 538)
        Me.ribbonStatusBar1.Name = "ribbonStatusBar1"
        Me.ribbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.ribbonStatusBar1.Size = New System.Drawing.Size(1435, 25)
        '
        'siPosition
        '
        Me.siPosition.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siPosition.Id = 0
        Me.siPosition.Name = "siPosition"
        '
        'siModified
        '
        Me.siModified.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siModified.Id = 1
        Me.siModified.Name = "siModified"
        Me.siModified.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'siDocName
        '
        Me.siDocName.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siDocName.Id = 2
        Me.siDocName.Name = "siDocName"
        Me.siDocName.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.BarEditItem1.CanOpenEdit = False
        Me.BarEditItem1.Edit = Me.RepositoryItemPictureEdit1
        Me.BarEditItem1.Id = 92
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 130
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "f-c")
        Me.ImageList2.Images.SetKeyName(1, "f-o")
        Me.ImageList2.Images.SetKeyName(2, "f")
        Me.ImageList2.Images.SetKeyName(3, "h")
        '
        'DockFastCal
        '
        Me.DockFastCal.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DockFastCal.Appearance.Options.UseBackColor = True
        Me.DockFastCal.Controls.Add(Me.ControlContainer4)
        Me.DockFastCal.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockFastCal.FloatVertical = True
        Me.DockFastCal.ID = New System.Guid("c8fbb690-fd8b-476b-a835-9a9997cee4cf")
        Me.DockFastCal.Location = New System.Drawing.Point(0, 419)
        Me.DockFastCal.Name = "DockFastCal"
        Me.DockFastCal.Options.ShowMaximizeButton = False
        Me.DockFastCal.OriginalSize = New System.Drawing.Size(200, 119)
        Me.DockFastCal.Size = New System.Drawing.Size(1435, 119)
        Me.DockFastCal.Text = "快速计算"
        '
        'ControlContainer4
        '
        Me.ControlContainer4.Controls.Add(Me.BookFast)
        Me.ControlContainer4.Location = New System.Drawing.Point(4, 25)
        Me.ControlContainer4.Name = "ControlContainer4"
        Me.ControlContainer4.Size = New System.Drawing.Size(1427, 90)
        Me.ControlContainer4.TabIndex = 0
        '
        'BookFast
        '
        Me.BookFast.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BookFast.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BookFast.Location = New System.Drawing.Point(0, 0)
        Me.BookFast.Name = "BookFast"
        Me.BookFast.Size = New System.Drawing.Size(1427, 90)
        Me.BookFast.TabIndex = 0
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 2000
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 20
        '
        'ImageList1
        '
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
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.iPopAddProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopEditProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopRenameProj, True)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopDelProj)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopFangAn)
        Me.PopupMenu1.ItemLinks.Add(Me.iPopUpload)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 600000
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeaderAndOnMouseHover
        Me.XtraTabbedMdiManager1.FloatOnDoubleClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabbedMdiManager1.FloatOnDrag = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabbedMdiManager1.Images = Me.imageCollection2
        Me.XtraTabbedMdiManager1.MdiParent = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AlertControl1
        '
        Me.AlertControl1.FormMaxCount = 1
        Me.AlertControl1.Images = Me.ImageList1
        Me.AlertControl1.ShowToolTips = False
        '
        'bgFont
        '
        Me.bgFont.Caption = "Font"
        Me.bgFont.Id = 0
        Me.bgFont.Name = "bgFont"
        '
        'imageCollection3
        '
        Me.imageCollection3.ImageSize = New System.Drawing.Size(15, 15)
        Me.imageCollection3.ImageStream = CType(resources.GetObject("imageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'lstCulcuNote
        '
        Me.lstCulcuNote.Location = New System.Drawing.Point(260, 329)
        Me.lstCulcuNote.Name = "lstCulcuNote"
        Me.lstCulcuNote.Size = New System.Drawing.Size(372, 75)
        Me.lstCulcuNote.SmallImageList = Me.ImageList2
        Me.lstCulcuNote.TabIndex = 29
        Me.lstCulcuNote.UseCompatibleStateImageBehavior = False
        Me.lstCulcuNote.View = System.Windows.Forms.View.List
        Me.lstCulcuNote.Visible = False
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Blue"
        '
        'frmMainDevTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1435, 563)
        Me.Controls.Add(Me.lstCulcuNote)
        Me.Controls.Add(Me.popupControlContainer1)
        Me.Controls.Add(Me.pccAppMenu)
        Me.Controls.Add(Me.DockFastCal)
        Me.Controls.Add(Me.ribbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Name = "frmMainDevTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PKPM建筑施工安全设施计算软件"
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockFastCal.ResumeLayout(False)
        Me.ControlContainer4.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
