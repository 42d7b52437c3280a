Imports System.Math
Imports System.Threading
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTabControl
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTab
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Imports DevExpress.XtraBars.Alerter

Partial Public Class frmMainDev
   Inherits XtraForm
#Region "属性"

    ''' <summary>
    ''' Private fields such as RP1 are reachable only inside frmMainDev. The Friend fields can be
    ''' used from anywhere in this assembly.
    ''' </summary>
    Private WithEvents RP1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents pmNew As DevExpress.XtraBars.PopupMenu
    Private WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Private WithEvents imageCollection1 As DevExpress.Utils.ImageCollection
    ''' <summary>
    ''' WithEvents lets idNew_ItemClick take this button's ItemClick through its Handles clause. A
    ''' click runs NewPro, which offers to save any open file before showing the new-project dialog.
    ''' NewPro then reloads the project tree with no stored expansion state. It loads the new file
    ''' only if mstrFileName names an existing file; otherwise the title shows the project as
    ''' unsaved.
    ''' </summary>
    Private WithEvents idNew As DevExpress.XtraBars.BarButtonItem
#End Region
End Class
