Partial Module Data

    ''' <summary>
    ''' 更新脚手架和模板支架的相关参数: the scaffold and formwork-support forms Data.UpdateData routes
    ''' here. Each form's controls go to or come from the named values that its SaveDataToFile (the
    ''' input file of JS.exe), its report, Data.setCurProData and the scheme writers read; a value
    ''' never stored leaves its control as it is. The panels SetOtherParam knows (materials, struts,
    ''' ties, the wall-tie panel) follow.
    ''' </summary>
    Private Sub UpdateDataSupport(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Select Case UCase(clsForm.Name)
            Case "FRMKOUJIANJSJ"
                Call SetKouJianJSJ(blnToData, clsForm)
            Case Else
                UpdateFormControls(blnToData, clsForm)
                Exit Sub
        End Select
        SetOtherParam(blnToData, clsForm)
        gblnFilishData = True
    End Sub

    ''' <summary>
    ''' 落地式钢管脚手架 (frmKouJianJSJ, 20023): the values its SaveDataToFile writes to CAL_TKOUJIAN.DAT,
    ''' the report and the scheme data (Data.setCurProData) read. The wind inputs are those of its
    ''' Wind_JSJ1 panel (the form's own hidden wind lists ComboBoxEdit3/4 are not shown).
    ''' </summary>
    Private Sub SetKouJianJSJ(ByVal blnToData As Boolean, ByVal frm As frmKouJianJSJ)
        Dim lngItem As Integer
        With frm
            If blnToData Then
                SetValue("扣件式规范选择", .ComboBoxEdit9.SelectedIndex, "")
                SetValue("扣件式结构重要性系数", .TextEdit1.Text, "")
                SetValue("扣件式动力荷载", .g_dynamicLoad.Text, "")
                SetValue("扣件式动力荷载系数", .g_dynamicCoeff.Text, "")
                SetValue("钢管强度折减系数", .Txt_Coff.Text, "")
                SetValue("扣件式钢管类型", .Combo_TubeType.SelectedIndex, "")
                SetValue("扣件式立杆的纵距", .Txt_La.Text, "") ' 立杆纵向间距 (la: the wall-tie spacing is la times the spans)
                SetValue("扣件式立杆的横距", .Txt_Lb.Text, "") ' 立杆横距或排距 (lb)
                SetValue("扣件式步距", .Txt_h.Text, "")
                SetValue("扣件式脚手架布置", .Combo_JSJ.SelectedIndex, "")
                SetValue("扣件式连墙件布置", .Combo_WithWall.SelectedIndex, "")
                SetValue("扣件式脚手架搭设高度", .Txt_High.Text, "")
                SetValue("扣件式设置双立杆", IIf(.CheckBox1.Checked, 1, 0), "") ' SaveDataToFile reads the box itself; kept so that it comes back
                SetValue("扣件式双管的高度", .TextEdit3.Text, "")
                SetValue("扣件式双钢管计算方法", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("扣件式小横杆上大横杆根数", .Spin_Num.Text, "")
                SetValue("扣件式是否计算风载", IIf(.Wind_JSJ1.CheckEdit1.Checked, 1, 0), "")
                SetValue("扣件式基本风压", .Wind_JSJ1.PopupContainerEdit3.Text, "")
                SetValue("扣件式地面粗糙度类别", .Wind_JSJ1.ComboBoxEdit1.SelectedIndex, "")
                SetValue("扣件式脚手架类型", .Wind_JSJ1.ComboBoxEdit4.SelectedIndex, "")
                SetValue("扣件式风荷载高度变化系数", .Wind_JSJ1.PopupContainerEdit2.Text, "")
                SetValue("扣件式风荷载体型系数", .Wind_JSJ1.PopupContainerEdit1.Text, "")
                SetValue("扣件式脚手板类型", .ComboBoxEdit6.SelectedIndex, "")
                SetValue("扣件式脚手板自重标准值", .PopupContainerEdit4.Text, "")
                SetValue("扣件式栏杆档板类型", .ComboBoxEdit14.SelectedIndex, "")
                SetValue("扣件式栏杆脚手板标准值", .PopupContainerEdit2.Text, "")
                SetValue("扣件式安全网自重标准值", .TextEdit5.Text, "")
                SetValue("扣件式脚手板的铺设层数", .SpinEdit2.Text, "")
                SetValue("扣件式均布荷载标准值", .PopupContainerEdit3.Text, "")
                SetValue("扣件式同时施工层数", .SpinEdit3.Text, "")
                SetValue("扣件式脚手架地基承载力调整系数", .PopupContainerEdit1.Text, "")
                SetValue("扣件式基础底面面积", .TextEdit2.Text, "")
                SetValue("扣件式地基承载力标准值", .ButtonEdit1.Text, "")
                SetValue("扣件式横杆布置", .Combo_SetType.SelectedIndex, "")
                SetValue("扣件式连墙件类型", .Combo_WithWallType.SelectedIndex, "")
                SetValue("扣件式内排架距离墙体长度", .Txt_WallDist.Text, "")
                SetValue("扣件式设置钢丝绳卸荷", IIf(.CheckBox2.Checked, 1, 0), "") ' SaveDataToFile reads the box itself; kept so that it comes back
                SetValue("扣件式钢丝绳卸荷计算", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("扣件式脚手架纵向长度", .Num_JSJ1.TextEdit1.Text, "") ' 杆件用量计算: 脚手架总长度
            Else
                lngItem = FindValue("扣件式设置双立杆", "")
                If lngItem <> -1 Then .CheckBox1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("扣件式是否计算风载", "")
                If lngItem <> -1 Then .Wind_JSJ1.CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("扣件式设置钢丝绳卸荷", "")
                If lngItem <> -1 Then .CheckBox2.Checked = (Val(getdata(lngItem)) = 1)
                lngItem = FindValue("扣件式规范选择", "")
                If lngItem <> -1 Then .ComboBoxEdit9.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式钢管类型", "")
                If lngItem <> -1 Then .Combo_TubeType.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式脚手架布置", "")
                If lngItem <> -1 Then .Combo_JSJ.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式连墙件布置", "")
                If lngItem <> -1 Then .Combo_WithWall.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式双钢管计算方法", "")
                If lngItem <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式地面粗糙度类别", "")
                If lngItem <> -1 Then .Wind_JSJ1.ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式脚手架类型", "")
                If lngItem <> -1 Then .Wind_JSJ1.ComboBoxEdit4.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式脚手板类型", "")
                If lngItem <> -1 Then .ComboBoxEdit6.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式栏杆档板类型", "")
                If lngItem <> -1 Then .ComboBoxEdit14.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式横杆布置", "")
                If lngItem <> -1 Then .Combo_SetType.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式连墙件类型", "")
                If lngItem <> -1 Then .Combo_WithWallType.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式钢丝绳卸荷计算", "")
                If lngItem <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("扣件式结构重要性系数", "")
                If lngItem <> -1 Then .TextEdit1.Text = getdata(lngItem)
                lngItem = FindValue("扣件式动力荷载", "")
                If lngItem <> -1 Then .g_dynamicLoad.Text = getdata(lngItem)
                lngItem = FindValue("扣件式动力荷载系数", "")
                If lngItem <> -1 Then .g_dynamicCoeff.Text = getdata(lngItem)
                lngItem = FindValue("钢管强度折减系数", "")
                If lngItem <> -1 Then .Txt_Coff.Text = getdata(lngItem)
                lngItem = FindValue("扣件式立杆的纵距", "")
                If lngItem <> -1 Then .Txt_La.Text = getdata(lngItem)
                lngItem = FindValue("扣件式立杆的横距", "")
                If lngItem <> -1 Then .Txt_Lb.Text = getdata(lngItem)
                lngItem = FindValue("扣件式步距", "")
                If lngItem <> -1 Then .Txt_h.Text = getdata(lngItem)
                lngItem = FindValue("扣件式脚手架搭设高度", "")
                If lngItem <> -1 Then .Txt_High.Text = getdata(lngItem)
                lngItem = FindValue("扣件式双管的高度", "")
                If lngItem <> -1 Then .TextEdit3.Text = getdata(lngItem)
                lngItem = FindValue("扣件式小横杆上大横杆根数", "")
                If lngItem <> -1 Then .Spin_Num.Text = getdata(lngItem)
                lngItem = FindValue("扣件式基本风压", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit3.Text = getdata(lngItem)
                lngItem = FindValue("扣件式风荷载高度变化系数", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit2.Text = getdata(lngItem)
                lngItem = FindValue("扣件式风荷载体型系数", "")
                If lngItem <> -1 Then .Wind_JSJ1.PopupContainerEdit1.Text = getdata(lngItem)
                lngItem = FindValue("扣件式脚手板自重标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit4.Text = getdata(lngItem)
                lngItem = FindValue("扣件式栏杆脚手板标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit2.Text = getdata(lngItem)
                lngItem = FindValue("扣件式安全网自重标准值", "")
                If lngItem <> -1 Then .TextEdit5.Text = getdata(lngItem)
                lngItem = FindValue("扣件式脚手板的铺设层数", "")
                If lngItem <> -1 Then .SpinEdit2.Text = getdata(lngItem)
                lngItem = FindValue("扣件式均布荷载标准值", "")
                If lngItem <> -1 Then .PopupContainerEdit3.Text = getdata(lngItem)
                lngItem = FindValue("扣件式同时施工层数", "")
                If lngItem <> -1 Then .SpinEdit3.Text = getdata(lngItem)
                lngItem = FindValue("扣件式脚手架地基承载力调整系数", "")
                If lngItem <> -1 Then .PopupContainerEdit1.Text = getdata(lngItem)
                lngItem = FindValue("扣件式基础底面面积", "")
                If lngItem <> -1 Then .TextEdit2.Text = getdata(lngItem)
                lngItem = FindValue("扣件式地基承载力标准值", "")
                If lngItem <> -1 Then .ButtonEdit1.Text = getdata(lngItem)
                lngItem = FindValue("扣件式内排架距离墙体长度", "")
                If lngItem <> -1 Then .Txt_WallDist.Text = getdata(lngItem)
                lngItem = FindValue("扣件式脚手架纵向长度", "")
                If lngItem <> -1 Then .Num_JSJ1.TextEdit1.Text = getdata(lngItem)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The wall-tie panel (连墙件) of frmKouJianJSJ, frmXuanTiaoJSJ, frmPanKouJSJ2021 and
    ''' frmPanKouXT2021: the same L-named controls on each form, read back by
    ''' Jsj_LianQ_JSS.LqjWriteBookFunction in the form's report. Lists are kept as their index and,
    ''' where the report prints them, as their text (…数值). The wind switch is the one of the form's
    ''' wind panel, the importance factor the form's own.
    ''' </summary>
    Private Sub SetLianQiangJian(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim lngItem As Integer
        Dim ctlWind As Wind_JSJ = Nothing
        Dim ctlGamma As Control = Nothing
        Dim ctlFound() As Control
        ' Wind_JSJ1 is Private on frmXuanTiaoJSJ and the importance factor Friend on some forms, so
        ' both are found by name.
        ctlFound = CType(clsForm, Control).Controls.Find("Wind_JSJ1", True)
        If ctlFound.Length > 0 Then ctlWind = ctlFound(0)
        Select Case UCase(clsForm.Name)
            Case "FRMKOUJIANJSJ"
                ctlFound = CType(clsForm, Control).Controls.Find("TextEdit1", True)
            Case "FRMXUANTIAOJSJ", "FRMPANKOUJSJ2021"
                ctlFound = CType(clsForm, Control).Controls.Find("TextEdit41", True)
            Case Else
                ctlFound = New Control() {}
        End Select
        If ctlFound.Length > 0 Then ctlGamma = ctlFound(0)
        With clsForm
            If blnToData Then
                SetValue("连墙件布置方式数值", .LComboBoxEdit1.Text, "")
                SetValue("连墙件水平间距", .LTextEdit5.Text, "")
                SetValue("连墙件竖向间距", .LTextEdit6.Text, "")
                SetValue("连墙件计算长度", .LTextEdit8.Text, "")
                SetValue("连墙件约束脚手架平面外变形轴向力", .LTextEdit20.Text, "")
                SetValue("连墙件与架体扣件连接类型", .LComboBoxEdit9.SelectedIndex, "")
                SetValue("连墙件与架体扣件连接类型数值", .LComboBoxEdit9.Text, "")
                SetValue("连墙件连接方式", .LComboBoxEdit2.SelectedIndex, "")
                SetValue("连墙件连接方式数值", .LComboBoxEdit2.Text, "")
                SetValue("连墙件与结构扣件连接类型", .LComboBoxEdit4.SelectedIndex, "")
                SetValue("连墙件与结构扣件连接类型数值", .LComboBoxEdit4.Text, "")
                SetValue("连墙件对接焊缝抗拉抗压强度", .LTextEdit10.Text, "")
                SetValue("连墙件预埋件锚板厚度", .LTextEdit21.Text, "")
                SetValue("连墙件预埋件锚筋材料类型", .LComboBoxEdit11.SelectedIndex, "")
                SetValue("连墙件预埋件锚筋材料类型数值", .LComboBoxEdit11.Text, "")
                SetValue("连墙件预埋件锚筋直径", .LTextEdit23.Text, "")
                SetValue("连墙件预埋件锚筋个数", .LTextEdit22.Text, "")
                SetValue("连墙件螺栓直径", .LTextEdit12.Text, "")
                SetValue("连墙件螺栓数量", .LTextEdit13.Text, "")
                SetValue("连墙件混凝土与螺栓容许粘结强度", .LTextEdit14.Text, "")
                SetValue("连墙件螺栓抗拉强度设计值", .LTextEdit15.Text, "")
                SetValue("连墙件混凝土强度等级", .LComboBoxEdit5.SelectedIndex, "")
                SetValue("连墙件混凝土强度等级数值", .LComboBoxEdit5.Text, "")
                SetValue("拉结柔性钢筋抗拉强度", .LTextEdit11.Text, "")
                SetValue("柔性钢筋直径", .LTextEdit25.Text, "")
                SetValue("连墙件既拉又撑类型", .LComboBoxEdit13.SelectedIndex, "")
                SetValue("连墙件既拉又撑类型数值", .LComboBoxEdit13.Text, "")
                SetValue("导接件钢筋直径", .LTextEdit31.Text, "") ' 导接件钢筋直径d (LTextEdit27 beside it is the effective diameter d0)
                SetValue("导接件钢筋抗拉强度", .LTextEdit28.Text, "")
                SetValue("V字型预埋螺纹钢筋直径", .LTextEdit26.Text, "")
                SetValue("混凝土与螺纹钢筋容许粘结强度", .LTextEdit29.Text, "")
                SetValue("螺纹钢筋锚固深度", .LTextEdit30.Text, "")
                SetValue("连墙件材料类型", .LComboBoxEdit6.SelectedIndex, "")
                SetValue("连墙件材料型号数值", .LComboBoxEdit7.Text, "")
                SetValue("连墙件钢管直径数值", .LComboBoxEdit10.Text, "")
                SetValue("连墙件钢管壁厚数值", .LComboBoxEdit8.Text, "")
                SetValue("连墙件截面积", .LTextEdit16.Text, "")
                SetValue("连墙件回转半径", .LTextEdit17.Text, "")
                SetValue("连墙件抗压强度设计值", .LTextEdit18.Text, "")
                SetValue("连墙件单个连墙件最大承载力", .LTextEdit9.Text, "")
            Else
                lngItem = FindValue("连墙件与架体扣件连接类型", "")
                If lngItem <> -1 Then .LComboBoxEdit9.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件连接方式", "")
                If lngItem <> -1 Then .LComboBoxEdit2.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件与结构扣件连接类型", "")
                If lngItem <> -1 Then .LComboBoxEdit4.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件预埋件锚筋材料类型", "")
                If lngItem <> -1 Then .LComboBoxEdit11.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件混凝土强度等级", "")
                If lngItem <> -1 Then .LComboBoxEdit5.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件既拉又撑类型", "")
                If lngItem <> -1 Then .LComboBoxEdit13.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件材料类型", "")
                If lngItem <> -1 Then .LComboBoxEdit6.SelectedIndex = Val(getdata(lngItem))
                lngItem = FindValue("连墙件布置方式数值", "")
                If lngItem <> -1 Then .LComboBoxEdit1.Text = getdata(lngItem)
                lngItem = FindValue("连墙件水平间距", "")
                If lngItem <> -1 Then .LTextEdit5.Text = getdata(lngItem)
                lngItem = FindValue("连墙件竖向间距", "")
                If lngItem <> -1 Then .LTextEdit6.Text = getdata(lngItem)
                lngItem = FindValue("连墙件计算长度", "")
                If lngItem <> -1 Then .LTextEdit8.Text = getdata(lngItem)
                lngItem = FindValue("连墙件约束脚手架平面外变形轴向力", "")
                If lngItem <> -1 Then .LTextEdit20.Text = getdata(lngItem)
                lngItem = FindValue("连墙件对接焊缝抗拉抗压强度", "")
                If lngItem <> -1 Then .LTextEdit10.Text = getdata(lngItem)
                lngItem = FindValue("连墙件预埋件锚板厚度", "")
                If lngItem <> -1 Then .LTextEdit21.Text = getdata(lngItem)
                lngItem = FindValue("连墙件预埋件锚筋直径", "")
                If lngItem <> -1 Then .LTextEdit23.Text = getdata(lngItem)
                lngItem = FindValue("连墙件预埋件锚筋个数", "")
                If lngItem <> -1 Then .LTextEdit22.Text = getdata(lngItem)
                lngItem = FindValue("连墙件螺栓直径", "")
                If lngItem <> -1 Then .LTextEdit12.Text = getdata(lngItem)
                lngItem = FindValue("连墙件螺栓数量", "")
                If lngItem <> -1 Then .LTextEdit13.Text = getdata(lngItem)
                lngItem = FindValue("连墙件混凝土与螺栓容许粘结强度", "")
                If lngItem <> -1 Then .LTextEdit14.Text = getdata(lngItem)
                lngItem = FindValue("连墙件螺栓抗拉强度设计值", "")
                If lngItem <> -1 Then .LTextEdit15.Text = getdata(lngItem)
                lngItem = FindValue("拉结柔性钢筋抗拉强度", "")
                If lngItem <> -1 Then .LTextEdit11.Text = getdata(lngItem)
                lngItem = FindValue("柔性钢筋直径", "")
                If lngItem <> -1 Then .LTextEdit25.Text = getdata(lngItem)
                lngItem = FindValue("导接件钢筋直径", "")
                If lngItem <> -1 Then .LTextEdit31.Text = getdata(lngItem)
                lngItem = FindValue("导接件钢筋抗拉强度", "")
                If lngItem <> -1 Then .LTextEdit28.Text = getdata(lngItem)
                lngItem = FindValue("V字型预埋螺纹钢筋直径", "")
                If lngItem <> -1 Then .LTextEdit26.Text = getdata(lngItem)
                lngItem = FindValue("混凝土与螺纹钢筋容许粘结强度", "")
                If lngItem <> -1 Then .LTextEdit29.Text = getdata(lngItem)
                lngItem = FindValue("螺纹钢筋锚固深度", "")
                If lngItem <> -1 Then .LTextEdit30.Text = getdata(lngItem)
                lngItem = FindValue("连墙件材料型号数值", "")
                If lngItem <> -1 Then .LComboBoxEdit7.Text = getdata(lngItem)
                lngItem = FindValue("连墙件钢管直径数值", "")
                If lngItem <> -1 Then .LComboBoxEdit10.Text = getdata(lngItem)
                lngItem = FindValue("连墙件钢管壁厚数值", "")
                If lngItem <> -1 Then .LComboBoxEdit8.Text = getdata(lngItem)
                lngItem = FindValue("连墙件截面积", "")
                If lngItem <> -1 Then .LTextEdit16.Text = getdata(lngItem)
                lngItem = FindValue("连墙件回转半径", "")
                If lngItem <> -1 Then .LTextEdit17.Text = getdata(lngItem)
                lngItem = FindValue("连墙件抗压强度设计值", "")
                If lngItem <> -1 Then .LTextEdit18.Text = getdata(lngItem)
                lngItem = FindValue("连墙件单个连墙件最大承载力", "")
                If lngItem <> -1 Then .LTextEdit9.Text = getdata(lngItem)
            End If
        End With
        If blnToData Then
            If ctlWind IsNot Nothing Then SetValue("连墙件风荷是否考虑", IIf(ctlWind.CheckEdit1.Checked, 1, 0), "")
            If ctlGamma IsNot Nothing Then SetValue("连墙件结构重要性系数", ctlGamma.Text, "")
        Else
            lngItem = FindValue("连墙件风荷是否考虑", "")
            If lngItem <> -1 And ctlWind IsNot Nothing Then ctlWind.CheckEdit1.Checked = (Val(getdata(lngItem)) = 1)
            lngItem = FindValue("连墙件结构重要性系数", "")
            If lngItem <> -1 And ctlGamma IsNot Nothing Then ctlGamma.Text = getdata(lngItem)
        End If
    End Sub

End Module
