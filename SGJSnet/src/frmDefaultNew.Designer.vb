<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaultNew
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaultNew))
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.ImageCollectionFuncTran = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lblTip = New DevExpress.XtraEditors.LabelControl()
        Me.lblTel = New DevExpress.XtraEditors.LabelControl()
        Me.picLogo = New DevExpress.XtraEditors.PictureEdit()
        Me.TileControl1 = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup1 = New DevExpress.XtraEditors.TileGroup()
        Me.tiJSJ = New DevExpress.XtraEditors.TileItem()
        Me.tiMB = New DevExpress.XtraEditors.TileItem()
        Me.tiDZ = New DevExpress.XtraEditors.TileItem()
        Me.tiJPS = New DevExpress.XtraEditors.TileItem()
        Me.tiTD = New DevExpress.XtraEditors.TileItem()
        Me.tiHNT = New DevExpress.XtraEditors.TileItem()
        Me.tiSZ = New DevExpress.XtraEditors.TileItem()
        Me.tiLS = New DevExpress.XtraEditors.TileItem()
        CType(Me.ImageCollectionFuncTran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageCollectionFuncTran
        '
        Me.ImageCollectionFuncTran.ImageSize = New System.Drawing.Size(100, 100)
        Me.ImageCollectionFuncTran.ImageStream = CType(resources.GetObject("ImageCollectionFuncTran.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollectionFuncTran.Images.SetKeyName(0, "jsj.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(1, "mb1.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(2, "td.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(3, "hnt.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(4, "dz.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(5, "jps.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(6, "sz.png")
        Me.ImageCollectionFuncTran.Images.SetKeyName(7, "ls.png")
        '
        'lblTip
        '
        Me.lblTip.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblTip.Appearance.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTip.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblTip.Appearance.Options.UseBackColor = True
        Me.lblTip.Appearance.Options.UseFont = True
        Me.lblTip.Appearance.Options.UseForeColor = True
        Me.lblTip.Location = New System.Drawing.Point(549, 70)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(260, 20)
        Me.lblTip.TabIndex = 4
        Me.lblTip.Text = "专业赢得信赖  服务彰显品质"
        '
        'lblTel
        '
        Me.lblTel.AllowHtmlString = True
        Me.lblTel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTel.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblTel.Appearance.Options.UseForeColor = True
        Me.lblTel.Appearance.Options.UseTextOptions = True
        Me.lblTel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblTel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTel.Location = New System.Drawing.Point(45, 527)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(372, 52)
        Me.lblTel.TabIndex = 0
        Me.lblTel.Text = resources.GetString("lblTel.Text")
        '
        'picLogo
        '
        Me.picLogo.EditValue = resources.GetObject("picLogo.EditValue")
        Me.picLogo.Location = New System.Drawing.Point(34, 50)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Properties.Appearance.Options.UseBackColor = True
        Me.picLogo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.picLogo.Properties.ShowMenu = False
        Me.picLogo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picLogo.Size = New System.Drawing.Size(171, 54)
        Me.picLogo.TabIndex = 3
        '
        'TileControl1
        '
        Me.TileControl1.AllowDrag = False
        Me.TileControl1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileControl1.AllowItemHover = True
        Me.TileControl1.AppearanceText.Font = New System.Drawing.Font("黑体", 23.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileControl1.AppearanceText.ForeColor = System.Drawing.Color.White
        Me.TileControl1.AppearanceText.Image = CType(resources.GetObject("TileControl1.AppearanceText.Image"), System.Drawing.Image)
        Me.TileControl1.AppearanceText.Options.UseFont = True
        Me.TileControl1.AppearanceText.Options.UseForeColor = True
        Me.TileControl1.AppearanceText.Options.UseImage = True
        Me.TileControl1.BackgroundImage = CType(resources.GetObject("TileControl1.BackgroundImage"), System.Drawing.Image)
        Me.TileControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TileControl1.ColumnCount = 4
        Me.TileControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TileControl1.Groups.Add(Me.TileGroup1)
        Me.TileControl1.Images = Me.ImageCollectionFuncTran
        Me.TileControl1.IndentBetweenItems = 80
        Me.TileControl1.ItemContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollLeft
        Me.TileControl1.ItemSize = 111
        Me.TileControl1.ItemTextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        Me.TileControl1.Location = New System.Drawing.Point(0, 0)
        Me.TileControl1.MaxId = 8
        Me.TileControl1.Name = "TileControl1"
        Me.TileControl1.Padding = New System.Windows.Forms.Padding(23, 58, 23, 58)
        Me.TileControl1.RowCount = 2
        Me.TileControl1.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.TileControl1.ShowText = True
        Me.TileControl1.Size = New System.Drawing.Size(975, 615)
        Me.TileControl1.TabIndex = 1
        Me.TileControl1.Text = "           建筑施工整体解决方案"
        Me.TileControl1.VerticalContentAlignment = DevExpress.Utils.VertAlignment.Center
        '
        'TileGroup1
        '
        Me.TileGroup1.Items.Add(Me.tiJSJ)
        Me.TileGroup1.Items.Add(Me.tiMB)
        Me.TileGroup1.Items.Add(Me.tiDZ)
        Me.TileGroup1.Items.Add(Me.tiJPS)
        Me.TileGroup1.Items.Add(Me.tiTD)
        Me.TileGroup1.Items.Add(Me.tiHNT)
        Me.TileGroup1.Items.Add(Me.tiSZ)
        Me.TileGroup1.Items.Add(Me.tiLS)
        Me.TileGroup1.Name = "TileGroup1"
        Me.TileGroup1.Text = Nothing
        '
        'tiJSJ
        '
        Me.tiJSJ.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiJSJ.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiJSJ.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiJSJ.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiJSJ.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiJSJ.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiJSJ.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiJSJ.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiJSJ.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiJSJ.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiJSJ.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiJSJ.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiJSJ.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiJSJ.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiJSJ.AppearanceItem.Normal.Options.UseFont = True
        Me.tiJSJ.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement1.ImageOptions.ImageIndex = 0
        TileItemElement1.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement1.ImageOptions.ImageToTextIndent = 5
        TileItemElement1.Text = "脚手架工程"
        TileItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiJSJ.Elements.Add(TileItemElement1)
        Me.tiJSJ.Id = 0
        Me.tiJSJ.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiJSJ.Name = "tiJSJ"
        Me.tiJSJ.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiMB
        '
        Me.tiMB.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiMB.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiMB.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiMB.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiMB.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiMB.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiMB.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiMB.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiMB.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiMB.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiMB.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiMB.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiMB.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiMB.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiMB.AppearanceItem.Normal.Options.UseFont = True
        Me.tiMB.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiMB.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement2.ImageOptions.ImageIndex = 1
        TileItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement2.Text = "模板工程"
        TileItemElement2.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiMB.Elements.Add(TileItemElement2)
        Me.tiMB.Id = 1
        Me.tiMB.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiMB.Name = "tiMB"
        Me.tiMB.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiDZ
        '
        Me.tiDZ.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiDZ.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiDZ.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiDZ.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiDZ.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiDZ.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiDZ.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiDZ.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiDZ.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiDZ.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiDZ.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiDZ.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiDZ.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiDZ.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiDZ.AppearanceItem.Normal.Options.UseFont = True
        Me.tiDZ.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiDZ.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement3.ImageOptions.ImageIndex = 4
        TileItemElement3.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInsideCenter
        TileItemElement3.Text = "吊装工程"
        TileItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiDZ.Elements.Add(TileItemElement3)
        Me.tiDZ.Id = 2
        Me.tiDZ.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiDZ.Name = "tiDZ"
        Me.tiDZ.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiJPS
        '
        Me.tiJPS.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiJPS.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiJPS.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiJPS.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiJPS.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiJPS.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiJPS.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiJPS.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiJPS.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiJPS.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiJPS.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiJPS.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiJPS.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiJPS.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiJPS.AppearanceItem.Normal.Options.UseFont = True
        Me.tiJPS.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiJPS.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement4.ImageOptions.ImageIndex = 5
        TileItemElement4.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInsideCenter
        TileItemElement4.Text = "降排水工程"
        TileItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiJPS.Elements.Add(TileItemElement4)
        Me.tiJPS.Id = 3
        Me.tiJPS.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiJPS.Name = "tiJPS"
        Me.tiJPS.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiTD
        '
        Me.tiTD.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiTD.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiTD.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiTD.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiTD.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiTD.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiTD.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiTD.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiTD.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiTD.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiTD.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiTD.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiTD.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiTD.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiTD.AppearanceItem.Normal.Options.UseFont = True
        Me.tiTD.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiTD.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement5.ImageOptions.ImageIndex = 2
        TileItemElement5.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement5.Text = "塔吊工程"
        TileItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiTD.Elements.Add(TileItemElement5)
        Me.tiTD.Id = 4
        Me.tiTD.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiTD.Name = "tiTD"
        Me.tiTD.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiHNT
        '
        Me.tiHNT.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiHNT.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiHNT.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiHNT.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiHNT.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiHNT.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiHNT.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiHNT.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiHNT.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiHNT.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiHNT.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiHNT.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiHNT.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiHNT.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiHNT.AppearanceItem.Normal.Options.UseFont = True
        Me.tiHNT.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiHNT.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement6.ImageOptions.ImageIndex = 3
        TileItemElement6.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement6.Text = "混凝土工程"
        TileItemElement6.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiHNT.Elements.Add(TileItemElement6)
        Me.tiHNT.Id = 5
        Me.tiHNT.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiHNT.Name = "tiHNT"
        Me.tiHNT.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiSZ
        '
        Me.tiSZ.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiSZ.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiSZ.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiSZ.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiSZ.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiSZ.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiSZ.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiSZ.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiSZ.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiSZ.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiSZ.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiSZ.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiSZ.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiSZ.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiSZ.AppearanceItem.Normal.Options.UseFont = True
        Me.tiSZ.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiSZ.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement7.ImageOptions.ImageIndex = 6
        TileItemElement7.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInsideCenter
        TileItemElement7.Text = "市政工程"
        TileItemElement7.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiSZ.Elements.Add(TileItemElement7)
        Me.tiSZ.Id = 6
        Me.tiSZ.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiSZ.Name = "tiSZ"
        Me.tiSZ.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'tiLS
        '
        Me.tiLS.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiLS.AppearanceItem.Hovered.BorderColor = System.Drawing.Color.Lime
        Me.tiLS.AppearanceItem.Hovered.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.tiLS.AppearanceItem.Hovered.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tiLS.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.tiLS.AppearanceItem.Hovered.Options.UseBorderColor = True
        Me.tiLS.AppearanceItem.Hovered.Options.UseFont = True
        Me.tiLS.AppearanceItem.Hovered.Options.UseForeColor = True
        Me.tiLS.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.tiLS.AppearanceItem.Normal.BorderColor = System.Drawing.Color.White
        Me.tiLS.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.tiLS.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.tiLS.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tiLS.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tiLS.AppearanceItem.Normal.Options.UseFont = True
        Me.tiLS.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tiLS.ContentAnimation = DevExpress.XtraEditors.TileItemContentAnimationType.ScrollDown
        TileItemElement8.ImageOptions.ImageIndex = 7
        TileItemElement8.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInsideCenter
        TileItemElement8.Text = "临时设施"
        TileItemElement8.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.tiLS.Elements.Add(TileItemElement8)
        Me.tiLS.Id = 7
        Me.tiLS.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.tiLS.Name = "tiLS"
        Me.tiLS.TextShowMode = DevExpress.XtraEditors.TileItemContentShowMode.Always
        '
        'frmDefaultNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(975, 615)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.TileControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDefaultNew"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "主页"
        Me.TopMost = True
        CType(Me.ImageCollectionFuncTran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TileControl1 As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup1 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents tiJSJ As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiMB As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiDZ As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiJPS As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiTD As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiHNT As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiSZ As DevExpress.XtraEditors.TileItem
    Friend WithEvents tiLS As DevExpress.XtraEditors.TileItem
    Friend WithEvents picLogo As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblTip As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ImageCollectionFuncTran As DevExpress.Utils.ImageCollection
    Friend WithEvents lblTel As DevExpress.XtraEditors.LabelControl
End Class
