<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_DJJR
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
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.p3_c = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.p2_c = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.p1_c = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.h_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.b_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.r_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.d_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.u_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.v_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.qz_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.h_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.d_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.u_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qz_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(562, 259)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(458, 215)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 192
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(458, 182)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 191
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(458, 150)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 190
        Me.cmdCal.Text = "计算"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.p3_c)
        Me.PanelControl2.Controls.Add(Me.Label12)
        Me.PanelControl2.Controls.Add(Me.p2_c)
        Me.PanelControl2.Controls.Add(Me.Label10)
        Me.PanelControl2.Controls.Add(Me.p1_c)
        Me.PanelControl2.Controls.Add(Me.Label14)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 145)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(426, 103)
        Me.PanelControl2.TabIndex = 189
        '
        'p3_c
        '
        Me.p3_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p3_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p3_c.ForeColor = System.Drawing.Color.Blue
        Me.p3_c.Location = New System.Drawing.Point(206, 71)
        Me.p3_c.Name = "p3_c"
        Me.p3_c.Size = New System.Drawing.Size(206, 21)
        Me.p3_c.TabIndex = 192
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(8, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(191, 12)
        Me.Label12.TabIndex = 191
        Me.Label12.Text = "加热每立方米混凝土使用的功率(W)"
        '
        'p2_c
        '
        Me.p2_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p2_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p2_c.ForeColor = System.Drawing.Color.Blue
        Me.p2_c.Location = New System.Drawing.Point(206, 42)
        Me.p2_c.Name = "p2_c"
        Me.p2_c.Size = New System.Drawing.Size(206, 21)
        Me.p2_c.TabIndex = 190
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 12)
        Me.Label10.TabIndex = 189
        Me.Label10.Text = "电器设备的电功率(W)"
        '
        'p1_c
        '
        Me.p1_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p1_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p1_c.ForeColor = System.Drawing.Color.Blue
        Me.p1_c.Location = New System.Drawing.Point(206, 13)
        Me.p1_c.Name = "p1_c"
        Me.p1_c.Size = New System.Drawing.Size(206, 21)
        Me.p1_c.TabIndex = 188
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 12)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "所需电触(W)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.h_c)
        Me.PanelControl1.Controls.Add(Me.Label8)
        Me.PanelControl1.Controls.Add(Me.b_c)
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.r_c)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.d_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.u_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.v_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.t_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.qz_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(538, 127)
        Me.PanelControl1.TabIndex = 2
        '
        'h_c
        '
        Me.h_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.h_c.EnterMoveNextControl = True
        Me.h_c.Location = New System.Drawing.Point(423, 94)
        Me.h_c.Name = "h_c"
        Me.h_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.h_c.Properties.Appearance.Options.UseFont = True
        Me.h_c.Properties.Mask.EditMask = "f"
        Me.h_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.h_c.Size = New System.Drawing.Size(100, 18)
        Me.h_c.TabIndex = 197
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(289, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 12)
        Me.Label8.TabIndex = 196
        Me.Label8.Text = "电极组中同极间距(m)"
        '
        'b_c
        '
        Me.b_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.b_c.EnterMoveNextControl = True
        Me.b_c.Location = New System.Drawing.Point(423, 67)
        Me.b_c.Name = "b_c"
        Me.b_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.b_c.Properties.Appearance.Options.UseFont = True
        Me.b_c.Properties.Mask.EditMask = "f"
        Me.b_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.b_c.Size = New System.Drawing.Size(100, 18)
        Me.b_c.TabIndex = 195
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(289, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 12)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "各电极组间距(m)"
        '
        'r_c
        '
        Me.r_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.r_c.EnterMoveNextControl = True
        Me.r_c.Location = New System.Drawing.Point(423, 40)
        Me.r_c.Name = "r_c"
        Me.r_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.r_c.Properties.Appearance.Options.UseFont = True
        Me.r_c.Properties.Mask.EditMask = "f"
        Me.r_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.r_c.Size = New System.Drawing.Size(100, 18)
        Me.r_c.TabIndex = 193
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(289, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 192
        Me.Label6.Text = "比电阻(r/cm)"
        '
        'd_c
        '
        Me.d_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.d_c.EnterMoveNextControl = True
        Me.d_c.Location = New System.Drawing.Point(423, 13)
        Me.d_c.Name = "d_c"
        Me.d_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.d_c.Properties.Appearance.Options.UseFont = True
        Me.d_c.Properties.Mask.EditMask = "f"
        Me.d_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.d_c.Size = New System.Drawing.Size(100, 18)
        Me.d_c.TabIndex = 191
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(289, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "电极直径(m)"
        '
        'u_c
        '
        Me.u_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.u_c.EnterMoveNextControl = True
        Me.u_c.Location = New System.Drawing.Point(174, 94)
        Me.u_c.Name = "u_c"
        Me.u_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.u_c.Properties.Appearance.Options.UseFont = True
        Me.u_c.Properties.Mask.EditMask = "f"
        Me.u_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.u_c.Size = New System.Drawing.Size(100, 18)
        Me.u_c.TabIndex = 189
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "电源电压(v)"
        '
        'v_c
        '
        Me.v_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v_c.EnterMoveNextControl = True
        Me.v_c.Location = New System.Drawing.Point(174, 67)
        Me.v_c.Name = "v_c"
        Me.v_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v_c.Properties.Appearance.Options.UseFont = True
        Me.v_c.Properties.Mask.EditMask = "f"
        Me.v_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v_c.Size = New System.Drawing.Size(100, 18)
        Me.v_c.TabIndex = 187
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "加热混凝土体积(m3)"
        '
        't_c
        '
        Me.t_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.t_c.EnterMoveNextControl = True
        Me.t_c.Location = New System.Drawing.Point(174, 40)
        Me.t_c.Name = "t_c"
        Me.t_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.t_c.Properties.Appearance.Options.UseFont = True
        Me.t_c.Properties.Mask.EditMask = "f"
        Me.t_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.t_c.Size = New System.Drawing.Size(100, 18)
        Me.t_c.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 12)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "混凝土加热养护所需时间(h)"
        '
        'qz_c
        '
        Me.qz_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.qz_c.EnterMoveNextControl = True
        Me.qz_c.Location = New System.Drawing.Point(174, 13)
        Me.qz_c.Name = "qz_c"
        Me.qz_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.qz_c.Properties.Appearance.Options.UseFont = True
        Me.qz_c.Properties.Mask.EditMask = "f"
        Me.qz_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.qz_c.Size = New System.Drawing.Size(100, 18)
        Me.qz_c.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 12)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "混凝土加热养护所需热量(kJ)"
        '
        'frmDJSG_DJJR
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 259)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_DJJR"
        Me.Text = "电极加热法热工计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.h_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.d_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.u_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qz_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents d_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents u_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents v_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents t_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents qz_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents h_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents b_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents r_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents p1_c As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents p3_c As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents p2_c As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
End Class
