<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmParamTable22
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParamTable22))
        Me._LabValue1_33 = New System.Windows.Forms.Label()
        Me._LabValue1_32 = New System.Windows.Forms.Label()
        Me._LabValue1_31 = New System.Windows.Forms.Label()
        Me._LabValue1_30 = New System.Windows.Forms.Label()
        Me._LabValue1_29 = New System.Windows.Forms.Label()
        Me._LabValue1_28 = New System.Windows.Forms.Label()
        Me._LabValue1_27 = New System.Windows.Forms.Label()
        Me._LabValue1_26 = New System.Windows.Forms.Label()
        Me._LabValue1_25 = New System.Windows.Forms.Label()
        Me._LabValue1_24 = New System.Windows.Forms.Label()
        Me._LabValue1_23 = New System.Windows.Forms.Label()
        Me._LabValue1_22 = New System.Windows.Forms.Label()
        Me._LabValue1_21 = New System.Windows.Forms.Label()
        Me._LabValue1_20 = New System.Windows.Forms.Label()
        Me._LabValue1_19 = New System.Windows.Forms.Label()
        Me._LabValue1_18 = New System.Windows.Forms.Label()
        Me._LabValue1_17 = New System.Windows.Forms.Label()
        Me._LabValue1_16 = New System.Windows.Forms.Label()
        Me._LabValue1_15 = New System.Windows.Forms.Label()
        Me._LabValue1_14 = New System.Windows.Forms.Label()
        Me._LabValue1_13 = New System.Windows.Forms.Label()
        Me._LabValue1_12 = New System.Windows.Forms.Label()
        Me._LabValue1_11 = New System.Windows.Forms.Label()
        Me._LabValue1_10 = New System.Windows.Forms.Label()
        Me._LabValue1_9 = New System.Windows.Forms.Label()
        Me._LabValue1_8 = New System.Windows.Forms.Label()
        Me._LabValue1_7 = New System.Windows.Forms.Label()
        Me._LabValue1_6 = New System.Windows.Forms.Label()
        Me._LabValue1_4 = New System.Windows.Forms.Label()
        Me._LabValue1_3 = New System.Windows.Forms.Label()
        Me._LabValue1_2 = New System.Windows.Forms.Label()
        Me._LabValue1_1 = New System.Windows.Forms.Label()
        Me._LabValue1_0 = New System.Windows.Forms.Label()
        Me._LabValue1_46 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_LabValue1_33
        '
        Me._LabValue1_33.AutoSize = True
        Me._LabValue1_33.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_33.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_33.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_33.Location = New System.Drawing.Point(514, 671)
        Me._LabValue1_33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_33.Name = "_LabValue1_33"
        Me._LabValue1_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_33.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_33.TabIndex = 69
        Me._LabValue1_33.Tag = "1"
        Me._LabValue1_33.Text = "1.497"
        '
        '_LabValue1_32
        '
        Me._LabValue1_32.AutoSize = True
        Me._LabValue1_32.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_32.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_32.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_32.Location = New System.Drawing.Point(434, 671)
        Me._LabValue1_32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_32.Name = "_LabValue1_32"
        Me._LabValue1_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_32.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_32.TabIndex = 68
        Me._LabValue1_32.Tag = "1"
        Me._LabValue1_32.Text = "1.497"
        '
        '_LabValue1_31
        '
        Me._LabValue1_31.AutoSize = True
        Me._LabValue1_31.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_31.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_31.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_31.Location = New System.Drawing.Point(434, 636)
        Me._LabValue1_31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_31.Name = "_LabValue1_31"
        Me._LabValue1_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_31.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_31.TabIndex = 67
        Me._LabValue1_31.Tag = "1"
        Me._LabValue1_31.Text = "1.294"
        '
        '_LabValue1_30
        '
        Me._LabValue1_30.AutoSize = True
        Me._LabValue1_30.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_30.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_30.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_30.Location = New System.Drawing.Point(344, 671)
        Me._LabValue1_30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_30.Name = "_LabValue1_30"
        Me._LabValue1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_30.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_30.TabIndex = 66
        Me._LabValue1_30.Tag = "1"
        Me._LabValue1_30.Text = "1.477"
        '
        '_LabValue1_29
        '
        Me._LabValue1_29.AutoSize = True
        Me._LabValue1_29.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_29.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_29.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_29.Location = New System.Drawing.Point(344, 636)
        Me._LabValue1_29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_29.Name = "_LabValue1_29"
        Me._LabValue1_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_29.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_29.TabIndex = 65
        Me._LabValue1_29.Tag = "1"
        Me._LabValue1_29.Text = "1.282"
        '
        '_LabValue1_28
        '
        Me._LabValue1_28.AutoSize = True
        Me._LabValue1_28.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_28.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_28.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_28.Location = New System.Drawing.Point(344, 600)
        Me._LabValue1_28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_28.Name = "_LabValue1_28"
        Me._LabValue1_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_28.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_28.TabIndex = 64
        Me._LabValue1_28.Tag = "1"
        Me._LabValue1_28.Text = "1.168"
        '
        '_LabValue1_27
        '
        Me._LabValue1_27.AutoSize = True
        Me._LabValue1_27.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_27.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_27.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_27.Location = New System.Drawing.Point(257, 671)
        Me._LabValue1_27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_27.Name = "_LabValue1_27"
        Me._LabValue1_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_27.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_27.TabIndex = 63
        Me._LabValue1_27.Tag = "1"
        Me._LabValue1_27.Text = "1.556"
        '
        '_LabValue1_26
        '
        Me._LabValue1_26.AutoSize = True
        Me._LabValue1_26.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_26.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_26.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_26.Location = New System.Drawing.Point(257, 636)
        Me._LabValue1_26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_26.Name = "_LabValue1_26"
        Me._LabValue1_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_26.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_26.TabIndex = 62
        Me._LabValue1_26.Tag = "1"
        Me._LabValue1_26.Text = "1.352"
        '
        '_LabValue1_25
        '
        Me._LabValue1_25.AutoSize = True
        Me._LabValue1_25.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_25.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_25.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_25.Location = New System.Drawing.Point(257, 600)
        Me._LabValue1_25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_25.Name = "_LabValue1_25"
        Me._LabValue1_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_25.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_25.TabIndex = 61
        Me._LabValue1_25.Tag = "1"
        Me._LabValue1_25.Text = "1.204"
        '
        '_LabValue1_24
        '
        Me._LabValue1_24.AutoSize = True
        Me._LabValue1_24.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_24.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_24.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_24.Location = New System.Drawing.Point(257, 568)
        Me._LabValue1_24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_24.Name = "_LabValue1_24"
        Me._LabValue1_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_24.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_24.TabIndex = 60
        Me._LabValue1_24.Tag = "1"
        Me._LabValue1_24.Text = "1.091"
        '
        '_LabValue1_23
        '
        Me._LabValue1_23.AutoSize = True
        Me._LabValue1_23.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_23.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_23.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_23.Location = New System.Drawing.Point(257, 538)
        Me._LabValue1_23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_23.Name = "_LabValue1_23"
        Me._LabValue1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_23.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_23.TabIndex = 59
        Me._LabValue1_23.Tag = "1"
        Me._LabValue1_23.Text = "1.031"
        '
        '_LabValue1_22
        '
        Me._LabValue1_22.AutoSize = True
        Me._LabValue1_22.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_22.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_22.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_22.Location = New System.Drawing.Point(178, 636)
        Me._LabValue1_22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_22.Name = "_LabValue1_22"
        Me._LabValue1_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_22.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_22.TabIndex = 58
        Me._LabValue1_22.Tag = "1"
        Me._LabValue1_22.Text = "1.377"
        '
        '_LabValue1_21
        '
        Me._LabValue1_21.AutoSize = True
        Me._LabValue1_21.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_21.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_21.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_21.Location = New System.Drawing.Point(178, 601)
        Me._LabValue1_21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_21.Name = "_LabValue1_21"
        Me._LabValue1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_21.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_21.TabIndex = 57
        Me._LabValue1_21.Tag = "1"
        Me._LabValue1_21.Text = "1.233"
        '
        '_LabValue1_20
        '
        Me._LabValue1_20.AutoSize = True
        Me._LabValue1_20.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_20.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_20.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_20.Location = New System.Drawing.Point(178, 568)
        Me._LabValue1_20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_20.Name = "_LabValue1_20"
        Me._LabValue1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_20.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_20.TabIndex = 56
        Me._LabValue1_20.Tag = "1"
        Me._LabValue1_20.Text = "1.123"
        '
        '_LabValue1_19
        '
        Me._LabValue1_19.AutoSize = True
        Me._LabValue1_19.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_19.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_19.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_19.Location = New System.Drawing.Point(178, 538)
        Me._LabValue1_19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_19.Name = "_LabValue1_19"
        Me._LabValue1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_19.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_19.TabIndex = 55
        Me._LabValue1_19.Tag = "1"
        Me._LabValue1_19.Text = "1.059"
        '
        '_LabValue1_18
        '
        Me._LabValue1_18.AutoSize = True
        Me._LabValue1_18.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_18.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_18.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_18.Location = New System.Drawing.Point(94, 600)
        Me._LabValue1_18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_18.Name = "_LabValue1_18"
        Me._LabValue1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_18.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_18.TabIndex = 54
        Me._LabValue1_18.Tag = "1"
        Me._LabValue1_18.Text = "1.269"
        '
        '_LabValue1_17
        '
        Me._LabValue1_17.AutoSize = True
        Me._LabValue1_17.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_17.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_17.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_17.Location = New System.Drawing.Point(95, 568)
        Me._LabValue1_17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_17.Name = "_LabValue1_17"
        Me._LabValue1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_17.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_17.TabIndex = 53
        Me._LabValue1_17.Tag = "1"
        Me._LabValue1_17.Text = "1.174"
        '
        '_LabValue1_16
        '
        Me._LabValue1_16.AutoSize = True
        Me._LabValue1_16.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_16.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_16.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_16.Location = New System.Drawing.Point(96, 538)
        Me._LabValue1_16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_16.Name = "_LabValue1_16"
        Me._LabValue1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_16.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_16.TabIndex = 52
        Me._LabValue1_16.Tag = "1"
        Me._LabValue1_16.Text = "1.099"
        '
        '_LabValue1_15
        '
        Me._LabValue1_15.AutoSize = True
        Me._LabValue1_15.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_15.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_15.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_15.Location = New System.Drawing.Point(505, 312)
        Me._LabValue1_15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_15.Name = "_LabValue1_15"
        Me._LabValue1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_15.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_15.TabIndex = 51
        Me._LabValue1_15.Tag = "1"
        Me._LabValue1_15.Text = "1.839"
        '
        '_LabValue1_14
        '
        Me._LabValue1_14.AutoSize = True
        Me._LabValue1_14.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_14.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_14.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_14.Location = New System.Drawing.Point(426, 312)
        Me._LabValue1_14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_14.Name = "_LabValue1_14"
        Me._LabValue1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_14.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_14.TabIndex = 50
        Me._LabValue1_14.Tag = "1"
        Me._LabValue1_14.Text = "1.839"
        '
        '_LabValue1_13
        '
        Me._LabValue1_13.AutoSize = True
        Me._LabValue1_13.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_13.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_13.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_13.Location = New System.Drawing.Point(426, 283)
        Me._LabValue1_13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_13.Name = "_LabValue1_13"
        Me._LabValue1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_13.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_13.TabIndex = 49
        Me._LabValue1_13.Tag = "1"
        Me._LabValue1_13.Text = "1.599"
        '
        '_LabValue1_12
        '
        Me._LabValue1_12.AutoSize = True
        Me._LabValue1_12.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_12.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_12.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_12.Location = New System.Drawing.Point(358, 313)
        Me._LabValue1_12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_12.Name = "_LabValue1_12"
        Me._LabValue1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_12.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_12.TabIndex = 48
        Me._LabValue1_12.Tag = "1"
        Me._LabValue1_12.Text = "1.629"
        '
        '_LabValue1_11
        '
        Me._LabValue1_11.AutoSize = True
        Me._LabValue1_11.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_11.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_11.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_11.Location = New System.Drawing.Point(358, 282)
        Me._LabValue1_11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_11.Name = "_LabValue1_11"
        Me._LabValue1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_11.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_11.TabIndex = 47
        Me._LabValue1_11.Tag = "1"
        Me._LabValue1_11.Text = "1.422"
        '
        '_LabValue1_10
        '
        Me._LabValue1_10.AutoSize = True
        Me._LabValue1_10.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_10.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_10.Location = New System.Drawing.Point(358, 252)
        Me._LabValue1_10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_10.Name = "_LabValue1_10"
        Me._LabValue1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_10.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_10.TabIndex = 46
        Me._LabValue1_10.Tag = "1"
        Me._LabValue1_10.Text = "1.257"
        '
        '_LabValue1_9
        '
        Me._LabValue1_9.AutoSize = True
        Me._LabValue1_9.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_9.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_9.Location = New System.Drawing.Point(259, 312)
        Me._LabValue1_9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_9.Name = "_LabValue1_9"
        Me._LabValue1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_9.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_9.TabIndex = 45
        Me._LabValue1_9.Tag = "1"
        Me._LabValue1_9.Text = "1.699"
        '
        '_LabValue1_8
        '
        Me._LabValue1_8.AutoSize = True
        Me._LabValue1_8.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_8.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_8.Location = New System.Drawing.Point(259, 282)
        Me._LabValue1_8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_8.Name = "_LabValue1_8"
        Me._LabValue1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_8.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_8.TabIndex = 44
        Me._LabValue1_8.Tag = "1"
        Me._LabValue1_8.Text = "1.473"
        '
        '_LabValue1_7
        '
        Me._LabValue1_7.AutoSize = True
        Me._LabValue1_7.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_7.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_7.Location = New System.Drawing.Point(259, 252)
        Me._LabValue1_7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_7.Name = "_LabValue1_7"
        Me._LabValue1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_7.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_7.TabIndex = 43
        Me._LabValue1_7.Tag = "1"
        Me._LabValue1_7.Text = "1.301"
        '
        '_LabValue1_6
        '
        Me._LabValue1_6.AutoSize = True
        Me._LabValue1_6.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_6.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_6.Location = New System.Drawing.Point(259, 222)
        Me._LabValue1_6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_6.Name = "_LabValue1_6"
        Me._LabValue1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_6.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_6.TabIndex = 42
        Me._LabValue1_6.Tag = "1"
        Me._LabValue1_6.Text = "1.215"
        '
        '_LabValue1_4
        '
        Me._LabValue1_4.AutoSize = True
        Me._LabValue1_4.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_4.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_4.Location = New System.Drawing.Point(180, 283)
        Me._LabValue1_4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_4.Name = "_LabValue1_4"
        Me._LabValue1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_4.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_4.TabIndex = 40
        Me._LabValue1_4.Tag = "1"
        Me._LabValue1_4.Text = "1.532"
        '
        '_LabValue1_3
        '
        Me._LabValue1_3.AutoSize = True
        Me._LabValue1_3.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_3.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_3.Location = New System.Drawing.Point(180, 252)
        Me._LabValue1_3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_3.Name = "_LabValue1_3"
        Me._LabValue1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_3.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_3.TabIndex = 39
        Me._LabValue1_3.Tag = "1"
        Me._LabValue1_3.Text = "1.352"
        '
        '_LabValue1_2
        '
        Me._LabValue1_2.AutoSize = True
        Me._LabValue1_2.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_2.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_2.Location = New System.Drawing.Point(180, 223)
        Me._LabValue1_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_2.Name = "_LabValue1_2"
        Me._LabValue1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_2.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_2.TabIndex = 38
        Me._LabValue1_2.Tag = "1"
        Me._LabValue1_2.Text = "1.241"
        '
        '_LabValue1_1
        '
        Me._LabValue1_1.AutoSize = True
        Me._LabValue1_1.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_1.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_1.Location = New System.Drawing.Point(179, 193)
        Me._LabValue1_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_1.Name = "_LabValue1_1"
        Me._LabValue1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_1.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_1.TabIndex = 37
        Me._LabValue1_1.Tag = "1"
        Me._LabValue1_1.Text = "1.165"
        '
        '_LabValue1_0
        '
        Me._LabValue1_0.AutoSize = True
        Me._LabValue1_0.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_0.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_0.Location = New System.Drawing.Point(98, 253)
        Me._LabValue1_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_0.Name = "_LabValue1_0"
        Me._LabValue1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_0.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_0.TabIndex = 36
        Me._LabValue1_0.Tag = "1"
        Me._LabValue1_0.Text = "1.403"
        '
        '_LabValue1_46
        '
        Me._LabValue1_46.AutoSize = True
        Me._LabValue1_46.BackColor = System.Drawing.Color.Ivory
        Me._LabValue1_46.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me._LabValue1_46.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue1_46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_46.Location = New System.Drawing.Point(98, 223)
        Me._LabValue1_46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me._LabValue1_46.Name = "_LabValue1_46"
        Me._LabValue1_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_46.Size = New System.Drawing.Size(48, 16)
        Me._LabValue1_46.TabIndex = 35
        Me._LabValue1_46.Tag = "1"
        Me._LabValue1_46.Text = "1.298"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-7, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(604, 705)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Ivory
        Me.Label1.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(259, 191)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 70
        Me.Label1.Tag = "1"
        Me.Label1.Text = "1.131"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(592, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(316, 475)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        '
        'frmParamTable22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(892, 707)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._LabValue1_33)
        Me.Controls.Add(Me._LabValue1_32)
        Me.Controls.Add(Me._LabValue1_31)
        Me.Controls.Add(Me._LabValue1_30)
        Me.Controls.Add(Me._LabValue1_29)
        Me.Controls.Add(Me._LabValue1_28)
        Me.Controls.Add(Me._LabValue1_27)
        Me.Controls.Add(Me._LabValue1_26)
        Me.Controls.Add(Me._LabValue1_25)
        Me.Controls.Add(Me._LabValue1_24)
        Me.Controls.Add(Me._LabValue1_23)
        Me.Controls.Add(Me._LabValue1_22)
        Me.Controls.Add(Me._LabValue1_21)
        Me.Controls.Add(Me._LabValue1_20)
        Me.Controls.Add(Me._LabValue1_19)
        Me.Controls.Add(Me._LabValue1_18)
        Me.Controls.Add(Me._LabValue1_17)
        Me.Controls.Add(Me._LabValue1_16)
        Me.Controls.Add(Me._LabValue1_15)
        Me.Controls.Add(Me._LabValue1_14)
        Me.Controls.Add(Me._LabValue1_13)
        Me.Controls.Add(Me._LabValue1_12)
        Me.Controls.Add(Me._LabValue1_11)
        Me.Controls.Add(Me._LabValue1_10)
        Me.Controls.Add(Me._LabValue1_9)
        Me.Controls.Add(Me._LabValue1_8)
        Me.Controls.Add(Me._LabValue1_7)
        Me.Controls.Add(Me._LabValue1_6)
        Me.Controls.Add(Me._LabValue1_4)
        Me.Controls.Add(Me._LabValue1_3)
        Me.Controls.Add(Me._LabValue1_2)
        Me.Controls.Add(Me._LabValue1_1)
        Me.Controls.Add(Me._LabValue1_0)
        Me.Controls.Add(Me._LabValue1_46)
        Me.Controls.Add(Me.PictureBox1)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "frmParamTable22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "满堂支撑架计算长度系数"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents _LabValue1_33 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_32 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_31 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_30 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_29 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_28 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_27 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_26 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_25 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_24 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_23 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_22 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_21 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_20 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_19 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_18 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_17 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_16 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_15 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_14 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_13 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_12 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_11 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_10 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_9 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_8 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_7 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_6 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_4 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_3 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_2 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_1 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_0 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_46 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
