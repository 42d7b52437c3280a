Partial Module Data

    ''' <summary>
    ''' Moves the values of the 2021 disc-lock (盘扣) forms between their controls and the named values
    ''' that their input files, books and schemes read. Each form's own part is below; its material,
    ''' strut, tie and wall-tie panels are SetOtherParam's. A named value that is not stored leaves its
    ''' control as it is.
    ''' </summary>
    Private Sub UpdateDataPanKouJSJ2021(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' UCase makes the match ignore the case of the form's Name, and because clsForm is an
        ' Object, Name is looked up at run time. A form whose name matches no case goes straight
        ' on to SetOtherParam.
        Select Case UCase(clsForm.Name)
            Case "FRMPANKOUJSJ2021"
                ' clsForm is an Object passed into a parameter of a form type, so the conversion
                ' happens at run time, and it fails there if the form's type does not match its
                ' name.
                SetFrmPanKouJSJ2021(blnToData, clsForm)
            Case "FRMPANKOUXT2021"
                SetFrmPanKouXT2021(blnToData, clsForm)
            Case "FRMPANKOUMANTANG2021"
                SetFrmPanKouManTang2021(blnToData, clsForm)
            Case "FRMPANKOUZCJ2021"
                SetFrmPanKouZCJ2021(blnToData, clsForm)
            Case "FRMPANKOUBEAM2021"
                SetFrmPanKouBeam2021(blnToData, clsForm)
            Case "FRMPANKOUBEAMGZ2021"
                SetFrmPanKouBeamGZ2021(blnToData, clsForm)
        End Select
        ' Runs after the form's own part, in both directions and for every form, whether matched
        ' or not. In the reading direction, the form's own lists are therefore already set when
        ' the shared panels are filled.
        SetOtherParam(blnToData, clsForm)
        ' Set at the end of every call, whatever the direction and whether or not the name matched
        ' a case.
        gblnFilishData = True
    End Sub

    ''' <summary>
    ''' 盘扣式钢管脚手架计算 (202108004): CAL_TPANKOU.DAT and its book (Jsj_PanKou2021). The project tree's
    ''' scheme (Data.setCurProData) reads this item's spacings, step, wall distance, height, tie layout
    ''' and board lists under their 扣件式… names, so those are stored too.
    ''' </summary>
    Private Sub SetFrmPanKouJSJ2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouJSJ2021)
        ' Holds the index that FindValue returns for a name. A value of -1 means the name is not
        ' stored, and the control is then left as it is.
        Dim lngItem As Integer
        With frm
            ' True copies controls into named values. False copies the stored values back into the
            ' controls, one name at a time.
            If blnToData Then
                ' Lists are stored by SelectedIndex and text fields by their Text. Names such as
                ' 规范选择, 承载力设计值调整系数 and 立杆钢管直径 are also written by the other 2021 forms, each from
                ' its own controls.
                SetValue("盘扣式规范选择", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("盘扣式结构重要性系数", .TextEdit41.Text, "")
                SetValue("盘扣式承载力设计值调整系数", .TextEdit36.Text, "")
                SetValue("钢管强度折减系数", .TextEdit6.Text, "")
                SetValue("盘扣式立杆的横距数值", .ComboBoxEdit6.Text, "")
                SetValue("盘扣式立杆的纵距数值", .ComboBoxEdit7.Text, "")
                SetValue("盘扣式步距数值", .ComboBoxEdit8.Text, "")
                SetValue("盘扣式立杆钢管直径", .TextEdit24.Text, "")
                SetValue("盘扣式立杆钢管壁厚", .TextEdit27.Text, "")
                SetValue("盘扣式水平杆钢管直径", .TextEdit29.Text, "")
                SetValue("盘扣式水平杆钢管壁厚", .TextEdit28.Text, "")
                ' Each material list is stored twice: its index here, and its shown text under the
                ' …数值 name on the next line. The reading branch restores the index only.
                SetValue("盘扣式立杆钢管材质", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("盘扣式立杆钢管材质数值", .ComboBoxEdit2.Text, "")
                SetValue("盘扣式水平杆钢管材质", .ComboBoxEdit18.SelectedIndex, "")
                SetValue("盘扣式水平杆钢管材质数值", .ComboBoxEdit18.Text, "")
                ' Check boxes are stored as 1 or 0. The reading branch treats only a value whose
                ' Val is 1 as checked, so 0, empty or any other text leaves the box unchecked.
                SetValue("盘扣式自定义架体自重选择", IIf(.CheckEdit1.Checked, 1, 0), "")
                SetValue("盘扣式立杆每米结构自重标准值", .TextEdit3.Text, "")
                SetValue("盘扣式连墙件布置", .ComboBoxEdit10.SelectedIndex, "")
                SetValue("盘扣式连墙件类型", .ComboBoxEdit9.SelectedIndex, "")
                SetValue("盘扣式脚手架搭设高度", .TextEdit1.Text, "")
                ' The wind values are held in the nested Wind_JSJ1 control and are reached through
                ' its own control names.
                SetValue("盘扣式是否计算风载", IIf(.Wind_JSJ1.CheckEdit1.Checked, 1, 0), "")
                SetValue("盘扣式基本风压", .Wind_JSJ1.PopupContainerEdit3.Text, "")
                SetValue("盘扣式地面粗糙度类别", .Wind_JSJ1.ComboBoxEdit1.SelectedIndex, "")
                SetValue("盘扣式风荷载高度变化系数", .Wind_JSJ1.PopupContainerEdit2.Text, "")
                SetValue("盘扣式风荷载体型系数", .Wind_JSJ1.PopupContainerEdit1.Text, "")
                SetValue("盘扣式脚手板类型", .ComboBoxEdit4.SelectedIndex, "")
                SetValue("盘扣式脚手板自重标准值", .PopupContainerEdit4.Text, "")
                SetValue("盘扣式栏杆档板类型", .ComboBoxEdit14.SelectedIndex, "")
                SetValue("盘扣式栏杆脚手板标准值", .PopupContainerEdit2.Text, "")
                SetValue("盘扣式安全网自重标准值", .TextEdit5.Text, "")
                SetValue("盘扣式脚手板的铺设层数", .SpinEdit2.Text, "")
                SetValue("盘扣式均布荷载标准值", .PopupContainerEdit3.Text, "")
                SetValue("盘扣式同时施工层数", .SpinEdit3.Text, "")
                SetValue("盘扣式脚手架地基承载力调整系数", .PopupContainerEdit1.Text, "")
                SetValue("盘扣式基础底面面积", .TextEdit2.Text, "")
                SetValue("盘扣式地基承载力标准值", .ButtonEdit1.Text, "")
                SetValue("盘扣式内排架距离墙体长度", .TextEdit4.Text, "")
                ' The same controls are written a second time under 扣件式 names. The reading branch
                ' never reads these back, so the 盘扣式 names alone decide what the form shows. A
                ' control changed here must be changed in both groups.
                SetValue("扣件式立杆的横距", .ComboBoxEdit6.Text, "")
                SetValue("扣件式立杆的纵距", .ComboBoxEdit7.Text, "")
                SetValue("扣件式步距", .ComboBoxEdit8.Text, "")
                SetValue("扣件式内排架距离墙体长度", .TextEdit4.Text, "")
                SetValue("扣件式脚手架搭设高度", .TextEdit1.Text, "")
                SetValue("扣件式连墙件布置", .ComboBoxEdit10.SelectedIndex, "")
                SetValue("扣件式脚手板类型", .ComboBoxEdit4.SelectedIndex, "")
                SetValue("扣件式栏杆档板类型", .ComboBoxEdit14.SelectedIndex, "")
            Else
                ' Lists and check boxes first: their change handlers fill the fields beside them.
                lngItem = FindValue("盘扣式规范选择", "")
                ' Val turns the stored text into the index; for example, "2" selects the third
                ' item. Text that does not start with a number gives 0 and selects the first item.
                If lngItem <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式立杆钢管材质", "")
                If lngItem <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式水平杆钢管材质", "")
                If lngItem <> -1 Then .ComboBoxEdit18.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式自定义架体自重选择", "")
                ' The box is checked only when the stored value is 1, matching the 1/0 written
                ' above.
                If lngItem <> -1 Then .CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("盘扣式连墙件布置", "")
                If lngItem <> -1 Then .ComboBoxEdit10.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式连墙件类型", "")
                If lngItem <> -1 Then .ComboBoxEdit9.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式是否计算风载", "")
                If lngItem <> -1 Then .Wind_JSJ1.CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("盘扣式地面粗糙度类别", "")
                If lngItem <> -1 Then .Wind_JSJ1.ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式脚手板类型", "")
                If lngItem <> -1 Then .ComboBoxEdit4.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式栏杆档板类型", "")
                If lngItem <> -1 Then .ComboBoxEdit14.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("盘扣式结构重要性系数", "")
                ' Text fields get the stored string unchanged, with no Val, so whatever was saved,
                ' numeric or not, reappears as it was.
                If lngItem <> -1 Then .TextEdit41.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式承载力设计值调整系数", "")
                If lngItem <> -1 Then .TextEdit36.Text = getdata(lngItem)
                lngItem = FindValue("钢管强度折减系数", "")
                If lngItem <> -1 Then .TextEdit6.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆的横距数值", "")
                ' The spacing lists are restored by Text rather than SelectedIndex, matching how
                ' they were written. The stored number, not a list position, therefore decides
                ' what is shown.
                If lngItem <> -1 Then .ComboBoxEdit6.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆的纵距数值", "")
                If lngItem <> -1 Then .ComboBoxEdit7.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式步距数值", "")
                If lngItem <> -1 Then .ComboBoxEdit8.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆钢管直径", "")
                If lngItem <> -1 Then .TextEdit24.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆钢管壁厚", "")
                If lngItem <> -1 Then .TextEdit27.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式水平杆钢管直径", "")
                If lngItem <> -1 Then .TextEdit29.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式水平杆钢管壁厚", "")
                If lngItem <> -1 Then .TextEdit28.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式立杆每米结构自重标准值", "")
                If lngItem <> -1 Then .TextEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架搭设高度", "")
                If lngItem <> -1 Then .TextEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式基本风压", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式风荷载高度变化系数", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式风荷载体型系数", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手板自重标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit4.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式栏杆脚手板标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式安全网自重标准值", "")
                If lngItem <> -1 Then .TextEdit5.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手板的铺设层数", "")
                ' SpinEdit values were written as Text and come back as Text, so a layer count
                ' such as "2" returns as the same string.
                If lngItem <> -1 Then .SpinEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式均布荷载标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式同时施工层数", "")
                If lngItem <> -1 Then .SpinEdit3.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式脚手架地基承载力调整系数", "")
                If lngItem <> -1 Then .PopupContainerEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式基础底面面积", "")
                If lngItem <> -1 Then .TextEdit2.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式地基承载力标准值", "")
                If lngItem <> -1 Then .ButtonEdit1.Text = getdata(lngItem)
                lngItem = FindValue("盘扣式内排架距离墙体长度", "")
                If lngItem <> -1 Then .TextEdit4.Text = getdata(lngItem)
            End If
        End With
    End Sub

    ''' <summary>
    ''' 盘扣式悬挑脚手架计算 (202108005 无联梁, 202108010 有联梁): CAL_TXUANTIAO.DAT and its book
    ''' (Jsj_PanKou_XuanT2021). The beam values come from the frame of the form's own variant
    ''' (m_glngSign).
    ''' </summary>
    Private Sub SetFrmPanKouXT2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouXT2021)
        Dim lngItem As Integer
        ' Writing: the list and the adjustment factor are stored first, then the shared routine
        ' runs. The factor is the same named value that the JSJ, 满堂 and beam forms write from
        ' their own fields.
        If blnToData Then
            SetValue("悬挑式规范选择", frm.ComboBoxEdit15.SelectedIndex, "")
            SetValue("盘扣式承载力设计值调整系数", frm.TextEdit44.Text, "")
        Else
            ' Reading: the list is set before SetXuanTiaoLockXT fills the other fields.
            lngItem = FindValue("悬挑式规范选择", "")
            If lngItem <> -1 Then frm.ComboBoxEdit15.SelectedIndex = Val(getdata(lngItem))
        End If
        ' Runs in both directions with the same arguments: the form's m_glngSign and six of its
        ' controls.
        SetXuanTiaoLockXT(blnToData, frm, frm.m_glngSign, frm.TextEdit49, frm.TextEdit48, frm.TextEdit47, frm.TextEdit46, frm.ComboBoxEdit5, frm.ComboBoxEdit18)
        If Not blnToData Then
            ' TextEdit44 is restored only after the shared routine. If that routine, or a handler
            ' it sets off, changes the field, the stored value still ends up in it.
            lngItem = FindValue("盘扣式承载力设计值调整系数", "")
            If lngItem <> -1 Then frm.TextEdit44.Text = getdata(lngItem)
        End If
    End Sub

    ''' <summary>
    ''' 盘扣式满堂脚手架计算 (202108006): CAL_TPanKouManTang.DAT and its book (Jsj_PanKou_ManTang2021).
    ''' </summary>
    Private Sub SetFrmPanKouManTang2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouManTang2021)
        Dim lngItem As Integer
        ' Writing stores the material lists by index only. Unlike the JSJ form, no …数值 text is
        ' kept for them.
        If blnToData Then
            SetValue("盘扣式规范选择", frm.ComboBoxEdit1.SelectedIndex, "")
            SetValue("盘扣式承载力设计值调整系数", frm.TextEdit36.Text, "")
            SetValue("盘扣式立杆钢管直径", frm.TextEdit18.Text, "")
            SetValue("盘扣式立杆钢管壁厚", frm.TextEdit12.Text, "")
            SetValue("盘扣式水平杆钢管直径", frm.TextEdit29.Text, "")
            SetValue("盘扣式水平杆钢管壁厚", frm.TextEdit9.Text, "")
            SetValue("盘扣式立杆钢管材质", frm.ComboBoxEdit17.SelectedIndex, "")
            SetValue("盘扣式水平杆钢管材质", frm.ComboBoxEdit18.SelectedIndex, "")
        Else
            ' Reading goes in three steps: lists first, then SetLockManTang, then the text fields.
            ' The stored pipe sizes are therefore the last values put into their fields.
            lngItem = FindValue("盘扣式规范选择", "")
            If lngItem <> -1 Then frm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("盘扣式立杆钢管材质", "")
            If lngItem <> -1 Then frm.ComboBoxEdit17.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("盘扣式水平杆钢管材质", "")
            If lngItem <> -1 Then frm.ComboBoxEdit18.SelectedIndex = Val(getdata(lngItem))
        End If
        ' Shared routine, called in both directions between the lists and the text fields.
        SetLockManTang(blnToData, frm)
        If Not blnToData Then
            lngItem = FindValue("盘扣式承载力设计值调整系数", "")
            If lngItem <> -1 Then frm.TextEdit36.Text = getdata(lngItem)
            ' The pole and bar sizes go back after SetLockManTang, so any size that it or a list
            ' handler wrote is replaced by the stored one.
            lngItem = FindValue("盘扣式立杆钢管直径", "")
            If lngItem <> -1 Then frm.TextEdit18.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式立杆钢管壁厚", "")
            If lngItem <> -1 Then frm.TextEdit12.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式水平杆钢管直径", "")
            If lngItem <> -1 Then frm.TextEdit29.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式水平杆钢管壁厚", "")
            If lngItem <> -1 Then frm.TextEdit9.Text = getdata(lngItem)
        End If
    End Sub

    ''' <summary>
    ''' 盘扣式板模板支架计算 (202108007): CAL_TPANKOUZCJ.DAT and its book (Jsj_PanKou_High2021). The project
    ''' tree's scheme (Data.setCurProData 202108007) reads this item's slab-support values under their
    ''' plain names (楼板现浇厚度1 …), so those are stored too.
    ''' </summary>
    Private Sub SetFrmPanKouZCJ2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouZCJ2021)
        Dim lngItem As Integer
        With frm
            If blnToData Then
                ' 盘扣式标准型重型 is the same name that both beam forms write from their ComboBoxEdit7.
                SetValue("盘扣式标准型重型", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("木方的间隔距离", .TextEdit3.Text, "")
                SetValue("板高顶托内托梁材料选择", .PopupContainerEdit6.Text, "")
                ' This method writes these …1 names but does not read them back; its reading
                ' branch restores only the list.
                SetValue("楼板现浇厚度1", .TextEdit14.Text, "")
                SetValue("立杆上端伸出至模板支撑点的长度1", .TextEdit10.Text, "")
                SetValue("脚手架搭设高度1", .TextEdit4.Text, "")
                SetValue("横向间距与排距1", .ComboBoxEdit6.Text, "")
                SetValue("横立柱纵向间距1", .ComboBoxEdit7.Text, "")
            Else
                ' A list, so before the fields: its change handler fills the pole diameter.
                lngItem = FindValue("盘扣式标准型重型", "")
                If lngItem <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
            End If
        End With
        ' The other controls and names are those of the Shandong form.
        SetFrmDbPanKouZCJ2021(blnToData, frm)
    End Sub

    ''' <summary>
    ''' 盘扣式梁模板支架计算 (202108008): CAL_TPANKOUBEAMNEW.DAT and its book (Jsj_PanKouBeamNew2021). The scheme
    ''' (Data.setCurProData) reads the beam-bottom support values under their plain names (梁两侧立杆间距 …),
    ''' so those are stored too.
    ''' </summary>
    Private Sub SetFrmPanKouBeam2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouBeam2021)
        Dim lngItem As Integer
        ' Writing stores lists as indexes, the floor check box as 1/0 and text fields as Text.
        ' 钢筋级别, 楼板的混凝土号 and the 计算楼板… names are the same ones the 梁板立杆共用 form writes.
        If blnToData Then
            SetValue("盘扣式承载力设计值调整系数", frm.TextEdit36.Text, "")
            SetValue("盘扣式横杆钢管材质", frm.X_Mat.SelectedIndex, "")
            SetValue("盘扣式立杆顶层步距修正系数", frm.TextEdit35.Text, "")
            ' TextEdit30 is written twice: under this 盘扣式 name and, further down, under the plain
            ' 梁两侧立杆间距. Reading restores it from the 盘扣式 name only.
            SetValue("盘扣式梁两侧立杆间距", frm.TextEdit30.Text, "")
            SetValue("盘扣式双槽钢上顶托间距", frm.TextEdit34.Text, "")
            ' 支架是否算楼板 is 1 when CheckFloor is checked. On reading, the box is checked only for a
            ' stored 1.
            SetValue("支架是否算楼板", IIf(frm.CheckFloor.Checked, 1, 0), "")
            SetValue("钢筋级别", frm.FLSteelLevel.SelectedIndex, "")
            SetValue("楼板的混凝土号", frm.FLConLevel.SelectedIndex, "")
            SetValue("每标准层施工天数", frm.FLDays.Text, "")
            SetValue("每平方米楼板截面的钢筋面积", frm.FLSteelRatio.Text, "")
            SetValue("计算楼板的宽度", frm.FLWidthRatio.Text, "")
            SetValue("计算楼板的厚度", frm.FLThickness.Text, "")
            SetValue("计算楼板的跨度", frm.FLLength.Text, "")
            ' Same name as the slab-support form's list, here taken from ComboBoxEdit7.
            SetValue("盘扣式标准型重型", frm.ComboBoxEdit7.SelectedIndex, "")
            SetValue("盘扣式节点抗剪承载力", frm.TextEdit33.Text, "")
            SetValue("梁两侧立杆间距", frm.TextEdit30.Text, "")
            ' From here on, the plain names (…2, 梁底…, 顶托…) are written but not read back by this
            ' method.
            SetValue("立杆上端伸出至模板支撑点的长度2", frm.TextEdit10.Text, "")
            SetValue("梁底增加承重立杆根数", frm.SpinEdit3.Text, "")
            SetValue("梁底木方根数", frm.SpinEdit4.Text, "")
            SetValue("梁高梁底增加承重杆间距调整", frm.ButtonEdit7.Text, "")
            SetValue("顶托内托梁材料选择", frm.PopupContainerEdit7.Text, "")
            SetValue("梁底支撑小横杆间距2", frm.ButtonEdit4.Text, "")
        Else
            ' Reading sets every list and the check box first, then calls SetPanKouBeam, then sets
            ' the text fields.
            lngItem = FindValue("盘扣式横杆钢管材质", "")
            If lngItem <> -1 Then frm.X_Mat.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("支架是否算楼板", "")
            If lngItem <> -1 Then frm.CheckFloor.Checked = (Val(getdata(lngItem)) = 1)
            lngItem = FindValue("钢筋级别", "")
            If lngItem <> -1 Then frm.FLSteelLevel.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("楼板的混凝土号", "")
            If lngItem <> -1 Then frm.FLConLevel.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("盘扣式标准型重型", "")
            If lngItem <> -1 Then frm.ComboBoxEdit7.SelectedIndex = Val(getdata(lngItem))
        End If
        ' The same routine is called for the 梁板立杆共用 form. It runs in both directions, between the
        ' lists and the fields.
        SetPanKouBeam(blnToData, frm)
        If Not blnToData Then
            ' Text fields are set last, after SetPanKouBeam, so the stored strings are what they
            ' end up holding.
            lngItem = FindValue("盘扣式承载力设计值调整系数", "")
            If lngItem <> -1 Then frm.TextEdit36.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式立杆顶层步距修正系数", "")
            If lngItem <> -1 Then frm.TextEdit35.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式梁两侧立杆间距", "")
            If lngItem <> -1 Then frm.TextEdit30.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式双槽钢上顶托间距", "")
            If lngItem <> -1 Then frm.TextEdit34.Text = getdata(lngItem)
            lngItem = FindValue("每标准层施工天数", "")
            If lngItem <> -1 Then frm.FLDays.Text = getdata(lngItem)
            lngItem = FindValue("每平方米楼板截面的钢筋面积", "")
            If lngItem <> -1 Then frm.FLSteelRatio.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的宽度", "")
            If lngItem <> -1 Then frm.FLWidthRatio.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的厚度", "")
            If lngItem <> -1 Then frm.FLThickness.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的跨度", "")
            If lngItem <> -1 Then frm.FLLength.Text = getdata(lngItem)
            ' TextEdit33 holds 节点抗剪承载力 here. On the 梁板立杆共用 form, the control of the same name
            ' holds 板底纵距.
            lngItem = FindValue("盘扣式节点抗剪承载力", "")
            If lngItem <> -1 Then frm.TextEdit33.Text = getdata(lngItem)
        End If
    End Sub

    ''' <summary>
    ''' 盘扣式梁模板支架计算, 梁板立杆共用 (202108009): CAL_TPANKOUBEAMNEW.DAT and its book (Jsj_PanKouBeamGZNew2021).
    ''' The scheme (Data.setCurProData) reads the beam-bottom support values under their plain names,
    ''' so those are stored too.
    ''' </summary>
    Private Sub SetFrmPanKouBeamGZ2021(ByVal blnToData As Boolean, ByVal frm As frmPanKouBeamGZ2021)
        Dim lngItem As Integer
        ' Same names as the beam form except the spacings. Here TextEdit34 and TextEdit33 store
        ' 板底横距 and 板底纵距, and TextEdit30 stores 非共用板底纵距.
        If blnToData Then
            SetValue("盘扣式承载力设计值调整系数", frm.TextEdit36.Text, "")
            SetValue("盘扣式横杆钢管材质", frm.X_Mat.SelectedIndex, "")
            SetValue("盘扣式立杆顶层步距修正系数", frm.TextEdit35.Text, "")
            SetValue("盘扣式梁两侧板底横距", frm.TextEdit34.Text, "")
            SetValue("盘扣式梁两侧板底纵距", frm.TextEdit33.Text, "")
            SetValue("支架是否算楼板", IIf(frm.CheckFloor.Checked, 1, 0), "")
            SetValue("钢筋级别", frm.FLSteelLevel.SelectedIndex, "")
            SetValue("楼板的混凝土号", frm.FLConLevel.SelectedIndex, "")
            SetValue("每标准层施工天数", frm.FLDays.Text, "")
            SetValue("每平方米楼板截面的钢筋面积", frm.FLSteelRatio.Text, "")
            SetValue("计算楼板的宽度", frm.FLWidthRatio.Text, "")
            SetValue("计算楼板的厚度", frm.FLThickness.Text, "")
            SetValue("计算楼板的跨度", frm.FLLength.Text, "")
            SetValue("盘扣式标准型重型", frm.ComboBoxEdit7.SelectedIndex, "")
            SetValue("盘扣式梁两侧非共用板底纵距", frm.TextEdit30.Text, "")
            ' The plain 梁两侧立杆间距 comes from TextEdit23 here but from TextEdit30 on the beam form,
            ' so the same name is fed by a different field on each form.
            SetValue("梁两侧立杆间距", frm.TextEdit23.Text, "")
            SetValue("立杆上端伸出至模板支撑点的长度2", frm.TextEdit10.Text, "")
            SetValue("梁底增加承重立杆根数", frm.SpinEdit3.Text, "")
            SetValue("梁底木方根数", frm.SpinEdit4.Text, "")
            SetValue("梁高梁底增加承重杆间距调整", frm.ButtonEdit7.Text, "")
            SetValue("顶托内托梁材料选择", frm.PopupContainerEdit7.Text, "")
            SetValue("梁底支撑小横杆间距2", frm.ButtonEdit4.Text, "")
        Else
            ' Same order as the beam form: lists and check box, then SetPanKouBeam, then the text
            ' fields.
            lngItem = FindValue("盘扣式横杆钢管材质", "")
            If lngItem <> -1 Then frm.X_Mat.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("支架是否算楼板", "")
            If lngItem <> -1 Then frm.CheckFloor.Checked = (Val(getdata(lngItem)) = 1)
            lngItem = FindValue("钢筋级别", "")
            If lngItem <> -1 Then frm.FLSteelLevel.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("楼板的混凝土号", "")
            If lngItem <> -1 Then frm.FLConLevel.SelectedIndex = Val(getdata(lngItem))
            lngItem = FindValue("盘扣式标准型重型", "")
            If lngItem <> -1 Then frm.ComboBoxEdit7.SelectedIndex = Val(getdata(lngItem))
        End If
        ' The same routine as the beam form's, called with this form in both directions.
        SetPanKouBeam(blnToData, frm)
        If Not blnToData Then
            lngItem = FindValue("盘扣式承载力设计值调整系数", "")
            If lngItem <> -1 Then frm.TextEdit36.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式立杆顶层步距修正系数", "")
            If lngItem <> -1 Then frm.TextEdit35.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式梁两侧板底横距", "")
            If lngItem <> -1 Then frm.TextEdit34.Text = getdata(lngItem)
            lngItem = FindValue("盘扣式梁两侧板底纵距", "")
            If lngItem <> -1 Then frm.TextEdit33.Text = getdata(lngItem)
            lngItem = FindValue("每标准层施工天数", "")
            If lngItem <> -1 Then frm.FLDays.Text = getdata(lngItem)
            lngItem = FindValue("每平方米楼板截面的钢筋面积", "")
            If lngItem <> -1 Then frm.FLSteelRatio.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的宽度", "")
            If lngItem <> -1 Then frm.FLWidthRatio.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的厚度", "")
            If lngItem <> -1 Then frm.FLThickness.Text = getdata(lngItem)
            lngItem = FindValue("计算楼板的跨度", "")
            If lngItem <> -1 Then frm.FLLength.Text = getdata(lngItem)
            ' TextEdit30 goes back from 非共用板底纵距. TextEdit23, written only under the plain name, is
            ' not restored here.
            lngItem = FindValue("盘扣式梁两侧非共用板底纵距", "")
            If lngItem <> -1 Then frm.TextEdit30.Text = getdata(lngItem)
        End If
    End Sub

End Module
