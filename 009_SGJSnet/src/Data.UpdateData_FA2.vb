Imports System
Imports DevExpress.XtraEditors
Partial Module Data

    ''' <summary>
    ''' 塔吊基础施工方案窗体参数 (梁板式, 天然, 十字梁, 四桩, 三桩, 单桩): the attachment part that the six
    ''' forms share (SetTowerFA) and each form's foundation, under the names their drawing files
    ''' (WriteProFile) and the scheme's 塔吊信息 read. The attachment heights are kept by ClingGrid,
    ''' the rebar groups by the rebar dialogs (frmLBBaseGJ …).
    ''' </summary>
    Private Sub UpdateData_FA2(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim index As Integer
        Select Case UCase(clsForm.Name)
            ' These forms' designer part is not in the code: no label names their foundation
            ' fields but the two that CheckData compares (D, d), so the others are kept as they
            ' were, under the form's own control names.
            Case "FRMTOWERFA_FOURPOLE", "FRMTOWERFA_SHIZI", "FRMTOWERFA_THREEPOLE", "FRMTOWERFA_SINGLEPOLE"
                UpdateFormControls(blnToData, clsForm)
        End Select
        Call SetTowerFA(blnToData, clsForm)
        With clsForm
            If blnToData Then
                Select Case UCase(.Name)
                    Case "FRMTOWERFA"
                        SetValue("梁板式基础边长b", .TextEdit12.Text, "")
                        SetValue("梁板式基础梁宽", .TextEdit13.Text, "")
                        SetValue("梁板式基础梁的高度", .TextEdit14.Text, "")
                        SetValue("塔吊塔机桩中心距离", .TextEdit15.Text, "")
                        SetValue("梁板式基础基础上部中心部分正方形边长", .TextEdit16.Text, "")
                        SetValue("塔吊板底高度", .TextEdit17.Text, "")
                        SetValue("塔吊桩边长", .TextEdit18.Text, "")
                        SetValue("塔吊地脚螺栓外露长度", .TextEdit19.Text, "")
                        SetValue("塔吊地脚螺栓总长度", .TextEdit20.Text, "")
                        SetValue("塔吊地脚螺栓间距", .TextEdit21.Text, "")
                    Case "FRMTOWERFA_SA"
                        SetValue("宽度", .TextEdit12.Text, "")
                        SetValue("塔吊天然基础塔机桩中心距离", .TextEdit13.Text, "")
                        SetValue("厚度", .TextEdit14.Text, "")
                        SetValue("塔吊天然基础桩边长", .TextEdit15.Text, "")
                        SetValue("塔吊天然基础地脚螺栓外露长度", .TextEdit16.Text, "")
                        SetValue("塔吊天然基础地脚螺栓总长度", .TextEdit17.Text, "")
                        SetValue("塔吊天然基础地脚螺栓间距", .TextEdit18.Text, "")
                    Case "FRMTOWERFA_FOURPOLE"
                        SetValue("塔吊四桩扩孔孔径D", .TextEdit14.Text, "")
                        SetValue("桩式基础桩直径", .TextEdit20.Text, "")
                    Case "FRMTOWERFA_SHIZI"
                        SetValue("塔吊十字梁扩孔孔径D", .TextEdit15.Text, "")
                        SetValue("十字交叉梁桩直径", .TextEdit21.Text, "")
                    Case "FRMTOWERFA_THREEPOLE"
                        SetValue("塔吊三桩扩孔孔径D", .TextEdit14.Text, "")
                        SetValue("三桩基础桩直径", .TextEdit20.Text, "")
                    Case "FRMTOWERFA_SINGLEPOLE"
                        SetValue("塔吊单桩扩孔孔径D", .TextEdit14.Text, "")
                        SetValue("单桩基础桩直径", .TextEdit20.Text, "")
                End Select
            Else
                Select Case UCase(.Name)
                    Case "FRMTOWERFA"
                        index = FindValue("梁板式基础边长b", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue("梁板式基础梁宽", "")
                        If index <> -1 Then .TextEdit13.Text = getdata(index)
                        index = FindValue("梁板式基础梁的高度", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("塔吊塔机桩中心距离", "")
                        If index <> -1 Then .TextEdit15.Text = getdata(index)
                        index = FindValue("梁板式基础基础上部中心部分正方形边长", "")
                        If index <> -1 Then .TextEdit16.Text = getdata(index)
                        index = FindValue("塔吊板底高度", "")
                        If index <> -1 Then .TextEdit17.Text = getdata(index)
                        index = FindValue("塔吊桩边长", "")
                        If index <> -1 Then .TextEdit18.Text = getdata(index)
                        index = FindValue("塔吊地脚螺栓外露长度", "")
                        If index <> -1 Then .TextEdit19.Text = getdata(index)
                        index = FindValue("塔吊地脚螺栓总长度", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                        index = FindValue("塔吊地脚螺栓间距", "")
                        If index <> -1 Then .TextEdit21.Text = getdata(index)
                    Case "FRMTOWERFA_SA"
                        index = FindValue("宽度", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue("塔吊天然基础塔机桩中心距离", "")
                        If index <> -1 Then .TextEdit13.Text = getdata(index)
                        index = FindValue("厚度", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("塔吊天然基础桩边长", "")
                        If index <> -1 Then .TextEdit15.Text = getdata(index)
                        index = FindValue("塔吊天然基础地脚螺栓外露长度", "")
                        If index <> -1 Then .TextEdit16.Text = getdata(index)
                        index = FindValue("塔吊天然基础地脚螺栓总长度", "")
                        If index <> -1 Then .TextEdit17.Text = getdata(index)
                        index = FindValue("塔吊天然基础地脚螺栓间距", "")
                        If index <> -1 Then .TextEdit18.Text = getdata(index)
                    Case "FRMTOWERFA_FOURPOLE"
                        index = FindValue("塔吊四桩扩孔孔径D", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("桩式基础桩直径", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                    Case "FRMTOWERFA_SHIZI"
                        index = FindValue("塔吊十字梁扩孔孔径D", "")
                        If index <> -1 Then .TextEdit15.Text = getdata(index)
                        index = FindValue("十字交叉梁桩直径", "")
                        If index <> -1 Then .TextEdit21.Text = getdata(index)
                    Case "FRMTOWERFA_THREEPOLE"
                        index = FindValue("塔吊三桩扩孔孔径D", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("三桩基础桩直径", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                    Case "FRMTOWERFA_SINGLEPOLE"
                        index = FindValue("塔吊单桩扩孔孔径D", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("单桩基础桩直径", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                End Select
            End If
        End With
        gblnFilishData = True
    End Sub

    ''' <summary>
    ''' 塔吊附着: the attachment sizes a, b, b1 … e, type, section, total height, depth and the number
    ''' of attachments, the same controls on each tower scheme form (their CheckData compares them
    ''' alike).
    ''' </summary>
    Private Sub SetTowerFA(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim index As Integer
        With clsForm
            If blnToData Then
                SetValue("塔吊附着尺寸a", .TextEdit3.Text, "")
                SetValue("塔吊附着尺寸b1", .TextEdit4.Text, "")
                SetValue("塔吊附着尺寸b3", .TextEdit5.Text, "")
                SetValue("塔吊附着尺寸b5", .TextEdit6.Text, "")
                SetValue("塔吊附着尺寸e", .TextEdit7.Text, "")
                SetValue("塔吊附着尺寸b", .TextEdit8.Text, "")
                SetValue("塔吊附着尺寸b2", .TextEdit9.Text, "")
                SetValue("塔吊附着尺寸b4", .TextEdit10.Text, "")
                SetValue("塔吊附着尺寸d", .TextEdit11.Text, "")
                SetValue("塔吊附着类型", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("塔吊附着截面特征", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("塔吊总高度", .TextEdit1.Text, "")
                SetValue("塔吊埋深", .TextEdit2.Text, "")
                SetValue("塔吊附着节点数", .SpinEdit1.Text, "")
            Else
                index = FindValue("塔吊附着尺寸a", "")
                If index <> -1 Then .TextEdit3.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b1", "")
                If index <> -1 Then .TextEdit4.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b3", "")
                If index <> -1 Then .TextEdit5.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b5", "")
                If index <> -1 Then .TextEdit6.Text = getdata(index)
                index = FindValue("塔吊附着尺寸e", "")
                If index <> -1 Then .TextEdit7.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b", "")
                If index <> -1 Then .TextEdit8.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b2", "")
                If index <> -1 Then .TextEdit9.Text = getdata(index)
                index = FindValue("塔吊附着尺寸b4", "")
                If index <> -1 Then .TextEdit10.Text = getdata(index)
                index = FindValue("塔吊附着尺寸d", "")
                If index <> -1 Then .TextEdit11.Text = getdata(index)
                index = FindValue("塔吊附着类型", "")
                If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                index = FindValue("塔吊附着截面特征", "")
                If index <> -1 Then .ComboBoxEdit2.SelectedIndex = Val(getdata(index))
                index = FindValue("塔吊总高度", "")
                If index <> -1 Then .TextEdit1.Text = getdata(index)
                index = FindValue("塔吊埋深", "")
                If index <> -1 Then .TextEdit2.Text = getdata(index)
                index = FindValue("塔吊附着节点数", "")
                If index <> -1 Then .SpinEdit1.Text = getdata(index)
            End If
        End With
    End Sub

End Module
