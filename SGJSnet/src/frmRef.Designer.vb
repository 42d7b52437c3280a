<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRef
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRef))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tvRef = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btSave = New System.Windows.Forms.Button()
        Me.refBook = New SGJSnet.BookCon()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvRef)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btSave)
        Me.SplitContainer1.Panel2.Controls.Add(Me.refBook)
        Me.SplitContainer1.Size = New System.Drawing.Size(624, 413)
        Me.SplitContainer1.SplitterDistance = 222
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 0
        '
        'tvRef
        '
        Me.tvRef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvRef.FullRowSelect = True
        Me.tvRef.HideSelection = False
        Me.tvRef.ImageIndex = 0
        Me.tvRef.ImageList = Me.ImageList1
        Me.tvRef.Location = New System.Drawing.Point(0, 0)
        Me.tvRef.Name = "tvRef"
        Me.tvRef.SelectedImageIndex = 0
        Me.tvRef.Size = New System.Drawing.Size(222, 413)
        Me.tvRef.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "b-20.bmp")
        Me.ImageList1.Images.SetKeyName(1, "bo-20.bmp")
        '
        'btSave
        '
        Me.btSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSave.Location = New System.Drawing.Point(176, 10)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(75, 24)
        Me.btSave.TabIndex = 1
        Me.btSave.Text = "保存"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'refBook
        '
        Me.refBook.Dock = System.Windows.Forms.DockStyle.Fill
        Me.refBook.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refBook.Location = New System.Drawing.Point(0, 0)
        Me.refBook.Name = "refBook"
        Me.refBook.Size = New System.Drawing.Size(399, 413)
        Me.refBook.TabIndex = 0
        '
        'frmRef
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 413)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmRef"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvRef As System.Windows.Forms.TreeView
    Friend WithEvents refBook As SGJSnet.BookCon
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
