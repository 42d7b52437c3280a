' Declares labels, text editors, combo boxes and group boxes of the DevExpress form frm, and
' closes the form when the LSimpleButton1 button is clicked.
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports ZalvaNo.PKPM


Partial Public Class frm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses. The Public
    ''' editors can be read or set from outside the form, while the Friend labels and groups are
    ''' reachable only within the assembly.
    ''' </summary>
    Friend WithEvents LLabel41 As System.Windows.Forms.Label
    Friend WithEvents LLabel39 As System.Windows.Forms.Label
    Public WithEvents LTextEdit26 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel40 As System.Windows.Forms.Label
    Public WithEvents LTextEdit28 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel43 As System.Windows.Forms.Label
    Friend WithEvents LLabel42 As System.Windows.Forms.Label
    Public WithEvents LTextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit29 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LGroupControl7 As DevExpress.XtraEditors.GroupControl
    Public WithEvents LTextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel38 As System.Windows.Forms.Label
    Public WithEvents LTextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel22 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel12 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LGroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel36 As System.Windows.Forms.Label
    Public WithEvents LComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel32 As System.Windows.Forms.Label
    Friend WithEvents LLabel33 As System.Windows.Forms.Label
    Public WithEvents LTextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel31 As System.Windows.Forms.Label
    Public WithEvents LTextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLabel21 As System.Windows.Forms.Label

    ''' <summary>
    ''' With no Handles clause, this runs only if attached with AddHandler, and its body does
    ''' nothing.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing, which a handler may cancel. A modeless form is then disposed,
    ''' while one shown with ShowDialog is only hidden.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSimpleButton1.Click
        Me.Close()
    End Sub

End Class
