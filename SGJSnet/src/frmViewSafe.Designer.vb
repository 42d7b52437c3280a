<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewSafe
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewSafe))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarTool = New DevExpress.XtraBars.Bar()
        Me.biAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.biEdit = New DevExpress.XtraBars.BarButtonItem()
        Me.biDel = New DevExpress.XtraBars.BarButtonItem()
        Me.biRename = New DevExpress.XtraBars.BarButtonItem()
        Me.biSave = New DevExpress.XtraBars.BarButtonItem()
        Me.biTaoda = New DevExpress.XtraBars.BarCheckItem()
        Me.biPreview = New DevExpress.XtraBars.BarButtonItem()
        Me.biPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.miZoomin = New DevExpress.XtraBars.BarButtonItem()
        Me.miZoomout = New DevExpress.XtraBars.BarButtonItem()
        Me.biFont = New DevExpress.XtraBars.BarButtonItem()
        Me.biFontColor = New DevExpress.XtraBars.BarButtonItem()
        Me.biAutoFill = New DevExpress.XtraBars.BarCheckItem()
        Me.biInsertPic = New DevExpress.XtraBars.BarButtonItem()
        Me.biWrap = New DevExpress.XtraBars.BarCheckItem()
        Me.biHL = New DevExpress.XtraBars.BarCheckItem()
        Me.biHC = New DevExpress.XtraBars.BarCheckItem()
        Me.biHR = New DevExpress.XtraBars.BarCheckItem()
        Me.biVT = New DevExpress.XtraBars.BarCheckItem()
        Me.biVM = New DevExpress.XtraBars.BarCheckItem()
        Me.biVB = New DevExpress.XtraBars.BarCheckItem()
        Me.BarStatus = New DevExpress.XtraBars.Bar()
        Me.biCellName = New DevExpress.XtraBars.BarStaticItem()
        Me.biCellRow = New DevExpress.XtraBars.BarStaticItem()
        Me.biCellCol = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.tvCell = New DevExpress.XtraTreeList.TreeList()
        Me.TLColNodeName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.lvCell = New System.Windows.Forms.ListView()
        Me.colID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AxCell2 = New AxCELL50Lib.AxCell()
        Me.AxCell1 = New AxCELL50Lib.AxCell()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.tvCell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.AxCell2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.BarTool, Me.BarStatus})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageList1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.biSave, Me.biPreview, Me.biPrint, Me.miZoomout, Me.miZoomin, Me.biFont, Me.biFontColor, Me.biAutoFill, Me.biInsertPic, Me.biWrap, Me.biHL, Me.biHC, Me.biHR, Me.biVT, Me.biVM, Me.biVB, Me.biCellName, Me.biCellRow, Me.biCellCol, Me.biAdd, Me.biEdit, Me.biTaoda, Me.biDel, Me.biRename})
        Me.BarManager1.MaxItemId = 27
        Me.BarManager1.StatusBar = Me.BarStatus
        '
        'BarTool
        '
        Me.BarTool.BarName = "BarTool"
        Me.BarTool.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.BarTool.DockCol = 0
        Me.BarTool.DockRow = 0
        Me.BarTool.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarTool.FloatLocation = New System.Drawing.Point(1107, 425)
        Me.BarTool.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.biAdd), New DevExpress.XtraBars.LinkPersistInfo(Me.biEdit), New DevExpress.XtraBars.LinkPersistInfo(Me.biDel), New DevExpress.XtraBars.LinkPersistInfo(Me.biRename), New DevExpress.XtraBars.LinkPersistInfo(Me.biSave), New DevExpress.XtraBars.LinkPersistInfo(Me.biTaoda, True), New DevExpress.XtraBars.LinkPersistInfo(Me.biPreview), New DevExpress.XtraBars.LinkPersistInfo(Me.biPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.miZoomin, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miZoomout), New DevExpress.XtraBars.LinkPersistInfo(Me.biFont, True), New DevExpress.XtraBars.LinkPersistInfo(Me.biFontColor), New DevExpress.XtraBars.LinkPersistInfo(Me.biAutoFill), New DevExpress.XtraBars.LinkPersistInfo(Me.biInsertPic), New DevExpress.XtraBars.LinkPersistInfo(Me.biWrap), New DevExpress.XtraBars.LinkPersistInfo(Me.biHL, True), New DevExpress.XtraBars.LinkPersistInfo(Me.biHC), New DevExpress.XtraBars.LinkPersistInfo(Me.biHR), New DevExpress.XtraBars.LinkPersistInfo(Me.biVT, True), New DevExpress.XtraBars.LinkPersistInfo(Me.biVM), New DevExpress.XtraBars.LinkPersistInfo(Me.biVB)})
        Me.BarTool.OptionsBar.AllowQuickCustomization = False
        Me.BarTool.OptionsBar.DrawSizeGrip = True
        Me.BarTool.OptionsBar.MultiLine = True
        Me.BarTool.OptionsBar.UseWholeRow = True
        Me.BarTool.Text = "工具栏"
        '
        'biAdd
        '
        Me.biAdd.Caption = "新建"
        Me.biAdd.Id = 22
        Me.biAdd.ImageOptions.ImageIndex = 16
        Me.biAdd.Name = "biAdd"
        Me.biAdd.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biEdit
        '
        Me.biEdit.Caption = "编辑"
        Me.biEdit.Id = 23
        Me.biEdit.ImageOptions.ImageIndex = 17
        Me.biEdit.Name = "biEdit"
        Me.biEdit.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biDel
        '
        Me.biDel.Caption = "删除"
        Me.biDel.Id = 25
        Me.biDel.ImageOptions.ImageIndex = 20
        Me.biDel.Name = "biDel"
        Me.biDel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biRename
        '
        Me.biRename.Caption = "重命名"
        Me.biRename.Id = 26
        Me.biRename.ImageOptions.ImageIndex = 21
        Me.biRename.Name = "biRename"
        Me.biRename.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biSave
        '
        Me.biSave.Caption = "保存"
        Me.biSave.Id = 0
        Me.biSave.ImageOptions.ImageIndex = 18
        Me.biSave.Name = "biSave"
        Me.biSave.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biTaoda
        '
        Me.biTaoda.Caption = "套打"
        Me.biTaoda.Id = 24
        Me.biTaoda.ImageOptions.ImageIndex = 19
        Me.biTaoda.Name = "biTaoda"
        Me.biTaoda.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biPreview
        '
        Me.biPreview.Caption = "预览"
        Me.biPreview.Id = 1
        Me.biPreview.ImageOptions.ImageIndex = 1
        Me.biPreview.Name = "biPreview"
        Me.biPreview.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biPrint
        '
        Me.biPrint.Caption = "打印"
        Me.biPrint.Id = 2
        Me.biPrint.ImageOptions.ImageIndex = 2
        Me.biPrint.Name = "biPrint"
        Me.biPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'miZoomin
        '
        Me.miZoomin.Caption = "放大"
        Me.miZoomin.Id = 4
        Me.miZoomin.ImageOptions.ImageIndex = 3
        Me.miZoomin.Name = "miZoomin"
        Me.miZoomin.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'miZoomout
        '
        Me.miZoomout.Caption = "缩小"
        Me.miZoomout.Id = 3
        Me.miZoomout.ImageOptions.ImageIndex = 4
        Me.miZoomout.Name = "miZoomout"
        Me.miZoomout.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biFont
        '
        Me.biFont.Caption = "字体"
        Me.biFont.Id = 5
        Me.biFont.ImageOptions.ImageIndex = 5
        Me.biFont.Name = "biFont"
        Me.biFont.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biFontColor
        '
        Me.biFontColor.Caption = "字体颜色"
        Me.biFontColor.Id = 6
        Me.biFontColor.ImageOptions.ImageIndex = 6
        Me.biFontColor.Name = "biFontColor"
        Me.biFontColor.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biAutoFill
        '
        Me.biAutoFill.Caption = "文字自适应"
        Me.biAutoFill.Id = 7
        Me.biAutoFill.ImageOptions.ImageIndex = 7
        Me.biAutoFill.Name = "biAutoFill"
        Me.biAutoFill.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biInsertPic
        '
        Me.biInsertPic.Caption = "插入图片"
        Me.biInsertPic.Id = 8
        Me.biInsertPic.ImageOptions.ImageIndex = 8
        Me.biInsertPic.Name = "biInsertPic"
        Me.biInsertPic.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'biWrap
        '
        Me.biWrap.Caption = "自动换行"
        Me.biWrap.Description = "自动换行"
        Me.biWrap.Id = 9
        Me.biWrap.ImageOptions.ImageIndex = 9
        Me.biWrap.Name = "biWrap"
        '
        'biHL
        '
        Me.biHL.Caption = "左对齐"
        Me.biHL.Description = "左对齐"
        Me.biHL.GroupIndex = 1
        Me.biHL.Id = 10
        Me.biHL.ImageOptions.ImageIndex = 10
        Me.biHL.Name = "biHL"
        '
        'biHC
        '
        Me.biHC.Caption = "居中"
        Me.biHC.Description = "居中"
        Me.biHC.GroupIndex = 1
        Me.biHC.Id = 11
        Me.biHC.ImageOptions.ImageIndex = 11
        Me.biHC.Name = "biHC"
        '
        'biHR
        '
        Me.biHR.Caption = "右对齐"
        Me.biHR.Description = "右对齐"
        Me.biHR.GroupIndex = 1
        Me.biHR.Id = 12
        Me.biHR.ImageOptions.ImageIndex = 12
        Me.biHR.Name = "biHR"
        '
        'biVT
        '
        Me.biVT.Caption = "顶端对齐"
        Me.biVT.Description = "顶端对齐"
        Me.biVT.GroupIndex = 2
        Me.biVT.Id = 13
        Me.biVT.ImageOptions.ImageIndex = 13
        Me.biVT.Name = "biVT"
        '
        'biVM
        '
        Me.biVM.Caption = "垂直居中"
        Me.biVM.Description = "垂直居中"
        Me.biVM.GroupIndex = 2
        Me.biVM.Id = 14
        Me.biVM.ImageOptions.ImageIndex = 14
        Me.biVM.Name = "biVM"
        '
        'biVB
        '
        Me.biVB.Caption = "底端对齐"
        Me.biVB.Description = "底端对齐"
        Me.biVB.GroupIndex = 2
        Me.biVB.Id = 15
        Me.biVB.ImageOptions.ImageIndex = 15
        Me.biVB.Name = "biVB"
        '
        'BarStatus
        '
        Me.BarStatus.BarName = "BarStatus"
        Me.BarStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.BarStatus.DockCol = 0
        Me.BarStatus.DockRow = 0
        Me.BarStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.BarStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.biCellName), New DevExpress.XtraBars.LinkPersistInfo(Me.biCellRow), New DevExpress.XtraBars.LinkPersistInfo(Me.biCellCol)})
        Me.BarStatus.OptionsBar.AllowQuickCustomization = False
        Me.BarStatus.OptionsBar.DrawDragBorder = False
        Me.BarStatus.OptionsBar.DrawSizeGrip = True
        Me.BarStatus.OptionsBar.UseWholeRow = True
        Me.BarStatus.Text = "状态栏"
        '
        'biCellName
        '
        Me.biCellName.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.biCellName.Caption = "表名"
        Me.biCellName.Id = 16
        Me.biCellName.Name = "biCellName"
        Me.biCellName.Size = New System.Drawing.Size(350, 0)
        Me.biCellName.Width = 350
        '
        'biCellRow
        '
        Me.biCellRow.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.biCellRow.Caption = "行"
        Me.biCellRow.Id = 17
        Me.biCellRow.Name = "biCellRow"
        Me.biCellRow.Size = New System.Drawing.Size(80, 0)
        Me.biCellRow.Width = 80
        '
        'biCellCol
        '
        Me.biCellCol.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.biCellCol.Caption = "列"
        Me.biCellCol.Id = 18
        Me.biCellCol.Name = "biCellCol"
        Me.biCellCol.Size = New System.Drawing.Size(80, 0)
        Me.biCellCol.Width = 80
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(898, 65)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 517)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(898, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 65)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 452)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(898, 65)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 452)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "save")
        Me.ImageList1.Images.SetKeyName(1, "preview")
        Me.ImageList1.Images.SetKeyName(2, "print")
        Me.ImageList1.Images.SetKeyName(3, "zoomout")
        Me.ImageList1.Images.SetKeyName(4, "zoomin")
        Me.ImageList1.Images.SetKeyName(5, "font")
        Me.ImageList1.Images.SetKeyName(6, "fontcolor")
        Me.ImageList1.Images.SetKeyName(7, "auto")
        Me.ImageList1.Images.SetKeyName(8, "pic")
        Me.ImageList1.Images.SetKeyName(9, "wrap")
        Me.ImageList1.Images.SetKeyName(10, "00120")
        Me.ImageList1.Images.SetKeyName(11, "00122")
        Me.ImageList1.Images.SetKeyName(12, "00121")
        Me.ImageList1.Images.SetKeyName(13, "02600")
        Me.ImageList1.Images.SetKeyName(14, "02602")
        Me.ImageList1.Images.SetKeyName(15, "02601")
        Me.ImageList1.Images.SetKeyName(16, "newcell.ico")
        Me.ImageList1.Images.SetKeyName(17, "modcell.ico")
        Me.ImageList1.Images.SetKeyName(18, "saveCell.ico")
        Me.ImageList1.Images.SetKeyName(19, "taoda")
        Me.ImageList1.Images.SetKeyName(20, "delCell")
        Me.ImageList1.Images.SetKeyName(21, "CRename")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 65)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tvCell)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(898, 452)
        Me.SplitContainerControl1.SplitterPosition = 244
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'tvCell
        '
        Me.tvCell.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.tvCell.Appearance.Empty.Options.UseBackColor = True
        Me.tvCell.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.tvCell.Appearance.EvenRow.Options.UseBackColor = True
        Me.tvCell.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tvCell.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.LightSkyBlue
        Me.tvCell.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tvCell.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Blue
        Me.tvCell.Appearance.FocusedCell.Options.UseBackColor = True
        Me.tvCell.Appearance.FocusedCell.Options.UseFont = True
        Me.tvCell.Appearance.FocusedCell.Options.UseForeColor = True
        Me.tvCell.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.tvCell.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.tvCell.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.tvCell.Appearance.FocusedRow.Options.UseBackColor = True
        Me.tvCell.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.tvCell.Appearance.FocusedRow.Options.UseForeColor = True
        Me.tvCell.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.tvCell.Appearance.FooterPanel.Options.UseBackColor = True
        Me.tvCell.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.tvCell.Appearance.FooterPanel.Options.UseForeColor = True
        Me.tvCell.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.GroupButton.Options.UseBackColor = True
        Me.tvCell.Appearance.GroupButton.Options.UseBorderColor = True
        Me.tvCell.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tvCell.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tvCell.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.tvCell.Appearance.GroupFooter.Options.UseBackColor = True
        Me.tvCell.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.tvCell.Appearance.GroupFooter.Options.UseForeColor = True
        Me.tvCell.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tvCell.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tvCell.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.tvCell.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.tvCell.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.tvCell.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.tvCell.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.tvCell.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.tvCell.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tvCell.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.tvCell.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.tvCell.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.tvCell.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.HorzLine.Options.UseBackColor = True
        Me.tvCell.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.tvCell.Appearance.OddRow.BorderColor = System.Drawing.Color.Ivory
        Me.tvCell.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.tvCell.Appearance.OddRow.Options.UseBackColor = True
        Me.tvCell.Appearance.OddRow.Options.UseBorderColor = True
        Me.tvCell.Appearance.OddRow.Options.UseForeColor = True
        Me.tvCell.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.tvCell.Appearance.Preview.Options.UseForeColor = True
        Me.tvCell.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.tvCell.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.tvCell.Appearance.Row.Options.UseBackColor = True
        Me.tvCell.Appearance.Row.Options.UseForeColor = True
        Me.tvCell.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.tvCell.Appearance.SelectedRow.Options.UseBackColor = True
        Me.tvCell.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.tvCell.Appearance.TreeLine.Options.UseBackColor = True
        Me.tvCell.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.tvCell.Appearance.VertLine.Options.UseBackColor = True
        Me.tvCell.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tvCell.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TLColNodeName})
        Me.tvCell.CustomizationFormBounds = New System.Drawing.Rectangle(35, 573, 250, 200)
        Me.tvCell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvCell.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tvCell.Location = New System.Drawing.Point(0, 0)
        Me.tvCell.Name = "tvCell"
        Me.tvCell.OptionsBehavior.Editable = False
        Me.tvCell.OptionsBehavior.PopulateServiceColumns = True
        Me.tvCell.OptionsDragAndDrop.ExpandNodeOnDrag = False
        Me.tvCell.OptionsView.ShowColumns = False
        Me.tvCell.OptionsView.ShowHorzLines = False
        Me.tvCell.OptionsView.ShowIndicator = False
        Me.tvCell.OptionsView.ShowVertLines = False
        Me.tvCell.SelectImageList = Me.ImageList2
        Me.tvCell.Size = New System.Drawing.Size(244, 452)
        Me.tvCell.TabIndex = 1
        '
        'TLColNodeName
        '
        Me.TLColNodeName.Caption = "检查用表名称"
        Me.TLColNodeName.FieldName = "检查用表名称"
        Me.TLColNodeName.MinWidth = 57
        Me.TLColNodeName.Name = "TLColNodeName"
        Me.TLColNodeName.Visible = True
        Me.TLColNodeName.VisibleIndex = 0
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
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lvCell)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.AxCell2)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.AxCell1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(648, 452)
        Me.SplitContainerControl2.SplitterPosition = 214
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'lvCell
        '
        Me.lvCell.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvCell.BackColor = System.Drawing.Color.White
        Me.lvCell.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName, Me.colDate})
        Me.lvCell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lvCell.FullRowSelect = True
        Me.lvCell.GridLines = True
        Me.lvCell.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvCell.HideSelection = False
        Me.lvCell.Location = New System.Drawing.Point(0, 0)
        Me.lvCell.MultiSelect = False
        Me.lvCell.Name = "lvCell"
        Me.lvCell.OwnerDraw = True
        Me.lvCell.ShowGroups = False
        Me.lvCell.Size = New System.Drawing.Size(214, 452)
        Me.lvCell.TabIndex = 0
        Me.lvCell.UseCompatibleStateImageBehavior = False
        Me.lvCell.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "ID"
        Me.colID.Width = 0
        '
        'colName
        '
        Me.colName.Text = "名称"
        Me.colName.Width = 120
        '
        'colDate
        '
        Me.colDate.Text = "日期"
        Me.colDate.Width = 100
        '
        'AxCell2
        '
        Me.AxCell2.Enabled = True
        Me.AxCell2.Location = New System.Drawing.Point(148, 257)
        Me.AxCell2.Name = "AxCell2"
        Me.AxCell2.OcxState = CType(resources.GetObject("AxCell2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCell2.Size = New System.Drawing.Size(70, 69)
        Me.AxCell2.TabIndex = 2
        Me.AxCell2.Visible = False
        '
        'AxCell1
        '
        Me.AxCell1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxCell1.Enabled = True
        Me.AxCell1.Location = New System.Drawing.Point(0, 0)
        Me.AxCell1.Name = "AxCell1"
        Me.AxCell1.OcxState = CType(resources.GetObject("AxCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCell1.Size = New System.Drawing.Size(428, 452)
        Me.AxCell1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(428, 452)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 1"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.biCellCol)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.DrawSizeGrip = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 1"
        '
        'frmViewSafe
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(898, 546)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewSafe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "安全检查表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.tvCell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.AxCell2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarTool As DevExpress.XtraBars.Bar
    Friend WithEvents BarStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents biSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents miZoomout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miZoomin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biFont As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biFontColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biAutoFill As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biInsertPic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biWrap As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biHL As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biHC As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biHR As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biVT As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biVM As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biVB As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents biTaoda As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tvCell As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TLColNodeName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents biCellName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents biCellRow As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents biCellCol As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents biAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents AxCell1 As AxCELL50Lib.AxCell
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents lvCell As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents biEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AxCell2 As AxCELL50Lib.AxCell
    Friend WithEvents biDel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biRename As DevExpress.XtraBars.BarButtonItem

End Class
