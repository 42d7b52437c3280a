<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeZai_DJ
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(216, 7)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonEdit1.Properties.Appearance.Options.UseFont = True
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.Mask.EditMask = "f"
        Me.ButtonEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ButtonEdit1.Size = New System.Drawing.Size(79, 18)
        Me.ButtonEdit1.TabIndex = 62
        Me.ButtonEdit1.ToolTip = "地基承载力特征值"
        '
        'PopupContainerEdit2
        '
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(216, 65)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PopupContainerEdit2.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PopupContainerEdit2.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit2.Properties.Mask.EditMask = "f"
        Me.PopupContainerEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PopupContainerEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(79, 18)
        Me.PopupContainerEdit2.TabIndex = 64
        Me.PopupContainerEdit2.ToolTip = "地基承载力降低系数"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(8, 68)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(113, 12)
        Me.Label42.TabIndex = 67
        Me.Label42.Text = "地基承载力降低系数"
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(216, 36)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit11.Properties.Mask.EditMask = "f"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit11.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit11.TabIndex = 63
        Me.TextEdit11.ToolTip = "基础底面扩展面积"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(8, 39)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(125, 12)
        Me.Label43.TabIndex = 66
        Me.Label43.Text = "基础底面扩展面积(m2)"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(8, 10)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(143, 12)
        Me.Label44.TabIndex = 65
        Me.Label44.Text = "地基承载力特征值(kN/m2)"
        '
        'HeZai_DJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ButtonEdit1)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Name = "HeZai_DJ"
        Me.Size = New System.Drawing.Size(309, 97)
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label

End Class
