<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelT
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
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup
        Me.mainGallery = New DevExpress.XtraBars.Ribbon.GalleryControl
        Me.GalleryControlClient1 = New DevExpress.XtraBars.Ribbon.GalleryControlClient
        Me.selPictureEdit = New DevExpress.XtraEditors.PictureEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tipPictureEdit = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        CType(Me.mainGallery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainGallery.SuspendLayout()
        CType(Me.selPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tipPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mainGallery
        '
        Me.mainGallery.Controls.Add(Me.GalleryControlClient1)
        Me.mainGallery.DesignGalleryGroupIndex = 0
        Me.mainGallery.DesignGalleryItemIndex = 0
        GalleryItemGroup1.Caption = "选择节点图"
        GalleryItemGroup1.CaptionAlignment = DevExpress.XtraBars.Ribbon.GalleryItemGroupCaptionAlignment.Left
        Me.mainGallery.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.mainGallery.Location = New System.Drawing.Point(17, 18)
        Me.mainGallery.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.mainGallery.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.mainGallery.Name = "mainGallery"
        Me.mainGallery.Size = New System.Drawing.Size(316, 513)
        Me.mainGallery.TabIndex = 0
        Me.mainGallery.Text = "GalleryControl1"
        '
        'GalleryControlClient1
        '
        Me.GalleryControlClient1.GalleryControl = Me.mainGallery
        Me.GalleryControlClient1.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GalleryControlClient1.Size = New System.Drawing.Size(328, 622)
        '
        'selPictureEdit
        '
        Me.selPictureEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.selPictureEdit.Location = New System.Drawing.Point(342, 18)
        Me.selPictureEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.selPictureEdit.Name = "selPictureEdit"
        Me.selPictureEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.selPictureEdit.Properties.Appearance.Options.UseFont = True
        Me.selPictureEdit.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.selPictureEdit.Size = New System.Drawing.Size(307, 379)
        Me.selPictureEdit.TabIndex = 1
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Location = New System.Drawing.Point(713, 486)
        Me.SimpleButton1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(104, 44)
        Me.SimpleButton1.TabIndex = 2
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(856, 486)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(104, 44)
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.Text = "取消"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LabelControl1.Location = New System.Drawing.Point(698, 420)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(54, 22)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "说明："
        '
        'tipPictureEdit
        '
        Me.tipPictureEdit.Location = New System.Drawing.Point(657, 18)
        Me.tipPictureEdit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tipPictureEdit.Name = "tipPictureEdit"
        Me.tipPictureEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tipPictureEdit.Properties.Appearance.Options.UseFont = True
        Me.tipPictureEdit.Size = New System.Drawing.Size(307, 379)
        Me.tipPictureEdit.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LabelControl2.Location = New System.Drawing.Point(462, 420)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(18, 22)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "图"
        '
        'frmSelT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(982, 552)
        Me.Controls.Add(Me.tipPictureEdit)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.selPictureEdit)
        Me.Controls.Add(Me.mainGallery)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSelT"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "悬挑式脚手架节点图"
        CType(Me.mainGallery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainGallery.ResumeLayout(False)
        CType(Me.selPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tipPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents mainGallery As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient1 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Private WithEvents selPictureEdit As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tipPictureEdit As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
