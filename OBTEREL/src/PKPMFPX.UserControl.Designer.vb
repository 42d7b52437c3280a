<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PKPMFPX
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PKPMFPX))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.SpContainerMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
        Me.cmbGroupType = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbEGWireType = New System.Windows.Forms.ComboBox
        Me.txtTaoDia = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbCoreType = New System.Windows.Forms.ComboBox
        Me.cmbInsuType = New System.Windows.Forms.ComboBox
        Me.cmbCableInsuType = New System.Windows.Forms.ComboBox
        Me.cmbCableFSType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbWireFSType = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optGroup = New DevExpress.XtraEditors.RadioGroup
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCOS = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtKX = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtGXlen = New System.Windows.Forms.TextBox
        Me.cmbCrePos = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.SpContainerRight = New System.Windows.Forms.SplitContainer
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsMenuItemAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMenuItemDel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsMenuItemCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMenuItemPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.grdEG = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbGroup = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbU = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbVType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWireType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbWireType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbCoreTypeEG = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbCableFSTypeEG = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbCableInsuTypeEG = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbWireFSTypeEG = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.cmbInsuTypeEG = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cmdInsert = New DevExpress.XtraEditors.SimpleButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SpContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpContainerMain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.optGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpContainerRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpContainerRight.Panel1.SuspendLayout()
        Me.SpContainerRight.Panel2.SuspendLayout()
        Me.SpContainerRight.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.grdEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWireType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCoreTypeEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCableFSTypeEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCableInsuTypeEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWireFSTypeEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInsuTypeEG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SpContainerMain.Panel1.Controls.Add(Me.cmdOK)
        Me.SpContainerMain.Panel1.Controls.Add(Me.cmbGroupType)
        Me.SpContainerMain.Panel1.Controls.Add(Me.GroupBox2)
        Me.SpContainerMain.Panel1.Controls.Add(Me.GroupBox1)
        Me.SpContainerMain.Panel1.Controls.Add(Me.Label3)
        Me.SpContainerMain.Panel1.Controls.Add(Me.txtName)
        Me.SpContainerMain.Panel1.Controls.Add(Me.txtGXlen)
        Me.SpContainerMain.Panel1.Controls.Add(Me.cmbCrePos)
        Me.SpContainerMain.Panel1.Controls.Add(Me.Label6)
        Me.SpContainerMain.Panel1.Controls.Add(Me.Label10)
        Me.SpContainerMain.Panel1.Controls.Add(Me.Label9)
        Me.SpContainerMain.Panel1.MinSize = 230
        Me.SpContainerMain.Panel1.Text = "Panel1"
        '
        'SpContainerMain.Panel2
        '
        Me.SpContainerMain.Panel2.Controls.Add(Me.SpContainerRight)
        Me.SpContainerMain.Panel2.Text = "Panel2"
        Me.SpContainerMain.Size = New System.Drawing.Size(917, 468)
        Me.SpContainerMain.SplitterPosition = 230
        Me.SpContainerMain.TabIndex = 83
        '
        'cmdOK
        '
        Me.cmdOK.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Appearance.Options.UseFont = True
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdOK.Location = New System.Drawing.Point(74, 434)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 26)
        Me.cmdOK.TabIndex = 27
        Me.cmdOK.Text = "保  存"
        '
        'cmbGroupType
        '
        Me.cmbGroupType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroupType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGroupType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGroupType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGroupType.Items.AddRange(New Object() {"分组箱", "分组器"})
        Me.cmbGroupType.Location = New System.Drawing.Point(112, 395)
        Me.cmbGroupType.Name = "cmbGroupType"
        Me.cmbGroupType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGroupType.Size = New System.Drawing.Size(105, 20)
        Me.cmbGroupType.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.cmbGroupType, "分组箱：含开关和漏保" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "分组器：不含开关和漏保")
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbEGWireType)
        Me.GroupBox2.Controls.Add(Me.txtTaoDia)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.cmbCoreType)
        Me.GroupBox2.Controls.Add(Me.cmbInsuType)
        Me.GroupBox2.Controls.Add(Me.cmbCableInsuType)
        Me.GroupBox2.Controls.Add(Me.cmbCableFSType)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cmbWireFSType)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 188)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(215, 172)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 12)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "分配箱到开关箱导线类型:"
        '
        'cmbEGWireType
        '
        Me.cmbEGWireType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEGWireType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEGWireType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEGWireType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEGWireType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEGWireType.Items.AddRange(New Object() {"普通导线", "成套电缆"})
        Me.cmbEGWireType.Location = New System.Drawing.Point(9, 38)
        Me.cmbEGWireType.Name = "cmbEGWireType"
        Me.cmbEGWireType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEGWireType.Size = New System.Drawing.Size(200, 20)
        Me.cmbEGWireType.TabIndex = 17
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
        Me.txtTaoDia.TabIndex = 80
        Me.txtTaoDia.Text = "50"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "线芯材料:"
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
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "套管直径(mm):"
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
        Me.cmbCoreType.TabIndex = 25
        '
        'cmbInsuType
        '
        Me.cmbInsuType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInsuType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInsuType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInsuType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInsuType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbInsuType.Items.AddRange(New Object() {"橡皮", "塑料"})
        Me.cmbInsuType.Location = New System.Drawing.Point(104, 116)
        Me.cmbInsuType.Name = "cmbInsuType"
        Me.cmbInsuType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbInsuType.Size = New System.Drawing.Size(105, 20)
        Me.cmbInsuType.TabIndex = 78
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
        Me.cmbCableInsuType.TabIndex = 79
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
        Me.cmbCableFSType.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "敷设方式:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(71, 12)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "绝缘层材料:"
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
        Me.cmbWireFSType.TabIndex = 20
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
        Me.GroupBox1.TabIndex = 83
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
        Me.optGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "动力分配箱"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "照明分配箱")})
        Me.optGroup.Size = New System.Drawing.Size(200, 43)
        ToolTipTitleItem1.Text = "选择分配箱类别"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "若设置成 ‘动力分配箱’，则该分配箱中可以设置动力设备,也可以设置照明设备" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "若设置成 ‘照明分配箱’，则该分配箱中只能设置照明设备"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "分配箱名称:"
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
        Me.txtName.TabIndex = 3
        '
        'txtGXlen
        '
        Me.txtGXlen.AcceptsReturn = True
        Me.txtGXlen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGXlen.BackColor = System.Drawing.SystemColors.Window
        Me.txtGXlen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGXlen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGXlen.Location = New System.Drawing.Point(112, 40)
        Me.txtGXlen.MaxLength = 0
        Me.txtGXlen.Name = "txtGXlen"
        Me.txtGXlen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGXlen.Size = New System.Drawing.Size(105, 21)
        Me.txtGXlen.TabIndex = 10
        '
        'cmbCrePos
        '
        Me.cmbCrePos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCrePos.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCrePos.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCrePos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCrePos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCrePos.Items.AddRange(New Object() {"配电箱进线端", "配电箱出线端"})
        Me.cmbCrePos.Location = New System.Drawing.Point(112, 366)
        Me.cmbCrePos.Name = "cmbCrePos"
        Me.cmbCrePos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCrePos.Size = New System.Drawing.Size(105, 20)
        Me.cmbCrePos.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "分配箱干线长(m):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 398)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "设备分组类型:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 369)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 12)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "漏电保护器位置:"
        '
        'SpContainerRight
        '
        Me.SpContainerRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpContainerRight.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SpContainerRight.IsSplitterFixed = True
        Me.SpContainerRight.Location = New System.Drawing.Point(0, 0)
        Me.SpContainerRight.Name = "SpContainerRight"
        Me.SpContainerRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SpContainerRight.Panel1
        '
        Me.SpContainerRight.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.SpContainerRight.Panel1MinSize = 20
        '
        'SpContainerRight.Panel2
        '
        Me.SpContainerRight.Panel2.Controls.Add(Me.cmdDelete)
        Me.SpContainerRight.Panel2.Controls.Add(Me.cmdInsert)
        Me.SpContainerRight.Panel2MinSize = 20
        Me.SpContainerRight.Size = New System.Drawing.Size(675, 468)
        Me.SpContainerRight.SplitterDistance = 426
        Me.SpContainerRight.TabIndex = 24
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderButtons = DevExpress.XtraTab.TabButtons.None
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.MultiLine = DevExpress.Utils.DefaultBoolean.False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.True
        Me.XtraTabControl1.Size = New System.Drawing.Size(675, 426)
        Me.XtraTabControl1.TabIndex = 26
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GridControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(673, 398)
        Me.XtraTabPage1.Text = "设备"
        '
        'GridControl1
        '
        Me.GridControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.grdEG
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cmbGroup, Me.cmbU, Me.cmbVType, Me.cmbWireType, Me.cmbCoreTypeEG, Me.cmbWireFSTypeEG, Me.cmbCableFSTypeEG, Me.cmbInsuTypeEG, Me.cmbCableInsuTypeEG})
        Me.GridControl1.Size = New System.Drawing.Size(673, 398)
        Me.GridControl1.TabIndex = 23
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdEG})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMenuItemAdd, Me.tsMenuItemDel, Me.ToolStripSeparator1, Me.tsMenuItemCopy, Me.tsMenuItemPaste})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(125, 98)
        '
        'tsMenuItemAdd
        '
        Me.tsMenuItemAdd.Name = "tsMenuItemAdd"
        Me.tsMenuItemAdd.Size = New System.Drawing.Size(124, 22)
        Me.tsMenuItemAdd.Text = "增加设备"
        '
        'tsMenuItemDel
        '
        Me.tsMenuItemDel.Name = "tsMenuItemDel"
        Me.tsMenuItemDel.Size = New System.Drawing.Size(124, 22)
        Me.tsMenuItemDel.Text = "删除设备"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
        '
        'tsMenuItemCopy
        '
        Me.tsMenuItemCopy.Name = "tsMenuItemCopy"
        Me.tsMenuItemCopy.Size = New System.Drawing.Size(124, 22)
        Me.tsMenuItemCopy.Text = "复制设备"
        '
        'tsMenuItemPaste
        '
        Me.tsMenuItemPaste.Name = "tsMenuItemPaste"
        Me.tsMenuItemPaste.Size = New System.Drawing.Size(124, 22)
        Me.tsMenuItemPaste.Text = "粘贴设备"
        '
        'grdEG
        '
        Me.grdEG.Appearance.Row.Options.UseTextOptions = True
        Me.grdEG.Appearance.Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.grdEG.Appearance.SelectedRow.Options.UseTextOptions = True
        Me.grdEG.Appearance.SelectedRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.grdEG.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.colWireType, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17})
        Me.grdEG.GridControl = Me.GridControl1
        Me.grdEG.Name = "grdEG"
        Me.grdEG.OptionsView.ColumnAutoWidth = False
        Me.grdEG.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "设备名"
        Me.GridColumn1.FieldName = "DevName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "组号"
        Me.GridColumn2.ColumnEdit = Me.cmbGroup
        Me.GridColumn2.FieldName = "GroupNum"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'cmbGroup
        '
        Me.cmbGroup.AutoHeight = False
        Me.cmbGroup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGroup.DropDownRows = 10
        Me.cmbGroup.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19"})
        Me.cmbGroup.Name = "cmbGroup"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "数量"
        Me.GridColumn3.FieldName = "Count"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "功率单位"
        Me.GridColumn4.ColumnEdit = Me.cmbU
        Me.GridColumn4.FieldName = "PowerUnit"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'cmbU
        '
        Me.cmbU.AutoHeight = False
        Me.cmbU.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbU.Name = "cmbU"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "功率"
        Me.GridColumn5.FieldName = "Power"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "需要系数"
        Me.GridColumn6.FieldName = "Kx"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "铭牌暂载率"
        Me.GridColumn7.FieldName = "Jc"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "实际暂载率"
        Me.GridColumn8.FieldName = "Jc1"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "功率因数"
        Me.GridColumn9.FieldName = "Cosin_Fai"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 8
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "导线长(m)"
        Me.GridColumn10.FieldName = "WireLength"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 9
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn11.Caption = "电压(V)"
        Me.GridColumn11.ColumnEdit = Me.cmbVType
        Me.GridColumn11.FieldName = "DevVol"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 10
        '
        'cmbVType
        '
        Me.cmbVType.AutoHeight = False
        Me.cmbVType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVType.Name = "cmbVType"
        '
        'GridColumn12
        '
        Me.GridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn12.Caption = "设备类型"
        Me.GridColumn12.FieldName = "Type"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'colWireType
        '
        Me.colWireType.AppearanceHeader.Options.UseTextOptions = True
        Me.colWireType.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colWireType.Caption = "导线类型"
        Me.colWireType.ColumnEdit = Me.cmbWireType
        Me.colWireType.FieldName = "WireType"
        Me.colWireType.Name = "colWireType"
        Me.colWireType.Visible = True
        Me.colWireType.VisibleIndex = 11
        '
        'cmbWireType
        '
        Me.cmbWireType.AutoHeight = False
        Me.cmbWireType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWireType.Items.AddRange(New Object() {"普通导线", "成套电缆"})
        Me.cmbWireType.Name = "cmbWireType"
        '
        'GridColumn14
        '
        Me.GridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn14.Caption = "线芯材料"
        Me.GridColumn14.ColumnEdit = Me.cmbCoreTypeEG
        Me.GridColumn14.FieldName = "CoreType"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 12
        '
        'cmbCoreTypeEG
        '
        Me.cmbCoreTypeEG.AutoHeight = False
        Me.cmbCoreTypeEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCoreTypeEG.Items.AddRange(New Object() {"铜", "铝"})
        Me.cmbCoreTypeEG.Name = "cmbCoreTypeEG"
        '
        'GridColumn15
        '
        Me.GridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn15.Caption = "敷设方式"
        Me.GridColumn15.ColumnEdit = Me.cmbCableFSTypeEG
        Me.GridColumn15.FieldName = "FSTypeEG"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 13
        '
        'cmbCableFSTypeEG
        '
        Me.cmbCableFSTypeEG.AutoHeight = False
        Me.cmbCableFSTypeEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCableFSTypeEG.Name = "cmbCableFSTypeEG"
        '
        'GridColumn16
        '
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "绝缘层材料"
        Me.GridColumn16.ColumnEdit = Me.cmbCableInsuTypeEG
        Me.GridColumn16.FieldName = "InsuTypeEG"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 14
        '
        'cmbCableInsuTypeEG
        '
        Me.cmbCableInsuTypeEG.AutoHeight = False
        Me.cmbCableInsuTypeEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCableInsuTypeEG.Name = "cmbCableInsuTypeEG"
        '
        'GridColumn17
        '
        Me.GridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn17.Caption = "套管直径(mm)"
        Me.GridColumn17.FieldName = "TaoDiaoEG"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 15
        '
        'cmbWireFSTypeEG
        '
        Me.cmbWireFSTypeEG.AutoHeight = False
        Me.cmbWireFSTypeEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWireFSTypeEG.Name = "cmbWireFSTypeEG"
        '
        'cmbInsuTypeEG
        '
        Me.cmbInsuTypeEG.AutoHeight = False
        Me.cmbInsuTypeEG.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInsuTypeEG.Name = "cmbInsuTypeEG"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.PageVisible = False
        Me.XtraTabPage2.Size = New System.Drawing.Size(669, 397)
        Me.XtraTabPage2.Text = "供电系统图"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdDelete.Location = New System.Drawing.Point(92, 3)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(83, 26)
        Me.cmdDelete.TabIndex = 26
        Me.cmdDelete.Text = "删除设备"
        '
        'cmdInsert
        '
        Me.cmdInsert.Image = CType(resources.GetObject("cmdInsert.Image"), System.Drawing.Image)
        Me.cmdInsert.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdInsert.Location = New System.Drawing.Point(3, 3)
        Me.cmdInsert.Name = "cmdInsert"
        Me.cmdInsert.Size = New System.Drawing.Size(83, 26)
        Me.cmdInsert.TabIndex = 25
        Me.cmdInsert.Text = "添加设备"
        '
        'PKPMFPX
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.SpContainerMain)
        Me.Name = "PKPMFPX"
        Me.Size = New System.Drawing.Size(917, 468)
        CType(Me.SpContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpContainerMain.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.optGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpContainerRight.Panel1.ResumeLayout(False)
        Me.SpContainerRight.Panel2.ResumeLayout(False)
        CType(Me.SpContainerRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpContainerRight.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.grdEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWireType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCoreTypeEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCableFSTypeEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCableInsuTypeEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWireFSTypeEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInsuTypeEG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SpContainerMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents cmbEGWireType As System.Windows.Forms.ComboBox
    Public WithEvents txtTaoDia As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents cmbCoreType As System.Windows.Forms.ComboBox
    Public WithEvents cmbInsuType As System.Windows.Forms.ComboBox
    Public WithEvents cmbCableInsuType As System.Windows.Forms.ComboBox
    Public WithEvents cmbCableFSType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents cmbWireFSType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optGroup As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtCOS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtKX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents txtGXlen As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmbCrePos As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdEG As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbGroup As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbU As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbVType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWireType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbWireType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbCoreTypeEG As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbCableFSTypeEG As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbCableInsuTypeEG As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbWireFSTypeEG As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbInsuTypeEG As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdInsert As DevExpress.XtraEditors.SimpleButton
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents cmbGroupType As System.Windows.Forms.ComboBox
    Friend WithEvents SpContainerRight As System.Windows.Forms.SplitContainer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsMenuItemAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMenuItemDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMenuItemCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMenuItemPaste As System.Windows.Forms.ToolStripMenuItem

End Class
