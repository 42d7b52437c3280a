<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectBookOut
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lstSelected = New DevExpress.XtraEditors.ListBoxControl
        Me.lstSelect = New DevExpress.XtraEditors.ListBoxControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.lstSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(757, 643)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(102, 39)
        Me.SimpleButton2.TabIndex = 11
        Me.SimpleButton2.Text = "结束"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Location = New System.Drawing.Point(631, 643)
        Me.SimpleButton1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(102, 39)
        Me.SimpleButton1.TabIndex = 10
        Me.SimpleButton1.Text = "继续"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lstSelected)
        Me.GroupControl1.Controls.Add(Me.lstSelect)
        Me.GroupControl1.Controls.Add(Me.SimpleButton6)
        Me.GroupControl1.Controls.Add(Me.SimpleButton5)
        Me.GroupControl1.Controls.Add(Me.SimpleButton4)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Location = New System.Drawing.Point(17, 18)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(842, 605)
        Me.GroupControl1.TabIndex = 94
        Me.GroupControl1.Text = "选择计算书(*.docx)   (注：本版本只支持docx文件)"
        '
        'lstSelected
        '
        Me.lstSelected.Location = New System.Drawing.Point(464, 48)
        Me.lstSelected.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lstSelected.Name = "lstSelected"
        Me.lstSelected.Size = New System.Drawing.Size(363, 545)
        Me.lstSelected.TabIndex = 0
        '
        'lstSelect
        '
        Me.lstSelect.Location = New System.Drawing.Point(16, 48)
        Me.lstSelect.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lstSelect.Name = "lstSelect"
        Me.lstSelect.Size = New System.Drawing.Size(363, 545)
        Me.lstSelect.TabIndex = 0
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(393, 364)
        Me.SimpleButton6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(58, 39)
        Me.SimpleButton6.TabIndex = 10
        Me.SimpleButton6.Text = "<<"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(393, 315)
        Me.SimpleButton5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(58, 39)
        Me.SimpleButton5.TabIndex = 10
        Me.SimpleButton5.Text = "<"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(393, 268)
        Me.SimpleButton4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(58, 39)
        Me.SimpleButton4.TabIndex = 10
        Me.SimpleButton4.Text = ">>"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(393, 218)
        Me.SimpleButton3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(58, 39)
        Me.SimpleButton3.TabIndex = 10
        Me.SimpleButton3.Text = ">"
        '
        'frmSelectBookOut
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(876, 702)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSelectBookOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择要插入方案的计算书"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.lstSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstSelect As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lstSelected As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
End Class
