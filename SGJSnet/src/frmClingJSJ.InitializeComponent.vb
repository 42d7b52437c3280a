Partial Class frmClingJSJ

    ' The inputs of its book's values that none of its pieces declares (Jsj_Cling reads them), and
    ' OkCancel1, which carries its 计算书 buttons.
    Friend WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' SpinEdit7 and SpinEdit8 take the count of board layers and of levels worked at once;
    ''' DesignerLayout.Arrange captions each control by its matching position in its three arrays.
    ''' </summary>
    Friend WithEvents SpinEdit7 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit8 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' SpinEdit9 to SpinEdit14 count the right-angle, butt and swivel couplers in pairs, outer row
    ''' first and then inner.
    ''' </summary>
    Friend WithEvents SpinEdit9 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit10 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit11 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit12 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit13 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit14 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' Both lists get the same eleven tube sizes as ComboBoxEdit5, one for the horizontal frame and
    ''' one for the main frame.
    ''' </summary>
    Friend WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents OkCancel1 As OkCancel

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
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.SpinEdit7 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit8 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit9 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit10 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit11 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit12 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit13 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit14 = New DevExpress.XtraEditors.SpinEdit()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.OkCancel1 = New OkCancel()
        Me.SuspendLayout()
        ' The lists' items: the tubes in the order whose indexes Jsj_Cling weighs (0-3 0.0384 kN/m, 7
        ' 0.0397, others 0.0355), the steel types of SetCombo's cases, the grades GetFc knows.
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5"})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5"})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"Φ48×3.5", "Φ48×3.25", "Φ48×3.2", "Φ48×3.0", "Φ51×3.0", "Φ48×2.9", "Φ48×2.8", "Φ48.3×3.6", "Φ48×2.7", "Φ48×2.6", "Φ48×2.5"})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"工字钢", "槽钢", "角钢"})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"工字钢", "槽钢", "角钢"})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        DesignerLayout.Arrange(Me, New Object() {Me.SpinEdit1, Me.TextEdit5, Me.TextEdit8, Me.ComboBoxEdit11, Me.PictureEdit1, Me.PictureEdit2, Me.PictureEdit3, Me.TextEdit2, Me.TextEdit28, Me.TextEdit4, Me.TextEdit7, Me.SpinEdit2, Me.ComboBoxEdit12, Me.TextEdit9, Me.ComboBoxEdit5, Me.TextEdit10, Me.SpinEdit3, Me.SpinEdit7, Me.SpinEdit8, Me.TextEdit11, Me.TextEdit12, Me.SpinEdit9, Me.SpinEdit10, Me.TextEdit13, Me.SpinEdit11, Me.SpinEdit12, Me.TextEdit14, Me.SpinEdit13, Me.SpinEdit14, Me.TextEdit15, Me.TextEdit16, Me.TextEdit17, Me.TextEdit18, Me.TextEdit19, Me.TextEdit20, Me.TextEdit21, Me.TextEdit22, Me.TextEdit23, Me.TextEdit24, Me.TextEdit25, Me.TextEdit26, Me.ComboBoxEdit10, Me.TextEdit27, Me.ComboBoxEdit6, Me.ComboBoxEdit9, Me.SpinEdit4, Me.ComboBoxEdit8, Me.ComboBoxEdit7, Me.SpinEdit5, Me.SpinEdit6, Me.Wind_JSJ1, Me.ComboBoxEdit4, Me.ComboBoxEdit3, Me.OkCancel1}, _
            New String() {"SpinEdit1", "TextEdit5", "TextEdit8", "ComboBoxEdit11", "PictureEdit1", "PictureEdit2", "PictureEdit3", "TextEdit2", "TextEdit28", "TextEdit4", "TextEdit7", "SpinEdit2", "ComboBoxEdit12", "TextEdit9", "ComboBoxEdit5", "TextEdit10", "SpinEdit3", "SpinEdit7", "SpinEdit8", "TextEdit11", "TextEdit12", "SpinEdit9", "SpinEdit10", "TextEdit13", "SpinEdit11", "SpinEdit12", "TextEdit14", "SpinEdit13", "SpinEdit14", "TextEdit15", "TextEdit16", "TextEdit17", "TextEdit18", "TextEdit19", "TextEdit20", "TextEdit21", "TextEdit22", "TextEdit23", "TextEdit24", "TextEdit25", "TextEdit26", "ComboBoxEdit10", "TextEdit27", "ComboBoxEdit6", "ComboBoxEdit9", "SpinEdit4", "ComboBoxEdit8", "ComboBoxEdit7", "SpinEdit5", "SpinEdit6", "Wind_JSJ1", "ComboBoxEdit4", "ComboBoxEdit3", "OkCancel1"}, _
            New String() {"水平架跨数", "水平架跨度(m)", "水平架宽度(m)", "水平架钢管型号", "", "", "", "建筑物高度(m)", "建筑物层高(m)", "主框架跨度(步高)(m)", "主框架宽度(横距)(m)", "主框架跨数(步数)", "主框架钢管型号", "小横杆伸出长度(m)", "架体钢管型号", "防护栏杆高度(m)", "一步内防护栏数量", "脚手板的铺设层数", "同时施工层数", "剪刀撑总长(m)", "主框架自重(kN)", "外排直角扣件个数", "内排直角扣件个数", "内排直角扣件自重(N)", "外排对接扣件个数", "内排对接扣件个数", "内排对接扣件自重(N)", "外排旋转扣件个数", "内排旋转扣件个数", "内排旋转扣件自重(N)", "均布荷载标准值(kN/m2)", "升降工况荷载(kN/m2)", "脚手板自重标准值(kN/m2)", "栏杆脚手板标准值(kN/m)", "安全网自重标准值(kN/m2)", "a杆长(m)", "b杆长(m)", "BC杆长(m)", "螺栓直径(mm)", "螺栓有效直径(mm)", "高度h(m)", "混凝土强度等级", "外墙厚度(mm)", "AB杆型钢类型", "AB杆型号", "AB杆组合数量", "AC杆型钢类型", "AC杆型号", "AC杆组合数量", "螺栓数量", "", "", "", ""})
        ' The form's own wind lists, which its Wind_JSJ1 panel took over, are hidden as on the other
        ' scaffold forms with that panel.
        Me.ComboBoxEdit3.Visible = False
        Me.ComboBoxEdit4.Visible = False
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Name = "frmClingJSJ"
        Me.ResumeLayout(False)
    End Sub

End Class
