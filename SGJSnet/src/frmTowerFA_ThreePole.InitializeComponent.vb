Partial Class frmTowerFA_ThreePole

    ' The designer part of this form is not in the code: this makes the controls its pieces declare
    ' and sets them out (DesignerLayout) on the tabs of the sister forms frmTowerFA and frmTowerFA_Sa:
    ' 附着 (the attachment fields, labelled as there), 基础 and 绘图 (the drawing bar over the picture).
    ' Of the 基础 boxes the code names only TextEdit14 (D) and TextEdit20 (d, CheckData(3)); those that
    ' frmTowerFA gives a quantity of this form keep it (b, c, d1, l1, l2), the others take WriteProFile's
    ' values in the order it writes them.
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.ClingGrid1 = New SGJSnet.ClingGrid()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.AxImageShow1 = New AxShowImg.AxImageShow()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Text = "附着类型"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "附着截面特征"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "型号"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "塔吊总高度H(m)"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "塔吊基础埋深h0(m)"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "附着节点数"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "a(mm)"
        Me.Label12.AutoSize = True
        Me.Label12.Text = "b(mm)"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "b1(mm)"
        Me.Label13.AutoSize = True
        Me.Label13.Text = "b2(mm)"
        Me.Label9.AutoSize = True
        Me.Label9.Text = "b3(mm)"
        Me.Label14.AutoSize = True
        Me.Label14.Text = "b4(mm)"
        Me.Label10.AutoSize = True
        Me.Label10.Text = "b5(mm)"
        Me.Label15.AutoSize = True
        Me.Label15.Text = "d(mm)"
        Me.Label11.AutoSize = True
        Me.Label11.Text = "e(mm)"
        Me.Label16.AutoSize = True
        Me.Label16.Text = "承台长度或宽度b(mm)"
        Me.Label17.AutoSize = True
        Me.Label17.Text = "桩间距a(mm)"
        Me.Label18.AutoSize = True
        Me.Label18.Text = "扩孔孔径D(mm)"
        Me.Label19.AutoSize = True
        Me.Label19.Text = "塔机柱脚间距c(mm)"
        Me.Label20.AutoSize = True
        Me.Label20.Text = "承台厚度h(mm)"
        Me.Label21.AutoSize = True
        Me.Label21.Text = "地脚螺栓总长度l(mm)"
        Me.Label24.AutoSize = True
        Me.Label24.Text = "钢垫板宽度d1(mm)"
        Me.Label25.AutoSize = True
        Me.Label25.Text = "地脚螺栓外露长度l1(mm)"
        Me.Label28.AutoSize = True
        Me.Label28.Text = "桩直径d(mm)"
        Me.Label29.AutoSize = True
        Me.Label29.Text = "地脚螺栓间距l2(mm)"
        Me.Label30.AutoSize = True
        Me.Label30.Text = "扩孔长度h1(mm)"
        Me.Label31.AutoSize = True
        Me.Label31.Text = "桩主筋伸入基础长度h2(mm)"
        Me.Label26.AutoSize = True
        Me.Label26.Text = "桩深度H(mm)"
        Me.Label23.AutoSize = True
        Me.Label23.Text = "基础尺寸e(mm)"
        Me.Label22.AutoSize = True
        Me.Label22.Text = "混凝土强度等级"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"类型一", "类型二", "类型三", "类型四"})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"工字钢", "槽钢", "角钢", "格构形式"})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ClingGrid1.Size = New System.Drawing.Size(264, 163)
        Me.PictureEdit1.Size = New System.Drawing.Size(275, 253)
        Me.PictureEdit2.Size = New System.Drawing.Size(264, 253)
        Me.PictureEdit3.Size = New System.Drawing.Size(299, 310)
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarSubItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarSubItem3, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarSubItem4, Me.BarButtonItem7, Me.BarButtonItem8})
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4)})
        Me.BarSubItem1.Caption = "附着平面"
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.BarButtonItem1.Caption = "新建"
        Me.BarButtonItem2.Caption = "编辑"
        Me.BarSubItem2.Caption = "附着立面"
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4)})
        Me.BarButtonItem3.Caption = "新建"
        Me.BarButtonItem4.Caption = "编辑"
        Me.BarSubItem3.Caption = "塔吊基础"
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6)})
        Me.BarButtonItem5.Caption = "新建"
        Me.BarButtonItem6.Caption = "编辑"
        Me.BarSubItem4.Caption = "基础平面配筋"
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8)})
        Me.BarButtonItem7.Caption = "新建"
        Me.BarButtonItem8.Caption = "编辑"
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Size = New System.Drawing.Size(563, 31)
        Me.AxImageShow1.Size = New System.Drawing.Size(563, 493)
        Me.BarManager1.Form = Me.XtraTabPage3
        DesignerLayout.Arrange(Me.XtraTabPage1, New Object() {Me.Label1, Me.ComboBoxEdit1, Me.Label2, Me.ComboBoxEdit2, Me.Label3, Me.ComboBoxEdit3, Me.Label4, Me.TextEdit1, Me.Label6, Me.TextEdit2, Me.Label5, Me.SpinEdit1, Me.ClingGrid1, Me.Label7, Me.TextEdit3, Me.Label12, Me.TextEdit8, Me.Label8, Me.TextEdit4, Me.Label13, Me.TextEdit9, Me.Label9, Me.TextEdit5, Me.Label14, Me.TextEdit10, Me.Label10, Me.TextEdit6, Me.Label15, Me.TextEdit11, Me.Label11, Me.TextEdit7, Me.PictureEdit1, Me.PictureEdit2}, _
            New String() {"Label1", "ComboBoxEdit1", "Label2", "ComboBoxEdit2", "Label3", "ComboBoxEdit3", "Label4", "TextEdit1", "Label6", "TextEdit2", "Label5", "SpinEdit1", "ClingGrid1", "Label7", "TextEdit3", "Label12", "TextEdit8", "Label8", "TextEdit4", "Label13", "TextEdit9", "Label9", "TextEdit5", "Label14", "TextEdit10", "Label10", "TextEdit6", "Label15", "TextEdit11", "Label11", "TextEdit7", "PictureEdit1", "PictureEdit2"})
        DesignerLayout.Arrange(Me.XtraTabPage2, New Object() {Me.Label16, Me.TextEdit12, Me.Label17, Me.TextEdit13, Me.Label18, Me.TextEdit14, Me.Label19, Me.TextEdit15, Me.Label20, Me.TextEdit16, Me.Label21, Me.TextEdit17, Me.Label24, Me.TextEdit18, Me.Label25, Me.TextEdit19, Me.Label28, Me.TextEdit20, Me.Label29, Me.TextEdit21, Me.Label30, Me.TextEdit22, Me.Label31, Me.TextEdit23, Me.Label26, Me.TextEdit24, Me.Label23, Me.TextEdit25, Me.Label22, Me.ComboBoxEdit4, Me.PictureEdit3}, _
            New String() {"Label16", "TextEdit12", "Label17", "TextEdit13", "Label18", "TextEdit14", "Label19", "TextEdit15", "Label20", "TextEdit16", "Label21", "TextEdit17", "Label24", "TextEdit18", "Label25", "TextEdit19", "Label28", "TextEdit20", "Label29", "TextEdit21", "Label30", "TextEdit22", "Label31", "TextEdit23", "Label26", "TextEdit24", "Label23", "TextEdit25", "Label22", "ComboBoxEdit4", "PictureEdit3"})
        DesignerLayout.Arrange(Me.XtraTabPage3, New Object() {Me.barDockControlTop, Me.AxImageShow1}, _
            New String() {"barDockControlTop", "AxImageShow1"})
        ' The columns break after whole label and box pairs, so that no label is parted from its box.
        CType(Me.XtraTabPage1.Controls("DesignerFlow"), System.Windows.Forms.FlowLayoutPanel).SetFlowBreak(Me.ClingGrid1, True)
        CType(Me.XtraTabPage1.Controls("DesignerFlow"), System.Windows.Forms.FlowLayoutPanel).SetFlowBreak(Me.TextEdit7, True)
        CType(Me.XtraTabPage2.Controls("DesignerFlow"), System.Windows.Forms.FlowLayoutPanel).SetFlowBreak(Me.TextEdit19, True)
        Me.Panel1.Name = "Panel1"
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.XtraTabPage1.Text = "附着"
        Me.XtraTabPage2.Text = "基础"
        Me.XtraTabPage3.Text = "绘图"
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabControl1.Size = New System.Drawing.Size(568, 550)
        Me.SimpleButton1.Location = New System.Drawing.Point(387, 561)
        Me.SimpleButton1.Size = New System.Drawing.Size(77, 25)
        Me.SimpleButton1.Text = "方案"
        Me.SimpleButton2.Location = New System.Drawing.Point(480, 561)
        Me.SimpleButton2.Size = New System.Drawing.Size(77, 25)
        Me.SimpleButton2.Text = "取消"
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.XtraTabControl1, Me.SimpleButton1, Me.SimpleButton2})
        Me.Controls.Add(Me.Panel1)
        Me.ClientSize = New System.Drawing.Size(572, 598)
        Me.Name = "frmTowerFA_ThreePole"
        Me.Text = "塔吊三桩与承台基础施工方案"
        Me.ResumeLayout(False)
    End Sub

End Class
