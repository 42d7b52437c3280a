Imports DevExpress.Utils
Imports DevExpress.XtraBars
Partial Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private WithEvents sbiFind As BarSubItem

    Private WithEvents mnuFileNew As BarButtonItem

    Private WithEvents iLargeUndo As BarLargeButtonItem

    Private WithEvents iTemplate As BarButtonItem

    Private WithEvents iPaintStyle As BarButtonItem

    Private WithEvents rgbiSkins As RibbonGalleryBarItem

    Private WithEvents beiFontSize As BarEditItem
    Private WithEvents rgbiFont As RibbonGalleryBarItem

    Private WithEvents bbiFontColorPopup As BarButtonItem
    Private WithEvents rgbiFontColor As RibbonGalleryBarItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents biStyle As DevExpress.XtraBars.BarEditItem
    Private WithEvents editButtonGroup As BarButtonGroup

    Private WithEvents beScheme As BarEditItem
    Friend WithEvents mnuOpenOld3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuProjOpt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrjInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuEG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDevPara As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAddNode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDelNode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuProperty As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuCodeAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CodePart10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tab9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuContent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUpdateInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAbout As DevExpress.XtraBars.BarButtonItem
    Private WithEvents imageCollection1 As ImageCollection
End Class
