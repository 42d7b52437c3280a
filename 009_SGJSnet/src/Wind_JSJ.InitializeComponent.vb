Partial Class Wind_JSJ

    ' The designer part of this control is not in the code: this makes its controls and sets them out.
    ' Main face: the wind check box and the three values - basic wind pressure (PopupContainerEdit3,
    ' city panel 1), height factor μz (PopupContainerEdit2, panel 2) and shape factor μs
    ' (PopupContainerEdit1, whose panel 3..7 the Load handler picks by edition).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit31 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl3 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl4 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl5 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl6 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl7 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.SuspendLayout()
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(3, 3)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.CheckEdit1)
        Me.CheckEdit1.Properties.Caption = "计算风荷载"
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Size = New System.Drawing.Size(170, 16)
        Me.Controls.Add(Me.Label1)
        Me.Label1.Text = "基本风压(kN/m²)"
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(180, 27)
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit3)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.Size = New System.Drawing.Size(170, 16)
        Me.Controls.Add(Me.Label2)
        Me.Label2.Text = "风压高度变化系数μz"
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(180, 52)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(3, 80)
        Me.Label3.Size = New System.Drawing.Size(170, 16)
        Me.Controls.Add(Me.Label3)
        Me.Label3.Text = "风荷载体型系数μs"
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(180, 77)
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit1)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl1
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(5, 8)
        Me.Label4.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl1.Controls.Add(Me.Label4)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(5, 32)
        Me.Label5.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl1.Controls.Add(Me.Label5)
        Me.ComboBoxEdit31.Name = "ComboBoxEdit31"
        Me.ComboBoxEdit31.Location = New System.Drawing.Point(150, 29)
        Me.ComboBoxEdit31.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit31)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(5, 56)
        Me.Label6.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl1.Controls.Add(Me.Label6)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(150, 53)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(5, 80)
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl1.Controls.Add(Me.Label7)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(150, 77)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit21)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(5, 101)
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton1)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(300, 132)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.PopupContainerControl1.Visible = False
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(5, 8)
        Me.Label8.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl2.Controls.Add(Me.Label8)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(5, 32)
        Me.Label9.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl2.Controls.Add(Me.Label9)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(150, 29)
        Me.TextEdit1.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl2.Controls.Add(Me.TextEdit1)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(5, 53)
        Me.SimpleButton2.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl2.Controls.Add(Me.SimpleButton2)
        Me.PopupContainerControl2.Size = New System.Drawing.Size(300, 84)
        Me.Controls.Add(Me.PopupContainerControl2)
        Me.PopupContainerControl2.Visible = False
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"A类 (近海或湖岸区)", "B类 (田野、乡村、丛林、丘陵及房屋稀疏的乡镇)", "C类 (有密集建筑群的城市市区)", "D类 (有密集建筑群且房屋较高的城市市区)"})
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl3
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(5, 8)
        Me.Label10.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl3.Controls.Add(Me.Label10)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit4)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(5, 32)
        Me.Label11.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl3.Controls.Add(Me.Label11)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(150, 29)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"敞开式", "全封闭、半封闭(背靠建筑物为全封闭墙)", "全封闭、半封闭(背靠建筑物为敞开、框架和开洞墙)"})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"按挡风面积计算挡风系数", "按密目式安全立网计算挡风系数"})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(5, 53)
        Me.PopupContainerControl3.Controls.Add(Me.GroupControl1)
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(5, 25)
        Me.Label12.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(150, 22)
        Me.TextEdit2.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(5, 49)
        Me.Label13.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(150, 46)
        Me.TextEdit3.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(5, 73)
        Me.Label14.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(150, 70)
        Me.TextEdit4.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(5, 97)
        Me.Label15.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(150, 94)
        Me.TextEdit5.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(5, 121)
        Me.Label16.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(150, 118)
        Me.TextEdit6.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(5, 145)
        Me.Label17.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(150, 142)
        Me.TextEdit7.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit7)
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(5, 169)
        Me.Label18.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(150, 166)
        Me.TextEdit8.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(5, 193)
        Me.Label19.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label19)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(150, 190)
        Me.TextEdit9.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(5, 217)
        Me.Label20.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label20)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Location = New System.Drawing.Point(150, 214)
        Me.ButtonEdit1.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.ButtonEdit1)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(5, 241)
        Me.Label21.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(150, 238)
        Me.TextEdit10.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.TextEdit10)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(5, 262)
        Me.RadioGroup1.Size = New System.Drawing.Size(280, 60)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(5, 326)
        Me.RadioGroup2.Size = New System.Drawing.Size(280, 60)
        Me.GroupControl1.Controls.Add(Me.RadioGroup2)
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(5, 393)
        Me.Label22.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label22)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Location = New System.Drawing.Point(150, 390)
        Me.SpinEdit1.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.SpinEdit1)
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(5, 417)
        Me.Label23.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl1.Controls.Add(Me.Label23)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Location = New System.Drawing.Point(150, 414)
        Me.SpinEdit2.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl1.Controls.Add(Me.SpinEdit2)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(5, 438)
        Me.CheckEdit2.Size = New System.Drawing.Size(280, 20)
        Me.GroupControl1.Controls.Add(Me.CheckEdit2)
        Me.GroupControl1.Size = New System.Drawing.Size(290, 467)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(5, 53)
        Me.PopupContainerControl3.Controls.Add(Me.GroupControl2)
        Me.Label24.Name = "Label24"
        Me.Label24.Location = New System.Drawing.Point(5, 25)
        Me.Label24.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label24)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(150, 22)
        Me.TextEdit11.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.TextEdit11)
        Me.Label25.Name = "Label25"
        Me.Label25.Location = New System.Drawing.Point(5, 49)
        Me.Label25.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label25)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(150, 46)
        Me.TextEdit12.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.TextEdit12)
        Me.Label26.Name = "Label26"
        Me.Label26.Location = New System.Drawing.Point(5, 73)
        Me.Label26.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label26)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(150, 70)
        Me.TextEdit13.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.TextEdit13)
        Me.Label27.Name = "Label27"
        Me.Label27.Location = New System.Drawing.Point(5, 97)
        Me.Label27.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label27)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Location = New System.Drawing.Point(150, 94)
        Me.TextEdit14.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.TextEdit14)
        Me.Label28.Name = "Label28"
        Me.Label28.Location = New System.Drawing.Point(5, 121)
        Me.Label28.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label28)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Location = New System.Drawing.Point(150, 118)
        Me.TextEdit15.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.TextEdit15)
        Me.Label29.Name = "Label29"
        Me.Label29.Location = New System.Drawing.Point(5, 145)
        Me.Label29.Size = New System.Drawing.Size(140, 16)
        Me.GroupControl2.Controls.Add(Me.Label29)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Location = New System.Drawing.Point(150, 142)
        Me.SpinEdit3.Size = New System.Drawing.Size(130, 20)
        Me.GroupControl2.Controls.Add(Me.SpinEdit3)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 166)
        Me.PictureEdit1.Size = New System.Drawing.Size(280, 60)
        Me.GroupControl2.Controls.Add(Me.PictureEdit1)
        Me.GroupControl2.Size = New System.Drawing.Size(290, 235)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(5, 525)
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl3.Controls.Add(Me.SimpleButton3)
        Me.PopupContainerControl3.Size = New System.Drawing.Size(300, 555)
        Me.Controls.Add(Me.PopupContainerControl3)
        Me.PopupContainerControl3.Visible = False
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        Me.Label30.Name = "Label30"
        Me.Label30.Location = New System.Drawing.Point(5, 8)
        Me.Label30.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl4.Controls.Add(Me.Label30)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Location = New System.Drawing.Point(150, 5)
        Me.TextEdit16.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl4.Controls.Add(Me.TextEdit16)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(5, 29)
        Me.SimpleButton4.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl4.Controls.Add(Me.SimpleButton4)
        Me.PopupContainerControl4.Size = New System.Drawing.Size(300, 60)
        Me.Controls.Add(Me.PopupContainerControl4)
        Me.PopupContainerControl4.Visible = False
        Me.PopupContainerControl5.Name = "PopupContainerControl5"
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Location = New System.Drawing.Point(5, 5)
        Me.SimpleButton5.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl5.Controls.Add(Me.SimpleButton5)
        Me.PopupContainerControl5.Size = New System.Drawing.Size(300, 36)
        Me.Controls.Add(Me.PopupContainerControl5)
        Me.PopupContainerControl5.Visible = False
        Me.PopupContainerControl6.Name = "PopupContainerControl6"
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(5, 8)
        Me.Label31.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl6.Controls.Add(Me.Label31)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl6.Controls.Add(Me.ComboBoxEdit7)
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(5, 32)
        Me.Label32.Size = New System.Drawing.Size(140, 16)
        Me.PopupContainerControl6.Controls.Add(Me.Label32)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Location = New System.Drawing.Point(150, 29)
        Me.ButtonEdit2.Size = New System.Drawing.Size(130, 20)
        Me.PopupContainerControl6.Controls.Add(Me.ButtonEdit2)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Location = New System.Drawing.Point(5, 53)
        Me.SimpleButton7.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl6.Controls.Add(Me.SimpleButton7)
        Me.PopupContainerControl6.Size = New System.Drawing.Size(300, 84)
        Me.Controls.Add(Me.PopupContainerControl6)
        Me.PopupContainerControl6.Visible = False
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"按计算取值", "取0.8"})
        Me.PopupContainerControl7.Name = "PopupContainerControl7"
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Location = New System.Drawing.Point(5, 5)
        Me.RadioGroup3.Size = New System.Drawing.Size(280, 60)
        Me.PopupContainerControl7.Controls.Add(Me.RadioGroup3)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Location = New System.Drawing.Point(5, 69)
        Me.PictureEdit2.Size = New System.Drawing.Size(280, 60)
        Me.PopupContainerControl7.Controls.Add(Me.PictureEdit2)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(5, 133)
        Me.SimpleButton6.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl7.Controls.Add(Me.SimpleButton6)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Location = New System.Drawing.Point(5, 159)
        Me.SimpleButton9.Size = New System.Drawing.Size(80, 22)
        Me.PopupContainerControl7.Controls.Add(Me.SimpleButton9)
        Me.PopupContainerControl7.Size = New System.Drawing.Size(300, 190)
        Me.Controls.Add(Me.PopupContainerControl7)
        Me.PopupContainerControl7.Visible = False
        Me.Label33.Name = "Label33"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.Label36.Name = "Label36"
        Me.Label38.Name = "Label38"
        Me.Label43.Name = "Label43"
        Me.Name = "Wind_JSJ"
        Me.Size = New System.Drawing.Size(315, 103)
        Me.ResumeLayout(False)
    End Sub

End Class
