Partial Class frmDoorSpec
    Inherits BaseForm

    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit9 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit10 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit11 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit12 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit5 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit6 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents Wind_JSJ1 As SGJSnet.Wind_JSJ
    Public WithEvents SpinEdit7 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit16 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit15 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit14 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit13 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit8 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit18 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit17 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit20 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit19 As DevExpress.XtraEditors.SpinEdit
End Class
