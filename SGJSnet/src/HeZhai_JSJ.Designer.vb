<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeZhai_JSJ
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl4 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl3.SuspendLayout()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl4.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 12)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "脚手板自重标准值(kN/m2)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 12)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "栏杆、挡脚手板标准值(kN/m)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 12)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "安全设施与安全网(kN/m2)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "脚手板类别"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "栏杆,档板类型"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "脚手板铺设层数"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "竹串片脚手板"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"冲压钢脚手板", "竹串片脚手板", "木脚手板", "竹笆脚手板"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit2.TabIndex = 56
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "栏杆、竹串片脚手板挡板"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(85, 5)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"栏杆、冲压钢脚手板挡板 ", "栏杆、竹串片脚手板挡板", "栏杆、木脚手板挡板", "栏杆竹笆片"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit1.TabIndex = 57
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(205, 136)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit3.Properties.Mask.EditMask = "f3"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit3.Size = New System.Drawing.Size(100, 18)
        ToolTipTitleItem1.Text = "［规范要求］"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "JGJ 130-2011规范4.2.1条第4项：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "脚手架上吊挂的安全设施（安全网）的荷载应按实际情况采用，密目式安全立网均" & _
            "布荷载标准值不应低于0.01kN/㎡"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.TextEdit3.SuperTip = SuperToolTip1
        Me.TextEdit3.TabIndex = 5
        Me.TextEdit3.ToolTip = "安全设施与安全网荷载"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 12)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "施工均布荷载标准值(kN/m2)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(2, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "脚手架用途"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "轻型钢结构及空间网格结构脚手架"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(75, 5)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"装修脚手架", "混凝土、砌筑结构脚手架", "轻型钢结构及空间网格结构脚手架", "普通钢结构脚手架", "其它用途脚手架"})
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit3.TabIndex = 63
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "同时施工层数"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(205, 109)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit1.TabIndex = 4
        Me.SpinEdit1.ToolTip = "同时施工层数"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(205, 82)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = "d"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(100, 18)
        Me.SpinEdit2.TabIndex = 3
        Me.SpinEdit2.ToolTip = "脚手板铺设层数"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl1.Controls.Add(Me.Label7)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(36, 279)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl1.TabIndex = 68
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(205, 55)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(100, 18)
        ToolTipTitleItem2.Text = "【 规范内容 】"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)第4.2.3条：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "在同一个跨距内各操作层" & _
            "的施工均布荷载标准值总和不得超过5.0kN/m2 。"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.PopupContainerEdit1.SuperTip = SuperToolTip2
        Me.PopupContainerEdit1.TabIndex = 2
        Me.PopupContainerEdit1.ToolTip = "施工均布荷载标准值"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.PopupContainerControl2.Controls.Add(Me.Label4)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(36, 228)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(208, 32)
        Me.PopupContainerControl2.TabIndex = 85
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(205, 28)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit2.TabIndex = 1
        Me.PopupContainerEdit2.ToolTip = "栏杆、挡脚手板标准值"
        '
        'PopupContainerControl3
        '
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit2)
        Me.PopupContainerControl3.Controls.Add(Me.Label3)
        Me.PopupContainerControl3.Location = New System.Drawing.Point(36, 181)
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(199, 32)
        Me.PopupContainerControl3.TabIndex = 87
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(205, 1)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit3.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit3.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit3.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl3
        Me.PopupContainerEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(100, 18)
        Me.PopupContainerEdit3.TabIndex = 0
        Me.PopupContainerEdit3.ToolTip = "脚手板自重标准值"
        '
        'PopupContainerControl4
        '
        Me.PopupContainerControl4.Controls.Add(Me.GroupControl1)
        Me.PopupContainerControl4.Controls.Add(Me.Label32)
        Me.PopupContainerControl4.Controls.Add(Me.SimpleButton4)
        Me.PopupContainerControl4.Controls.Add(Me.RadioGroup1)
        Me.PopupContainerControl4.Location = New System.Drawing.Point(330, 139)
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(603, 252)
        Me.PopupContainerControl4.TabIndex = 95
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Location = New System.Drawing.Point(13, 35)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(325, 204)
        Me.GroupControl1.TabIndex = 139
        Me.GroupControl1.Text = "公式法"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(19, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 36)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "同时施工层数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sdfsafsd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d" & _
            "sfafaf"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label32.Location = New System.Drawing.Point(10, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(210, 17)
        Me.Label32.TabIndex = 138
        Me.Label32.Text = "浙江规范风荷载计算"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Location = New System.Drawing.Point(418, 191)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(58, 25)
        Me.SimpleButton4.TabIndex = 136
        Me.SimpleButton4.Text = "确定"
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(344, 50)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGroup1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.RadioGroup1.Properties.Appearance.Options.UseFont = True
        Me.RadioGroup1.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "封闭式模板支架：μs = 0"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "敞开式模板支架：μs = φw*μstw"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "模板及不透风遮蔽物：μs = 1")})
        Me.RadioGroup1.Size = New System.Drawing.Size(213, 80)
        Me.RadioGroup1.TabIndex = 0
        '
        'HeZhai_JSJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PopupContainerControl4)
        Me.Controls.Add(Me.PopupContainerEdit3)
        Me.Controls.Add(Me.PopupContainerControl3)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.PopupContainerControl2)
        Me.Controls.Add(Me.PopupContainerEdit1)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.SpinEdit2)
        Me.Controls.Add(Me.SpinEdit1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Name = "HeZhai_JSJ"
        Me.Size = New System.Drawing.Size(995, 446)
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        Me.PopupContainerControl1.PerformLayout()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl4.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
