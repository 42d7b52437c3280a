<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PKPMGX
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写释放以清理组件列表。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PKPMGX))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Me.TreeListColumn5 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbWire = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn8 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbSwitch = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.SpContainerMain = New DevExpress.XtraEditors.SplitContainerControl()
        Me.txtGXLen = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTaoDia = New System.Windows.Forms.TextBox()
        Me.cmbGXWireType = New System.Windows.Forms.ComboBox()
        Me._Label21_0 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbCableInsuType = New System.Windows.Forms.ComboBox()
        Me.cmbInsuType = New System.Windows.Forms.ComboBox()
        Me.cmbWireFSType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCoreType = New System.Windows.Forms.ComboBox()
        Me.cmbCableFSType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optGroup = New DevExpress.XtraEditors.RadioGroup()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCOS = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKX = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me._lblGX_0 = New System.Windows.Forms.Label()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.TreeList1 = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn3 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn4 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn6 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbDX = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn7 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbDX2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn9 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbFuse = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn10 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbCrePrt = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TreeListColumn11 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn12 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn13 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn14 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn15 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmbTrans = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.grdCal = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox7 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.cmbWire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpContainerMain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.optGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFuse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCrePrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'SpContainerMain
        '
        Me.SpContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpContainerMain.IsSplitterFixed = True
        Me.SpContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SpContainerMain.Name = "SpContainerMain"
        '
        'SpContainerMain.Panel1
        '
        Me.SpContainerMain.Panel1.AutoScroll = True
        Me.SpContainerMain.Panel1.Controls.Add(Me.txtGXLen)
        Me.SpContainerMain.Panel1.Controls.Add(Me.Label3)
        Me.SpContainerMain.Panel1.Controls.Add(Me.cmdOK)
        Me.SpContainerMain.Panel1.Controls.Add(Me.GroupBox2)
        Me.SpContainerMain.Panel1.Controls.Add(Me.GroupBox1)
        Me.SpContainerMain.Panel1.Controls.Add(Me.txtName)
        Me.SpContainerMain.Panel1.Controls.Add(Me._lblGX_0)
        Me.SpContainerMain.Panel1.MinSize = 230
        '
        'SpContainerMain.Panel2
        '
        Me.SpContainerMain.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SpContainerMain.Panel2.Text = "Panel2"
        Me.SpContainerMain.Size = New System.Drawing.Size(762, 456)
        Me.SpContainerMain.SplitterPosition = 230
        Me.SpContainerMain.TabIndex = 0
        Me.SpContainerMain.Text = "SplitContainerControl1"
        '
        'txtGXLen
        '
        Me.txtGXLen.AcceptsReturn = True
        Me.txtGXLen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGXLen.BackColor = System.Drawing.SystemColors.Window
        Me.txtGXLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGXLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGXLen.Location = New System.Drawing.Point(112, 40)
        Me.txtGXLen.MaxLength = 0
        Me.txtGXLen.Name = "txtGXLen"
        Me.txtGXLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGXLen.Size = New System.Drawing.Size(105, 21)
        Me.txtGXLen.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "干线长(m):"
        '
        'cmdOK
        '
        Me.cmdOK.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Appearance.Options.UseFont = True
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdOK.Location = New System.Drawing.Point(74, 376)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 26)
        Me.cmdOK.TabIndex = 28
        Me.cmdOK.Text = "保  存"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtTaoDia)
        Me.GroupBox2.Controls.Add(Me.cmbGXWireType)
        Me.GroupBox2.Controls.Add(Me._Label21_0)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbCableInsuType)
        Me.GroupBox2.Controls.Add(Me.cmbInsuType)
        Me.GroupBox2.Controls.Add(Me.cmbWireFSType)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbCoreType)
        Me.GroupBox2.Controls.Add(Me.cmbCableFSType)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 187)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(215, 173)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(12, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(83, 12)
        Me.Label20.TabIndex = 96
        Me.Label20.Text = "套管直径(mm):"
        '
        'txtTaoDia
        '
        Me.txtTaoDia.AcceptsReturn = True
        Me.txtTaoDia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaoDia.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaoDia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaoDia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaoDia.Location = New System.Drawing.Point(104, 142)
        Me.txtTaoDia.MaxLength = 0
        Me.txtTaoDia.Name = "txtTaoDia"
        Me.txtTaoDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaoDia.Size = New System.Drawing.Size(63, 21)
        Me.txtTaoDia.TabIndex = 95
        Me.txtTaoDia.Text = "50"
        '
        'cmbGXWireType
        '
        Me.cmbGXWireType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGXWireType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGXWireType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGXWireType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGXWireType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGXWireType.Items.AddRange(New Object() {"普通导线", "成套电缆"})
        Me.cmbGXWireType.Location = New System.Drawing.Point(9, 38)
        Me.cmbGXWireType.Name = "cmbGXWireType"
        Me.cmbGXWireType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGXWireType.Size = New System.Drawing.Size(200, 20)
        Me.cmbGXWireType.TabIndex = 85
        '
        '_Label21_0
        '
        Me._Label21_0.AutoSize = True
        Me._Label21_0.BackColor = System.Drawing.Color.Transparent
        Me._Label21_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label21_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label21_0.Location = New System.Drawing.Point(6, 18)
        Me._Label21_0.Name = "_Label21_0"
        Me._Label21_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label21_0.Size = New System.Drawing.Size(155, 12)
        Me._Label21_0.TabIndex = 86
        Me._Label21_0.Text = "总配箱至分配箱线导线类型:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(71, 12)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "绝缘层材料:"
        '
        'cmbCableInsuType
        '
        Me.cmbCableInsuType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCableInsuType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCableInsuType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCableInsuType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCableInsuType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCableInsuType.Items.AddRange(New Object() {"聚氯乙烯", "聚氯乙烯(铠装)", "交联聚乙烯", "交联聚乙烯(铠装)"})
        Me.cmbCableInsuType.Location = New System.Drawing.Point(104, 116)
        Me.cmbCableInsuType.Name = "cmbCableInsuType"
        Me.cmbCableInsuType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCableInsuType.Size = New System.Drawing.Size(105, 20)
        Me.cmbCableInsuType.TabIndex = 94
        '
        'cmbInsuType
        '
        Me.cmbInsuType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInsuType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInsuType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInsuType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbInsuType.Items.AddRange(New Object() {"橡皮", "塑料"})
        Me.cmbInsuType.Location = New System.Drawing.Point(104, 116)
        Me.cmbInsuType.Name = "cmbInsuType"
        Me.cmbInsuType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbInsuType.Size = New System.Drawing.Size(105, 20)
        Me.cmbInsuType.TabIndex = 93
        '
        'cmbWireFSType
        '
        Me.cmbWireFSType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbWireFSType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbWireFSType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbWireFSType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWireFSType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbWireFSType.Items.AddRange(New Object() {"空气明敷", "穿焊接钢管", "穿硬塑料管"})
        Me.cmbWireFSType.Location = New System.Drawing.Point(104, 64)
        Me.cmbWireFSType.Name = "cmbWireFSType"
        Me.cmbWireFSType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbWireFSType.Size = New System.Drawing.Size(105, 20)
        Me.cmbWireFSType.TabIndex = 89
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(36, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "敷设方式:"
        '
        'cmbCoreType
        '
        Me.cmbCoreType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCoreType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCoreType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCoreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoreType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCoreType.Items.AddRange(New Object() {"铜", "铝"})
        Me.cmbCoreType.Location = New System.Drawing.Point(104, 90)
        Me.cmbCoreType.Name = "cmbCoreType"
        Me.cmbCoreType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCoreType.Size = New System.Drawing.Size(105, 20)
        Me.cmbCoreType.TabIndex = 91
        '
        'cmbCableFSType
        '
        Me.cmbCableFSType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCableFSType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCableFSType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCableFSType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCableFSType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCableFSType.Items.AddRange(New Object() {"空气明敷", "埋地敷设"})
        Me.cmbCableFSType.Location = New System.Drawing.Point(104, 64)
        Me.cmbCableFSType.Name = "cmbCableFSType"
        Me.cmbCableFSType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCableFSType.Size = New System.Drawing.Size(105, 20)
        Me.cmbCableFSType.TabIndex = 88
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(36, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "线芯材料:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optGroup)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCOS)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtKX)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(215, 114)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        '
        'optGroup
        '
        Me.optGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optGroup.EditValue = True
        Me.optGroup.Location = New System.Drawing.Point(9, 66)
        Me.optGroup.Name = "optGroup"
        Me.optGroup.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optGroup.Properties.Appearance.Options.UseBackColor = True
        Me.optGroup.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.optGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "动力线路"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "照明线路")})
        Me.optGroup.Size = New System.Drawing.Size(200, 43)
        ToolTipTitleItem1.Text = "选择干线类别"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "若设置成 ‘动力线路’，则该条线路中可以设置动力分配箱备,也可以设置照明分配箱" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "若设置成 ‘照明线路’，则该条线路中只能设置照明分配箱"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.optGroup.SuperTip = SuperToolTip1
        Me.optGroup.TabIndex = 84
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "功率因数Cosφ:"
        '
        'txtCOS
        '
        Me.txtCOS.AcceptsReturn = True
        Me.txtCOS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCOS.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOS.Location = New System.Drawing.Point(104, 15)
        Me.txtCOS.MaxLength = 0
        Me.txtCOS.Name = "txtCOS"
        Me.txtCOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOS.Size = New System.Drawing.Size(105, 21)
        Me.txtCOS.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "需要系数Kx:"
        '
        'txtKX
        '
        Me.txtKX.AcceptsReturn = True
        Me.txtKX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKX.BackColor = System.Drawing.SystemColors.Window
        Me.txtKX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKX.Location = New System.Drawing.Point(104, 43)
        Me.txtKX.MaxLength = 0
        Me.txtKX.Name = "txtKX"
        Me.txtKX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKX.Size = New System.Drawing.Size(105, 21)
        Me.txtKX.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.BackColor = System.Drawing.SystemColors.Info
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(112, 13)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(105, 21)
        Me.txtName.TabIndex = 78
        '
        '_lblGX_0
        '
        Me._lblGX_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._lblGX_0.AutoSize = True
        Me._lblGX_0.BackColor = System.Drawing.Color.Transparent
        Me._lblGX_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGX_0.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblGX_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGX_0.Location = New System.Drawing.Point(39, 16)
        Me._lblGX_0.Name = "_lblGX_0"
        Me._lblGX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGX_0.Size = New System.Drawing.Size(64, 12)
        Me._lblGX_0.TabIndex = 77
        Me._lblGX_0.Text = "干线名称:"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.CustomHeaderButtons.AddRange(New DevExpress.XtraTab.Buttons.CustomHeaderButton() {New DevExpress.XtraTab.Buttons.CustomHeaderButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "导出Excel", -1, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("XtraTabControl1.CustomHeaderButtons"), System.Drawing.Image), SerializableAppearanceObject1, "当前统计表保存为Excel", Nothing, Nothing, True)})
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(520, 456)
        Me.XtraTabControl1.TabIndex = 22
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.TreeList1)
        Me.XtraTabPage1.Image = CType(resources.GetObject("XtraTabPage1.Image"), System.Drawing.Image)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(518, 426)
        Me.XtraTabPage1.Text = "用电量统计表"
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
        Me.TreeList1.Location = New System.Drawing.Point(0, 0)
        Me.TreeList1.LookAndFeel.SkinName = "Office 2013"
        Me.TreeList1.Name = "TreeList1"
        Me.TreeList1.OptionsBehavior.Editable = False
        Me.TreeList1.OptionsView.AutoWidth = False
        Me.TreeList1.ParentFieldName = "psn"
        Me.TreeList1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cmbTrans, Me.cmbWire, Me.cmbDX, Me.cmbDX2, Me.cmbSwitch, Me.cmbFuse, Me.cmbCrePrt})
        Me.TreeList1.Size = New System.Drawing.Size(518, 426)
        Me.TreeList1.TabIndex = 20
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
        'cmbDX
        '
        Me.cmbDX.AutoHeight = False
        Me.cmbDX.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDX.Name = "cmbDX"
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
        'cmbDX2
        '
        Me.cmbDX2.AutoHeight = False
        Me.cmbDX2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDX2.Name = "cmbDX2"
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
        'cmbFuse
        '
        Me.cmbFuse.AutoHeight = False
        Me.cmbFuse.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFuse.Name = "cmbFuse"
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
        'cmbCrePrt
        '
        Me.cmbCrePrt.AutoHeight = False
        Me.cmbCrePrt.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrePrt.Name = "cmbCrePrt"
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
        'cmbTrans
        '
        Me.cmbTrans.AutoHeight = False
        Me.cmbTrans.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTrans.Name = "cmbTrans"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GridControl1)
        Me.XtraTabPage2.Image = CType(resources.GetObject("XtraTabPage2.Image"), System.Drawing.Image)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(521, 425)
        Me.XtraTabPage2.Text = "采购统计表"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.grdCal
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox7, Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.RepositoryItemComboBox4, Me.RepositoryItemComboBox5, Me.RepositoryItemComboBox6})
        Me.GridControl1.Size = New System.Drawing.Size(521, 425)
        Me.GridControl1.TabIndex = 18
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdCal})
        '
        'grdCal
        '
        Me.grdCal.Appearance.GroupRow.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.grdCal.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdCal.Appearance.GroupRow.Options.UseBackColor = True
        Me.grdCal.Appearance.GroupRow.Options.UseForeColor = True
        Me.grdCal.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.grdCal.GridControl = Me.GridControl1
        Me.grdCal.GroupCount = 1
        Me.grdCal.GroupFormat = " [#image]{1} {2}"
        Me.grdCal.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "type", Nothing, "")})
        Me.grdCal.Name = "grdCal"
        Me.grdCal.OptionsBehavior.Editable = False
        Me.grdCal.OptionsView.ShowGroupPanel = False
        Me.grdCal.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn3, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "物品名称"
        Me.GridColumn1.FieldName = "name"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 255
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "数量"
        Me.GridColumn2.FieldName = "num"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 170
        '
        'GridColumn3
        '
        Me.GridColumn3.FieldName = "type"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "num", "")})
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "index"
        Me.GridColumn4.FieldName = "index"
        Me.GridColumn4.Name = "GridColumn4"
        '
        'RepositoryItemComboBox7
        '
        Me.RepositoryItemComboBox7.AutoHeight = False
        Me.RepositoryItemComboBox7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox7.Name = "RepositoryItemComboBox7"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.AutoHeight = False
        Me.RepositoryItemComboBox5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        '
        'PKPMGX
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.Controls.Add(Me.SpContainerMain)
        Me.Name = "PKPMGX"
        Me.Size = New System.Drawing.Size(762, 456)
        CType(Me.cmbWire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpContainerMain.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.optGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFuse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrePrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SpContainerMain As DevExpress.XtraEditors.SplitContainerControl
    Public WithEvents txtTaoDia As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents cmbCableInsuType As System.Windows.Forms.ComboBox
    Public WithEvents cmbInsuType As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbCoreType As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmbWireFSType As System.Windows.Forms.ComboBox
    Public WithEvents cmbCableFSType As System.Windows.Forms.ComboBox
    Public WithEvents cmbGXWireType As System.Windows.Forms.ComboBox
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _Label21_0 As System.Windows.Forms.Label
    Public WithEvents _lblGX_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optGroup As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtCOS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtKX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TreeList1 As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn3 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn4 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn5 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbWire As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn6 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbDX As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn7 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbDX2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn8 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbSwitch As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn9 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbFuse As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn10 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbCrePrt As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TreeListColumn11 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn12 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn13 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn14 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn15 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmbTrans As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Public WithEvents grdCal As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox7 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Public WithEvents txtGXLen As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
