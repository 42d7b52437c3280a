<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBeamZZCalcu_SH
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.Panel1.SuspendLayout()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TextEdit22)
        Me.Panel1.Controls.Add(Me.GroupControl4)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.SimpleButton4)
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Controls.Add(Me.GroupControl2)
        Me.Panel1.Controls.Add(Me.GroupControl3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextEdit1)
        Me.Panel1.Controls.Add(Me.TextEdit2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.GroupControl1)
        Me.Panel1.Controls.Add(Me.PictureEdit1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 596)
        Me.Panel1.TabIndex = 160
        '
        'TextEdit22
        '
        Me.TextEdit22.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit22.Enabled = False
        Me.TextEdit22.EnterMoveNextControl = True
        Me.TextEdit22.Location = New System.Drawing.Point(1033, 501)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Mask.EditMask = "f"
        Me.TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit22.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit22.TabIndex = 155
        Me.TextEdit22.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TextEdit28)
        Me.GroupControl4.Controls.Add(Me.TextEdit27)
        Me.GroupControl4.Controls.Add(Me.Label35)
        Me.GroupControl4.Controls.Add(Me.Label34)
        Me.GroupControl4.Controls.Add(Me.Label33)
        Me.GroupControl4.Controls.Add(Me.Label32)
        Me.GroupControl4.Controls.Add(Me.Label31)
        Me.GroupControl4.Controls.Add(Me.Label30)
        Me.GroupControl4.Controls.Add(Me.Label29)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.TextEdit26)
        Me.GroupControl4.Controls.Add(Me.TextEdit25)
        Me.GroupControl4.Controls.Add(Me.TextEdit24)
        Me.GroupControl4.Controls.Add(Me.TextEdit23)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl4.Enabled = False
        Me.GroupControl4.Location = New System.Drawing.Point(888, 304)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(328, 176)
        Me.GroupControl4.TabIndex = 156
        Me.GroupControl4.Text = "GroupControl4"
        Me.GroupControl4.Visible = False
        '
        'TextEdit28
        '
        Me.TextEdit28.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit28.EnterMoveNextControl = True
        Me.TextEdit28.Location = New System.Drawing.Point(234, 152)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Properties.Mask.EditMask = "f"
        Me.TextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit28.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit28.TabIndex = 163
        '
        'TextEdit27
        '
        Me.TextEdit27.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(76, 152)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Mask.EditMask = "f"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit27.TabIndex = 162
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(156, 155)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(97, 14)
        Me.Label35.TabIndex = 161
        Me.Label35.Text = "柱箍的间距(mm)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(-4, 155)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(115, 14)
        Me.Label34.TabIndex = 160
        Me.Label34.Text = "每根柱箍支撑楞根数"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(156, 132)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(125, 14)
        Me.Label33.TabIndex = 159
        Me.Label33.Text = "截面抵抗矩W(mm^4)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(-2, 132)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 14)
        Me.Label32.TabIndex = 158
        Me.Label32.Text = "截面惯性矩I(cm^4)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(156, 100)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 14)
        Me.Label31.TabIndex = 157
        Me.Label31.Text = "截面直径(mm)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(-1, 103)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(85, 14)
        Me.Label30.TabIndex = 156
        Me.Label30.Text = "截面壁厚(mm)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(156, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 14)
        Me.Label29.TabIndex = 155
        Me.Label29.Text = "截面类型"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(-1, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 14)
        Me.Label26.TabIndex = 154
        Me.Label26.Text = "龙骨材料"
        '
        'TextEdit26
        '
        Me.TextEdit26.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit26.EnterMoveNextControl = True
        Me.TextEdit26.Location = New System.Drawing.Point(234, 129)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Mask.EditMask = "f"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit26.TabIndex = 153
        '
        'TextEdit25
        '
        Me.TextEdit25.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit25.EnterMoveNextControl = True
        Me.TextEdit25.Location = New System.Drawing.Point(76, 129)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Mask.EditMask = "f"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit25.TabIndex = 152
        '
        'TextEdit24
        '
        Me.TextEdit24.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(234, 97)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Mask.EditMask = "f"
        Me.TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit24.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit24.TabIndex = 151
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(76, 97)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Mask.EditMask = "f"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit23.TabIndex = 150
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "木楞"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(76, 34)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"木楞", "钢楞"})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(73, 20)
        Me.ComboBoxEdit4.TabIndex = 149
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "矩形"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(234, 34)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"矩形", "圆形", "圆钢管φ48×3.0", "圆钢管φ48×3.5", "圆钢管φ51×3.5", "矩形钢管□60×40×2.5", "矩形钢管□80×40×2.0", "矩形钢管□100×40×2.5", "轻型槽钢80×40×3.0", "轻型槽钢100×50×3.0", "内卷边槽钢80×40×15×3.0", "内卷边槽钢100×50×20×3.0", "轧制槽钢80×43×5.0"})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(73, 20)
        Me.ComboBoxEdit3.TabIndex = 148
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Enabled = False
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(887, 507)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(127, 14)
        Me.Label25.TabIndex = 154
        Me.Label25.Text = "梁模板计算长度L(mm)"
        Me.Label25.Visible = False
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.RadioGroup1)
        Me.PopupContainerControl2.Controls.Add(Me.Label36)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(775, 145)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(389, 101)
        Me.PopupContainerControl2.TabIndex = 160
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(14, 28)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "标准值≤4 KN/m2的活荷载分项系数取1.4"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "标准值＞4 KN/m2的活荷载分项系数取1.3")})
        Me.RadioGroup1.Size = New System.Drawing.Size(266, 66)
        Me.RadioGroup1.TabIndex = 121
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(11, 7)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(371, 14)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "按照《建筑施工模板安全技术规范》（JGJ162-2008）第4.2.3要求："
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.RadioGroup2)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(775, 38)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(213, 73)
        Me.PopupContainerControl1.TabIndex = 157
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(3, 3)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "面板按三跨连续梁计算"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "面板按简支梁计算")})
        Me.RadioGroup2.Size = New System.Drawing.Size(205, 66)
        Me.RadioGroup2.TabIndex = 120
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(299, 544)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(128, 30)
        Me.SimpleButton4.TabIndex = 158
        Me.SimpleButton4.Text = "面板和木方承载力参数"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.Label12)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.TextEdit7)
        Me.GroupControl2.Controls.Add(Me.TextEdit10)
        Me.GroupControl2.Controls.Add(Me.TextEdit8)
        Me.GroupControl2.Controls.Add(Me.TextEdit9)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(274, 249)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "面板与木方参数"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(245, 29)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(18, 20)
        Me.PopupContainerEdit2.TabIndex = 136
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "底模面板厚度(mm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(10, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "底面板的弹性模量(N/mm2)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(10, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 14)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "底面板抗弯强度值(N/mm2)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "侧模面板厚度(mm)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 14)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "侧面板的弹性模量(N/mm2)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(153, 14)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "侧面板抗弯强度值(N/mm2)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 14)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "木方截面宽度b(mm)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(10, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 14)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "木方截面高度h(mm)"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(184, 28)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Mask.EditMask = "f"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Size = New System.Drawing.Size(62, 20)
        Me.TextEdit3.TabIndex = 0
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(184, 55)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Mask.EditMask = "f"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit4.TabIndex = 1
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(184, 82)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit5.TabIndex = 2
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(184, 109)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit6.TabIndex = 3
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(184, 136)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit7.TabIndex = 4
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(184, 217)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit10.TabIndex = 7
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(184, 163)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit8.TabIndex = 5
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(184, 190)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit9.TabIndex = 6
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label10)
        Me.GroupControl3.Controls.Add(Me.Label9)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.SpinEdit1)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.Label16)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl3.Controls.Add(Me.Label15)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl3.Controls.Add(Me.Label18)
        Me.GroupControl3.Controls.Add(Me.TextEdit17)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.TextEdit16)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.TextEdit15)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.TextEdit14)
        Me.GroupControl3.Controls.Add(Me.TextEdit11)
        Me.GroupControl3.Controls.Add(Me.TextEdit13)
        Me.GroupControl3.Controls.Add(Me.TextEdit12)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 270)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(273, 304)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "其它参数"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(9, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "梁模板搭设形式"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(9, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 14)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "梁底模板木方的间距(mm)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(9, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 14)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "梁侧模板木方的间距(mm)"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(183, 136)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Size = New System.Drawing.Size(79, 20)
        Me.SpinEdit1.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(9, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(145, 14)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "穿梁螺栓的计算跨度(mm)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(9, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(149, 14)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "穿梁螺栓(梁侧龙骨)的排数"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = "矩形"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(183, 190)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"矩形", "圆形"})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(79, 20)
        Me.ComboBoxEdit2.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(9, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 14)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "穿梁螺栓的直径(mm)"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "A类"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(183, 28)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"A类", "B类", "C类", "D类"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(79, 20)
        Me.ComboBoxEdit1.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(9, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(127, 14)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "梁模板顶撑的截面形式"
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(183, 271)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit17.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(9, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(157, 14)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "梁模板顶撑的截面宽度(mm)"
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(183, 244)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Mask.EditMask = "f"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit16.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(9, 247)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(157, 14)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "梁模板顶撑的截面高度(mm)"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(183, 217)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit15.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(9, 274)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 14)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "梁模板顶撑的计算长度(mm)"
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(183, 163)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit14.TabIndex = 6
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(183, 55)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit11.TabIndex = 1
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(183, 109)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit13.TabIndex = 3
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(183, 82)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit12.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(309, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "梁截面宽度(mm)"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(430, 13)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit1.TabIndex = 2
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(655, 13)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(526, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "梁截面高度(mm)"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TextEdit29)
        Me.GroupControl1.Controls.Add(Me.Label37)
        Me.GroupControl1.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl1.Controls.Add(Me.ButtonEdit2)
        Me.GroupControl1.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl1.Controls.Add(Me.Label27)
        Me.GroupControl1.Controls.Add(Me.TextEdit21)
        Me.GroupControl1.Controls.Add(Me.Label28)
        Me.GroupControl1.Controls.Add(Me.TextEdit20)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.TextEdit19)
        Me.GroupControl1.Controls.Add(Me.Label22)
        Me.GroupControl1.Controls.Add(Me.TextEdit18)
        Me.GroupControl1.Controls.Add(Me.Label24)
        Me.GroupControl1.Controls.Add(Me.Label23)
        Me.GroupControl1.Location = New System.Drawing.Point(299, 42)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(447, 170)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "荷载标准值"
        '
        'TextEdit29
        '
        Me.TextEdit29.EditValue = "0.9"
        Me.TextEdit29.EnterMoveNextControl = True
        Me.TextEdit29.Location = New System.Drawing.Point(131, 82)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Properties.Mask.EditMask = "f"
        Me.TextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit29.Size = New System.Drawing.Size(79, 20)
        ToolTipTitleItem1.Text = "规范规定"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "对重要的模板及支架宜取值不小于1.0；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "对一般的模板及支架应取值不小于0.9。 "
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.TextEdit29.SuperTip = SuperToolTip1
        Me.TextEdit29.TabIndex = 171
        Me.TextEdit29.ToolTip = "结构重要性系数"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(91, 14)
        Me.Label37.TabIndex = 170
        Me.Label37.Text = "结构重要性系数"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(212, 135)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(18, 20)
        Me.PopupContainerEdit1.TabIndex = 24
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(230, 134)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Properties.Mask.EditMask = "f"
        Me.ButtonEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit2.Size = New System.Drawing.Size(100, 20)
        Me.ButtonEdit2.TabIndex = 5
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(230, 107)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.Mask.EditMask = "f"
        Me.ButtonEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ButtonEdit1.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(11, 137)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(185, 14)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "倾倒混凝土侧压力标准值(kN/m2)"
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(356, 55)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Mask.EditMask = "f"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit21.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(11, 110)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(185, 14)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "新浇混凝土侧压力标准值(kN/m2)"
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(131, 55)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit20.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(10, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 14)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "模板自重(kN/m2)"
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(356, 28)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Mask.EditMask = "f"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit19.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(227, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 14)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "混凝土自重(kN/m3)"
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(131, 28)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Mask.EditMask = "f"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit18.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(10, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(101, 14)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "钢筋自重(kN/m3)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(227, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 14)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "施工荷载(kN/m2)"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureEdit1.Location = New System.Drawing.Point(299, 218)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(447, 319)
        Me.PictureEdit1.TabIndex = 151
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Location = New System.Drawing.Point(433, 541)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(316, 33)
        Me.OkCancel_H1.TabIndex = 159
        '
        'frmBeamZZCalcu_SH
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 596)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBeamZZCalcu_SH"
        Me.Text = "梁模板计算"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents OkCancel_H1 As OkCancel_H
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ButtonEdit2 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label37 As System.Windows.Forms.Label
End Class
