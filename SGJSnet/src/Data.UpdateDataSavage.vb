Imports DevExpress.XtraEditors
Partial Module Data

    ''' <summary>
    ''' 更新塔吊附着、桩基稳定相关参数: frmShiClingCalcu (30204) under the 四附着… names and the
    ''' others its book (clsTowerOutPut.WriteShiCling) reads, its wind panel under the wind names
    ''' ending in 4; frmPegSteady (100031) under the 桩基础稳定性… names of CAL_PegSteady.DAT, its
    ''' three tables as one comma list a column. Lists are kept as their index, with their text
    ''' where the book prints it; check boxes as 1 or 0. A value not stored leaves its control as it
    ''' is. frmGeGou, frmYuMaiJian, the attachment table (ClingGrid) and frmGeGouPeg keep their own
    ''' values; the inputs of frmBaseSupportCalcu no writer reads.
    ''' </summary>
    Private Sub UpdateDataSavage(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim index As Integer
        ' clsForm is typed Object, so each member used below (.PoleLamd, .dt, .TowerParam1 and so
        ' on) is found by name at run time; a renamed control only fails when its branch runs.
        With clsForm
            ' The form name is upper-cased before matching, so "frmPegSteady" and "FRMPEGSTEADY"
            ' take the same branch; a form matching neither case goes straight to SetOtherParam
            ' after the Select.
            Select Case UCase(.Name)
                Case "FRMSHICLINGCALCU"
                    ' True copies the controls into the store through SetValue; False copies
                    ' stored values back into the controls through FindValue and getdata. Both
                    ' halves must use the same names, or a saved value is never read back.
                    If blnToData Then
                        ' Text is saved as typed, with no number check, and loading puts the same
                        ' text back.
                        SetValue("附着杆允许长细比", .PoleLamd.Text, "")
                        SetValue("附着杆钢材强度", .SteelStrength.Text, "")
                        SetValue("四附着附着节点数", .SpinEdit1.Text, "")
                        SetValue("四附着回转扭矩", .TextEdit2.Text, "")
                        SetValue("四附着附着框宽度", .TextEdit1.Text, "")
                        ' The list is saved by position, not text, and reloaded with Val; with
                        ' nothing selected the position is -1, which reloads as no selection.
                        SetValue("四附着附着截面特征", .ComboBoxEdit1.SelectedIndex, "")
                        ' Both the section's name and its position are saved; loading reads back
                        ' only the name, under the first of these two names.
                        SetValue("四附着附着工字钢型号", .ComboBoxEdit2.Text, "")
                        SetValue("四附着附着工字钢型号NO", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("四附附着钢管外径", .TextEdit8.Text, "")
                        SetValue("四附附着钢管壁厚", .TextEdit7.Text, "")
                        ' IIf gives 1 for a checked box and 0 otherwise; on loading only a stored
                        ' value equal to 1 checks it again.
                        SetValue("四附着预埋件", IIf(.CheckEdit3.Checked, 1, 0), "")
                        SetValue("四附着风荷载设计值qsk", .PopupContainerEdit4.Text, "")
                        SetValue("四附着附着附着布置形式", .ComboBoxEdit4.SelectedIndex, "")
                        ' Layout A (GroupControl3), B (GroupControl2), C (GroupControl1).
                        SetValue("四附着附着点1到塔吊的竖向距离b1", .TextEdit17.Text, "")
                        SetValue("四附着附着点1到塔吊的横向距离a1", .TextEdit18.Text, "")
                        SetValue("四附着附着点1到附着点2的距离a2", .TextEdit19.Text, "")
                        SetValue("四附附着点1到塔吊的竖向距离b1B", .TextEdit10.Text, "")
                        SetValue("四附附着点1到塔吊的横向距离a1B", .TextEdit11.Text, "")
                        SetValue("四附附着点1到附着点2的距离a2B", .TextEdit12.Text, "")
                        SetValue("四附附着点1到附着点3的距离a3B", .TextEdit13.Text, "")
                        SetValue("四附附着点1到附着点4的距离a4B", .TextEdit14.Text, "")
                        SetValue("四附附着点1到塔吊的竖向距离b1C", .TextEdit3.Text, "")
                        SetValue("四附附着点1到附着点2的距离a1C", .TextEdit4.Text, "")
                        SetValue("四附附着点1到塔吊横向的距离a2C", .TextEdit5.Text, "")
                        SetValue("四附附着点1到附着点3的距离a3C", .TextEdit6.Text, "")
                        SetValue("四附附着点1到附着点4的距离a4C", .TextEdit9.Text, "")
                        ' Layouts D to H (GroupControl5): the wall points' distances.
                        SetValue("附着点A横向距离", .TXA.Text, "")
                        SetValue("附着点A纵向距离", .TYA.Text, "")
                        SetValue("附着点B横向距离", .TXB.Text, "")
                        SetValue("附着点B纵向距离", .TYB.Text, "")
                        SetValue("附着点C横向距离", .TXC.Text, "")
                        SetValue("附着点C纵向距离", .TYC.Text, "")
                        SetValue("附着点D横向距离", .TXD.Text, "")
                        SetValue("附着点D纵向距离", .TYD.Text, "")
                        ' The custom layout (Frame2): each point and the frame corner it ties to.
                        SetValue("附着点1横坐标", .Tx1.Text, "")
                        SetValue("附着点1纵坐标", .Ty1.Text, "")
                        SetValue("附着点2横坐标", .Tx2.Text, "")
                        SetValue("附着点2纵坐标", .Ty2.Text, "")
                        SetValue("附着点3横坐标", .Tx3.Text, "")
                        SetValue("附着点3纵坐标", .Ty3.Text, "")
                        SetValue("附着点4横坐标", .Tx4.Text, "")
                        SetValue("附着点4纵坐标", .Ty4.Text, "")
                        ' Each tie point's list is saved twice: by position here and by its shown
                        ' text under the 数值 names below. Loading restores only the positions.
                        SetValue("附着点1与塔身绑扎点", .Combo1.SelectedIndex, "")
                        SetValue("附着点2与塔身绑扎点", .Combo2.SelectedIndex, "")
                        SetValue("附着点3与塔身绑扎点", .Combo3.SelectedIndex, "")
                        SetValue("附着点4与塔身绑扎点", .Combo4.SelectedIndex, "")
                        SetValue("附着点1与塔身绑扎点数值", .Combo1.Text, "")
                        SetValue("附着点2与塔身绑扎点数值", .Combo2.Text, "")
                        SetValue("附着点3与塔身绑扎点数值", .Combo3.Text, "")
                        SetValue("附着点4与塔身绑扎点数值", .Combo4.Text, "")
                        ' The crane panel: its tower height, width, moments and weight.
                        SetValue("四附着塔吊型号", .TowerParam1.ComboBoxEdit2.Text, "")
                        SetValue("四附着塔吊高度", .TowerParam1.TextEdit3.Text, "")
                        SetValue("四附着附着塔吊边长C", .TowerParam1.TextEdit4.Text, "")
                        ' The same moment field is written under two names; loading reads back
                        ' only the first of them.
                        SetValue("四附着附着塔吊最大起重力矩", .TowerParam1.PopupContainerEdit1.Text, "")
                        SetValue("四附着附着塔吊最大起重力矩Mk", .TowerParam1.PopupContainerEdit1.Text, "")
                        SetValue("四附着承台塔身弯矩", .TowerParam1.PopupContainerEdit2.Text, "")
                        SetValue("四附着塔机自重标准值Fk1", .TowerParam1.TextEdit1.Text, "")
                        ' The wind panel, as SetControl moves it, under the names ending in 4.
                        SetValue("塔吊规范基本风压4", .FrmWindPower_TD1.PopupContainerEdit3.Text, "")
                        SetValue("塔吊规范塔吊体形系数4", .FrmWindPower_TD1.TextEdit4.Text, "")
                        SetValue("塔吊规范风振系数4", .FrmWindPower_TD1.TextEdit11.Text, "")
                        SetValue("塔吊前后片桁架平均充实率4", .FrmWindPower_TD1.TextEdit1.Text, "")
                        SetValue("塔吊规范高度变化系数4", .FrmWindPower_TD1.TextEdit2.Text, "")
                        SetValue("塔吊规范工作状态下风振系数4", .FrmWindPower_TD1.TextEdit3.Text, "")
                    Else
                        ' Each load step is the same pair: look the name up, and only when it is
                        ' found (index not -1) assign getdata's text to the control.
                        index = FindValue("附着杆允许长细比", "")
                        If index <> -1 Then .PoleLamd.Text = getdata(index)
                        index = FindValue("附着杆钢材强度", "")
                        If index <> -1 Then .SteelStrength.Text = getdata(index)
                        ' The attachment table as in SetTowerFA: filled for this item before its count.
                        .ClingGrid1.InitData()
                        index = FindValue("四附着附着节点数", "")
                        If index <> -1 Then .SpinEdit1.Text = getdata(index)
                        index = FindValue("四附着回转扭矩", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("四附着附着框宽度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("四附着附着截面特征", "")
                        ' Val turns the stored text into a number for SelectedIndex: stored "2"
                        ' selects the third entry, and an empty stored value gives Val 0, the
                        ' first entry.
                        If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                        ' The section list follows the member kind when its list closes, so the
                        ' section is shown by its name.
                        index = FindValue("四附着附着工字钢型号", "")
                        If index <> -1 Then .ComboBoxEdit2.Text = getdata(index)
                        index = FindValue("四附附着钢管外径", "")
                        If index <> -1 Then .TextEdit8.Text = getdata(index)
                        index = FindValue("四附附着钢管壁厚", "")
                        If index <> -1 Then .TextEdit7.Text = getdata(index)
                        index = FindValue("四附着预埋件", "")
                        ' Compared as a number, so a stored "1.0" also checks the box, while "0",
                        ' "" or "2" leave it unchecked.
                        If index <> -1 Then .CheckEdit3.Checked = (Val(getdata(index)) = 1)
                        index = FindValue("四附着风荷载设计值qsk", "")
                        If index <> -1 Then .PopupContainerEdit4.Text = getdata(index)
                        ' The layout sets the corner distances of B and C, so it goes first.
                        index = FindValue("四附着附着附着布置形式", "")
                        If index <> -1 Then .ComboBoxEdit4.SelectedIndex = Val(getdata(index))
                        ' All three layout groups are restored whatever layout is chosen, just as
                        ' all three were saved.
                        index = FindValue("四附着附着点1到塔吊的竖向距离b1", "")
                        If index <> -1 Then .TextEdit17.Text = getdata(index)
                        index = FindValue("四附着附着点1到塔吊的横向距离a1", "")
                        If index <> -1 Then .TextEdit18.Text = getdata(index)
                        index = FindValue("四附着附着点1到附着点2的距离a2", "")
                        If index <> -1 Then .TextEdit19.Text = getdata(index)
                        index = FindValue("四附附着点1到塔吊的竖向距离b1B", "")
                        If index <> -1 Then .TextEdit10.Text = getdata(index)
                        index = FindValue("四附附着点1到塔吊的横向距离a1B", "")
                        If index <> -1 Then .TextEdit11.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点2的距离a2B", "")
                        If index <> -1 Then .TextEdit12.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点3的距离a3B", "")
                        If index <> -1 Then .TextEdit13.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点4的距离a4B", "")
                        If index <> -1 Then .TextEdit14.Text = getdata(index)
                        index = FindValue("四附附着点1到塔吊的竖向距离b1C", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点2的距离a1C", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("四附附着点1到塔吊横向的距离a2C", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点3的距离a3C", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue("四附附着点1到附着点4的距离a4C", "")
                        If index <> -1 Then .TextEdit9.Text = getdata(index)
                        index = FindValue("附着点A横向距离", "")
                        If index <> -1 Then .TXA.Text = getdata(index)
                        index = FindValue("附着点A纵向距离", "")
                        If index <> -1 Then .TYA.Text = getdata(index)
                        index = FindValue("附着点B横向距离", "")
                        If index <> -1 Then .TXB.Text = getdata(index)
                        index = FindValue("附着点B纵向距离", "")
                        If index <> -1 Then .TYB.Text = getdata(index)
                        index = FindValue("附着点C横向距离", "")
                        If index <> -1 Then .TXC.Text = getdata(index)
                        index = FindValue("附着点C纵向距离", "")
                        If index <> -1 Then .TYC.Text = getdata(index)
                        index = FindValue("附着点D横向距离", "")
                        If index <> -1 Then .TXD.Text = getdata(index)
                        index = FindValue("附着点D纵向距离", "")
                        If index <> -1 Then .TYD.Text = getdata(index)
                        index = FindValue("附着点1横坐标", "")
                        If index <> -1 Then .Tx1.Text = getdata(index)
                        index = FindValue("附着点1纵坐标", "")
                        If index <> -1 Then .Ty1.Text = getdata(index)
                        index = FindValue("附着点2横坐标", "")
                        If index <> -1 Then .Tx2.Text = getdata(index)
                        index = FindValue("附着点2纵坐标", "")
                        If index <> -1 Then .Ty2.Text = getdata(index)
                        index = FindValue("附着点3横坐标", "")
                        If index <> -1 Then .Tx3.Text = getdata(index)
                        index = FindValue("附着点3纵坐标", "")
                        If index <> -1 Then .Ty3.Text = getdata(index)
                        index = FindValue("附着点4横坐标", "")
                        If index <> -1 Then .Tx4.Text = getdata(index)
                        index = FindValue("附着点4纵坐标", "")
                        If index <> -1 Then .Ty4.Text = getdata(index)
                        index = FindValue("附着点1与塔身绑扎点", "")
                        ' Only the positions come back; the 数值 texts saved with them are not read
                        ' here, so the shown text is whatever the list holds at that position.
                        If index <> -1 Then .Combo1.SelectedIndex = Val(getdata(index))
                        index = FindValue("附着点2与塔身绑扎点", "")
                        If index <> -1 Then .Combo2.SelectedIndex = Val(getdata(index))
                        index = FindValue("附着点3与塔身绑扎点", "")
                        If index <> -1 Then .Combo3.SelectedIndex = Val(getdata(index))
                        index = FindValue("附着点4与塔身绑扎点", "")
                        If index <> -1 Then .Combo4.SelectedIndex = Val(getdata(index))
                        ' The crane model fills in its own weight, height and moment, so it goes
                        ' before them.
                        index = FindValue("四附着塔吊型号", "")
                        If index <> -1 Then .TowerParam1.ComboBoxEdit2.Text = getdata(index)
                        index = FindValue("四附着塔吊高度", "")
                        If index <> -1 Then .TowerParam1.TextEdit3.Text = getdata(index)
                        index = FindValue("四附着附着塔吊边长C", "")
                        If index <> -1 Then .TowerParam1.TextEdit4.Text = getdata(index)
                        index = FindValue("四附着附着塔吊最大起重力矩", "")
                        If index <> -1 Then .TowerParam1.PopupContainerEdit1.Text = getdata(index)
                        index = FindValue("四附着承台塔身弯矩", "")
                        If index <> -1 Then .TowerParam1.PopupContainerEdit2.Text = getdata(index)
                        index = FindValue("四附着塔机自重标准值Fk1", "")
                        If index <> -1 Then .TowerParam1.TextEdit1.Text = getdata(index)
                        index = FindValue("塔吊规范基本风压4", "")
                        If index <> -1 Then .FrmWindPower_TD1.PopupContainerEdit3.Text = getdata(index)
                        index = FindValue("塔吊规范塔吊体形系数4", "")
                        If index <> -1 Then .FrmWindPower_TD1.TextEdit4.Text = getdata(index)
                        index = FindValue("塔吊规范风振系数4", "")
                        If index <> -1 Then .FrmWindPower_TD1.TextEdit11.Text = getdata(index)
                        index = FindValue("塔吊前后片桁架平均充实率4", "")
                        If index <> -1 Then .FrmWindPower_TD1.TextEdit1.Text = getdata(index)
                        index = FindValue("塔吊规范高度变化系数4", "")
                        If index <> -1 Then .FrmWindPower_TD1.TextEdit2.Text = getdata(index)
                        index = FindValue("塔吊规范工作状态下风振系数4", "")
                        If index <> -1 Then .FrmWindPower_TD1.TextEdit3.Text = getdata(index)
                    End If
                    ' Runs after either branch, in both directions, with the crane panel; on
                    ' loading it therefore runs only once the crane fields above have been set.
                    SetTowerLoads(blnToData, .TowerParam1)
                Case "FRMPEGSTEADY"
                    If blnToData Then
                        ' The pile form's single fields are saved as typed text; its tables and
                        ' their row counts are handled after this branch, by SetGridColumns, in
                        ' both directions.
                        SetValue("桩基础稳定性基坑开挖深度标高", .TextEdit1.Text, "")
                        SetValue("桩基础稳定性桩的入土深度", .TextEdit2.Text, "")
                        SetValue("桩基础稳定性稳定性计算安全系数", .TextEdit3.Text, "")
                        SetValue("桩基础稳定性侧壁重要系数", .TextEdit4.Text, "")
                        SetValue("桩基础稳定性桩直径", .TextEdit5.Text, "")
                        SetValue("桩基础稳定性桩与土接触点标高", .TextEdit6.Text, "")
                        SetValue("桩基础稳定性塔吊最大倾覆力矩", .TextEdit7.Text, "")
                        SetValue("桩基础稳定性水压标高", .TextEdit8.Text, "")
                        ' Saved by position like the attachment lists, and restored with Val at
                        ' the end of the load branch.
                        SetValue("桩基础稳定性主动土压力计算形式", .ComboBoxEdit1.SelectedIndex, "")
                    Else
                        index = FindValue("桩基础稳定性基坑开挖深度标高", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("桩基础稳定性桩的入土深度", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("桩基础稳定性稳定性计算安全系数", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue("桩基础稳定性侧壁重要系数", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("桩基础稳定性桩直径", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue("桩基础稳定性桩与土接触点标高", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue("桩基础稳定性塔吊最大倾覆力矩", "")
                        If index <> -1 Then .TextEdit7.Text = getdata(index)
                        index = FindValue("桩基础稳定性水压标高", "")
                        If index <> -1 Then .TextEdit8.Text = getdata(index)
                        index = FindValue("桩基础稳定性主动土压力计算形式", "")
                        If index <> -1 Then .ComboBoxEdit1.SelectedIndex = Val(getdata(index))
                    End If
                    ' The load, soil and support tables; their row counts (SpinEdit1, 2, 3) follow.
                    SetGridColumns(blnToData, .dt, .SpinEdit1, New String() {"桩基础稳定性序号", "桩基础稳定性类型", "桩基础稳定性面荷载", "桩基础稳定性距基坑边线距离", "桩基础稳定性宽度", "桩基础稳定性标高"})
                    SetGridColumns(blnToData, .dt_tu, .SpinEdit2, New String() {"桩基础稳定性土层类型", "桩基础稳定性高度", "桩基础稳定性重度", "桩基础稳定性内聚力", "桩基础稳定性内摩察角", "桩基础稳定性计算方法"})
                    ' This table's first key is "", so its column 0 is neither saved nor loaded;
                    ' on loading the row count comes from the 标高1 list, or from the 力 list when
                    ' 标高1 is not stored.
                    SetGridColumns(blnToData, .dt_zc, .SpinEdit3, New String() {"", "桩基础稳定性标高1", "桩基础稳定性力"})
            End Select
        End With
        ' Called for every form, matched or not, after the branches above and in both directions.
        SetOtherParam(blnToData, clsForm)
    End Sub

    ''' <summary>
    ''' A table of a form as one comma list a column, under strKeys (one a column, in order; ""
    ''' for a column no writer reads). On loading, the row count editor is set to the length of
    ''' the first stored list (which sizes the table) and the cells are filled from the lists.
    ''' </summary>
    Private Sub SetGridColumns(ByVal blnToData As Boolean, ByVal dt As DataTable, ByVal RowsControl As BaseEdit, ByVal strKeys() As String)
        ' i walks rows, j walks columns, and n holds the row count taken from the stored lists.
        Dim i As Integer, j As Integer, n As Integer
        Dim index As Integer
        Dim strList As String
        ' A form with no table gets nothing saved or loaded, and its row count control is left
        ' alone.
        If dt Is Nothing Then Exit Sub
        If blnToData Then
            ' Column j of the table pairs with strKeys(j) by position, so the keys must follow the
            ' table's column order and the table needs at least as many columns as there are keys.
            For j = 0 To strKeys.Length - 1
                ' An empty key skips its column entirely, so nothing is stored for it.
                If strKeys(j) <> "" Then
                    strList = ""
                    ' Example: three rows holding "1.5", " 2 " and an empty cell give "1.5,2,"; a
                    ' table with no rows saves an empty list.
                    For i = 0 To dt.Rows.Count - 1
                        If i > 0 Then strList = strList & ","
                        ' Cells go in row order, so on loading item i of every column's list lands
                        ' back in row i-1.
                        strList = strList & Trim(dt.Rows(i)(j).ToString())
                    Next
                    SetValue(strKeys(j), strList, "")
                End If
            Next
        Else
            n = 0
            ' Walks the keys from last to first, so the count kept is the one from the first
            ' non-empty stored key. Example: keys {"", "A", "B"} with A stored as "1,2,3" and B as
            ' "4,5": j=2 sets n to 2, then j=1 sets it to 3, so n ends as 3.
            For j = strKeys.Length - 1 To 0 Step -1
                index = FindValue(strKeys(j), "")
                If strKeys(j) <> "" AndAlso index <> -1 Then n = getNumStr(getdata(index), ",")
            Next
            ' With no stored list, or a count below 1, the table and its row count control are
            ' left untouched.
            If n < 1 Then Exit Sub
            ' Set before any cell is written, so that the rows the loop below fills are already
            ' there.
            RowsControl.Text = n
            For j = 0 To strKeys.Length - 1
                ' Same key check as above: an empty key or a list that is not stored leaves that
                ' column's cells as they were.
                index = FindValue(strKeys(j), "")
                If strKeys(j) <> "" AndAlso index <> -1 Then
                    ' Math.Min keeps the loop within the table's rows: with n = 3 but only 2 rows
                    ' in dt, the third item of each list is not written.
                    For i = 1 To Math.Min(n, dt.Rows.Count)
                        ' Item i of the list goes to row i-1, so items are counted from 1 and the
                        ' first row takes item 1.
                        dt.Rows(i - 1)(j) = GetSubStr(getdata(index), i, ",")
                    Next
                End If
            Next
        End If
    End Sub

End Module
