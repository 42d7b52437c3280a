<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefault
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl()
        Me.pbBackground = New DevExpress.XtraEditors.PictureEdit()
        Me.pbNote = New DevExpress.XtraEditors.PictureEdit()
        Me.pbLS = New DevExpress.XtraEditors.PictureEdit()
        Me.pbGJZJ = New DevExpress.XtraEditors.PictureEdit()
        Me.pbJPS = New DevExpress.XtraEditors.PictureEdit()
        Me.pbDZ = New DevExpress.XtraEditors.PictureEdit()
        Me.pbHNT = New DevExpress.XtraEditors.PictureEdit()
        Me.pbTD = New DevExpress.XtraEditors.PictureEdit()
        Me.pbMB = New DevExpress.XtraEditors.PictureEdit()
        Me.pbJSJ = New DevExpress.XtraEditors.PictureEdit()
        Me.pbBack = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.pbBackground.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGJZJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbJPS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHNT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbJSJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClientPanel
        '
        Me.ClientPanel.Appearance.BackColor = System.Drawing.Color.White
        Me.ClientPanel.Appearance.Options.UseBackColor = True
        Me.ClientPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.pbBackground)
        Me.ClientPanel.Controls.Add(Me.pbNote)
        Me.ClientPanel.Controls.Add(Me.pbLS)
        Me.ClientPanel.Controls.Add(Me.pbGJZJ)
        Me.ClientPanel.Controls.Add(Me.pbJPS)
        Me.ClientPanel.Controls.Add(Me.pbDZ)
        Me.ClientPanel.Controls.Add(Me.pbHNT)
        Me.ClientPanel.Controls.Add(Me.pbTD)
        Me.ClientPanel.Controls.Add(Me.pbMB)
        Me.ClientPanel.Controls.Add(Me.pbJSJ)
        Me.ClientPanel.Controls.Add(Me.pbBack)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 0)
        Me.ClientPanel.LookAndFeel.SkinName = "Seven Classic"
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(812, 480)
        Me.ClientPanel.TabIndex = 2
        '
        'pbBackground
        '
        Me.pbBackground.EditValue = My.Resources.Resources.bt_title
        Me.pbBackground.Location = New System.Drawing.Point(254, -3)
        Me.pbBackground.Name = "pbBackground"
        Me.pbBackground.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbBackground.Properties.Appearance.Options.UseBackColor = True
        Me.pbBackground.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbBackground.Properties.ErrorImage = My.Resources.Resources.logo
        Me.pbBackground.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbBackground.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbBackground.Size = New System.Drawing.Size(407, 67)
        ToolTipTitleItem6.Text = "BuildSoft"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "感谢使用正版BuildSoft施工系列软件！"
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        SuperToolTip3.Items.Add(ToolTipItem6)
        Me.pbBackground.SuperTip = SuperToolTip3
        Me.pbBackground.TabIndex = 3
        '
        'pbNote
        '
        Me.pbNote.EditValue = My.Resources.Resources.bt_txt
        Me.pbNote.Location = New System.Drawing.Point(293, 380)
        Me.pbNote.Name = "pbNote"
        Me.pbNote.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbNote.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbNote.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.pbNote.Size = New System.Drawing.Size(606, 100)
        Me.pbNote.TabIndex = 11
        '
        'pbLS
        '
        Me.pbLS.EditValue = My.Resources.Resources.bt_ls2
        Me.pbLS.Location = New System.Drawing.Point(620, 227)
        Me.pbLS.Name = "pbLS"
        Me.pbLS.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbLS.Properties.Appearance.Options.UseBackColor = True
        Me.pbLS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbLS.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbLS.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbLS.Size = New System.Drawing.Size(120, 120)
        Me.pbLS.TabIndex = 10
        '
        'pbGJZJ
        '
        Me.pbGJZJ.EditValue = My.Resources.Resources.bt_sz2
        Me.pbGJZJ.Location = New System.Drawing.Point(427, 227)
        Me.pbGJZJ.Name = "pbGJZJ"
        Me.pbGJZJ.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbGJZJ.Properties.Appearance.Options.UseBackColor = True
        Me.pbGJZJ.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbGJZJ.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbGJZJ.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbGJZJ.Size = New System.Drawing.Size(120, 120)
        Me.pbGJZJ.TabIndex = 9
        '
        'pbJPS
        '
        Me.pbJPS.EditValue = My.Resources.Resources.bt_jps2
        Me.pbJPS.Location = New System.Drawing.Point(229, 227)
        Me.pbJPS.Name = "pbJPS"
        Me.pbJPS.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbJPS.Properties.Appearance.Options.UseBackColor = True
        Me.pbJPS.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbJPS.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbJPS.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbJPS.Size = New System.Drawing.Size(120, 120)
        Me.pbJPS.TabIndex = 8
        '
        'pbDZ
        '
        Me.pbDZ.EditValue = My.Resources.Resources.bt_dz2
        Me.pbDZ.Location = New System.Drawing.Point(27, 227)
        Me.pbDZ.Name = "pbDZ"
        Me.pbDZ.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbDZ.Properties.Appearance.Options.UseBackColor = True
        Me.pbDZ.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbDZ.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbDZ.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbDZ.Size = New System.Drawing.Size(120, 120)
        Me.pbDZ.TabIndex = 7
        '
        'pbHNT
        '
        Me.pbHNT.EditValue = My.Resources.Resources.bt_hnt2
        Me.pbHNT.Location = New System.Drawing.Point(620, 70)
        Me.pbHNT.Name = "pbHNT"
        Me.pbHNT.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbHNT.Properties.Appearance.Options.UseBackColor = True
        Me.pbHNT.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbHNT.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbHNT.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbHNT.Size = New System.Drawing.Size(120, 120)
        Me.pbHNT.TabIndex = 6
        '
        'pbTD
        '
        Me.pbTD.EditValue = My.Resources.Resources.bt_td2
        Me.pbTD.Location = New System.Drawing.Point(427, 70)
        Me.pbTD.Name = "pbTD"
        Me.pbTD.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbTD.Properties.Appearance.Options.UseBackColor = True
        Me.pbTD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbTD.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbTD.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbTD.Size = New System.Drawing.Size(120, 120)
        Me.pbTD.TabIndex = 5
        '
        'pbMB
        '
        Me.pbMB.EditValue = My.Resources.Resources.bt_mb1
        Me.pbMB.Location = New System.Drawing.Point(229, 70)
        Me.pbMB.Name = "pbMB"
        Me.pbMB.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbMB.Properties.Appearance.Options.UseBackColor = True
        Me.pbMB.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbMB.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbMB.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbMB.Size = New System.Drawing.Size(120, 120)
        Me.pbMB.TabIndex = 4
        '
        'pbJSJ
        '
        Me.pbJSJ.EditValue = My.Resources.Resources.bt_jsj2
        Me.pbJSJ.Location = New System.Drawing.Point(27, 70)
        Me.pbJSJ.Name = "pbJSJ"
        Me.pbJSJ.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbJSJ.Properties.Appearance.Options.UseBackColor = True
        Me.pbJSJ.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbJSJ.Properties.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.pbJSJ.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbJSJ.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbJSJ.Size = New System.Drawing.Size(120, 120)
        Me.pbJSJ.TabIndex = 1
        '
        'pbBack
        '
        Me.pbBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbBack.EditValue = My.Resources.Resources.bt_back2
        Me.pbBack.Location = New System.Drawing.Point(0, 0)
        Me.pbBack.Name = "pbBack"
        Me.pbBack.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pbBack.Properties.Appearance.Options.UseBackColor = True
        Me.pbBack.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pbBack.Properties.PictureInterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pbBack.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.pbBack.Size = New System.Drawing.Size(812, 480)
        Me.pbBack.TabIndex = 12
        Me.pbBack.Visible = False
        '
        'frmDefault
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(812, 480)
        Me.Controls.Add(Me.ClientPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDefault"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "首页"
        Me.TopMost = True
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.pbBackground.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGJZJ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbJPS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHNT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbJSJ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pbJSJ As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbBackground As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbHNT As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbTD As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbMB As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbDZ As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbLS As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbGJZJ As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbJPS As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbNote As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pbBack As DevExpress.XtraEditors.PictureEdit
End Class
