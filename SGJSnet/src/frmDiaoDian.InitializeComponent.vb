Partial Class frmDiaoDian

    ' The designer part of this form is not in the code: this makes the controls its pieces declare and
    ' sets them out as SetPos expects: the type list on top, one panel of inputs a type (PanelControl1..6,
    ' labelled by what Calcu and the writer read from them) at PanelControl1's place, the result panel
    ' PanelControl7 at 130 below a 3-row panel, the picture and the OkCancel buttons on the right.
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.OkCancel1 = New OkCancel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit36 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit35 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit34 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit33 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit32 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit31 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit39 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit38 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit37 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit42 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Label4.Name = "Label4"
        Me.Label4.SetBounds(12, 15, 85, 20)
        Me.Label4.Text = "计算类型"
        Me.Panel1.Controls.Add(Me.Label4)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.SetBounds(100, 12, 282, 20)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit1)
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"一点绑扎起吊", "两点绑扎起吊", "三点绑扎起吊", "变截面单点起吊", "变截面两点起吊", "梁板起吊"})
        Me.Label1.Name = "Label1"
        Me.Label1.SetBounds(8, 7, 225, 20)
        Me.Label1.Text = "柱长度l(mm)"
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.SetBounds(240, 4, 120, 20)
        Me.PanelControl1.Controls.Add(Me.TextEdit1)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(8, 33, 225, 20)
        Me.Label2.Text = "柱截面宽度b(mm)"
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.SetBounds(240, 30, 120, 20)
        Me.PanelControl1.Controls.Add(Me.TextEdit2)
        Me.Label3.Name = "Label3"
        Me.Label3.SetBounds(8, 59, 225, 20)
        Me.Label3.Text = "柱截面高度h(mm)"
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.SetBounds(240, 56, 120, 20)
        Me.PanelControl1.Controls.Add(Me.TextEdit3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.SetBounds(12, 40, 370, 86)
        Me.Panel1.Controls.Add(Me.PanelControl1)
        Me.Label5.Name = "Label5"
        Me.Label5.SetBounds(8, 7, 225, 20)
        Me.Label5.Text = "柱长度l(mm)"
        Me.PanelControl2.Controls.Add(Me.Label5)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.SetBounds(240, 4, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit4)
        Me.Label6.Name = "Label6"
        Me.Label6.SetBounds(8, 33, 225, 20)
        Me.Label6.Text = "柱截面宽度b(mm)"
        Me.PanelControl2.Controls.Add(Me.Label6)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.SetBounds(240, 30, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit5)
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(8, 59, 225, 20)
        Me.Label7.Text = "柱截面高度h(mm)"
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.SetBounds(240, 56, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit6)
        Me.Label8.Name = "Label8"
        Me.Label8.SetBounds(8, 85, 225, 20)
        Me.Label8.Text = "柱受拉钢筋型号"
        Me.PanelControl2.Controls.Add(Me.Label8)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.SetBounds(240, 82, 120, 20)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.Label9.Name = "Label9"
        Me.Label9.SetBounds(8, 111, 225, 20)
        Me.Label9.Text = "柱受拉钢筋面积As(mm²)"
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.SetBounds(240, 108, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit8)
        Me.Label10.Name = "Label10"
        Me.Label10.SetBounds(8, 137, 225, 20)
        Me.Label10.Text = "混凝土保护层厚度as(mm)"
        Me.PanelControl2.Controls.Add(Me.Label10)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.SetBounds(240, 134, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit9)
        Me.Label11.Name = "Label11"
        Me.Label11.SetBounds(8, 163, 225, 20)
        Me.Label11.Text = "柱自重G(kN)"
        Me.PanelControl2.Controls.Add(Me.Label11)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.SetBounds(240, 160, 120, 20)
        Me.PanelControl2.Controls.Add(Me.TextEdit7)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.SetBounds(12, 40, 370, 190)
        Me.Panel1.Controls.Add(Me.PanelControl2)
        Me.Label12.Name = "Label12"
        Me.Label12.SetBounds(8, 7, 225, 20)
        Me.Label12.Text = "柱长度l(mm)"
        Me.PanelControl3.Controls.Add(Me.Label12)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.SetBounds(240, 4, 120, 20)
        Me.PanelControl3.Controls.Add(Me.TextEdit10)
        Me.Label13.Name = "Label13"
        Me.Label13.SetBounds(8, 33, 225, 20)
        Me.Label13.Text = "柱截面宽度b(mm)"
        Me.PanelControl3.Controls.Add(Me.Label13)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.SetBounds(240, 30, 120, 20)
        Me.PanelControl3.Controls.Add(Me.TextEdit11)
        Me.Label14.Name = "Label14"
        Me.Label14.SetBounds(8, 59, 225, 20)
        Me.Label14.Text = "柱截面高度h(mm)"
        Me.PanelControl3.Controls.Add(Me.Label14)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.SetBounds(240, 56, 120, 20)
        Me.PanelControl3.Controls.Add(Me.TextEdit12)
        Me.Label15.Name = "Label15"
        Me.Label15.SetBounds(8, 85, 225, 20)
        Me.Label15.Text = "绑扎吊点位置距离柱端l1(mm)"
        Me.PanelControl3.Controls.Add(Me.Label15)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.SetBounds(240, 82, 120, 20)
        Me.PanelControl3.Controls.Add(Me.TextEdit14)
        Me.Label16.Name = "Label16"
        Me.Label16.SetBounds(8, 111, 225, 20)
        Me.Label16.Text = "柱自重G(kN)"
        Me.PanelControl3.Controls.Add(Me.Label16)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.SetBounds(240, 108, 120, 20)
        Me.PanelControl3.Controls.Add(Me.TextEdit13)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.SetBounds(12, 40, 370, 138)
        Me.Panel1.Controls.Add(Me.PanelControl3)
        Me.Label17.Name = "Label17"
        Me.Label17.SetBounds(8, 7, 225, 20)
        Me.Label17.Text = "大断面部分柱子长度l1(mm)"
        Me.PanelControl4.Controls.Add(Me.Label17)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.SetBounds(240, 4, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit15)
        Me.Label18.Name = "Label18"
        Me.Label18.SetBounds(8, 33, 225, 20)
        Me.Label18.Text = "大断面截面宽度b1(mm)"
        Me.PanelControl4.Controls.Add(Me.Label18)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.SetBounds(240, 30, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit16)
        Me.Label19.Name = "Label19"
        Me.Label19.SetBounds(8, 59, 225, 20)
        Me.Label19.Text = "大断面截面高度h1(mm)"
        Me.PanelControl4.Controls.Add(Me.Label19)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.SetBounds(240, 56, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit17)
        Me.Label20.Name = "Label20"
        Me.Label20.SetBounds(8, 85, 225, 20)
        Me.Label20.Text = "大断面受弯钢筋配筋面积(mm²)"
        Me.PanelControl4.Controls.Add(Me.Label20)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.SetBounds(240, 82, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit18)
        Me.Label21.Name = "Label21"
        Me.Label21.SetBounds(8, 111, 225, 20)
        Me.Label21.Text = "小断面部分柱子长度l2(mm)"
        Me.PanelControl4.Controls.Add(Me.Label21)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.SetBounds(240, 108, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit19)
        Me.Label22.Name = "Label22"
        Me.Label22.SetBounds(8, 137, 225, 20)
        Me.Label22.Text = "小断面截面宽度b2(mm)"
        Me.PanelControl4.Controls.Add(Me.Label22)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.SetBounds(240, 134, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit20)
        Me.Label23.Name = "Label23"
        Me.Label23.SetBounds(8, 163, 225, 20)
        Me.Label23.Text = "小断面截面高度h2(mm)"
        Me.PanelControl4.Controls.Add(Me.Label23)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.SetBounds(240, 160, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit21)
        Me.Label24.Name = "Label24"
        Me.Label24.SetBounds(8, 189, 225, 20)
        Me.Label24.Text = "小断面受弯钢筋配筋面积(mm²)"
        Me.PanelControl4.Controls.Add(Me.Label24)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.SetBounds(240, 186, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit22)
        Me.Label25.Name = "Label25"
        Me.Label25.SetBounds(8, 215, 225, 20)
        Me.Label25.Text = "吊点位置距离小断面柱顶x(mm)"
        Me.PanelControl4.Controls.Add(Me.Label25)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.SetBounds(240, 212, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit23)
        Me.Label26.Name = "Label26"
        Me.Label26.SetBounds(8, 241, 225, 20)
        Me.Label26.Text = "钢筋型号"
        Me.PanelControl4.Controls.Add(Me.Label26)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.SetBounds(240, 238, 120, 20)
        Me.PanelControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.Label27.Name = "Label27"
        Me.Label27.SetBounds(8, 267, 225, 20)
        Me.Label27.Text = "混凝土保护层厚度as(mm)"
        Me.PanelControl4.Controls.Add(Me.Label27)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.SetBounds(240, 264, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit24)
        Me.Label28.Name = "Label28"
        Me.Label28.SetBounds(8, 293, 225, 20)
        Me.Label28.Text = "动力系数"
        Me.PanelControl4.Controls.Add(Me.Label28)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.SetBounds(240, 290, 120, 20)
        Me.PanelControl4.Controls.Add(Me.TextEdit25)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.SetBounds(12, 40, 370, 320)
        Me.Panel1.Controls.Add(Me.PanelControl4)
        Me.Label29.Name = "Label29"
        Me.Label29.SetBounds(8, 7, 225, 20)
        Me.Label29.Text = "大断面部分柱子长度l1(mm)"
        Me.PanelControl5.Controls.Add(Me.Label29)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.SetBounds(240, 4, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit26)
        Me.Label30.Name = "Label30"
        Me.Label30.SetBounds(8, 33, 225, 20)
        Me.Label30.Text = "大断面截面宽度b1(mm)"
        Me.PanelControl5.Controls.Add(Me.Label30)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.SetBounds(240, 30, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit27)
        Me.Label31.Name = "Label31"
        Me.Label31.SetBounds(8, 59, 225, 20)
        Me.Label31.Text = "大断面截面高度h1(mm)"
        Me.PanelControl5.Controls.Add(Me.Label31)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.SetBounds(240, 56, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit28)
        Me.Label32.Name = "Label32"
        Me.Label32.SetBounds(8, 85, 225, 20)
        Me.Label32.Text = "大断面受弯钢筋配筋面积(mm²)"
        Me.PanelControl5.Controls.Add(Me.Label32)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.SetBounds(240, 82, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit29)
        Me.Label33.Name = "Label33"
        Me.Label33.SetBounds(8, 111, 225, 20)
        Me.Label33.Text = "小断面部分柱子长度l2(mm)"
        Me.PanelControl5.Controls.Add(Me.Label33)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.SetBounds(240, 108, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit30)
        Me.Label34.Name = "Label34"
        Me.Label34.SetBounds(8, 137, 225, 20)
        Me.Label34.Text = "小断面截面宽度b2(mm)"
        Me.PanelControl5.Controls.Add(Me.Label34)
        Me.TextEdit31.Name = "TextEdit31"
        Me.TextEdit31.SetBounds(240, 134, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit31)
        Me.Label35.Name = "Label35"
        Me.Label35.SetBounds(8, 163, 225, 20)
        Me.Label35.Text = "小断面截面高度h2(mm)"
        Me.PanelControl5.Controls.Add(Me.Label35)
        Me.TextEdit32.Name = "TextEdit32"
        Me.TextEdit32.SetBounds(240, 160, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit32)
        Me.Label36.Name = "Label36"
        Me.Label36.SetBounds(8, 189, 225, 20)
        Me.Label36.Text = "小断面受弯钢筋配筋面积(mm²)"
        Me.PanelControl5.Controls.Add(Me.Label36)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.SetBounds(240, 186, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit33)
        Me.Label37.Name = "Label37"
        Me.Label37.SetBounds(8, 215, 225, 20)
        Me.Label37.Text = "混凝土保护层厚度as(mm)"
        Me.PanelControl5.Controls.Add(Me.Label37)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.SetBounds(240, 212, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit34)
        Me.Label38.Name = "Label38"
        Me.Label38.SetBounds(8, 241, 225, 20)
        Me.Label38.Text = "钢绳与桩身的夹角(°)"
        Me.PanelControl5.Controls.Add(Me.Label38)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.SetBounds(240, 238, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit35)
        Me.Label39.Name = "Label39"
        Me.Label39.SetBounds(8, 267, 225, 20)
        Me.Label39.Text = "动力系数"
        Me.PanelControl5.Controls.Add(Me.Label39)
        Me.TextEdit36.Name = "TextEdit36"
        Me.TextEdit36.SetBounds(240, 264, 120, 20)
        Me.PanelControl5.Controls.Add(Me.TextEdit36)
        Me.Label40.Name = "Label40"
        Me.Label40.SetBounds(8, 293, 225, 20)
        Me.Label40.Text = "混凝土强度等级"
        Me.PanelControl5.Controls.Add(Me.Label40)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.SetBounds(240, 290, 120, 20)
        Me.PanelControl5.Controls.Add(Me.ComboBoxEdit4)
        Me.Label41.Name = "Label41"
        Me.Label41.SetBounds(8, 319, 225, 20)
        Me.Label41.Text = "钢筋型号"
        Me.PanelControl5.Controls.Add(Me.Label41)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.SetBounds(240, 316, 120, 20)
        Me.PanelControl5.Controls.Add(Me.ComboBoxEdit5)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.SetBounds(8, 342, 350, 20)
        Me.PanelControl5.Controls.Add(Me.CheckEdit1)
        Me.CheckEdit1.Properties.Caption = "一吊点设置在牛腿位置"
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.SetBounds(12, 40, 370, 372)
        Me.Panel1.Controls.Add(Me.PanelControl5)
        Me.Label42.Name = "Label42"
        Me.Label42.SetBounds(8, 7, 225, 20)
        Me.Label42.Text = "梁板长度l(mm)"
        Me.PanelControl6.Controls.Add(Me.Label42)
        Me.TextEdit37.Name = "TextEdit37"
        Me.TextEdit37.SetBounds(240, 4, 120, 20)
        Me.PanelControl6.Controls.Add(Me.TextEdit37)
        Me.Label43.Name = "Label43"
        Me.Label43.SetBounds(8, 33, 225, 20)
        Me.Label43.Text = "梁板截面宽度b(mm)"
        Me.PanelControl6.Controls.Add(Me.Label43)
        Me.TextEdit38.Name = "TextEdit38"
        Me.TextEdit38.SetBounds(240, 30, 120, 20)
        Me.PanelControl6.Controls.Add(Me.TextEdit38)
        Me.Label44.Name = "Label44"
        Me.Label44.SetBounds(8, 59, 225, 20)
        Me.Label44.Text = "梁板截面高度h(mm)"
        Me.PanelControl6.Controls.Add(Me.Label44)
        Me.TextEdit39.Name = "TextEdit39"
        Me.TextEdit39.SetBounds(240, 56, 120, 20)
        Me.PanelControl6.Controls.Add(Me.TextEdit39)
        Me.Label45.Name = "Label45"
        Me.Label45.SetBounds(8, 85, 225, 20)
        Me.Label45.Text = "钢绳与梁板身的夹角(°)"
        Me.PanelControl6.Controls.Add(Me.Label45)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.SetBounds(240, 82, 120, 20)
        Me.PanelControl6.Controls.Add(Me.TextEdit40)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.SetBounds(12, 40, 370, 112)
        Me.Panel1.Controls.Add(Me.PanelControl6)
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"Q235", "Q345", "Q390"})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"Q235", "Q345", "Q390"})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Q235", "Q345", "Q390"})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.Label46.Name = "Label46"
        Me.Label46.SetBounds(8, 6, 355, 20)
        Me.Label46.Text = "计算结果"
        Me.PanelControl7.Controls.Add(Me.Label46)
        Me.Label47.Name = "Label47"
        Me.Label47.SetBounds(8, 34, 90, 20)
        Me.Label47.Text = "吊点位置(mm)"
        Me.PanelControl7.Controls.Add(Me.Label47)
        Me.Label48.Name = "Label48"
        Me.Label48.SetBounds(100, 34, 28, 20)
        Me.Label48.Text = "x"
        Me.PanelControl7.Controls.Add(Me.Label48)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.SetBounds(130, 31, 80, 20)
        Me.PanelControl7.Controls.Add(Me.TextEdit41)
        Me.Label49.Name = "Label49"
        Me.Label49.SetBounds(218, 34, 28, 20)
        Me.Label49.Text = "x2"
        Me.PanelControl7.Controls.Add(Me.Label49)
        Me.TextEdit42.Name = "TextEdit42"
        Me.TextEdit42.SetBounds(248, 31, 80, 20)
        Me.PanelControl7.Controls.Add(Me.TextEdit42)
        Me.Label49.Visible = False
        Me.TextEdit42.Visible = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.SetBounds(8, 60, 80, 24)
        Me.SimpleButton1.Text = "计算"
        Me.PanelControl7.Controls.Add(Me.SimpleButton1)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.SetBounds(12, 130, 370, 92)
        Me.Panel1.Controls.Add(Me.PanelControl7)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.SetBounds(395, 12, 290, 290)
        Me.Panel1.Controls.Add(Me.PictureEdit1)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.SetBounds(700, 12, 82, 195)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.Panel1)
        Me.ClientSize = New System.Drawing.Size(790, 320)
        Me.Name = "frmDiaoDian"
        Me.Text = "柱绑扎吊点位置计算"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
