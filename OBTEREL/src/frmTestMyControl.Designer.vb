<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestMyControl
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestMyControl))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSpector = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileSetupPageMargin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSeperator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditSeperator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditFindorReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditSeperator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertPkpmSector = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertPkpmBmp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertBmp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertHyperLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleIntalic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleUnderLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleStrikeThru = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleSeperator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStyleAlignLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleAlignCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleAlignRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStyleColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeperator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStyleUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleTX = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleTXChar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyleTXPara = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbrFile = New System.Windows.Forms.ToolStrip()
        Me.Open = New System.Windows.Forms.ToolStripButton()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.WordOpen = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Copy = New System.Windows.Forms.ToolStripButton()
        Me.Cut = New System.Windows.Forms.ToolStripButton()
        Me.Paste = New System.Windows.Forms.ToolStripButton()
        Me.Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripUndo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripRedo = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button10 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertPKPMSector = New System.Windows.Forms.ToolStripButton()
        Me.InsertPKPMBmp = New System.Windows.Forms.ToolStripButton()
        Me.InsertBmp = New System.Windows.Forms.ToolStripButton()
        Me.InsertTxt = New System.Windows.Forms.ToolStripButton()
        Me.InsertHyperLink = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button16 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmboFind = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Up = New System.Windows.Forms.ToolStripButton()
        Me.Down = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button17 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdColor = New System.Windows.Forms.ToolStripButton()
        Me._tbrFile_Button18 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBack = New System.Windows.Forms.ToolStripButton()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.RulerBar1 = New TXTextControl.RulerBar()
        Me.RulerBar2 = New TXTextControl.RulerBar()
        Me.StatusBar1 = New TXTextControl.StatusBar()
        Me.MainMenu1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbrFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuInsert, Me.mnuStyle, Me.mnuStyleTX})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1091, 25)
        Me.MainMenu1.TabIndex = 11
        Me.MainMenu1.Visible = False
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSpector, Me.mnuFileSetupPageMargin, Me.mnuFileSeperator2, Me.mnuFilePrint, Me.mnuFileSeperator, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(58, 21)
        Me.mnuFile.Text = "文件(&F)"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = Global.OBTEREL.My.Resources.Resources.folder_page_white
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileOpen.Text = "打开(&O)"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = Global.OBTEREL.My.Resources.Resources.disk
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileSave.Text = "保存(&S)"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileSaveAs.Text = "另存为(&S)"
        '
        'mnuFileSpector
        '
        Me.mnuFileSpector.Name = "mnuFileSpector"
        Me.mnuFileSpector.Size = New System.Drawing.Size(148, 6)
        '
        'mnuFileSetupPageMargin
        '
        Me.mnuFileSetupPageMargin.Name = "mnuFileSetupPageMargin"
        Me.mnuFileSetupPageMargin.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileSetupPageMargin.Text = "设置页边距(&E)"
        '
        'mnuFileSeperator2
        '
        Me.mnuFileSeperator2.Name = "mnuFileSeperator2"
        Me.mnuFileSeperator2.Size = New System.Drawing.Size(148, 6)
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Image = Global.OBTEREL.My.Resources.Resources.printer
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(151, 22)
        Me.mnuFilePrint.Text = "打印(&P)"
        '
        'mnuFileSeperator
        '
        Me.mnuFileSeperator.Name = "mnuFileSeperator"
        Me.mnuFileSeperator.Size = New System.Drawing.Size(148, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Image = CType(resources.GetObject("mnuFileExit.Image"), System.Drawing.Image)
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileExit.Text = "退出(&X)"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditCopy, Me.mnuEditCut, Me.mnuEditPaste, Me.mnuEditDelete, Me.mnuEditSeperator1, Me.mnuEditFindorReplace, Me.mnuEditSeperator2, Me.mnuEditUndo, Me.mnuEditRedo})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(59, 21)
        Me.mnuEdit.Text = "编辑(&E)"
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Image = Global.OBTEREL.My.Resources.Resources.page_white_copy
        Me.mnuEditCopy.Name = "mnuEditCopy"
        Me.mnuEditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuEditCopy.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditCopy.Text = "拷贝(&C)"
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Image = Global.OBTEREL.My.Resources.Resources.cut
        Me.mnuEditCut.Name = "mnuEditCut"
        Me.mnuEditCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuEditCut.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditCut.Text = "剪切(&X)"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Image = Global.OBTEREL.My.Resources.Resources.paste_plain
        Me.mnuEditPaste.Name = "mnuEditPaste"
        Me.mnuEditPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuEditPaste.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditPaste.Text = "粘贴(&V)"
        '
        'mnuEditDelete
        '
        Me.mnuEditDelete.Image = Global.OBTEREL.My.Resources.Resources.delete
        Me.mnuEditDelete.Name = "mnuEditDelete"
        Me.mnuEditDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuEditDelete.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditDelete.Text = "删除(&D)"
        '
        'mnuEditSeperator1
        '
        Me.mnuEditSeperator1.Name = "mnuEditSeperator1"
        Me.mnuEditSeperator1.Size = New System.Drawing.Size(159, 6)
        Me.mnuEditSeperator1.Visible = False
        '
        'mnuEditFindorReplace
        '
        Me.mnuEditFindorReplace.Name = "mnuEditFindorReplace"
        Me.mnuEditFindorReplace.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditFindorReplace.Text = "查找与替换(&R)"
        Me.mnuEditFindorReplace.Visible = False
        '
        'mnuEditSeperator2
        '
        Me.mnuEditSeperator2.Name = "mnuEditSeperator2"
        Me.mnuEditSeperator2.Size = New System.Drawing.Size(159, 6)
        '
        'mnuEditUndo
        '
        Me.mnuEditUndo.Image = Global.OBTEREL.My.Resources.Resources.arrow_undo
        Me.mnuEditUndo.Name = "mnuEditUndo"
        Me.mnuEditUndo.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditUndo.Text = "撤消(&U)"
        '
        'mnuEditRedo
        '
        Me.mnuEditRedo.Image = Global.OBTEREL.My.Resources.Resources.arrow_redo
        Me.mnuEditRedo.Name = "mnuEditRedo"
        Me.mnuEditRedo.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditRedo.Text = "重复(&E)"
        '
        'mnuInsert
        '
        Me.mnuInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertPkpmSector, Me.mnuInsertPkpmBmp, Me.mnuInsertBmp, Me.mnuInsertText, Me.mnuInsertHyperLink})
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(56, 21)
        Me.mnuInsert.Text = "插入(&I)"
        '
        'mnuInsertPkpmSector
        '
        Me.mnuInsertPkpmSector.Name = "mnuInsertPkpmSector"
        Me.mnuInsertPkpmSector.Size = New System.Drawing.Size(161, 22)
        Me.mnuInsertPkpmSector.Text = "PKPM矢量图(&S)"
        '
        'mnuInsertPkpmBmp
        '
        Me.mnuInsertPkpmBmp.Name = "mnuInsertPkpmBmp"
        Me.mnuInsertPkpmBmp.Size = New System.Drawing.Size(161, 22)
        Me.mnuInsertPkpmBmp.Text = "PKPM位图(&B)"
        '
        'mnuInsertBmp
        '
        Me.mnuInsertBmp.Image = CType(resources.GetObject("mnuInsertBmp.Image"), System.Drawing.Image)
        Me.mnuInsertBmp.Name = "mnuInsertBmp"
        Me.mnuInsertBmp.Size = New System.Drawing.Size(161, 22)
        Me.mnuInsertBmp.Text = "位图(&M)"
        '
        'mnuInsertText
        '
        Me.mnuInsertText.Image = CType(resources.GetObject("mnuInsertText.Image"), System.Drawing.Image)
        Me.mnuInsertText.Name = "mnuInsertText"
        Me.mnuInsertText.Size = New System.Drawing.Size(161, 22)
        Me.mnuInsertText.Text = "文本文件(&T)"
        '
        'mnuInsertHyperLink
        '
        Me.mnuInsertHyperLink.Image = CType(resources.GetObject("mnuInsertHyperLink.Image"), System.Drawing.Image)
        Me.mnuInsertHyperLink.Name = "mnuInsertHyperLink"
        Me.mnuInsertHyperLink.Size = New System.Drawing.Size(161, 22)
        Me.mnuInsertHyperLink.Text = "超联接(&L)"
        '
        'mnuStyle
        '
        Me.mnuStyle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStyleBold, Me.mnuStyleIntalic, Me.mnuStyleUnderLine, Me.mnuStyleStrikeThru, Me.mnuStyleSeperator1, Me.mnuStyleAlignLeft, Me.mnuStyleAlignCenter, Me.mnuStyleAlignRight, Me.mnuStyleSeperator, Me.mnuStyleColor, Me.mnuSeperator2, Me.mnuStyleUp, Me.mnuStyleDown})
        Me.mnuStyle.Name = "mnuStyle"
        Me.mnuStyle.Size = New System.Drawing.Size(59, 21)
        Me.mnuStyle.Text = "格式(&S)"
        '
        'mnuStyleBold
        '
        Me.mnuStyleBold.Image = CType(resources.GetObject("mnuStyleBold.Image"), System.Drawing.Image)
        Me.mnuStyleBold.Name = "mnuStyleBold"
        Me.mnuStyleBold.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleBold.Text = "粗体(&B)"
        '
        'mnuStyleIntalic
        '
        Me.mnuStyleIntalic.Image = CType(resources.GetObject("mnuStyleIntalic.Image"), System.Drawing.Image)
        Me.mnuStyleIntalic.Name = "mnuStyleIntalic"
        Me.mnuStyleIntalic.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleIntalic.Text = "斜体(&I)"
        '
        'mnuStyleUnderLine
        '
        Me.mnuStyleUnderLine.Image = CType(resources.GetObject("mnuStyleUnderLine.Image"), System.Drawing.Image)
        Me.mnuStyleUnderLine.Name = "mnuStyleUnderLine"
        Me.mnuStyleUnderLine.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleUnderLine.Text = "下划线(&U)"
        '
        'mnuStyleStrikeThru
        '
        Me.mnuStyleStrikeThru.Name = "mnuStyleStrikeThru"
        Me.mnuStyleStrikeThru.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleStrikeThru.Text = "删除线(&T)"
        '
        'mnuStyleSeperator1
        '
        Me.mnuStyleSeperator1.Name = "mnuStyleSeperator1"
        Me.mnuStyleSeperator1.Size = New System.Drawing.Size(137, 6)
        '
        'mnuStyleAlignLeft
        '
        Me.mnuStyleAlignLeft.Image = CType(resources.GetObject("mnuStyleAlignLeft.Image"), System.Drawing.Image)
        Me.mnuStyleAlignLeft.Name = "mnuStyleAlignLeft"
        Me.mnuStyleAlignLeft.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleAlignLeft.Text = "左对齐(&L)"
        '
        'mnuStyleAlignCenter
        '
        Me.mnuStyleAlignCenter.Image = CType(resources.GetObject("mnuStyleAlignCenter.Image"), System.Drawing.Image)
        Me.mnuStyleAlignCenter.Name = "mnuStyleAlignCenter"
        Me.mnuStyleAlignCenter.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleAlignCenter.Text = "居中对齐(&C)"
        '
        'mnuStyleAlignRight
        '
        Me.mnuStyleAlignRight.Image = CType(resources.GetObject("mnuStyleAlignRight.Image"), System.Drawing.Image)
        Me.mnuStyleAlignRight.Name = "mnuStyleAlignRight"
        Me.mnuStyleAlignRight.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleAlignRight.Text = "右对齐(&R)"
        '
        'mnuStyleSeperator
        '
        Me.mnuStyleSeperator.Name = "mnuStyleSeperator"
        Me.mnuStyleSeperator.Size = New System.Drawing.Size(137, 6)
        '
        'mnuStyleColor
        '
        Me.mnuStyleColor.Image = CType(resources.GetObject("mnuStyleColor.Image"), System.Drawing.Image)
        Me.mnuStyleColor.Name = "mnuStyleColor"
        Me.mnuStyleColor.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleColor.Text = "颜色(&o)"
        '
        'mnuSeperator2
        '
        Me.mnuSeperator2.Name = "mnuSeperator2"
        Me.mnuSeperator2.Size = New System.Drawing.Size(137, 6)
        '
        'mnuStyleUp
        '
        Me.mnuStyleUp.Image = CType(resources.GetObject("mnuStyleUp.Image"), System.Drawing.Image)
        Me.mnuStyleUp.Name = "mnuStyleUp"
        Me.mnuStyleUp.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleUp.Text = "上标(&U)"
        '
        'mnuStyleDown
        '
        Me.mnuStyleDown.Image = CType(resources.GetObject("mnuStyleDown.Image"), System.Drawing.Image)
        Me.mnuStyleDown.Name = "mnuStyleDown"
        Me.mnuStyleDown.Size = New System.Drawing.Size(140, 22)
        Me.mnuStyleDown.Text = "下标(&D)"
        '
        'mnuStyleTX
        '
        Me.mnuStyleTX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStyleTXChar, Me.mnuStyleTXPara})
        Me.mnuStyleTX.Name = "mnuStyleTX"
        Me.mnuStyleTX.Size = New System.Drawing.Size(44, 21)
        Me.mnuStyleTX.Text = "样式"
        '
        'mnuStyleTXChar
        '
        Me.mnuStyleTXChar.Image = CType(resources.GetObject("mnuStyleTXChar.Image"), System.Drawing.Image)
        Me.mnuStyleTXChar.MergeIndex = 0
        Me.mnuStyleTXChar.Name = "mnuStyleTXChar"
        Me.mnuStyleTXChar.Size = New System.Drawing.Size(124, 22)
        Me.mnuStyleTXChar.Text = "字体样式"
        '
        'mnuStyleTXPara
        '
        Me.mnuStyleTXPara.Name = "mnuStyleTXPara"
        Me.mnuStyleTXPara.Size = New System.Drawing.Size(124, 22)
        Me.mnuStyleTXPara.Text = "段落样式"
        '
        'TextControl1
        '
        Me.TextControl1.AllowDrag = True
        Me.TextControl1.AllowDrop = True
        Me.TextControl1.BorderStyle = TXTextControl.BorderStyle.FixedSingle
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.DocumentTargetMarkers = True
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(25, 81)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.PageMargins.Bottom = 79
        Me.TextControl1.PageMargins.Left = 79
        Me.TextControl1.PageMargins.Right = 79
        Me.TextControl1.PageMargins.Top = 79
        Me.TextControl1.Size = New System.Drawing.Size(1066, 437)
        Me.TextControl1.TabIndex = 17
        Me.TextControl1.ViewMode = TXTextControl.ViewMode.PrintLayout
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbrFile)
        Me.Panel1.Controls.Add(Me.ButtonBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1091, 56)
        Me.Panel1.TabIndex = 18
        '
        'tbrFile
        '
        Me.tbrFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Open, Me.Save, Me.WordOpen, Me._tbrFile_Button3, Me.Print, Me._tbrFile_Button5, Me.Copy, Me.Cut, Me.Paste, Me.Delete, Me.ToolStripSeparator1, Me.ToolStripUndo, Me.ToolStripRedo, Me._tbrFile_Button10, Me.InsertPKPMSector, Me.InsertPKPMBmp, Me.InsertBmp, Me.InsertTxt, Me.InsertHyperLink, Me._tbrFile_Button16, Me.cmboFind, Me.ToolStripButton1, Me.Up, Me.Down, Me._tbrFile_Button17, Me.cmdColor, Me._tbrFile_Button18, Me.cmdBack})
        Me.tbrFile.Location = New System.Drawing.Point(0, 28)
        Me.tbrFile.Name = "tbrFile"
        Me.tbrFile.Size = New System.Drawing.Size(1091, 25)
        Me.tbrFile.TabIndex = 24
        '
        'Open
        '
        Me.Open.AutoSize = False
        Me.Open.Image = CType(resources.GetObject("Open.Image"), System.Drawing.Image)
        Me.Open.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(24, 22)
        Me.Open.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Open.ToolTipText = "打开"
        '
        'Save
        '
        Me.Save.AutoSize = False
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(24, 22)
        Me.Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Save.ToolTipText = "保存"
        '
        'WordOpen
        '
        Me.WordOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WordOpen.Image = CType(resources.GetObject("WordOpen.Image"), System.Drawing.Image)
        Me.WordOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WordOpen.Name = "WordOpen"
        Me.WordOpen.Size = New System.Drawing.Size(23, 22)
        Me.WordOpen.Text = "ToolStripButton2"
        Me.WordOpen.ToolTipText = "使用Word打开"
        '
        '_tbrFile_Button3
        '
        Me._tbrFile_Button3.AutoSize = False
        Me._tbrFile_Button3.Name = "_tbrFile_Button3"
        Me._tbrFile_Button3.Size = New System.Drawing.Size(24, 22)
        '
        'Print
        '
        Me.Print.AutoSize = False
        Me.Print.Image = CType(resources.GetObject("Print.Image"), System.Drawing.Image)
        Me.Print.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(24, 22)
        Me.Print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Print.ToolTipText = "打印"
        '
        '_tbrFile_Button5
        '
        Me._tbrFile_Button5.AutoSize = False
        Me._tbrFile_Button5.Name = "_tbrFile_Button5"
        Me._tbrFile_Button5.Size = New System.Drawing.Size(24, 22)
        '
        'Copy
        '
        Me.Copy.AutoSize = False
        Me.Copy.Image = CType(resources.GetObject("Copy.Image"), System.Drawing.Image)
        Me.Copy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(24, 22)
        Me.Copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Copy.ToolTipText = "拷贝"
        '
        'Cut
        '
        Me.Cut.AutoSize = False
        Me.Cut.Image = CType(resources.GetObject("Cut.Image"), System.Drawing.Image)
        Me.Cut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Cut.Name = "Cut"
        Me.Cut.Size = New System.Drawing.Size(24, 22)
        Me.Cut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cut.ToolTipText = "剪切"
        '
        'Paste
        '
        Me.Paste.AutoSize = False
        Me.Paste.Image = CType(resources.GetObject("Paste.Image"), System.Drawing.Image)
        Me.Paste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Paste.Name = "Paste"
        Me.Paste.Size = New System.Drawing.Size(24, 22)
        Me.Paste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Paste.ToolTipText = "粘贴"
        '
        'Delete
        '
        Me.Delete.AutoSize = False
        Me.Delete.Image = CType(resources.GetObject("Delete.Image"), System.Drawing.Image)
        Me.Delete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(24, 22)
        Me.Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Delete.ToolTipText = "删除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(24, 22)
        '
        'ToolStripUndo
        '
        Me.ToolStripUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripUndo.Image = CType(resources.GetObject("ToolStripUndo.Image"), System.Drawing.Image)
        Me.ToolStripUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripUndo.Name = "ToolStripUndo"
        Me.ToolStripUndo.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripUndo.Text = "toolStripButton10"
        Me.ToolStripUndo.ToolTipText = "Undo"
        '
        'ToolStripRedo
        '
        Me.ToolStripRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripRedo.Image = CType(resources.GetObject("ToolStripRedo.Image"), System.Drawing.Image)
        Me.ToolStripRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRedo.Name = "ToolStripRedo"
        Me.ToolStripRedo.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripRedo.Text = "toolStripButton11"
        Me.ToolStripRedo.ToolTipText = "Redo"
        '
        '_tbrFile_Button10
        '
        Me._tbrFile_Button10.AutoSize = False
        Me._tbrFile_Button10.Name = "_tbrFile_Button10"
        Me._tbrFile_Button10.Size = New System.Drawing.Size(24, 22)
        '
        'InsertPKPMSector
        '
        Me.InsertPKPMSector.AutoSize = False
        Me.InsertPKPMSector.Image = CType(resources.GetObject("InsertPKPMSector.Image"), System.Drawing.Image)
        Me.InsertPKPMSector.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertPKPMSector.Name = "InsertPKPMSector"
        Me.InsertPKPMSector.Size = New System.Drawing.Size(24, 22)
        Me.InsertPKPMSector.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InsertPKPMSector.ToolTipText = "插入PKPM矢量图"
        Me.InsertPKPMSector.Visible = False
        '
        'InsertPKPMBmp
        '
        Me.InsertPKPMBmp.AutoSize = False
        Me.InsertPKPMBmp.Image = CType(resources.GetObject("InsertPKPMBmp.Image"), System.Drawing.Image)
        Me.InsertPKPMBmp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertPKPMBmp.Name = "InsertPKPMBmp"
        Me.InsertPKPMBmp.Size = New System.Drawing.Size(24, 22)
        Me.InsertPKPMBmp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InsertPKPMBmp.ToolTipText = "插入PKPM位图"
        Me.InsertPKPMBmp.Visible = False
        '
        'InsertBmp
        '
        Me.InsertBmp.AutoSize = False
        Me.InsertBmp.Image = CType(resources.GetObject("InsertBmp.Image"), System.Drawing.Image)
        Me.InsertBmp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertBmp.Name = "InsertBmp"
        Me.InsertBmp.Size = New System.Drawing.Size(24, 22)
        Me.InsertBmp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InsertBmp.ToolTipText = "插入图片"
        '
        'InsertTxt
        '
        Me.InsertTxt.AutoSize = False
        Me.InsertTxt.Image = CType(resources.GetObject("InsertTxt.Image"), System.Drawing.Image)
        Me.InsertTxt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertTxt.Name = "InsertTxt"
        Me.InsertTxt.Size = New System.Drawing.Size(24, 22)
        Me.InsertTxt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InsertTxt.ToolTipText = "插入文本文件"
        '
        'InsertHyperLink
        '
        Me.InsertHyperLink.AutoSize = False
        Me.InsertHyperLink.Image = CType(resources.GetObject("InsertHyperLink.Image"), System.Drawing.Image)
        Me.InsertHyperLink.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertHyperLink.Name = "InsertHyperLink"
        Me.InsertHyperLink.Size = New System.Drawing.Size(24, 22)
        Me.InsertHyperLink.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InsertHyperLink.ToolTipText = "插入超联接"
        '
        '_tbrFile_Button16
        '
        Me._tbrFile_Button16.AutoSize = False
        Me._tbrFile_Button16.Name = "_tbrFile_Button16"
        Me._tbrFile_Button16.Size = New System.Drawing.Size(24, 22)
        '
        'cmboFind
        '
        Me.cmboFind.Name = "cmboFind"
        Me.cmboFind.Size = New System.Drawing.Size(140, 25)
        Me.cmboFind.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "查找与替换"
        Me.ToolStripButton1.Visible = False
        '
        'Up
        '
        Me.Up.AutoSize = False
        Me.Up.Image = CType(resources.GetObject("Up.Image"), System.Drawing.Image)
        Me.Up.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Up.Name = "Up"
        Me.Up.Size = New System.Drawing.Size(24, 22)
        Me.Up.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Up.ToolTipText = "上标"
        '
        'Down
        '
        Me.Down.AutoSize = False
        Me.Down.Image = CType(resources.GetObject("Down.Image"), System.Drawing.Image)
        Me.Down.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Down.Name = "Down"
        Me.Down.Size = New System.Drawing.Size(24, 22)
        Me.Down.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Down.ToolTipText = "下标"
        '
        '_tbrFile_Button17
        '
        Me._tbrFile_Button17.AutoSize = False
        Me._tbrFile_Button17.Name = "_tbrFile_Button17"
        Me._tbrFile_Button17.Size = New System.Drawing.Size(24, 22)
        '
        'cmdColor
        '
        Me.cmdColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdColor.Image = CType(resources.GetObject("cmdColor.Image"), System.Drawing.Image)
        Me.cmdColor.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.Size = New System.Drawing.Size(61, 22)
        Me.cmdColor.Text = "颜色..."
        '
        '_tbrFile_Button18
        '
        Me._tbrFile_Button18.AutoSize = False
        Me._tbrFile_Button18.Name = "_tbrFile_Button18"
        Me._tbrFile_Button18.Size = New System.Drawing.Size(24, 22)
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.cmdBack.Image = CType(resources.GetObject("cmdBack.Image"), System.Drawing.Image)
        Me.cmdBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(52, 22)
        Me.cmdBack.Text = "返回"
        '
        'ButtonBar1
        '
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 0)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(1091, 28)
        Me.ButtonBar1.TabIndex = 16
        Me.ButtonBar1.Text = "ButtonBar1"
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Location = New System.Drawing.Point(0, 56)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(1091, 25)
        Me.RulerBar1.TabIndex = 19
        Me.RulerBar1.Text = "RulerBar1"
        '
        'RulerBar2
        '
        Me.RulerBar2.Alignment = TXTextControl.RulerBarAlignment.right
        Me.RulerBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RulerBar2.Location = New System.Drawing.Point(0, 81)
        Me.RulerBar2.Name = "RulerBar2"
        Me.RulerBar2.Size = New System.Drawing.Size(25, 457)
        Me.RulerBar2.TabIndex = 20
        Me.RulerBar2.Text = "RulerBar2"
        '
        'StatusBar1
        '
        Me.StatusBar1.ColumnText = "列"
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.LineText = "行"
        Me.StatusBar1.Location = New System.Drawing.Point(25, 518)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.PageText = "页"
        Me.StatusBar1.Size = New System.Drawing.Size(1066, 20)
        Me.StatusBar1.TabIndex = 21
        '
        'frmTestMyControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1091, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextControl1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.RulerBar2)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "frmTestMyControl"
        Me.Text = "计算书"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbrFile.ResumeLayout(False)
        Me.tbrFile.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSpector As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileSetupPageMargin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSeperator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSeperator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditPaste As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditDelete As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditSeperator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditFindorReplace As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditSeperator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditUndo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditRedo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsertPkpmSector As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsertPkpmBmp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsertBmp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsertText As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsertHyperLink As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleBold As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleIntalic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleUnderLine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleSeperator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuStyleAlignLeft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleAlignCenter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleAlignRight As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleSeperator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuStyleColor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeperator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuStyleUp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStyleDown As System.Windows.Forms.ToolStripMenuItem
    Dim ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonBar1 As TXTextControl.ButtonBar
    Public WithEvents tbrFile As System.Windows.Forms.ToolStrip
    Public WithEvents Open As System.Windows.Forms.ToolStripButton
    Public WithEvents Save As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbrFile_Button3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Print As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbrFile_Button5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Copy As System.Windows.Forms.ToolStripButton
    Public WithEvents Cut As System.Windows.Forms.ToolStripButton
    Public WithEvents Paste As System.Windows.Forms.ToolStripButton
    Public WithEvents Delete As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbrFile_Button10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents InsertPKPMSector As System.Windows.Forms.ToolStripButton
    Public WithEvents InsertPKPMBmp As System.Windows.Forms.ToolStripButton
    Public WithEvents InsertBmp As System.Windows.Forms.ToolStripButton
    Public WithEvents InsertTxt As System.Windows.Forms.ToolStripButton
    Public WithEvents InsertHyperLink As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbrFile_Button16 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _tbrFile_Button17 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Up As System.Windows.Forms.ToolStripButton
    Public WithEvents Down As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdColor As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbrFile_Button18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdBack As System.Windows.Forms.ToolStripButton
    Public WithEvents mnuStyleStrikeThru As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyleTX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyleTXPara As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripUndo As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmboFind As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents mnuStyleTXChar As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RulerBar1 As TXTextControl.RulerBar
    Friend WithEvents RulerBar2 As TXTextControl.RulerBar
    Friend WithEvents StatusBar1 As TXTextControl.StatusBar
    Friend WithEvents WordOpen As System.Windows.Forms.ToolStripButton
End Class
