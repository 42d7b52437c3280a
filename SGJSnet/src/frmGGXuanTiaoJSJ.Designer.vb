<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGGXuanTiaoJSJ
    Inherits SGJSnet.BaseForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.JsJ_DS1 = New SGJSnet.JSJ_DS()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.g_dynamicCoeff = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicCoeff = New System.Windows.Forms.Label()
        Me.g_dynamicLoad = New DevExpress.XtraEditors.TextEdit()
        Me.L_dynamicLoad = New System.Windows.Forms.Label()
        Me.BtnStructCoff = New System.Windows.Forms.Button()
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.HeZhai_JSJ1 = New SGJSnet.HeZhai_JSJ()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Wind_JSJ1 = New SGJSnet.Wind_JSJ()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.Num_JSJ1 = New SGJSnet.Num_JSJ()
        Me.Frame7 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture1 = New DevExpress.XtraEditors.PictureEdit()
        Me.OkCancel1 = New SGJSnet.OkCancel()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleJM1 = New SGJSnet.frmSuportPoleJM()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.FrmSuportPoleDraw1 = New SGJSnet.frmSuportPoleDraw()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit44 = New DevExpress.XtraEditors.TextEdit()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label44 = New System.Windows.Forms.Label()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.g_dynamicCoeff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g_dynamicLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame7.SuspendLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TextEdit44.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JsJ_DS1
        '
        Me.JsJ_DS1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JsJ_DS1.Location = New System.Drawing.Point(5, 25)
        Me.JsJ_DS1.Name = "JsJ_DS1"
        Me.JsJ_DS1.Size = New System.Drawing.Size(309, 320)
        Me.JsJ_DS1.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Button1)
        Me.GroupControl1.Controls.Add(Me.JsJ_DS1)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(321, 350)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "脚手架搭设参数"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(193, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 23)
        Me.Button1.TabIndex = 90
        Me.Button1.Text = "脚手架常用尺寸"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.g_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.L_dynamicCoeff)
        Me.GroupControl3.Controls.Add(Me.g_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.L_dynamicLoad)
        Me.GroupControl3.Controls.Add(Me.BtnStructCoff)
        Me.GroupControl3.Controls.Add(Me.TextEdit41)
        Me.GroupControl3.Controls.Add(Me.Label52)
        Me.GroupControl3.Controls.Add(Me.HeZhai_JSJ1)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 5)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(320, 295)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "荷载参数"
        '
        'g_dynamicCoeff
        '
        Me.g_dynamicCoeff.EditValue = "1.35"
        Me.g_dynamicCoeff.EnterMoveNextControl = True
        Me.g_dynamicCoeff.Location = New System.Drawing.Point(206, 239)
        Me.g_dynamicCoeff.Name = "g_dynamicCoeff"
        Me.g_dynamicCoeff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicCoeff.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicCoeff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.EditMask = "f"
        Me.g_dynamicCoeff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicCoeff.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicCoeff.Size = New System.Drawing.Size(100, 18)
        Me.g_dynamicCoeff.TabIndex = 236
        Me.g_dynamicCoeff.ToolTip = "动力系数"
        '
        'L_dynamicCoeff
        '
        Me.L_dynamicCoeff.AutoSize = True
        Me.L_dynamicCoeff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicCoeff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicCoeff.Location = New System.Drawing.Point(12, 241)
        Me.L_dynamicCoeff.Name = "L_dynamicCoeff"
        Me.L_dynamicCoeff.Size = New System.Drawing.Size(53, 12)
        Me.L_dynamicCoeff.TabIndex = 237
        Me.L_dynamicCoeff.Text = "动力系数"
        '
        'g_dynamicLoad
        '
        Me.g_dynamicLoad.EditValue = My.Resources.Resource1.pkpmcn
        Me.g_dynamicLoad.EnterMoveNextControl = True
        Me.g_dynamicLoad.Location = New System.Drawing.Point(206, 214)
        Me.g_dynamicLoad.Name = "g_dynamicLoad"
        Me.g_dynamicLoad.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.g_dynamicLoad.Properties.Appearance.Options.UseFont = True
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatString = "#.00"
        Me.g_dynamicLoad.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.g_dynamicLoad.Properties.Mask.EditMask = "f"
        Me.g_dynamicLoad.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.g_dynamicLoad.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.g_dynamicLoad.Size = New System.Drawing.Size(100, 18)
        ToolTipTitleItem1.Text = "GB55023-2022施工脚手架通用规范"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "4.2.6 对于脚手架上的动力荷载，应将振动、冲击物体的自重乘以动力系数1.35后计入可变荷载标准值。"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.g_dynamicLoad.SuperTip = SuperToolTip1
        Me.g_dynamicLoad.TabIndex = 234
        '
        'L_dynamicLoad
        '
        Me.L_dynamicLoad.AutoSize = True
        Me.L_dynamicLoad.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.L_dynamicLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.L_dynamicLoad.Location = New System.Drawing.Point(11, 216)
        Me.L_dynamicLoad.Name = "L_dynamicLoad"
        Me.L_dynamicLoad.Size = New System.Drawing.Size(95, 12)
        Me.L_dynamicLoad.TabIndex = 235
        Me.L_dynamicLoad.Text = "动力荷载(kN/m2)"
        '
        'BtnStructCoff
        '
        Me.BtnStructCoff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStructCoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.BtnStructCoff.Location = New System.Drawing.Point(289, 184)
        Me.BtnStructCoff.Name = "BtnStructCoff"
        Me.BtnStructCoff.Size = New System.Drawing.Size(19, 23)
        Me.BtnStructCoff.TabIndex = 216
        Me.BtnStructCoff.Text = ".."
        Me.BtnStructCoff.UseVisualStyleBackColor = True
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(206, 188)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(84, 18)
        Me.TextEdit41.TabIndex = 106
        Me.TextEdit41.ToolTip = "结构重要性系数，参照选择的规范取值，一般为0.9～1.1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(11, 191)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 12)
        Me.Label52.TabIndex = 107
        Me.Label52.Text = "结构重要性系数"
        '
        'HeZhai_JSJ1
        '
        Me.HeZhai_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeZhai_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.HeZhai_JSJ1.Name = "HeZhai_JSJ1"
        Me.HeZhai_JSJ1.Size = New System.Drawing.Size(316, 164)
        Me.HeZhai_JSJ1.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Wind_JSJ1)
        Me.GroupControl2.Location = New System.Drawing.Point(329, 5)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(322, 559)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "风荷载参数"
        '
        'Wind_JSJ1
        '
        Me.Wind_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Wind_JSJ1.Name = "Wind_JSJ1"
        Me.Wind_JSJ1.Size = New System.Drawing.Size(308, 215)
        Me.Wind_JSJ1.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Num_JSJ1)
        Me.GroupControl5.Location = New System.Drawing.Point(5, 306)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(320, 258)
        Me.GroupControl5.TabIndex = 2
        Me.GroupControl5.Text = "杆件用量计算"
        '
        'Num_JSJ1
        '
        Me.Num_JSJ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_JSJ1.Location = New System.Drawing.Point(2, 26)
        Me.Num_JSJ1.Name = "Num_JSJ1"
        Me.Num_JSJ1.Size = New System.Drawing.Size(316, 78)
        Me.Num_JSJ1.TabIndex = 0
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.TextEdit2)
        Me.Frame7.Controls.Add(Me.TextEdit1)
        Me.Frame7.Controls.Add(Me.Label2)
        Me.Frame7.Controls.Add(Me.Label1)
        Me.Frame7.Location = New System.Drawing.Point(332, 5)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(319, 86)
        Me.Frame7.TabIndex = 1
        Me.Frame7.Text = "水平悬挑梁参数"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(223, 59)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit2.Properties.Mask.EditMask = "f"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit2.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit2.TabIndex = 1
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(223, 31)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit1.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "锚固长度(含阳台)(m)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "悬挑长度(m)"
        '
        'Picture1
        '
        Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Picture1.Location = New System.Drawing.Point(332, 323)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Properties.Appearance.Options.UseBackColor = True
        Me.Picture1.Properties.NullText = " "
        Me.Picture1.Size = New System.Drawing.Size(319, 241)
        Me.Picture1.TabIndex = 93
        '
        'OkCancel1
        '
        Me.OkCancel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkCancel1.Location = New System.Drawing.Point(670, 52)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.Size = New System.Drawing.Size(92, 122)
        Me.OkCancel1.TabIndex = 86
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TextEdit11)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl6.Controls.Add(Me.TextEdit9)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit12)
        Me.GroupControl6.Controls.Add(Me.Label21)
        Me.GroupControl6.Controls.Add(Me.Label22)
        Me.GroupControl6.Controls.Add(Me.TextEdit10)
        Me.GroupControl6.Controls.Add(Me.SpinEdit1)
        Me.GroupControl6.Controls.Add(Me.PopupContainerEdit1)
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl6.Controls.Add(Me.TextEdit8)
        Me.GroupControl6.Controls.Add(Me.Label20)
        Me.GroupControl6.Controls.Add(Me.CheckEdit2)
        Me.GroupControl6.Controls.Add(Me.CheckEdit1)
        Me.GroupControl6.Controls.Add(Me.Label19)
        Me.GroupControl6.Controls.Add(Me.Label17)
        Me.GroupControl6.Location = New System.Drawing.Point(332, 97)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(319, 220)
        Me.GroupControl6.TabIndex = 2
        Me.GroupControl6.Text = "支杆或拉绳布置"
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.Enabled = False
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(223, 138)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 8
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Enabled = False
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(128, 111)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit2.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(94, 18)
        Me.PopupContainerEdit2.TabIndex = 6
        Me.PopupContainerEdit2.ToolTip = "支杆材料"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.FrmSuportPoleJM1)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(670, 414)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(310, 191)
        Me.PopupContainerControl2.TabIndex = 92
        '
        'FrmSuportPoleJM1
        '
        Me.FrmSuportPoleJM1.BackColor = System.Drawing.SystemColors.Window
        Me.FrmSuportPoleJM1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmSuportPoleJM1.Location = New System.Drawing.Point(2, 3)
        Me.FrmSuportPoleJM1.Name = "FrmSuportPoleJM1"
        Me.FrmSuportPoleJM1.Size = New System.Drawing.Size(306, 182)
        Me.FrmSuportPoleJM1.TabIndex = 0
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit9.Enabled = False
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(223, 165)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit9.Properties.Mask.EditMask = "f"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit9.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit9.TabIndex = 9
        '
        'ComboBoxEdit12
        '
        Me.ComboBoxEdit12.EditValue = "共点"
        Me.ComboBoxEdit12.Enabled = False
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(223, 111)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit12.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"共点", "平行"})
        Me.ComboBoxEdit12.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit12.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(10, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 12)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "支撑间距(m)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(10, 195)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "支撑数量"
        '
        'TextEdit10
        '
        Me.TextEdit10.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit10.Enabled = False
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(223, 84)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit10.Properties.Mask.EditMask = "f"
        Me.TextEdit10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit10.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit10.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit10.TabIndex = 4
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Enabled = False
        Me.SpinEdit1.Location = New System.Drawing.Point(223, 192)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit1.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = "d"
        Me.SpinEdit1.Size = New System.Drawing.Size(79, 18)
        Me.SpinEdit1.TabIndex = 10
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.Enabled = False
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(128, 57)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.PopupContainerEdit1.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(94, 18)
        Me.PopupContainerEdit1.TabIndex = 2
        Me.PopupContainerEdit1.ToolTip = "钢绳材料"
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.FrmSuportPoleDraw1)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(672, 169)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(315, 239)
        Me.PopupContainerControl1.TabIndex = 91
        '
        'FrmSuportPoleDraw1
        '
        Me.FrmSuportPoleDraw1.BackColor = System.Drawing.Color.White
        Me.FrmSuportPoleDraw1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmSuportPoleDraw1.Location = New System.Drawing.Point(4, 4)
        Me.FrmSuportPoleDraw1.Name = "FrmSuportPoleDraw1"
        Me.FrmSuportPoleDraw1.Size = New System.Drawing.Size(308, 231)
        Me.FrmSuportPoleDraw1.TabIndex = 91
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "共点"
        Me.ComboBoxEdit11.Enabled = False
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(223, 57)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"共点", "平行"})
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit11.TabIndex = 3
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(223, 30)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit8.Properties.Mask.EditMask = "f"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit8.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit8.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(10, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(155, 12)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "下部支点与墙支点的距离(m)"
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(10, 111)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit2.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Caption = "下部是否布置支杆"
        Me.CheckEdit2.Size = New System.Drawing.Size(177, 19)
        Me.CheckEdit2.TabIndex = 5
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 57)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "上部是否布置钢绳"
        Me.CheckEdit1.Size = New System.Drawing.Size(142, 19)
        Me.CheckEdit1.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(10, 87)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(167, 12)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "上部拉绳点与墙支点的距离(m)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(10, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 12)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "第一道支撑与墙的距离(m)"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(3, 12)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(665, 593)
        Me.XtraTabControl2.TabIndex = 87
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage3.Controls.Add(Me.Picture1)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage3.Controls.Add(Me.Frame7)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(660, 567)
        Me.XtraTabPage3.Text = "脚手架参数"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TextEdit44)
        Me.GroupControl4.Controls.Add(Me.Label55)
        Me.GroupControl4.Controls.Add(Me.TextEdit14)
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.TextEdit13)
        Me.GroupControl4.Controls.Add(Me.Label25)
        Me.GroupControl4.Controls.Add(Me.TextEdit12)
        Me.GroupControl4.Controls.Add(Me.Label24)
        Me.GroupControl4.Controls.Add(Me.TextEdit7)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit9)
        Me.GroupControl4.Controls.Add(Me.Label16)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Location = New System.Drawing.Point(5, 361)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(321, 203)
        Me.GroupControl4.TabIndex = 94
        Me.GroupControl4.Text = "支点参数"
        '
        'TextEdit44
        '
        Me.TextEdit44.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit44.Enabled = False
        Me.TextEdit44.EnterMoveNextControl = True
        Me.TextEdit44.Location = New System.Drawing.Point(182, 74)
        Me.TextEdit44.Name = "TextEdit44"
        Me.TextEdit44.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit44.Properties.Appearance.Options.UseFont = True
        Me.TextEdit44.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit44.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit44.Properties.Mask.EditMask = "f"
        Me.TextEdit44.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit44.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit44.Size = New System.Drawing.Size(125, 18)
        Me.TextEdit44.TabIndex = 78
        Me.TextEdit44.ToolTip = "U型钢筋直径"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(10, 77)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 12)
        Me.Label55.TabIndex = 77
        Me.Label55.Text = "U型钢筋直径(mm)"
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit14.EnterMoveNextControl = True
        Me.TextEdit14.Location = New System.Drawing.Point(183, 176)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit14.Size = New System.Drawing.Size(125, 18)
        Me.TextEdit14.TabIndex = 74
        Me.TextEdit14.ToolTip = "拉环个数或螺栓对数"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(12, 179)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 12)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "拉环个数/螺栓对数"
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(183, 150)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit13.Properties.Mask.EditMask = "f"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit13.Size = New System.Drawing.Size(125, 18)
        Me.TextEdit13.TabIndex = 72
        Me.TextEdit13.ToolTip = "保护层厚度"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(12, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 12)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "保护层厚度(mm)"
        '
        'TextEdit12
        '
        Me.TextEdit12.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(183, 124)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit12.Properties.Mask.EditMask = "f"
        Me.TextEdit12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit12.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit12.Size = New System.Drawing.Size(125, 18)
        Me.TextEdit12.TabIndex = 70
        Me.TextEdit12.ToolTip = "楼板厚度"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(12, 127)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 69
        Me.Label24.Text = "楼板厚度(mm)"
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(183, 98)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit7.Properties.Mask.EditMask = "f"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit7.Size = New System.Drawing.Size(125, 18)
        Me.TextEdit7.TabIndex = 15
        Me.TextEdit7.ToolTip = "连接螺栓直径"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "C15"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(182, 50)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(125, 18)
        Me.ComboBoxEdit10.TabIndex = 14
        Me.ComboBoxEdit10.ToolTip = "楼板混凝土号"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "螺栓连接"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(182, 27)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"螺栓连接", "U型钢筋拉环"})
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(125, 18)
        Me.ComboBoxEdit9.TabIndex = 12
        Me.ComboBoxEdit9.ToolTip = "水平支撑梁与楼板连接方式"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "楼板混凝土号"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(11, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "连接螺栓直径(mm)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 12)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "水平支撑梁与楼板连接"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(660, 567)
        Me.XtraTabPage4.Text = "荷载参数"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit1)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 730)
        Me.Panel1.TabIndex = 88
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(671, 22)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 29)
        Me.SimpleButton2.TabIndex = 143
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "施工脚手架通用规范GB55023-2022"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(333, 9)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"建筑施工脚手架安全技术统一标准GB51210-2016", "建筑施工扣件式钢管脚手架安全技术规范JGJ130-2011", "施工脚手架通用规范GB55023-2022", "建筑施工扣件式钢管脚手架安全技术标准T/CECS699-2020"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(331, 18)
        Me.ComboBoxEdit1.TabIndex = 140
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(270, 14)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 139
        Me.Label44.Text = "规范选择"
        '
        'frmGGXuanTiaoJSJ
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(935, 730)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGGXuanTiaoJSJ"
        Me.Text = "钢管悬挑脚手架计算"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.g_dynamicCoeff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g_dynamicLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.TextEdit44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Frame7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OkCancel1 As SGJSnet.OkCancel
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Picture1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents JsJ_DS1 As SGJSnet.JSJ_DS
    Public WithEvents HeZhai_JSJ1 As SGJSnet.HeZhai_JSJ
    Public WithEvents Wind_JSJ1 As SGJSnet.Wind_JSJ
    Public WithEvents Num_JSJ1 As SGJSnet.Num_JSJ
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSuportPoleDraw1 As SGJSnet.frmSuportPoleDraw
    Public WithEvents FrmSuportPoleJM1 As SGJSnet.frmSuportPoleJM
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Public WithEvents g_dynamicCoeff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents L_dynamicCoeff As System.Windows.Forms.Label
    Public WithEvents g_dynamicLoad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents L_dynamicLoad As System.Windows.Forms.Label
    Public WithEvents TextEdit44 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label55 As System.Windows.Forms.Label
End Class
