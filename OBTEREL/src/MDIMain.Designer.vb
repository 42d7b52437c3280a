Partial Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Dim GalleryItemGroup2 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Me.ssbStatus = New System.Windows.Forms.StatusStrip
        Me._ssbStatus_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._ssbStatus_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsStatusLabelpkpm = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsStatusLabeltel = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsStatusLabelqq = New System.Windows.Forms.ToolStripStatusLabel
        Me.Toolbar2 = New System.Windows.Forms.ToolStrip
        Me.打开 = New System.Windows.Forms.ToolStripButton
        Me.保存 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.打印 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdBack1 = New System.Windows.Forms.ToolStripButton
        Me.NodeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextAddNode = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextCopyNode = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPasteNode = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextDelNode = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextProperty = New System.Windows.Forms.ToolStripMenuItem
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.imgBackground = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PicContainer = New System.Windows.Forms.Panel
        Me.trnNode = New System.Windows.Forms.TreeView
        Me.ImgTree = New System.Windows.Forms.ImageList(Me.components)
        Me.lstCulcuNote = New System.Windows.Forms.ListView
        Me.XtraTabMain = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.Pkpmzpx1 = New OBTEREL.PKPMZPX
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Pkpmgx1 = New OBTEREL.PKPMGX
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.Pkpmfpx1 = New OBTEREL.PKPMFPX
        Me.pccBottom = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.sbExit = New DevExpress.XtraEditors.SimpleButton
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.pmAppMain = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.idNew = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFileNew = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFileOpen = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFileSave = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFileSaveAs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuContent = New DevExpress.XtraBars.BarButtonItem
        Me.pccAppMenu = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.pcAppMenuFileLabels = New DevExpress.XtraEditors.PanelControl
        Me.labelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.panelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.iUndo = New DevExpress.XtraBars.BarButtonItem
        Me.iReplace = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.iClose = New DevExpress.XtraBars.BarButtonItem
        Me.iPrint = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFileExit = New DevExpress.XtraBars.BarButtonItem
        Me.iCut = New DevExpress.XtraBars.BarButtonItem
        Me.iCopy = New DevExpress.XtraBars.BarButtonItem
        Me.iPaste = New DevExpress.XtraBars.BarButtonItem
        Me.iClear = New DevExpress.XtraBars.BarButtonItem
        Me.iSelectAll = New DevExpress.XtraBars.BarButtonItem
        Me.iFind = New DevExpress.XtraBars.BarButtonItem
        Me.iFont = New DevExpress.XtraBars.BarButtonItem
        Me.iBullets = New DevExpress.XtraBars.BarButtonItem
        Me.iProtected = New DevExpress.XtraBars.BarButtonItem
        Me.iWeb = New DevExpress.XtraBars.BarButtonItem
        Me.iBold = New DevExpress.XtraBars.BarButtonItem
        Me.iItalic = New DevExpress.XtraBars.BarButtonItem
        Me.iUnderline = New DevExpress.XtraBars.BarButtonItem
        Me.iAlignLeft = New DevExpress.XtraBars.BarButtonItem
        Me.iCenter = New DevExpress.XtraBars.BarButtonItem
        Me.iAlignRight = New DevExpress.XtraBars.BarButtonItem
        Me.iFontColor = New DevExpress.XtraBars.BarButtonItem
        Me.siPosition = New DevExpress.XtraBars.BarButtonItem
        Me.siModified = New DevExpress.XtraBars.BarButtonItem
        Me.siDocName = New DevExpress.XtraBars.BarStaticItem
        Me.bgFontStyle = New DevExpress.XtraBars.BarButtonGroup
        Me.bgAlign = New DevExpress.XtraBars.BarButtonGroup
        Me.bgFont = New DevExpress.XtraBars.BarButtonGroup
        Me.bgBullets = New DevExpress.XtraBars.BarButtonGroup
        Me.sbiPaste = New DevExpress.XtraBars.BarSubItem
        Me.iPasteSpecial = New DevExpress.XtraBars.BarButtonItem
        Me.sbiFind = New DevExpress.XtraBars.BarSubItem
        Me.iLargeUndo = New DevExpress.XtraBars.BarLargeButtonItem
        Me.iTemplate = New DevExpress.XtraBars.BarButtonItem
        Me.iPaintStyle = New DevExpress.XtraBars.BarButtonItem
        Me.rgbiSkins = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.beiFontSize = New DevExpress.XtraBars.BarEditItem
        Me.rgbiFont = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.bbiFontColorPopup = New DevExpress.XtraBars.BarButtonItem
        Me.rgbiFontColor = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.biStyle = New DevExpress.XtraBars.BarEditItem
        Me.editButtonGroup = New DevExpress.XtraBars.BarButtonGroup
        Me.beScheme = New DevExpress.XtraBars.BarEditItem
        Me.mnuOpenOld3 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuProjOpt = New DevExpress.XtraBars.BarButtonItem
        Me.mnuPrjInfo = New DevExpress.XtraBars.BarButtonItem
        Me.mnuEG = New DevExpress.XtraBars.BarButtonItem
        Me.mnuDevPara = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAddNode = New DevExpress.XtraBars.BarButtonItem
        Me.mnuDelNode = New DevExpress.XtraBars.BarButtonItem
        Me.mnuProperty = New DevExpress.XtraBars.BarButtonItem
        Me.mnuDes = New DevExpress.XtraBars.BarButtonItem
        Me.mnuCodeAll = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart1 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart2 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart3 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart4 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart5 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart6 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart7 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart8 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart9 = New DevExpress.XtraBars.BarButtonItem
        Me.CodePart10 = New DevExpress.XtraBars.BarButtonItem
        Me.tab1 = New DevExpress.XtraBars.BarButtonItem
        Me.tab2 = New DevExpress.XtraBars.BarButtonItem
        Me.tab3 = New DevExpress.XtraBars.BarButtonItem
        Me.tab4 = New DevExpress.XtraBars.BarButtonItem
        Me.tab5 = New DevExpress.XtraBars.BarButtonItem
        Me.tab6 = New DevExpress.XtraBars.BarButtonItem
        Me.tab7 = New DevExpress.XtraBars.BarButtonItem
        Me.tab8 = New DevExpress.XtraBars.BarButtonItem
        Me.tab9 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuUpdateInfo = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAbout = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup
        Me.BarButtonShop = New DevExpress.XtraBars.BarButtonItem
        Me.mnuCopyNode = New DevExpress.XtraBars.BarButtonItem
        Me.mnuPasteNode = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonPKPM = New DevExpress.XtraBars.BarButtonItem
        Me.imageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RibbonPage7 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.FileManage = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup19 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup20 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.mnuEdit = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup22 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup18 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage8 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup23 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.mnuCode = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage9 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage10 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup16 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.在线购买 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.imageCollection3 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ssbStatus.SuspendLayout()
        Me.Toolbar2.SuspendLayout()
        Me.NodeContextMenu.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PicContainer.SuspendLayout()
        CType(Me.XtraTabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabMain.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.pccBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pccBottom.SuspendLayout()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmAppMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pccAppMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pccAppMenu.SuspendLayout()
        CType(Me.pcAppMenuFileLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ssbStatus
        '
        Me.ssbStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._ssbStatus_Panel1, Me._ssbStatus_Panel2, Me.tsStatusLabelpkpm, Me.tsStatusLabeltel, Me.tsStatusLabelqq})
        Me.ssbStatus.Location = New System.Drawing.Point(0, 582)
        Me.ssbStatus.Name = "ssbStatus"
        Me.ssbStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.ssbStatus.Size = New System.Drawing.Size(1073, 29)
        Me.ssbStatus.TabIndex = 26
        '
        '_ssbStatus_Panel1
        '
        Me._ssbStatus_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._ssbStatus_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._ssbStatus_Panel1.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me._ssbStatus_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._ssbStatus_Panel1.Name = "_ssbStatus_Panel1"
        Me._ssbStatus_Panel1.Size = New System.Drawing.Size(4, 29)
        Me._ssbStatus_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_ssbStatus_Panel2
        '
        Me._ssbStatus_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._ssbStatus_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._ssbStatus_Panel2.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me._ssbStatus_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._ssbStatus_Panel2.Name = "_ssbStatus_Panel2"
        Me._ssbStatus_Panel2.Size = New System.Drawing.Size(363, 29)
        Me._ssbStatus_Panel2.Spring = True
        Me._ssbStatus_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsStatusLabelpkpm
        '
        Me.tsStatusLabelpkpm.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsStatusLabelpkpm.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsStatusLabelpkpm.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.tsStatusLabelpkpm.Name = "tsStatusLabelpkpm"
        Me.tsStatusLabelpkpm.Size = New System.Drawing.Size(177, 24)
        Me.tsStatusLabelpkpm.Text = "官方网址：www.vendor.example"
        Me.tsStatusLabelpkpm.ToolTipText = "点击进入PKPM官网"
        '
        'tsStatusLabeltel
        '
        Me.tsStatusLabeltel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsStatusLabeltel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsStatusLabeltel.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.tsStatusLabeltel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tsStatusLabeltel.Image = CType(resources.GetObject("tsStatusLabeltel.Image"), System.Drawing.Image)
        Me.tsStatusLabeltel.Name = "tsStatusLabeltel"
        Me.tsStatusLabeltel.Size = New System.Drawing.Size(227, 24)
        Me.tsStatusLabeltel.Text = "技术服务专线：13800000000   "
        Me.tsStatusLabeltel.ToolTipText = "欢迎来电咨询"
        '
        'tsStatusLabelqq
        '
        Me.tsStatusLabelqq.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsStatusLabelqq.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsStatusLabelqq.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.tsStatusLabelqq.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tsStatusLabelqq.Image = CType(resources.GetObject("tsStatusLabelqq.Image"), System.Drawing.Image)
        Me.tsStatusLabelqq.Name = "tsStatusLabelqq"
        Me.tsStatusLabelqq.Size = New System.Drawing.Size(285, 24)
        Me.tsStatusLabelqq.Text = "技术交流QQ群：100000001/100000002"
        Me.tsStatusLabelqq.ToolTipText = "有问题请随时联系我们"
        '
        'Toolbar2
        '
        Me.Toolbar2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开, Me.保存, Me.ToolStripSeparator3, Me.打印, Me.ToolStripSeparator4, Me.cmdBack1})
        Me.Toolbar2.Location = New System.Drawing.Point(0, 230)
        Me.Toolbar2.Name = "Toolbar2"
        Me.Toolbar2.Padding = New System.Windows.Forms.Padding(0, 0, 1, 2)
        Me.Toolbar2.Size = New System.Drawing.Size(1370, 26)
        Me.Toolbar2.TabIndex = 29
        Me.Toolbar2.Text = "Toolbar2"
        Me.Toolbar2.Visible = False
        '
        '打开
        '
        Me.打开.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.打开.Image = CType(resources.GetObject("打开.Image"), System.Drawing.Image)
        Me.打开.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打开.Name = "打开"
        Me.打开.Size = New System.Drawing.Size(23, 21)
        Me.打开.Text = "ToolStripButton2"
        Me.打开.ToolTipText = "打开"
        '
        '保存
        '
        Me.保存.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.保存.Image = CType(resources.GetObject("保存.Image"), System.Drawing.Image)
        Me.保存.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.保存.Name = "保存"
        Me.保存.Size = New System.Drawing.Size(23, 21)
        Me.保存.Text = "ToolStripButton3"
        Me.保存.ToolTipText = "保存"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 24)
        '
        '打印
        '
        Me.打印.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.打印.Image = CType(resources.GetObject("打印.Image"), System.Drawing.Image)
        Me.打印.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打印.Name = "打印"
        Me.打印.Size = New System.Drawing.Size(23, 21)
        Me.打印.Text = "ToolStripButton4"
        Me.打印.ToolTipText = "打印"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 24)
        '
        'cmdBack1
        '
        Me.cmdBack1.Image = CType(resources.GetObject("cmdBack1.Image"), System.Drawing.Image)
        Me.cmdBack1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBack1.Name = "cmdBack1"
        Me.cmdBack1.Size = New System.Drawing.Size(52, 21)
        Me.cmdBack1.Text = "返回"
        '
        'NodeContextMenu
        '
        Me.NodeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextAddNode, Me.ContextCopyNode, Me.ContextPasteNode, Me.ContextDelNode, Me.ToolStripSeparator5, Me.ContextProperty})
        Me.NodeContextMenu.Name = "NodeContextMenu"
        Me.NodeContextMenu.Size = New System.Drawing.Size(170, 120)
        '
        'ContextAddNode
        '
        Me.ContextAddNode.Image = CType(resources.GetObject("ContextAddNode.Image"), System.Drawing.Image)
        Me.ContextAddNode.Name = "ContextAddNode"
        Me.ContextAddNode.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ContextAddNode.Size = New System.Drawing.Size(169, 22)
        Me.ContextAddNode.Text = "增加节点"
        '
        'ContextCopyNode
        '
        Me.ContextCopyNode.Image = CType(resources.GetObject("ContextCopyNode.Image"), System.Drawing.Image)
        Me.ContextCopyNode.Name = "ContextCopyNode"
        Me.ContextCopyNode.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ContextCopyNode.Size = New System.Drawing.Size(169, 22)
        Me.ContextCopyNode.Text = "复制节点"
        '
        'ContextPasteNode
        '
        Me.ContextPasteNode.Image = CType(resources.GetObject("ContextPasteNode.Image"), System.Drawing.Image)
        Me.ContextPasteNode.Name = "ContextPasteNode"
        Me.ContextPasteNode.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ContextPasteNode.Size = New System.Drawing.Size(169, 22)
        Me.ContextPasteNode.Text = "粘贴节点"
        '
        'ContextDelNode
        '
        Me.ContextDelNode.Image = CType(resources.GetObject("ContextDelNode.Image"), System.Drawing.Image)
        Me.ContextDelNode.Name = "ContextDelNode"
        Me.ContextDelNode.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ContextDelNode.Size = New System.Drawing.Size(169, 22)
        Me.ContextDelNode.Text = "删除节点"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'ContextProperty
        '
        Me.ContextProperty.Image = CType(resources.GetObject("ContextProperty.Image"), System.Drawing.Image)
        Me.ContextProperty.Name = "ContextProperty"
        Me.ContextProperty.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ContextProperty.Size = New System.Drawing.Size(169, 22)
        Me.ContextProperty.Text = "节点属性"
        '
        'CommonDialog1Open
        '
        Me.CommonDialog1Open.FileName = "CommonDialog1Open"
        '
        'imgBackground
        '
        Me.imgBackground.ImageStream = CType(resources.GetObject("imgBackground.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBackground.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBackground.Images.SetKeyName(0, "01728.ico")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 230)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplitContainer1.Panel1.Controls.Add(Me.PicContainer)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.BackgroundImage = CType(resources.GetObject("SplitContainer1.Panel2.BackgroundImage"), System.Drawing.Image)
        Me.SplitContainer1.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplitContainer1.Panel2.Controls.Add(Me.XtraTabMain)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pccBottom)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pccAppMenu)
        Me.SplitContainer1.Size = New System.Drawing.Size(1073, 352)
        Me.SplitContainer1.SplitterDistance = 209
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 39
        '
        'PicContainer
        '
        Me.PicContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PicContainer.Controls.Add(Me.trnNode)
        Me.PicContainer.Controls.Add(Me.lstCulcuNote)
        Me.PicContainer.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicContainer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicContainer.Location = New System.Drawing.Point(0, 0)
        Me.PicContainer.Name = "PicContainer"
        Me.PicContainer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicContainer.Size = New System.Drawing.Size(207, 350)
        Me.PicContainer.TabIndex = 32
        Me.PicContainer.TabStop = True
        '
        'trnNode
        '
        Me.trnNode.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.trnNode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trnNode.ContextMenuStrip = Me.NodeContextMenu
        Me.trnNode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trnNode.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trnNode.FullRowSelect = True
        Me.trnNode.ImageIndex = 0
        Me.trnNode.ImageList = Me.ImgTree
        Me.trnNode.Indent = 25
        Me.trnNode.ItemHeight = 25
        Me.trnNode.Location = New System.Drawing.Point(0, 0)
        Me.trnNode.Name = "trnNode"
        Me.trnNode.SelectedImageIndex = 0
        Me.trnNode.ShowNodeToolTips = True
        Me.trnNode.Size = New System.Drawing.Size(207, 350)
        Me.trnNode.TabIndex = 17
        '
        'ImgTree
        '
        Me.ImgTree.ImageStream = CType(resources.GetObject("ImgTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgTree.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgTree.Images.SetKeyName(0, "0.png")
        Me.ImgTree.Images.SetKeyName(1, "1.png")
        Me.ImgTree.Images.SetKeyName(2, "2.png")
        Me.ImgTree.Images.SetKeyName(3, "3.png")
        Me.ImgTree.Images.SetKeyName(4, "4.png")
        '
        'lstCulcuNote
        '
        Me.lstCulcuNote.BackColor = System.Drawing.SystemColors.Window
        Me.lstCulcuNote.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCulcuNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstCulcuNote.LabelEdit = True
        Me.lstCulcuNote.Location = New System.Drawing.Point(166, 764)
        Me.lstCulcuNote.Name = "lstCulcuNote"
        Me.lstCulcuNote.Size = New System.Drawing.Size(170, 135)
        Me.lstCulcuNote.TabIndex = 15
        Me.lstCulcuNote.UseCompatibleStateImageBehavior = False
        Me.lstCulcuNote.View = System.Windows.Forms.View.List
        Me.lstCulcuNote.Visible = False
        '
        'XtraTabMain
        '
        Me.XtraTabMain.Appearance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.XtraTabMain.Appearance.Options.UseBackColor = True
        Me.XtraTabMain.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabMain.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabMain.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabMain.Name = "XtraTabMain"
        Me.XtraTabMain.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabMain.Size = New System.Drawing.Size(857, 350)
        Me.XtraTabMain.TabIndex = 49
        Me.XtraTabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabMain.Visible = False
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.Pkpmzpx1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(855, 348)
        Me.XtraTabPage1.Text = "总配箱"
        '
        'Pkpmzpx1
        '
        Me.Pkpmzpx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pkpmzpx1.Location = New System.Drawing.Point(0, 0)
        Me.Pkpmzpx1.Name = "Pkpmzpx1"
        Me.Pkpmzpx1.Size = New System.Drawing.Size(855, 348)
        Me.Pkpmzpx1.TabIndex = 0
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Pkpmgx1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(855, 348)
        Me.XtraTabPage2.Text = "干线"
        '
        'Pkpmgx1
        '
        Me.Pkpmgx1.AutoSize = True
        Me.Pkpmgx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pkpmgx1.Location = New System.Drawing.Point(0, 0)
        Me.Pkpmgx1.Name = "Pkpmgx1"
        Me.Pkpmgx1.Size = New System.Drawing.Size(855, 348)
        Me.Pkpmgx1.TabIndex = 0
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.Pkpmfpx1)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(855, 348)
        Me.XtraTabPage3.Text = "分配箱"
        '
        'Pkpmfpx1
        '
        Me.Pkpmfpx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pkpmfpx1.Location = New System.Drawing.Point(0, 0)
        Me.Pkpmfpx1.Name = "Pkpmfpx1"
        Me.Pkpmfpx1.Size = New System.Drawing.Size(855, 348)
        Me.Pkpmfpx1.TabIndex = 0
        '
        'pccBottom
        '
        Me.pccBottom.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pccBottom.Appearance.Options.UseBackColor = True
        Me.pccBottom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pccBottom.Controls.Add(Me.sbExit)
        Me.pccBottom.Location = New System.Drawing.Point(626, 213)
        Me.pccBottom.Name = "pccBottom"
        Me.pccBottom.Ribbon = Me.RibbonControl1
        Me.pccBottom.Size = New System.Drawing.Size(75, 30)
        Me.pccBottom.TabIndex = 48
        Me.pccBottom.Visible = False
        '
        'sbExit
        '
        Me.sbExit.AllowFocus = False
        Me.sbExit.ImageIndex = 22
        Me.sbExit.ImageList = Me.imageCollection2
        Me.sbExit.Location = New System.Drawing.Point(4, 3)
        Me.sbExit.Name = "sbExit"
        Me.sbExit.Size = New System.Drawing.Size(66, 23)
        Me.sbExit.TabIndex = 0
        Me.sbExit.Text = "退出"
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imageCollection2.Images.SetKeyName(29, "AddFile_16x16.png")
        Me.imageCollection2.Images.SetKeyName(30, "Categories_16x16.png")
        Me.imageCollection2.Images.SetKeyName(31, "CloseDetails_16x16.png")
        Me.imageCollection2.Images.SetKeyName(32, "Demo_ListEditors_TreeList_Filter.png")
        Me.imageCollection2.Images.SetKeyName(33, "GetSupport_16x16.png")
        Me.imageCollection2.Images.SetKeyName(34, "Info_16x16.png")
        Me.imageCollection2.Images.SetKeyName(35, "Options16x16.png")
        Me.imageCollection2.Images.SetKeyName(36, "View_16x16.png")
        Me.imageCollection2.Images.SetKeyName(37, "Views_16x16.png")
        Me.imageCollection2.Images.SetKeyName(38, "Demo_ListEditors_Custom.png")
        Me.imageCollection2.Images.SetKeyName(39, "Demo_Rule_IsReferenced.png")
        Me.imageCollection2.Images.SetKeyName(40, "taobao1.png")
        Me.imageCollection2.Images.SetKeyName(41, "复制16.png")
        Me.imageCollection2.Images.SetKeyName(42, "粘贴16.png")
        Me.imageCollection2.Images.SetKeyName(43, "章节.png")
        Me.imageCollection2.Images.SetKeyName(44, "chart.png")
        '
        'RibbonControl1
        '
        Me.RibbonControl1.AllowCustomization = True
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.pmAppMain
        Me.RibbonControl1.ApplicationButtonText = Nothing
        Me.RibbonControl1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")), New DevExpress.XtraBars.BarManagerCategory("Edit", New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")), New DevExpress.XtraBars.BarManagerCategory("Format", New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")), New DevExpress.XtraBars.BarManagerCategory("Help", New System.Guid("e07a4c24-66ac-4de6-bbcb-c0b6cfa7798b")), New DevExpress.XtraBars.BarManagerCategory("Status", New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d"))})
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.imageCollection2
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.mnuFileOpen, Me.mnuFileSave, Me.iUndo, Me.iReplace, Me.BarButtonItem5, Me.iClose, Me.mnuFileSaveAs, Me.iPrint, Me.mnuFileExit, Me.iCut, Me.iCopy, Me.iPaste, Me.iClear, Me.iSelectAll, Me.iFind, Me.iFont, Me.iBullets, Me.iProtected, Me.iWeb, Me.iBold, Me.iItalic, Me.iUnderline, Me.iAlignLeft, Me.iCenter, Me.iAlignRight, Me.iFontColor, Me.siPosition, Me.siModified, Me.siDocName, Me.bgFontStyle, Me.bgAlign, Me.bgFont, Me.bgBullets, Me.sbiPaste, Me.sbiFind, Me.iPasteSpecial, Me.mnuFileNew, Me.iLargeUndo, Me.iTemplate, Me.iPaintStyle, Me.rgbiSkins, Me.beiFontSize, Me.rgbiFont, Me.bbiFontColorPopup, Me.rgbiFontColor, Me.BarEditItem1, Me.biStyle, Me.editButtonGroup, Me.beScheme, Me.mnuOpenOld3, Me.mnuProjOpt, Me.mnuPrjInfo, Me.mnuEG, Me.mnuDevPara, Me.mnuAddNode, Me.mnuDelNode, Me.mnuProperty, Me.mnuDes, Me.mnuCodeAll, Me.CodePart1, Me.CodePart2, Me.CodePart3, Me.CodePart4, Me.CodePart5, Me.CodePart6, Me.CodePart7, Me.CodePart8, Me.CodePart9, Me.CodePart10, Me.tab1, Me.tab2, Me.tab3, Me.tab4, Me.tab5, Me.tab6, Me.tab7, Me.tab8, Me.tab9, Me.mnuContent, Me.mnuUpdateInfo, Me.mnuAbout, Me.BarButtonGroup1, Me.BarButtonShop, Me.mnuCopyNode, Me.mnuPasteNode, Me.BarButtonPKPM})
        Me.RibbonControl1.LargeImages = Me.imageCollection1
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 198
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.PageCategoryAlignment = DevExpress.XtraBars.Ribbon.RibbonPageCategoryAlignment.Right
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.biStyle)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.beScheme)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.BarButtonPKPM)
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.BarButtonShop)
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage7, Me.RibbonPage8, Me.RibbonPage9, Me.RibbonPage10})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.MacOffice
        Me.RibbonControl1.Size = New System.Drawing.Size(1073, 168)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.mnuFileNew)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.mnuFileOpen)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.mnuFileSave)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.mnuFileExit)
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        Me.RibbonControl1.TransparentEditors = True
        '
        'pmAppMain
        '
        Me.pmAppMain.BottomPaneControlContainer = Me.pccBottom
        Me.pmAppMain.ItemLinks.Add(Me.idNew)
        Me.pmAppMain.ItemLinks.Add(Me.mnuFileNew)
        Me.pmAppMain.ItemLinks.Add(Me.mnuFileOpen)
        Me.pmAppMain.ItemLinks.Add(Me.mnuFileSave, True)
        Me.pmAppMain.ItemLinks.Add(Me.mnuFileSaveAs)
        Me.pmAppMain.ItemLinks.Add(Me.mnuContent, True)
        Me.pmAppMain.Name = "pmAppMain"
        Me.pmAppMain.Ribbon = Me.RibbonControl1
        Me.pmAppMain.RightPaneControlContainer = Me.pccAppMenu
        Me.pmAppMain.ShowRightPane = True
        '
        'idNew
        '
        Me.idNew.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.idNew.Caption = "New"
        Me.idNew.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.idNew.Description = "Creates a new, blank file."
        Me.idNew.Hint = "Creates a new, blank file"
        Me.idNew.Id = 0
        Me.idNew.ImageIndex = 6
        Me.idNew.LargeImageIndex = 0
        Me.idNew.Name = "idNew"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Caption = "新建"
        Me.mnuFileNew.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.mnuFileNew.Description = "新建一个空白工程"
        Me.mnuFileNew.Hint = "新建一个空白工程"
        Me.mnuFileNew.Id = 0
        Me.mnuFileNew.ImageIndex = 6
        Me.mnuFileNew.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys))
        Me.mnuFileNew.LargeImageIndex = 0
        Me.mnuFileNew.Name = "mnuFileNew"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Caption = "打开..."
        Me.mnuFileOpen.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.mnuFileOpen.Description = "打开已存在的工程"
        Me.mnuFileOpen.Hint = "打开已存在的工程"
        Me.mnuFileOpen.Id = 1
        Me.mnuFileOpen.ImageIndex = 7
        Me.mnuFileOpen.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys))
        Me.mnuFileOpen.LargeImageIndex = 9
        Me.mnuFileOpen.Name = "mnuFileOpen"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Caption = "保存"
        Me.mnuFileSave.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.mnuFileSave.Description = "保存当前工程所做的修改"
        Me.mnuFileSave.Hint = "保存当前工程所做的修改"
        Me.mnuFileSave.Id = 3
        Me.mnuFileSave.ImageIndex = 21
        Me.mnuFileSave.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.mnuFileSave.LargeImageIndex = 7
        Me.mnuFileSave.Name = "mnuFileSave"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Caption = "另存为..."
        Me.mnuFileSaveAs.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.mnuFileSaveAs.Description = "将当前工程另存为..."
        Me.mnuFileSaveAs.Hint = "将当前工程另存为..."
        Me.mnuFileSaveAs.Id = 4
        Me.mnuFileSaveAs.ImageIndex = 21
        Me.mnuFileSaveAs.LargeImageIndex = 2
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        '
        'mnuContent
        '
        Me.mnuContent.Caption = "帮助文档"
        Me.mnuContent.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuContent.Glyph = CType(resources.GetObject("mnuContent.Glyph"), System.Drawing.Image)
        Me.mnuContent.Id = 33
        Me.mnuContent.LargeGlyph = CType(resources.GetObject("mnuContent.LargeGlyph"), System.Drawing.Image)
        Me.mnuContent.Name = "mnuContent"
        '
        'pccAppMenu
        '
        Me.pccAppMenu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pccAppMenu.Appearance.Options.UseBackColor = True
        Me.pccAppMenu.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pccAppMenu.Controls.Add(Me.pcAppMenuFileLabels)
        Me.pccAppMenu.Controls.Add(Me.labelControl1)
        Me.pccAppMenu.Controls.Add(Me.panelControl1)
        Me.pccAppMenu.Location = New System.Drawing.Point(525, 33)
        Me.pccAppMenu.Name = "pccAppMenu"
        Me.pccAppMenu.Ribbon = Me.RibbonControl1
        Me.pccAppMenu.Size = New System.Drawing.Size(372, 174)
        Me.pccAppMenu.TabIndex = 48
        Me.pccAppMenu.Visible = False
        '
        'pcAppMenuFileLabels
        '
        Me.pcAppMenuFileLabels.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pcAppMenuFileLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcAppMenuFileLabels.Location = New System.Drawing.Point(10, 20)
        Me.pcAppMenuFileLabels.Name = "pcAppMenuFileLabels"
        Me.pcAppMenuFileLabels.Size = New System.Drawing.Size(362, 154)
        Me.pcAppMenuFileLabels.TabIndex = 2
        '
        'labelControl1
        '
        Me.labelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.labelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.labelControl1.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.labelControl1.LineVisible = True
        Me.labelControl1.Location = New System.Drawing.Point(10, 0)
        Me.labelControl1.Name = "labelControl1"
        Me.labelControl1.Size = New System.Drawing.Size(362, 20)
        Me.labelControl1.TabIndex = 0
        Me.labelControl1.Text = "最近打开的文档："
        '
        'panelControl1
        '
        Me.panelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelControl1.Location = New System.Drawing.Point(0, 0)
        Me.panelControl1.Name = "panelControl1"
        Me.panelControl1.Size = New System.Drawing.Size(10, 174)
        Me.panelControl1.TabIndex = 1
        '
        'iUndo
        '
        Me.iUndo.Caption = "&Undo"
        Me.iUndo.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iUndo.Description = "Reverses the last command or deletes the last entry you typed."
        Me.iUndo.Hint = "Undo"
        Me.iUndo.Id = 8
        Me.iUndo.ImageIndex = 11
        Me.iUndo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys))
        Me.iUndo.Name = "iUndo"
        '
        'iReplace
        '
        Me.iReplace.Caption = "R&eplace..."
        Me.iReplace.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iReplace.Description = "Searches for and replaces the specified text."
        Me.iReplace.Hint = "Replace"
        Me.iReplace.Id = 15
        Me.iReplace.ImageIndex = 14
        Me.iReplace.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys))
        Me.iReplace.Name = "iReplace"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem5.Caption = "新建"
        Me.BarButtonItem5.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.BarButtonItem5.Description = "Creates a new, blank file."
        Me.BarButtonItem5.Hint = "Creates a new, blank file"
        Me.BarButtonItem5.Id = 0
        Me.BarButtonItem5.ImageIndex = 6
        Me.BarButtonItem5.LargeImageIndex = 0
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'iClose
        '
        Me.iClose.Caption = "关闭"
        Me.iClose.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.iClose.Description = "Closes the active document."
        Me.iClose.Hint = "Closes the active document"
        Me.iClose.Id = 2
        Me.iClose.ImageIndex = 12
        Me.iClose.LargeImageIndex = 8
        Me.iClose.Name = "iClose"
        Me.iClose.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        '
        'iPrint
        '
        Me.iPrint.Caption = "&Print"
        Me.iPrint.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.iPrint.Description = "Prints the active document."
        Me.iPrint.Hint = "Prints the active document"
        Me.iPrint.Id = 5
        Me.iPrint.ImageIndex = 9
        Me.iPrint.LargeImageIndex = 6
        Me.iPrint.Name = "iPrint"
        Me.iPrint.RibbonStyle = CType((DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText Or DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText), DevExpress.XtraBars.Ribbon.RibbonItemStyles)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Caption = "退出"
        Me.mnuFileExit.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.mnuFileExit.Description = "关闭工程、退出软件"
        Me.mnuFileExit.Hint = "关闭工程、退出软件"
        Me.mnuFileExit.Id = 6
        Me.mnuFileExit.ImageIndex = 22
        Me.mnuFileExit.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys))
        Me.mnuFileExit.LargeImageIndex = 1
        Me.mnuFileExit.Name = "mnuFileExit"
        '
        'iCut
        '
        Me.iCut.Caption = "Cu&t"
        Me.iCut.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iCut.Description = "Removes the selection from the active document and places it on the Clipboard."
        Me.iCut.Hint = "Cut"
        Me.iCut.Id = 9
        Me.iCut.ImageIndex = 2
        Me.iCut.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys))
        Me.iCut.Name = "iCut"
        '
        'iCopy
        '
        Me.iCopy.Caption = "&Copy"
        Me.iCopy.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iCopy.Description = "Copies the selection to the Clipboard."
        Me.iCopy.Hint = "Copy"
        Me.iCopy.Id = 10
        Me.iCopy.ImageIndex = 1
        Me.iCopy.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys))
        Me.iCopy.Name = "iCopy"
        '
        'iPaste
        '
        Me.iPaste.Caption = "&Paste"
        Me.iPaste.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iPaste.Description = "Inserts the contents of the Clipboard at the insertion point, and replaces any se" & _
            "lection. This command is available only if you have cut or copied a text."
        Me.iPaste.Hint = "Paste"
        Me.iPaste.Id = 11
        Me.iPaste.ImageIndex = 8
        Me.iPaste.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys))
        Me.iPaste.Name = "iPaste"
        '
        'iClear
        '
        Me.iClear.Caption = "Cle&ar"
        Me.iClear.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iClear.Description = "Deletes the selected text without putting it on the Clipboard. This command is av" & _
            "ailable only if a text is selected. "
        Me.iClear.Hint = "Clear"
        Me.iClear.Id = 12
        Me.iClear.ImageIndex = 13
        Me.iClear.Name = "iClear"
        '
        'iSelectAll
        '
        Me.iSelectAll.Caption = "Select A&ll"
        Me.iSelectAll.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iSelectAll.Description = "Selects all text in the active document."
        Me.iSelectAll.Hint = "Selects all text in the active document."
        Me.iSelectAll.Id = 13
        Me.iSelectAll.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys))
        Me.iSelectAll.Name = "iSelectAll"
        '
        'iFind
        '
        Me.iFind.Caption = "&Find..."
        Me.iFind.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iFind.Description = "Searches for the specified text."
        Me.iFind.Hint = "Find"
        Me.iFind.Id = 14
        Me.iFind.ImageIndex = 3
        Me.iFind.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.iFind.Name = "iFind"
        '
        'iFont
        '
        Me.iFont.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.iFont.Caption = "&Font..."
        Me.iFont.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iFont.Description = "Changes the font and character spacing formats of the selected text."
        Me.iFont.Hint = "Font Dialog"
        Me.iFont.Id = 17
        Me.iFont.ImageIndex = 4
        Me.iFont.Name = "iFont"
        Me.iFont.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'iBullets
        '
        Me.iBullets.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iBullets.Caption = "&Bullets"
        Me.iBullets.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iBullets.Description = "Adds bullets to or removes bullets from selected paragraphs."
        Me.iBullets.Hint = "Bullets"
        Me.iBullets.Id = 18
        Me.iBullets.ImageIndex = 0
        Me.iBullets.Name = "iBullets"
        '
        'iProtected
        '
        Me.iProtected.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iProtected.Caption = "P&rotected"
        Me.iProtected.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iProtected.Description = "Protects the selected text."
        Me.iProtected.Hint = "Protects the selected text"
        Me.iProtected.Id = 19
        Me.iProtected.Name = "iProtected"
        '
        'iWeb
        '
        Me.iWeb.Caption = "&Developer Express on the Web"
        Me.iWeb.CategoryGuid = New System.Guid("e07a4c24-66ac-4de6-bbcb-c0b6cfa7798b")
        Me.iWeb.Description = "Opens the web page."
        Me.iWeb.Hint = "Developer Express on the Web"
        Me.iWeb.Id = 21
        Me.iWeb.ImageIndex = 24
        Me.iWeb.Name = "iWeb"
        '
        'iBold
        '
        Me.iBold.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iBold.Caption = "&Bold"
        Me.iBold.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iBold.Description = "Makes selected text and numbers bold. If the selection is already bold, clicking " & _
            "button removes bold formatting."
        Me.iBold.Hint = "Bold"
        Me.iBold.Id = 24
        Me.iBold.ImageIndex = 15
        Me.iBold.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys))
        Me.iBold.Name = "iBold"
        '
        'iItalic
        '
        Me.iItalic.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iItalic.Caption = "&Italic"
        Me.iItalic.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iItalic.Description = "Makes selected text and numbers italic. If the selection is already italic, click" & _
            "ing button removes italic formatting."
        Me.iItalic.Hint = "Italic"
        Me.iItalic.Id = 25
        Me.iItalic.ImageIndex = 16
        Me.iItalic.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys))
        Me.iItalic.Name = "iItalic"
        '
        'iUnderline
        '
        Me.iUnderline.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iUnderline.Caption = "&Underline"
        Me.iUnderline.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iUnderline.Description = "Underlines selected text and numbers. If the selection is already underlined, cl" & _
            "icking button removes underlining."
        Me.iUnderline.Hint = "Underline"
        Me.iUnderline.Id = 26
        Me.iUnderline.ImageIndex = 17
        Me.iUnderline.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys))
        Me.iUnderline.Name = "iUnderline"
        '
        'iAlignLeft
        '
        Me.iAlignLeft.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iAlignLeft.Caption = "Align &Left"
        Me.iAlignLeft.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iAlignLeft.Description = "Aligns the selected text to the left."
        Me.iAlignLeft.GroupIndex = 1
        Me.iAlignLeft.Hint = "Align Left"
        Me.iAlignLeft.Id = 27
        Me.iAlignLeft.ImageIndex = 18
        Me.iAlignLeft.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys))
        Me.iAlignLeft.Name = "iAlignLeft"
        '
        'iCenter
        '
        Me.iCenter.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iCenter.Caption = "&Center"
        Me.iCenter.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iCenter.Description = "Centers the selected text."
        Me.iCenter.GroupIndex = 1
        Me.iCenter.Hint = "Center"
        Me.iCenter.Id = 28
        Me.iCenter.ImageIndex = 19
        Me.iCenter.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys))
        Me.iCenter.Name = "iCenter"
        '
        'iAlignRight
        '
        Me.iAlignRight.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.iAlignRight.Caption = "Align &Right"
        Me.iAlignRight.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iAlignRight.Description = "Aligns the selected text to the right."
        Me.iAlignRight.GroupIndex = 1
        Me.iAlignRight.Hint = "Align Right"
        Me.iAlignRight.Id = 29
        Me.iAlignRight.ImageIndex = 20
        Me.iAlignRight.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys))
        Me.iAlignRight.Name = "iAlignRight"
        '
        'iFontColor
        '
        Me.iFontColor.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.iFontColor.Caption = "Font C&olor"
        Me.iFontColor.CategoryGuid = New System.Guid("d3052f28-4b3e-4bae-b581-b3bb1c432258")
        Me.iFontColor.Description = "Formats the selected text with the color you click."
        Me.iFontColor.Hint = "Font Color"
        Me.iFontColor.Id = 30
        Me.iFontColor.ImageIndex = 5
        Me.iFontColor.Name = "iFontColor"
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
        Me.siModified.ImageIndex = 27
        Me.siModified.Name = "siModified"
        '
        'siDocName
        '
        Me.siDocName.CategoryGuid = New System.Guid("77795bb7-9bc5-4dd2-a297-cc758682e23d")
        Me.siDocName.Id = 2
        Me.siDocName.Name = "siDocName"
        Me.siDocName.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'bgFontStyle
        '
        Me.bgFontStyle.Caption = "FontStyle"
        Me.bgFontStyle.Id = 0
        Me.bgFontStyle.ItemLinks.Add(Me.iBold)
        Me.bgFontStyle.ItemLinks.Add(Me.iItalic)
        Me.bgFontStyle.ItemLinks.Add(Me.iUnderline)
        Me.bgFontStyle.ItemLinks.Add(Me.iBold)
        Me.bgFontStyle.ItemLinks.Add(Me.iItalic)
        Me.bgFontStyle.ItemLinks.Add(Me.iUnderline)
        Me.bgFontStyle.Name = "bgFontStyle"
        '
        'bgAlign
        '
        Me.bgAlign.Caption = "Align"
        Me.bgAlign.Id = 0
        Me.bgAlign.ItemLinks.Add(Me.iAlignLeft)
        Me.bgAlign.ItemLinks.Add(Me.iCenter)
        Me.bgAlign.ItemLinks.Add(Me.iAlignRight)
        Me.bgAlign.ItemLinks.Add(Me.iAlignLeft)
        Me.bgAlign.ItemLinks.Add(Me.iCenter)
        Me.bgAlign.ItemLinks.Add(Me.iAlignRight)
        Me.bgAlign.Name = "bgAlign"
        '
        'bgFont
        '
        Me.bgFont.Caption = "Font"
        Me.bgFont.Id = 0
        Me.bgFont.ItemLinks.Add(Me.iFont)
        Me.bgFont.ItemLinks.Add(Me.iFontColor)
        Me.bgFont.ItemLinks.Add(Me.iFont)
        Me.bgFont.ItemLinks.Add(Me.iFontColor)
        Me.bgFont.Name = "bgFont"
        '
        'bgBullets
        '
        Me.bgBullets.Caption = "Bullets"
        Me.bgBullets.Id = 1
        Me.bgBullets.ItemLinks.Add(Me.iBullets)
        Me.bgBullets.ItemLinks.Add(Me.iProtected)
        Me.bgBullets.ItemLinks.Add(Me.iBullets)
        Me.bgBullets.ItemLinks.Add(Me.iProtected)
        Me.bgBullets.Name = "bgBullets"
        '
        'sbiPaste
        '
        Me.sbiPaste.Caption = "Paste"
        Me.sbiPaste.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.sbiPaste.Description = "Inserts the contents of the Clipboard at the insertion point"
        Me.sbiPaste.Hint = "Inserts the contents of the Clipboard at the insertion point"
        Me.sbiPaste.Id = 1
        Me.sbiPaste.ImageIndex = 8
        Me.sbiPaste.LargeImageIndex = 3
        Me.sbiPaste.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.iPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.iPasteSpecial)})
        Me.sbiPaste.Name = "sbiPaste"
        '
        'iPasteSpecial
        '
        Me.iPasteSpecial.Caption = "Paste &Special..."
        Me.iPasteSpecial.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iPasteSpecial.Description = "Opens the Paste Special dialog"
        Me.iPasteSpecial.Enabled = False
        Me.iPasteSpecial.Hint = "Opens the Paste Special dialog"
        Me.iPasteSpecial.Id = 3
        Me.iPasteSpecial.ImageIndex = 8
        Me.iPasteSpecial.Name = "iPasteSpecial"
        '
        'sbiFind
        '
        Me.sbiFind.Caption = "Find"
        Me.sbiFind.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.sbiFind.Description = "Searches for the specified text"
        Me.sbiFind.Hint = "Searches for the specified text"
        Me.sbiFind.Id = 2
        Me.sbiFind.ImageIndex = 3
        Me.sbiFind.LargeImageIndex = 4
        Me.sbiFind.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.iFind), New DevExpress.XtraBars.LinkPersistInfo(Me.iReplace)})
        Me.sbiFind.Name = "sbiFind"
        Me.sbiFind.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.All
        '
        'iLargeUndo
        '
        Me.iLargeUndo.Caption = "&Undo"
        Me.iLargeUndo.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
        Me.iLargeUndo.Hint = "Undo"
        Me.iLargeUndo.Id = 0
        Me.iLargeUndo.ImageIndex = 11
        Me.iLargeUndo.LargeImageIndex = 5
        Me.iLargeUndo.Name = "iLargeUndo"
        '
        'iTemplate
        '
        Me.iTemplate.Caption = "Template..."
        Me.iTemplate.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.iTemplate.Description = "Creates a new template"
        Me.iTemplate.Enabled = False
        Me.iTemplate.Hint = "Creates a new template"
        Me.iTemplate.Id = 1
        Me.iTemplate.ImageIndex = 6
        Me.iTemplate.Name = "iTemplate"
        '
        'iPaintStyle
        '
        Me.iPaintStyle.ActAsDropDown = True
        Me.iPaintStyle.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.iPaintStyle.Caption = "Paint style"
        Me.iPaintStyle.Description = "Select a paint scheme"
        Me.iPaintStyle.Hint = "Select a paint scheme"
        Me.iPaintStyle.Id = 7
        Me.iPaintStyle.ImageIndex = 26
        Me.iPaintStyle.Name = "iPaintStyle"
        '
        'rgbiSkins
        '
        Me.rgbiSkins.Caption = "Skins"
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseTextOptions = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseTextOptions = True
        Me.rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rgbiSkins.Id = 13
        Me.rgbiSkins.Name = "rgbiSkins"
        '
        'beiFontSize
        '
        Me.beiFontSize.Caption = "Font Size"
        Me.beiFontSize.Edit = Nothing
        Me.beiFontSize.Hint = "Font Size"
        Me.beiFontSize.Id = 27
        Me.beiFontSize.Name = "beiFontSize"
        '
        'rgbiFont
        '
        Me.rgbiFont.Caption = "Font"
        Me.rgbiFont.Gallery.AllowHoverImages = True
        GalleryItemGroup1.Caption = "Main"
        Me.rgbiFont.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.rgbiFont.Id = 29
        Me.rgbiFont.Name = "rgbiFont"
        '
        'bbiFontColorPopup
        '
        Me.bbiFontColorPopup.ActAsDropDown = True
        Me.bbiFontColorPopup.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.bbiFontColorPopup.Caption = "Font Color"
        Me.bbiFontColorPopup.Description = "Formats the selected text with the color you click"
        Me.bbiFontColorPopup.Hint = "Formats the selected text with the color you click"
        Me.bbiFontColorPopup.Id = 36
        Me.bbiFontColorPopup.Name = "bbiFontColorPopup"
        '
        'rgbiFontColor
        '
        Me.rgbiFontColor.Caption = "Color"
        Me.rgbiFontColor.Gallery.ColumnCount = 10
        GalleryItemGroup2.Caption = "Main"
        Me.rgbiFontColor.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup2})
        Me.rgbiFontColor.Gallery.ImageSize = New System.Drawing.Size(10, 7)
        Me.rgbiFontColor.Id = 37
        Me.rgbiFontColor.Name = "rgbiFontColor"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.CanOpenEdit = False
        Me.BarEditItem1.Edit = Nothing
        Me.BarEditItem1.Id = 92
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 130
        '
        'biStyle
        '
        Me.biStyle.Edit = Nothing
        Me.biStyle.Hint = "Ribbon Style"
        Me.biStyle.Id = 96
        Me.biStyle.Name = "biStyle"
        Me.biStyle.Width = 75
        '
        'editButtonGroup
        '
        Me.editButtonGroup.Id = 107
        Me.editButtonGroup.ItemLinks.Add(Me.iCut)
        Me.editButtonGroup.ItemLinks.Add(Me.iCopy)
        Me.editButtonGroup.ItemLinks.Add(Me.iPaste)
        Me.editButtonGroup.ItemLinks.Add(Me.iClear)
        Me.editButtonGroup.ItemLinks.Add(Me.iCut)
        Me.editButtonGroup.ItemLinks.Add(Me.iCopy)
        Me.editButtonGroup.ItemLinks.Add(Me.iPaste)
        Me.editButtonGroup.ItemLinks.Add(Me.iClear)
        Me.editButtonGroup.Name = "editButtonGroup"
        '
        'beScheme
        '
        Me.beScheme.Edit = Nothing
        Me.beScheme.Id = 188
        Me.beScheme.Name = "beScheme"
        Me.beScheme.Width = 75
        '
        'mnuOpenOld3
        '
        Me.mnuOpenOld3.Caption = "导入旧版本"
        Me.mnuOpenOld3.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuOpenOld3.Description = "导入3.0版本，后缀名为mdb的工程文件，将覆盖当前工程"
        Me.mnuOpenOld3.Hint = "导入3.0版本，后缀名为mdb的工程文件，将覆盖当前工程"
        Me.mnuOpenOld3.Id = 3
        Me.mnuOpenOld3.ImageIndex = 39
        Me.mnuOpenOld3.LargeImageIndex = 23
        Me.mnuOpenOld3.Name = "mnuOpenOld3"
        '
        'mnuProjOpt
        '
        Me.mnuProjOpt.Caption = "工程设置"
        Me.mnuProjOpt.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuProjOpt.Description = "设置当前工程的属性"
        Me.mnuProjOpt.Hint = "设置当前工程的属性"
        Me.mnuProjOpt.Id = 4
        Me.mnuProjOpt.ImageIndex = 38
        Me.mnuProjOpt.LargeImageIndex = 15
        Me.mnuProjOpt.Name = "mnuProjOpt"
        '
        'mnuPrjInfo
        '
        Me.mnuPrjInfo.Caption = "工程信息"
        Me.mnuPrjInfo.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuPrjInfo.Description = "当前工程的相关信息"
        Me.mnuPrjInfo.Hint = "当前工程的相关信息"
        Me.mnuPrjInfo.Id = 5
        Me.mnuPrjInfo.ImageIndex = 37
        Me.mnuPrjInfo.LargeImageIndex = 22
        Me.mnuPrjInfo.Name = "mnuPrjInfo"
        '
        'mnuEG
        '
        Me.mnuEG.Caption = "设备参数"
        Me.mnuEG.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuEG.Description = "设备相关信息参数"
        Me.mnuEG.Hint = "设备相关信息参数"
        Me.mnuEG.Id = 6
        Me.mnuEG.LargeImageIndex = 26
        Me.mnuEG.Name = "mnuEG"
        '
        'mnuDevPara
        '
        Me.mnuDevPara.Caption = "电器件参数"
        Me.mnuDevPara.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuDevPara.Description = "电器件相关信息参数"
        Me.mnuDevPara.Hint = "电器件相关信息参数"
        Me.mnuDevPara.Id = 7
        Me.mnuDevPara.ImageIndex = 35
        Me.mnuDevPara.LargeImageIndex = 20
        Me.mnuDevPara.Name = "mnuDevPara"
        '
        'mnuAddNode
        '
        Me.mnuAddNode.Caption = "增加节点"
        Me.mnuAddNode.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuAddNode.Description = "增加工程树节点"
        Me.mnuAddNode.Hint = "增加工程树节点"
        Me.mnuAddNode.Id = 8
        Me.mnuAddNode.ImageIndex = 29
        Me.mnuAddNode.LargeImageIndex = 11
        Me.mnuAddNode.Name = "mnuAddNode"
        '
        'mnuDelNode
        '
        Me.mnuDelNode.Caption = "删除节点"
        Me.mnuDelNode.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuDelNode.Description = "删除工程树所选节点"
        Me.mnuDelNode.Hint = "删除工程树所选节点"
        Me.mnuDelNode.Id = 9
        Me.mnuDelNode.ImageIndex = 31
        Me.mnuDelNode.LargeImageIndex = 12
        Me.mnuDelNode.Name = "mnuDelNode"
        '
        'mnuProperty
        '
        Me.mnuProperty.Caption = "节点属性"
        Me.mnuProperty.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuProperty.Description = "设置工程树所选节点的属性"
        Me.mnuProperty.Hint = "设置工程树所选节点的属性"
        Me.mnuProperty.Id = 10
        Me.mnuProperty.ImageIndex = 36
        Me.mnuProperty.LargeImageIndex = 21
        Me.mnuProperty.Name = "mnuProperty"
        '
        'mnuDes
        '
        Me.mnuDes.Caption = "用电计算"
        Me.mnuDes.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuDes.Description = "生成临时用电计算书"
        Me.mnuDes.Hint = "生成临时用电计算书"
        Me.mnuDes.Id = 11
        Me.mnuDes.LargeImageIndex = 24
        Me.mnuDes.Name = "mnuDes"
        '
        'mnuCodeAll
        '
        Me.mnuCodeAll.Caption = "全文"
        Me.mnuCodeAll.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuCodeAll.Id = 12
        Me.mnuCodeAll.ImageIndex = 30
        Me.mnuCodeAll.LargeImageIndex = 13
        Me.mnuCodeAll.Name = "mnuCodeAll"
        '
        'CodePart1
        '
        Me.CodePart1.Caption = "总则"
        Me.CodePart1.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart1.Id = 14
        Me.CodePart1.ImageIndex = 43
        Me.CodePart1.Name = "CodePart1"
        Me.CodePart1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart2
        '
        Me.CodePart2.Caption = "术语代号"
        Me.CodePart2.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart2.Id = 15
        Me.CodePart2.ImageIndex = 43
        Me.CodePart2.Name = "CodePart2"
        Me.CodePart2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart3
        '
        Me.CodePart3.Caption = "临时用电管理"
        Me.CodePart3.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart3.Id = 16
        Me.CodePart3.ImageIndex = 43
        Me.CodePart3.Name = "CodePart3"
        Me.CodePart3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart4
        '
        Me.CodePart4.Caption = "外电线路及电气设备防护"
        Me.CodePart4.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart4.Id = 17
        Me.CodePart4.ImageIndex = 43
        Me.CodePart4.Name = "CodePart4"
        Me.CodePart4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart5
        '
        Me.CodePart5.Caption = "接地与防雷"
        Me.CodePart5.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart5.Id = 18
        Me.CodePart5.ImageIndex = 43
        Me.CodePart5.Name = "CodePart5"
        Me.CodePart5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart6
        '
        Me.CodePart6.Caption = "配电室及自备电源"
        Me.CodePart6.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart6.Id = 19
        Me.CodePart6.ImageIndex = 43
        Me.CodePart6.Name = "CodePart6"
        Me.CodePart6.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart7
        '
        Me.CodePart7.Caption = "配电线路"
        Me.CodePart7.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart7.Id = 20
        Me.CodePart7.ImageIndex = 43
        Me.CodePart7.Name = "CodePart7"
        Me.CodePart7.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart8
        '
        Me.CodePart8.Caption = "配电箱及开关箱"
        Me.CodePart8.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart8.Id = 21
        Me.CodePart8.ImageIndex = 43
        Me.CodePart8.Name = "CodePart8"
        Me.CodePart8.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart9
        '
        Me.CodePart9.Caption = "电动建筑机械及手持电动工具"
        Me.CodePart9.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart9.Id = 22
        Me.CodePart9.ImageIndex = 43
        Me.CodePart9.Name = "CodePart9"
        Me.CodePart9.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'CodePart10
        '
        Me.CodePart10.Caption = "照明"
        Me.CodePart10.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.CodePart10.Id = 23
        Me.CodePart10.ImageIndex = 43
        Me.CodePart10.Name = "CodePart10"
        Me.CodePart10.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab1
        '
        Me.tab1.Caption = "绝缘电阻测验记录"
        Me.tab1.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab1.Id = 24
        Me.tab1.ImageIndex = 44
        Me.tab1.Name = "tab1"
        Me.tab1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab2
        '
        Me.tab2.Caption = "接地电阻测验记录"
        Me.tab2.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab2.Id = 25
        Me.tab2.ImageIndex = 44
        Me.tab2.Name = "tab2"
        Me.tab2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab3
        '
        Me.tab3.Caption = "施工用电检查评分表"
        Me.tab3.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab3.Id = 26
        Me.tab3.ImageIndex = 44
        Me.tab3.Name = "tab3"
        Me.tab3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab4
        '
        Me.tab4.Caption = "临时用电安全技术交底"
        Me.tab4.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab4.Id = 27
        Me.tab4.ImageIndex = 44
        Me.tab4.Name = "tab4"
        Me.tab4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab5
        '
        Me.tab5.Caption = "施工现场临时用电验收表"
        Me.tab5.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab5.Id = 28
        Me.tab5.ImageIndex = 44
        Me.tab5.Name = "tab5"
        Me.tab5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab6
        '
        Me.tab6.Caption = "接地防雷验收表"
        Me.tab6.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab6.Id = 29
        Me.tab6.ImageIndex = 44
        Me.tab6.Name = "tab6"
        Me.tab6.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab7
        '
        Me.tab7.Caption = "接地电阻测试记录表"
        Me.tab7.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab7.Id = 30
        Me.tab7.ImageIndex = 44
        Me.tab7.Name = "tab7"
        Me.tab7.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab8
        '
        Me.tab8.Caption = "电气线路绝缘强度测试记录"
        Me.tab8.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab8.Id = 31
        Me.tab8.ImageIndex = 44
        Me.tab8.Name = "tab8"
        Me.tab8.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'tab9
        '
        Me.tab9.Caption = "施工现场临时用电安装验收表"
        Me.tab9.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.tab9.Id = 32
        Me.tab9.ImageIndex = 44
        Me.tab9.Name = "tab9"
        Me.tab9.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'mnuUpdateInfo
        '
        Me.mnuUpdateInfo.Caption = "版本升级说明"
        Me.mnuUpdateInfo.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuUpdateInfo.Id = 34
        Me.mnuUpdateInfo.ImageIndex = 27
        Me.mnuUpdateInfo.LargeImageIndex = 25
        Me.mnuUpdateInfo.Name = "mnuUpdateInfo"
        '
        'mnuAbout
        '
        Me.mnuAbout.Caption = "关于"
        Me.mnuAbout.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuAbout.Glyph = CType(resources.GetObject("mnuAbout.Glyph"), System.Drawing.Image)
        Me.mnuAbout.Id = 35
        Me.mnuAbout.LargeGlyph = CType(resources.GetObject("mnuAbout.LargeGlyph"), System.Drawing.Image)
        Me.mnuAbout.Name = "mnuAbout"
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "在线购买"
        Me.BarButtonGroup1.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonGroup1.Id = 192
        Me.BarButtonGroup1.ImageIndex = 40
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarButtonShop
        '
        Me.BarButtonShop.Caption = "PKPM官方网店"
        Me.BarButtonShop.Glyph = CType(resources.GetObject("BarButtonShop.Glyph"), System.Drawing.Image)
        Me.BarButtonShop.Id = 193
        Me.BarButtonShop.Name = "BarButtonShop"
        Me.BarButtonShop.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarButtonShop.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem2.Text = "官方"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "京东PKPM官方旗舰店"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.BarButtonShop.SuperTip = SuperToolTip2
        '
        'mnuCopyNode
        '
        Me.mnuCopyNode.Caption = "复制节点"
        Me.mnuCopyNode.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuCopyNode.Description = "复制工程树节点"
        Me.mnuCopyNode.Hint = "复制工程树节点"
        Me.mnuCopyNode.Id = 194
        Me.mnuCopyNode.ImageIndex = 41
        Me.mnuCopyNode.LargeImageIndex = 28
        Me.mnuCopyNode.Name = "mnuCopyNode"
        '
        'mnuPasteNode
        '
        Me.mnuPasteNode.Caption = "粘贴节点"
        Me.mnuPasteNode.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.mnuPasteNode.Description = "粘贴工程树节点"
        Me.mnuPasteNode.Hint = "粘贴工程树节点"
        Me.mnuPasteNode.Id = 195
        Me.mnuPasteNode.ImageIndex = 42
        Me.mnuPasteNode.LargeImageIndex = 29
        Me.mnuPasteNode.Name = "mnuPasteNode"
        '
        'BarButtonPKPM
        '
        Me.BarButtonPKPM.Caption = "PKPM官网"
        Me.BarButtonPKPM.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonPKPM.Description = "官方网址：www.vendor.example"
        Me.BarButtonPKPM.Glyph = CType(resources.GetObject("BarButtonPKPM.Glyph"), System.Drawing.Image)
        Me.BarButtonPKPM.Id = 197
        Me.BarButtonPKPM.Name = "BarButtonPKPM"
        Me.BarButtonPKPM.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarButtonPKPM.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        ToolTipTitleItem3.Text = "官方"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "PKPM官网"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.BarButtonPKPM.SuperTip = SuperToolTip3
        '
        'imageCollection1
        '
        Me.imageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.imageCollection1.ImageStream = CType(resources.GetObject("imageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imageCollection1.Images.SetKeyName(10, "AddFile_32x32.png")
        Me.imageCollection1.Images.SetKeyName(11, "AdpDiagramAddRelatedTables.png")
        Me.imageCollection1.Images.SetKeyName(12, "AdpDiagramHideTable.png")
        Me.imageCollection1.Images.SetKeyName(13, "Categories_32x32.png")
        Me.imageCollection1.Images.SetKeyName(14, "CloseDetails_32x32.png")
        Me.imageCollection1.Images.SetKeyName(15, "Demo_ListEditors_Custom_32x32.png")
        Me.imageCollection1.Images.SetKeyName(16, "Demo_ListEditors_TreeList_32x32.png")
        Me.imageCollection1.Images.SetKeyName(17, "Demo_ListEditors_TreeList_Filter_32x32.png")
        Me.imageCollection1.Images.SetKeyName(18, "GetSupport_32x32.png")
        Me.imageCollection1.Images.SetKeyName(19, "Info_32x32.png")
        Me.imageCollection1.Images.SetKeyName(20, "Options.png")
        Me.imageCollection1.Images.SetKeyName(21, "View_32x32.png")
        Me.imageCollection1.Images.SetKeyName(22, "Views_32x32.png")
        Me.imageCollection1.Images.SetKeyName(23, "Demo_Rule_IsReferenced_32x32.png")
        Me.imageCollection1.Images.SetKeyName(24, "GroupAutoFormatAccess.png")
        Me.imageCollection1.Images.SetKeyName(25, "Post.png")
        Me.imageCollection1.Images.SetKeyName(26, "properties_32x32.png")
        Me.imageCollection1.Images.SetKeyName(27, "taobao2.png")
        Me.imageCollection1.Images.SetKeyName(28, "复制32.png")
        Me.imageCollection1.Images.SetKeyName(29, "粘贴32.png")
        '
        'RibbonPage7
        '
        Me.RibbonPage7.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FileManage, Me.RibbonPageGroup19, Me.RibbonPageGroup14, Me.RibbonPageGroup20, Me.mnuEdit, Me.RibbonPageGroup22, Me.RibbonPageGroup18})
        Me.RibbonPage7.Image = CType(resources.GetObject("RibbonPage7.Image"), System.Drawing.Image)
        Me.RibbonPage7.Name = "RibbonPage7"
        Me.RibbonPage7.Text = "工程"
        '
        'FileManage
        '
        Me.FileManage.ImageIndex = 1
        Me.FileManage.ItemLinks.Add(Me.mnuFileNew)
        Me.FileManage.ItemLinks.Add(Me.mnuFileOpen)
        Me.FileManage.ItemLinks.Add(Me.mnuFileSave)
        Me.FileManage.ItemLinks.Add(Me.mnuFileSaveAs)
        Me.FileManage.Name = "FileManage"
        Me.FileManage.ShowCaptionButton = False
        Me.FileManage.Text = "文件"
        '
        'RibbonPageGroup19
        '
        Me.RibbonPageGroup19.ImageIndex = 1
        Me.RibbonPageGroup19.ItemLinks.Add(Me.mnuPrjInfo)
        Me.RibbonPageGroup19.ItemLinks.Add(Me.mnuProjOpt)
        Me.RibbonPageGroup19.Name = "RibbonPageGroup19"
        Me.RibbonPageGroup19.ShowCaptionButton = False
        Me.RibbonPageGroup19.Text = "工程信息"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.mnuOpenOld3)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.ShowCaptionButton = False
        Me.RibbonPageGroup14.Text = "版本导入"
        '
        'RibbonPageGroup20
        '
        Me.RibbonPageGroup20.ImageIndex = 26
        Me.RibbonPageGroup20.ItemLinks.Add(Me.mnuEG)
        Me.RibbonPageGroup20.ItemLinks.Add(Me.mnuDevPara)
        Me.RibbonPageGroup20.Name = "RibbonPageGroup20"
        Me.RibbonPageGroup20.ShowCaptionButton = False
        Me.RibbonPageGroup20.Text = "元件信息"
        '
        'mnuEdit
        '
        Me.mnuEdit.ImageIndex = 4
        Me.mnuEdit.ItemLinks.Add(Me.mnuAddNode)
        Me.mnuEdit.ItemLinks.Add(Me.mnuDelNode)
        Me.mnuEdit.ItemLinks.Add(Me.mnuCopyNode)
        Me.mnuEdit.ItemLinks.Add(Me.mnuPasteNode)
        Me.mnuEdit.ItemLinks.Add(Me.mnuProperty)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShowCaptionButton = False
        Me.mnuEdit.Text = "工程编辑"
        '
        'RibbonPageGroup22
        '
        Me.RibbonPageGroup22.ImageIndex = 25
        Me.RibbonPageGroup22.ItemLinks.Add(Me.mnuDes)
        Me.RibbonPageGroup22.Name = "RibbonPageGroup22"
        Me.RibbonPageGroup22.ShowCaptionButton = False
        Me.RibbonPageGroup22.Text = "计算"
        '
        'RibbonPageGroup18
        '
        Me.RibbonPageGroup18.AllowTextClipping = False
        Me.RibbonPageGroup18.ImageIndex = 22
        Me.RibbonPageGroup18.ItemLinks.Add(Me.mnuFileExit)
        Me.RibbonPageGroup18.Name = "RibbonPageGroup18"
        Me.RibbonPageGroup18.ShowCaptionButton = False
        ToolTipTitleItem1.Text = "Save File Dialog"
        ToolTipItem1.Text = "Show the Save file dialog box"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.RibbonPageGroup18.SuperTip = SuperToolTip1
        Me.RibbonPageGroup18.Text = "退出"
        '
        'RibbonPage8
        '
        Me.RibbonPage8.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup23, Me.mnuCode})
        Me.RibbonPage8.Image = CType(resources.GetObject("RibbonPage8.Image"), System.Drawing.Image)
        Me.RibbonPage8.Name = "RibbonPage8"
        Me.RibbonPage8.Text = "临电规范"
        '
        'RibbonPageGroup23
        '
        Me.RibbonPageGroup23.ItemLinks.Add(Me.mnuCodeAll)
        Me.RibbonPageGroup23.Name = "RibbonPageGroup23"
        Me.RibbonPageGroup23.ShowCaptionButton = False
        Me.RibbonPageGroup23.Text = "全文浏览"
        '
        'mnuCode
        '
        Me.mnuCode.ItemLinks.Add(Me.CodePart1)
        Me.mnuCode.ItemLinks.Add(Me.CodePart2)
        Me.mnuCode.ItemLinks.Add(Me.CodePart3)
        Me.mnuCode.ItemLinks.Add(Me.CodePart4)
        Me.mnuCode.ItemLinks.Add(Me.CodePart5)
        Me.mnuCode.ItemLinks.Add(Me.CodePart6)
        Me.mnuCode.ItemLinks.Add(Me.CodePart7)
        Me.mnuCode.ItemLinks.Add(Me.CodePart8)
        Me.mnuCode.ItemLinks.Add(Me.CodePart9)
        Me.mnuCode.ItemLinks.Add(Me.CodePart10)
        Me.mnuCode.Name = "mnuCode"
        Me.mnuCode.ShowCaptionButton = False
        Me.mnuCode.Text = "章节阅读"
        '
        'RibbonPage9
        '
        Me.RibbonPage9.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup15})
        Me.RibbonPage9.Image = CType(resources.GetObject("RibbonPage9.Image"), System.Drawing.Image)
        Me.RibbonPage9.Name = "RibbonPage9"
        Me.RibbonPage9.Text = "验收表格"
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab1)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab2)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab3)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab4)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab5)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab6)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab7)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab8)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.tab9)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.ShowCaptionButton = False
        '
        'RibbonPage10
        '
        Me.RibbonPage10.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup16})
        Me.RibbonPage10.Image = CType(resources.GetObject("RibbonPage10.Image"), System.Drawing.Image)
        Me.RibbonPage10.Name = "RibbonPage10"
        Me.RibbonPage10.Text = "帮助"
        '
        'RibbonPageGroup16
        '
        Me.RibbonPageGroup16.ItemLinks.Add(Me.mnuContent)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.mnuUpdateInfo)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.mnuAbout)
        Me.RibbonPageGroup16.Name = "RibbonPageGroup16"
        Me.RibbonPageGroup16.ShowCaptionButton = False
        '
        '在线购买
        '
        Me.在线购买.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.在线购买.Image = CType(resources.GetObject("在线购买.Image"), System.Drawing.Image)
        Me.在线购买.Name = "在线购买"
        Me.在线购买.Text = "在线购买"
        Me.在线购买.Visible = False
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.AllowTextClipping = False
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonShop)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "在线购买PKPM施工软件"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem2.Caption = "New"
        Me.BarButtonItem2.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.BarButtonItem2.Description = "Creates a new, blank file."
        Me.BarButtonItem2.Hint = "Creates a new, blank file"
        Me.BarButtonItem2.Id = 0
        Me.BarButtonItem2.ImageIndex = 6
        Me.BarButtonItem2.LargeImageIndex = 0
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem3.Caption = "New"
        Me.BarButtonItem3.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.BarButtonItem3.Description = "Creates a new, blank file."
        Me.BarButtonItem3.Hint = "Creates a new, blank file"
        Me.BarButtonItem3.Id = 0
        Me.BarButtonItem3.ImageIndex = 6
        Me.BarButtonItem3.LargeImageIndex = 0
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem4.Caption = "New"
        Me.BarButtonItem4.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.BarButtonItem4.Description = "Creates a new, blank file."
        Me.BarButtonItem4.Hint = "Creates a new, blank file"
        Me.BarButtonItem4.Id = 0
        Me.BarButtonItem4.ImageIndex = 6
        Me.BarButtonItem4.LargeImageIndex = 0
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem6.Caption = "New"
        Me.BarButtonItem6.CategoryGuid = New System.Guid("4b511317-d784-42ba-b4ed-0d2a746d6c1f")
        Me.BarButtonItem6.Description = "Creates a new, blank file."
        Me.BarButtonItem6.Hint = "Creates a new, blank file"
        Me.BarButtonItem6.Id = 0
        Me.BarButtonItem6.ImageIndex = 6
        Me.BarButtonItem6.LargeImageIndex = 0
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'MainMenu1
        '
        Me.MainMenu1.AutoSize = False
        Me.MainMenu1.Location = New System.Drawing.Point(0, 168)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1073, 0)
        Me.MainMenu1.TabIndex = 20
        '
        'imageCollection3
        '
        Me.imageCollection3.ImageSize = New System.Drawing.Size(15, 15)
        Me.imageCollection3.ImageStream = CType(resources.GetObject("imageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1073, 62)
        Me.Panel1.TabIndex = 45
        Me.Panel1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 600000
        '
        'MDIMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1073, 611)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Toolbar2)
        Me.Controls.Add(Me.ssbStatus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(15, 57)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "MDIMain"
        Me.Ribbon = Me.RibbonControl1
        Me.Text = "MDIMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ssbStatus.ResumeLayout(False)
        Me.ssbStatus.PerformLayout()
        Me.Toolbar2.ResumeLayout(False)
        Me.Toolbar2.PerformLayout()
        Me.NodeContextMenu.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PicContainer.ResumeLayout(False)
        CType(Me.XtraTabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabMain.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.pccBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pccBottom.ResumeLayout(False)
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmAppMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pccAppMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pccAppMenu.ResumeLayout(False)
        CType(Me.pcAppMenuFileLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
