<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCell
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
        Me.MdiParent = My.Forms.MDIMain
	End Sub
	'窗体重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
		    If Not components Is Nothing Then
		        components.Dispose()
		    End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	Public cmd1Font As System.Windows.Forms.FontDialog
	Public cmd1Color As System.Windows.Forms.ColorDialog
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents imlToolbarIcons As System.Windows.Forms.ImageList
	Public WithEvents Cell1 As AxCELL50Lib.AxCell
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCell))
        Me.cmd1Font = New System.Windows.Forms.FontDialog()
        Me.cmd1Color = New System.Windows.Forms.ColorDialog()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.imlToolbarIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Cell1 = New AxCELL50Lib.AxCell()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrintSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrintP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Cell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlToolbarIcons
        '
        Me.imlToolbarIcons.ImageStream = CType(resources.GetObject("imlToolbarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolbarIcons.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imlToolbarIcons.Images.SetKeyName(0, "Open")
        Me.imlToolbarIcons.Images.SetKeyName(1, "Save")
        Me.imlToolbarIcons.Images.SetKeyName(2, "Print")
        Me.imlToolbarIcons.Images.SetKeyName(3, "Center")
        Me.imlToolbarIcons.Images.SetKeyName(4, "Align Left")
        Me.imlToolbarIcons.Images.SetKeyName(5, "Align Right")
        Me.imlToolbarIcons.Images.SetKeyName(6, "Bold")
        Me.imlToolbarIcons.Images.SetKeyName(7, "Underline")
        Me.imlToolbarIcons.Images.SetKeyName(8, "Italic")
        '
        'Cell1
        '
        Me.Cell1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell1.Enabled = True
        Me.Cell1.Location = New System.Drawing.Point(0, 0)
        Me.Cell1.Name = "Cell1"
        Me.Cell1.OcxState = CType(resources.GetObject("Cell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Cell1.Size = New System.Drawing.Size(822, 535)
        Me.Cell1.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(822, 25)
        Me.MainMenu1.TabIndex = 2
        Me.MainMenu1.Visible = False
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileBar1, Me.mnuFilePrintSet, Me.mnuFilePrintP, Me.mnuFilePrint, Me.mnuFileBar2, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(58, 21)
        Me.mnuFile.Text = "文件(&F)"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileOpen.Text = "打开(&O)"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSave.Text = "保存(S)"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSaveAs.Text = "另存为(&A)"
        '
        'mnuFileBar1
        '
        Me.mnuFileBar1.Name = "mnuFileBar1"
        Me.mnuFileBar1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFilePrintSet
        '
        Me.mnuFilePrintSet.Name = "mnuFilePrintSet"
        Me.mnuFilePrintSet.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrintSet.Text = "打印设置(&T)"
        '
        'mnuFilePrintP
        '
        Me.mnuFilePrintP.Name = "mnuFilePrintP"
        Me.mnuFilePrintP.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrintP.Text = "打印预览(&P)"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Image = CType(resources.GetObject("mnuFilePrint.Image"), System.Drawing.Image)
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrint.Text = "打印(&N)"
        '
        'mnuFileBar2
        '
        Me.mnuFileBar2.Name = "mnuFileBar2"
        Me.mnuFileBar2.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Image = CType(resources.GetObject("mnuFileExit.Image"), System.Drawing.Image)
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileExit.Text = "退出(&X)"
        '
        'frmCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 535)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Cell1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "frmCell"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Cell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFilePrintSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilePrintP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
