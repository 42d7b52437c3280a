Partial Class Wind_JSJ
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        setControl()
    End Sub

    Friend WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl5 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit31 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
End Class
