Partial Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelect))
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Me.TreeListColumn5 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbWire = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn8 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbSwitch = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOk = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOk_Word = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.grdCal = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbDX = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbDX2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbFuse = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbCrePrt = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbTrans = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTransaction = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TreeList1 = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn3 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn4 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn6 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn7 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn9 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn10 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn11 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn12 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn13 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn14 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn15 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.ImgTree = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.cmbWire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFuse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCrePrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeListColumn5
        '
        Me.TreeListColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn5.Caption = "导线"
        Me.TreeListColumn5.ColumnEdit = Me.cmbWire
        Me.TreeListColumn5.FieldName = "wire"
        Me.TreeListColumn5.Name = "TreeListColumn5"
        Me.TreeListColumn5.Visible = True
        Me.TreeListColumn5.VisibleIndex = 3
        '
        'cmbWire
        '
        Me.cmbWire.AutoHeight = False
        Me.cmbWire.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWire.Name = "cmbWire"
        '
        'TreeListColumn8
        '
        Me.TreeListColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn8.Caption = "开关"
        Me.TreeListColumn8.ColumnEdit = Me.cmbSwitch
        Me.TreeListColumn8.FieldName = "switch_Renamed"
        Me.TreeListColumn8.Name = "TreeListColumn8"
        Me.TreeListColumn8.Visible = True
        Me.TreeListColumn8.VisibleIndex = 6
        '
        'cmbSwitch
        '
        Me.cmbSwitch.AutoHeight = False
        Me.cmbSwitch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSwitch.Name = "cmbSwitch"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOk.Appearance.Options.UseFont = True
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(965, 14)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(80, 26)
        Me.cmdOk.TabIndex = 26
        Me.cmdOk.Text = "生  成"
        Me.ToolTip1.SetToolTip(Me.cmdOk, "使用软件生成设计方案")
        '
        'cmdOk_Word
        '
        Me.cmdOk_Word.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk_Word.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOk_Word.Appearance.Options.UseFont = True
        Me.cmdOk_Word.Image = CType(resources.GetObject("cmdOk_Word.Image"), System.Drawing.Image)
        Me.cmdOk_Word.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdOk_Word.Location = New System.Drawing.Point(817, 14)
        Me.cmdOk_Word.Name = "cmdOk_Word"
        Me.cmdOk_Word.Size = New System.Drawing.Size(116, 26)
        Me.cmdOk_Word.TabIndex = 27
        Me.cmdOk_Word.Text = "生成Word版"
        Me.ToolTip1.SetToolTip(Me.cmdOk_Word, "使用word生成临时用电施组设计（推荐）")
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), System.Drawing.Image)
        Me.cmdExcel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdExcel.Location = New System.Drawing.Point(338, 14)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(104, 26)
        Me.cmdExcel.TabIndex = 29
        Me.cmdExcel.Text = "输出到EXCEL"
        Me.ToolTip1.SetToolTip(Me.cmdExcel, "将电器件表输出到Excel中")
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmdCancel.Appearance.Options.UseFont = True
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(1077, 14)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 26)
        Me.cmdCancel.TabIndex = 28
        Me.cmdCancel.Text = "取  消"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdExcel)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOk_Word)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Text1)
        Me.Panel1.Controls.Add(Me.Check1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 633)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1185, 51)
        Me.Panel1.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(174, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 14)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "型号:"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Enabled = False
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(226, 17)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(94, 22)
        Me.Text1.TabIndex = 14
        Me.Text1.Text = "DT862-4A"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(12, 17)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(156, 22)
        Me.Check1.TabIndex = 13
        Me.Check1.Text = "系统图是否绘制电表"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(909, 238)
        Me.GridControl1.MainView = Me.grdCal
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cmbTrans, Me.cmbWire, Me.cmbDX, Me.cmbDX2, Me.cmbSwitch, Me.cmbFuse, Me.cmbCrePrt})
        Me.GridControl1.Size = New System.Drawing.Size(276, 231)
        Me.GridControl1.TabIndex = 17
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdCal})
        Me.GridControl1.Visible = False
        '
        'grdCal
        '
        Me.grdCal.Appearance.Row.Options.UseTextOptions = True
        Me.grdCal.Appearance.Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.grdCal.Appearance.SelectedRow.Options.UseTextOptions = True
        Me.grdCal.Appearance.SelectedRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.grdCal.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn15, Me.GridColumn14})
        Me.grdCal.GridControl = Me.GridControl1
        Me.grdCal.GroupCount = 2
        Me.grdCal.GroupFormat = " [#image]{1} {2}"
        Me.grdCal.Name = "grdCal"
        Me.grdCal.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn15, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn14, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "项目"
        Me.GridColumn1.FieldName = "projectName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 79
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "功率"
        Me.GridColumn2.FieldName = "power"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 79
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "电流"
        Me.GridColumn3.FieldName = "electric"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 73
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "变压器"
        Me.GridColumn4.FieldName = "transformer"
        Me.GridColumn4.Name = "GridColumn4"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "导线"
        Me.GridColumn5.ColumnEdit = Me.cmbWire
        Me.GridColumn5.FieldName = "wire"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 79
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "零线"
        Me.GridColumn6.ColumnEdit = Me.cmbDX
        Me.GridColumn6.FieldName = "fWireArea1"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 79
        '
        'cmbDX
        '
        Me.cmbDX.AutoHeight = False
        Me.cmbDX.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDX.Name = "cmbDX"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "地线"
        Me.GridColumn7.ColumnEdit = Me.cmbDX2
        Me.GridColumn7.FieldName = "fWireArea2"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 79
        '
        'cmbDX2
        '
        Me.cmbDX2.AutoHeight = False
        Me.cmbDX2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDX2.Name = "cmbDX2"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "开关"
        Me.GridColumn8.ColumnEdit = Me.cmbSwitch
        Me.GridColumn8.FieldName = "switch_Renamed"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 79
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "熔断器"
        Me.GridColumn9.ColumnEdit = Me.cmbFuse
        Me.GridColumn9.FieldName = "fuse"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 79
        '
        'cmbFuse
        '
        Me.cmbFuse.AutoHeight = False
        Me.cmbFuse.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFuse.Name = "cmbFuse"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "漏电保护器"
        Me.GridColumn10.ColumnEdit = Me.cmbCrePrt
        Me.GridColumn10.FieldName = "crePrt"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 8
        Me.GridColumn10.Width = 93
        '
        'cmbCrePrt
        '
        Me.cmbCrePrt.AutoHeight = False
        Me.cmbCrePrt.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrePrt.Name = "cmbCrePrt"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "导线类型"
        Me.GridColumn11.FieldName = "wireType"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "类型"
        Me.GridColumn12.FieldName = "type"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "下标"
        Me.GridColumn13.FieldName = "index"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'GridColumn15
        '
        Me.GridColumn15.FieldName = "zpxid"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 9
        '
        'GridColumn14
        '
        Me.GridColumn14.FieldName = "gxid"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 9
        '
        'cmbTrans
        '
        Me.cmbTrans.AutoHeight = False
        Me.cmbTrans.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTrans.Name = "cmbTrans"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cmbTransaction)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1185, 42)
        Me.Panel2.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 14)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "变压器选择："
        '
        'cmbTransaction
        '
        Me.cmbTransaction.FormattingEnabled = True
        Me.cmbTransaction.Location = New System.Drawing.Point(106, 11)
        Me.cmbTransaction.Name = "cmbTransaction"
        Me.cmbTransaction.Size = New System.Drawing.Size(172, 22)
        Me.cmbTransaction.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(371, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(699, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "注：表中出现""未选择""处，均表示该项在电器件参数库中没有找到符合条件的类型，请手动填写或将新类型添加到""电器件参数""中！"
        '
        'TreeList1
        '
        Me.TreeList1.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1, Me.TreeListColumn2, Me.TreeListColumn3, Me.TreeListColumn4, Me.TreeListColumn5, Me.TreeListColumn6, Me.TreeListColumn7, Me.TreeListColumn8, Me.TreeListColumn9, Me.TreeListColumn10, Me.TreeListColumn11, Me.TreeListColumn12, Me.TreeListColumn13, Me.TreeListColumn14, Me.TreeListColumn15})
        Me.TreeList1.Dock = System.Windows.Forms.DockStyle.Fill
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.Column = Me.TreeListColumn5
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "未选择"
        StyleFormatCondition2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        StyleFormatCondition2.Appearance.Options.UseBackColor = True
        StyleFormatCondition2.Column = Me.TreeListColumn8
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "未选择"
        Me.TreeList1.FormatConditions.AddRange(New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.TreeList1.KeyFieldName = "sn"
        Me.TreeList1.Location = New System.Drawing.Point(0, 42)
        Me.TreeList1.LookAndFeel.SkinName = "Office 2013"
        Me.TreeList1.Name = "TreeList1"
        Me.TreeList1.OptionsView.AutoWidth = False
        Me.TreeList1.ParentFieldName = "psn"
        Me.TreeList1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cmbTrans, Me.cmbWire, Me.cmbDX, Me.cmbDX2, Me.cmbSwitch, Me.cmbFuse, Me.cmbCrePrt})
        Me.TreeList1.SelectImageList = Me.ImgTree
        Me.TreeList1.Size = New System.Drawing.Size(1185, 591)
        Me.TreeList1.TabIndex = 19
        Me.TreeList1.TreeLevelWidth = 15
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn1.Caption = "项目"
        Me.TreeListColumn1.FieldName = "projectName"
        Me.TreeListColumn1.MinWidth = 91
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        Me.TreeListColumn1.Width = 91
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn2.Caption = "功率"
        Me.TreeListColumn2.FieldName = "power"
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 1
        '
        'TreeListColumn3
        '
        Me.TreeListColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn3.Caption = "电流"
        Me.TreeListColumn3.FieldName = "electric"
        Me.TreeListColumn3.Name = "TreeListColumn3"
        Me.TreeListColumn3.Visible = True
        Me.TreeListColumn3.VisibleIndex = 2
        '
        'TreeListColumn4
        '
        Me.TreeListColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn4.Caption = "变压器"
        Me.TreeListColumn4.FieldName = "transformer"
        Me.TreeListColumn4.Name = "TreeListColumn4"
        '
        'TreeListColumn6
        '
        Me.TreeListColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn6.Caption = "零线"
        Me.TreeListColumn6.ColumnEdit = Me.cmbDX
        Me.TreeListColumn6.FieldName = "fWireArea1"
        Me.TreeListColumn6.Name = "TreeListColumn6"
        Me.TreeListColumn6.Visible = True
        Me.TreeListColumn6.VisibleIndex = 4
        '
        'TreeListColumn7
        '
        Me.TreeListColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn7.Caption = "地线"
        Me.TreeListColumn7.ColumnEdit = Me.cmbDX2
        Me.TreeListColumn7.FieldName = "fWireArea2"
        Me.TreeListColumn7.Name = "TreeListColumn7"
        Me.TreeListColumn7.Visible = True
        Me.TreeListColumn7.VisibleIndex = 5
        '
        'TreeListColumn9
        '
        Me.TreeListColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn9.Caption = "熔断器"
        Me.TreeListColumn9.ColumnEdit = Me.cmbFuse
        Me.TreeListColumn9.FieldName = "fuse"
        Me.TreeListColumn9.Name = "TreeListColumn9"
        Me.TreeListColumn9.Visible = True
        Me.TreeListColumn9.VisibleIndex = 7
        '
        'TreeListColumn10
        '
        Me.TreeListColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn10.Caption = "漏电保护器"
        Me.TreeListColumn10.ColumnEdit = Me.cmbCrePrt
        Me.TreeListColumn10.FieldName = "crePrt"
        Me.TreeListColumn10.Name = "TreeListColumn10"
        Me.TreeListColumn10.Visible = True
        Me.TreeListColumn10.VisibleIndex = 8
        '
        'TreeListColumn11
        '
        Me.TreeListColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn11.Caption = "导线类型"
        Me.TreeListColumn11.FieldName = "wireType"
        Me.TreeListColumn11.Name = "TreeListColumn11"
        '
        'TreeListColumn12
        '
        Me.TreeListColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn12.Caption = "类型"
        Me.TreeListColumn12.FieldName = "type"
        Me.TreeListColumn12.Name = "TreeListColumn12"
        '
        'TreeListColumn13
        '
        Me.TreeListColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.TreeListColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TreeListColumn13.Caption = "下标"
        Me.TreeListColumn13.FieldName = "index"
        Me.TreeListColumn13.Name = "TreeListColumn13"
        '
        'TreeListColumn14
        '
        Me.TreeListColumn14.Caption = "sn"
        Me.TreeListColumn14.FieldName = "sn"
        Me.TreeListColumn14.Name = "TreeListColumn14"
        '
        'TreeListColumn15
        '
        Me.TreeListColumn15.Caption = "psn"
        Me.TreeListColumn15.FieldName = "psn"
        Me.TreeListColumn15.Name = "TreeListColumn15"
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
        Me.ImgTree.Images.SetKeyName(5, "5.png")
        Me.ImgTree.Images.SetKeyName(6, "-1.png")
        '
        'frmSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1185, 684)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.TreeList1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "选择电器件"
        CType(Me.cmbWire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFuse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrePrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
