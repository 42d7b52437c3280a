' Part of a form derived from BaseForm that exposes DevExpress editor fields publicly; its Load
' handler sets glngModSign to 1 and then calls DrawWMFPic and setControl, so both run after that
' value is set.
Partial Public Class frmWanKouBeam
    Inherits BaseForm

    ''' <summary>
    ''' Each editor is declared WithEvents, so methods elsewhere in this partial class can handle
    ''' its events through Handles clauses. Because the fields are Public, code outside the form can
    ''' also read or replace them.
    ''' </summary>
    Public WithEvents PopupContainerEdit7 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Runs when the form's Load event fires, before the form is first shown.
    ''' </summary>
    Private Sub frmWanKouBeam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set first so that DrawWMFPic and setControl see the value 1 if they read it.
        glngModSign = 1

        DrawWMFPic()
        setControl()
    End Sub
End Class
