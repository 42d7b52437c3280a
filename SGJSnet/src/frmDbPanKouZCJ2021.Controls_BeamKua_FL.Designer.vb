Imports DevExpress.XtraEditors

Partial Class frmDbPanKouZCJ2021
    Inherits BaseForm

    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As frmSecondMatterSel
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As TextEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As TextEdit
    Public WithEvents FLThickness As TextEdit
    Public WithEvents FLWidthRatio As TextEdit
    Public WithEvents FLSteelRatio As TextEdit
    Public WithEvents FLDays As TextEdit
    Public WithEvents FLConLevel As ComboBoxEdit
    Public WithEvents FLSteelLevel As ComboBoxEdit
    Public WithEvents X_t As ComboBoxEdit
    Public WithEvents X_Fai As ComboBoxEdit
    Public WithEvents X_Mat As ComboBoxEdit
    Public WithEvents Y_t As ComboBoxEdit
    Public WithEvents Y_Fai As ComboBoxEdit
    Public WithEvents Y_Mat As ComboBoxEdit
    Public WithEvents TextEdit6 As TextEdit
    Public WithEvents TextEdit36 As TextEdit
    Public WithEvents ComboBoxEdit18 As ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As ComboBoxEdit
End Class
