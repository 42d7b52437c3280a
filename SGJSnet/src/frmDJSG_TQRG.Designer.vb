<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_TQRG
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOutPut = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.n_c = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.w_c = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.kp_c = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.r_c = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.th_c = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.tq_c = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.ap_c = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.tk_c = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.qh_c = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.kp_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.th_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tq_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ap_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qh_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmdOutPut)
        Me.Panel1.Controls.Add(Me.cmdCal)
        Me.Panel1.Controls.Add(Me.PanelControl2)
        Me.Panel1.Controls.Add(Me.PanelControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(502, 262)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(397, 215)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 176
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(397, 183)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 175
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(397, 151)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 174
        Me.cmdCal.Text = "计算"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.n_c)
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.PanelControl2.Controls.Add(Me.w_c)
        Me.PanelControl2.Controls.Add(Me.Label59)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 146)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(348, 103)
        Me.PanelControl2.TabIndex = 2
        '
        'n_c
        '
        Me.n_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.n_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.n_c.ForeColor = System.Drawing.Color.Blue
        Me.n_c.Location = New System.Drawing.Point(102, 55)
        Me.n_c.Name = "n_c"
        Me.n_c.Size = New System.Drawing.Size(230, 21)
        Me.n_c.TabIndex = 194
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(13, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "预留孔数(n)"
        '
        'w_c
        '
        Me.w_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.w_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.w_c.ForeColor = System.Drawing.Color.Blue
        Me.w_c.Location = New System.Drawing.Point(102, 26)
        Me.w_c.Name = "w_c"
        Me.w_c.Size = New System.Drawing.Size(230, 21)
        Me.w_c.TabIndex = 192
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(13, 27)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(77, 12)
        Me.Label59.TabIndex = 191
        Me.Label59.Text = "蒸气用量(kg)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.kp_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.r_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.th_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.tq_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Controls.Add(Me.ap_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.tk_c)
        Me.PanelControl1.Controls.Add(Me.Label12)
        Me.PanelControl1.Controls.Add(Me.qh_c)
        Me.PanelControl1.Controls.Add(Me.Label14)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(478, 128)
        Me.PanelControl1.TabIndex = 1
        '
        'kp_c
        '
        Me.kp_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.kp_c.EnterMoveNextControl = True
        Me.kp_c.Location = New System.Drawing.Point(177, 94)
        Me.kp_c.Name = "kp_c"
        Me.kp_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.kp_c.Properties.Appearance.Options.UseFont = True
        Me.kp_c.Properties.Mask.EditMask = "f"
        Me.kp_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.kp_c.Size = New System.Drawing.Size(285, 18)
        Me.kp_c.TabIndex = 203
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 12)
        Me.Label5.TabIndex = 202
        Me.Label5.Text = "混凝土围壁传热系数(W/m.K)"
        '
        'r_c
        '
        Me.r_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.r_c.EnterMoveNextControl = True
        Me.r_c.Location = New System.Drawing.Point(362, 67)
        Me.r_c.Name = "r_c"
        Me.r_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.r_c.Properties.Appearance.Options.UseFont = True
        Me.r_c.Properties.Mask.EditMask = "f"
        Me.r_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.r_c.Size = New System.Drawing.Size(100, 18)
        Me.r_c.TabIndex = 201
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(257, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 12)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "孔道直径(m)"
        '
        'th_c
        '
        Me.th_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.th_c.EnterMoveNextControl = True
        Me.th_c.Location = New System.Drawing.Point(151, 67)
        Me.th_c.Name = "th_c"
        Me.th_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.th_c.Properties.Appearance.Options.UseFont = True
        Me.th_c.Properties.Mask.EditMask = "f"
        Me.th_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.th_c.Size = New System.Drawing.Size(100, 18)
        Me.th_c.TabIndex = 199
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 12)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "混凝土等温加热温度(℃)"
        '
        'tq_c
        '
        Me.tq_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tq_c.EnterMoveNextControl = True
        Me.tq_c.Location = New System.Drawing.Point(362, 40)
        Me.tq_c.Name = "tq_c"
        Me.tq_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tq_c.Properties.Appearance.Options.UseFont = True
        Me.tq_c.Properties.Mask.EditMask = "f"
        Me.tq_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.tq_c.Size = New System.Drawing.Size(100, 18)
        Me.tq_c.TabIndex = 197
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(257, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "室外大气温度(℃)"
        '
        'ap_c
        '
        Me.ap_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ap_c.EnterMoveNextControl = True
        Me.ap_c.Location = New System.Drawing.Point(151, 40)
        Me.ap_c.Name = "ap_c"
        Me.ap_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ap_c.Properties.Appearance.Options.UseFont = True
        Me.ap_c.Properties.Mask.EditMask = "f"
        Me.ap_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.ap_c.Size = New System.Drawing.Size(100, 18)
        Me.ap_c.TabIndex = 195
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 12)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "混凝土围壁面积(m2)"
        '
        'tk_c
        '
        Me.tk_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.tk_c.EnterMoveNextControl = True
        Me.tk_c.Location = New System.Drawing.Point(362, 13)
        Me.tk_c.Name = "tk_c"
        Me.tk_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.tk_c.Properties.Appearance.Options.UseFont = True
        Me.tk_c.Properties.Mask.EditMask = "f"
        Me.tk_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.tk_c.Size = New System.Drawing.Size(100, 18)
        Me.tk_c.TabIndex = 193
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(257, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 192
        Me.Label12.Text = "蒸汽温度(℃)"
        '
        'qh_c
        '
        Me.qh_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.qh_c.EnterMoveNextControl = True
        Me.qh_c.Location = New System.Drawing.Point(151, 13)
        Me.qh_c.Name = "qh_c"
        Me.qh_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.qh_c.Properties.Appearance.Options.UseFont = True
        Me.qh_c.Properties.Mask.EditMask = "f"
        Me.qh_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.[Numeric]
        Me.qh_c.Size = New System.Drawing.Size(100, 18)
        Me.qh_c.TabIndex = 191
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(125, 12)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "混凝土养护总热量(kJ)"
        '
        'frmDJSG_TQRG
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 262)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_TQRG"
        Me.Text = "混凝土蒸汽法热工计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.kp_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.th_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tq_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ap_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qh_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents kp_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents r_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents th_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents tq_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ap_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents tk_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents qh_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents n_c As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents w_c As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
End Class
