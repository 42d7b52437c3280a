<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDJSG_HWXF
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOutPut = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCal = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.l_c = New System.Windows.Forms.Label()
        Me.f_c = New System.Windows.Forms.Label()
        Me.p_c = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lx = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.v_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.d_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lmd_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ts_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.q_c = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.lx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.d_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lmd_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.q_c.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 229)
        Me.Panel1.TabIndex = 1
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Location = New System.Drawing.Point(411, 188)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(77, 26)
        Me.cmdExit.TabIndex = 176
        Me.cmdExit.Text = "退出"
        '
        'cmdOutPut
        '
        Me.cmdOutPut.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdOutPut.Appearance.Options.UseFont = True
        Me.cmdOutPut.Location = New System.Drawing.Point(411, 154)
        Me.cmdOutPut.Name = "cmdOutPut"
        Me.cmdOutPut.Size = New System.Drawing.Size(77, 26)
        Me.cmdOutPut.TabIndex = 175
        Me.cmdOutPut.Text = "输出"
        '
        'cmdCal
        '
        Me.cmdCal.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmdCal.Appearance.Options.UseFont = True
        Me.cmdCal.Location = New System.Drawing.Point(411, 120)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.Size = New System.Drawing.Size(77, 26)
        Me.cmdCal.TabIndex = 174
        Me.cmdCal.Text = "计算"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.l_c)
        Me.PanelControl2.Controls.Add(Me.f_c)
        Me.PanelControl2.Controls.Add(Me.p_c)
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.PanelControl2.Controls.Add(Me.Label8)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 120)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(370, 95)
        Me.PanelControl2.TabIndex = 1
        '
        'l_c
        '
        Me.l_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.l_c.ForeColor = System.Drawing.Color.Blue
        Me.l_c.Location = New System.Drawing.Point(141, 65)
        Me.l_c.Name = "l_c"
        Me.l_c.Size = New System.Drawing.Size(209, 21)
        Me.l_c.TabIndex = 178
        '
        'f_c
        '
        Me.f_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.f_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.f_c.ForeColor = System.Drawing.Color.Blue
        Me.f_c.Location = New System.Drawing.Point(141, 38)
        Me.f_c.Name = "f_c"
        Me.f_c.Size = New System.Drawing.Size(209, 21)
        Me.f_c.TabIndex = 176
        '
        'p_c
        '
        Me.p_c.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_c.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.p_c.ForeColor = System.Drawing.Color.Blue
        Me.p_c.Location = New System.Drawing.Point(141, 11)
        Me.p_c.Name = "p_c"
        Me.p_c.Size = New System.Drawing.Size(209, 21)
        Me.p_c.TabIndex = 177
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(12, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 175
        Me.Label7.Text = "电阻丝长度(cm)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 12)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "辐射器表面积(m2)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(12, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 12)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = "辐射器功率(W)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lx)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.v_c)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.d_c)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.lmd_c)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.ts_c)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.q_c)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(489, 102)
        Me.PanelControl1.TabIndex = 0
        '
        'lx
        '
        Me.lx.EditValue = My.Resources.Resource1.pkpmcn
        Me.lx.Location = New System.Drawing.Point(376, 40)
        Me.lx.Name = "lx"
        Me.lx.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lx.Properties.Appearance.Options.UseFont = True
        Me.lx.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lx.Properties.Items.AddRange(New Object() {"铁铬铝电阻丝", "镍铬电阻丝"})
        Me.lx.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.lx.Size = New System.Drawing.Size(100, 18)
        Me.lx.TabIndex = 199
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(277, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 198
        Me.Label6.Text = "电阻丝类型"
        '
        'v_c
        '
        Me.v_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.v_c.EnterMoveNextControl = True
        Me.v_c.Location = New System.Drawing.Point(376, 67)
        Me.v_c.Name = "v_c"
        Me.v_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.v_c.Properties.Appearance.Options.UseFont = True
        Me.v_c.Properties.Mask.EditMask = "f"
        Me.v_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.v_c.Size = New System.Drawing.Size(100, 18)
        Me.v_c.TabIndex = 197
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(277, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "电源电压(V)"
        '
        'd_c
        '
        Me.d_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.d_c.EnterMoveNextControl = True
        Me.d_c.Location = New System.Drawing.Point(376, 13)
        Me.d_c.Name = "d_c"
        Me.d_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.d_c.Properties.Appearance.Options.UseFont = True
        Me.d_c.Properties.Mask.EditMask = "f"
        Me.d_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.d_c.Size = New System.Drawing.Size(100, 18)
        Me.d_c.TabIndex = 195
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(277, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 194
        Me.Label4.Text = "电阻丝直径(cm)"
        '
        'lmd_c
        '
        Me.lmd_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.lmd_c.EnterMoveNextControl = True
        Me.lmd_c.Location = New System.Drawing.Point(172, 67)
        Me.lmd_c.Name = "lmd_c"
        Me.lmd_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lmd_c.Properties.Appearance.Options.UseFont = True
        Me.lmd_c.Properties.Mask.EditMask = "f"
        Me.lmd_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.lmd_c.Size = New System.Drawing.Size(100, 18)
        Me.lmd_c.TabIndex = 193
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 12)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "吸收红外线最大峰波长(um)"
        '
        'ts_c
        '
        Me.ts_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.ts_c.EnterMoveNextControl = True
        Me.ts_c.Location = New System.Drawing.Point(172, 40)
        Me.ts_c.Name = "ts_c"
        Me.ts_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ts_c.Properties.Appearance.Options.UseFont = True
        Me.ts_c.Properties.Mask.EditMask = "f"
        Me.ts_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ts_c.Size = New System.Drawing.Size(100, 18)
        Me.ts_c.TabIndex = 191
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "砼表面温度(℃)"
        '
        'q_c
        '
        Me.q_c.EditValue = My.Resources.Resource1.pkpmcn
        Me.q_c.EnterMoveNextControl = True
        Me.q_c.Location = New System.Drawing.Point(172, 13)
        Me.q_c.Name = "q_c"
        Me.q_c.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.q_c.Properties.Appearance.Options.UseFont = True
        Me.q_c.Properties.Mask.EditMask = "f"
        Me.q_c.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.q_c.Size = New System.Drawing.Size(100, 18)
        Me.q_c.TabIndex = 189
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "砼加热养护所需热量"
        '
        'frmDJSG_HWXF
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 229)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDJSG_HWXF"
        Me.Text = "远红外线法养护热工计算"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.lx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.d_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lmd_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ts_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.q_c.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents d_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lmd_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ts_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents q_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents v_c As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lx As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents l_c As System.Windows.Forms.Label
    Friend WithEvents f_c As System.Windows.Forms.Label
    Friend WithEvents p_c As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOutPut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCal As DevExpress.XtraEditors.SimpleButton
End Class
