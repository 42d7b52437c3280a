Partial Class frmBigBeamCM
    Inherits BaseForm

    Public WithEvents Panel2 As Panel
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents ButtonEdit2 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
End Class
