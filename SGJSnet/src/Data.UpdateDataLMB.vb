' Copies aluminium formwork design parameters between a keyed parameter store and one of two input
' forms, a floor-slab form and a beam form. A Boolean flag picks the direction. Saving sends each
' control's text, or a 1/0 flag for each check box, through SetValue under a fixed Chinese key.
' Loading asks FindValue for each key's index and reads the stored value with getdata when the key
' is found, or else writes a hard-coded default. The keys are the only link between saving and
' loading, so both halves for a form must use the same key spellings and the same controls.
Imports System
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports ZalvaNo.Core.DataAccess
Imports SGJSnet.COM
Imports WCFNet
Imports GarlaVik
Partial Module Data

    ''' <summary>
    ''' 更新铝模板相关参数
    ''' </summary>
    Private Sub UpdateDataLMB(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Holds the result of the most recent FindValue call on the load path. Every lookup
        ' overwrites it before it is tested, so no value carries over from one parameter to the
        ' next.
        Dim index As Integer
        ' clsForm is typed as Object, so every control reference inside this block is late-bound
        ' and only resolved at run time. If a form has no control with the name used here, the
        ' member access fails when that line runs, not at compile time.
        With clsForm
            ' True moves values from the form into the store. False fills the form from the store,
            ' using defaults for missing keys.
            If blnToData Then
                ' The form's Name is upper-cased so the match does not depend on letter case. A
                ' form whose name matches neither case is left alone, and nothing is saved or
                ' loaded for it.
                Select Case UCase(.Name)
                    ' Floor-slab form. It writes the full set of slab, panel, main-joist,
                    ' inside-corner, shoring, load and material keys, and each one is read back by
                    ' the matching load branch below.
                    Case "FRMALUMBAN"
                        SetValue("楼板跨度", .TextEdit35.Text, "") '楼板跨度变为材料换算的接口
                        SetValue("楼板厚度", .TextEdit14.Text, "")
                        SetValue("模板单元长度", .TextEdit7.Text, "")
                        SetValue("模板单元宽度", .TextEdit8.Text, "")
                        ' Check boxes are stored as numbers, not as text: checked becomes 1 and
                        ' unchecked becomes 0. The load branch treats only a value of 1 as
                        ' checked.
                        SetValue("铝模板截面参数自定义", IIf(.CheckEdit2.Checked, 1, 0), "")
                        SetValue("铝模板截面参数惯性矩", .TextEdit11.Text, "")
                        SetValue("铝模板截面参数抵抗矩", .TextEdit15.Text, "")
                        ' The main-joist section flag is stored the same 1/0 way as the panel
                        ' section flag above. It is read back into CheckEdit3.
                        SetValue("主龙骨截面自定义", IIf(.CheckEdit3.Checked, 1, 0), "")
                        SetValue("主龙骨顶宽", .TextEdit22.Text, "")
                        SetValue("主龙骨底宽", .TextEdit21.Text, "")
                        SetValue("主龙骨高", .TextEdit32.Text, "")
                        SetValue("主龙骨顶厚", .TextEdit33.Text, "")
                        SetValue("主龙骨侧面厚", .TextEdit23.Text, "")
                        SetValue("主龙骨惯性矩", .TextEdit19.Text, "")
                        SetValue("主龙骨抵抗矩", .TextEdit18.Text, "")
                        SetValue("主龙骨连接件截面积", .TextEdit10.Text, "")
                        SetValue("主龙骨销钉直径", .TextEdit24.Text, "")
                        SetValue("主龙骨销钉间距", .TextEdit31.Text, "")
                        ' The inside-corner flag is stored as 1/0. Its width and thickness fields
                        ' on the next two lines are saved whatever the flag's state is.
                        SetValue("是否计算阴角模板", IIf(.CheckEdit4.Checked, 1, 0), "")
                        SetValue("阴角模板截面宽度", .TextEdit9.Text, "")
                        SetValue("阴角模板截面厚度", .TextEdit2.Text, "")
                        ' Shoring spacings and step height come from ButtonEdit controls rather
                        ' than TextEdits. The load path fills the same ButtonEdits, so swapping
                        ' the control type means changing both branches.
                        SetValue("支撑立杆横向间距", .ButtonEdit2.Text, "")
                        SetValue("支撑立杆纵向间距", .ButtonEdit4.Text, "")
                        SetValue("最大步距", .ButtonEdit5.Text, "")
                        ' The four post tube dimensions and the pin diameter use the same keys and
                        ' the same controls on both forms. They are saved here and again in the
                        ' beam branch.
                        SetValue("立柱上插管直径", .TextEdit20.Text, "")
                        SetValue("立柱上插管壁厚", .TextEdit4.Text, "")
                        SetValue("立柱下套管直径", .TextEdit3.Text, "")
                        SetValue("立柱下套管壁厚", .TextEdit1.Text, "")
                        SetValue("立柱插销直径", .TextEdit5.Text, "")
                        ' Text is passed to SetValue exactly as typed. This routine does no
                        ' numeric check, so an empty or non-numeric entry is stored as it is.
                        SetValue("铝合金模板自重", .TextEdit12.Text, "")
                        SetValue("混凝土自重", .TextEdit34.Text, "")
                        SetValue("钢筋自重", .TextEdit13.Text, "")
                        SetValue("施工荷载", .TextEdit17.Text, "")
                        SetValue("结构重要性系数", .TextEdit6.Text, "")
                        ' The slab form saves strength and modulus values for both the panel and
                        ' the joist. The beam form saves only the panel's three.
                        SetValue("模板剪切强度", .TextEdit30.Text, "")
                        SetValue("模板抗弯强度", .TextEdit29.Text, "")
                        SetValue("模板弹性模量", .TextEdit28.Text, "")
                        SetValue("龙骨剪切强度", .TextEdit25.Text, "")
                        SetValue("龙骨抗弯强度", .TextEdit26.Text, "")
                        SetValue("龙骨弹性模量", .TextEdit27.Text, "")
                    ' Beam form. It saves beam geometry, panel section, shoring and load keys, but
                    ' no main-joist, inside-corner or joist-strength keys.
                    Case "FRMALUMBEAM"
                        ' TextEdit18 and TextEdit19 belong to different keys here than on the slab
                        ' form, where they hold main-joist section values. Control names cannot be
                        ' copied between the two branches without checking which key each one
                        ' feeds.
                        SetValue("梁截面宽度", .TextEdit18.Text, "") 'MR_Lbkd,Lbgd
                        SetValue("梁截面高度", .TextEdit19.Text, "") 'MR_Lbkd,Lbgd
                        ' The slab-width and slab-thickness keys for the beam form differ from the
                        ' slab form's 楼板厚度 key. They are stored and looked up separately.
                        SetValue("梁两侧楼板计算宽度", .TextEdit21.Text, "")
                        SetValue("梁两侧楼板厚度", .TextEdit14.Text, "")
                        SetValue("模板单元长度", .TextEdit7.Text, "")
                        SetValue("模板单元宽度", .TextEdit8.Text, "")
                        SetValue("铝模板截面参数自定义", IIf(.CheckEdit2.Checked, 1, 0), "")
                        SetValue("铝模板截面参数惯性矩", .TextEdit11.Text, "")
                        SetValue("铝模板截面参数抵抗矩", .TextEdit15.Text, "")
                        ' TextEdit31 feeds the support-head pin diameter on this form, but the
                        ' main-joist pin spacing on the slab form.
                        SetValue("梁底支撑头销钉直径", .TextEdit31.Text, "")
                        ' The beam form has a single post spacing along the span in ButtonEdit1.
                        ' The slab form has separate transverse and longitudinal spacings.
                        SetValue("支撑立杆梁跨度方向间距", .ButtonEdit1.Text, "")
                        ' Uses the same 最大步距 key as the slab form but reads it from ButtonEdit3.
                        ' On load, the default for this key differs between the two forms.
                        SetValue("最大步距", .ButtonEdit3.Text, "")
                        SetValue("立柱上插管直径", .TextEdit20.Text, "")
                        SetValue("立柱上插管壁厚", .TextEdit4.Text, "")
                        SetValue("立柱下套管直径", .TextEdit3.Text, "")
                        SetValue("立柱下套管壁厚", .TextEdit1.Text, "")
                        SetValue("立柱插销直径", .TextEdit5.Text, "")
                        ' The load and material keys from here to the end of the save path use the
                        ' same strings and the same TextEdits as the slab branch. Only the joist
                        ' strength keys are missing.
                        SetValue("铝合金模板自重", .TextEdit12.Text, "")
                        SetValue("混凝土自重", .TextEdit34.Text, "")
                        SetValue("钢筋自重", .TextEdit13.Text, "")
                        SetValue("施工荷载", .TextEdit17.Text, "")
                        SetValue("结构重要性系数", .TextEdit6.Text, "")
                        SetValue("模板剪切强度", .TextEdit30.Text, "")
                        SetValue("模板抗弯强度", .TextEdit29.Text, "")
                        SetValue("模板弹性模量", .TextEdit28.Text, "")
                End Select
            Else
                ' Load path. Each parameter follows one pattern: FindValue returns an index, or -1
                ' when the key is missing. A found index is read through getdata, and a missing
                ' key leaves the control with its hard-coded default.
                Select Case UCase(.Name)
                    Case "FRMALUMBAN"
                        ' An empty string is passed as the second argument on every FindValue and
                        ' SetValue call in this routine. A lookup therefore differs only by its
                        ' key text.
                        index = FindValue("楼板跨度", "")
                        If index <> -1 Then
                            .TextEdit35.Text = getdata(index) '楼板跨度变为材料换算的接口
                        Else
                            ' Defaults are written as strings straight into the Text property.
                            ' They show up in the form exactly as typed here, for example 5.0
                            ' rather than 5.
                            .TextEdit35.Text = "5.0"
                        End If
                        index = FindValue("楼板厚度", "")
                        If index <> -1 Then
                            .TextEdit14.Text = getdata(index)
                        Else
                            .TextEdit14.Text = "200"
                        End If
                        index = FindValue("模板单元长度", "")
                        If index <> -1 Then
                            .TextEdit7.Text = getdata(index)
                        Else
                            .TextEdit7.Text = "1100"
                        End If
                        index = FindValue("模板单元宽度", "")
                        If index <> -1 Then
                            .TextEdit8.Text = getdata(index)
                        Else
                            .TextEdit8.Text = "400"
                        End If
                        ' Restores the check-box flag written by the save path as 1 or 0.
                        index = FindValue("铝模板截面参数自定义", "")
                        If index <> -1 Then
                            ' Val reads the leading number in the stored text. A stored 1 gives
                            ' True, while 0, an empty value or a non-numeric value gives 0 and
                            ' leaves the box unchecked.
                            .CheckEdit2.Checked = IIf(Val(getdata(index)) = 1, True, False)
                        Else
                            ' A missing key turns the option on by default. A form that was never
                            ' saved therefore starts with the section values in the two fields
                            ' below enabled.
                            .CheckEdit2.Checked = True
                        End If
                        index = FindValue("铝模板截面参数惯性矩", "")
                        If index <> -1 Then
                            .TextEdit11.Text = getdata(index)
                        Else
                            .TextEdit11.Text = "127.36"
                        End If
                        index = FindValue("铝模板截面参数抵抗矩", "")
                        If index <> -1 Then
                            .TextEdit15.Text = getdata(index)
                        Else
                            .TextEdit15.Text = "26.74"
                        End If
                        index = FindValue("主龙骨截面自定义", "")
                        If index <> -1 Then
                            ' Same rule as the panel flag: only a stored value of exactly 1 checks
                            ' the main-joist section box, and a missing key checks it.
                            .CheckEdit3.Checked = IIf(Val(getdata(index)) = 1, True, False)
                        Else
                            .CheckEdit3.Checked = True
                        End If
                        index = FindValue("主龙骨顶宽", "")
                        If index <> -1 Then
                            .TextEdit22.Text = getdata(index)
                        Else
                            .TextEdit22.Text = "100"
                        End If
                        index = FindValue("主龙骨底宽", "")
                        If index <> -1 Then
                            .TextEdit21.Text = getdata(index)
                        Else
                            .TextEdit21.Text = "130"
                        End If
                        index = FindValue("主龙骨高", "")
                        If index <> -1 Then
                            .TextEdit32.Text = getdata(index)
                        Else
                            .TextEdit32.Text = "70"
                        End If
                        index = FindValue("主龙骨顶厚", "")
                        If index <> -1 Then
                            .TextEdit33.Text = getdata(index)
                        Else
                            .TextEdit33.Text = "5"
                        End If
                        index = FindValue("主龙骨侧面厚", "")
                        If index <> -1 Then
                            .TextEdit23.Text = getdata(index)
                        Else
                            .TextEdit23.Text = "7"
                        End If
                        index = FindValue("主龙骨惯性矩", "")
                        If index <> -1 Then
                            .TextEdit19.Text = getdata(index)
                        Else
                            ' The default joist section properties on this line and the next line
                            ' are separate literals. They are not calculated from the default
                            ' width, height and thickness values above.
                            .TextEdit19.Text = "96.09"
                        End If
                        index = FindValue("主龙骨抵抗矩", "")
                        If index <> -1 Then
                            .TextEdit18.Text = getdata(index)
                        Else
                            .TextEdit18.Text = "23.53"
                        End If
                        index = FindValue("主龙骨连接件截面积", "")
                        If index <> -1 Then
                            .TextEdit10.Text = getdata(index)
                        Else
                            .TextEdit10.Text = "700"
                        End If
                        index = FindValue("主龙骨销钉直径", "")
                        If index <> -1 Then
                            .TextEdit24.Text = getdata(index)
                        Else
                            .TextEdit24.Text = "16"
                        End If
                        index = FindValue("主龙骨销钉间距", "")
                        If index <> -1 Then
                            .TextEdit31.Text = getdata(index)
                        Else
                            .TextEdit31.Text = "600"
                        End If
                        index = FindValue("是否计算阴角模板", "")
                        If index <> -1 Then
                            ' A missing inside-corner flag defaults to checked, so its width and
                            ' thickness defaults are the ones in use on a fresh form.
                            .CheckEdit4.Checked = IIf(Val(getdata(index)) = 1, True, False)
                        Else
                            .CheckEdit4.Checked = True
                        End If
                        index = FindValue("阴角模板截面宽度", "")
                        If index <> -1 Then
                            .TextEdit9.Text = getdata(index)
                        Else
                            .TextEdit9.Text = "100"
                        End If
                        index = FindValue("阴角模板截面厚度", "")
                        If index <> -1 Then
                            .TextEdit2.Text = getdata(index)
                        Else
                            .TextEdit2.Text = "20"
                        End If
                        ' The post spacings and step height load back into the same ButtonEdits
                        ' that the save path reads.
                        index = FindValue("支撑立杆横向间距", "")
                        If index <> -1 Then
                            .ButtonEdit2.Text = getdata(index)
                        Else
                            .ButtonEdit2.Text = "1.2"
                        End If
                        index = FindValue("支撑立杆纵向间距", "")
                        If index <> -1 Then
                            .ButtonEdit4.Text = getdata(index)
                        Else
                            .ButtonEdit4.Text = "1.2"
                        End If
                        index = FindValue("最大步距", "")
                        If index <> -1 Then
                            .ButtonEdit5.Text = getdata(index)
                        Else
                            ' The slab form's default step is 2.4. The beam branch defaults the
                            ' same key to 2.0, so whichever form loads first with the key missing
                            ' shows a different starting value.
                            .ButtonEdit5.Text = "2.4"
                        End If
                        index = FindValue("立柱上插管直径", "")
                        If index <> -1 Then
                            .TextEdit20.Text = getdata(index)
                        Else
                            .TextEdit20.Text = "48"
                        End If
                        index = FindValue("立柱上插管壁厚", "")
                        If index <> -1 Then
                            .TextEdit4.Text = getdata(index)
                        Else
                            .TextEdit4.Text = "3.0"
                        End If
                        index = FindValue("立柱下套管直径", "")
                        If index <> -1 Then
                            .TextEdit3.Text = getdata(index)
                        Else
                            .TextEdit3.Text = "60"
                        End If
                        index = FindValue("立柱下套管壁厚", "")
                        If index <> -1 Then
                            .TextEdit1.Text = getdata(index)
                        Else
                            .TextEdit1.Text = "3.0"
                        End If
                        index = FindValue("立柱插销直径", "")
                        If index <> -1 Then
                            .TextEdit5.Text = getdata(index)
                        Else
                            .TextEdit5.Text = "12"
                        End If
                        ' From here on the load keys and control names match the beam branch's
                        ' load section, except for the three joist strength keys at the end.
                        index = FindValue("铝合金模板自重", "")
                        If index <> -1 Then
                            .TextEdit12.Text = getdata(index)
                        Else
                            .TextEdit12.Text = "0.25"
                        End If
                        index = FindValue("混凝土自重", "")
                        If index <> -1 Then
                            .TextEdit34.Text = getdata(index)
                        Else
                            .TextEdit34.Text = "24.0"
                        End If
                        index = FindValue("钢筋自重", "")
                        If index <> -1 Then
                            .TextEdit13.Text = getdata(index)
                        Else
                            ' The default reinforcement self-weight here is 1.1. The beam branch
                            ' defaults the same key to 1.5.
                            .TextEdit13.Text = "1.1"
                        End If
                        index = FindValue("施工荷载", "")
                        If index <> -1 Then
                            .TextEdit17.Text = getdata(index)
                        Else
                            .TextEdit17.Text = "2.5"
                        End If
                        index = FindValue("结构重要性系数", "")
                        If index <> -1 Then
                            .TextEdit6.Text = getdata(index)
                        Else
                            .TextEdit6.Text = "1.0"
                        End If
                        ' Material defaults give the panel and the joist the same shear, bending
                        ' and modulus values: 115, 200 and 70000.
                        index = FindValue("模板剪切强度", "")
                        If index <> -1 Then
                            .TextEdit30.Text = getdata(index)
                        Else
                            .TextEdit30.Text = "115"
                        End If
                        index = FindValue("模板抗弯强度", "")
                        If index <> -1 Then
                            .TextEdit29.Text = getdata(index)
                        Else
                            .TextEdit29.Text = "200"
                        End If
                        index = FindValue("模板弹性模量", "")
                        If index <> -1 Then
                            .TextEdit28.Text = getdata(index)
                        Else
                            .TextEdit28.Text = "70000"
                        End If
                        ' The joist strength keys exist only on the slab form. The beam branch
                        ' neither saves nor loads them.
                        index = FindValue("龙骨剪切强度", "")
                        If index <> -1 Then
                            .TextEdit25.Text = getdata(index)
                        Else
                            .TextEdit25.Text = "115"
                        End If
                        index = FindValue("龙骨抗弯强度", "")
                        If index <> -1 Then
                            .TextEdit26.Text = getdata(index)
                        Else
                            .TextEdit26.Text = "200"
                        End If
                        index = FindValue("龙骨弹性模量", "")
                        If index <> -1 Then
                            .TextEdit27.Text = getdata(index)
                        Else
                            .TextEdit27.Text = "70000"
                        End If
                    ' Beam form load. It mirrors its save branch key for key, so a key added to
                    ' one branch must be added to the other, or the value will always fall back to
                    ' its default.
                    Case "FRMALUMBEAM"
                        ' TextEdit18 receives the beam width here, while the slab branch fills the
                        ' same control name with the joist section modulus.
                        index = FindValue("梁截面宽度", "")
                        If index <> -1 Then
                            .TextEdit18.Text = getdata(index)
                        Else
                            .TextEdit18.Text = "400"
                        End If
                        index = FindValue("梁截面高度", "")
                        If index <> -1 Then
                            .TextEdit19.Text = getdata(index)
                        Else
                            .TextEdit19.Text = "750"
                        End If
                        ' The slab width beside the beam defaults to 450, and the slab thickness
                        ' on the next lookup defaults to 200.
                        index = FindValue("梁两侧楼板计算宽度", "")
                        If index <> -1 Then
                            .TextEdit21.Text = getdata(index)
                        Else
                            .TextEdit21.Text = "450"
                        End If
                        index = FindValue("梁两侧楼板厚度", "")
                        If index <> -1 Then
                            .TextEdit14.Text = getdata(index)
                        Else
                            .TextEdit14.Text = "200"
                        End If
                        index = FindValue("模板单元长度", "")
                        If index <> -1 Then
                            .TextEdit7.Text = getdata(index)
                        Else
                            .TextEdit7.Text = "1100"
                        End If
                        index = FindValue("模板单元宽度", "")
                        If index <> -1 Then
                            .TextEdit8.Text = getdata(index)
                        Else
                            .TextEdit8.Text = "400"
                        End If
                        ' Same 1/0 flag decoding as on the slab form. A missing key checks the
                        ' box.
                        index = FindValue("铝模板截面参数自定义", "")
                        If index <> -1 Then
                            .CheckEdit2.Checked = IIf(Val(getdata(index)) = 1, True, False)
                        Else
                            .CheckEdit2.Checked = True
                        End If
                        index = FindValue("铝模板截面参数惯性矩", "")
                        If index <> -1 Then
                            .TextEdit11.Text = getdata(index)
                        Else
                            .TextEdit11.Text = "127.36"
                        End If
                        index = FindValue("铝模板截面参数抵抗矩", "")
                        If index <> -1 Then
                            .TextEdit15.Text = getdata(index)
                        Else
                            .TextEdit15.Text = "26.74"
                        End If
                        ' TextEdit31 gets a pin-diameter default of 16 here. On the slab form the
                        ' same control name takes the pin-spacing default of 600.
                        index = FindValue("梁底支撑头销钉直径", "")
                        If index <> -1 Then
                            .TextEdit31.Text = getdata(index)
                        Else
                            .TextEdit31.Text = "16"
                        End If
                        ' Only one spacing key is loaded for the beam form, into ButtonEdit1. The
                        ' slab form's two spacing keys are not read here.
                        index = FindValue("支撑立杆梁跨度方向间距", "")
                        If index <> -1 Then
                            .ButtonEdit1.Text = getdata(index)
                        Else
                            .ButtonEdit1.Text = "1.2"
                        End If
                        index = FindValue("最大步距", "")
                        If index <> -1 Then
                            .ButtonEdit3.Text = getdata(index)
                        Else
                            ' The beam form's own default step of 2.0. A stored value under this
                            ' shared key replaces it whichever form saved it last.
                            .ButtonEdit3.Text = "2.0"
                        End If
                        index = FindValue("立柱上插管直径", "")
                        If index <> -1 Then
                            .TextEdit20.Text = getdata(index)
                        Else
                            .TextEdit20.Text = "48"
                        End If
                        index = FindValue("立柱上插管壁厚", "")
                        If index <> -1 Then
                            .TextEdit4.Text = getdata(index)
                        Else
                            .TextEdit4.Text = "3.0"
                        End If
                        index = FindValue("立柱下套管直径", "")
                        If index <> -1 Then
                            .TextEdit3.Text = getdata(index)
                        Else
                            .TextEdit3.Text = "60"
                        End If
                        index = FindValue("立柱下套管壁厚", "")
                        If index <> -1 Then
                            .TextEdit1.Text = getdata(index)
                        Else
                            .TextEdit1.Text = "3.0"
                        End If
                        index = FindValue("立柱插销直径", "")
                        If index <> -1 Then
                            .TextEdit5.Text = getdata(index)
                        Else
                            .TextEdit5.Text = "12"
                        End If
                        index = FindValue("铝合金模板自重", "")
                        If index <> -1 Then
                            .TextEdit12.Text = getdata(index)
                        Else
                            .TextEdit12.Text = "0.25"
                        End If
                        index = FindValue("混凝土自重", "")
                        If index <> -1 Then
                            .TextEdit34.Text = getdata(index)
                        Else
                            .TextEdit34.Text = "24.0"
                        End If
                        index = FindValue("钢筋自重", "")
                        If index <> -1 Then
                            .TextEdit13.Text = getdata(index)
                        Else
                            ' The reinforcement self-weight default of 1.5 differs from the slab
                            ' form's 1.1 for the same key.
                            .TextEdit13.Text = "1.5"
                        End If
                        index = FindValue("施工荷载", "")
                        If index <> -1 Then
                            .TextEdit17.Text = getdata(index)
                        Else
                            .TextEdit17.Text = "2.5"
                        End If
                        index = FindValue("结构重要性系数", "")
                        If index <> -1 Then
                            .TextEdit6.Text = getdata(index)
                        Else
                            .TextEdit6.Text = "1.0"
                        End If
                        ' Only the panel's shear, bending and modulus values are loaded for the
                        ' beam form, with the same defaults as on the slab form.
                        index = FindValue("模板剪切强度", "")
                        If index <> -1 Then
                            .TextEdit30.Text = getdata(index)
                        Else
                            .TextEdit30.Text = "115"
                        End If
                        index = FindValue("模板抗弯强度", "")
                        If index <> -1 Then
                            .TextEdit29.Text = getdata(index)
                        Else
                            .TextEdit29.Text = "200"
                        End If
                        index = FindValue("模板弹性模量", "")
                        If index <> -1 Then
                            .TextEdit28.Text = getdata(index)
                        Else
                            ' A missing modulus key falls back to 70000. This is the last lookup,
                            ' so the beam form ends with no joist material fields to fill.
                            .TextEdit28.Text = "70000"
                        End If
                End Select
            End If
        End With
    End Sub

End Module
