Imports DevExpress.XtraEditors
Partial Module Data

    ''' <summary>
    ''' 更新柱、墙、梁侧模板相关参数: moves the formwork forms' controls to and from the named values
    ''' their input files (CAL_XXXX.DAT, CAL_TCol.DAT, CAL_TWall.DAT), books and schemes read. Lists
    ''' are kept as their index, check boxes as 1 or 0. A value not stored leaves its control as it is.
    ''' frmBoltDisAdjust, frmMatterSelect and frmTopMatterSel hand their values back by themselves
    ''' (gstrReturnVal, their own keys, SetMatterSel), so nothing is moved for them here.
    ''' </summary>
    Private Sub UpdateDataTemplate(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Holds the position FindValue returns for each key in the reading branch. Every load
        ' tests it against -1, the marker for a key that is not stored, so a missing key leaves
        ' the control's current value in place instead of blanking it.
        Dim index As Integer
        ' Because clsForm is typed Object, every member reached in this With block is bound at run
        ' time. If a form's Name matches a Case but the form lacks one of the named controls, that
        ' line fails with a missing-member error and the rest of that Case is not run.
        With clsForm
            ' True copies the controls into the stored values, and False loads the stored values
            ' into the controls. Both branches use the same key for a given control, so saving and
            ' then loading gives back the same text.
            If blnToData Then
                ' The Name is upper-cased, so "frmTemplateDesign" matches the Case as well as
                ' "FRMTEMPLATEDESIGN" does. A form whose name matches no Case moves nothing here
                ' but still reaches SetOtherParam at the end.
                Select Case UCase(.Name)
                    Case "FRMTEMPLATEDESIGN"
                        SetValue("柱模板柱截面宽度", .TextEdit1.Text, "")
                        SetValue("柱模板柱截面高度", .TextEdit2.Text, "")
                        SetValue("柱模板模板木方截面宽度", .TextEdit4.Text, "")
                        SetValue("柱模板模板木方截面高度", .TextEdit5.Text, "")
                        SetValue("柱模板模板木方距离", .TextEdit6.Text, "")
                        SetValue("柱模板新浇混凝土", .ButtonEdit1.Text, "")
                        SetValue("柱模板倾倒混凝土", .ButtonEdit2.Text, "")
                        SetValue("柱模板模板结构重要性系数", .TextEdit20.Text, "")
                        ' Lists are saved by SelectedIndex, not by their text. A list with nothing
                        ' selected gives -1, which is saved as it is and, read back through Val,
                        ' clears the selection again.
                        SetValue("柱模板模板分项系数选择", .Combo_Load.SelectedIndex, "")
                        SetValue("柱模板模板永久荷载分项系数", .TDeadLoad.Text, "")
                        SetValue("柱模板模板可变荷载分项系数", .TLiveLoad.Text, "")
                        ' No reader names the column's length L: it keeps the generic transfer's name.
                        SetValue("FRMTEMPLATEDESIGN.TextEdit3", .TextEdit3.Text, "")
                    Case "FRMCONCRETEYLCAL"
                        ' These five concrete values have fixed keys whatever the sign, so every
                        ' form that opens this dialog shares them. Only the height in TextEdit5 is
                        ' kept per caller.
                        SetValue("混凝土的重力密度", .TextEdit1.Text, "")
                        SetValue("混凝土的初凝时间", .TextEdit2.Text, "")
                        SetValue("混凝土的入模温度", .TextEdit3.Text, "")
                        SetValue("混凝土的浇筑速度", .TextEdit4.Text, "")
                        SetValue("混凝土坍落度影响修正系数", .TextEdit7.Text, "")
                        ' The height of the pressure point is the calling form's own value.
                        If ConcreteHeightKey() <> "" Then SetValue(ConcreteHeightKey(), .TextEdit5.Text, "")
                    ' Both column forms use one set of keys, so a value saved from one form is
                    ' loaded by the other. The clamp-joint, fastener, bolt and pin values are
                    ' written only when the name is FRMPOLENOCAL.
                    Case "FRMPOLEKCAL", "FRMPOLENOCAL"
                        SetValue("柱截面宽度", .TextEdit1.Text, "")
                        SetValue("柱截面高度", .TextEdit4.Text, "")
                        SetValue("柱计算长度", .TextEdit2.Text, "")
                        SetValue("新浇混凝土", .ButtonEdit1.Text, "")
                        SetValue("倾倒混凝土", .ButtonEdit2.Text, "")
                        SetValue("振捣混凝土", .ButtonEdit4.Text, "")
                        SetValue("柱箍材料", .ComboBoxEdit4.SelectedIndex, "")
                        SetValue("截面类型", .ComboBoxEdit5.SelectedIndex, "")
                        SetValue("柱箍宽度", .TextEdit10.Text, "")
                        SetValue("柱箍高度", .TextEdit11.Text, "")
                        SetValue("柱箍厚度", .TextEdit12.Text, "")
                        SetValue("大断面柱模柱箍间距", .TextEdit3.Text, "")
                        ' Spin counts are stored as their Text, for example "3", and the reading
                        ' branch puts that text straight back into the spin edit.
                        SetValue("B方向竖内楞数量", .SpinEdit2.Text, "")
                        SetValue("H方向竖内楞数量", .SpinEdit3.Text, "")
                        SetValue("柱截面宽度B方向对拉螺栓", .SpinEdit1.Text, "")
                        SetValue("柱截面高度H方向对拉螺栓", .SpinEdit4.Text, "")
                        SetValue("大断面柱对拉螺栓直径", .TextEdit6.Text, "")
                        SetValue("大断面柱侧模面板材料", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("大断面柱小钢模", .ComboBoxEdit3.SelectedIndex, "")
                        SetValue("B方向螺栓间距调整", .ButtonEdit3.Text, "")
                        SetValue("H方向螺栓间距调整", .ButtonEdit5.Text, "")
                        ' This key has no prefix, and the wall/beam case writes the same key.
                        ' Whichever of these forms saves last decides the value the others load.
                        SetValue("柱模板面板计算方式", .RadioGroup2.SelectedIndex, "")
                        SetValue("大柱模板面板静荷载分项系数", .TDeadLoad.Text, "")
                        SetValue("大柱模板面板活荷载分项系数", .TLiveLoad.Text, "")
                        ' 结构重要性系数 is likewise written unprefixed by the column forms and the
                        ' wall/beam forms. The template-design form keeps its own key,
                        ' 柱模板模板结构重要性系数, so it does not share this value.
                        SetValue("结构重要性系数", .TextEdit20.Text, "")
                        If UCase(.Name) = "FRMPOLENOCAL" Then
                            ' The clamp end joint of the book (AppColuZH): clamps, bolts or a pin.
                            SetValue("柱箍连接方式", .ComboBoxEdit6.SelectedIndex, "")
                            SetValue("扣件选择", .ComboBoxEdit1.SelectedIndex, "")
                            SetValue("扣件抗滑移折减系数", .TextEdit8.Text, "")
                            SetValue("螺栓直径", .TextEdit7.Text, "")
                            SetValue("抗剪强度", .TextEdit5.Text, "")
                            SetValue("轴销抗剪截面长", .TextEdit13.Text, "")
                            SetValue("轴销抗剪截面宽", .TextEdit14.Text, "")
                            SetValue("轴销抗剪强度", .TextEdit9.Text, "")
                        End If
                    Case "FRMWALLMP", "FRMBIGBEAMCM"
                        ' The wall form and the beam side form share their controls; their keys
                        ' begin with 墙梁侧模 and 大梁侧模.
                        Dim p As String = IIf(UCase(.Name) = "FRMWALLMP", "墙梁侧模", "大梁侧模")
                        SetValue(p & "断面宽度", .TextEdit1.Text, "")
                        SetValue(p & "断面高度", .TextEdit2.Text, "")
                        SetValue(p & "两侧楼板厚度", .TextEdit3.Text, "")
                        SetValue(p & "支设方式", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue(p & "面板材料", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue(p & "小钢模", .ComboBoxEdit3.SelectedIndex, "")
                        SetValue(p & "对拉螺栓道数", .SpinEdit1.Text, "")
                        SetValue(p & "内龙骨支撑数量", .SpinEdit2.Text, "")
                        SetValue(p & "外龙骨间距", .TextEdit4.Text, "")
                        SetValue(p & "内龙骨间距", .TextEdit5.Text, "")
                        SetValue(p & "对拉螺栓断面跨度方向间距", .TextEdit6.Text, "")
                        SetValue(p & "对拉螺栓的直径", .TextEdit7.Text, "")
                        SetValue(p & "对拉螺栓水平间距", .TextEdit8.Text, "")
                        ' The check box is saved as 1 when ticked and 0 when not. The reading
                        ' branch ticks it again only for a stored 1.
                        SetValue(p & "上下位置考虑压角龙骨", IIf(.CheckEdit1.Checked, 1, 0), "")
                        SetValue(p & "内龙骨龙骨材料", .ComboBoxEdit4.SelectedIndex, "")
                        SetValue(p & "内龙骨截面类型", .ComboBoxEdit5.SelectedIndex, "")
                        SetValue(p & "内龙骨宽度", .TextEdit10.Text, "")
                        SetValue(p & "内龙骨高度", .TextEdit11.Text, "")
                        SetValue(p & "内龙骨厚度", .TextEdit12.Text, "")
                        SetValue(p & "外龙骨龙骨材料", .ComboBoxEdit7.SelectedIndex, "")
                        SetValue(p & "外龙骨截面类型", .ComboBoxEdit6.SelectedIndex, "")
                        SetValue(p & "外龙骨宽度", .TextEdit15.Text, "")
                        SetValue(p & "外龙骨高度", .TextEdit14.Text, "")
                        SetValue(p & "外龙骨厚度", .TextEdit13.Text, "")
                        ' The prefix is joined to a key that already contains 大梁侧模. For frmWallMP,
                        ' this key becomes "墙梁侧模大梁侧模新浇混凝土侧压力". The reading branch builds the key
                        ' the same way, so save and load still meet.
                        SetValue(p & "大梁侧模新浇混凝土侧压力", .ButtonEdit1.Text, "")
                        SetValue(p & "大梁侧模倾倒混凝土侧压力", .ButtonEdit2.Text, "")
                        ' This is the same unprefixed key the column forms use for their
                        ' RadioGroup2, so the panel calculation mode is shared across the column,
                        ' wall and beam forms.
                        SetValue("柱模板面板计算方式", .RadioGroup2.SelectedIndex, "")
                        SetValue(p & "分项系数选择", .Combo_Load.SelectedIndex, "")
                        SetValue(p & "永久荷载分项系数", .TDeadLoad.Text, "")
                        SetValue(p & "可变荷载分项系数", .TLiveLoad.Text, "")
                        SetValue("结构重要性系数", .TextEdit20.Text, "")
                        If UCase(.Name) = "FRMWALLMP" Then
                            ' Only the wall form saves ButtonEdit3, so this vibration-pressure key
                            ' exists only in its doubled 墙梁侧模大梁侧模 form.
                            SetValue(p & "大梁侧模振捣混凝土侧压力", .ButtonEdit3.Text, "")
                        Else
                            ' The beam support scheme names the keel sections by their text.
                            SetValue(p & "内龙骨截面类型1", .ComboBoxEdit5.Text, "")
                            SetValue(p & "外龙骨截面类型1", .ComboBoxEdit6.Text, "")
                        End If
                End Select
            Else
                ' Loading follows the order of the lines below. Setting a DevExpress editor raises
                ' its change events, so a list whose handler refills other controls is set before
                ' the controls it refills.
                Select Case UCase(.Name)
                    Case "FRMTEMPLATEDESIGN"
                        index = FindValue("柱模板柱截面宽度", "")
                        ' getdata returns the stored text at the position FindValue gave. Text
                        ' boxes take that text unchanged, with no check of its number format.
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("柱模板柱截面高度", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("柱模板模板木方截面宽度", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("柱模板模板木方截面高度", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue("柱模板模板木方距离", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue("柱模板新浇混凝土", "")
                        If index <> -1 Then .ButtonEdit1.Text = getdata(index)
                        index = FindValue("柱模板倾倒混凝土", "")
                        If index <> -1 Then .ButtonEdit2.Text = getdata(index)
                        index = FindValue("柱模板模板结构重要性系数", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                        ' The factor list sets both factors, so it goes before them.
                        index = FindValue("柱模板模板分项系数选择", "")
                        ' Val reads the leading number of the stored text. For example, "2"
                        ' selects the third entry, while text with no leading number gives 0 and
                        ' selects the first entry.
                        If index <> -1 Then .Combo_Load.SelectedIndex = Val(getdata(index))
                        index = FindValue("柱模板模板永久荷载分项系数", "")
                        If index <> -1 Then .TDeadLoad.Text = getdata(index)
                        index = FindValue("柱模板模板可变荷载分项系数", "")
                        ' The two factor texts are set after Combo_Load, so they overwrite
                        ' whatever the list's selection put into them, and the saved figures are
                        ' what the form shows.
                        If index <> -1 Then .TLiveLoad.Text = getdata(index)
                        index = FindValue("FRMTEMPLATEDESIGN.TextEdit3", "")
                        ' This reads the key written under the form-and-control name, so the
                        ' column length round-trips even though no other value uses that name.
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                    Case "FRMCONCRETEYLCAL"
                        index = FindValue("混凝土的重力密度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("混凝土的初凝时间", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("混凝土的入模温度", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue("混凝土的浇筑速度", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("混凝土坍落度影响修正系数", "")
                        If index <> -1 Then .TextEdit7.Text = getdata(index)
                        ' When the caller's sign has no height key, TextEdit5 is left as it is.
                        ' Both calls to ConcreteHeightKey read glngSign at that moment and so
                        ' return the same key.
                        If ConcreteHeightKey() <> "" Then
                            index = FindValue(ConcreteHeightKey(), "")
                            If index <> -1 Then .TextEdit5.Text = getdata(index)
                        End If
                    Case "FRMPOLEKCAL", "FRMPOLENOCAL"
                        index = FindValue("柱截面宽度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("柱截面高度", "")
                        ' The height goes to TextEdit4 and the calculation length to TextEdit2,
                        ' matching the saving branch. The control numbers do not follow the order
                        ' of the values.
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("柱计算长度", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("新浇混凝土", "")
                        If index <> -1 Then .ButtonEdit1.Text = getdata(index)
                        index = FindValue("倾倒混凝土", "")
                        If index <> -1 Then .ButtonEdit2.Text = getdata(index)
                        index = FindValue("振捣混凝土", "")
                        If index <> -1 Then .ButtonEdit4.Text = getdata(index)
                        ' The clamp material refills the section list, so it goes first.
                        index = FindValue("柱箍材料", "")
                        If index <> -1 Then .ComboBoxEdit4.SelectedIndex = Val(getdata(index))
                        index = FindValue("截面类型", "")
                        If index <> -1 Then .ComboBoxEdit5.SelectedIndex = Val(getdata(index))
                        index = FindValue("柱箍宽度", "")
                        If index <> -1 Then .TextEdit10.Text = getdata(index)
                        index = FindValue("柱箍高度", "")
                        If index <> -1 Then .TextEdit11.Text = getdata(index)
                        index = FindValue("柱箍厚度", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue("大断面柱模柱箍间距", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue("大断面柱侧模面板材料", "")
                        ' The panel material and small steel form lists are set after the clamp
                        ' lists. Each is read with Val, so a stored -1 leaves that list without a
                        ' selection.
                        If index <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(index))
                        index = FindValue("大断面柱小钢模", "")
                        If index <> -1 Then .ComboBoxEdit3.SelectedIndex = Val(getdata(index))
                        index = FindValue("B方向竖内楞数量", "")
                        If index <> -1 Then .SpinEdit2.Text = getdata(index)
                        index = FindValue("H方向竖内楞数量", "")
                        If index <> -1 Then .SpinEdit3.Text = getdata(index)
                        index = FindValue("B方向螺栓间距调整", "")
                        If index <> -1 Then .ButtonEdit3.Text = getdata(index)
                        index = FindValue("H方向螺栓间距调整", "")
                        If index <> -1 Then .ButtonEdit5.Text = getdata(index)
                        index = FindValue("柱截面宽度B方向对拉螺栓", "")
                        If index <> -1 Then .SpinEdit1.Text = getdata(index)
                        index = FindValue("柱截面高度H方向对拉螺栓", "")
                        If index <> -1 Then .SpinEdit4.Text = getdata(index)
                        index = FindValue("大断面柱对拉螺栓直径", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue("柱模板面板计算方式", "")
                        ' RadioGroup2 takes the shared unprefixed mode. The column forms and the
                        ' wall/beam forms load whatever value was saved last by any of them.
                        If index <> -1 Then .RadioGroup2.SelectedIndex = Val(getdata(index))
                        index = FindValue("大柱模板面板静荷载分项系数", "")
                        If index <> -1 Then .TDeadLoad.Text = getdata(index)
                        index = FindValue("大柱模板面板活荷载分项系数", "")
                        If index <> -1 Then .TLiveLoad.Text = getdata(index)
                        index = FindValue("结构重要性系数", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                        ' Only frmPoleNoCal reads the joint, fastener, bolt and pin values. For
                        ' frmPoleKCal these keys are neither saved nor loaded.
                        If UCase(.Name) = "FRMPOLENOCAL" Then
                            index = FindValue("柱箍连接方式", "")
                            ' The joint list is loaded before the fastener, bolt and pin fields,
                            ' in the same order the saving branch writes them.
                            If index <> -1 Then .ComboBoxEdit6.SelectedIndex = Val(getdata(index))
                            index = FindValue("扣件选择", "")
                            If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                            index = FindValue("扣件抗滑移折减系数", "")
                            If index <> -1 Then .TextEdit8.Text = getdata(index)
                            index = FindValue("螺栓直径", "")
                            If index <> -1 Then .TextEdit7.Text = getdata(index)
                            index = FindValue("抗剪强度", "")
                            If index <> -1 Then .TextEdit5.Text = getdata(index)
                            index = FindValue("轴销抗剪截面长", "")
                            If index <> -1 Then .TextEdit13.Text = getdata(index)
                            index = FindValue("轴销抗剪截面宽", "")
                            If index <> -1 Then .TextEdit14.Text = getdata(index)
                            index = FindValue("轴销抗剪强度", "")
                            If index <> -1 Then .TextEdit9.Text = getdata(index)
                        End If
                    Case "FRMWALLMP", "FRMBIGBEAMCM"
                        ' The prefix is rebuilt exactly as in the saving branch, so for
                        ' frmBigBeamCM every lookup below starts with "大梁侧模", and for frmWallMP
                        ' with "墙梁侧模".
                        Dim p As String = IIf(UCase(.Name) = "FRMWALLMP", "墙梁侧模", "大梁侧模")
                        index = FindValue(p & "断面宽度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue(p & "断面高度", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue(p & "两侧楼板厚度", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue(p & "支设方式", "")
                        If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "面板材料", "")
                        If index <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "小钢模", "")
                        If index <> -1 Then .ComboBoxEdit3.SelectedIndex = Val(getdata(index))
                        ' The bolt rows refill the vertical spacings while those are worked out
                        ' by the program, so the spacings go after them.
                        index = FindValue(p & "对拉螺栓道数", "")
                        If index <> -1 Then .SpinEdit1.Text = getdata(index)
                        index = FindValue(p & "内龙骨支撑数量", "")
                        If index <> -1 Then .SpinEdit2.Text = getdata(index)
                        index = FindValue(p & "外龙骨间距", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue(p & "内龙骨间距", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue(p & "对拉螺栓断面跨度方向间距", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue(p & "对拉螺栓的直径", "")
                        If index <> -1 Then .TextEdit7.Text = getdata(index)
                        index = FindValue(p & "对拉螺栓水平间距", "")
                        If index <> -1 Then .TextEdit8.Text = getdata(index)
                        index = FindValue(p & "上下位置考虑压角龙骨", "")
                        ' Val("1") is 1, so the box is ticked. A stored "0", an empty text or any
                        ' other number leaves it unticked.
                        If index <> -1 Then .CheckEdit1.Checked = (Val(getdata(index)) = 1)
                        ' Each keel material refills its section list, so it goes first.
                        index = FindValue(p & "内龙骨龙骨材料", "")
                        If index <> -1 Then .ComboBoxEdit4.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "内龙骨截面类型", "")
                        If index <> -1 Then .ComboBoxEdit5.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "内龙骨宽度", "")
                        If index <> -1 Then .TextEdit10.Text = getdata(index)
                        index = FindValue(p & "内龙骨高度", "")
                        If index <> -1 Then .TextEdit11.Text = getdata(index)
                        index = FindValue(p & "内龙骨厚度", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue(p & "外龙骨龙骨材料", "")
                        If index <> -1 Then .ComboBoxEdit7.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "外龙骨截面类型", "")
                        If index <> -1 Then .ComboBoxEdit6.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "外龙骨宽度", "")
                        If index <> -1 Then .TextEdit15.Text = getdata(index)
                        index = FindValue(p & "外龙骨高度", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue(p & "外龙骨厚度", "")
                        If index <> -1 Then .TextEdit13.Text = getdata(index)
                        index = FindValue(p & "大梁侧模新浇混凝土侧压力", "")
                        If index <> -1 Then .ButtonEdit1.Text = getdata(index)
                        index = FindValue(p & "大梁侧模倾倒混凝土侧压力", "")
                        If index <> -1 Then .ButtonEdit2.Text = getdata(index)
                        ' The vibration pressure is loaded only for the wall form, matching the
                        ' only case in which it is saved.
                        If UCase(.Name) = "FRMWALLMP" Then
                            index = FindValue(p & "大梁侧模振捣混凝土侧压力", "")
                            If index <> -1 Then .ButtonEdit3.Text = getdata(index)
                        End If
                        ' The mode is loaded after the three pressures and before the load
                        ' factors. It uses the same unprefixed key the column forms read.
                        index = FindValue("柱模板面板计算方式", "")
                        If index <> -1 Then .RadioGroup2.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "分项系数选择", "")
                        ' As on the template form, the factor list is set before TDeadLoad and
                        ' TLiveLoad, so the stored factor texts overwrite whatever the list's
                        ' selection put into those fields.
                        If index <> -1 Then .Combo_Load.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "永久荷载分项系数", "")
                        If index <> -1 Then .TDeadLoad.Text = getdata(index)
                        index = FindValue(p & "可变荷载分项系数", "")
                        If index <> -1 Then .TLiveLoad.Text = getdata(index)
                        index = FindValue("结构重要性系数", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                End Select
            End If
        End With
        ' Runs after the With block for every form in both directions, including names that no
        ' Case matched. It gets the same direction flag and form object.
        SetOtherParam(blnToData, clsForm)
    End Sub

    ''' <summary>
    ''' The key of the pressure point's height (侧压力计算位置到顶面的高度 and its kin) for the form
    ''' that opened frmConcreteYLCal, which it tells by glngSign as the dialog's own 确定 does; "" for
    ''' any other sign.
    ''' </summary>
    Private Function ConcreteHeightKey() As String
        ' glngSign is read fresh on each call. Each of the six listed signs gives its own key, and
        ' no two signs share a key.
        Select Case glngSign
            Case 8 : Return "侧压力计算位置到顶面的高度"
            Case 9 : Return "梁侧压力计算位置到顶面的高度"
            Case 10 : Return "墙侧压力计算位置到顶面的高度"
            Case 31 : Return "大梁侧压力计算位置至新浇砼顶面总高"
            Case 32 : Return "墙梁侧压力计算位置至新浇砼顶面总高"
            ' The case order has no effect, because each sign value appears only once in this
            ' Select.
            Case 18 : Return "柱模板砼侧压力计算位置至新浇砼顶面总高"
        End Select
        ' Any sign not listed, including 0, gives "". Both callers then skip the height, so
        ' TextEdit5 is neither saved nor loaded.
        Return ""
    End Function

End Module
