<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkingload
    Inherits BaseForm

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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton()
        Me.Text1_47 = New DevExpress.XtraEditors.TextEdit()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Text1_46 = New DevExpress.XtraEditors.TextEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Text1_45 = New DevExpress.XtraEditors.TextEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Text1_44 = New DevExpress.XtraEditors.TextEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Text1_42 = New DevExpress.XtraEditors.TextEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Text1_41 = New DevExpress.XtraEditors.TextEdit()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Text1_39 = New DevExpress.XtraEditors.TextEdit()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Text1_38 = New DevExpress.XtraEditors.TextEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Text1_37 = New DevExpress.XtraEditors.TextEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Text1_36 = New DevExpress.XtraEditors.TextEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Text1_34 = New DevExpress.XtraEditors.TextEdit()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Text1_35 = New DevExpress.XtraEditors.TextEdit()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Text1_33 = New DevExpress.XtraEditors.TextEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text1_31 = New DevExpress.XtraEditors.TextEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Text1_30 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text1_29 = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Text1_28 = New DevExpress.XtraEditors.TextEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Text1_27 = New DevExpress.XtraEditors.TextEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Text1_26 = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Text1_25 = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Text1_24 = New DevExpress.XtraEditors.TextEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Text1_23 = New DevExpress.XtraEditors.TextEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Text1_22 = New DevExpress.XtraEditors.TextEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Text1_21 = New DevExpress.XtraEditors.TextEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Text1_20 = New DevExpress.XtraEditors.TextEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Text1_19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text1_18 = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text1_17 = New DevExpress.XtraEditors.TextEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Text1_16 = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Text1_15 = New DevExpress.XtraEditors.TextEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text1_14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text1_13 = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text1_12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text1_11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text1_10 = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text1_9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text1_8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text1_7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text1_6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text1_5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text1_4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text1_3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text1_2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text1_1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1_0 = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.Text1_47.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_46.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_45.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_44.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_42.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_39.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PanelControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(841, 605)
        Me.Panel1.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdExit)
        Me.PanelControl1.Controls.Add(Me.cmdCal)
        Me.PanelControl1.Controls.Add(Me.Text1_47)
        Me.PanelControl1.Controls.Add(Me.Label34)
        Me.PanelControl1.Controls.Add(Me.Text1_46)
        Me.PanelControl1.Controls.Add(Me.Label35)
        Me.PanelControl1.Controls.Add(Me.Text1_45)
        Me.PanelControl1.Controls.Add(Me.Label36)
        Me.PanelControl1.Controls.Add(Me.Text1_44)
        Me.PanelControl1.Controls.Add(Me.Label37)
        Me.PanelControl1.Controls.Add(Me.Text1_42)
        Me.PanelControl1.Controls.Add(Me.Label38)
        Me.PanelControl1.Controls.Add(Me.Text1_41)
        Me.PanelControl1.Controls.Add(Me.Label39)
        Me.PanelControl1.Controls.Add(Me.Text1_39)
        Me.PanelControl1.Controls.Add(Me.Label40)
        Me.PanelControl1.Controls.Add(Me.Text1_38)
        Me.PanelControl1.Controls.Add(Me.Label41)
        Me.PanelControl1.Controls.Add(Me.Text1_37)
        Me.PanelControl1.Controls.Add(Me.Label42)
        Me.PanelControl1.Controls.Add(Me.Text1_36)
        Me.PanelControl1.Controls.Add(Me.Label43)
        Me.PanelControl1.Controls.Add(Me.Text1_34)
        Me.PanelControl1.Controls.Add(Me.Label44)
        Me.PanelControl1.Controls.Add(Me.Text1_35)
        Me.PanelControl1.Controls.Add(Me.Label45)
        Me.PanelControl1.Controls.Add(Me.Text1_33)
        Me.PanelControl1.Controls.Add(Me.Label22)
        Me.PanelControl1.Controls.Add(Me.Text1_31)
        Me.PanelControl1.Controls.Add(Me.Label23)
        Me.PanelControl1.Controls.Add(Me.Text1_30)
        Me.PanelControl1.Controls.Add(Me.Label24)
        Me.PanelControl1.Controls.Add(Me.Text1_29)
        Me.PanelControl1.Controls.Add(Me.Label25)
        Me.PanelControl1.Controls.Add(Me.Text1_28)
        Me.PanelControl1.Controls.Add(Me.Label26)
        Me.PanelControl1.Controls.Add(Me.Text1_27)
        Me.PanelControl1.Controls.Add(Me.Label27)
        Me.PanelControl1.Controls.Add(Me.Text1_26)
        Me.PanelControl1.Controls.Add(Me.Label28)
        Me.PanelControl1.Controls.Add(Me.Text1_25)
        Me.PanelControl1.Controls.Add(Me.Label29)
        Me.PanelControl1.Controls.Add(Me.Text1_24)
        Me.PanelControl1.Controls.Add(Me.Label30)
        Me.PanelControl1.Controls.Add(Me.Text1_23)
        Me.PanelControl1.Controls.Add(Me.Label31)
        Me.PanelControl1.Controls.Add(Me.Text1_22)
        Me.PanelControl1.Controls.Add(Me.Label32)
        Me.PanelControl1.Controls.Add(Me.Text1_21)
        Me.PanelControl1.Controls.Add(Me.Label33)
        Me.PanelControl1.Controls.Add(Me.PictureEdit1)
        Me.PanelControl1.Controls.Add(Me.Text1_20)
        Me.PanelControl1.Controls.Add(Me.Label21)
        Me.PanelControl1.Controls.Add(Me.Text1_19)
        Me.PanelControl1.Controls.Add(Me.Label20)
        Me.PanelControl1.Controls.Add(Me.Text1_18)
        Me.PanelControl1.Controls.Add(Me.Label19)
        Me.PanelControl1.Controls.Add(Me.Text1_17)
        Me.PanelControl1.Controls.Add(Me.Label18)
        Me.PanelControl1.Controls.Add(Me.Text1_16)
        Me.PanelControl1.Controls.Add(Me.Label17)
        Me.PanelControl1.Controls.Add(Me.Text1_15)
        Me.PanelControl1.Controls.Add(Me.Label16)
        Me.PanelControl1.Controls.Add(Me.Text1_14)
        Me.PanelControl1.Controls.Add(Me.Label15)
        Me.PanelControl1.Controls.Add(Me.Text1_13)
        Me.PanelControl1.Controls.Add(Me.Label14)
        Me.PanelControl1.Controls.Add(Me.Text1_12)
        Me.PanelControl1.Controls.Add(Me.Label13)
        Me.PanelControl1.Controls.Add(Me.Text1_11)
        Me.PanelControl1.Controls.Add(Me.Label12)
        Me.PanelControl1.Controls.Add(Me.Text1_10)
        Me.PanelControl1.Controls.Add(Me.Label11)
        Me.PanelControl1.Controls.Add(Me.Text1_9)
        Me.PanelControl1.Controls.Add(Me.Label10)
        Me.PanelControl1.Controls.Add(Me.Text1_8)
        Me.PanelControl1.Controls.Add(Me.Label9)
        Me.PanelControl1.Controls.Add(Me.Text1_7)
        Me.PanelControl1.Controls.Add(Me.Label8)
        Me.PanelControl1.Controls.Add(Me.Text1_6)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.Text1_5)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.Text1_4)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.Text1_3)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.Text1_2)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.Text1_1)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Text1_0)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(817, 581)
        Me.PanelControl1.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(728, 291)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 189
        Me.cmdExit.Text = "退出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(728, 259)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 188
        Me.cmdCal.Text = "计算"
        '
        'Text1_47
        '
        Me.Text1_47.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_47.EnterMoveNextControl = True
        Me.Text1_47.Location = New System.Drawing.Point(632, 553)
        Me.Text1_47.Name = "Text1_47"
        Me.Text1_47.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_47.Properties.Appearance.Options.UseFont = True
        Me.Text1_47.Properties.Mask.EditMask = "f"
        Me.Text1_47.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_47.Size = New System.Drawing.Size(79, 18)
        Me.Text1_47.TabIndex = 91
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(489, 556)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(137, 12)
        Me.Label34.TabIndex = 90
        Me.Label34.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label34.Text = "拉杆相对小横杆角度(度)"
        '
        'Text1_46
        '
        Me.Text1_46.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_46.EnterMoveNextControl = True
        Me.Text1_46.Location = New System.Drawing.Point(632, 526)
        Me.Text1_46.Name = "Text1_46"
        Me.Text1_46.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_46.Properties.Appearance.Options.UseFont = True
        Me.Text1_46.Properties.Mask.EditMask = "f"
        Me.Text1_46.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_46.Size = New System.Drawing.Size(79, 18)
        Me.Text1_46.TabIndex = 89
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(489, 529)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 88
        Me.Label35.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label35.Text = "拉杆数量"
        '
        'Text1_45
        '
        Me.Text1_45.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_45.EnterMoveNextControl = True
        Me.Text1_45.Location = New System.Drawing.Point(632, 499)
        Me.Text1_45.Name = "Text1_45"
        Me.Text1_45.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_45.Properties.Appearance.Options.UseFont = True
        Me.Text1_45.Properties.Mask.EditMask = "f"
        Me.Text1_45.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_45.Size = New System.Drawing.Size(79, 18)
        Me.Text1_45.TabIndex = 87
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(489, 502)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 12)
        Me.Label36.TabIndex = 86
        Me.Label36.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label36.Text = "悬臂部分小横杆数量"
        '
        'Text1_44
        '
        Me.Text1_44.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_44.EnterMoveNextControl = True
        Me.Text1_44.Location = New System.Drawing.Point(632, 472)
        Me.Text1_44.Name = "Text1_44"
        Me.Text1_44.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_44.Properties.Appearance.Options.UseFont = True
        Me.Text1_44.Properties.Mask.EditMask = "f"
        Me.Text1_44.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_44.Size = New System.Drawing.Size(79, 18)
        Me.Text1_44.TabIndex = 85
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(489, 475)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 12)
        Me.Label37.TabIndex = 84
        Me.Label37.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label37.Text = "悬臂部分长度(mm)"
        '
        'Text1_42
        '
        Me.Text1_42.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_42.EnterMoveNextControl = True
        Me.Text1_42.Location = New System.Drawing.Point(632, 445)
        Me.Text1_42.Name = "Text1_42"
        Me.Text1_42.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_42.Properties.Appearance.Options.UseFont = True
        Me.Text1_42.Properties.Mask.EditMask = "f"
        Me.Text1_42.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_42.Size = New System.Drawing.Size(79, 18)
        Me.Text1_42.TabIndex = 83
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(489, 448)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(131, 12)
        Me.Label38.TabIndex = 82
        Me.Label38.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label38.Text = "一年内最大风速度(m/s)"
        '
        'Text1_41
        '
        Me.Text1_41.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_41.EnterMoveNextControl = True
        Me.Text1_41.Location = New System.Drawing.Point(632, 418)
        Me.Text1_41.Name = "Text1_41"
        Me.Text1_41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_41.Properties.Appearance.Options.UseFont = True
        Me.Text1_41.Properties.Mask.EditMask = "f"
        Me.Text1_41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_41.Size = New System.Drawing.Size(79, 18)
        Me.Text1_41.TabIndex = 81
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(489, 421)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(101, 12)
        Me.Label39.TabIndex = 80
        Me.Label39.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label39.Text = "脚手架固定管数量"
        '
        'Text1_39
        '
        Me.Text1_39.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_39.EnterMoveNextControl = True
        Me.Text1_39.Location = New System.Drawing.Point(632, 391)
        Me.Text1_39.Name = "Text1_39"
        Me.Text1_39.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_39.Properties.Appearance.Options.UseFont = True
        Me.Text1_39.Properties.Mask.EditMask = "f"
        Me.Text1_39.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_39.Size = New System.Drawing.Size(79, 18)
        Me.Text1_39.TabIndex = 79
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(489, 394)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 12)
        Me.Label40.TabIndex = 78
        Me.Label40.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label40.Text = "受风面积系数ω"
        '
        'Text1_38
        '
        Me.Text1_38.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_38.EnterMoveNextControl = True
        Me.Text1_38.Location = New System.Drawing.Point(632, 364)
        Me.Text1_38.Name = "Text1_38"
        Me.Text1_38.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_38.Properties.Appearance.Options.UseFont = True
        Me.Text1_38.Properties.Mask.EditMask = "f"
        Me.Text1_38.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_38.Size = New System.Drawing.Size(79, 18)
        Me.Text1_38.TabIndex = 77
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(489, 367)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(89, 12)
        Me.Label41.TabIndex = 76
        Me.Label41.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label41.Text = "脚手架长度L(m)"
        '
        'Text1_37
        '
        Me.Text1_37.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_37.EnterMoveNextControl = True
        Me.Text1_37.Location = New System.Drawing.Point(632, 337)
        Me.Text1_37.Name = "Text1_37"
        Me.Text1_37.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_37.Properties.Appearance.Options.UseFont = True
        Me.Text1_37.Properties.Mask.EditMask = "f"
        Me.Text1_37.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_37.Size = New System.Drawing.Size(79, 18)
        Me.Text1_37.TabIndex = 75
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(489, 340)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 12)
        Me.Label42.TabIndex = 74
        Me.Label42.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label42.Text = "脚手架宽度B(m)"
        '
        'Text1_36
        '
        Me.Text1_36.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_36.EnterMoveNextControl = True
        Me.Text1_36.Location = New System.Drawing.Point(632, 310)
        Me.Text1_36.Name = "Text1_36"
        Me.Text1_36.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_36.Properties.Appearance.Options.UseFont = True
        Me.Text1_36.Properties.Mask.EditMask = "f"
        Me.Text1_36.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_36.Size = New System.Drawing.Size(79, 18)
        Me.Text1_36.TabIndex = 73
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(489, 313)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 12)
        Me.Label43.TabIndex = 72
        Me.Label43.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label43.Text = "脚手架高度H(m)"
        '
        'Text1_34
        '
        Me.Text1_34.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_34.EnterMoveNextControl = True
        Me.Text1_34.Location = New System.Drawing.Point(632, 283)
        Me.Text1_34.Name = "Text1_34"
        Me.Text1_34.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_34.Properties.Appearance.Options.UseFont = True
        Me.Text1_34.Properties.Mask.EditMask = "f"
        Me.Text1_34.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_34.Size = New System.Drawing.Size(79, 18)
        Me.Text1_34.TabIndex = 71
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(489, 286)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 70
        Me.Label44.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label44.Text = "最大风级"
        '
        'Text1_35
        '
        Me.Text1_35.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_35.EnterMoveNextControl = True
        Me.Text1_35.Location = New System.Drawing.Point(632, 256)
        Me.Text1_35.Name = "Text1_35"
        Me.Text1_35.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_35.Properties.Appearance.Options.UseFont = True
        Me.Text1_35.Properties.Mask.EditMask = "f"
        Me.Text1_35.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_35.Size = New System.Drawing.Size(79, 18)
        Me.Text1_35.TabIndex = 69
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(489, 259)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 12)
        Me.Label45.TabIndex = 68
        Me.Label45.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label45.Text = "小横杆允许挠度l"
        '
        'Text1_33
        '
        Me.Text1_33.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_33.EnterMoveNextControl = True
        Me.Text1_33.Location = New System.Drawing.Point(381, 553)
        Me.Text1_33.Name = "Text1_33"
        Me.Text1_33.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_33.Properties.Appearance.Options.UseFont = True
        Me.Text1_33.Properties.Mask.EditMask = "f"
        Me.Text1_33.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_33.Size = New System.Drawing.Size(79, 18)
        Me.Text1_33.TabIndex = 67
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(246, 556)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(95, 12)
        Me.Label22.TabIndex = 66
        Me.Label22.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label22.Text = "弹性模量(N/mm2)"
        '
        'Text1_31
        '
        Me.Text1_31.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_31.EnterMoveNextControl = True
        Me.Text1_31.Location = New System.Drawing.Point(381, 526)
        Me.Text1_31.Name = "Text1_31"
        Me.Text1_31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_31.Properties.Appearance.Options.UseFont = True
        Me.Text1_31.Properties.Mask.EditMask = "f"
        Me.Text1_31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_31.Size = New System.Drawing.Size(79, 18)
        Me.Text1_31.TabIndex = 65
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(246, 529)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 12)
        Me.Label23.TabIndex = 64
        Me.Label23.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label23.Text = "吊杆间距(mm)"
        '
        'Text1_30
        '
        Me.Text1_30.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_30.EnterMoveNextControl = True
        Me.Text1_30.Location = New System.Drawing.Point(381, 499)
        Me.Text1_30.Name = "Text1_30"
        Me.Text1_30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_30.Properties.Appearance.Options.UseFont = True
        Me.Text1_30.Properties.Mask.EditMask = "f"
        Me.Text1_30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_30.Size = New System.Drawing.Size(79, 18)
        Me.Text1_30.TabIndex = 63
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(246, 502)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 62
        Me.Label24.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label24.Text = "平台面积(m2)"
        '
        'Text1_29
        '
        Me.Text1_29.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_29.EnterMoveNextControl = True
        Me.Text1_29.Location = New System.Drawing.Point(381, 472)
        Me.Text1_29.Name = "Text1_29"
        Me.Text1_29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_29.Properties.Appearance.Options.UseFont = True
        Me.Text1_29.Properties.Mask.EditMask = "f"
        Me.Text1_29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_29.Size = New System.Drawing.Size(79, 18)
        Me.Text1_29.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(246, 475)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(113, 12)
        Me.Label25.TabIndex = 60
        Me.Label25.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label25.Text = "扣件最大抗滑力(kN)"
        '
        'Text1_28
        '
        Me.Text1_28.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_28.EnterMoveNextControl = True
        Me.Text1_28.Location = New System.Drawing.Point(381, 445)
        Me.Text1_28.Name = "Text1_28"
        Me.Text1_28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_28.Properties.Appearance.Options.UseFont = True
        Me.Text1_28.Properties.Mask.EditMask = "f"
        Me.Text1_28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_28.Size = New System.Drawing.Size(79, 18)
        Me.Text1_28.TabIndex = 59
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(246, 448)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 58
        Me.Label26.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label26.Text = "每层高度(mm)"
        '
        'Text1_27
        '
        Me.Text1_27.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_27.EnterMoveNextControl = True
        Me.Text1_27.Location = New System.Drawing.Point(381, 418)
        Me.Text1_27.Name = "Text1_27"
        Me.Text1_27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_27.Properties.Appearance.Options.UseFont = True
        Me.Text1_27.Properties.Mask.EditMask = "f"
        Me.Text1_27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_27.Size = New System.Drawing.Size(79, 18)
        Me.Text1_27.TabIndex = 57
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(246, 421)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 12)
        Me.Label27.TabIndex = 56
        Me.Label27.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label27.Text = "材料允许应力(N/mm2)"
        '
        'Text1_26
        '
        Me.Text1_26.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_26.EnterMoveNextControl = True
        Me.Text1_26.Location = New System.Drawing.Point(381, 391)
        Me.Text1_26.Name = "Text1_26"
        Me.Text1_26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_26.Properties.Appearance.Options.UseFont = True
        Me.Text1_26.Properties.Mask.EditMask = "f"
        Me.Text1_26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_26.Size = New System.Drawing.Size(79, 18)
        Me.Text1_26.TabIndex = 55
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(246, 394)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 12)
        Me.Label28.TabIndex = 54
        Me.Label28.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label28.Text = "钢管壁厚(mm)"
        '
        'Text1_25
        '
        Me.Text1_25.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_25.EnterMoveNextControl = True
        Me.Text1_25.Location = New System.Drawing.Point(381, 364)
        Me.Text1_25.Name = "Text1_25"
        Me.Text1_25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_25.Properties.Appearance.Options.UseFont = True
        Me.Text1_25.Properties.Mask.EditMask = "f"
        Me.Text1_25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_25.Size = New System.Drawing.Size(79, 18)
        Me.Text1_25.TabIndex = 53
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(246, 367)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 12)
        Me.Label29.TabIndex = 52
        Me.Label29.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label29.Text = "钢管外径(mm)"
        '
        'Text1_24
        '
        Me.Text1_24.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_24.EnterMoveNextControl = True
        Me.Text1_24.Location = New System.Drawing.Point(381, 337)
        Me.Text1_24.Name = "Text1_24"
        Me.Text1_24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_24.Properties.Appearance.Options.UseFont = True
        Me.Text1_24.Properties.Mask.EditMask = "f"
        Me.Text1_24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_24.Size = New System.Drawing.Size(79, 18)
        Me.Text1_24.TabIndex = 51
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(246, 340)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 12)
        Me.Label30.TabIndex = 50
        Me.Label30.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label30.Text = "其它荷载(kg)"
        '
        'Text1_23
        '
        Me.Text1_23.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_23.EnterMoveNextControl = True
        Me.Text1_23.Location = New System.Drawing.Point(381, 310)
        Me.Text1_23.Name = "Text1_23"
        Me.Text1_23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_23.Properties.Appearance.Options.UseFont = True
        Me.Text1_23.Properties.Mask.EditMask = "f"
        Me.Text1_23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_23.Size = New System.Drawing.Size(79, 18)
        Me.Text1_23.TabIndex = 49
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(246, 313)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 12)
        Me.Label31.TabIndex = 48
        Me.Label31.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label31.Text = "钢板卡数量"
        '
        'Text1_22
        '
        Me.Text1_22.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_22.EnterMoveNextControl = True
        Me.Text1_22.Location = New System.Drawing.Point(381, 283)
        Me.Text1_22.Name = "Text1_22"
        Me.Text1_22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_22.Properties.Appearance.Options.UseFont = True
        Me.Text1_22.Properties.Mask.EditMask = "f"
        Me.Text1_22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_22.Size = New System.Drawing.Size(79, 18)
        Me.Text1_22.TabIndex = 47
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(246, 286)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 12)
        Me.Label32.TabIndex = 46
        Me.Label32.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label32.Text = "接管卡数量"
        '
        'Text1_21
        '
        Me.Text1_21.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_21.EnterMoveNextControl = True
        Me.Text1_21.Location = New System.Drawing.Point(381, 256)
        Me.Text1_21.Name = "Text1_21"
        Me.Text1_21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_21.Properties.Appearance.Options.UseFont = True
        Me.Text1_21.Properties.Mask.EditMask = "f"
        Me.Text1_21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_21.Size = New System.Drawing.Size(79, 18)
        Me.Text1_21.TabIndex = 45
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(246, 259)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 12)
        Me.Label33.TabIndex = 44
        Me.Label33.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label33.Text = "活卡数量"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(243, 13)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(562, 237)
        Me.PictureEdit1.TabIndex = 43
        '
        'Text1_20
        '
        Me.Text1_20.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_20.EnterMoveNextControl = True
        Me.Text1_20.Location = New System.Drawing.Point(152, 553)
        Me.Text1_20.Name = "Text1_20"
        Me.Text1_20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_20.Properties.Appearance.Options.UseFont = True
        Me.Text1_20.Properties.Mask.EditMask = "f"
        Me.Text1_20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_20.Size = New System.Drawing.Size(79, 18)
        Me.Text1_20.TabIndex = 42
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(8, 556)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 41
        Me.Label21.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label21.Text = "死卡数量"
        '
        'Text1_19
        '
        Me.Text1_19.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_19.EnterMoveNextControl = True
        Me.Text1_19.Location = New System.Drawing.Point(152, 526)
        Me.Text1_19.Name = "Text1_19"
        Me.Text1_19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_19.Properties.Appearance.Options.UseFont = True
        Me.Text1_19.Properties.Mask.EditMask = "f"
        Me.Text1_19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_19.Size = New System.Drawing.Size(79, 18)
        Me.Text1_19.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(8, 529)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 12)
        Me.Label20.TabIndex = 39
        Me.Label20.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label20.Text = "脚踏板每块重量(kg)"
        '
        'Text1_18
        '
        Me.Text1_18.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_18.EnterMoveNextControl = True
        Me.Text1_18.Location = New System.Drawing.Point(152, 499)
        Me.Text1_18.Name = "Text1_18"
        Me.Text1_18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_18.Properties.Appearance.Options.UseFont = True
        Me.Text1_18.Properties.Mask.EditMask = "f"
        Me.Text1_18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_18.Size = New System.Drawing.Size(79, 18)
        Me.Text1_18.TabIndex = 38
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(8, 502)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 12)
        Me.Label19.TabIndex = 37
        Me.Label19.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label19.Text = "脚踏板数量"
        '
        'Text1_17
        '
        Me.Text1_17.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_17.EnterMoveNextControl = True
        Me.Text1_17.Location = New System.Drawing.Point(152, 472)
        Me.Text1_17.Name = "Text1_17"
        Me.Text1_17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_17.Properties.Appearance.Options.UseFont = True
        Me.Text1_17.Properties.Mask.EditMask = "f"
        Me.Text1_17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_17.Size = New System.Drawing.Size(79, 18)
        Me.Text1_17.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(8, 475)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 12)
        Me.Label18.TabIndex = 35
        Me.Label18.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label18.Text = "踢脚板每块重量(kg)"
        '
        'Text1_16
        '
        Me.Text1_16.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_16.EnterMoveNextControl = True
        Me.Text1_16.Location = New System.Drawing.Point(152, 445)
        Me.Text1_16.Name = "Text1_16"
        Me.Text1_16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_16.Properties.Appearance.Options.UseFont = True
        Me.Text1_16.Properties.Mask.EditMask = "f"
        Me.Text1_16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_16.Size = New System.Drawing.Size(79, 18)
        Me.Text1_16.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 448)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 12)
        Me.Label17.TabIndex = 33
        Me.Label17.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label17.Text = "踢脚板数量(m)"
        '
        'Text1_15
        '
        Me.Text1_15.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_15.EnterMoveNextControl = True
        Me.Text1_15.Location = New System.Drawing.Point(152, 418)
        Me.Text1_15.Name = "Text1_15"
        Me.Text1_15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_15.Properties.Appearance.Options.UseFont = True
        Me.Text1_15.Properties.Mask.EditMask = "f"
        Me.Text1_15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_15.Size = New System.Drawing.Size(79, 18)
        Me.Text1_15.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 421)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 12)
        Me.Label16.TabIndex = 31
        Me.Label16.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label16.Text = "辅助杆每根长度(m)"
        '
        'Text1_14
        '
        Me.Text1_14.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_14.EnterMoveNextControl = True
        Me.Text1_14.Location = New System.Drawing.Point(152, 391)
        Me.Text1_14.Name = "Text1_14"
        Me.Text1_14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_14.Properties.Appearance.Options.UseFont = True
        Me.Text1_14.Properties.Mask.EditMask = "f"
        Me.Text1_14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_14.Size = New System.Drawing.Size(79, 18)
        Me.Text1_14.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 394)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 29
        Me.Label15.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label15.Text = "辅助杆数量"
        '
        'Text1_13
        '
        Me.Text1_13.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_13.EnterMoveNextControl = True
        Me.Text1_13.Location = New System.Drawing.Point(152, 364)
        Me.Text1_13.Name = "Text1_13"
        Me.Text1_13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_13.Properties.Appearance.Options.UseFont = True
        Me.Text1_13.Properties.Mask.EditMask = "f"
        Me.Text1_13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_13.Size = New System.Drawing.Size(79, 18)
        Me.Text1_13.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 367)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 12)
        Me.Label14.TabIndex = 27
        Me.Label14.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label14.Text = "护栏短支柱每根长度(m)"
        '
        'Text1_12
        '
        Me.Text1_12.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_12.EnterMoveNextControl = True
        Me.Text1_12.Location = New System.Drawing.Point(152, 337)
        Me.Text1_12.Name = "Text1_12"
        Me.Text1_12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_12.Properties.Appearance.Options.UseFont = True
        Me.Text1_12.Properties.Mask.EditMask = "f"
        Me.Text1_12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_12.Size = New System.Drawing.Size(79, 18)
        Me.Text1_12.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 340)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 12)
        Me.Label13.TabIndex = 25
        Me.Label13.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label13.Text = "护栏短支柱数量"
        '
        'Text1_11
        '
        Me.Text1_11.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_11.EnterMoveNextControl = True
        Me.Text1_11.Location = New System.Drawing.Point(152, 310)
        Me.Text1_11.Name = "Text1_11"
        Me.Text1_11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_11.Properties.Appearance.Options.UseFont = True
        Me.Text1_11.Properties.Mask.EditMask = "f"
        Me.Text1_11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_11.Size = New System.Drawing.Size(79, 18)
        Me.Text1_11.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(8, 313)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 12)
        Me.Label12.TabIndex = 23
        Me.Label12.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label12.Text = "护栏杆每根长度(m)"
        '
        'Text1_10
        '
        Me.Text1_10.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_10.EnterMoveNextControl = True
        Me.Text1_10.Location = New System.Drawing.Point(152, 283)
        Me.Text1_10.Name = "Text1_10"
        Me.Text1_10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_10.Properties.Appearance.Options.UseFont = True
        Me.Text1_10.Properties.Mask.EditMask = "f"
        Me.Text1_10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_10.Size = New System.Drawing.Size(79, 18)
        Me.Text1_10.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 286)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 21
        Me.Label11.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label11.Text = "护栏杆数量"
        '
        'Text1_9
        '
        Me.Text1_9.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_9.EnterMoveNextControl = True
        Me.Text1_9.Location = New System.Drawing.Point(152, 256)
        Me.Text1_9.Name = "Text1_9"
        Me.Text1_9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_9.Properties.Appearance.Options.UseFont = True
        Me.Text1_9.Properties.Mask.EditMask = "f"
        Me.Text1_9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_9.Size = New System.Drawing.Size(79, 18)
        Me.Text1_9.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 259)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 19
        Me.Label10.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label10.Text = "横向支撑杆每根长度(m)"
        '
        'Text1_8
        '
        Me.Text1_8.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_8.EnterMoveNextControl = True
        Me.Text1_8.Location = New System.Drawing.Point(152, 229)
        Me.Text1_8.Name = "Text1_8"
        Me.Text1_8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_8.Properties.Appearance.Options.UseFont = True
        Me.Text1_8.Properties.Mask.EditMask = "f"
        Me.Text1_8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_8.Size = New System.Drawing.Size(79, 18)
        Me.Text1_8.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label9.Text = "横向支撑杆数量"
        '
        'Text1_7
        '
        Me.Text1_7.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_7.EnterMoveNextControl = True
        Me.Text1_7.Location = New System.Drawing.Point(152, 202)
        Me.Text1_7.Name = "Text1_7"
        Me.Text1_7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_7.Properties.Appearance.Options.UseFont = True
        Me.Text1_7.Properties.Mask.EditMask = "f"
        Me.Text1_7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_7.Size = New System.Drawing.Size(79, 18)
        Me.Text1_7.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 205)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label8.Text = "纵向支撑杆每根长度(m)"
        '
        'Text1_6
        '
        Me.Text1_6.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_6.EnterMoveNextControl = True
        Me.Text1_6.Location = New System.Drawing.Point(152, 175)
        Me.Text1_6.Name = "Text1_6"
        Me.Text1_6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_6.Properties.Appearance.Options.UseFont = True
        Me.Text1_6.Properties.Mask.EditMask = "f"
        Me.Text1_6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_6.Size = New System.Drawing.Size(79, 18)
        Me.Text1_6.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label7.Text = "纵向支撑杆数量"
        '
        'Text1_5
        '
        Me.Text1_5.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_5.EnterMoveNextControl = True
        Me.Text1_5.Location = New System.Drawing.Point(152, 148)
        Me.Text1_5.Name = "Text1_5"
        Me.Text1_5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_5.Properties.Appearance.Options.UseFont = True
        Me.Text1_5.Properties.Mask.EditMask = "f"
        Me.Text1_5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_5.Size = New System.Drawing.Size(79, 18)
        Me.Text1_5.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label6.Text = "小横杆每根长度(m)"
        '
        'Text1_4
        '
        Me.Text1_4.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_4.EnterMoveNextControl = True
        Me.Text1_4.Location = New System.Drawing.Point(152, 121)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_4.Properties.Appearance.Options.UseFont = True
        Me.Text1_4.Properties.Mask.EditMask = "f"
        Me.Text1_4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_4.Size = New System.Drawing.Size(79, 18)
        Me.Text1_4.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label5.Text = "小横杆横杆数量"
        '
        'Text1_3
        '
        Me.Text1_3.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_3.EnterMoveNextControl = True
        Me.Text1_3.Location = New System.Drawing.Point(152, 94)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_3.Properties.Appearance.Options.UseFont = True
        Me.Text1_3.Properties.Mask.EditMask = "f"
        Me.Text1_3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_3.Size = New System.Drawing.Size(79, 18)
        Me.Text1_3.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label4.Text = "大横杆每根长度(m)"
        '
        'Text1_2
        '
        Me.Text1_2.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_2.EnterMoveNextControl = True
        Me.Text1_2.Location = New System.Drawing.Point(152, 67)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_2.Properties.Appearance.Options.UseFont = True
        Me.Text1_2.Properties.Mask.EditMask = "f"
        Me.Text1_2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_2.Size = New System.Drawing.Size(79, 18)
        Me.Text1_2.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label3.Text = "大横杆数量"
        '
        'Text1_1
        '
        Me.Text1_1.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_1.EnterMoveNextControl = True
        Me.Text1_1.Location = New System.Drawing.Point(152, 40)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_1.Properties.Appearance.Options.UseFont = True
        Me.Text1_1.Properties.Mask.EditMask = "f"
        Me.Text1_1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_1.Size = New System.Drawing.Size(79, 18)
        Me.Text1_1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label2.Text = "立杆每根长度(m)"
        '
        'Text1_0
        '
        Me.Text1_0.EditValue = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Text1_0.EnterMoveNextControl = True
        Me.Text1_0.Location = New System.Drawing.Point(152, 13)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Text1_0.Properties.Appearance.Options.UseFont = True
        Me.Text1_0.Properties.Mask.EditMask = "f"
        Me.Text1_0.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text1_0.Size = New System.Drawing.Size(79, 18)
        Me.Text1_0.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = Global.SGJSnet.My.Resources.Resource1.pkpmcn
        Me.Label1.Text = "立杆数量"
        '
        'frmWorkingload
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 605)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmWorkingload"
        Me.Text = "脚手架安全工作载荷计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.Text1_47.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_46.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_39.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_38.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_37.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents Text1_0 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Text1_20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Text1_19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Text1_18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Text1_17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Text1_16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Text1_15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Text1_14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Text1_13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Text1_12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Text1_11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Text1_10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Text1_9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Text1_8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Text1_7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Text1_6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Text1_5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Text1_4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Text1_3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Text1_2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Text1_1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents Text1_33 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Text1_31 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Text1_30 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Text1_29 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Text1_28 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Text1_27 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Text1_26 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Text1_25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Text1_24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Text1_23 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Text1_22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Text1_21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Text1_47 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Text1_46 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Text1_45 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Text1_44 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Text1_42 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Text1_41 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Text1_39 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Text1_38 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Text1_37 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Text1_36 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Text1_34 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Text1_35 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
End Class
