Partial Class frmPanKouManTang2021
    Inherits SGJSnet.BaseForm

    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit14 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit22 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit23 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit24 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Wind_JSJ1 As SGJSnet.Wind_JSJ
    Public WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents ButtonEdit2 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit35 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit5 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
End Class
