Partial Class frmGeGouPeg
    Inherits BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox7 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox8 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl5 = New DevExpress.XtraGrid.GridControl()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox9 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox10 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl6 = New DevExpress.XtraGrid.GridControl()
        Me.GridView11 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox11 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox12 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView12 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl7 = New DevExpress.XtraGrid.GridControl()
        Me.GridView13 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemComboBox13 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox14 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView14 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SpinEdit5 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SpinEdit6 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SpinEdit7 = New DevExpress.XtraEditors.SpinEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl1.Location = New System.Drawing.Point(7, 25)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemTextEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(351, 72)
        Me.GridControl1.TabIndex = 327
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView1.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView1.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView1.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView1.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridView2
        '
        Me.GridView2.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView2.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView2.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView2.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'GridControl2
        '
        Me.GridControl2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl2.Location = New System.Drawing.Point(7, 123)
        Me.GridControl2.MainView = Me.GridView3
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox3, Me.RepositoryItemComboBox4, Me.RepositoryItemTextEdit2})
        Me.GridControl2.Size = New System.Drawing.Size(351, 72)
        Me.GridControl2.TabIndex = 328
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3, Me.GridView4})
        '
        'GridView3
        '
        Me.GridView3.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView3.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView3.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView3.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView3.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView3.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView3.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView3.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView3.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView3.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView3.GridControl = Me.GridControl2
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        Me.RepositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        Me.RepositoryItemComboBox4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'GridView4
        '
        Me.GridView4.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView4.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView4.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView4.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView4.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView4.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView4.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView4.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView4.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView4.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView4.GridControl = Me.GridControl2
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView4.OptionsView.ShowGroupPanel = False
        Me.GridView4.OptionsView.ShowIndicator = False
        '
        'GridControl3
        '
        Me.GridControl3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl3.Location = New System.Drawing.Point(7, 221)
        Me.GridControl3.MainView = Me.GridView5
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox5, Me.RepositoryItemComboBox6, Me.RepositoryItemTextEdit3})
        Me.GridControl3.Size = New System.Drawing.Size(351, 72)
        Me.GridControl3.TabIndex = 329
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5, Me.GridView6})
        '
        'GridView5
        '
        Me.GridView5.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView5.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView5.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView5.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView5.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView5.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView5.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView5.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView5.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView5.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView5.GridControl = Me.GridControl3
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView5.OptionsView.ShowGroupPanel = False
        Me.GridView5.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.AutoHeight = False
        Me.RepositoryItemComboBox5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox5.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        Me.RepositoryItemComboBox5.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        Me.RepositoryItemComboBox6.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridView6
        '
        Me.GridView6.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView6.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView6.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView6.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView6.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView6.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView6.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView6.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView6.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView6.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView6.GridControl = Me.GridControl3
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView6.OptionsView.ShowGroupPanel = False
        Me.GridView6.OptionsView.ShowIndicator = False
        '
        'GridControl4
        '
        Me.GridControl4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl4.Location = New System.Drawing.Point(7, 319)
        Me.GridControl4.MainView = Me.GridView7
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox7, Me.RepositoryItemComboBox8, Me.RepositoryItemTextEdit4})
        Me.GridControl4.Size = New System.Drawing.Size(351, 72)
        Me.GridControl4.TabIndex = 332
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView7, Me.GridView8})
        '
        'GridView7
        '
        Me.GridView7.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView7.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView7.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView7.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView7.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView7.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView7.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView7.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView7.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView7.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView7.GridControl = Me.GridControl4
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView7.OptionsView.ShowGroupPanel = False
        Me.GridView7.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox7
        '
        Me.RepositoryItemComboBox7.AutoHeight = False
        Me.RepositoryItemComboBox7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox7.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox7.Name = "RepositoryItemComboBox7"
        Me.RepositoryItemComboBox7.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox8
        '
        Me.RepositoryItemComboBox8.AutoHeight = False
        Me.RepositoryItemComboBox8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox8.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox8.Name = "RepositoryItemComboBox8"
        Me.RepositoryItemComboBox8.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit4.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'GridView8
        '
        Me.GridView8.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView8.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView8.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView8.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView8.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView8.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView8.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView8.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView8.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView8.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView8.GridControl = Me.GridControl4
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView8.OptionsView.ShowGroupPanel = False
        Me.GridView8.OptionsView.ShowIndicator = False
        '
        'GridControl5
        '
        Me.GridControl5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl5.Location = New System.Drawing.Point(4, 417)
        Me.GridControl5.MainView = Me.GridView9
        Me.GridControl5.Name = "GridControl5"
        Me.GridControl5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox9, Me.RepositoryItemComboBox10, Me.RepositoryItemTextEdit5})
        Me.GridControl5.Size = New System.Drawing.Size(351, 72)
        Me.GridControl5.TabIndex = 331
        Me.GridControl5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView9, Me.GridView10})
        '
        'GridView9
        '
        Me.GridView9.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView9.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView9.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView9.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView9.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView9.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView9.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView9.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView9.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView9.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView9.GridControl = Me.GridControl5
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView9.OptionsView.ShowGroupPanel = False
        Me.GridView9.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox9
        '
        Me.RepositoryItemComboBox9.AutoHeight = False
        Me.RepositoryItemComboBox9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox9.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox9.Name = "RepositoryItemComboBox9"
        Me.RepositoryItemComboBox9.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox10
        '
        Me.RepositoryItemComboBox10.AutoHeight = False
        Me.RepositoryItemComboBox10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox10.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox10.Name = "RepositoryItemComboBox10"
        Me.RepositoryItemComboBox10.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit5.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'GridView10
        '
        Me.GridView10.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView10.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView10.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView10.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView10.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView10.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView10.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView10.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView10.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView10.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView10.GridControl = Me.GridControl5
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView10.OptionsView.ShowGroupPanel = False
        Me.GridView10.OptionsView.ShowIndicator = False
        '
        'GridControl6
        '
        Me.GridControl6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl6.Location = New System.Drawing.Point(4, 515)
        Me.GridControl6.MainView = Me.GridView11
        Me.GridControl6.Name = "GridControl6"
        Me.GridControl6.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox11, Me.RepositoryItemComboBox12, Me.RepositoryItemTextEdit6})
        Me.GridControl6.Size = New System.Drawing.Size(351, 72)
        Me.GridControl6.TabIndex = 330
        Me.GridControl6.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView11, Me.GridView12})
        '
        'GridView11
        '
        Me.GridView11.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView11.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView11.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView11.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView11.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView11.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView11.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView11.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView11.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView11.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView11.GridControl = Me.GridControl6
        Me.GridView11.Name = "GridView11"
        Me.GridView11.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView11.OptionsView.ShowGroupPanel = False
        Me.GridView11.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox11
        '
        Me.RepositoryItemComboBox11.AutoHeight = False
        Me.RepositoryItemComboBox11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox11.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox11.Name = "RepositoryItemComboBox11"
        Me.RepositoryItemComboBox11.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox12
        '
        Me.RepositoryItemComboBox12.AutoHeight = False
        Me.RepositoryItemComboBox12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox12.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox12.Name = "RepositoryItemComboBox12"
        Me.RepositoryItemComboBox12.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit6.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'GridView12
        '
        Me.GridView12.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView12.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView12.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView12.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView12.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView12.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView12.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView12.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView12.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView12.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView12.GridControl = Me.GridControl6
        Me.GridView12.Name = "GridView12"
        Me.GridView12.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView12.OptionsView.ShowGroupPanel = False
        Me.GridView12.OptionsView.ShowIndicator = False
        '
        'GridControl7
        '
        Me.GridControl7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl7.Location = New System.Drawing.Point(4, 613)
        Me.GridControl7.MainView = Me.GridView13
        Me.GridControl7.Name = "GridControl7"
        Me.GridControl7.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox13, Me.RepositoryItemComboBox14, Me.RepositoryItemTextEdit7})
        Me.GridControl7.Size = New System.Drawing.Size(351, 72)
        Me.GridControl7.TabIndex = 333
        Me.GridControl7.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView13, Me.GridView14})
        '
        'GridView13
        '
        Me.GridView13.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView13.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView13.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView13.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView13.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView13.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView13.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView13.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView13.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView13.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView13.GridControl = Me.GridControl7
        Me.GridView13.Name = "GridView13"
        Me.GridView13.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView13.OptionsView.ShowGroupPanel = False
        Me.GridView13.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox13
        '
        Me.RepositoryItemComboBox13.AutoHeight = False
        Me.RepositoryItemComboBox13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox13.Items.AddRange(New Object() {"钢绞线1860", "HRB335", "HRB400", "RRB400"})
        Me.RepositoryItemComboBox13.Name = "RepositoryItemComboBox13"
        Me.RepositoryItemComboBox13.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox14
        '
        Me.RepositoryItemComboBox14.AutoHeight = False
        Me.RepositoryItemComboBox14.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox14.Items.AddRange(New Object() {"8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32", "36", "40"})
        Me.RepositoryItemComboBox14.Name = "RepositoryItemComboBox14"
        Me.RepositoryItemComboBox14.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit7
        '
        Me.RepositoryItemTextEdit7.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemTextEdit7.AutoHeight = False
        Me.RepositoryItemTextEdit7.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit7.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit7.Name = "RepositoryItemTextEdit7"
        '
        'GridView14
        '
        Me.GridView14.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView14.Appearance.FixedLine.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView14.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView14.Appearance.GroupPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GridView14.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Thistle
        Me.GridView14.Appearance.GroupPanel.BorderColor = System.Drawing.Color.Red
        Me.GridView14.Appearance.GroupPanel.Font = New System.Drawing.Font("隶书", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView14.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView14.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridView14.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView14.GridControl = Me.GridControl7
        Me.GridView14.Name = "GridView14"
        Me.GridView14.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.GridView14.OptionsView.ShowGroupPanel = False
        Me.GridView14.OptionsView.ShowIndicator = False
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(364, 8)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureEdit1.Properties.Appearance.Options.UseFont = True
        Me.PictureEdit1.Size = New System.Drawing.Size(508, 602)
        Me.PictureEdit1.TabIndex = 334
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(7, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 12)
        Me.Label13.TabIndex = 336
        Me.Label13.Text = "主钢筋类型数"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(92, 5)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit1.TabIndex = 335
        Me.SpinEdit1.ToolTip = "最多允许20层锚杆"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 338
        Me.Label1.Text = "拉筋类型数"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(92, 103)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit2.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = "d"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit2.TabIndex = 337
        Me.SpinEdit2.ToolTip = "最多允许20层锚杆"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Location = New System.Drawing.Point(445, 616)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(119, 31)
        Me.SimpleButton1.TabIndex = 339
        Me.SimpleButton1.Text = "确   定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 204)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 341
        Me.Label2.Text = "吊筋类型数"
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(89, 201)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit3.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = "d"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit3.TabIndex = 340
        Me.SpinEdit3.ToolTip = "最多允许20层锚杆"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(4, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 343
        Me.Label3.Text = "箍筋类型数"
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(89, 299)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit4.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit4.Properties.Mask.EditMask = "d"
        Me.SpinEdit4.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit4.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit4.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit4.TabIndex = 342
        Me.SpinEdit4.ToolTip = "最多允许20层锚杆"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 400)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 345
        Me.Label4.Text = "次梁钢筋类型数"
        '
        'SpinEdit5
        '
        Me.SpinEdit5.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit5.Location = New System.Drawing.Point(89, 397)
        Me.SpinEdit5.Name = "SpinEdit5"
        Me.SpinEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit5.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit5.Properties.Mask.EditMask = "d"
        Me.SpinEdit5.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit5.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit5.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit5.TabIndex = 344
        Me.SpinEdit5.ToolTip = "最多允许20层锚杆"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(7, 498)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 347
        Me.Label5.Text = "板钢筋类型数"
        '
        'SpinEdit6
        '
        Me.SpinEdit6.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit6.Location = New System.Drawing.Point(89, 495)
        Me.SpinEdit6.Name = "SpinEdit6"
        Me.SpinEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit6.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit6.Properties.Mask.EditMask = "d"
        Me.SpinEdit6.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit6.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit6.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit6.TabIndex = 346
        Me.SpinEdit6.ToolTip = "最多允许20层锚杆"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(7, 596)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 349
        Me.Label6.Text = "预埋件类型数"
        '
        'SpinEdit7
        '
        Me.SpinEdit7.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit7.Location = New System.Drawing.Point(92, 593)
        Me.SpinEdit7.Name = "SpinEdit7"
        Me.SpinEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit7.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit7.Properties.Mask.EditMask = "d"
        Me.SpinEdit7.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit7.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit7.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit7.TabIndex = 348
        Me.SpinEdit7.ToolTip = "最多允许20层锚杆"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(570, 616)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(119, 31)
        Me.SimpleButton2.TabIndex = 350
        Me.SimpleButton2.Text = "取　消"
        '
        'frmGeGouPeg
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(878, 693)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SpinEdit7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SpinEdit6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SpinEdit5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SpinEdit4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SpinEdit3)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SpinEdit2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.SpinEdit1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.GridControl7)
        Me.Controls.Add(Me.GridControl4)
        Me.Controls.Add(Me.GridControl5)
        Me.Controls.Add(Me.GridControl6)
        Me.Controls.Add(Me.GridControl3)
        Me.Controls.Add(Me.GridControl2)
        Me.Controls.Add(Me.GridControl1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Name = "frmGeGouPeg"
        Me.Text = "重型梁钢筋计算"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
