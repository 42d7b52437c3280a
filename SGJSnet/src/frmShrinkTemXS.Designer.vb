<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShrinkTemXS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShrinkTemXS))
        Me.AxCell1 = New AxCELL50Lib.AxCell()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lbShow = New DevExpress.XtraEditors.LabelControl()
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxCell1
        '
        Me.AxCell1.Enabled = True
        Me.AxCell1.Location = New System.Drawing.Point(12, 47)
        Me.AxCell1.Name = "AxCell1"
        Me.AxCell1.OcxState = CType(resources.GetObject("AxCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCell1.Size = New System.Drawing.Size(680, 491)
        Me.AxCell1.TabIndex = 23
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(80, 12)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "自然状态下"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "加热状态下")})
        Me.RadioGroup1.Size = New System.Drawing.Size(301, 26)
        Me.RadioGroup1.TabIndex = 24
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(12, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "硬化方式"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(615, 13)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(77, 25)
        Me.SimpleButton2.TabIndex = 319
        Me.SimpleButton2.Text = "取消"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(507, 13)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(77, 25)
        Me.SimpleButton1.TabIndex = 318
        Me.SimpleButton1.Text = "确定"
        '
        'lbShow
        '
        Me.lbShow.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lbShow.Location = New System.Drawing.Point(12, 544)
        Me.lbShow.Name = "lbShow"
        Me.lbShow.Size = New System.Drawing.Size(680, 19)
        Me.lbShow.TabIndex = 320
        '
        'frmShrinkTemXS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(705, 567)
        Me.Controls.Add(Me.lbShow)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.RadioGroup1)
        Me.Controls.Add(Me.AxCell1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.LookAndFeel.SkinName = "Office 2007 Pink"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShrinkTemXS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "混凝土收缩变形不同条件影响修正系数"
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxCell1 As AxCELL50Lib.AxCell
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents lbShow As DevExpress.XtraEditors.LabelControl
End Class
