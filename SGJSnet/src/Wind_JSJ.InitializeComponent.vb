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
        Me.Label1.AutoSize = True
        Me.Controls.Add(Me.Label1)
        Me.Label1.Text = "基本风压(kN/m²)"
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(180, 27)
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit3)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.AutoSize = True
        Me.Controls.Add(Me.Label2)
        Me.Label2.Text = "风压高度变化系数μz"
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(180, 52)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(3, 80)
        Me.Label3.AutoSize = True
        Me.Controls.Add(Me.Label3)
        Me.Label3.Text = "风荷载体型系数μs"
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(180, 77)
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(125, 20)
        Me.Controls.Add(Me.PopupContainerEdit1)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerEdit3.Properties.PopupControl = Me.PopupContainerControl1
        ' Panel 1: province (PWind.Prov) and city (PWind.City, whose basic pressure GetW0 looks up);
        ' nothing in the code reads ComboBoxEdit31 or ComboBoxEdit21.
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 9)
        Me.PopupContainerControl1.Controls.Add(Me.Label4)
        Me.Label4.Text = "省份"
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 37)
        Me.PopupContainerControl1.Controls.Add(Me.Label5)
        Me.ComboBoxEdit31.Name = "ComboBoxEdit31"
        Me.ComboBoxEdit31.Location = New System.Drawing.Point(150, 33)
        Me.ComboBoxEdit31.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit31)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 65)
        Me.PopupContainerControl1.Controls.Add(Me.Label6)
        Me.Label6.Text = "城市"
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(150, 61)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 93)
        Me.PopupContainerControl1.Controls.Add(Me.Label7)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(150, 89)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit21)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(5, 117)
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton1)
        Me.SimpleButton1.Text = "确定"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(300, 155)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.PopupContainerControl1.Visible = False
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl2
        ' Panel 2: terrain class (PWind.Earth) and the height GetUz reads; its Popup handler fills the
        ' height from the form (field 1 of gstrJSJdata, the erection height).
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 9)
        Me.PopupContainerControl2.Controls.Add(Me.Label8)
        Me.Label8.Text = "地面粗糙度类别"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 37)
        Me.PopupContainerControl2.Controls.Add(Me.Label9)
        Me.Label9.Text = "高度(m)"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(150, 33)
        Me.TextEdit1.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl2.Controls.Add(Me.TextEdit1)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(5, 61)
        Me.SimpleButton2.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl2.Controls.Add(Me.SimpleButton2)
        Me.SimpleButton2.Text = "确定"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(300, 99)
        Me.Controls.Add(Me.PopupContainerControl2)
        Me.PopupContainerControl2.Visible = False
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"A类 (近海或湖岸区)", "B类 (田野、乡村、丛林、丘陵及房屋稀疏的乡镇)", "C类 (有密集建筑群的城市市区)", "D类 (有密集建筑群且房屋较高的城市市区)"})
        Me.PopupContainerControl3.Name = "PopupContainerControl3"
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl3
        ' Panel 3 (GetUs): scaffold type (ComboBoxEdit4) and how the wind-shielding factor is taken
        ' (ComboBoxEdit5, whose label setControl enables with it: Label10); its index 0 shows
        ' GroupControl1 (φ = 1.2·An/Aw from TextEdit2/TextEdit3), index 1 GroupControl2 (φ from
        ' TextEdit8, TextEdit9 and ButtonEdit1, shown in TextEdit10).
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 9)
        Me.PopupContainerControl3.Controls.Add(Me.Label11)
        Me.Label11.Text = "脚手架类型"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit4)
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 37)
        Me.PopupContainerControl3.Controls.Add(Me.Label10)
        Me.Label10.Text = "挡风系数"
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(150, 33)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"敞开式", "全封闭、半封闭(背靠建筑物为全封闭墙)", "全封闭、半封闭(背靠建筑物为敞开、框架和开洞墙)"})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"按挡风面积计算挡风系数", "按密目式安全立网计算挡风系数"})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(5, 61)
        Me.PopupContainerControl3.Controls.Add(Me.GroupControl1)
        Me.GroupControl1.Text = "按挡风面积计算挡风系数"
        Me.Label12.Name = "Label12"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 28)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.Label12.Text = "挡风面积An(m²)"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(150, 24)
        Me.TextEdit2.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 56)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.Label13.Text = "迎风面积Aw(m²)"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(150, 52)
        Me.TextEdit3.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(5, 61)
        Me.PopupContainerControl3.Controls.Add(Me.GroupControl2)
        Me.GroupControl2.Text = "按密目式安全立网计算挡风系数"
        Me.Label20.Name = "Label20"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 28)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(150, 24)
        Me.TextEdit8.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl2.Controls.Add(Me.TextEdit8)
        Me.Label21.Name = "Label21"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 56)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(150, 52)
        Me.TextEdit9.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl2.Controls.Add(Me.TextEdit9)
        Me.Label14.Name = "Label14"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 84)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.Label14.Text = "挡风系数(查表)"
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Location = New System.Drawing.Point(150, 80)
        Me.ButtonEdit1.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl2.Controls.Add(Me.ButtonEdit1)
        Me.Label22.Name = "Label22"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 112)
        Me.GroupControl2.Controls.Add(Me.Label22)
        Me.Label22.Text = "挡风系数φ"
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(150, 108)
        Me.TextEdit10.Size = New System.Drawing.Size(140, 24)
        Me.GroupControl2.Controls.Add(Me.TextEdit10)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 136)
        Me.PictureEdit1.Size = New System.Drawing.Size(285, 50)
        Me.GroupControl2.Controls.Add(Me.PictureEdit1)
        Me.GroupControl1.Size = New System.Drawing.Size(295, 194)
        Me.GroupControl2.Size = New System.Drawing.Size(295, 194)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(5, 259)
        Me.CheckEdit2.Size = New System.Drawing.Size(290, 24)
        Me.PopupContainerControl3.Controls.Add(Me.CheckEdit2)
        Me.CheckEdit2.Properties.Caption = "体型系数μs不大于1.0"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(5, 287)
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl3.Controls.Add(Me.SimpleButton3)
        Me.SimpleButton3.Text = "确定"
        Me.PopupContainerControl3.Size = New System.Drawing.Size(305, 325)
        Me.Controls.Add(Me.PopupContainerControl3)
        Me.PopupContainerControl3.Visible = False
        Me.PopupContainerControl4.Name = "PopupContainerControl4"
        ' Panel 4 (edition 2, GetUs_ZheJiang): RadioGroup1 0 gives μs = 0, 1 the n-row factor from
        ' TextEdit15 (η) and SpinEdit3 (n), which its handler enables with Label34/Label33, 2 gives 1;
        ' the title, the items and the button are those of the same panel the load panel HeZhai_JSJ holds.
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(5, 8)
        Me.Label32.Size = New System.Drawing.Size(290, 20)
        Me.PopupContainerControl4.Controls.Add(Me.Label32)
        Me.Label32.Text = "浙江规范风荷载计算"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(5, 30)
        Me.RadioGroup1.Size = New System.Drawing.Size(300, 84)
        Me.PopupContainerControl4.Controls.Add(Me.RadioGroup1)
        Me.RadioGroup1.Properties.Columns = 1
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "封闭式模板支架：μs = 0"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "敞开式模板支架：μs = φw*μstw"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "模板及不透风遮蔽物：μs = 1")})
        Me.Label34.Name = "Label34"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 122)
        Me.PopupContainerControl4.Controls.Add(Me.Label34)
        Me.Label34.Text = "系数η"
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Location = New System.Drawing.Point(150, 118)
        Me.TextEdit15.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl4.Controls.Add(Me.TextEdit15)
        Me.Label33.Name = "Label33"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 150)
        Me.PopupContainerControl4.Controls.Add(Me.Label33)
        Me.Label33.Text = "排数n"
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Location = New System.Drawing.Point(150, 146)
        Me.SpinEdit3.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl4.Controls.Add(Me.SpinEdit3)
        Me.Label30.Name = "Label30"
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 178)
        Me.PopupContainerControl4.Controls.Add(Me.Label30)
        Me.Label30.Text = "μs×μz×w0(kN/m²)"
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Location = New System.Drawing.Point(150, 174)
        Me.TextEdit16.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl4.Controls.Add(Me.TextEdit16)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(5, 202)
        Me.SimpleButton4.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl4.Controls.Add(Me.SimpleButton4)
        Me.SimpleButton4.Text = "确定"
        Me.PopupContainerControl4.Size = New System.Drawing.Size(310, 240)
        Me.Controls.Add(Me.PopupContainerControl4)
        Me.PopupContainerControl4.Visible = False
        Me.PopupContainerControl5.Name = "PopupContainerControl5"
        ' Panel 5 (edition 3, GetUs_WK): RadioGroup2 0 gives 1.3 × TextEdit4, 1 the n-row factor from
        ' TextEdit5..7 and SpinEdit1; its handler enables Label15..19 with these editors.
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(5, 5)
        Me.RadioGroup2.Size = New System.Drawing.Size(300, 56)
        Me.PopupContainerControl5.Controls.Add(Me.RadioGroup2)
        Me.RadioGroup2.Properties.Columns = 1
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "μs = 1.3φ"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "μs = 1.2An/Aw×(1-η^n)/(1-η)")})
        Me.Label15.Name = "Label15"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 69)
        Me.PopupContainerControl5.Controls.Add(Me.Label15)
        Me.Label15.Text = "挡风系数φ"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(150, 65)
        Me.TextEdit4.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl5.Controls.Add(Me.TextEdit4)
        Me.Label16.Name = "Label16"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 97)
        Me.PopupContainerControl5.Controls.Add(Me.Label16)
        Me.Label16.Text = "挡风面积An(m²)"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(150, 93)
        Me.TextEdit5.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl5.Controls.Add(Me.TextEdit5)
        Me.Label17.Name = "Label17"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 125)
        Me.PopupContainerControl5.Controls.Add(Me.Label17)
        Me.Label17.Text = "迎风面积Aw(m²)"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(150, 121)
        Me.TextEdit6.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl5.Controls.Add(Me.TextEdit6)
        Me.Label18.Name = "Label18"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 153)
        Me.PopupContainerControl5.Controls.Add(Me.Label18)
        Me.Label18.Text = "系数η"
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(150, 149)
        Me.TextEdit7.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl5.Controls.Add(Me.TextEdit7)
        Me.Label19.Name = "Label19"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 181)
        Me.PopupContainerControl5.Controls.Add(Me.Label19)
        Me.Label19.Text = "排数n"
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Location = New System.Drawing.Point(150, 177)
        Me.SpinEdit1.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl5.Controls.Add(Me.SpinEdit1)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Location = New System.Drawing.Point(5, 205)
        Me.SimpleButton5.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl5.Controls.Add(Me.SimpleButton5)
        Me.SimpleButton5.Text = "确定"
        Me.PopupContainerControl5.Size = New System.Drawing.Size(310, 243)
        Me.Controls.Add(Me.PopupContainerControl5)
        Me.PopupContainerControl5.Visible = False
        Me.PopupContainerControl6.Name = "PopupContainerControl6"
        ' Panel 6 (edition 103, GetUs_YuNan): μs = 1.3 × ButtonEdit2, picked from a list or 0.8.
        Me.Label31.Name = "Label31"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 9)
        Me.PopupContainerControl6.Controls.Add(Me.Label31)
        Me.Label31.Text = "挡风系数φ取值"
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(150, 5)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl6.Controls.Add(Me.ComboBoxEdit7)
        Me.Label35.Name = "Label35"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(5, 37)
        Me.PopupContainerControl6.Controls.Add(Me.Label35)
        Me.Label35.Text = "挡风系数φ"
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Location = New System.Drawing.Point(150, 33)
        Me.ButtonEdit2.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl6.Controls.Add(Me.ButtonEdit2)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Location = New System.Drawing.Point(5, 61)
        Me.SimpleButton7.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl6.Controls.Add(Me.SimpleButton7)
        Me.SimpleButton7.Text = "确定"
        Me.PopupContainerControl6.Size = New System.Drawing.Size(300, 99)
        Me.Controls.Add(Me.PopupContainerControl6)
        Me.PopupContainerControl6.Visible = False
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"按计算取值", "取0.8"})
        Me.PopupContainerControl7.Name = "PopupContainerControl7"
        ' Panel 7 (edition 9, GetUs_SH): RadioGroup3 is PWind.Index, whose cases the book writer
        ' (Jsj_SMB_High_SP) names; TextEdit14/13/12/11 and SpinEdit2 are PWind.ut/An/Aw/η/n, which
        ' the RadioGroup3 handler enables with Label28/27/26/24/25.
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Location = New System.Drawing.Point(5, 5)
        Me.RadioGroup3.Size = New System.Drawing.Size(430, 112)
        Me.PopupContainerControl7.Controls.Add(Me.RadioGroup3)
        Me.RadioGroup3.Properties.Columns = 1
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "封闭式模板支架：μs = 0"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "敞开式模板支架：μs = μstw"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "模板及不透风遮蔽物：μs = 1.0"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "密目式安全立网封闭模板支架：μs = μstw，φ取0.8")})
        Me.Label28.Name = "Label28"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(5, 125)
        Me.PopupContainerControl7.Controls.Add(Me.Label28)
        Me.Label28.Text = "支架杆件体型系数μt"
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Location = New System.Drawing.Point(150, 121)
        Me.TextEdit14.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl7.Controls.Add(Me.TextEdit14)
        Me.Label27.Name = "Label27"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 153)
        Me.PopupContainerControl7.Controls.Add(Me.Label27)
        Me.Label27.Text = "挡风面积An(m²)"
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(150, 149)
        Me.TextEdit13.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl7.Controls.Add(Me.TextEdit13)
        Me.Label26.Name = "Label26"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(5, 181)
        Me.PopupContainerControl7.Controls.Add(Me.Label26)
        Me.Label26.Text = "迎风面积Aw(m²)"
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(150, 177)
        Me.TextEdit12.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl7.Controls.Add(Me.TextEdit12)
        Me.Label24.Name = "Label24"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 209)
        Me.PopupContainerControl7.Controls.Add(Me.Label24)
        Me.Label24.Text = "系数η"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(150, 205)
        Me.TextEdit11.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl7.Controls.Add(Me.TextEdit11)
        Me.Label25.Name = "Label25"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 237)
        Me.PopupContainerControl7.Controls.Add(Me.Label25)
        Me.Label25.Text = "排数n"
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Location = New System.Drawing.Point(150, 233)
        Me.SpinEdit2.Size = New System.Drawing.Size(140, 24)
        Me.PopupContainerControl7.Controls.Add(Me.SpinEdit2)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Location = New System.Drawing.Point(5, 261)
        Me.PictureEdit2.Size = New System.Drawing.Size(285, 60)
        Me.PopupContainerControl7.Controls.Add(Me.PictureEdit2)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(5, 325)
        Me.SimpleButton6.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl7.Controls.Add(Me.SimpleButton6)
        Me.SimpleButton6.Text = "确定"
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Location = New System.Drawing.Point(90, 325)
        Me.SimpleButton9.Size = New System.Drawing.Size(80, 30)
        Me.PopupContainerControl7.Controls.Add(Me.SimpleButton9)
        Me.PopupContainerControl7.Size = New System.Drawing.Size(440, 363)
        Me.Controls.Add(Me.PopupContainerControl7)
        Me.PopupContainerControl7.Visible = False
        Me.Label23.Name = "Label23"
        Me.Label29.Name = "Label29"
        Me.Label36.Name = "Label36"
        Me.Label38.Name = "Label38"
        Me.Label43.Name = "Label43"
        Me.Name = "Wind_JSJ"
        Me.Size = New System.Drawing.Size(315, 103)
        Me.ResumeLayout(False)
    End Sub

End Class
