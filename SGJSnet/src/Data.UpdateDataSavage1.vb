Imports DevExpress.XtraEditors
Partial Module Data

    ''' <summary>
    ''' 更新塔吊桩基础相关参数: the pile-cap foundation forms FRMPEGBASE_GF (10001) and
    ''' FRMPEGBASE_Steel, whose values go under the 桩式基础… names, and the single pile frmOneBase_GF
    ''' (30202) under 单桩基础…, as clsTowerOutPut (FourPole_GF, FourPole_Steel, OneBase_GF) reads
    ''' them; the tower-crane panel (TowerParam1) under the crane's names. Lists are kept as their
    ''' index where the book counts with them, and as their text (the keys ending in "s", the grades)
    ''' where it prints or looks them up; check boxes as 1 or 0. A value not stored leaves its
    ''' control as it is. The soil table (TuGrid), the lattice column (frmGeGou) and the wind panel
    ''' (SetOtherParam) keep their own values.
    ''' </summary>
    Private Sub UpdateDataSavage1(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Holds the position FindValue returns for each label in the read branch; every check
        ' below treats -1 as "no stored entry" and passes any other value straight to getdata.
        Dim index As Integer
        ' Both pile-cap form names use the same prefix, so they read and write one shared set of
        ' entries, and values saved from one form load into the other.
        Dim p As String
        With clsForm
            ' UCase makes the match case-insensitive, so the Case labels must stay upper case. A
            ' form matching neither case skips both branches, but SetOtherParam at the end still
            ' runs for it.
            Select Case UCase(.Name)
                Case "FRMPEGBASE_GF", "FRMPEGBASE_STEEL"
                    p = "桩式基础"
                    ' The write list and the read list below must use identical labels. A label
                    ' changed on one side only is never found again, and its control keeps
                    ' whatever it showed before loading.
                    If blnToData Then
                        ' The pile count is stored as a position in the list, not as a number of
                        ' piles. A stored 1 selects the second item on load, so reordering the
                        ' items changes the meaning of saved projects.
                        SetValue(p & "的桩数", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue(p & "承台长度或宽度", .TextEdit5.Text, "")
                        SetValue(p & "承台厚度", .TextEdit11.Text, "")
                        SetValue(p & "承台箍筋间距", .TextEdit12.Text, "")
                        SetValue(p & "承台顶面标高", .TextEdit13.Text, "")
                        SetValue(p & "地下水位标高", .TextEdit14.Text, "")
                        SetValue(p & "的承台混凝土标号", .ComboBoxEdit4.Text, "")
                        SetValue(p & "基础埋深", .TextEdit15.Text, "")
                        ' IIf returns Object, so 1 or 0 reaches SetValue boxed. The read side
                        ' checks the box only when Val reads the stored text as exactly 1.
                        SetValue(p & "是否暗粱", IIf(.CheckEdit1.Checked, 1, 0), "")
                        SetValue(p & "的桩形状", .ComboBoxEdit8.SelectedIndex, "")
                        SetValue(p & "桩直径", .TextEdit16.Text, "")
                        SetValue(p & "的混凝土标号", .ComboBoxEdit5.Text, "")
                        SetValue(p & "桩间距", .TextEdit17.Text, "")
                        ' The process is saved twice, as index here and as text on the next line.
                        ' Only the index is read back below, so the text copy serves other readers
                        ' of the data.
                        SetValue(p & "桩型与工艺", .ComboBoxEdit7.SelectedIndex, "")
                        SetValue(p & "桩型与工艺s", .ComboBoxEdit7.Text, "")
                        SetValue(p & "的空心桩的空心直径", .PopupContainerEdit1.Text, "")
                        SetValue(p & "桩的入土深度", .TextEdit20.Text, "")
                        SetValue(p & "是否计算格构井架", IIf(.CheckEdit3.Checked, 1, 0), "")
                        SetValue(p & "桩钢筋级别s", .ComboBoxEdit6.Text, "")
                        SetValue(p & "桩钢筋直径s", .ComboBoxEdit11.Text, "")
                        SetValue(p & "桩钢筋根数s", .ComboBoxEdit12.Text, "")
                        SetValue(p & "桩最小配筋率", .PopupContainerEdit3.Text, "")
                        SetValue(p & "钢筋级别s", .ComboBoxEdit3.Text, "")
                        SetValue(p & "承台钢筋直径s", .ComboBoxEdit2.Text, "")
                        SetValue(p & "承台钢筋间距s", .ComboBoxEdit10.Text, "")
                        ' The book takes the cap's top bars as 承台暗梁顶部… (diameter, spacing).
                        SetValue(p & "承台暗梁顶部钢筋直径s", .ComboBoxEdit16.Text, "")
                        SetValue(p & "承台暗梁顶部钢筋根数s", .ComboBoxEdit15.Text, "")
                        SetValue(p & "承台暗梁钢筋直径s", .ComboBoxEdit13.Text, "")
                        SetValue(p & "承台暗梁钢筋根数s", .ComboBoxEdit14.Text, "")
                        SetValue(p & "保护层厚度", .TextEdit19.Text, "")
                        SetValue(p & "阻力输入方式", .ComboBoxEdit9.SelectedIndex, "")
                        ' The steel form neither writes these two entries nor reads them, so
                        ' saving from it leaves the values last written by the GF form untouched.
                        If UCase(.Name) = "FRMPEGBASE_GF" Then
                            ' The steel platform form uses these two editors for its platform.
                            SetValue(p & "桩钢筋抗拉强度", .TextEdit1.Text, "")
                            SetValue(p & "钢筋抗拉强度", .TextEdit2.Text, "")
                        End If
                    Else
                        ' Each label is looked up on its own, so a missing entry affects only its
                        ' own control and the remaining fields still load.
                        index = FindValue(p & "的桩数", "")
                        ' Val returns a Double that is narrowed to the Integer index on
                        ' assignment. Nothing checks it against the item count, so a stored index
                        ' beyond the list reaches the control unchanged.
                        If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "承台长度或宽度", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue(p & "承台厚度", "")
                        If index <> -1 Then .TextEdit11.Text = getdata(index)
                        index = FindValue(p & "承台箍筋间距", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue(p & "承台顶面标高", "")
                        If index <> -1 Then .TextEdit13.Text = getdata(index)
                        index = FindValue(p & "地下水位标高", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue(p & "的承台混凝土标号", "")
                        If index <> -1 Then .ComboBoxEdit4.Text = getdata(index)
                        index = FindValue(p & "基础埋深", "")
                        If index <> -1 Then .TextEdit15.Text = getdata(index)
                        index = FindValue(p & "是否暗粱", "")
                        ' A stored "1" or "1.0" checks the box. A stored 0, empty text or any
                        ' other number clears it.
                        If index <> -1 Then .CheckEdit1.Checked = (Val(getdata(index)) = 1)
                        index = FindValue(p & "的桩形状", "")
                        If index <> -1 Then .ComboBoxEdit8.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "桩直径", "")
                        If index <> -1 Then .TextEdit16.Text = getdata(index)
                        index = FindValue(p & "的混凝土标号", "")
                        If index <> -1 Then .ComboBoxEdit5.Text = getdata(index)
                        index = FindValue(p & "桩间距", "")
                        If index <> -1 Then .TextEdit17.Text = getdata(index)
                        index = FindValue(p & "桩型与工艺", "")
                        ' Only the index is restored. The text saved under 桩型与工艺s is not used, so
                        ' the selection follows item order, not item text.
                        If index <> -1 Then .ComboBoxEdit7.SelectedIndex = Val(getdata(index))
                        index = FindValue(p & "的空心桩的空心直径", "")
                        If index <> -1 Then .PopupContainerEdit1.Text = getdata(index)
                        index = FindValue(p & "桩的入土深度", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                        index = FindValue(p & "是否计算格构井架", "")
                        If index <> -1 Then .CheckEdit3.Checked = (Val(getdata(index)) = 1)
                        index = FindValue(p & "桩钢筋级别s", "")
                        If index <> -1 Then .ComboBoxEdit6.Text = getdata(index)
                        index = FindValue(p & "桩钢筋直径s", "")
                        If index <> -1 Then .ComboBoxEdit11.Text = getdata(index)
                        index = FindValue(p & "桩钢筋根数s", "")
                        If index <> -1 Then .ComboBoxEdit12.Text = getdata(index)
                        index = FindValue(p & "桩最小配筋率", "")
                        If index <> -1 Then .PopupContainerEdit3.Text = getdata(index)
                        index = FindValue(p & "钢筋级别s", "")
                        If index <> -1 Then .ComboBoxEdit3.Text = getdata(index)
                        index = FindValue(p & "承台钢筋直径s", "")
                        If index <> -1 Then .ComboBoxEdit2.Text = getdata(index)
                        index = FindValue(p & "承台钢筋间距s", "")
                        If index <> -1 Then .ComboBoxEdit10.Text = getdata(index)
                        index = FindValue(p & "承台暗梁顶部钢筋直径s", "")
                        If index <> -1 Then .ComboBoxEdit16.Text = getdata(index)
                        index = FindValue(p & "承台暗梁顶部钢筋根数s", "")
                        If index <> -1 Then .ComboBoxEdit15.Text = getdata(index)
                        index = FindValue(p & "承台暗梁钢筋直径s", "")
                        If index <> -1 Then .ComboBoxEdit13.Text = getdata(index)
                        index = FindValue(p & "承台暗梁钢筋根数s", "")
                        If index <> -1 Then .ComboBoxEdit14.Text = getdata(index)
                        index = FindValue(p & "保护层厚度", "")
                        If index <> -1 Then .TextEdit19.Text = getdata(index)
                        index = FindValue(p & "阻力输入方式", "")
                        If index <> -1 Then .ComboBoxEdit9.SelectedIndex = Val(getdata(index))
                        ' Mirrors the write side: only the GF form restores the two tensile
                        ' strengths, because the steel form uses these editors for something else.
                        If UCase(.Name) = "FRMPEGBASE_GF" Then
                            index = FindValue(p & "桩钢筋抗拉强度", "")
                            If index <> -1 Then .TextEdit1.Text = getdata(index)
                            index = FindValue(p & "钢筋抗拉强度", "")
                            If index <> -1 Then .TextEdit2.Text = getdata(index)
                        End If
                    End If
                    ' Runs after both directions, with the same flag. It receives the prefix so
                    ' that the tower moment is kept apart for each foundation type.
                    SetTowerCrane(blnToData, .TowerParam1, p)
                Case "FRMONEBASE_GF"
                    ' The different prefix keeps single-pile entries apart from pile-cap entries
                    ' with the same suffix. For example, 单桩基础承台厚度 and 桩式基础承台厚度 are separate
                    ' values.
                    p = "单桩基础"
                    If blnToData Then
                        ' Whether the single pile has a cap is stored as 1 or 0 and restored as
                        ' checked only for a stored 1.
                        SetValue(p & "的桩是否承台", IIf(.CheckEdit1.Checked, 1, 0), "")
                        ' The same suffix maps to different editors on the two forms. Cap
                        ' thickness is TextEdit11 on the pile-cap form but TextEdit1 here, so the
                        ' control names cannot be copied between cases.
                        SetValue(p & "承台长度或宽度", .TextEdit12.Text, "")
                        SetValue(p & "承台厚度", .TextEdit1.Text, "")
                        SetValue(p & "承台顶面标高", .TextEdit2.Text, "")
                        SetValue(p & "地下水位标高", .TextEdit3.Text, "")
                        SetValue(p & "的承台混凝土标号", .ComboBoxEdit4.Text, "")
                        SetValue(p & "基础埋深", .TextEdit4.Text, "")
                        SetValue(p & "的混凝土标号", .ComboBoxEdit1.Text, "")
                        SetValue(p & "桩直径", .TextEdit5.Text, "")
                        SetValue(p & "保护层厚度", .TextEdit6.Text, "")
                        ' The horizontal resistance coefficient exists only for the single pile
                        ' and is kept as the button editor's text.
                        SetValue(p & "水平抗力系数", .ButtonEdit1.Text, "")
                        SetValue(p & "桩的入土深度", .TextEdit20.Text, "")
                        SetValue(p & "桩钢筋级别s", .ComboBoxEdit3.Text, "")
                        SetValue(p & "桩钢筋直径s", .ComboBoxEdit11.Text, "")
                        SetValue(p & "桩钢筋根数s", .ComboBoxEdit12.Text, "")
                        SetValue(p & "桩最小配筋率", .PopupContainerEdit3.Text, "")
                        ' Stored by index, like the pile-cap form's resistance input mode, but
                        ' under this form's own prefix.
                        SetValue(p & "阻力输入方式", .ComboBoxEdit9.SelectedIndex, "")
                    Else
                        index = FindValue(p & "的桩是否承台", "")
                        If index <> -1 Then .CheckEdit1.Checked = (Val(getdata(index)) = 1)
                        index = FindValue(p & "承台长度或宽度", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue(p & "承台厚度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue(p & "承台顶面标高", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue(p & "地下水位标高", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue(p & "的承台混凝土标号", "")
                        If index <> -1 Then .ComboBoxEdit4.Text = getdata(index)
                        index = FindValue(p & "基础埋深", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue(p & "的混凝土标号", "")
                        If index <> -1 Then .ComboBoxEdit1.Text = getdata(index)
                        index = FindValue(p & "桩直径", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue(p & "保护层厚度", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue(p & "水平抗力系数", "")
                        If index <> -1 Then .ButtonEdit1.Text = getdata(index)
                        index = FindValue(p & "桩的入土深度", "")
                        If index <> -1 Then .TextEdit20.Text = getdata(index)
                        index = FindValue(p & "桩钢筋级别s", "")
                        If index <> -1 Then .ComboBoxEdit3.Text = getdata(index)
                        index = FindValue(p & "桩钢筋直径s", "")
                        If index <> -1 Then .ComboBoxEdit11.Text = getdata(index)
                        index = FindValue(p & "桩钢筋根数s", "")
                        If index <> -1 Then .ComboBoxEdit12.Text = getdata(index)
                        index = FindValue(p & "桩最小配筋率", "")
                        If index <> -1 Then .PopupContainerEdit3.Text = getdata(index)
                        index = FindValue(p & "阻力输入方式", "")
                        If index <> -1 Then .ComboBoxEdit9.SelectedIndex = Val(getdata(index))
                    End If
                    SetTowerCrane(blnToData, .TowerParam1, p)
            End Select
        End With
        ' Called for every form passed in, after the crane panel has been handled, in the same
        ' direction as the rest of the method.
        SetOtherParam(blnToData, clsForm)
    End Sub

    ''' <summary>
    ''' The tower-crane panel of the pile foundations: the crane, its size and its loads under the
    ''' crane's names, the non-working moment of the tower under "<strPrefix>承台塔身弯矩".
    ''' </summary>
    Private Sub SetTowerCrane(ByVal blnToData As Boolean, ByVal TowerControl As TowerParam, ByVal strPrefix As String)
        Dim index As Integer
        With TowerControl
            If blnToData Then
                ' The crane labels carry no prefix. Saving from either foundation form therefore
                ' overwrites the one crane entry set that both forms load.
                SetValue("塔吊型号", .ComboBoxEdit2.Text, "")
                SetValue("塔吊起重高度", .TextEdit3.Text, "")
                SetValue("塔吊作用宽度", .TextEdit4.Text, "")
                SetValue("最大起重力矩", .PopupContainerEdit1.Text, "")
                ' Only this moment carries the foundation prefix. Each foundation type keeps its
                ' own value, while the rest of the crane data is shared.
                SetValue(strPrefix & "承台塔身弯矩", .PopupContainerEdit2.Text, "")
                SetValue("塔吊自重", .TextEdit1.Text, "")
                SetValue("最大起重荷载", .TextEdit2.Text, "")
            Else
                ' The crane model fills in its own weight, load, height and moment, so it goes
                ' before them.
                index = FindValue("塔吊型号", "")
                If index <> -1 Then .ComboBoxEdit2.Text = getdata(index)
                ' The height and the later fields are restored after the model, so stored values
                ' replace whatever the model selection filled in. A field with no stored entry
                ' keeps the model's value.
                index = FindValue("塔吊起重高度", "")
                If index <> -1 Then .TextEdit3.Text = getdata(index)
                index = FindValue("塔吊作用宽度", "")
                If index <> -1 Then .TextEdit4.Text = getdata(index)
                index = FindValue("最大起重力矩", "")
                If index <> -1 Then .PopupContainerEdit1.Text = getdata(index)
                ' With the prefix, the pile-cap and single-pile forms each find their own moment.
                ' A missing entry leaves the value the model set.
                index = FindValue(strPrefix & "承台塔身弯矩", "")
                If index <> -1 Then .PopupContainerEdit2.Text = getdata(index)
                index = FindValue("塔吊自重", "")
                If index <> -1 Then .TextEdit1.Text = getdata(index)
                index = FindValue("最大起重荷载", "")
                If index <> -1 Then .TextEdit2.Text = getdata(index)
            End If
        End With
        ' Runs after the crane fields in both directions. On load, the stored loads therefore come
        ' last and take precedence over anything the model filled in.
        SetTowerLoads(blnToData, TowerControl)
    End Sub

    ''' <summary>
    ''' The crane's calculation mode and the loads at the foundation as the crane's manual gives
    ''' them (working and non-working moment, vertical and horizontal force).
    ''' </summary>
    Private Sub SetTowerLoads(ByVal blnToData As Boolean, ByVal TowerControl As TowerParam)
        Dim index As Integer
        With TowerControl
            If blnToData Then
                ' The calculation mode is stored as a position in the combo, so its item order is
                ' part of the saved data.
                SetValue("计算方式", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("工作状态倾覆力矩", .TextEdit5.Text, "")
                SetValue("非工作状态倾覆力矩", .TextEdit6.Text, "")
                SetValue("工作状态竖向力", .TextEdit7.Text, "")
                ' The editor numbers do not follow the field order: TextEdit11 holds the working
                ' horizontal force, TextEdit13 the non-working vertical force and TextEdit12 the
                ' non-working horizontal force. The read side must keep the same pairing.
                SetValue("工作状态水平力", .TextEdit11.Text, "")
                SetValue("非工作状态竖向力", .TextEdit13.Text, "")
                SetValue("非工作状态水平力", .TextEdit12.Text, "")
            Else
                index = FindValue("计算方式", "")
                ' As elsewhere, Val narrows the stored text to the index without a range check. A
                ' stored "1" selects the second mode.
                If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                index = FindValue("工作状态倾覆力矩", "")
                If index <> -1 Then .TextEdit5.Text = getdata(index)
                index = FindValue("非工作状态倾覆力矩", "")
                If index <> -1 Then .TextEdit6.Text = getdata(index)
                index = FindValue("工作状态竖向力", "")
                If index <> -1 Then .TextEdit7.Text = getdata(index)
                index = FindValue("工作状态水平力", "")
                If index <> -1 Then .TextEdit11.Text = getdata(index)
                index = FindValue("非工作状态竖向力", "")
                If index <> -1 Then .TextEdit13.Text = getdata(index)
                index = FindValue("非工作状态水平力", "")
                ' Closes the same editor-to-label pairing used on the write side. Swapping
                ' TextEdit12 and TextEdit13 in only one branch would exchange the non-working
                ' forces on every reload.
                If index <> -1 Then .TextEdit12.Text = getdata(index)
            End If
        End With
    End Sub

End Module
