<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgK0
    Inherits DevExpress.XtraEditors.XtraForm

    'Form override dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _LabValue1_44 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_43 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_42 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_41 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_40 As System.Windows.Forms.Label
    Public WithEvents _Line6_16 As System.Windows.Forms.Label
    Public WithEvents _Line6_15 As System.Windows.Forms.Label
    Public WithEvents _Line6_14 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_39 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_38 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_35 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_33 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_30 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_32 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_31 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_29 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_28 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_27 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_26 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_25 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_24 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_23 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_22 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_21 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_20 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_19 As System.Windows.Forms.Label
    Public WithEvents _l_4 As System.Windows.Forms.Label
    Public WithEvents _l_3 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_37 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_36 As System.Windows.Forms.Label
    Public WithEvents _l_2 As System.Windows.Forms.Label
    Public WithEvents _Line6_27 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_34 As System.Windows.Forms.Label
    Public WithEvents _Line6_26 As System.Windows.Forms.Label
    Public WithEvents _Line6_21 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Line7_3 As System.Windows.Forms.Label
    Public WithEvents _Line7_2 As System.Windows.Forms.Label
    Public WithEvents _Line7_1 As System.Windows.Forms.Label
    Public WithEvents _Line7_0 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_39 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_38 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_37 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_36 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_35 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_34 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_33 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_32 As System.Windows.Forms.Label
    Public WithEvents _Line6_13 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_31 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_30 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_29 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_28 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_27 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_26 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_25 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_24 As System.Windows.Forms.Label
    Public WithEvents _Line6_12 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_23 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_22 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_21 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_20 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_19 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_18 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_17 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_16 As System.Windows.Forms.Label
    Public WithEvents _Line6_11 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_15 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_14 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_13 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_12 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_11 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_10 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_9 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_8 As System.Windows.Forms.Label
    Public WithEvents _Line6_10 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_7 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_6 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_5 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_4 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_3 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_2 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_1 As System.Windows.Forms.Label
    Public WithEvents _Line6_9 As System.Windows.Forms.Label
    Public WithEvents _Line6_8 As System.Windows.Forms.Label
    Public WithEvents _Line6_7 As System.Windows.Forms.Label
    Public WithEvents _Line6_6 As System.Windows.Forms.Label
    Public WithEvents _Line6_5 As System.Windows.Forms.Label
    Public WithEvents _Line6_4 As System.Windows.Forms.Label
    Public WithEvents _Line6_3 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_18 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_17 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_16 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_15 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_14 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_13 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_12 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_11 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_8 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_7 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_6 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_5 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_4 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_2 As System.Windows.Forms.Label
    Public WithEvents _Line6_1 As System.Windows.Forms.Label
    Public WithEvents _Line6_0 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_10 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_9 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_3 As System.Windows.Forms.Label
    Public WithEvents _Line6_2 As System.Windows.Forms.Label
    Public WithEvents _l_1 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_1 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_0 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_0 As System.Windows.Forms.Label
    Public WithEvents _l_18 As System.Windows.Forms.Label
    Public WithEvents _l_0 As System.Windows.Forms.Label
    Public WithEvents LabValue1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Line6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Line7 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents l As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgK0))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._LabValue1_44 = New System.Windows.Forms.Label()
        Me._LabValue1_43 = New System.Windows.Forms.Label()
        Me._LabValue1_42 = New System.Windows.Forms.Label()
        Me._LabValue1_41 = New System.Windows.Forms.Label()
        Me._LabValue1_40 = New System.Windows.Forms.Label()
        Me._Line6_16 = New System.Windows.Forms.Label()
        Me._Line6_15 = New System.Windows.Forms.Label()
        Me._Line6_14 = New System.Windows.Forms.Label()
        Me._lblTitle_39 = New System.Windows.Forms.Label()
        Me._lblTitle_38 = New System.Windows.Forms.Label()
        Me._lblTitle_35 = New System.Windows.Forms.Label()
        Me._lblTitle_33 = New System.Windows.Forms.Label()
        Me._lblTitle_30 = New System.Windows.Forms.Label()
        Me._lblTitle_32 = New System.Windows.Forms.Label()
        Me._lblTitle_31 = New System.Windows.Forms.Label()
        Me._lblTitle_29 = New System.Windows.Forms.Label()
        Me._lblTitle_28 = New System.Windows.Forms.Label()
        Me._lblTitle_27 = New System.Windows.Forms.Label()
        Me._lblTitle_26 = New System.Windows.Forms.Label()
        Me._lblTitle_25 = New System.Windows.Forms.Label()
        Me._lblTitle_24 = New System.Windows.Forms.Label()
        Me._lblTitle_23 = New System.Windows.Forms.Label()
        Me._lblTitle_22 = New System.Windows.Forms.Label()
        Me._lblTitle_21 = New System.Windows.Forms.Label()
        Me._lblTitle_20 = New System.Windows.Forms.Label()
        Me._lblTitle_19 = New System.Windows.Forms.Label()
        Me._l_4 = New System.Windows.Forms.Label()
        Me._l_3 = New System.Windows.Forms.Label()
        Me._lblTitle_37 = New System.Windows.Forms.Label()
        Me._lblTitle_36 = New System.Windows.Forms.Label()
        Me._l_2 = New System.Windows.Forms.Label()
        Me._Line6_27 = New System.Windows.Forms.Label()
        Me._lblTitle_34 = New System.Windows.Forms.Label()
        Me._Line6_26 = New System.Windows.Forms.Label()
        Me._Line6_21 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Line7_3 = New System.Windows.Forms.Label()
        Me._Line7_2 = New System.Windows.Forms.Label()
        Me._Line7_1 = New System.Windows.Forms.Label()
        Me._Line7_0 = New System.Windows.Forms.Label()
        Me._LabValue1_39 = New System.Windows.Forms.Label()
        Me._LabValue1_38 = New System.Windows.Forms.Label()
        Me._LabValue1_37 = New System.Windows.Forms.Label()
        Me._LabValue1_36 = New System.Windows.Forms.Label()
        Me._LabValue1_35 = New System.Windows.Forms.Label()
        Me._LabValue1_34 = New System.Windows.Forms.Label()
        Me._LabValue1_33 = New System.Windows.Forms.Label()
        Me._LabValue1_32 = New System.Windows.Forms.Label()
        Me._Line6_13 = New System.Windows.Forms.Label()
        Me._LabValue1_31 = New System.Windows.Forms.Label()
        Me._LabValue1_30 = New System.Windows.Forms.Label()
        Me._LabValue1_29 = New System.Windows.Forms.Label()
        Me._LabValue1_28 = New System.Windows.Forms.Label()
        Me._LabValue1_27 = New System.Windows.Forms.Label()
        Me._LabValue1_26 = New System.Windows.Forms.Label()
        Me._LabValue1_25 = New System.Windows.Forms.Label()
        Me._LabValue1_24 = New System.Windows.Forms.Label()
        Me._Line6_12 = New System.Windows.Forms.Label()
        Me._LabValue1_23 = New System.Windows.Forms.Label()
        Me._LabValue1_22 = New System.Windows.Forms.Label()
        Me._LabValue1_21 = New System.Windows.Forms.Label()
        Me._LabValue1_20 = New System.Windows.Forms.Label()
        Me._LabValue1_19 = New System.Windows.Forms.Label()
        Me._LabValue1_18 = New System.Windows.Forms.Label()
        Me._LabValue1_17 = New System.Windows.Forms.Label()
        Me._LabValue1_16 = New System.Windows.Forms.Label()
        Me._Line6_11 = New System.Windows.Forms.Label()
        Me._LabValue1_15 = New System.Windows.Forms.Label()
        Me._LabValue1_14 = New System.Windows.Forms.Label()
        Me._LabValue1_13 = New System.Windows.Forms.Label()
        Me._LabValue1_12 = New System.Windows.Forms.Label()
        Me._LabValue1_11 = New System.Windows.Forms.Label()
        Me._LabValue1_10 = New System.Windows.Forms.Label()
        Me._LabValue1_9 = New System.Windows.Forms.Label()
        Me._LabValue1_8 = New System.Windows.Forms.Label()
        Me._Line6_10 = New System.Windows.Forms.Label()
        Me._LabValue1_7 = New System.Windows.Forms.Label()
        Me._LabValue1_6 = New System.Windows.Forms.Label()
        Me._LabValue1_5 = New System.Windows.Forms.Label()
        Me._LabValue1_4 = New System.Windows.Forms.Label()
        Me._LabValue1_3 = New System.Windows.Forms.Label()
        Me._LabValue1_2 = New System.Windows.Forms.Label()
        Me._LabValue1_1 = New System.Windows.Forms.Label()
        Me._Line6_9 = New System.Windows.Forms.Label()
        Me._Line6_8 = New System.Windows.Forms.Label()
        Me._Line6_7 = New System.Windows.Forms.Label()
        Me._Line6_6 = New System.Windows.Forms.Label()
        Me._Line6_5 = New System.Windows.Forms.Label()
        Me._Line6_4 = New System.Windows.Forms.Label()
        Me._Line6_3 = New System.Windows.Forms.Label()
        Me._lblTitle_18 = New System.Windows.Forms.Label()
        Me._lblTitle_17 = New System.Windows.Forms.Label()
        Me._lblTitle_16 = New System.Windows.Forms.Label()
        Me._lblTitle_15 = New System.Windows.Forms.Label()
        Me._lblTitle_14 = New System.Windows.Forms.Label()
        Me._lblTitle_13 = New System.Windows.Forms.Label()
        Me._lblTitle_12 = New System.Windows.Forms.Label()
        Me._lblTitle_11 = New System.Windows.Forms.Label()
        Me._lblTitle_8 = New System.Windows.Forms.Label()
        Me._lblTitle_7 = New System.Windows.Forms.Label()
        Me._lblTitle_6 = New System.Windows.Forms.Label()
        Me._lblTitle_5 = New System.Windows.Forms.Label()
        Me._lblTitle_4 = New System.Windows.Forms.Label()
        Me._lblTitle_2 = New System.Windows.Forms.Label()
        Me._Line6_1 = New System.Windows.Forms.Label()
        Me._Line6_0 = New System.Windows.Forms.Label()
        Me._lblTitle_10 = New System.Windows.Forms.Label()
        Me._lblTitle_9 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._lblTitle_3 = New System.Windows.Forms.Label()
        Me._Line6_2 = New System.Windows.Forms.Label()
        Me._l_1 = New System.Windows.Forms.Label()
        Me._lblTitle_1 = New System.Windows.Forms.Label()
        Me._LabValue1_0 = New System.Windows.Forms.Label()
        Me._lblTitle_0 = New System.Windows.Forms.Label()
        Me._l_18 = New System.Windows.Forms.Label()
        Me._l_0 = New System.Windows.Forms.Label()
        Me.LabValue1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line7 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.l = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.LabValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_LabValue1_44
        '
        Me._LabValue1_44.AutoSize = True
        Me._LabValue1_44.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_44, CType(44, Short))
        Me._LabValue1_44.Location = New System.Drawing.Point(524, 804)
        Me._LabValue1_44.Name = "_LabValue1_44"
        Me._LabValue1_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_44.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_44.TabIndex = 86
        Me._LabValue1_44.Tag = "1"
        Me._LabValue1_44.Text = "0.75"
        '
        '_LabValue1_43
        '
        Me._LabValue1_43.AutoSize = True
        Me._LabValue1_43.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_43, CType(43, Short))
        Me._LabValue1_43.Location = New System.Drawing.Point(524, 747)
        Me._LabValue1_43.Name = "_LabValue1_43"
        Me._LabValue1_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_43.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_43.TabIndex = 85
        Me._LabValue1_43.Tag = "1"
        Me._LabValue1_43.Text = "0.87"
        '
        '_LabValue1_42
        '
        Me._LabValue1_42.AutoSize = True
        Me._LabValue1_42.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_42, CType(42, Short))
        Me._LabValue1_42.Location = New System.Drawing.Point(527, 685)
        Me._LabValue1_42.Name = "_LabValue1_42"
        Me._LabValue1_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_42.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_42.TabIndex = 84
        Me._LabValue1_42.Tag = "1"
        Me._LabValue1_42.Text = "0.93"
        '
        '_LabValue1_41
        '
        Me._LabValue1_41.AutoSize = True
        Me._LabValue1_41.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_41, CType(41, Short))
        Me._LabValue1_41.Location = New System.Drawing.Point(527, 610)
        Me._LabValue1_41.Name = "_LabValue1_41"
        Me._LabValue1_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_41.Size = New System.Drawing.Size(25, 14)
        Me._LabValue1_41.TabIndex = 83
        Me._LabValue1_41.Tag = "1"
        Me._LabValue1_41.Text = "1.0"
        '
        '_LabValue1_40
        '
        Me._LabValue1_40.AutoSize = True
        Me._LabValue1_40.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_40, CType(40, Short))
        Me._LabValue1_40.Location = New System.Drawing.Point(530, 528)
        Me._LabValue1_40.Name = "_LabValue1_40"
        Me._LabValue1_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_40.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_40.TabIndex = 82
        Me._LabValue1_40.Tag = "1"
        Me._LabValue1_40.Text = "1.05"
        '
        '_Line6_16
        '
        Me._Line6_16.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_16, CType(16, Short))
        Me._Line6_16.Location = New System.Drawing.Point(55, 790)
        Me._Line6_16.Name = "_Line6_16"
        Me._Line6_16.Size = New System.Drawing.Size(530, 1)
        Me._Line6_16.TabIndex = 87
        '
        '_Line6_15
        '
        Me._Line6_15.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_15, CType(15, Short))
        Me._Line6_15.Location = New System.Drawing.Point(55, 721)
        Me._Line6_15.Name = "_Line6_15"
        Me._Line6_15.Size = New System.Drawing.Size(530, 1)
        Me._Line6_15.TabIndex = 88
        '
        '_Line6_14
        '
        Me._Line6_14.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_14, CType(14, Short))
        Me._Line6_14.Location = New System.Drawing.Point(52, 661)
        Me._Line6_14.Name = "_Line6_14"
        Me._Line6_14.Size = New System.Drawing.Size(530, 1)
        Me._Line6_14.TabIndex = 89
        '
        '_lblTitle_39
        '
        Me._lblTitle_39.AutoSize = True
        Me._lblTitle_39.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_39, CType(39, Short))
        Me._lblTitle_39.Location = New System.Drawing.Point(215, 829)
        Me._lblTitle_39.Name = "_lblTitle_39"
        Me._lblTitle_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_39.Size = New System.Drawing.Size(55, 14)
        Me._lblTitle_39.TabIndex = 81
        Me._lblTitle_39.Text = "的沙土等"
        '
        '_lblTitle_38
        '
        Me._lblTitle_38.AutoSize = True
        Me._lblTitle_38.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_38, CType(38, Short))
        Me._lblTitle_38.Location = New System.Drawing.Point(217, 804)
        Me._lblTitle_38.Name = "_lblTitle_38"
        Me._lblTitle_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_38.Size = New System.Drawing.Size(206, 14)
        Me._lblTitle_38.TabIndex = 80
        Me._lblTitle_38.Text = "多石土层，非常干燥，如湿度小于4％"
        '
        '_lblTitle_35
        '
        Me._lblTitle_35.AutoSize = True
        Me._lblTitle_35.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_35, CType(35, Short))
        Me._lblTitle_35.Location = New System.Drawing.Point(217, 759)
        Me._lblTitle_35.Name = "_lblTitle_35"
        Me._lblTitle_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_35.Size = New System.Drawing.Size(197, 14)
        Me._lblTitle_35.TabIndex = 79
        Me._lblTitle_35.Text = "的沙土,湿度为4％－8%的沙-泥土等"
        '
        '_lblTitle_33
        '
        Me._lblTitle_33.AutoSize = True
        Me._lblTitle_33.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_33, CType(33, Short))
        Me._lblTitle_33.Location = New System.Drawing.Point(325, 733)
        Me._lblTitle_33.Name = "_lblTitle_33"
        Me._lblTitle_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_33.Size = New System.Drawing.Size(141, 14)
        Me._lblTitle_33.TabIndex = 78
        Me._lblTitle_33.Text = "如湿度大于4％但小于7%"
        '
        '_lblTitle_30
        '
        Me._lblTitle_30.AutoSize = True
        Me._lblTitle_30.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_30, CType(30, Short))
        Me._lblTitle_30.Location = New System.Drawing.Point(216, 731)
        Me._lblTitle_30.Name = "_lblTitle_30"
        Me._lblTitle_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_30.Size = New System.Drawing.Size(103, 14)
        Me._lblTitle_30.TabIndex = 77
        Me._lblTitle_30.Text = "土壤干燥，雨少，"
        '
        '_lblTitle_32
        '
        Me._lblTitle_32.AutoSize = True
        Me._lblTitle_32.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_32, CType(32, Short))
        Me._lblTitle_32.Location = New System.Drawing.Point(216, 699)
        Me._lblTitle_32.Name = "_lblTitle_32"
        Me._lblTitle_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_32.Size = New System.Drawing.Size(71, 14)
        Me._lblTitle_32.TabIndex = 76
        Me._lblTitle_32.Text = "的沙-泥土等"
        '
        '_lblTitle_31
        '
        Me._lblTitle_31.AutoSize = True
        Me._lblTitle_31.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_31, CType(31, Short))
        Me._lblTitle_31.Location = New System.Drawing.Point(212, 674)
        Me._lblTitle_31.Name = "_lblTitle_31"
        Me._lblTitle_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_31.Size = New System.Drawing.Size(232, 14)
        Me._lblTitle_31.TabIndex = 75
        Me._lblTitle_31.Text = "土壤较干燥，雨量不大，如湿度8％－12%"
        '
        '_lblTitle_29
        '
        Me._lblTitle_29.AutoSize = True
        Me._lblTitle_29.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_29, CType(29, Short))
        Me._lblTitle_29.Location = New System.Drawing.Point(218, 636)
        Me._lblTitle_29.Name = "_lblTitle_29"
        Me._lblTitle_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_29.Size = New System.Drawing.Size(71, 14)
        Me._lblTitle_29.TabIndex = 74
        Me._lblTitle_29.Text = "的沙-泥土等"
        '
        '_lblTitle_28
        '
        Me._lblTitle_28.AutoSize = True
        Me._lblTitle_28.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_28, CType(28, Short))
        Me._lblTitle_28.Location = New System.Drawing.Point(213, 584)
        Me._lblTitle_28.Name = "_lblTitle_28"
        Me._lblTitle_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_28.Size = New System.Drawing.Size(211, 14)
        Me._lblTitle_28.TabIndex = 73
        Me._lblTitle_28.Text = "土壤很潮湿，规律性下雨，如湿度大于"
        '
        '_lblTitle_27
        '
        Me._lblTitle_27.AutoSize = True
        Me._lblTitle_27.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_27, CType(27, Short))
        Me._lblTitle_27.Location = New System.Drawing.Point(215, 612)
        Me._lblTitle_27.Name = "_lblTitle_27"
        Me._lblTitle_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_27.Size = New System.Drawing.Size(241, 14)
        Me._lblTitle_27.TabIndex = 72
        Me._lblTitle_27.Text = "7%沙土但小于9%的砂土，湿度12％－14%"
        '
        '_lblTitle_26
        '
        Me._lblTitle_26.AutoSize = True
        Me._lblTitle_26.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_26, CType(26, Short))
        Me._lblTitle_26.Location = New System.Drawing.Point(216, 539)
        Me._lblTitle_26.Name = "_lblTitle_26"
        Me._lblTitle_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_26.Size = New System.Drawing.Size(181, 14)
        Me._lblTitle_26.TabIndex = 71
        Me._lblTitle_26.Text = "沙土，湿度大于10%的沙-泥土等"
        '
        '_lblTitle_25
        '
        Me._lblTitle_25.AutoSize = True
        Me._lblTitle_25.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_25, CType(25, Short))
        Me._lblTitle_25.Location = New System.Drawing.Point(215, 513)
        Me._lblTitle_25.Name = "_lblTitle_25"
        Me._lblTitle_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_25.Size = New System.Drawing.Size(139, 14)
        Me._lblTitle_25.TabIndex = 70
        Me._lblTitle_25.Text = "土壤很潮湿，经常下雨，"
        '
        '_lblTitle_24
        '
        Me._lblTitle_24.AutoSize = True
        Me._lblTitle_24.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_24, CType(24, Short))
        Me._lblTitle_24.Location = New System.Drawing.Point(367, 514)
        Me._lblTitle_24.Name = "_lblTitle_24"
        Me._lblTitle_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_24.Size = New System.Drawing.Size(98, 14)
        Me._lblTitle_24.TabIndex = 69
        Me._lblTitle_24.Text = "如湿度大于9%的"
        '
        '_lblTitle_23
        '
        Me._lblTitle_23.AutoSize = True
        Me._lblTitle_23.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_23, CType(23, Short))
        Me._lblTitle_23.Location = New System.Drawing.Point(106, 805)
        Me._lblTitle_23.Name = "_lblTitle_23"
        Me._lblTitle_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_23.Size = New System.Drawing.Size(14, 14)
        Me._lblTitle_23.TabIndex = 68
        Me._lblTitle_23.Text = "3"
        '
        '_lblTitle_22
        '
        Me._lblTitle_22.AutoSize = True
        Me._lblTitle_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_22, CType(22, Short))
        Me._lblTitle_22.Location = New System.Drawing.Point(106, 747)
        Me._lblTitle_22.Name = "_lblTitle_22"
        Me._lblTitle_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_22.Size = New System.Drawing.Size(14, 14)
        Me._lblTitle_22.TabIndex = 67
        Me._lblTitle_22.Text = "2"
        '
        '_lblTitle_21
        '
        Me._lblTitle_21.AutoSize = True
        Me._lblTitle_21.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_21, CType(21, Short))
        Me._lblTitle_21.Location = New System.Drawing.Point(100, 682)
        Me._lblTitle_21.Name = "_lblTitle_21"
        Me._lblTitle_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_21.Size = New System.Drawing.Size(25, 14)
        Me._lblTitle_21.TabIndex = 66
        Me._lblTitle_21.Text = "1.5"
        '
        '_lblTitle_20
        '
        Me._lblTitle_20.AutoSize = True
        Me._lblTitle_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_20, CType(20, Short))
        Me._lblTitle_20.Location = New System.Drawing.Point(98, 594)
        Me._lblTitle_20.Name = "_lblTitle_20"
        Me._lblTitle_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_20.Size = New System.Drawing.Size(25, 14)
        Me._lblTitle_20.TabIndex = 65
        Me._lblTitle_20.Text = "1.2"
        '
        '_lblTitle_19
        '
        Me._lblTitle_19.AutoSize = True
        Me._lblTitle_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_19, CType(19, Short))
        Me._lblTitle_19.Location = New System.Drawing.Point(100, 523)
        Me._lblTitle_19.Name = "_lblTitle_19"
        Me._lblTitle_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_19.Size = New System.Drawing.Size(25, 14)
        Me._lblTitle_19.TabIndex = 64
        Me._lblTitle_19.Text = "0.8"
        '
        '_l_4
        '
        Me._l_4.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_4, CType(4, Short))
        Me._l_4.Location = New System.Drawing.Point(47, 498)
        Me._l_4.Name = "_l_4"
        Me._l_4.Size = New System.Drawing.Size(530, 1)
        Me._l_4.TabIndex = 90
        '
        '_l_3
        '
        Me._l_3.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_3, CType(3, Short))
        Me._l_3.Location = New System.Drawing.Point(37, 439)
        Me._l_3.Name = "_l_3"
        Me._l_3.Size = New System.Drawing.Size(532, 1)
        Me._l_3.TabIndex = 91
        '
        '_lblTitle_37
        '
        Me._lblTitle_37.AutoSize = True
        Me._lblTitle_37.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_37, CType(37, Short))
        Me._lblTitle_37.Location = New System.Drawing.Point(58, 458)
        Me._lblTitle_37.Name = "_lblTitle_37"
        Me._lblTitle_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_37.Size = New System.Drawing.Size(127, 14)
        Me._lblTitle_37.TabIndex = 63
        Me._lblTitle_37.Text = "土壤热阻系数(K.m/W)"
        '
        '_lblTitle_36
        '
        Me._lblTitle_36.AutoSize = True
        Me._lblTitle_36.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_36, CType(36, Short))
        Me._lblTitle_36.Location = New System.Drawing.Point(260, 461)
        Me._lblTitle_36.Name = "_lblTitle_36"
        Me._lblTitle_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_36.Size = New System.Drawing.Size(149, 14)
        Me._lblTitle_36.TabIndex = 62
        Me._lblTitle_36.Text = "分类特征(土壤特征和雨量)"
        '
        '_l_2
        '
        Me._l_2.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_2, CType(2, Short))
        Me._l_2.Location = New System.Drawing.Point(58, 854)
        Me._l_2.Name = "_l_2"
        Me._l_2.Size = New System.Drawing.Size(521, 1)
        Me._l_2.TabIndex = 92
        '
        '_Line6_27
        '
        Me._Line6_27.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_27, CType(27, Short))
        Me._Line6_27.Location = New System.Drawing.Point(199, 439)
        Me._Line6_27.Name = "_Line6_27"
        Me._Line6_27.Size = New System.Drawing.Size(1, 415)
        Me._Line6_27.TabIndex = 93
        '
        '_lblTitle_34
        '
        Me._lblTitle_34.AutoSize = True
        Me._lblTitle_34.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_34, CType(34, Short))
        Me._lblTitle_34.Location = New System.Drawing.Point(512, 468)
        Me._lblTitle_34.Name = "_lblTitle_34"
        Me._lblTitle_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_34.Size = New System.Drawing.Size(55, 14)
        Me._lblTitle_34.TabIndex = 61
        Me._lblTitle_34.Text = "校正系数"
        '
        '_Line6_26
        '
        Me._Line6_26.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_26, CType(26, Short))
        Me._Line6_26.Location = New System.Drawing.Point(50, 573)
        Me._Line6_26.Name = "_Line6_26"
        Me._Line6_26.Size = New System.Drawing.Size(530, 1)
        Me._Line6_26.TabIndex = 94
        '
        '_Line6_21
        '
        Me._Line6_21.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_21, CType(21, Short))
        Me._Line6_21.Location = New System.Drawing.Point(476, 435)
        Me._Line6_21.Name = "_Line6_21"
        Me._Line6_21.Size = New System.Drawing.Size(1, 419)
        Me._Line6_21.TabIndex = 95
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(166, 407)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(299, 19)
        Me._Label1_0.TabIndex = 60
        Me._Label1_0.Text = "不同土壤热阻时，电流量载流量校正系数"
        '
        '_Line7_3
        '
        Me._Line7_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_3, CType(3, Short))
        Me._Line7_3.Location = New System.Drawing.Point(41, 2)
        Me._Line7_3.Name = "_Line7_3"
        Me._Line7_3.Size = New System.Drawing.Size(1, 26)
        Me._Line7_3.TabIndex = 96
        Me._Line7_3.Visible = False
        '
        '_Line7_2
        '
        Me._Line7_2.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_2, CType(2, Short))
        Me._Line7_2.Location = New System.Drawing.Point(0, 24)
        Me._Line7_2.Name = "_Line7_2"
        Me._Line7_2.Size = New System.Drawing.Size(40, 1)
        Me._Line7_2.TabIndex = 97
        Me._Line7_2.Visible = False
        '
        '_Line7_1
        '
        Me._Line7_1.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_1, CType(1, Short))
        Me._Line7_1.Location = New System.Drawing.Point(0, 0)
        Me._Line7_1.Name = "_Line7_1"
        Me._Line7_1.Size = New System.Drawing.Size(1, 22)
        Me._Line7_1.TabIndex = 98
        Me._Line7_1.Visible = False
        '
        '_Line7_0
        '
        Me._Line7_0.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_0, CType(0, Short))
        Me._Line7_0.Location = New System.Drawing.Point(1, 3)
        Me._Line7_0.Name = "_Line7_0"
        Me._Line7_0.Size = New System.Drawing.Size(40, 1)
        Me._Line7_0.TabIndex = 99
        Me._Line7_0.Visible = False
        '
        '_LabValue1_39
        '
        Me._LabValue1_39.AutoSize = True
        Me._LabValue1_39.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_39, CType(39, Short))
        Me._LabValue1_39.Location = New System.Drawing.Point(532, 338)
        Me._LabValue1_39.Name = "_LabValue1_39"
        Me._LabValue1_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_39.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_39.TabIndex = 59
        Me._LabValue1_39.Tag = "1"
        Me._LabValue1_39.Text = "0.92"
        '
        '_LabValue1_38
        '
        Me._LabValue1_38.AutoSize = True
        Me._LabValue1_38.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_38, CType(38, Short))
        Me._LabValue1_38.Location = New System.Drawing.Point(479, 337)
        Me._LabValue1_38.Name = "_LabValue1_38"
        Me._LabValue1_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_38.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_38.TabIndex = 58
        Me._LabValue1_38.Tag = "1"
        Me._LabValue1_38.Text = "0.94"
        '
        '_LabValue1_37
        '
        Me._LabValue1_37.AutoSize = True
        Me._LabValue1_37.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_37, CType(37, Short))
        Me._LabValue1_37.Location = New System.Drawing.Point(436, 337)
        Me._LabValue1_37.Name = "_LabValue1_37"
        Me._LabValue1_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_37.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_37.TabIndex = 57
        Me._LabValue1_37.Tag = "1"
        Me._LabValue1_37.Text = "1"
        '
        '_LabValue1_36
        '
        Me._LabValue1_36.AutoSize = True
        Me._LabValue1_36.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_36, CType(36, Short))
        Me._LabValue1_36.Location = New System.Drawing.Point(381, 337)
        Me._LabValue1_36.Name = "_LabValue1_36"
        Me._LabValue1_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_36.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_36.TabIndex = 56
        Me._LabValue1_36.Tag = "1"
        Me._LabValue1_36.Text = "1.04"
        '
        '_LabValue1_35
        '
        Me._LabValue1_35.AutoSize = True
        Me._LabValue1_35.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_35, CType(35, Short))
        Me._LabValue1_35.Location = New System.Drawing.Point(335, 338)
        Me._LabValue1_35.Name = "_LabValue1_35"
        Me._LabValue1_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_35.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_35.TabIndex = 55
        Me._LabValue1_35.Tag = "1"
        Me._LabValue1_35.Text = "0.94"
        '
        '_LabValue1_34
        '
        Me._LabValue1_34.AutoSize = True
        Me._LabValue1_34.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_34, CType(34, Short))
        Me._LabValue1_34.Location = New System.Drawing.Point(292, 338)
        Me._LabValue1_34.Name = "_LabValue1_34"
        Me._LabValue1_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_34.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_34.TabIndex = 54
        Me._LabValue1_34.Tag = "1"
        Me._LabValue1_34.Text = "1"
        '
        '_LabValue1_33
        '
        Me._LabValue1_33.AutoSize = True
        Me._LabValue1_33.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_33, CType(33, Short))
        Me._LabValue1_33.Location = New System.Drawing.Point(239, 339)
        Me._LabValue1_33.Name = "_LabValue1_33"
        Me._LabValue1_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_33.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_33.TabIndex = 53
        Me._LabValue1_33.Tag = "1"
        Me._LabValue1_33.Text = "1.05"
        '
        '_LabValue1_32
        '
        Me._LabValue1_32.AutoSize = True
        Me._LabValue1_32.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_32, CType(32, Short))
        Me._LabValue1_32.Location = New System.Drawing.Point(185, 339)
        Me._LabValue1_32.Name = "_LabValue1_32"
        Me._LabValue1_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_32.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_32.TabIndex = 52
        Me._LabValue1_32.Tag = "1"
        Me._LabValue1_32.Text = "1.09"
        '
        '_Line6_13
        '
        Me._Line6_13.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_13, CType(13, Short))
        Me._Line6_13.Location = New System.Drawing.Point(119, 324)
        Me._Line6_13.Name = "_Line6_13"
        Me._Line6_13.Size = New System.Drawing.Size(441, 1)
        Me._Line6_13.TabIndex = 100
        '
        '_LabValue1_31
        '
        Me._LabValue1_31.AutoSize = True
        Me._LabValue1_31.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_31, CType(31, Short))
        Me._LabValue1_31.Location = New System.Drawing.Point(532, 299)
        Me._LabValue1_31.Name = "_LabValue1_31"
        Me._LabValue1_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_31.Size = New System.Drawing.Size(25, 14)
        Me._LabValue1_31.TabIndex = 51
        Me._LabValue1_31.Tag = "1"
        Me._LabValue1_31.Text = "0.9"
        '
        '_LabValue1_30
        '
        Me._LabValue1_30.AutoSize = True
        Me._LabValue1_30.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_30, CType(30, Short))
        Me._LabValue1_30.Location = New System.Drawing.Point(479, 297)
        Me._LabValue1_30.Name = "_LabValue1_30"
        Me._LabValue1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_30.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_30.TabIndex = 50
        Me._LabValue1_30.Tag = "1"
        Me._LabValue1_30.Text = "0.95"
        '
        '_LabValue1_29
        '
        Me._LabValue1_29.AutoSize = True
        Me._LabValue1_29.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_29, CType(29, Short))
        Me._LabValue1_29.Location = New System.Drawing.Point(436, 297)
        Me._LabValue1_29.Name = "_LabValue1_29"
        Me._LabValue1_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_29.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_29.TabIndex = 49
        Me._LabValue1_29.Tag = "1"
        Me._LabValue1_29.Text = "1"
        '
        '_LabValue1_28
        '
        Me._LabValue1_28.AutoSize = True
        Me._LabValue1_28.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_28, CType(28, Short))
        Me._LabValue1_28.Location = New System.Drawing.Point(381, 297)
        Me._LabValue1_28.Name = "_LabValue1_28"
        Me._LabValue1_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_28.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_28.TabIndex = 48
        Me._LabValue1_28.Tag = "1"
        Me._LabValue1_28.Text = "1.04"
        '
        '_LabValue1_27
        '
        Me._LabValue1_27.AutoSize = True
        Me._LabValue1_27.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_27, CType(27, Short))
        Me._LabValue1_27.Location = New System.Drawing.Point(335, 299)
        Me._LabValue1_27.Name = "_LabValue1_27"
        Me._LabValue1_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_27.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_27.TabIndex = 47
        Me._LabValue1_27.Tag = "1"
        Me._LabValue1_27.Text = "0.93"
        '
        '_LabValue1_26
        '
        Me._LabValue1_26.AutoSize = True
        Me._LabValue1_26.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_26, CType(26, Short))
        Me._LabValue1_26.Location = New System.Drawing.Point(292, 299)
        Me._LabValue1_26.Name = "_LabValue1_26"
        Me._LabValue1_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_26.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_26.TabIndex = 46
        Me._LabValue1_26.Tag = "1"
        Me._LabValue1_26.Text = "1"
        '
        '_LabValue1_25
        '
        Me._LabValue1_25.AutoSize = True
        Me._LabValue1_25.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_25, CType(25, Short))
        Me._LabValue1_25.Location = New System.Drawing.Point(239, 300)
        Me._LabValue1_25.Name = "_LabValue1_25"
        Me._LabValue1_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_25.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_25.TabIndex = 45
        Me._LabValue1_25.Tag = "1"
        Me._LabValue1_25.Text = "1.06"
        '
        '_LabValue1_24
        '
        Me._LabValue1_24.AutoSize = True
        Me._LabValue1_24.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_24, CType(24, Short))
        Me._LabValue1_24.Location = New System.Drawing.Point(184, 300)
        Me._LabValue1_24.Name = "_LabValue1_24"
        Me._LabValue1_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_24.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_24.TabIndex = 44
        Me._LabValue1_24.Tag = "1"
        Me._LabValue1_24.Text = "1.11"
        '
        '_Line6_12
        '
        Me._Line6_12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_12, CType(12, Short))
        Me._Line6_12.Location = New System.Drawing.Point(119, 282)
        Me._Line6_12.Name = "_Line6_12"
        Me._Line6_12.Size = New System.Drawing.Size(441, 1)
        Me._Line6_12.TabIndex = 101
        '
        '_LabValue1_23
        '
        Me._LabValue1_23.AutoSize = True
        Me._LabValue1_23.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_23, CType(23, Short))
        Me._LabValue1_23.Location = New System.Drawing.Point(533, 257)
        Me._LabValue1_23.Name = "_LabValue1_23"
        Me._LabValue1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_23.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_23.TabIndex = 43
        Me._LabValue1_23.Tag = "1"
        Me._LabValue1_23.Text = "0.88"
        '
        '_LabValue1_22
        '
        Me._LabValue1_22.AutoSize = True
        Me._LabValue1_22.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_22, CType(22, Short))
        Me._LabValue1_22.Location = New System.Drawing.Point(478, 254)
        Me._LabValue1_22.Name = "_LabValue1_22"
        Me._LabValue1_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_22.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_22.TabIndex = 42
        Me._LabValue1_22.Tag = "1"
        Me._LabValue1_22.Text = "0.94"
        '
        '_LabValue1_21
        '
        Me._LabValue1_21.AutoSize = True
        Me._LabValue1_21.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_21, CType(21, Short))
        Me._LabValue1_21.Location = New System.Drawing.Point(436, 255)
        Me._LabValue1_21.Name = "_LabValue1_21"
        Me._LabValue1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_21.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_21.TabIndex = 41
        Me._LabValue1_21.Tag = "1"
        Me._LabValue1_21.Text = "1"
        '
        '_LabValue1_20
        '
        Me._LabValue1_20.AutoSize = True
        Me._LabValue1_20.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_20, CType(20, Short))
        Me._LabValue1_20.Location = New System.Drawing.Point(381, 255)
        Me._LabValue1_20.Name = "_LabValue1_20"
        Me._LabValue1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_20.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_20.TabIndex = 40
        Me._LabValue1_20.Tag = "1"
        Me._LabValue1_20.Text = "1.04"
        '
        '_LabValue1_19
        '
        Me._LabValue1_19.AutoSize = True
        Me._LabValue1_19.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_19, CType(19, Short))
        Me._LabValue1_19.Location = New System.Drawing.Point(335, 257)
        Me._LabValue1_19.Name = "_LabValue1_19"
        Me._LabValue1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_19.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_19.TabIndex = 39
        Me._LabValue1_19.Tag = "1"
        Me._LabValue1_19.Text = "0.91"
        '
        '_LabValue1_18
        '
        Me._LabValue1_18.AutoSize = True
        Me._LabValue1_18.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_18, CType(18, Short))
        Me._LabValue1_18.Location = New System.Drawing.Point(292, 257)
        Me._LabValue1_18.Name = "_LabValue1_18"
        Me._LabValue1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_18.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_18.TabIndex = 38
        Me._LabValue1_18.Tag = "1"
        Me._LabValue1_18.Text = "1"
        '
        '_LabValue1_17
        '
        Me._LabValue1_17.AutoSize = True
        Me._LabValue1_17.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_17, CType(17, Short))
        Me._LabValue1_17.Location = New System.Drawing.Point(239, 258)
        Me._LabValue1_17.Name = "_LabValue1_17"
        Me._LabValue1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_17.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_17.TabIndex = 37
        Me._LabValue1_17.Tag = "1"
        Me._LabValue1_17.Text = "1.08"
        '
        '_LabValue1_16
        '
        Me._LabValue1_16.AutoSize = True
        Me._LabValue1_16.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_16, CType(16, Short))
        Me._LabValue1_16.Location = New System.Drawing.Point(184, 257)
        Me._LabValue1_16.Name = "_LabValue1_16"
        Me._LabValue1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_16.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_16.TabIndex = 36
        Me._LabValue1_16.Tag = "1"
        Me._LabValue1_16.Text = "1.15"
        '
        '_Line6_11
        '
        Me._Line6_11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_11, CType(11, Short))
        Me._Line6_11.Location = New System.Drawing.Point(119, 239)
        Me._Line6_11.Name = "_Line6_11"
        Me._Line6_11.Size = New System.Drawing.Size(441, 1)
        Me._Line6_11.TabIndex = 102
        '
        '_LabValue1_15
        '
        Me._LabValue1_15.AutoSize = True
        Me._LabValue1_15.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_15, CType(15, Short))
        Me._LabValue1_15.Location = New System.Drawing.Point(532, 213)
        Me._LabValue1_15.Name = "_LabValue1_15"
        Me._LabValue1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_15.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_15.TabIndex = 35
        Me._LabValue1_15.Tag = "1"
        Me._LabValue1_15.Text = "0.87"
        '
        '_LabValue1_14
        '
        Me._LabValue1_14.AutoSize = True
        Me._LabValue1_14.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_14, CType(14, Short))
        Me._LabValue1_14.Location = New System.Drawing.Point(478, 211)
        Me._LabValue1_14.Name = "_LabValue1_14"
        Me._LabValue1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_14.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_14.TabIndex = 34
        Me._LabValue1_14.Tag = "1"
        Me._LabValue1_14.Text = "0.94"
        '
        '_LabValue1_13
        '
        Me._LabValue1_13.AutoSize = True
        Me._LabValue1_13.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_13, CType(13, Short))
        Me._LabValue1_13.Location = New System.Drawing.Point(436, 212)
        Me._LabValue1_13.Name = "_LabValue1_13"
        Me._LabValue1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_13.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_13.TabIndex = 33
        Me._LabValue1_13.Tag = "1"
        Me._LabValue1_13.Text = "1"
        '
        '_LabValue1_12
        '
        Me._LabValue1_12.AutoSize = True
        Me._LabValue1_12.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_12, CType(12, Short))
        Me._LabValue1_12.Location = New System.Drawing.Point(381, 212)
        Me._LabValue1_12.Name = "_LabValue1_12"
        Me._LabValue1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_12.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_12.TabIndex = 32
        Me._LabValue1_12.Tag = "1"
        Me._LabValue1_12.Text = "1.06"
        '
        '_LabValue1_11
        '
        Me._LabValue1_11.AutoSize = True
        Me._LabValue1_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_11, CType(11, Short))
        Me._LabValue1_11.Location = New System.Drawing.Point(335, 213)
        Me._LabValue1_11.Name = "_LabValue1_11"
        Me._LabValue1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_11.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_11.TabIndex = 31
        Me._LabValue1_11.Tag = "1"
        Me._LabValue1_11.Text = "0.89"
        '
        '_LabValue1_10
        '
        Me._LabValue1_10.AutoSize = True
        Me._LabValue1_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_10, CType(10, Short))
        Me._LabValue1_10.Location = New System.Drawing.Point(292, 213)
        Me._LabValue1_10.Name = "_LabValue1_10"
        Me._LabValue1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_10.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_10.TabIndex = 30
        Me._LabValue1_10.Tag = "1"
        Me._LabValue1_10.Text = "1"
        '
        '_LabValue1_9
        '
        Me._LabValue1_9.AutoSize = True
        Me._LabValue1_9.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_9, CType(9, Short))
        Me._LabValue1_9.Location = New System.Drawing.Point(239, 215)
        Me._LabValue1_9.Name = "_LabValue1_9"
        Me._LabValue1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_9.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_9.TabIndex = 29
        Me._LabValue1_9.Tag = "1"
        Me._LabValue1_9.Text = "1.09"
        '
        '_LabValue1_8
        '
        Me._LabValue1_8.AutoSize = True
        Me._LabValue1_8.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_8, CType(8, Short))
        Me._LabValue1_8.Location = New System.Drawing.Point(184, 215)
        Me._LabValue1_8.Name = "_LabValue1_8"
        Me._LabValue1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_8.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_8.TabIndex = 28
        Me._LabValue1_8.Tag = "1"
        Me._LabValue1_8.Text = "1.18"
        '
        '_Line6_10
        '
        Me._Line6_10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_10, CType(10, Short))
        Me._Line6_10.Location = New System.Drawing.Point(119, 197)
        Me._Line6_10.Name = "_Line6_10"
        Me._Line6_10.Size = New System.Drawing.Size(441, 1)
        Me._Line6_10.TabIndex = 103
        '
        '_LabValue1_7
        '
        Me._LabValue1_7.AutoSize = True
        Me._LabValue1_7.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_7, CType(7, Short))
        Me._LabValue1_7.Location = New System.Drawing.Point(532, 171)
        Me._LabValue1_7.Name = "_LabValue1_7"
        Me._LabValue1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_7.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_7.TabIndex = 27
        Me._LabValue1_7.Tag = "1"
        Me._LabValue1_7.Text = "0.85"
        '
        '_LabValue1_6
        '
        Me._LabValue1_6.AutoSize = True
        Me._LabValue1_6.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_6, CType(6, Short))
        Me._LabValue1_6.Location = New System.Drawing.Point(478, 169)
        Me._LabValue1_6.Name = "_LabValue1_6"
        Me._LabValue1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_6.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_6.TabIndex = 26
        Me._LabValue1_6.Tag = "1"
        Me._LabValue1_6.Text = "0.93"
        '
        '_LabValue1_5
        '
        Me._LabValue1_5.AutoSize = True
        Me._LabValue1_5.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_5, CType(5, Short))
        Me._LabValue1_5.Location = New System.Drawing.Point(436, 170)
        Me._LabValue1_5.Name = "_LabValue1_5"
        Me._LabValue1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_5.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_5.TabIndex = 25
        Me._LabValue1_5.Tag = "1"
        Me._LabValue1_5.Text = "1"
        '
        '_LabValue1_4
        '
        Me._LabValue1_4.AutoSize = True
        Me._LabValue1_4.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_4, CType(4, Short))
        Me._LabValue1_4.Location = New System.Drawing.Point(381, 170)
        Me._LabValue1_4.Name = "_LabValue1_4"
        Me._LabValue1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_4.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_4.TabIndex = 24
        Me._LabValue1_4.Tag = "1"
        Me._LabValue1_4.Text = "1.07"
        '
        '_LabValue1_3
        '
        Me._LabValue1_3.AutoSize = True
        Me._LabValue1_3.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_3, CType(3, Short))
        Me._LabValue1_3.Location = New System.Drawing.Point(335, 171)
        Me._LabValue1_3.Name = "_LabValue1_3"
        Me._LabValue1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_3.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_3.TabIndex = 23
        Me._LabValue1_3.Tag = "1"
        Me._LabValue1_3.Text = "0.86"
        '
        '_LabValue1_2
        '
        Me._LabValue1_2.AutoSize = True
        Me._LabValue1_2.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_2, CType(2, Short))
        Me._LabValue1_2.Location = New System.Drawing.Point(292, 171)
        Me._LabValue1_2.Name = "_LabValue1_2"
        Me._LabValue1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_2.Size = New System.Drawing.Size(14, 14)
        Me._LabValue1_2.TabIndex = 22
        Me._LabValue1_2.Tag = "1"
        Me._LabValue1_2.Text = "1"
        '
        '_LabValue1_1
        '
        Me._LabValue1_1.AutoSize = True
        Me._LabValue1_1.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_1, CType(1, Short))
        Me._LabValue1_1.Location = New System.Drawing.Point(239, 173)
        Me._LabValue1_1.Name = "_LabValue1_1"
        Me._LabValue1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_1.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_1.TabIndex = 21
        Me._LabValue1_1.Tag = "1"
        Me._LabValue1_1.Text = "1.11"
        '
        '_Line6_9
        '
        Me._Line6_9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_9, CType(9, Short))
        Me._Line6_9.Location = New System.Drawing.Point(517, 111)
        Me._Line6_9.Name = "_Line6_9"
        Me._Line6_9.Size = New System.Drawing.Size(1, 254)
        Me._Line6_9.TabIndex = 104
        '
        '_Line6_8
        '
        Me._Line6_8.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_8, CType(8, Short))
        Me._Line6_8.Location = New System.Drawing.Point(468, 111)
        Me._Line6_8.Name = "_Line6_8"
        Me._Line6_8.Size = New System.Drawing.Size(1, 254)
        Me._Line6_8.TabIndex = 105
        '
        '_Line6_7
        '
        Me._Line6_7.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_7, CType(7, Short))
        Me._Line6_7.Location = New System.Drawing.Point(419, 112)
        Me._Line6_7.Name = "_Line6_7"
        Me._Line6_7.Size = New System.Drawing.Size(1, 254)
        Me._Line6_7.TabIndex = 106
        '
        '_Line6_6
        '
        Me._Line6_6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_6, CType(6, Short))
        Me._Line6_6.Location = New System.Drawing.Point(372, 63)
        Me._Line6_6.Name = "_Line6_6"
        Me._Line6_6.Size = New System.Drawing.Size(1, 303)
        Me._Line6_6.TabIndex = 107
        '
        '_Line6_5
        '
        Me._Line6_5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_5, CType(5, Short))
        Me._Line6_5.Location = New System.Drawing.Point(321, 110)
        Me._Line6_5.Name = "_Line6_5"
        Me._Line6_5.Size = New System.Drawing.Size(1, 254)
        Me._Line6_5.TabIndex = 108
        '
        '_Line6_4
        '
        Me._Line6_4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_4, CType(4, Short))
        Me._Line6_4.Location = New System.Drawing.Point(276, 110)
        Me._Line6_4.Name = "_Line6_4"
        Me._Line6_4.Size = New System.Drawing.Size(1, 254)
        Me._Line6_4.TabIndex = 109
        '
        '_Line6_3
        '
        Me._Line6_3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_3, CType(3, Short))
        Me._Line6_3.Location = New System.Drawing.Point(225, 111)
        Me._Line6_3.Name = "_Line6_3"
        Me._Line6_3.Size = New System.Drawing.Size(1, 254)
        Me._Line6_3.TabIndex = 110
        '
        '_lblTitle_18
        '
        Me._lblTitle_18.AutoSize = True
        Me._lblTitle_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_18, CType(18, Short))
        Me._lblTitle_18.Location = New System.Drawing.Point(531, 124)
        Me._lblTitle_18.Name = "_lblTitle_18"
        Me._lblTitle_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_18.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_18.TabIndex = 20
        Me._lblTitle_18.Text = "35"
        '
        '_lblTitle_17
        '
        Me._lblTitle_17.AutoSize = True
        Me._lblTitle_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_17, CType(17, Short))
        Me._lblTitle_17.Location = New System.Drawing.Point(484, 124)
        Me._lblTitle_17.Name = "_lblTitle_17"
        Me._lblTitle_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_17.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_17.TabIndex = 19
        Me._lblTitle_17.Text = "30"
        '
        '_lblTitle_16
        '
        Me._lblTitle_16.AutoSize = True
        Me._lblTitle_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_16, CType(16, Short))
        Me._lblTitle_16.Location = New System.Drawing.Point(436, 124)
        Me._lblTitle_16.Name = "_lblTitle_16"
        Me._lblTitle_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_16.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_16.TabIndex = 18
        Me._lblTitle_16.Text = "25"
        '
        '_lblTitle_15
        '
        Me._lblTitle_15.AutoSize = True
        Me._lblTitle_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_15, CType(15, Short))
        Me._lblTitle_15.Location = New System.Drawing.Point(388, 124)
        Me._lblTitle_15.Name = "_lblTitle_15"
        Me._lblTitle_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_15.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_15.TabIndex = 17
        Me._lblTitle_15.Text = "20"
        '
        '_lblTitle_14
        '
        Me._lblTitle_14.AutoSize = True
        Me._lblTitle_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_14, CType(14, Short))
        Me._lblTitle_14.Location = New System.Drawing.Point(338, 124)
        Me._lblTitle_14.Name = "_lblTitle_14"
        Me._lblTitle_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_14.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_14.TabIndex = 16
        Me._lblTitle_14.Text = "45"
        '
        '_lblTitle_13
        '
        Me._lblTitle_13.AutoSize = True
        Me._lblTitle_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_13, CType(13, Short))
        Me._lblTitle_13.Location = New System.Drawing.Point(290, 124)
        Me._lblTitle_13.Name = "_lblTitle_13"
        Me._lblTitle_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_13.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_13.TabIndex = 15
        Me._lblTitle_13.Text = "40"
        '
        '_lblTitle_12
        '
        Me._lblTitle_12.AutoSize = True
        Me._lblTitle_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_12, CType(12, Short))
        Me._lblTitle_12.Location = New System.Drawing.Point(243, 124)
        Me._lblTitle_12.Name = "_lblTitle_12"
        Me._lblTitle_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_12.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_12.TabIndex = 14
        Me._lblTitle_12.Text = "35"
        '
        '_lblTitle_11
        '
        Me._lblTitle_11.AutoSize = True
        Me._lblTitle_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_11, CType(11, Short))
        Me._lblTitle_11.Location = New System.Drawing.Point(192, 124)
        Me._lblTitle_11.Name = "_lblTitle_11"
        Me._lblTitle_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_11.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_11.TabIndex = 13
        Me._lblTitle_11.Text = "30"
        '
        '_lblTitle_8
        '
        Me._lblTitle_8.AutoSize = True
        Me._lblTitle_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_8, CType(8, Short))
        Me._lblTitle_8.Location = New System.Drawing.Point(138, 336)
        Me._lblTitle_8.Name = "_lblTitle_8"
        Me._lblTitle_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_8.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_8.TabIndex = 12
        Me._lblTitle_8.Text = "90"
        '
        '_lblTitle_7
        '
        Me._lblTitle_7.AutoSize = True
        Me._lblTitle_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_7, CType(7, Short))
        Me._lblTitle_7.Location = New System.Drawing.Point(136, 294)
        Me._lblTitle_7.Name = "_lblTitle_7"
        Me._lblTitle_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_7.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_7.TabIndex = 11
        Me._lblTitle_7.Text = "80"
        '
        '_lblTitle_6
        '
        Me._lblTitle_6.AutoSize = True
        Me._lblTitle_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_6, CType(6, Short))
        Me._lblTitle_6.Location = New System.Drawing.Point(136, 255)
        Me._lblTitle_6.Name = "_lblTitle_6"
        Me._lblTitle_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_6.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_6.TabIndex = 10
        Me._lblTitle_6.Text = "70"
        '
        '_lblTitle_5
        '
        Me._lblTitle_5.AutoSize = True
        Me._lblTitle_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_5, CType(5, Short))
        Me._lblTitle_5.Location = New System.Drawing.Point(136, 211)
        Me._lblTitle_5.Name = "_lblTitle_5"
        Me._lblTitle_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_5.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_5.TabIndex = 9
        Me._lblTitle_5.Text = "65"
        '
        '_lblTitle_4
        '
        Me._lblTitle_4.AutoSize = True
        Me._lblTitle_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_4, CType(4, Short))
        Me._lblTitle_4.Location = New System.Drawing.Point(136, 174)
        Me._lblTitle_4.Name = "_lblTitle_4"
        Me._lblTitle_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_4.Size = New System.Drawing.Size(21, 14)
        Me._lblTitle_4.TabIndex = 8
        Me._lblTitle_4.Text = "60"
        '
        '_lblTitle_2
        '
        Me._lblTitle_2.AutoSize = True
        Me._lblTitle_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_2, CType(2, Short))
        Me._lblTitle_2.Location = New System.Drawing.Point(33, 246)
        Me._lblTitle_2.Name = "_lblTitle_2"
        Me._lblTitle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_2.Size = New System.Drawing.Size(67, 14)
        Me._lblTitle_2.TabIndex = 7
        Me._lblTitle_2.Text = "电缆导体最"
        '
        '_Line6_1
        '
        Me._Line6_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_1, CType(1, Short))
        Me._Line6_1.Location = New System.Drawing.Point(117, 154)
        Me._Line6_1.Name = "_Line6_1"
        Me._Line6_1.Size = New System.Drawing.Size(1, 211)
        Me._Line6_1.TabIndex = 111
        '
        '_Line6_0
        '
        Me._Line6_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_0, CType(0, Short))
        Me._Line6_0.Location = New System.Drawing.Point(30, 110)
        Me._Line6_0.Name = "_Line6_0"
        Me._Line6_0.Size = New System.Drawing.Size(530, 1)
        Me._Line6_0.TabIndex = 112
        '
        '_lblTitle_10
        '
        Me._lblTitle_10.AutoSize = True
        Me._lblTitle_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_10, CType(10, Short))
        Me._lblTitle_10.Location = New System.Drawing.Point(52, 126)
        Me._lblTitle_10.Name = "_lblTitle_10"
        Me._lblTitle_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_10.Size = New System.Drawing.Size(78, 14)
        Me._lblTitle_10.TabIndex = 6
        Me._lblTitle_10.Text = "环境温度(℃)"
        '
        '_lblTitle_9
        '
        Me._lblTitle_9.AutoSize = True
        Me._lblTitle_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_9, CType(9, Short))
        Me._lblTitle_9.Location = New System.Drawing.Point(422, 89)
        Me._lblTitle_9.Name = "_lblTitle_9"
        Me._lblTitle_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_9.Size = New System.Drawing.Size(43, 14)
        Me._lblTitle_9.TabIndex = 5
        Me._lblTitle_9.Text = "土壤中"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(101, 31)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(421, 19)
        Me._Label1_1.TabIndex = 4
        Me._Label1_1.Text = "35kV及以下电缆在不同环境温度时的载流量校正系数"
        '
        '_lblTitle_3
        '
        Me._lblTitle_3.AutoSize = True
        Me._lblTitle_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_3, CType(3, Short))
        Me._lblTitle_3.Location = New System.Drawing.Point(26, 278)
        Me._lblTitle_3.Name = "_lblTitle_3"
        Me._lblTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_3.Size = New System.Drawing.Size(80, 14)
        Me._lblTitle_3.TabIndex = 3
        Me._lblTitle_3.Text = "高工作温度℃"
        '
        '_Line6_2
        '
        Me._Line6_2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_2, CType(2, Short))
        Me._Line6_2.Location = New System.Drawing.Point(168, 62)
        Me._Line6_2.Name = "_Line6_2"
        Me._Line6_2.Size = New System.Drawing.Size(1, 303)
        Me._Line6_2.TabIndex = 113
        '
        '_l_1
        '
        Me._l_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_1, CType(1, Short))
        Me._l_1.Location = New System.Drawing.Point(38, 365)
        Me._l_1.Name = "_l_1"
        Me._l_1.Size = New System.Drawing.Size(521, 1)
        Me._l_1.TabIndex = 114
        '
        '_lblTitle_1
        '
        Me._lblTitle_1.AutoSize = True
        Me._lblTitle_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_1, CType(1, Short))
        Me._lblTitle_1.Location = New System.Drawing.Point(251, 85)
        Me._lblTitle_1.Name = "_lblTitle_1"
        Me._lblTitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_1.Size = New System.Drawing.Size(43, 14)
        Me._lblTitle_1.TabIndex = 2
        Me._lblTitle_1.Text = "空气中"
        '
        '_LabValue1_0
        '
        Me._LabValue1_0.AutoSize = True
        Me._LabValue1_0.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue1.SetIndex(Me._LabValue1_0, CType(0, Short))
        Me._LabValue1_0.Location = New System.Drawing.Point(184, 173)
        Me._LabValue1_0.Name = "_LabValue1_0"
        Me._LabValue1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_0.Size = New System.Drawing.Size(32, 14)
        Me._LabValue1_0.TabIndex = 1
        Me._LabValue1_0.Tag = "1"
        Me._LabValue1_0.Text = "1.22"
        '
        '_lblTitle_0
        '
        Me._lblTitle_0.AutoSize = True
        Me._lblTitle_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_0, CType(0, Short))
        Me._lblTitle_0.Location = New System.Drawing.Point(49, 82)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(55, 14)
        Me._lblTitle_0.TabIndex = 0
        Me._lblTitle_0.Text = "敷设位置"
        '
        '_l_18
        '
        Me._l_18.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_18, CType(18, Short))
        Me._l_18.Location = New System.Drawing.Point(28, 62)
        Me._l_18.Name = "_l_18"
        Me._l_18.Size = New System.Drawing.Size(532, 1)
        Me._l_18.TabIndex = 115
        '
        '_l_0
        '
        Me._l_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_0, CType(0, Short))
        Me._l_0.Location = New System.Drawing.Point(30, 153)
        Me._l_0.Name = "_l_0"
        Me._l_0.Size = New System.Drawing.Size(530, 1)
        Me._l_0.TabIndex = 116
        '
        'dlgK0
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 867)
        Me.Controls.Add(Me._LabValue1_44)
        Me.Controls.Add(Me._LabValue1_43)
        Me.Controls.Add(Me._LabValue1_42)
        Me.Controls.Add(Me._LabValue1_41)
        Me.Controls.Add(Me._LabValue1_40)
        Me.Controls.Add(Me._Line6_16)
        Me.Controls.Add(Me._Line6_15)
        Me.Controls.Add(Me._Line6_14)
        Me.Controls.Add(Me._lblTitle_39)
        Me.Controls.Add(Me._lblTitle_38)
        Me.Controls.Add(Me._lblTitle_35)
        Me.Controls.Add(Me._lblTitle_33)
        Me.Controls.Add(Me._lblTitle_30)
        Me.Controls.Add(Me._lblTitle_32)
        Me.Controls.Add(Me._lblTitle_31)
        Me.Controls.Add(Me._lblTitle_29)
        Me.Controls.Add(Me._lblTitle_28)
        Me.Controls.Add(Me._lblTitle_27)
        Me.Controls.Add(Me._lblTitle_26)
        Me.Controls.Add(Me._lblTitle_25)
        Me.Controls.Add(Me._lblTitle_24)
        Me.Controls.Add(Me._lblTitle_23)
        Me.Controls.Add(Me._lblTitle_22)
        Me.Controls.Add(Me._lblTitle_21)
        Me.Controls.Add(Me._lblTitle_20)
        Me.Controls.Add(Me._lblTitle_19)
        Me.Controls.Add(Me._l_4)
        Me.Controls.Add(Me._l_3)
        Me.Controls.Add(Me._lblTitle_37)
        Me.Controls.Add(Me._lblTitle_36)
        Me.Controls.Add(Me._l_2)
        Me.Controls.Add(Me._Line6_27)
        Me.Controls.Add(Me._lblTitle_34)
        Me.Controls.Add(Me._Line6_26)
        Me.Controls.Add(Me._Line6_21)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me._Line7_3)
        Me.Controls.Add(Me._Line7_2)
        Me.Controls.Add(Me._Line7_1)
        Me.Controls.Add(Me._Line7_0)
        Me.Controls.Add(Me._LabValue1_39)
        Me.Controls.Add(Me._LabValue1_38)
        Me.Controls.Add(Me._LabValue1_37)
        Me.Controls.Add(Me._LabValue1_36)
        Me.Controls.Add(Me._LabValue1_35)
        Me.Controls.Add(Me._LabValue1_34)
        Me.Controls.Add(Me._LabValue1_33)
        Me.Controls.Add(Me._LabValue1_32)
        Me.Controls.Add(Me._Line6_13)
        Me.Controls.Add(Me._LabValue1_31)
        Me.Controls.Add(Me._LabValue1_30)
        Me.Controls.Add(Me._LabValue1_29)
        Me.Controls.Add(Me._LabValue1_28)
        Me.Controls.Add(Me._LabValue1_27)
        Me.Controls.Add(Me._LabValue1_26)
        Me.Controls.Add(Me._LabValue1_25)
        Me.Controls.Add(Me._LabValue1_24)
        Me.Controls.Add(Me._Line6_12)
        Me.Controls.Add(Me._LabValue1_23)
        Me.Controls.Add(Me._LabValue1_22)
        Me.Controls.Add(Me._LabValue1_21)
        Me.Controls.Add(Me._LabValue1_20)
        Me.Controls.Add(Me._LabValue1_19)
        Me.Controls.Add(Me._LabValue1_18)
        Me.Controls.Add(Me._LabValue1_17)
        Me.Controls.Add(Me._LabValue1_16)
        Me.Controls.Add(Me._Line6_11)
        Me.Controls.Add(Me._LabValue1_15)
        Me.Controls.Add(Me._LabValue1_14)
        Me.Controls.Add(Me._LabValue1_13)
        Me.Controls.Add(Me._LabValue1_12)
        Me.Controls.Add(Me._LabValue1_11)
        Me.Controls.Add(Me._LabValue1_10)
        Me.Controls.Add(Me._LabValue1_9)
        Me.Controls.Add(Me._LabValue1_8)
        Me.Controls.Add(Me._Line6_10)
        Me.Controls.Add(Me._LabValue1_7)
        Me.Controls.Add(Me._LabValue1_6)
        Me.Controls.Add(Me._LabValue1_5)
        Me.Controls.Add(Me._LabValue1_4)
        Me.Controls.Add(Me._LabValue1_3)
        Me.Controls.Add(Me._LabValue1_2)
        Me.Controls.Add(Me._LabValue1_1)
        Me.Controls.Add(Me._Line6_9)
        Me.Controls.Add(Me._Line6_8)
        Me.Controls.Add(Me._Line6_7)
        Me.Controls.Add(Me._Line6_6)
        Me.Controls.Add(Me._Line6_5)
        Me.Controls.Add(Me._Line6_4)
        Me.Controls.Add(Me._Line6_3)
        Me.Controls.Add(Me._lblTitle_18)
        Me.Controls.Add(Me._lblTitle_17)
        Me.Controls.Add(Me._lblTitle_16)
        Me.Controls.Add(Me._lblTitle_15)
        Me.Controls.Add(Me._lblTitle_14)
        Me.Controls.Add(Me._lblTitle_13)
        Me.Controls.Add(Me._lblTitle_12)
        Me.Controls.Add(Me._lblTitle_11)
        Me.Controls.Add(Me._lblTitle_8)
        Me.Controls.Add(Me._lblTitle_7)
        Me.Controls.Add(Me._lblTitle_6)
        Me.Controls.Add(Me._lblTitle_5)
        Me.Controls.Add(Me._lblTitle_4)
        Me.Controls.Add(Me._lblTitle_2)
        Me.Controls.Add(Me._Line6_1)
        Me.Controls.Add(Me._Line6_0)
        Me.Controls.Add(Me._lblTitle_10)
        Me.Controls.Add(Me._lblTitle_9)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._lblTitle_3)
        Me.Controls.Add(Me._Line6_2)
        Me.Controls.Add(Me._l_1)
        Me.Controls.Add(Me._lblTitle_1)
        Me.Controls.Add(Me._LabValue1_0)
        Me.Controls.Add(Me._lblTitle_0)
        Me.Controls.Add(Me._l_18)
        Me.Controls.Add(Me._l_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgK0"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        CType(Me.LabValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
