Partial Class frmClingJSJ

    ' The designer part of this form is not in the code: this makes the controls its pieces declare
    ' and sets them out (DesignerLayout).
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SpinEdit6 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit5 = New DevExpress.XtraEditors.SpinEdit()
        Me.Wind_JSJ1 = New Wind_JSJ()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SuspendLayout()
        DesignerLayout.Arrange(Me, New Object() {Me.SpinEdit1, Me.TextEdit5, Me.TextEdit8, Me.PictureEdit1, Me.PictureEdit2, Me.PictureEdit3, Me.TextEdit2, Me.TextEdit4, Me.TextEdit7, Me.SpinEdit2, Me.TextEdit9, Me.ComboBoxEdit5, Me.TextEdit10, Me.SpinEdit3, Me.TextEdit11, Me.TextEdit12, Me.TextEdit20, Me.TextEdit19, Me.TextEdit18, Me.TextEdit17, Me.TextEdit16, Me.TextEdit15, Me.TextEdit14, Me.TextEdit13, Me.TextEdit25, Me.TextEdit24, Me.TextEdit23, Me.TextEdit22, Me.TextEdit21, Me.ComboBoxEdit10, Me.TextEdit27, Me.TextEdit26, Me.SpinEdit4, Me.ComboBoxEdit6, Me.ComboBoxEdit9, Me.ComboBoxEdit8, Me.ComboBoxEdit7, Me.SpinEdit6, Me.SpinEdit5, Me.Wind_JSJ1, Me.ComboBoxEdit4, Me.ComboBoxEdit3}, _
            New String() {"SpinEdit1", "TextEdit5", "TextEdit8", "PictureEdit1", "PictureEdit2", "PictureEdit3", "TextEdit2", "TextEdit4", "TextEdit7", "SpinEdit2", "TextEdit9", "ComboBoxEdit5", "TextEdit10", "SpinEdit3", "TextEdit11", "TextEdit12", "TextEdit20", "TextEdit19", "TextEdit18", "TextEdit17", "TextEdit16", "TextEdit15", "TextEdit14", "TextEdit13", "TextEdit25", "TextEdit24", "TextEdit23", "TextEdit22", "TextEdit21", "ComboBoxEdit10", "TextEdit27", "TextEdit26", "SpinEdit4", "ComboBoxEdit6", "ComboBoxEdit9", "ComboBoxEdit8", "ComboBoxEdit7", "SpinEdit6", "SpinEdit5", "Wind_JSJ1", "ComboBoxEdit4", "ComboBoxEdit3"}, _
            New String() {"水平架跨数", "水平架跨度(m)", "水平架宽度(m)", "", "", "", "建筑物高度(m)", "主框架跨度(步高)(m)", "主框架宽度(横距)(m)", "主框架跨数(步数)", "", "架体钢管型号", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "混凝土强度等级", "", "", "", "AB杆型钢类型", "AB杆型号", "AC杆型钢类型", "AC杆型号", "", "", "", "", ""})
        ' The form's own wind lists, which its Wind_JSJ1 panel took over, are hidden as on the other
        ' scaffold forms with that panel.
        Me.ComboBoxEdit3.Visible = False
        Me.ComboBoxEdit4.Visible = False
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Name = "frmClingJSJ"
        Me.ResumeLayout(False)
    End Sub

End Class
