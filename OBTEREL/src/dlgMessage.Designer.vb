<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMessage
    Inherits DevExpress.XtraEditors.XtraForm

    'Visual Basic 窗体重写 Dispose 方法，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Visual Basic 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Visual Basic 窗体设计器所必需的
    '可以使用 Visual Basic 窗体设计器修改它。 不要使用代码编辑器
    '修改它。
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents picAvi As System.Windows.Forms.PictureBox
    Public WithEvents lblPrompt As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picAvi = New System.Windows.Forms.PictureBox()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.pg = New System.Windows.Forms.ProgressBar()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.picAvi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picAvi
        '
        Me.picAvi.BackColor = System.Drawing.Color.Transparent
        Me.picAvi.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAvi.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picAvi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picAvi.Location = New System.Drawing.Point(8, 4)
        Me.picAvi.Name = "picAvi"
        Me.picAvi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAvi.Size = New System.Drawing.Size(57, 49)
        Me.picAvi.TabIndex = 1
        Me.picAvi.TabStop = False
        '
        'lblPrompt
        '
        Me.lblPrompt.BackColor = System.Drawing.Color.Transparent
        Me.lblPrompt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrompt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.ForeColor = System.Drawing.Color.Blue
        Me.lblPrompt.Location = New System.Drawing.Point(71, 24)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrompt.Size = New System.Drawing.Size(241, 27)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "正在组织数据，请稍候．．．"
        '
        'pg
        '
        Me.pg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pg.Location = New System.Drawing.Point(0, 54)
        Me.pg.Name = "pg"
        Me.pg.Size = New System.Drawing.Size(312, 9)
        Me.pg.TabIndex = 2
        Me.pg.Visible = False
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(229, 4)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(100, 96)
        Me.PictureEdit1.TabIndex = 3
        '
        'dlgMessage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(312, 63)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.pg)
        Me.Controls.Add(Me.picAvi)
        Me.Controls.Add(Me.lblPrompt)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMessage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picAvi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pg As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
End Class
