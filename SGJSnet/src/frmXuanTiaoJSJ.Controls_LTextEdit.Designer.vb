Partial Class frmXuanTiaoJSJ
    Inherits BaseForm

    Public WithEvents TextEdit42 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit43 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit44 As DevExpress.XtraEditors.TextEdit
    Public WithEvents g_dynamicCoeff As DevExpress.XtraEditors.TextEdit
    Public WithEvents g_dynamicLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit31 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit30 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit6 As DevExpress.XtraEditors.TextEdit
End Class
