' Holds the control fields of a DevExpress XtraForm. These are two tab controls with their pages,
' group panels, a group box, WinForms labels, DevExpress text, combo-box, check and picture
' editors, one button and an SGJSnet.Wind_JSJ control. Every field is declared WithEvents, so a
' handler written with a Handles clause on one of them is attached when a control is assigned to
' the field. It is detached when the field is reassigned or set to Nothing. Each field stays
' Nothing until assigned, so code that reads a field must run after the controls are created. The
' text, combo-box and check editors and the Wind_JSJ control are Public, while labels, containers,
' the picture editor and the button are Friend.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Partial Public Class frm
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' This is the only button among the fields. A Click handler bound to it with a Handles clause
    ''' relies on this WithEvents field being assigned.
    ''' </summary>
    Friend WithEvents LSimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LXtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents LXtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LGroupControl1 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Public access lets any code holding a frm instance read or set this combo box directly, so
    ''' renaming it or narrowing its access affects every such reference.
    ''' </summary>
    Public WithEvents LComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Labels are Friend rather than Public, so they can be reached only from code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents LLabel44 As System.Windows.Forms.Label
    Friend WithEvents LLabel30 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl6 As DevExpress.XtraEditors.GroupControl
    Public WithEvents LTextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel6 As System.Windows.Forms.Label
    Friend WithEvents LLabel23 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLabel24 As System.Windows.Forms.Label
    Friend WithEvents LLabel25 As System.Windows.Forms.Label
    Friend WithEvents LLabel26 As System.Windows.Forms.Label
    Public WithEvents LTextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel34 As System.Windows.Forms.Label
    Friend WithEvents LLabel29 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLabel9 As System.Windows.Forms.Label
    Public WithEvents LTextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel35 As System.Windows.Forms.Label
    Friend WithEvents LLabel14 As System.Windows.Forms.Label
    Public WithEvents LTextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel11 As System.Windows.Forms.Label
    Friend WithEvents LLabel10 As System.Windows.Forms.Label
    Friend WithEvents LLabel8 As System.Windows.Forms.Label
    Friend WithEvents LLabel7 As System.Windows.Forms.Label
    Friend WithEvents LLabel3 As System.Windows.Forms.Label
    Friend WithEvents LLabel2 As System.Windows.Forms.Label
    Friend WithEvents LLabel1 As System.Windows.Forms.Label
    Public WithEvents LTextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LGroupControl5 As DevExpress.XtraEditors.GroupControl
    Public WithEvents LTextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel20 As System.Windows.Forms.Label
    Friend WithEvents LLabel4 As System.Windows.Forms.Label
    Friend WithEvents LLabel5 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLabel27 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLabel19 As System.Windows.Forms.Label
    Friend WithEvents LLabel18 As System.Windows.Forms.Label
    Friend WithEvents LLabel17 As System.Windows.Forms.Label
    Friend WithEvents LLabel16 As System.Windows.Forms.Label
    Friend WithEvents LLabel15 As System.Windows.Forms.Label
    Friend WithEvents LXtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LGroupControl2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents LTextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel37 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the only check editor among the fields. Its WithEvents declaration lets a Handles
    ''' clause react when its checked state changes.
    ''' </summary>
    Public WithEvents LCheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents LTextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel28 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is typed to the project's own Wind_JSJ control instead of a DevExpress editor,
    ''' and it is Public like the data editors.
    ''' </summary>
    Public WithEvents LWind_JSJ1 As SGJSnet.Wind_JSJ
    Public WithEvents LTextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel13 As System.Windows.Forms.Label
    Friend WithEvents LGroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents LComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLabel45 As System.Windows.Forms.Label
    Friend WithEvents LXtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents LXtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' Unlike the editors around it, this picture editor is Friend, so code outside the assembly
    ''' cannot reach it through a frm instance.
    ''' </summary>
    Friend WithEvents LPictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LGroupControl8 As DevExpress.XtraEditors.GroupControl
    Public WithEvents LTextEdit31 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit30 As DevExpress.XtraEditors.TextEdit
End Class
