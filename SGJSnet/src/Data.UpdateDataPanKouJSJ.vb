Partial Module Data

    ''' <summary>
    ''' Moves the values of the 2018 disc-lock (盘扣) beam forms between their controls and the named
    ''' values that their input file and books read. Each form's own part is below; its material panels
    ''' are SetOtherParam's. A named value that is not stored leaves its control as it is.
    ''' </summary>
    Private Sub UpdateDataPanKouJSJ(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' UCase makes the form-name match case-insensitive; a form whose name matches neither case
        ' gets no form-specific transfer here but still goes through SetOtherParam below.
        Select Case UCase(clsForm.Name)
            Case "FRMPANKOUBEAM2018"
                ' clsForm is late-bound Object and is narrowed to the typed parameter at run time;
                ' the Case on the name keeps each Sub receiving the form type it declares.
                SetFrmPanKouBeam2018(blnToData, clsForm)
            Case "FRMPANKOUBEAMGZ2018"
                SetFrmPanKouBeamGZ2018(blnToData, clsForm)
        End Select
        ' SetOtherParam runs for every form in both directions, after the form-specific part, so
        ' material panels are stored after and loaded after the beam fields.
        SetOtherParam(blnToData, clsForm)
        ' The flag is set the same way whichever direction ran and whatever form name came in.
        gblnFilishData = True
    End Sub

    ''' <summary>
    ''' 盘扣式梁模板支架计算 (201801003): CAL_TPANKOUBEAMNEW.DAT and its book (Jsj_PanKouBeamNew2018).
    ''' </summary>
    Private Sub SetFrmPanKouBeam2018(ByVal blnToData As Boolean, ByVal frm As frmPanKouBeam2018)
        ' Holds the index FindValue returns for a name; -1 means the name is not stored, and the
        ' control is then left untouched.
        Dim lngItem As Integer
        ' Storing writes this form's three own values before the shared ones, while loading reads
        ' them only after SetPanKouBeam has set the lists, so if a list's change handler writes
        ' into these boxes, the stored value replaces it.
        If blnToData Then
            ' The control text is stored as typed, with no numeric check; loading puts the same
            ' text back unchanged.
            SetValue("盘扣式梁两侧立杆间距", frm.TextEdit30.Text, "")
            SetValue("盘扣式双槽钢上顶托间距", frm.TextEdit34.Text, "")
            SetValue("盘扣式节点抗剪承载力", frm.TextEdit33.Text, "")
        End If
        ' Does the shared fields for both directions; it must sit between the two blocks so the
        ' load order above holds.
        SetPanKouBeam(blnToData, frm)
        If Not blnToData Then
            ' On this form TextEdit30, TextEdit34 and TextEdit33 carry these three names; on
            ' frmPanKouBeamGZ2018 TextEdit34 and TextEdit33 carry different names, so a control
            ' number alone does not say which value it holds.
            lngItem = FindValue("盘扣式梁两侧立杆间距", "")
            ' getdata returns the stored text for the index FindValue found, and it is assigned
            ' as-is.
            If lngItem <> -1 Then frm.TextEdit30.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式双槽钢上顶托间距", "")
            If lngItem <> -1 Then frm.TextEdit34.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式节点抗剪承载力", "")
            If lngItem <> -1 Then frm.TextEdit33.Text = getdata(lngItem)
        End If
    End Sub

    ''' <summary>
    ''' 盘扣式梁模板支架计算, 梁板立杆共用 (202006003): CAL_TPANKOUBEAMNEW.DAT and its book (Jsj_PanKouBeamGZNew2018).
    ''' </summary>
    Private Sub SetFrmPanKouBeamGZ2018(ByVal blnToData As Boolean, ByVal frm As frmPanKouBeamGZ2018)
        ' Same -1 convention as the 2018 form: an absent name keeps the control's current text.
        Dim lngItem As Integer
        ' Here TextEdit34 holds the slab-bottom transverse spacing and TextEdit33 the longitudinal
        ' spacing, unlike frmPanKouBeam2018 where the same controls hold other values.
        If blnToData Then
            SetValue("盘扣式梁两侧板底横距", frm.TextEdit34.Text, "")
            SetValue("盘扣式梁两侧板底纵距", frm.TextEdit33.Text, "")
        End If
        ' Shared fields go between storing and loading this form's own two values, keeping stored
        ' text ahead of anything the shared lists' handlers fill in.
        SetPanKouBeam(blnToData, frm)
        If Not blnToData Then
            ' Each name is looked up separately, so a file holding only one of the two still
            ' restores that one.
            lngItem = FindValue("盘扣式梁两侧板底横距", "")
            If lngItem <> -1 Then frm.TextEdit34.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式梁两侧板底纵距", "")
            If lngItem <> -1 Then frm.TextEdit33.Text = getdata(lngItem)
        End If
    End Sub

    ''' <summary>
    ''' What the four disc-lock beam-support forms (frmPanKouBeam2018, frmPanKouBeamGZ2018, frmPanKouBeam2021,
    ''' frmPanKouBeamGZ2021) share: the same controls carry the same named values; each form's own Sub
    ''' stores the fields that differ between them.
    ''' </summary>
    Private Sub SetPanKouBeam(ByVal blnToData As Boolean, ByVal frm As Object)
        ' frm is late-bound, so every control named below must exist on each form passed in; a
        ' form lacking one raises a missing-member error at run time rather than at compile time.
        Dim lngItem As Integer
        With frm
            If blnToData Then
                ' Lists are stored by SelectedIndex, not by item text, so a saved value keeps its
                ' meaning only while each list's items stay in the same order; no selection stores
                ' -1.
                SetValue("盘扣式规范选择", .ComboBoxEdit9.SelectedIndex, "")
                SetValue("盘扣式结构重要性系数", .TextEdit22.Text, "")
                SetValue("盘扣式立杆钢管材质", .ComboBoxEdit18.SelectedIndex, "")
                SetValue("盘扣式立杆钢管外径", .TextEdit24.Text, "")
                SetValue("盘扣式立杆钢管壁厚", .TextEdit27.Text, "")
                SetValue("盘扣式横杆钢管外径", .TextEdit29.Text, "")
                SetValue("盘扣式横杆钢管壁厚", .TextEdit28.Text, "")
                SetValue("盘扣式立杆计算长度修正系数", .TextEdit31.Text, "")
                SetValue("盘扣式双槽钢托梁型号1", .ComboBoxEdit3.SelectedIndex, "")
                SetValue("盘扣式梁底支撑龙骨长度", .TextEdit23.Text, "")
                SetValue("盘扣式支架跨数", .TextEdit25.Text, "")
                SetValue("盘扣式顶部竖向栏杆围挡的高度", .TextEdit26.Text, "")
                SetValue("盘扣式堆放荷载", .TextEdit1.Text, "")
                SetValue("盘扣式钢管强度折减系数1", .TextEdit6.Text, "")
                SetValue("盘扣式立杆梁跨度方向间距1", .ButtonEdit3.Text, "")
                SetValue("盘扣式梁底支撑木方间距1", .ButtonEdit4.Text, "")
                SetValue("梁底是否增加承重立杆2", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("盘扣式脚手架步距1", .ButtonEdit5.Text, "")
                SetValue("盘扣式脚手架顶层步距1", .TextEdit32.Text, "")
                SetValue("盘扣式脚手架搭设高度1", .TextEdit9.Text, "")
                SetValue("盘扣式脚手架搭设宽度1", .TextEdit4.Text, "")
                SetValue("盘扣式立杆伸出长度1", .TextEdit10.Text, "")
                SetValue("盘扣式模板自重1", .TextEdit12.Text, "")
                SetValue("盘扣式混凝土和钢筋自重1", .TextEdit2.Text, "")
                SetValue("盘扣式梁载面宽度1", .TextEdit14.Text, "")
                SetValue("盘扣式梁载面高度1", .TextEdit15.Text, "")
                SetValue("盘扣式施工均布荷载标准值1", .TextEdit17.Text, "")
                SetValue("盘扣式立杆钢管类型1", .ComboBoxEdit11.SelectedIndex, "")
                SetValue("盘扣式横杆钢管类型1", .ComboBoxEdit12.SelectedIndex, "")
                ' Spin edits are stored through their Text, the same as text boxes, and restored
                ' the same way below.
                SetValue("盘扣式梁底承重立杆根数", .SpinEdit3.Text, "")
                SetValue("盘扣式面板厚度", .TextEdit21.Text, "")
                SetValue("盘扣式面板剪切强度", .TextEdit20.Text, "")
                SetValue("盘扣式面板抗弯强度", .TextEdit16.Text, "")
                SetValue("盘扣式面板弹性模量", .TextEdit11.Text, "")
                SetValue("盘扣式木方剪切强度", .TextEdit5.Text, "")
                SetValue("盘扣式木方抗弯强度", .TextEdit7.Text, "")
                SetValue("盘扣式木方弹性模量", .TextEdit8.Text, "")
                SetValue("盘扣式梁高梁底增加承重杆间距调整", .ButtonEdit7.Text, "")
                SetValue("盘扣式梁底次龙骨根数", .SpinEdit4.Text, "")
                SetValue("盘扣式梁模板支架楼板荷载计算方式", .ComboBoxEdit6.SelectedIndex, "")
                SetValue("盘扣式梁支撑梁两侧的楼板厚度", .TextEdit19.Text, "")
                SetValue("盘扣式梁支撑梁两侧的楼板计算长度", .TextEdit18.Text, "")
                ' The radio group lives inside the embedded FrmMuFangParam1 panel; its selected
                ' index is stored like a list index.
                SetValue("盘扣式木方计算方法2", .FrmMuFangParam1.RadioGroup1.SelectedIndex, "")
                ' Check boxes are stored as 1 or 0; the load side turns them back with Val(...) =
                ' 1.
                SetValue("盘扣式是否计算风载", IIf(.Wind_JSJ2.CheckEdit1.Checked, 1, 0), "")
                SetValue("盘扣式基本风压", .Wind_JSJ2.PopupContainerEdit3.Text, "")
                SetValue("盘扣式风荷载体型系数", .Wind_JSJ2.PopupContainerEdit1.Text, "")
                SetValue("盘扣式风荷载高度变化系数", .Wind_JSJ2.PopupContainerEdit2.Text, "")
                ' This check box and ButtonEdit6, TextEdit13 and PopupContainerEdit8 below are
                ' stored together whatever the box's state, so the foundation values survive even
                ' when the box is unchecked.
                SetValue("盘扣式支架是否算地基", IIf(.CheckEdit1.Checked, 1, 0), "")
                SetValue("盘扣式支架地基承载力标准值", .ButtonEdit6.Text, "")
                SetValue("盘扣式支架基础底面面积", .TextEdit13.Text, "")
                SetValue("盘扣式支架脚手架地基承载力调整系数", .PopupContainerEdit8.Text, "")
                SetValue("盘扣式脚手架搭设宽度垂直风荷载方向1", .TextEdit3.Text, "")
                ' Popup edits are stored by their display text, not by an index, so a restored
                ' popup shows exactly the stored string.
                SetValue("盘扣式次龙骨选择", .PopupContainerEdit5.Text, "")
                SetValue("盘扣式托梁选择", .PopupContainerEdit7.Text, "")
            Else
                ' Lists and check boxes first: their change handlers fill the fields beside them.
                lngItem = FindValue("盘扣式规范选择", "")
                ' Val turns the stored text into a number; text that does not start with a number
                ' gives 0 and so selects the first item, e.g. "2" selects the third item and "x"
                ' the first.
                If lngItem <> -1 Then .ComboBoxEdit9.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式立杆钢管材质", "")
                If lngItem <> -1 Then .ComboBoxEdit18.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式双槽钢托梁型号1", "")
                If lngItem <> -1 Then .ComboBoxEdit3.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("梁底是否增加承重立杆2", "")
                If lngItem <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式立杆钢管类型1", "")
                If lngItem <> -1 Then .ComboBoxEdit11.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式横杆钢管类型1", "")
                If lngItem <> -1 Then .ComboBoxEdit12.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式梁模板支架楼板荷载计算方式", "")
                If lngItem <> -1 Then .ComboBoxEdit6.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式木方计算方法2", "")
                If lngItem <> -1 Then .FrmMuFangParam1.RadioGroup1.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式是否计算风载", "")
                ' Only a stored value equal to 1 checks the box: "1" checks it, while "0", "2" or
                ' unreadable text clear it.
                If lngItem <> -1 Then .Wind_JSJ2.CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("盘扣式支架是否算地基", "")
                ' Set before TextEdit13 and the other foundation fields, so any enabling or
                ' filling its change handler does happens before the stored text arrives.
                If lngItem <> -1 Then .CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("盘扣式结构重要性系数", "")
                ' From here on, only text is assigned, after every list, radio group and check box
                ' is set, so these stored values are the last ones written into their controls.
                If lngItem <> -1 Then .TextEdit22.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆钢管外径", "")
                If lngItem <> -1 Then .TextEdit24.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆钢管壁厚", "")
                If lngItem <> -1 Then .TextEdit27.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式横杆钢管外径", "")
                If lngItem <> -1 Then .TextEdit29.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式横杆钢管壁厚", "")
                If lngItem <> -1 Then .TextEdit28.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆计算长度修正系数", "")
                If lngItem <> -1 Then .TextEdit31.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁底支撑龙骨长度", "")
                If lngItem <> -1 Then .TextEdit23.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式支架跨数", "")
                If lngItem <> -1 Then .TextEdit25.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式顶部竖向栏杆围挡的高度", "")
                If lngItem <> -1 Then .TextEdit26.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式堆放荷载", "")
                If lngItem <> -1 Then .TextEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式钢管强度折减系数1", "")
                If lngItem <> -1 Then .TextEdit6.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆梁跨度方向间距1", "")
                ' Button edits take plain text here; their buttons play no part in loading.
                If lngItem <> -1 Then .ButtonEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁底支撑木方间距1", "")
                If lngItem <> -1 Then .ButtonEdit4.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架步距1", "")
                If lngItem <> -1 Then .ButtonEdit5.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架顶层步距1", "")
                If lngItem <> -1 Then .TextEdit32.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架搭设高度1", "")
                If lngItem <> -1 Then .TextEdit9.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架搭设宽度1", "")
                If lngItem <> -1 Then .TextEdit4.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆伸出长度1", "")
                If lngItem <> -1 Then .TextEdit10.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式模板自重1", "")
                If lngItem <> -1 Then .TextEdit12.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式混凝土和钢筋自重1", "")
                If lngItem <> -1 Then .TextEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁载面宽度1", "")
                If lngItem <> -1 Then .TextEdit14.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁载面高度1", "")
                If lngItem <> -1 Then .TextEdit15.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式施工均布荷载标准值1", "")
                If lngItem <> -1 Then .TextEdit17.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁底承重立杆根数", "")
                ' The stored text goes straight into the spin edit's Text, so how a non-numeric or
                ' out-of-range value is treated is left to the control.
                If lngItem <> -1 Then .SpinEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式面板厚度", "")
                If lngItem <> -1 Then .TextEdit21.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式面板剪切强度", "")
                If lngItem <> -1 Then .TextEdit20.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式面板抗弯强度", "")
                If lngItem <> -1 Then .TextEdit16.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式面板弹性模量", "")
                If lngItem <> -1 Then .TextEdit11.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式木方剪切强度", "")
                If lngItem <> -1 Then .TextEdit5.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式木方抗弯强度", "")
                If lngItem <> -1 Then .TextEdit7.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式木方弹性模量", "")
                If lngItem <> -1 Then .TextEdit8.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁高梁底增加承重杆间距调整", "")
                If lngItem <> -1 Then .ButtonEdit7.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁底次龙骨根数", "")
                ' Like SpinEdit3, this count is restored as text rather than through a numeric
                ' value.
                If lngItem <> -1 Then .SpinEdit4.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")
                If lngItem <> -1 Then .TextEdit19.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")
                If lngItem <> -1 Then .TextEdit18.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式基本风压", "")
                ' The three wind values go into the Wind_JSJ2 panel after its check box was set
                ' above, so the stored pressures and coefficients overwrite anything that box's
                ' handler may have put there.
                If lngItem <> -1 Then .Wind_JSJ2.PopupContainerEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式风荷载体型系数", "")
                If lngItem <> -1 Then .Wind_JSJ2.PopupContainerEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式风荷载高度变化系数", "")
                If lngItem <> -1 Then .Wind_JSJ2.PopupContainerEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式支架地基承载力标准值", "")
                If lngItem <> -1 Then .ButtonEdit6.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式支架基础底面面积", "")
                If lngItem <> -1 Then .TextEdit13.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式支架脚手架地基承载力调整系数", "")
                ' The adjustment factor is restored as popup text, in the same form it was stored.
                If lngItem <> -1 Then .PopupContainerEdit8.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")
                If lngItem <> -1 Then .TextEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式次龙骨选择", "")
                ' The secondary-joist and support-beam choices come last; being text, they are
                ' restored exactly as stored rather than looked up by index.
                If lngItem <> -1 Then .PopupContainerEdit5.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式托梁选择", "")
                If lngItem <> -1 Then .PopupContainerEdit7.Text = getdata(lngItem)
            End If
        End With
    End Sub

End Module
