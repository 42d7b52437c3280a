Imports OBTEREL.APBaseModule
Imports OBTEREL.UIBaseModule

Partial Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public WithEvents ssbStatus As System.Windows.Forms.StatusStrip
    Public WithEvents _ssbStatus_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Toolbar2 As System.Windows.Forms.ToolStrip
    Friend WithEvents 打开 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 保存 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打印 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdBack1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents imgBackground As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NodeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextAddNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextDelNode As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextProperty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents PicContainer As System.Windows.Forms.Panel

    Public WithEvents trnNode As System.Windows.Forms.TreeView

    Public WithEvents lstCulcuNote As System.Windows.Forms.ListView

    Public WithEvents _ssbStatus_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Private WithEvents idNew As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Private WithEvents pmAppMain As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Private WithEvents pccAppMenu As DevExpress.XtraBars.PopupControlContainer
    Private WithEvents pcAppMenuFileLabels As DevExpress.XtraEditors.PanelControl
    Private WithEvents labelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents panelControl1 As DevExpress.XtraEditors.PanelControl
    Private WithEvents imageCollection3 As DevExpress.Utils.ImageCollection
    Private WithEvents pccBottom As DevExpress.XtraBars.PopupControlContainer
    Private WithEvents sbExit As DevExpress.XtraEditors.SimpleButton
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Public WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Private WithEvents mnuFileOpen As DevExpress.XtraBars.BarButtonItem
    Private WithEvents mnuFileSave As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iUndo As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iReplace As DevExpress.XtraBars.BarButtonItem
    Private WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iClose As DevExpress.XtraBars.BarButtonItem
    Private WithEvents mnuFileSaveAs As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iPrint As DevExpress.XtraBars.BarButtonItem
    Private WithEvents mnuFileExit As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iCut As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iCopy As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iPaste As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iClear As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iSelectAll As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iFind As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iFont As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iBullets As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iProtected As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iWeb As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iBold As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iItalic As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iUnderline As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iAlignLeft As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iCenter As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iAlignRight As DevExpress.XtraBars.BarButtonItem
    Private WithEvents iFontColor As DevExpress.XtraBars.BarButtonItem
    Private WithEvents siPosition As DevExpress.XtraBars.BarButtonItem
    Private WithEvents siModified As DevExpress.XtraBars.BarButtonItem
    Private WithEvents siDocName As DevExpress.XtraBars.BarStaticItem
    Private WithEvents bgFontStyle As DevExpress.XtraBars.BarButtonGroup
    Private WithEvents bgAlign As DevExpress.XtraBars.BarButtonGroup
    Private WithEvents bgFont As DevExpress.XtraBars.BarButtonGroup
    Private WithEvents bgBullets As DevExpress.XtraBars.BarButtonGroup
    Private WithEvents sbiPaste As DevExpress.XtraBars.BarSubItem
    Private WithEvents iPasteSpecial As DevExpress.XtraBars.BarButtonItem
End Class
