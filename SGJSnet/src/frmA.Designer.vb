<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmA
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
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmA))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_Coff = New System.Windows.Forms.Label()
        Me.Label_WallDist = New System.Windows.Forms.Label()
        Me.Label_Num = New System.Windows.Forms.Label()
        Me.Label_WithWallType = New System.Windows.Forms.Label()
        Me.Label_La = New System.Windows.Forms.Label()
        Me.Label_h = New System.Windows.Forms.Label()
        Me.Label_High = New System.Windows.Forms.Label()
        Me.Label_SetType = New System.Windows.Forms.Label()
        Me.Label_TubeType = New System.Windows.Forms.Label()
        Me.Label_WithWall = New System.Windows.Forms.Label()
        Me.Txt_Coff = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_WallDist = New DevExpress.XtraEditors.TextEdit()
        Me.Spin_Num = New DevExpress.XtraEditors.SpinEdit()
        Me.Combo_SetType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_WithWallType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_WithWall = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_TubeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Combo_JSJ = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Txt_High = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_h = New DevExpress.XtraEditors.TextEdit()
        Me.Txt_Lb = New DevExpress.XtraEditors.TextEdit()
        Me.Label_JSJ = New System.Windows.Forms.Label()
        Me.Label_Lb = New System.Windows.Forms.Label()
        Me.Txt_La = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.X_t = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.X_Fai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.X_Mat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Y_t = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Y_Fai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Y_Mat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LyMat = New System.Windows.Forms.Label()
        Me.LxMat = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LyStyle = New System.Windows.Forms.Label()
        Me.LxStyle = New System.Windows.Forms.Label()
        Me.OkCancel_H1 = New SGJSnet.OkCancel_H()
        Me.Panel1.SuspendLayout()
        CType(Me.Txt_Coff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_WallDist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin_Num.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_SetType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWallType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_WithWall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_TubeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo_JSJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_High.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_h.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Lb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_La.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.X_t.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X_Fai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X_Mat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Y_t.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Y_Fai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Y_Mat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label_Coff)
        Me.Panel1.Controls.Add(Me.Label_WallDist)
        Me.Panel1.Controls.Add(Me.Label_Num)
        Me.Panel1.Controls.Add(Me.Label_WithWallType)
        Me.Panel1.Controls.Add(Me.Label_La)
        Me.Panel1.Controls.Add(Me.Label_h)
        Me.Panel1.Controls.Add(Me.Label_High)
        Me.Panel1.Controls.Add(Me.Label_SetType)
        Me.Panel1.Controls.Add(Me.Label_TubeType)
        Me.Panel1.Controls.Add(Me.Label_WithWall)
        Me.Panel1.Controls.Add(Me.Txt_Coff)
        Me.Panel1.Controls.Add(Me.Txt_WallDist)
        Me.Panel1.Controls.Add(Me.Spin_Num)
        Me.Panel1.Controls.Add(Me.Combo_SetType)
        Me.Panel1.Controls.Add(Me.Combo_WithWallType)
        Me.Panel1.Controls.Add(Me.Combo_WithWall)
        Me.Panel1.Controls.Add(Me.Combo_TubeType)
        Me.Panel1.Controls.Add(Me.Combo_JSJ)
        Me.Panel1.Controls.Add(Me.Txt_High)
        Me.Panel1.Controls.Add(Me.Txt_h)
        Me.Panel1.Controls.Add(Me.Txt_Lb)
        Me.Panel1.Controls.Add(Me.Label_JSJ)
        Me.Panel1.Controls.Add(Me.Label_Lb)
        Me.Panel1.Controls.Add(Me.Txt_La)
        Me.Panel1.Controls.Add(Me.LayoutControl1)
        Me.Panel1.Controls.Add(Me.GroupControl2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.GroupControl1)
        Me.Panel1.Controls.Add(Me.OkCancel_H1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(741, 521)
        Me.Panel1.TabIndex = 102
        '
        'Label_Coff
        '
        Me.Label_Coff.AutoSize = True
        Me.Label_Coff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Coff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Coff.Location = New System.Drawing.Point(477, 291)
        Me.Label_Coff.Name = "Label_Coff"
        Me.Label_Coff.Size = New System.Drawing.Size(101, 12)
        Me.Label_Coff.TabIndex = 252
        Me.Label_Coff.Text = "钢管强度折减系数"
        '
        'Label_WallDist
        '
        Me.Label_WallDist.AutoSize = True
        Me.Label_WallDist.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WallDist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WallDist.Location = New System.Drawing.Point(477, 119)
        Me.Label_WallDist.Name = "Label_WallDist"
        Me.Label_WallDist.Size = New System.Drawing.Size(131, 12)
        Me.Label_WallDist.TabIndex = 251
        Me.Label_WallDist.Text = "内排架距离墙体长度(m)"
        '
        'Label_Num
        '
        Me.Label_Num.AutoSize = True
        Me.Label_Num.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Num.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Num.Location = New System.Drawing.Point(477, 195)
        Me.Label_Num.Name = "Label_Num"
        Me.Label_Num.Size = New System.Drawing.Size(161, 12)
        Me.Label_Num.TabIndex = 250
        Me.Label_Num.Text = "大横杆上主节点间小横杆根数"
        '
        'Label_WithWallType
        '
        Me.Label_WithWallType.AutoSize = True
        Me.Label_WithWallType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWallType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWallType.Location = New System.Drawing.Point(477, 243)
        Me.Label_WithWallType.Name = "Label_WithWallType"
        Me.Label_WithWallType.Size = New System.Drawing.Size(89, 12)
        Me.Label_WithWallType.TabIndex = 249
        Me.Label_WithWallType.Text = "连墙件连接方式"
        '
        'Label_La
        '
        Me.Label_La.AutoSize = True
        Me.Label_La.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_La.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_La.Location = New System.Drawing.Point(477, 71)
        Me.Label_La.Name = "Label_La"
        Me.Label_La.Size = New System.Drawing.Size(95, 12)
        Me.Label_La.TabIndex = 243
        Me.Label_La.Text = "立杆纵向间距(m)"
        '
        'Label_h
        '
        Me.Label_h.AutoSize = True
        Me.Label_h.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_h.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_h.Location = New System.Drawing.Point(477, 95)
        Me.Label_h.Name = "Label_h"
        Me.Label_h.Size = New System.Drawing.Size(83, 12)
        Me.Label_h.TabIndex = 244
        Me.Label_h.Text = "脚手架步距(m)"
        '
        'Label_High
        '
        Me.Label_High.AutoSize = True
        Me.Label_High.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_High.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_High.Location = New System.Drawing.Point(477, 143)
        Me.Label_High.Name = "Label_High"
        Me.Label_High.Size = New System.Drawing.Size(107, 12)
        Me.Label_High.TabIndex = 245
        Me.Label_High.Text = "脚手架搭设高度(m)"
        '
        'Label_SetType
        '
        Me.Label_SetType.AutoSize = True
        Me.Label_SetType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SetType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_SetType.Location = New System.Drawing.Point(477, 169)
        Me.Label_SetType.Name = "Label_SetType"
        Me.Label_SetType.Size = New System.Drawing.Size(77, 12)
        Me.Label_SetType.TabIndex = 248
        Me.Label_SetType.Text = "大小横杆布置"
        '
        'Label_TubeType
        '
        Me.Label_TubeType.AutoSize = True
        Me.Label_TubeType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TubeType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_TubeType.Location = New System.Drawing.Point(477, 267)
        Me.Label_TubeType.Name = "Label_TubeType"
        Me.Label_TubeType.Size = New System.Drawing.Size(53, 12)
        Me.Label_TubeType.TabIndex = 246
        Me.Label_TubeType.Text = "钢管外径"
        '
        'Label_WithWall
        '
        Me.Label_WithWall.AutoSize = True
        Me.Label_WithWall.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WithWall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_WithWall.Location = New System.Drawing.Point(477, 219)
        Me.Label_WithWall.Name = "Label_WithWall"
        Me.Label_WithWall.Size = New System.Drawing.Size(65, 12)
        Me.Label_WithWall.TabIndex = 247
        Me.Label_WithWall.Text = "连墙件布置"
        '
        'Txt_Coff
        '
        Me.Txt_Coff.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Coff.EnterMoveNextControl = True
        Me.Txt_Coff.Location = New System.Drawing.Point(648, 293)
        Me.Txt_Coff.Name = "Txt_Coff"
        Me.Txt_Coff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Coff.Properties.Appearance.Options.UseFont = True
        Me.Txt_Coff.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Coff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Coff.Properties.Mask.EditMask = "f"
        Me.Txt_Coff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Coff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Coff.Size = New System.Drawing.Size(81, 18)
        ToolTipItem1.Text = "钢管强度折减系数：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "钢管使用过程中，强度折减；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "应取0~1.0之间的数值。"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.Txt_Coff.SuperTip = SuperToolTip1
        Me.Txt_Coff.TabIndex = 242
        Me.Txt_Coff.ToolTip = "钢管强度折减系数"
        '
        'Txt_WallDist
        '
        Me.Txt_WallDist.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_WallDist.EnterMoveNextControl = True
        Me.Txt_WallDist.Location = New System.Drawing.Point(648, 107)
        Me.Txt_WallDist.Name = "Txt_WallDist"
        Me.Txt_WallDist.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WallDist.Properties.Appearance.Options.UseFont = True
        Me.Txt_WallDist.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_WallDist.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_WallDist.Properties.Mask.EditMask = "f"
        Me.Txt_WallDist.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_WallDist.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_WallDist.Size = New System.Drawing.Size(81, 18)
        Me.Txt_WallDist.TabIndex = 239
        Me.Txt_WallDist.ToolTip = "内排架距离墙体长度"
        '
        'Spin_Num
        '
        Me.Spin_Num.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Spin_Num.Location = New System.Drawing.Point(648, 189)
        Me.Spin_Num.Name = "Spin_Num"
        Me.Spin_Num.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spin_Num.Properties.Appearance.Options.UseFont = True
        Me.Spin_Num.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Spin_Num.Properties.Mask.EditMask = "d"
        Me.Spin_Num.Properties.MaxValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Spin_Num.Size = New System.Drawing.Size(81, 18)
        Me.Spin_Num.TabIndex = 234
        Me.Spin_Num.ToolTip = "大(小)横杆根数"
        '
        'Combo_SetType
        '
        Me.Combo_SetType.EditValue = "小横杆在上"
        Me.Combo_SetType.Location = New System.Drawing.Point(626, 159)
        Me.Combo_SetType.Name = "Combo_SetType"
        Me.Combo_SetType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_SetType.Properties.Appearance.Options.UseFont = True
        Me.Combo_SetType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_SetType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_SetType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        EditorButtonImageOptions1.Image = CType(ComponentResourceManager.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.Combo_SetType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, My.Resources.Resource1.pkpmcn, -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, My.Resources.Resource1.pkpmcn, Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.Combo_SetType.Properties.Items.AddRange(New Object() {"小横杆在上", "大横杆在上"})
        Me.Combo_SetType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_SetType.Size = New System.Drawing.Size(103, 22)
        Me.Combo_SetType.TabIndex = 233
        Me.Combo_SetType.ToolTip = "大小横杆布置"
        '
        'Combo_WithWallType
        '
        Me.Combo_WithWallType.EditValue = "单扣件连接"
        Me.Combo_WithWallType.Location = New System.Drawing.Point(648, 241)
        Me.Combo_WithWallType.Name = "Combo_WithWallType"
        Me.Combo_WithWallType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWallType.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWallType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWallType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWallType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_WithWallType.Properties.Items.AddRange(New Object() {"单扣件连接", "双扣件连接", "焊缝连接", "螺栓连接", "膨胀螺栓", "单排架连墙件", "预埋钢管扣件连接", "预埋钢筋焊缝连接"})
        Me.Combo_WithWallType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_WithWallType.Size = New System.Drawing.Size(81, 18)
        Me.Combo_WithWallType.TabIndex = 232
        Me.Combo_WithWallType.ToolTip = "连墙件连接方式"
        '
        'Combo_WithWall
        '
        Me.Combo_WithWall.EditValue = "2步3跨"
        Me.Combo_WithWall.Location = New System.Drawing.Point(648, 215)
        Me.Combo_WithWall.Name = "Combo_WithWall"
        Me.Combo_WithWall.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_WithWall.Properties.Appearance.Options.UseFont = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_WithWall.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_WithWall.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_WithWall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_WithWall.Properties.Items.AddRange(New Object() {"3步3跨", "2步3跨", "1步3跨", "3步2跨", "2步2跨", "1步2跨", "3步1跨", "2步1跨", "1步1跨"})
        Me.Combo_WithWall.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_WithWall.Size = New System.Drawing.Size(81, 18)
        Me.Combo_WithWall.TabIndex = 231
        Me.Combo_WithWall.ToolTip = "连墙件布置"
        '
        'Combo_TubeType
        '
        Me.Combo_TubeType.EditValue = "Φ48.3×3.6"
        Me.Combo_TubeType.Location = New System.Drawing.Point(648, 267)
        Me.Combo_TubeType.Name = "Combo_TubeType"
        Me.Combo_TubeType.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_TubeType.Properties.Appearance.Options.UseFont = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_TubeType.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_TubeType.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_TubeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_TubeType.Properties.DropDownRows = 20
        Me.Combo_TubeType.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5", "Φ48.3×3.5", "Φ48.3×3.25", "Φ48.3×3.2", "Φ48.3×3.0", "Φ48.3×2.9", "Φ48.3×2.8", "Φ48.3×2.7", "Φ48.3×2.6", "Φ48.3×2.5"})
        Me.Combo_TubeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_TubeType.Size = New System.Drawing.Size(81, 18)
        ToolTipTitleItem1.Text = "【 规范内容 】"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第3.1.2条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "宜采用ф48.3×3.6钢管。"""
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.Combo_TubeType.SuperTip = SuperToolTip2
        Me.Combo_TubeType.TabIndex = 230
        Me.Combo_TubeType.ToolTip = "钢管外径"
        '
        'Combo_JSJ
        '
        Me.Combo_JSJ.EditValue = "双排"
        Me.Combo_JSJ.Location = New System.Drawing.Point(647, 3)
        Me.Combo_JSJ.Name = "Combo_JSJ"
        Me.Combo_JSJ.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_JSJ.Properties.Appearance.Options.UseFont = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_JSJ.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo_JSJ.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.Combo_JSJ.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.Combo_JSJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Combo_JSJ.Properties.Items.AddRange(New Object() {"单排", "双排"})
        Me.Combo_JSJ.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Combo_JSJ.Size = New System.Drawing.Size(82, 18)
        Me.Combo_JSJ.TabIndex = 229
        Me.Combo_JSJ.Tag = My.Resources.Resource1.pkpmcn
        Me.Combo_JSJ.ToolTip = "脚手架类型"
        '
        'Txt_High
        '
        Me.Txt_High.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_High.EnterMoveNextControl = True
        Me.Txt_High.Location = New System.Drawing.Point(648, 133)
        Me.Txt_High.Name = "Txt_High"
        Me.Txt_High.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_High.Properties.Appearance.Options.UseFont = True
        Me.Txt_High.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_High.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_High.Properties.Mask.EditMask = "f"
        Me.Txt_High.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_High.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_High.Size = New System.Drawing.Size(81, 18)
        ToolTipTitleItem2.Text = "【 规范内容 】"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.2条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "单排脚手架搭设高度不应超过24m；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "双排脚手架搭设高度" &
    "不宜超过50m，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "高度超过50m的双排脚手架，应采用分段搭设等措施。"
        SuperToolTip3.Items.Add(ToolTipTitleItem2)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.Txt_High.SuperTip = SuperToolTip3
        Me.Txt_High.TabIndex = 238
        Me.Txt_High.ToolTip = "脚手架搭设高度"
        '
        'Txt_h
        '
        Me.Txt_h.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_h.EnterMoveNextControl = True
        Me.Txt_h.Location = New System.Drawing.Point(648, 81)
        Me.Txt_h.Name = "Txt_h"
        Me.Txt_h.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_h.Properties.Appearance.Options.UseFont = True
        Me.Txt_h.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_h.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_h.Properties.Mask.EditMask = "f"
        Me.Txt_h.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_h.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_h.Size = New System.Drawing.Size(81, 18)
        ToolTipTitleItem3.Text = "【 规范内容 】"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)表6.1.1-1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "双排架一般1.50或1.80"
        SuperToolTip4.Items.Add(ToolTipTitleItem3)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.Txt_h.SuperTip = SuperToolTip4
        Me.Txt_h.TabIndex = 237
        Me.Txt_h.ToolTip = "脚手架步距"
        '
        'Txt_Lb
        '
        Me.Txt_Lb.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_Lb.EnterMoveNextControl = True
        Me.Txt_Lb.Location = New System.Drawing.Point(648, 29)
        Me.Txt_Lb.Name = "Txt_Lb"
        Me.Txt_Lb.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Lb.Properties.Appearance.Options.UseFont = True
        Me.Txt_Lb.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_Lb.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_Lb.Properties.Mask.EditMask = "f"
        Me.Txt_Lb.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_Lb.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_Lb.Size = New System.Drawing.Size(81, 18)
        ToolTipTitleItem4.Text = "【 规范内容 】"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "《建筑施工扣件式钢管脚手架安全技术规范》的条文说明第6.1.1条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、一般1.2～2.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" &
    "、请点击上面的按钮，根据弹出的对话框取值"
        SuperToolTip5.Items.Add(ToolTipTitleItem4)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.Txt_Lb.SuperTip = SuperToolTip5
        Me.Txt_Lb.TabIndex = 236
        Me.Txt_Lb.ToolTip = "立杆纵向间距"
        '
        'Label_JSJ
        '
        Me.Label_JSJ.AutoSize = True
        Me.Label_JSJ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_JSJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_JSJ.Location = New System.Drawing.Point(477, 15)
        Me.Label_JSJ.Name = "Label_JSJ"
        Me.Label_JSJ.Size = New System.Drawing.Size(65, 12)
        Me.Label_JSJ.TabIndex = 241
        Me.Label_JSJ.Text = "脚手架类型"
        '
        'Label_Lb
        '
        Me.Label_Lb.AutoSize = True
        Me.Label_Lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label_Lb.Location = New System.Drawing.Point(477, 41)
        Me.Label_Lb.Name = "Label_Lb"
        Me.Label_Lb.Size = New System.Drawing.Size(95, 12)
        Me.Label_Lb.TabIndex = 240
        Me.Label_Lb.Text = "立杆横向间距(m)"
        '
        'Txt_La
        '
        Me.Txt_La.EditValue = My.Resources.Resource1.pkpmcn
        Me.Txt_La.EnterMoveNextControl = True
        Me.Txt_La.Location = New System.Drawing.Point(648, 55)
        Me.Txt_La.Name = "Txt_La"
        Me.Txt_La.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_La.Properties.Appearance.Options.UseFont = True
        Me.Txt_La.Properties.DisplayFormat.FormatString = "#.00"
        Me.Txt_La.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Txt_La.Properties.Mask.EditMask = "f"
        Me.Txt_La.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Txt_La.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Txt_La.Size = New System.Drawing.Size(81, 18)
        ToolTipTitleItem5.Text = "【 规范内容 】"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)的第6.1.1条"" " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【 数据条件 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、两" &
    "步三跨双排架一般1.05,1.30,1.55" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、三步三跨双排架一般1.05,1.30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3、单排架一般1.20,1.40"""
        SuperToolTip6.Items.Add(ToolTipTitleItem5)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.Txt_La.SuperTip = SuperToolTip6
        Me.Txt_La.TabIndex = 235
        Me.Txt_La.ToolTip = "立杆横向间距"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Location = New System.Drawing.Point(12, 254)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(308, 165)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(308, 165)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Location = New System.Drawing.Point(12, 229)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(355, 214)
        Me.GroupControl2.TabIndex = 164
        Me.GroupControl2.Text = "钢管类型"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(373, 325)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 12)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "win10比例大小测试"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.X_t)
        Me.GroupControl1.Controls.Add(Me.X_Fai)
        Me.GroupControl1.Controls.Add(Me.X_Mat)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Y_t)
        Me.GroupControl1.Controls.Add(Me.Y_Fai)
        Me.GroupControl1.Controls.Add(Me.Y_Mat)
        Me.GroupControl1.Controls.Add(Me.LyMat)
        Me.GroupControl1.Controls.Add(Me.LxMat)
        Me.GroupControl1.Controls.Add(Me.Label28)
        Me.GroupControl1.Controls.Add(Me.Label31)
        Me.GroupControl1.Controls.Add(Me.LyStyle)
        Me.GroupControl1.Controls.Add(Me.LxStyle)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(288, 129)
        Me.GroupControl1.TabIndex = 102
        Me.GroupControl1.Text = "钢管类型"
        '
        'X_t
        '
        Me.X_t.EditValue = "3.25"
        Me.X_t.Location = New System.Drawing.Point(226, 75)
        Me.X_t.Name = "X_t"
        Me.X_t.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.X_t.Properties.Appearance.Options.UseFont = True
        Me.X_t.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.X_t.Properties.Items.AddRange(New Object() {"3.6", "3.5", "3.25", "3.2", "3.0", "2.9", "2.8", "2.7", "2.6", "2.5"})
        Me.X_t.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.X_t.Size = New System.Drawing.Size(48, 18)
        Me.X_t.TabIndex = 182
        '
        'X_Fai
        '
        Me.X_Fai.EditValue = "48.3"
        Me.X_Fai.Location = New System.Drawing.Point(145, 75)
        Me.X_Fai.Name = "X_Fai"
        Me.X_Fai.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.X_Fai.Properties.Appearance.Options.UseFont = True
        Me.X_Fai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.X_Fai.Properties.Items.AddRange(New Object() {"48", "48.3", "51"})
        Me.X_Fai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.X_Fai.Size = New System.Drawing.Size(58, 18)
        Me.X_Fai.TabIndex = 181
        '
        'X_Mat
        '
        Me.X_Mat.EditValue = "Q235"
        Me.X_Mat.Location = New System.Drawing.Point(195, 99)
        Me.X_Mat.Name = "X_Mat"
        Me.X_Mat.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.X_Mat.Properties.Appearance.Options.UseFont = True
        Me.X_Mat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.X_Mat.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.X_Mat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.X_Mat.Size = New System.Drawing.Size(79, 18)
        Me.X_Mat.TabIndex = 178
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(207, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "×"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(124, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "Φ"
        '
        'Y_t
        '
        Me.Y_t.EditValue = "3.25"
        Me.Y_t.Location = New System.Drawing.Point(226, 25)
        Me.Y_t.Name = "Y_t"
        Me.Y_t.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Y_t.Properties.Appearance.Options.UseFont = True
        Me.Y_t.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Y_t.Properties.Items.AddRange(New Object() {"3.6", "3.5", "3.25", "3.2", "3.0", "2.9", "2.8", "2.7", "2.6", "2.5"})
        Me.Y_t.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Y_t.Size = New System.Drawing.Size(48, 18)
        Me.Y_t.TabIndex = 177
        '
        'Y_Fai
        '
        Me.Y_Fai.EditValue = "48.3"
        Me.Y_Fai.Location = New System.Drawing.Point(145, 25)
        Me.Y_Fai.Name = "Y_Fai"
        Me.Y_Fai.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Y_Fai.Properties.Appearance.Options.UseFont = True
        Me.Y_Fai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Y_Fai.Properties.Items.AddRange(New Object() {"48", "48.3", "51"})
        Me.Y_Fai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Y_Fai.Size = New System.Drawing.Size(58, 18)
        Me.Y_Fai.TabIndex = 176
        '
        'Y_Mat
        '
        Me.Y_Mat.EditValue = "Q235"
        Me.Y_Mat.Location = New System.Drawing.Point(195, 49)
        Me.Y_Mat.Name = "Y_Mat"
        Me.Y_Mat.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Y_Mat.Properties.Appearance.Options.UseFont = True
        Me.Y_Mat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Y_Mat.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.Y_Mat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.Y_Mat.Size = New System.Drawing.Size(79, 18)
        Me.Y_Mat.TabIndex = 165
        '
        'LyMat
        '
        Me.LyMat.AutoSize = True
        Me.LyMat.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LyMat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LyMat.Location = New System.Drawing.Point(6, 54)
        Me.LyMat.Name = "LyMat"
        Me.LyMat.Size = New System.Drawing.Size(77, 12)
        Me.LyMat.TabIndex = 164
        Me.LyMat.Text = "立杆钢管材质"
        '
        'LxMat
        '
        Me.LxMat.AutoSize = True
        Me.LxMat.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LxMat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LxMat.Location = New System.Drawing.Point(6, 102)
        Me.LxMat.Name = "LxMat"
        Me.LxMat.Size = New System.Drawing.Size(89, 12)
        Me.LxMat.TabIndex = 162
        Me.LxMat.Text = "水平杆钢管材质"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(207, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(17, 12)
        Me.Label28.TabIndex = 171
        Me.Label28.Text = "×"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(124, 28)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(17, 12)
        Me.Label31.TabIndex = 170
        Me.Label31.Text = "Φ"
        '
        'LyStyle
        '
        Me.LyStyle.AutoSize = True
        Me.LyStyle.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LyStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LyStyle.Location = New System.Drawing.Point(7, 28)
        Me.LyStyle.Name = "LyStyle"
        Me.LyStyle.Size = New System.Drawing.Size(77, 12)
        Me.LyStyle.TabIndex = 167
        Me.LyStyle.Text = "立杆钢管类型"
        '
        'LxStyle
        '
        Me.LxStyle.AutoSize = True
        Me.LxStyle.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LxStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LxStyle.Location = New System.Drawing.Point(7, 78)
        Me.LxStyle.Name = "LxStyle"
        Me.LxStyle.Size = New System.Drawing.Size(89, 12)
        Me.LxStyle.TabIndex = 166
        Me.LxStyle.Text = "水平杆钢管类型"
        '
        'OkCancel_H1
        '
        Me.OkCancel_H1.Location = New System.Drawing.Point(330, 449)
        Me.OkCancel_H1.Name = "OkCancel_H1"
        Me.OkCancel_H1.Size = New System.Drawing.Size(373, 42)
        Me.OkCancel_H1.TabIndex = 101
        '
        'frmA
        '
        Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance.ForeColor = System.Drawing.Color.White
        Appearance.Options.UseBackColor = True
        Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 521)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmA"
        Me.Text = "待定"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Txt_Coff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_WallDist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Num.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_SetType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_WithWallType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_WithWall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_TubeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_JSJ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_High.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_h.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_Lb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_La.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.X_t.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X_Fai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X_Mat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Y_t.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Y_Fai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Y_Mat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OkCancel_H1 As SGJSnet.OkCancel_H
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LyMat As System.Windows.Forms.Label
    Friend WithEvents LxMat As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LyStyle As System.Windows.Forms.Label
    Friend WithEvents LxStyle As System.Windows.Forms.Label
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label_Coff As System.Windows.Forms.Label
    Friend WithEvents Label_WallDist As System.Windows.Forms.Label
    Friend WithEvents Label_Num As System.Windows.Forms.Label
    Friend WithEvents Label_WithWallType As System.Windows.Forms.Label
    Friend WithEvents Label_La As System.Windows.Forms.Label
    Friend WithEvents Label_h As System.Windows.Forms.Label
    Friend WithEvents Label_High As System.Windows.Forms.Label
    Friend WithEvents Label_SetType As System.Windows.Forms.Label
    Friend WithEvents Label_TubeType As System.Windows.Forms.Label
    Friend WithEvents Label_WithWall As System.Windows.Forms.Label
    Public WithEvents Txt_Coff As DevExpress.XtraEditors.TextEdit
    Public WithEvents Txt_WallDist As DevExpress.XtraEditors.TextEdit
    Public WithEvents Spin_Num As DevExpress.XtraEditors.SpinEdit
    Public WithEvents Combo_SetType As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo_WithWallType As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo_WithWall As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo_TubeType As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo_JSJ As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Txt_High As DevExpress.XtraEditors.TextEdit
    Public WithEvents Txt_h As DevExpress.XtraEditors.TextEdit
    Public WithEvents Txt_Lb As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label_JSJ As System.Windows.Forms.Label
    Friend WithEvents Label_Lb As System.Windows.Forms.Label
    Public WithEvents Txt_La As DevExpress.XtraEditors.TextEdit
End Class
