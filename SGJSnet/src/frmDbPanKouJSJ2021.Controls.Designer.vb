Partial Class frmDbPanKouJSJ2021
    Inherits BaseForm

    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Private WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Private WithEvents fPro As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents fProp As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox7 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox8 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox9 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents RepositoryItemComboBox10 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Private WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Private WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Private WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Private WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Private WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
End Class
