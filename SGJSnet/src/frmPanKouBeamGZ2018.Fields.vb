Imports System.Data.OleDb
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Math

Imports GarlaVik
Imports Xceed.Words.NET

Partial Public Class frmPanKouBeamGZ2018

    Inherits BaseForm
    ''' <summary>
    ''' Public editors can be read and written from outside the assembly, so renaming them or
    ''' narrowing their access can break callers there.
    ''' </summary>
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' WithEvents means any handler in this class that names one of these fields in a Handles
    ''' clause is attached to whatever editor the field holds; assigning a new editor moves those
    ''' handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A CheckEdit exposes its state through Checked, so code reading it gets a Boolean rather than
    ''' text.
    ''' </summary>
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A ButtonEdit raises ButtonClick for its embedded buttons, separately from changes to its
    ''' text.
    ''' </summary>
    Public WithEvents ButtonEdit6 As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' PopupContainerEdit shows its dropdown from a separately assigned PopupContainerControl
    ''' rather than from an item list.
    ''' </summary>
    Public WithEvents PopupContainerEdit8 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' This field and the three frm-typed fields come from the SGJSnet namespace, so the events
    ''' that handlers can bind to are whatever those types declare.
    ''' </summary>
    Public WithEvents Wind_JSJ2 As SGJSnet.Wind_JSJ
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As SGJSnet.frmSecondMatterSel
    Public WithEvents FrmMuFangParam1 As SGJSnet.frmMuFangParam
    Public WithEvents FrmTopMatterSel1 As SGJSnet.frmTopMatterSel
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit5 As DevExpress.XtraEditors.PopupContainerEdit
    ''' <summary>
    ''' SpinEdit keeps its number in Value as a Decimal, so arithmetic with Double values needs a
    ''' conversion.
    ''' </summary>
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents ButtonEdit7 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit7 As DevExpress.XtraEditors.PopupContainerEdit


End Class
