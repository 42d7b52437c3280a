Partial Class frmShiClingCalcu
    Inherits BaseForm

    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TowerParam1 As TowerParam
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmWindPower_TD1 As frmWindPower_TD
    Public WithEvents ClingGrid1 As ClingGrid
    Public WithEvents Combo4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Ty4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Tx4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Ty3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Tx3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Ty2 As DevExpress.XtraEditors.TextEdit
End Class
