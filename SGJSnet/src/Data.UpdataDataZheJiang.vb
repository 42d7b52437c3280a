Partial Module Data
    '浙江
    Private Sub UpdataDataZheJiang(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Copies the Zhejiang calculation forms' inputs in one direction per call. With blnToData
        ' True, each field is written to the store under its parameter name. Otherwise each field
        ' is filled from the store or from a preset default. clsForm is typed Object, so every
        ' control reference below is bound at run time. A renamed or removed control still
        ' compiles and only fails when that form's branch runs.
        Dim lngRow As Long

        ' Every dotted member inside this block is resolved on clsForm only when that line runs.
        ' Late-bound calls on an Object variable compile only with Option Strict Off, so turning
        ' it on for this file would make each control access a compile error rather than a type
        ' check. The form expression is evaluated once for the whole With block.
        With clsForm
            ' Both branches must use the same name-to-control pairs. The control numbers do not
            ' follow field order; for example, 垫木间距 is TextEdit14, placed between TextEdit10 and
            ' TextEdit11. A pair changed in only one branch sends a saved value back into a
            ' different box.
            If blnToData Then
                ' Form names are compared in upper case, so the case of the Name property does not
                ' matter. A form whose name is not listed here is neither saved nor loaded, and no
                ' error is raised.
                Select Case UCase(.Name)

                    ' The nine text boxes are read in the order TextEdit1, 2, 6, 7, 9, 3, 8, 4, 5,
                    ' and the check box comes last. The load case walks the same keys in the same
                    ' order, so the two cases can be checked against each other line by line.
                    Case "FRMDINGGUANTUYA"
                        ' Text is stored exactly as typed, without parsing or range checks. An
                        ' empty or non-numeric field is saved as is and comes back the same way on
                        ' load, because a found row always beats the default.
                        SetValue("顶管外径", .TextEdit1.Text, "")
                        SetValue("顶管壁厚", .TextEdit2.Text, "")
                        ' 工具管正面阻力, 局部气压压强 and 摩擦力系数 come from TextEdit6, TextEdit7 and TextEdit9.
                        ' They skip over TextEdit3 to TextEdit5, which are stored just below under
                        ' 顶管长度, 千斤顶设计顶力 and 千斤顶顶力系数.
                        SetValue("工具管正面阻力", .TextEdit6.Text, "")
                        SetValue("局部气压压强", .TextEdit7.Text, "")
                        SetValue("摩擦力系数", .TextEdit9.Text, "")
                        SetValue("顶管长度", .TextEdit3.Text, "")
                        ' 顶管承受最大顶力 (TextEdit8) and 千斤顶设计顶力 (TextEdit4) are stored as two unrelated
                        ' keys. Nothing here compares one with the other before saving.
                        SetValue("顶管承受最大顶力", .TextEdit8.Text, "")
                        SetValue("千斤顶设计顶力", .TextEdit4.Text, "")
                        SetValue("千斤顶顶力系数", .TextEdit5.Text, "")
                        ' Check boxes are stored as 1 or 0 rather than True/False. The load branch
                        ' tests Val(...) = 1, so the two must change together.
                        SetValue("是否加设中继环", IIf(.CheckEdit1.Checked, 1, 0), "")

                    ' This form saves fourteen text boxes and one combo. Its concrete quantity
                    ' goes under 该节井身砼量, which is a different key from the 井身砼量 used by
                    ' FRMCHENJINGDOWNCHECKING and FRMCHENJINGBASE. It also differs from the 沉井井身砼量
                    ' used by FRMCHENJINGSTABILITY. A quantity entered here is therefore not
                    ' looked up by those forms, and theirs is not looked up here.
                    Case "FRMCHENJINGONE"
                        ' 沉井外径, 沉井壁厚, 混凝土密度, 地下水位, 土层平均摩擦系数, 地基承载力设计值, 刃脚高度, 井身砼量 and 沉井全高 are
                        ' written by more than one caisson case, always with the same empty second
                        ' argument. FindValue looks up by this exact string, so keep each spelling
                        ' identical in every case and in both branches.
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        ' Lookups go by name with the same empty second argument. A wall thickness
                        ' saved here, say 1.20, is therefore what the other circular caisson forms
                        ' find for their TextEdit2 and FRMCHENJINGSTRENGTH finds for its
                        ' TextEdit3, in place of their defaults, as long as that later lookup
                        ' finds this row.
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 混凝土密度 comes from TextEdit3 on this form. On the other caisson forms it
                        ' comes from TextEdit5, TextEdit4, TextEdit5 and TextEdit7. The key, not
                        ' the box, is what links them.
                        SetValue("混凝土密度", .TextEdit3.Text, "")
                        SetValue("该节井身砼量", .TextEdit4.Text, "")
                        ' 地基承载力设计值 is TextEdit5 here, TextEdit6 in FRMCHENJINGSTABILITY and
                        ' TextEdit9 in FRMCHENJINGBASE. Moving one of these boxes means changing
                        ' that form's pair in both branches, and the other forms need no change.
                        SetValue("地基承载力设计值", .TextEdit5.Text, "")
                        ' 砂垫层承载力设计值, 压力扩散角 and the cushion and timber sizes that follow are
                        ' written only by this case in this module. No other form here reads them.
                        SetValue("砂垫层承载力设计值", .TextEdit6.Text, "")
                        SetValue("压力扩散角", .TextEdit7.Text, "")
                        ' 垫木宽, 垫木高 and 垫木长 come from TextEdit8 to TextEdit10 in order. The break
                        ' in numbering starts only with 垫木间距.
                        SetValue("垫木宽", .TextEdit8.Text, "")
                        SetValue("垫木高", .TextEdit9.Text, "")
                        SetValue("垫木长", .TextEdit10.Text, "")
                        ' 垫木间距 is TextEdit14 even though it sits between 垫木长 and 素混凝土带宽. The load
                        ' branch uses the same pair.
                        SetValue("垫木间距", .TextEdit14.Text, "")
                        ' After the TextEdit14 detour the sequence resumes at TextEdit11. 素混凝土带宽,
                        ' 砂垫层厚度 and 砂垫层宽度 are therefore TextEdit11, 12 and 13.
                        SetValue("素混凝土带宽", .TextEdit11.Text, "")
                        SetValue("砂垫层厚度", .TextEdit12.Text, "")
                        SetValue("砂垫层宽度", .TextEdit13.Text, "")
                        ' The combo's SelectedIndex is stored, not its text. Reordering or
                        ' inserting items in this combo changes the meaning of every index already
                        ' saved. With nothing selected, the index -1 is what gets stored.
                        SetValue("承垫层材料选择", .ComboBoxEdit2.SelectedIndex, "")

                    ' This case writes 是否排水下沉 and 地下水位 under the same names that
                    ' FRMCHENJINGSTABILITY uses below.
                    Case "FRMCHENJINGDOWNCHECKING"
                        ' 沉井外径 and 沉井壁厚 sit on TextEdit1 and TextEdit2 here. Every caisson case
                        ' that uses 沉井外径 puts these two keys on the same pair of boxes.
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 沉井全高 is shared only with FRMCHENJINGBASE. FRMCHENJINGSTABILITY stores
                        ' its height under 沉井井深 and FRMCHENJINGFLOTATIVE under 沉井深度, so these
                        ' three keys hold separate values.
                        SetValue("沉井全高", .TextEdit3.Text, "")
                        ' 刃脚高度 is TextEdit4 here and TextEdit5 in FRMCHENJINGWATERCAL. It is a
                        ' different key from the 刃脚h that FRMCHENJINGSTABILITY keeps.
                        SetValue("刃脚高度", .TextEdit4.Text, "")
                        SetValue("混凝土密度", .TextEdit5.Text, "")
                        ' The 井身砼量 saved from TextEdit6 here is what FRMCHENJINGBASE looks up for
                        ' its TextEdit8.
                        SetValue("井身砼量", .TextEdit6.Text, "")
                        ' 附加荷载 is written only here. It is a separate key from 上部附加荷载, 沉井上部荷载,
                        ' 井内附加荷载 and 箱室内附加荷载, so a load entered on this form does not carry over
                        ' to the others.
                        SetValue("附加荷载", .TextEdit7.Text, "")
                        ' 土层平均摩擦系数 is written by four cases. It comes from TextEdit8 here and in
                        ' FRMCHENJINGSTABILITY and FRMCHENJINGFLOTATIVE, and from TextEdit4 in
                        ' FRMCHENJINGBASE.
                        SetValue("土层平均摩擦系数", .TextEdit8.Text, "")
                        ' For example, with the box checked IIf yields 1, and that value goes to
                        ' SetValue. On the next load Val of the stored text is 1, the comparison
                        ' holds, and the box comes back checked on either form that reads this
                        ' key.
                        SetValue("是否排水下沉", IIf(.CheckEdit1.Checked, 1, 0), "")
                        ' 地下水位 follows the flag here and in FRMCHENJINGSTABILITY, both on
                        ' TextEdit9. FRMCHENJINGWATERCAL keeps it on TextEdit4 and
                        ' FRMCHENJINGFLOTATIVE on TextEdit7.
                        SetValue("地下水位", .TextEdit9.Text, "")

                    ' Of the keys saved here, only 沉井壁厚 is also written by other cases, and the
                    ' rest belong to this form alone. 沉井直径 and the 沉井外径 used elsewhere are
                    ' separate keys, so a diameter typed here is not offered on the other caisson
                    ' forms.
                    Case "FRMCHENJINGSTRENGTH"
                        ' Both type combos are stored as indexes, so the item-order rule applies
                        ' to each of them.
                        SetValue("沉井类型", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("支撑类型", .ComboBoxEdit2.SelectedIndex, "")
                        ' The text boxes are saved in the order TextEdit1, 2, 5, 4, 7, 3, 6, 8.
                        ' The load case follows the same sequence, so comparing the two cases line
                        ' by line checks every pair.
                        SetValue("井墙单位长度重量", .TextEdit1.Text, "")
                        SetValue("沉井长边长", .TextEdit2.Text, "")
                        SetValue("沉井短边长", .TextEdit5.Text, "")
                        ' The pairs cross here: 沉井短边长 is TextEdit5, 沉井边长 is TextEdit4 and 沉井壁厚 is
                        ' TextEdit3. The load branch repeats the same crossings.
                        SetValue("沉井边长", .TextEdit4.Text, "")
                        ' 沉井直径 is TextEdit7 and 沉井长边支座间距离 is TextEdit6, another reversed pair.
                        ' 沉井长边支座外悬臂长度 on TextEdit8 is the last box.
                        SetValue("沉井直径", .TextEdit7.Text, "")
                        SetValue("沉井壁厚", .TextEdit3.Text, "")
                        SetValue("沉井长边支座间距离", .TextEdit6.Text, "")
                        SetValue("沉井长边支座外悬臂长度", .TextEdit8.Text, "")

                    ' This case writes six text boxes, the fewest of any form in the file. 沉入深度
                    ' and 土体渗透系数 are its own keys, and the other four are shared with other
                    ' caisson forms.
                    Case "FRMCHENJINGWATERCAL"
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 沉入深度 is a separate key from 沉井全高, 沉井井深 and 沉井深度, and only this case
                        ' reads or writes it.
                        SetValue("沉入深度", .TextEdit3.Text, "")
                        ' 地下水位 is TextEdit4 here, while in FRMCHENJINGDOWNCHECKING TextEdit4 holds
                        ' 刃脚高度. A line copied between caisson cases without changing its control
                        ' sends the value into the wrong box.
                        SetValue("地下水位", .TextEdit4.Text, "")
                        SetValue("刃脚高度", .TextEdit5.Text, "")
                        SetValue("土体渗透系数", .TextEdit6.Text, "")

                    ' This case writes sixteen values, the most of any caisson form: nine text
                    ' boxes and the flag, then six 刃脚 fields.
                    Case "FRMCHENJINGSTABILITY"
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 沉井井深 belongs to this case only, even though FRMCHENJINGDOWNCHECKING
                        ' fills the same TextEdit3 with 沉井全高. The two forms keep separate heights.
                        SetValue("沉井井深", .TextEdit3.Text, "")
                        SetValue("混凝土密度", .TextEdit4.Text, "")
                        ' 沉井井身砼量 is read and written only here. A quantity saved in
                        ' FRMCHENJINGDOWNCHECKING under 井身砼量 does not show up in this form's
                        ' TextEdit5.
                        SetValue("沉井井身砼量", .TextEdit5.Text, "")
                        SetValue("地基承载力设计值", .TextEdit6.Text, "")
                        ' 隔墙和底梁总支撑面积 is unique to this form. Its load default is 0.00, so the box
                        ' shows zero until a value has been saved.
                        SetValue("隔墙和底梁总支撑面积", .TextEdit7.Text, "")
                        SetValue("土层平均摩擦系数", .TextEdit8.Text, "")
                        ' This flag uses the same 1/0 encoding and the same key as in
                        ' FRMCHENJINGDOWNCHECKING. A state saved from either form is what the
                        ' other one reads back.
                        SetValue("是否排水下沉", IIf(.CheckEdit1.Checked, 1, 0), "")
                        SetValue("地下水位", .TextEdit9.Text, "")
                        ' 刃脚h, 刃脚h1, 刃脚C, 刃脚C1, 刃脚C2 and 刃脚a map to TextEdit10, 13, 11, 14, 12 and
                        ' 15 in that order. Keep the same pairs in the load branch.
                        SetValue("刃脚h", .TextEdit10.Text, "")
                        ' TextEdit13 follows TextEdit10 because 刃脚h1 is written right after 刃脚h.
                        ' The load case sets TextEdit13 from 刃脚h1 at the same point.
                        SetValue("刃脚h1", .TextEdit13.Text, "")
                        SetValue("刃脚C", .TextEdit11.Text, "")
                        SetValue("刃脚C1", .TextEdit14.Text, "")
                        SetValue("刃脚C2", .TextEdit12.Text, "")
                        SetValue("刃脚a", .TextEdit15.Text, "")

                    Case "FRMCHENJINGFLOTATIVE"
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 沉井深度 is a key of this form alone, separate from 沉井全高 and 沉井井深, as is
                        ' 封底混凝土厚度 on TextEdit4.
                        SetValue("沉井深度", .TextEdit3.Text, "")
                        SetValue("封底混凝土厚度", .TextEdit4.Text, "")
                        SetValue("混凝土密度", .TextEdit5.Text, "")
                        ' 地下水位 is TextEdit7 and 上部附加荷载 is TextEdit6, the reverse of their
                        ' numbering.
                        SetValue("地下水位", .TextEdit7.Text, "")
                        ' 上部附加荷载 is written only here. It is neither the 附加荷载 of
                        ' FRMCHENJINGDOWNCHECKING nor the 沉井上部荷载 of FRMCHENJINGBASE.
                        SetValue("上部附加荷载", .TextEdit6.Text, "")
                        ' This flag is saved as 1 or 0 like the others, but its load below assigns
                        ' the stored text to CheckEdit1.Value instead of comparing it with 1.
                        SetValue("沉井外是否已回填土", IIf(.CheckEdit1.Checked, 1, 0), "")
                        ' 土层平均摩擦系数 is saved last here, after the flag, from TextEdit8.
                        SetValue("土层平均摩擦系数", .TextEdit8.Text, "")

                    ' The base check saves nine text boxes, TextEdit1 to TextEdit9, in numeric
                    ' order with no crossings. Seven of its keys are shared with other caisson
                    ' forms, and only 沉井上部荷载 and 井内附加荷载 are its own.
                    Case "FRMCHENJINGBASE"
                        SetValue("沉井外径", .TextEdit1.Text, "")
                        SetValue("沉井壁厚", .TextEdit2.Text, "")
                        ' 沉井全高 is TextEdit3 here and in FRMCHENJINGDOWNCHECKING, so a height saved
                        ' on one form loads into the same box on the other.
                        SetValue("沉井全高", .TextEdit3.Text, "")
                        ' Here 土层平均摩擦系数 comes from TextEdit4, not from the TextEdit8 the other
                        ' three forms use for it.
                        SetValue("土层平均摩擦系数", .TextEdit4.Text, "")
                        SetValue("沉井上部荷载", .TextEdit5.Text, "")
                        SetValue("井内附加荷载", .TextEdit6.Text, "")
                        SetValue("混凝土密度", .TextEdit7.Text, "")
                        ' 井身砼量 is TextEdit8 here but TextEdit6 in FRMCHENJINGDOWNCHECKING. Only
                        ' the key joins the two boxes.
                        SetValue("井身砼量", .TextEdit8.Text, "")
                        SetValue("地基承载力设计值", .TextEdit9.Text, "")

                    ' Control numbers here are grouped by topic rather than by order. Panel and
                    ' rib sizes use TextEdit22 to TextEdit31, loads use TextEdit15 to TextEdit19,
                    ' and support spacing and deformation inputs use TextEdit5 to TextEdit14.
                    Case "FRMBOXBEAMJSWK"
                        ' The box-beam form saves thirty-seven values. None of its keys is written
                        ' by the caisson or pipe-jacking cases, so its stored values are read and
                        ' written only by this case.
                        SetValue("箱梁顶板厚度", .TextEdit1.Text, "")
                        SetValue("箱梁底板厚度", .TextEdit2.Text, "")
                        SetValue("箱梁中腹板厚度", .TextEdit3.Text, "")
                        SetValue("箱梁腹板高度", .TextEdit4.Text, "")
                        ' The ten formwork inputs run from TextEdit22 to TextEdit31 in order.
                        ' Their load defaults are whole numbers such as "15" and "9000" rather
                        ' than two-decimal strings.
                        SetValue("面板厚度", .TextEdit22.Text, "")
                        SetValue("面板弹性模量", .TextEdit23.Text, "")
                        SetValue("面板抗弯强度", .TextEdit24.Text, "")
                        SetValue("主楞截面宽度", .TextEdit25.Text, "")
                        SetValue("主楞截面高度", .TextEdit26.Text, "")
                        SetValue("主楞间距", .TextEdit27.Text, "")
                        SetValue("次楞截面宽度", .TextEdit28.Text, "")
                        SetValue("次楞截面高度", .TextEdit29.Text, "")
                        SetValue("次楞箱室间距", .TextEdit30.Text, "")
                        SetValue("次楞中腹板间距", .TextEdit31.Text, "")
                        ' 模板自重 to 振捣混凝土荷载 map to TextEdit15 to TextEdit19 in order.
                        SetValue("模板自重", .TextEdit15.Text, "")
                        SetValue("钢筋混凝土自重", .TextEdit16.Text, "")
                        ' 箱室内附加荷载 is a separate key from the 附加荷载 and 上部附加荷载 used by the caisson
                        ' forms.
                        SetValue("箱室内附加荷载", .TextEdit17.Text, "")
                        SetValue("施工荷载", .TextEdit18.Text, "")
                        SetValue("振捣混凝土荷载", .TextEdit19.Text, "")
                        ' The support and deformation inputs occupy TextEdit5 to TextEdit14, after
                        ' the four box-section sizes in TextEdit1 to TextEdit4.
                        SetValue("支架步距", .TextEdit5.Text, "")
                        SetValue("腹板横向间距", .TextEdit6.Text, "")
                        SetValue("腹板纵向间距", .TextEdit7.Text, "")
                        SetValue("箱室横向间距", .TextEdit8.Text, "")
                        SetValue("箱室纵向间距", .TextEdit9.Text, "")
                        SetValue("实际竖向高度", .TextEdit10.Text, "")
                        ' 接头数量 is stored as text like every other box. Its default "4" has no
                        ' decimals, and nothing here checks that a saved value is a whole number.
                        SetValue("接头数量", .TextEdit11.Text, "")
                        SetValue("接头非弹性变形", .TextEdit12.Text, "")
                        SetValue("计算温度差", .TextEdit13.Text, "")
                        SetValue("线膨胀系数", .TextEdit14.Text, "")
                        ' The steel pipe type is stored as an index, like the other combos.
                        SetValue("钢管类型", .ComboBoxEdit1.SelectedIndex, "")
                        ' ButtonEdit1 and PopupContainerEdit1 are saved by their Text, not by any
                        ' selection made inside the popup.
                        SetValue("地基承载力标准值", .ButtonEdit1.Text, "")
                        ' TextEdit21 is saved between the two popup-style editors. 地基承载力标准值 and
                        ' 地基承载力调整系数 are different keys from the 地基承载力设计值 that the caisson forms
                        ' share.
                        SetValue("基础底面扩展面积", .TextEdit21.Text, "")
                        SetValue("地基承载力调整系数", .PopupContainerEdit1.Text, "")
                        ' The wind inputs sit on the embedded Wind_JSJ1 control and are reached
                        ' through it. Its members are bound at run time too.
                        SetValue("是否计算风载", IIf(.Wind_JSJ1.CheckEdit1.Checked, 1, 0), "")
                        ' The three wind editors are paired in reverse: 基本风压 with
                        ' PopupContainerEdit3, 风荷载高度变化系数 with PopupContainerEdit2, and 风荷载体型系数
                        ' with PopupContainerEdit1. The load case keeps the same pairs.
                        SetValue("基本风压", .Wind_JSJ1.PopupContainerEdit3.Text, "")
                        SetValue("风荷载高度变化系数", .Wind_JSJ1.PopupContainerEdit2.Text, "")
                        SetValue("风荷载体型系数", .Wind_JSJ1.PopupContainerEdit1.Text, "")

                End Select
            Else
                ' Each block below follows one pattern: look the name up, use the stored text when
                ' it is found, otherwise put in the preset default. A row that exists always wins,
                ' even when its stored text is empty. Loading never calls SetValue, so a default
                ' is only shown and is not stored until the form is saved.
                Select Case UCase(.Name)

                    ' With no stored rows, every FindValue below returns -1. The form then shows
                    ' 1080, 90, 500.00, 250.00, 10.00, 30.00, 3000, 12000 and 0.70 in TextEdit1,
                    ' 2, 6, 7, 9, 3, 8, 4 and 5, with CheckEdit1 checked.
                    Case "FRMDINGGUANTUYA"
                        ' FindValue returning -1 is the only signal that no value exists under
                        ' this name. Any other value is the row handed to getdata.
                        lngRow = FindValue("顶管外径", "")
                        If lngRow <> -1 Then
                            ' The value from getdata goes into Text with no formatting in this
                            ' method. A field saved as "1100" comes back as "1100", and nothing
                            ' here pads it to match a default's decimals.
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "1080"
                        End If
                        ' Every lookup is independent, so a form can come up partly from storage
                        ' and partly from defaults. For example, data that holds 顶管外径 but not
                        ' 千斤顶顶力系数 shows its own diameter next to the 0.70 default coefficient.
                        lngRow = FindValue("顶管壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "90"
                        End If
                        ' Boxes are filled in save order, not control order, so TextEdit6, 7 and 9
                        ' get their values before TextEdit3, 8, 4 and 5.
                        lngRow = FindValue("工具管正面阻力", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            ' Defaults are string literals assigned straight to Text. Their
                            ' written form, such as "500.00" with two decimals, is exactly what
                            ' appears.
                            .TextEdit6.Text = "500.00"
                        End If
                        lngRow = FindValue("局部气压压强", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "250.00"
                        End If
                        lngRow = FindValue("摩擦力系数", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "10.00"
                        End If
                        lngRow = FindValue("顶管长度", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "30.00"
                        End If
                        lngRow = FindValue("顶管承受最大顶力", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            ' Defaults in this block mix whole numbers ("3000", "12000") with
                            ' two-decimal values, and nothing here converts one form to the other.
                            .TextEdit8.Text = "3000"
                        End If
                        lngRow = FindValue("千斤顶设计顶力", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "12000"
                        End If
                        lngRow = FindValue("千斤顶顶力系数", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "0.70"
                        End If
                        lngRow = FindValue("是否加设中继环", "")
                        ' Because Val skips leading spaces and reads "1.0" as 1, stored text such
                        ' as " 1" or "1.0" still checks the box. A stored "10" or "2" leaves it
                        ' unchecked.
                        If lngRow <> -1 Then
                            ' Val reads leading digits and gives 0 for empty or non-numeric text.
                            ' Anything other than a stored 1, including "True", therefore leaves
                            ' the box unchecked.
                            .CheckEdit1.Checked = IIf(Val(getdata(lngRow)) = 1, True, False)
                        Else
                            ' With no stored value this option starts checked.
                            .CheckEdit1.Checked = True
                        End If

                    ' With no stored rows, the first three boxes show 20.00, 1.00 and 24.00. Every
                    ' circular caisson form here uses these same defaults for these keys, so a
                    ' fresh set of forms starts out consistent.
                    Case "FRMCHENJINGONE"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        lngRow = FindValue("混凝土密度", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "24.00"
                        End If
                        ' 该节井身砼量 defaults to 470.00, the same number FRMCHENJINGSTABILITY uses for
                        ' 沉井井身砼量. The two keys are stored apart, so changing one leaves the other
                        ' at its own value.
                        lngRow = FindValue("该节井身砼量", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "470.00"
                        End If
                        ' 地基承载力设计值 defaults to 130.00 here, in FRMCHENJINGSTABILITY and in
                        ' FRMCHENJINGBASE. These three forms agree on it whether or not a value is
                        ' stored.
                        lngRow = FindValue("地基承载力设计值", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "130.00"
                        End If
                        lngRow = FindValue("砂垫层承载力设计值", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "180.00"
                        End If
                        lngRow = FindValue("压力扩散角", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "22.80"
                        End If
                        lngRow = FindValue("垫木宽", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "0.16"
                        End If
                        lngRow = FindValue("垫木高", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "0.22"
                        End If
                        lngRow = FindValue("垫木长", "")
                        If lngRow <> -1 Then
                            .TextEdit10.Text = getdata(lngRow)
                        Else
                            .TextEdit10.Text = "2.50"
                        End If
                        lngRow = FindValue("垫木间距", "")
                        If lngRow <> -1 Then
                            .TextEdit14.Text = getdata(lngRow)
                        Else
                            .TextEdit14.Text = "0.50"
                        End If
                        lngRow = FindValue("素混凝土带宽", "")
                        If lngRow <> -1 Then
                            .TextEdit11.Text = getdata(lngRow)
                        Else
                            .TextEdit11.Text = "1.20"
                        End If
                        lngRow = FindValue("砂垫层厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit12.Text = getdata(lngRow)
                        Else
                            .TextEdit12.Text = "0.50"
                        End If
                        lngRow = FindValue("砂垫层宽度", "")
                        If lngRow <> -1 Then
                            .TextEdit13.Text = getdata(lngRow)
                        Else
                            .TextEdit13.Text = "3.00"
                        End If
                        ' For example, a stored "1" selects the second item. A stored empty string
                        ' gives Val 0 and selects the first item, the same result as having no
                        ' row. A stored "-1", which is what an empty selection saves, passes -1
                        ' back to SelectedIndex.
                        lngRow = FindValue("承垫层材料选择", "")
                        If lngRow <> -1 Then
                            ' Val returns a Double, which is converted to the Integer index on
                            ' assignment. A stored "2.5" becomes 2 and a stored "1.5" becomes 2.
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(lngRow))
                        Else
                            ' Index 0 selects whatever item is first in the list when nothing is
                            ' stored.
                            .ComboBoxEdit2.SelectedIndex = 0
                        End If

                    Case "FRMCHENJINGDOWNCHECKING"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            ' The defaults for shared keys differ between forms. 沉井全高 is 16.50
                            ' here and 10.00 in FRMCHENJINGBASE, and 地下水位 is 2.00 here but 1.20,
                            ' 2.50 and 3.20 elsewhere. A default only matters while no value is
                            ' stored under that name.
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        lngRow = FindValue("沉井全高", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "16.50"
                        End If
                        ' 刃脚高度 defaults to 1.50 here but 1.30 in FRMCHENJINGWATERCAL. Once a value
                        ' is stored, both forms show that value instead.
                        lngRow = FindValue("刃脚高度", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "1.50"
                        End If
                        lngRow = FindValue("混凝土密度", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "24.00"
                        End If
                        lngRow = FindValue("井身砼量", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            ' The default for 井身砼量 is 1000.00 here versus 600.00 in
                            ' FRMCHENJINGBASE.
                            .TextEdit6.Text = "1000.00"
                        End If
                        lngRow = FindValue("附加荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            ' The 100.00 default for 附加荷载 matches the default of 沉井上部荷载 in
                            ' FRMCHENJINGBASE, but the keys are separate, so saving one does not
                            ' fill the other.
                            .TextEdit7.Text = "100.00"
                        End If
                        lngRow = FindValue("土层平均摩擦系数", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            ' 土层平均摩擦系数 defaults to 22.60 on all four forms that read it, so this
                            ' box looks the same on each of them before anything is saved.
                            .TextEdit8.Text = "22.60"
                        End If
                        ' 是否排水下沉 starts checked both here and in FRMCHENJINGSTABILITY when no row
                        ' exists. After either form saves it, both read the same stored 1 or 0.
                        lngRow = FindValue("是否排水下沉", "")
                        If lngRow <> -1 Then
                            .CheckEdit1.Checked = IIf(Val(getdata(lngRow)) = 1, True, False)
                        Else
                            .CheckEdit1.Checked = True
                        End If
                        lngRow = FindValue("地下水位", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "2.00"
                        End If

                    ' The two indexes are loaded before any text box, matching the save order. A
                    ' stored index is passed straight to SelectedIndex, and this block does not
                    ' compare it with the item count.
                    Case "FRMCHENJINGSTRENGTH"
                        lngRow = FindValue("沉井类型", "")
                        If lngRow <> -1 Then
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(lngRow))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        lngRow = FindValue("支撑类型", "")
                        If lngRow <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(lngRow))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 0
                        End If
                        lngRow = FindValue("井墙单位长度重量", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "160.00"
                        End If
                        ' 沉井长边长 and 沉井边长 both default to 40.00 but are separate keys on separate
                        ' boxes, TextEdit2 and TextEdit4.
                        lngRow = FindValue("沉井长边长", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "40.00"
                        End If
                        lngRow = FindValue("沉井短边长", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "8.00"
                        End If
                        lngRow = FindValue("沉井边长", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "40.00"
                        End If
                        ' 沉井直径 defaults to 22.00, while the 沉井外径 key of the circular caisson forms
                        ' defaults to 20.00. The two are unrelated in storage.
                        lngRow = FindValue("沉井直径", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "22.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            ' This is the same 沉井壁厚 key the circular-caisson cases use, but its
                            ' default here is 0.80 instead of 1.00.
                            .TextEdit3.Text = "0.80"
                        End If
                        lngRow = FindValue("沉井长边支座间距离", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "28.00"
                        End If
                        lngRow = FindValue("沉井长边支座外悬臂长度", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "6.00"
                        End If

                    ' With no stored rows, this form shows 20.00, 1.00, 12.50, 1.20, 1.30 and 0.50
                    ' in TextEdit1 to TextEdit6. Here the boxes line up one to one with the six
                    ' keys in order.
                    Case "FRMCHENJINGWATERCAL"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        lngRow = FindValue("沉入深度", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "12.50"
                        End If
                        lngRow = FindValue("地下水位", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "1.20"
                        End If
                        lngRow = FindValue("刃脚高度", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "1.30"
                        End If
                        lngRow = FindValue("土体渗透系数", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "0.50"
                        End If

                    ' The loads run in the same order as the save case, including the crossed 刃脚
                    ' boxes at the end, so each key fills the same control it was saved from.
                    Case "FRMCHENJINGSTABILITY"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        ' 沉井井深 defaults to 16.50, the same as 沉井全高 in FRMCHENJINGDOWNCHECKING, but
                        ' the two keys are stored separately.
                        lngRow = FindValue("沉井井深", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "16.50"
                        End If
                        lngRow = FindValue("混凝土密度", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "24.00"
                        End If
                        lngRow = FindValue("沉井井身砼量", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "470.00"
                        End If
                        lngRow = FindValue("地基承载力设计值", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "130.00"
                        End If
                        lngRow = FindValue("隔墙和底梁总支撑面积", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            ' A zero default means the box is filled even when nothing is stored,
                            ' so TextEdit7 is never left with whatever text the form had before
                            ' this call.
                            .TextEdit7.Text = "0.00"
                        End If
                        lngRow = FindValue("土层平均摩擦系数", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "22.60"
                        End If
                        lngRow = FindValue("是否排水下沉", "")
                        If lngRow <> -1 Then
                            .CheckEdit1.Checked = IIf(Val(getdata(lngRow)) = 1, True, False)
                        Else
                            .CheckEdit1.Checked = True
                        End If
                        lngRow = FindValue("地下水位", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "2.50"
                        End If
                        ' The six 刃脚 boxes default to 1.45, 1.25, 0.20, 0.70, 0.20 and 0.10. They
                        ' are filled in key order h, h1, C, C1, C2, a, which visits TextEdit10,
                        ' 13, 11, 14, 12 and 15.
                        lngRow = FindValue("刃脚h", "")
                        If lngRow <> -1 Then
                            .TextEdit10.Text = getdata(lngRow)
                        Else
                            .TextEdit10.Text = "1.45"
                        End If
                        lngRow = FindValue("刃脚h1", "")
                        If lngRow <> -1 Then
                            .TextEdit13.Text = getdata(lngRow)
                        Else
                            .TextEdit13.Text = "1.25"
                        End If
                        lngRow = FindValue("刃脚C", "")
                        If lngRow <> -1 Then
                            .TextEdit11.Text = getdata(lngRow)
                        Else
                            .TextEdit11.Text = "0.20"
                        End If
                        lngRow = FindValue("刃脚C1", "")
                        If lngRow <> -1 Then
                            .TextEdit14.Text = getdata(lngRow)
                        Else
                            .TextEdit14.Text = "0.70"
                        End If
                        lngRow = FindValue("刃脚C2", "")
                        If lngRow <> -1 Then
                            .TextEdit12.Text = getdata(lngRow)
                        Else
                            .TextEdit12.Text = "0.20"
                        End If
                        lngRow = FindValue("刃脚a", "")
                        If lngRow <> -1 Then
                            .TextEdit15.Text = getdata(lngRow)
                        Else
                            .TextEdit15.Text = "0.10"
                        End If

                    ' With no stored rows, this form shows 20.00, 1.00, 9.20, 1.40 and 24.00 in
                    ' TextEdit1 to TextEdit5, 0.00 in TextEdit6, 3.20 in TextEdit7 and 22.60 in
                    ' TextEdit8, and CheckEdit1.Value is set to 0.
                    Case "FRMCHENJINGFLOTATIVE"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        ' 沉井深度 is read only by this case, so its 9.20 default is unaffected by
                        ' heights saved on the other caisson forms.
                        lngRow = FindValue("沉井深度", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "9.20"
                        End If
                        lngRow = FindValue("封底混凝土厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "1.40"
                        End If
                        lngRow = FindValue("混凝土密度", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "24.00"
                        End If
                        lngRow = FindValue("地下水位", "")
                        If lngRow <> -1 Then
                            ' The mapping is again crossed here: 地下水位 is TextEdit7 and 上部附加荷载 is
                            ' TextEdit6, matching the save branch.
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "3.20"
                        End If
                        ' 上部附加荷载 defaults to 0.00, unlike the 100.00 that FRMCHENJINGDOWNCHECKING
                        ' shows for its own 附加荷载.
                        lngRow = FindValue("上部附加荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "0.00"
                        End If
                        lngRow = FindValue("沉井外是否已回填土", "")
                        If lngRow <> -1 Then
                            ' Unlike the other flags, the stored text goes straight into
                            ' CheckEdit1.Value, and the default is 0 rather than checked.
                            .CheckEdit1.Value = getdata(lngRow)
                        Else
                            .CheckEdit1.Value = 0
                        End If
                        lngRow = FindValue("土层平均摩擦系数", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "22.60"
                        End If

                    ' The nine boxes are loaded in control order, TextEdit1 to TextEdit9. With
                    ' nothing stored, they show 20.00, 1.00, 10.00, 22.60, 100.00, 0.00, 24.00,
                    ' 600.00 and 130.00.
                    Case "FRMCHENJINGBASE"
                        lngRow = FindValue("沉井外径", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "20.00"
                        End If
                        lngRow = FindValue("沉井壁厚", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        lngRow = FindValue("沉井全高", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "10.00"
                        End If
                        lngRow = FindValue("土层平均摩擦系数", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "22.60"
                        End If
                        ' 沉井上部荷载 is looked up only here, so its 100.00 default stays until this
                        ' form itself saves a value.
                        lngRow = FindValue("沉井上部荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "100.00"
                        End If
                        lngRow = FindValue("井内附加荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "0.00"
                        End If
                        lngRow = FindValue("混凝土密度", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "24.00"
                        End If
                        lngRow = FindValue("井身砼量", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "600.00"
                        End If
                        lngRow = FindValue("地基承载力设计值", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "130.00"
                        End If

                    ' The thirty-seven lookups below run in the same order as the save case. Each
                    ' one is independent, so a missing key falls back to its own default without
                    ' affecting the rest.
                    Case "FRMBOXBEAMJSWK"
                        lngRow = FindValue("箱梁顶板厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit1.Text = getdata(lngRow)
                        Else
                            .TextEdit1.Text = "0.25"
                        End If
                        lngRow = FindValue("箱梁底板厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit2.Text = getdata(lngRow)
                        Else
                            .TextEdit2.Text = "0.90"
                        End If
                        lngRow = FindValue("箱梁中腹板厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit3.Text = getdata(lngRow)
                        Else
                            .TextEdit3.Text = "0.60"
                        End If
                        lngRow = FindValue("箱梁腹板高度", "")
                        If lngRow <> -1 Then
                            .TextEdit4.Text = getdata(lngRow)
                        Else
                            .TextEdit4.Text = "5.50"
                        End If
                        lngRow = FindValue("面板厚度", "")
                        If lngRow <> -1 Then
                            .TextEdit22.Text = getdata(lngRow)
                        Else
                            ' Formwork defaults from here through TextEdit31 are whole-number
                            ' strings. A stored value keeps whatever decimals were typed.
                            .TextEdit22.Text = "15"
                        End If
                        lngRow = FindValue("面板弹性模量", "")
                        If lngRow <> -1 Then
                            .TextEdit23.Text = getdata(lngRow)
                        Else
                            .TextEdit23.Text = "9000"
                        End If
                        lngRow = FindValue("面板抗弯强度", "")
                        If lngRow <> -1 Then
                            .TextEdit24.Text = getdata(lngRow)
                        Else
                            .TextEdit24.Text = "17"
                        End If
                        lngRow = FindValue("主楞截面宽度", "")
                        If lngRow <> -1 Then
                            .TextEdit25.Text = getdata(lngRow)
                        Else
                            .TextEdit25.Text = "100"
                        End If
                        lngRow = FindValue("主楞截面高度", "")
                        If lngRow <> -1 Then
                            .TextEdit26.Text = getdata(lngRow)
                        Else
                            .TextEdit26.Text = "150"
                        End If
                        lngRow = FindValue("主楞间距", "")
                        If lngRow <> -1 Then
                            .TextEdit27.Text = getdata(lngRow)
                        Else
                            .TextEdit27.Text = "400"
                        End If
                        lngRow = FindValue("次楞截面宽度", "")
                        If lngRow <> -1 Then
                            .TextEdit28.Text = getdata(lngRow)
                        Else
                            .TextEdit28.Text = "60"
                        End If
                        lngRow = FindValue("次楞截面高度", "")
                        If lngRow <> -1 Then
                            .TextEdit29.Text = getdata(lngRow)
                        Else
                            .TextEdit29.Text = "90"
                        End If
                        lngRow = FindValue("次楞箱室间距", "")
                        If lngRow <> -1 Then
                            .TextEdit30.Text = getdata(lngRow)
                        Else
                            .TextEdit30.Text = "250"
                        End If
                        lngRow = FindValue("次楞中腹板间距", "")
                        If lngRow <> -1 Then
                            .TextEdit31.Text = getdata(lngRow)
                        Else
                            .TextEdit31.Text = "50"
                        End If
                        lngRow = FindValue("模板自重", "")
                        If lngRow <> -1 Then
                            .TextEdit15.Text = getdata(lngRow)
                        Else
                            .TextEdit15.Text = "0.50"
                        End If
                        lngRow = FindValue("钢筋混凝土自重", "")
                        If lngRow <> -1 Then
                            .TextEdit16.Text = getdata(lngRow)
                        Else
                            .TextEdit16.Text = "26.00"
                        End If
                        lngRow = FindValue("箱室内附加荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit17.Text = getdata(lngRow)
                        Else
                            .TextEdit17.Text = "5.00"
                        End If
                        lngRow = FindValue("施工荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit18.Text = getdata(lngRow)
                        Else
                            .TextEdit18.Text = "2.50"
                        End If
                        lngRow = FindValue("振捣混凝土荷载", "")
                        If lngRow <> -1 Then
                            .TextEdit19.Text = getdata(lngRow)
                        Else
                            .TextEdit19.Text = "2.00"
                        End If
                        lngRow = FindValue("支架步距", "")
                        If lngRow <> -1 Then
                            .TextEdit5.Text = getdata(lngRow)
                        Else
                            .TextEdit5.Text = "1.50"
                        End If
                        lngRow = FindValue("腹板横向间距", "")
                        If lngRow <> -1 Then
                            .TextEdit6.Text = getdata(lngRow)
                        Else
                            .TextEdit6.Text = "300"
                        End If
                        lngRow = FindValue("腹板纵向间距", "")
                        If lngRow <> -1 Then
                            .TextEdit7.Text = getdata(lngRow)
                        Else
                            .TextEdit7.Text = "400"
                        End If
                        lngRow = FindValue("箱室横向间距", "")
                        If lngRow <> -1 Then
                            .TextEdit8.Text = getdata(lngRow)
                        Else
                            .TextEdit8.Text = "750"
                        End If
                        lngRow = FindValue("箱室纵向间距", "")
                        If lngRow <> -1 Then
                            .TextEdit9.Text = getdata(lngRow)
                        Else
                            .TextEdit9.Text = "400"
                        End If
                        lngRow = FindValue("实际竖向高度", "")
                        If lngRow <> -1 Then
                            .TextEdit10.Text = getdata(lngRow)
                        Else
                            .TextEdit10.Text = "20.00"
                        End If
                        lngRow = FindValue("接头数量", "")
                        If lngRow <> -1 Then
                            .TextEdit11.Text = getdata(lngRow)
                        Else
                            ' The default "4" is plain text like the rest. A stored value is not
                            ' checked here for being a whole number.
                            .TextEdit11.Text = "4"
                        End If
                        lngRow = FindValue("接头非弹性变形", "")
                        If lngRow <> -1 Then
                            .TextEdit12.Text = getdata(lngRow)
                        Else
                            .TextEdit12.Text = "0.50"
                        End If
                        lngRow = FindValue("计算温度差", "")
                        If lngRow <> -1 Then
                            .TextEdit13.Text = getdata(lngRow)
                        Else
                            .TextEdit13.Text = "10.00"
                        End If
                        lngRow = FindValue("线膨胀系数", "")
                        If lngRow <> -1 Then
                            .TextEdit14.Text = getdata(lngRow)
                        Else
                            .TextEdit14.Text = "1.20"
                        End If
                        lngRow = FindValue("钢管类型", "")
                        If lngRow <> -1 Then
                            ' Default 0 selects the first pipe type in the list.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(lngRow))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ' ButtonEdit1 and PopupContainerEdit1 receive their Text directly, like
                        ' the text boxes. Nothing here opens the popups or sets a selection inside
                        ' them, so only the displayed text is restored.
                        lngRow = FindValue("地基承载力标准值", "")
                        If lngRow <> -1 Then
                            .ButtonEdit1.Text = getdata(lngRow)
                        Else
                            .ButtonEdit1.Text = "170.00"
                        End If
                        lngRow = FindValue("基础底面扩展面积", "")
                        If lngRow <> -1 Then
                            .TextEdit21.Text = getdata(lngRow)
                        Else
                            .TextEdit21.Text = "0.25"
                        End If
                        lngRow = FindValue("地基承载力调整系数", "")
                        If lngRow <> -1 Then
                            .PopupContainerEdit1.Text = getdata(lngRow)
                        Else
                            .PopupContainerEdit1.Text = "0.80"
                        End If
                        lngRow = FindValue("是否计算风载", "")
                        If lngRow <> -1 Then
                            ' The same 1/0 rule applies through Wind_JSJ1. Wind load is switched
                            ' on when nothing is stored.
                            .Wind_JSJ1.CheckEdit1.Checked = IIf(Val(getdata(lngRow)) = 1, True, False)
                        Else
                            .Wind_JSJ1.CheckEdit1.Checked = True
                        End If
                        ' 基本风压 defaults to "0.3" and 风荷载体型系数 to "1.0". Both are written with one
                        ' decimal, unlike most defaults in this case.
                        lngRow = FindValue("基本风压", "")
                        If lngRow <> -1 Then
                            .Wind_JSJ1.PopupContainerEdit3.Text = getdata(lngRow)
                        Else
                            .Wind_JSJ1.PopupContainerEdit3.Text = "0.3"
                        End If
                        lngRow = FindValue("风荷载高度变化系数", "")
                        If lngRow <> -1 Then
                            .Wind_JSJ1.PopupContainerEdit2.Text = getdata(lngRow)
                        Else
                            .Wind_JSJ1.PopupContainerEdit2.Text = "1.28"
                        End If
                        lngRow = FindValue("风荷载体型系数", "")
                        If lngRow <> -1 Then
                            .Wind_JSJ1.PopupContainerEdit1.Text = getdata(lngRow)
                        Else
                            .Wind_JSJ1.PopupContainerEdit1.Text = "1.0"
                        End If

                End Select
            End If
        End With
    End Sub

End Module
