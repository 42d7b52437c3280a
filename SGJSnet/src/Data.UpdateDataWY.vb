' Copies cofferdam design inputs between an input form and a key-value store, in the direction a
' flag picks: form to store when it is True, store to form when it is False. The form comes in as
' Object and is told apart by its upper-cased Name, so its controls are reached by late binding
' and a missing control fails only at run time. Saving writes each control through SetValue under
' a fixed key. Loading looks each key up with FindValue and, when that gives -1, puts a fixed
' default into the control instead. Grids are stored as one key per column with the cells joined
' by commas, and are split back into rows on load, so save and load must agree on key names and
' column order.
Partial Module Data

    ''' <summary>
    ''' blnToData picks the direction and clsForm must be one of the three forms matched below; any
    ''' other Name falls through both Select blocks and nothing is read or written. Both branches
    ''' spell out the same key strings, so renaming a key on one side only leaves the saved value
    ''' unreachable, and load then falls back to the default.
    ''' </summary>
    Private Sub UpdateDataWY(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' In every grid loop below, i walks the columns and j walks the rows.
        Dim i, j As Integer
        ' Holds the position FindValue returns for a key; -1 means the key is absent, and each
        ' load step then writes its default.
        Dim myInt3 As Long
        ' The upper bound of 20 gives 21 slots. Slot i holds the key suffix for grid column i, and
        ' the list is refilled before each grid is handled.
        Dim myFields(20) As String '最多20字段
        ' On save, this builds the comma-joined text of one grid column. On load, it holds the
        ' stored text that is split back into rows.
        Dim strDBCode As String
        With clsForm
            If blnToData Then
                '从窗体控件获取参数数据
                Select Case UCase(.Name)
                    ' The match uses UCase of the form name, so a form named in any letter case
                    ' takes the same branch.
                    Case "FRMSINGLEBANPEG"
                        '** 地面标高 *****'
                        '-------------------------------------------------------------------------'
                        SetValue("地面标高", .TextEdit1.Text, "")
                        '-------------------------------------------------------------------------'
                        SetValue("桩种类", .ComboBoxEdit1.SelectedIndex, "")
                        ' Text boxes are saved as their raw Text, with no number parsing here, so
                        ' load gives back exactly what was typed.
                        SetValue("桩顶标高", .TextEdit2.Text, "")
                        '** 坑底标高 *****'
                        '-------------------------------------------------------------------------'
                        SetValue("坑底标高", .TextEdit3.Text, "")
                        '-------------------------------------------------------------------------'
                        SetValue("桩嵌固深度", .TextEdit4.Text, "")
                        ' 桩计算宽度 and the other text fields are saved in the same way, and the load
                        ' branch pairs each key with the same control.
                        SetValue("桩计算宽度", .TextEdit5.Text, "")
                        ' Spin counts are saved as their Text. The load branch restores them
                        ' before it fills the grids, from the same key names.
                        SetValue("荷载数量", .SpinEdit1.Text, "")
                        SetValue("土层数", .SpinEdit2.Text, "")
                        ' Saved as text like the other elevations; its load default is "-10.30".
                        SetValue("围堰内侧水位标高", .TextEdit6.Text, "")
                        SetValue("支点层数", .SpinEdit3.Text, "")
                        ' The check box is saved as 1 or 0. On load, only a stored value of
                        ' exactly 1 checks it again.
                        SetValue("是否考虑波浪力", IIf(.Wave_JSJ1.CheckEdit1.Checked, 1, 0), "")
                        ' The Wave_JSJ1 sub-control is saved under the same five key names in all
                        ' three forms, so those keys do not depend on which form wrote them.
                        SetValue("波浪长度", .Wave_JSJ1.TextEdit1.Text, "")
                        SetValue("波浪高", .Wave_JSJ1.TextEdit2.Text, "")
                        SetValue("波浪周期", .Wave_JSJ1.TextEdit3.Text, "")
                        SetValue("水的重度", .Wave_JSJ1.TextEdit4.Text, "")
                        ' The wind-speed combo is saved as its SelectedIndex, a position rather
                        ' than a label.
                        SetValue("水面上风速", .Wave_JSJ1.ComboBoxEdit1.SelectedIndex, "")
                        '*****************************************************************'
                        myFields(0) = "区域"
                        myFields(1) = "类型"
                        myFields(2) = "面荷载"
                        myFields(3) = "距基坑边线距离"
                        myFields(4) = "宽度"
                        myFields(5) = "标高"
                        ' One SetValue runs per column, so a grid with n columns writes n keys.
                        For i = 0 To .dt1.Columns.Count - 1
                            ' Cleared for each column, so no text from the previous column is
                            ' carried over.
                            strDBCode = ""
                            For j = 0 To .dt1.Rows.Count - 1
                                ' Blank cells are kept as empty slots, so every value comes back
                                ' in its own row. For example, cells "5.00", "", "7.00" are stored
                                ' as "5.00,,7.00". Cell text that contains a comma is split into
                                ' two cells on reload.
                                If (Trim(.dt1.Rows(j).Item(i).ToString) <> "") Then '不为空
                                    ' A value in the first row starts the string without a leading
                                    ' comma. If the first row is blank the string stays empty, and
                                    ' the next row's comma then marks the empty slot: cells "",
                                    ' "3.00" give ",3.00".
                                    If j = 0 Then
                                        strDBCode = .dt1.Rows(j).Item(i).ToString
                                    Else
                                        strDBCode = strDBCode & "," & .dt1.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    ' Trailing blanks keep their slot in the same way: cells
                                    ' "5.00", "" give "5.00,".
                                    strDBCode = strDBCode & ","
                                End If
                            Next
                            ' A grid with no rows saves an empty string for every column.
                            SetValue("荷载参数." & myFields(i), strDBCode, "")
                        Next
                        ' The soil grid dt2 has seven named columns; 水平抗力系数 is column 5 and 计算方法
                        ' is column 6. They are stored under the 土层参数. prefix.
                        myFields(0) = "土层"
                        myFields(1) = "高度"
                        myFields(2) = "重度"
                        myFields(3) = "内聚力"
                        myFields(4) = "内摩擦角"
                        myFields(5) = "水平抗力系数"
                        myFields(6) = "计算方法"
                        ' Same per-column joining as dt1, so a blank cell keeps its slot: "19.00",
                        ' "", "20.00" is stored as "19.00,,20.00".
                        For i = 0 To .dt2.Columns.Count - 1
                            strDBCode = ""
                            For j = 0 To .dt2.Rows.Count - 1
                                If (Trim(.dt2.Rows(j).Item(i).ToString) <> "") Then '不为空
                                    If j = 0 Then
                                        strDBCode = .dt2.Rows(j).Item(i).ToString
                                    Else
                                        strDBCode = strDBCode & "," & .dt2.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    strDBCode = strDBCode & ","
                                End If
                            Next
                            ' Each soil column becomes one key, for example 土层参数.重度 holds every
                            ' layer's unit weight joined by commas.
                            SetValue("土层参数." & myFields(i), strDBCode, "")
                        Next
                        '*****************************************************************'
                        myFields(0) = "序号"
                        myFields(1) = "标高"
                        myFields(2) = "入射角"
                        myFields(3) = "水平间距"
                        myFields(4) = "刚度"
                        myFields(5) = "预加力"
                        ' Joined column by column in the same way, with one key per column.
                        For i = 0 To .dt3.Columns.Count - 1
                            strDBCode = ""
                            For j = 0 To .dt3.Rows.Count - 1
                                If (Trim(.dt3.Rows(j).Item(i).ToString) <> "") Then '不为空
                                    If j = 0 Then
                                        strDBCode = .dt3.Rows(j).Item(i).ToString
                                    Else
                                        strDBCode = strDBCode & "," & .dt3.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    strDBCode = strDBCode & ","
                                End If
                            Next
                            SetValue("锚杆参数." & myFields(i), strDBCode, "")
                        Next
                        '***************************************************************
                    Case "FRMSOILROCK"
                        ' This form has no grids; it saves only single fields and the wave
                        ' settings.
                        SetValue("围堰顶部宽度", .TextEdit1.Text, "")
                        SetValue("围堰土堤高度", .TextEdit2.Text, "")
                        SetValue("围堰外侧水深", .TextEdit3.Text, "")
                        SetValue("围堰外侧坡角", .TextEdit4.Text, "")
                        SetValue("围堰内侧坡角", .TextEdit5.Text, "")
                        SetValue("围堰顶部均布荷载", .TextEdit6.Text, "")
                        ' Combo boxes are saved as SelectedIndex rather than text, so reordering a
                        ' combo's items changes the meaning of data already saved. Load puts the
                        ' number back through Val.
                        SetValue("围堰底面地基土类型", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("土类型", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("土重度", .TextEdit8.Text, "")
                        ' 内聚力 and 内摩擦角 here are bare keys, separate from the 土层参数.内聚力 style column
                        ' keys that the pile form writes.
                        SetValue("内聚力", .TextEdit7.Text, "")
                        SetValue("内摩擦角", .TextEdit9.Text, "")
                        ' The wave settings use the same five keys and the same 1/0 flag as in the
                        ' pile form.
                        SetValue("是否考虑波浪力", IIf(.Wave_JSJ1.CheckEdit1.Checked, 1, 0), "")
                        SetValue("波浪长度", .Wave_JSJ1.TextEdit1.Text, "")
                        SetValue("波浪高", .Wave_JSJ1.TextEdit2.Text, "")
                        SetValue("波浪周期", .Wave_JSJ1.TextEdit3.Text, "")
                        SetValue("水的重度", .Wave_JSJ1.TextEdit4.Text, "")
                        SetValue("水面上风速", .Wave_JSJ1.ComboBoxEdit1.SelectedIndex, "")
                    Case "FRMLIANHUANGECANG"
                        '************************************************************'
                        SetValue("钢板桩高度", .TextEdit1.Text, "")
                        SetValue("钢板桩埋深", .TextEdit2.Text, "")
                        SetValue("外侧水深", .TextEdit3.Text, "")
                        ' Like the other combos, the fill type is stored as a position, so the
                        ' item order in ComboBoxEdit3 is part of the stored format.
                        SetValue("填土类型", .ComboBoxEdit3.SelectedIndex, "")
                        SetValue("格仓内土柱平均重度", .TextEdit7.Text, "")
                        SetValue("填土内摩擦角", .TextEdit6.Text, "")
                        SetValue("围堰内水位标高", .TextEdit5.Text, "")
                        SetValue("顶部均布荷载", .TextEdit4.Text, "")
                        SetValue("围堰地面地基类型", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("地基土层数", .SpinEdit1.Text, "")
                        ' The design-method combo is saved by index as well; load restores it with
                        ' Val and defaults to index 0.
                        SetValue("连环格仓式防水围堰设计方法", .ComboBoxEdit1.SelectedIndex, "")
                        '************************************************************'
                        SetValue("连环格仓式防水围堰类型", .ComboBoxEdit4.SelectedIndex, "")
                        SetValue("格仓半径", .TextEdit8.Text, "")
                        SetValue("连接格仓半径", .TextEdit9.Text, "")
                        SetValue("夹角", .TextEdit10.Text, "")
                        ' 格仓宽 comes from TextEdit14 and sits before TextEdit11. The load branch
                        ' uses the same key-to-control pairing, so both sides must change
                        ' together.
                        SetValue("格仓宽", .TextEdit14.Text, "")
                        SetValue("格墙单元长", .TextEdit11.Text, "")
                        SetValue("圆心水平偏移", .TextEdit12.Text, "")
                        SetValue("圆心竖向偏移", .TextEdit13.Text, "")
                        SetValue("是否考虑波浪力", IIf(.Wave_JSJ1.CheckEdit1.Checked, 1, 0), "")
                        SetValue("波浪长度", .Wave_JSJ1.TextEdit1.Text, "")
                        SetValue("波浪高", .Wave_JSJ1.TextEdit2.Text, "")
                        SetValue("波浪周期", .Wave_JSJ1.TextEdit3.Text, "")
                        SetValue("水的重度", .Wave_JSJ1.TextEdit4.Text, "")
                        SetValue("水面上风速", .Wave_JSJ1.ComboBoxEdit1.SelectedIndex, "")

                        '*****************************************************************'
                        myFields(0) = "土层"
                        myFields(1) = "高度"
                        myFields(2) = "重度"
                        myFields(3) = "内聚力"
                        myFields(4) = "内摩擦角"
                        myFields(5) = "计算方法"
                        ' Same storage rule as the other tables: cells are joined with commas and
                        ' blank cells are kept as empty slots.
                        For i = 0 To .dt.Columns.Count - 1
                            strDBCode = ""
                            For j = 0 To .dt.Rows.Count - 1
                                If (Trim(.dt.Rows(j).Item(i).ToString) <> "") Then '不为空
                                    If j = 0 Then
                                        strDBCode = .dt.Rows(j).Item(i).ToString
                                    Else
                                        strDBCode = strDBCode & "," & .dt.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    strDBCode = strDBCode & ","
                                End If
                            Next
                            ' For example, column 1 with heights "2.00", "3.00" is written as
                            ' 土层参数00.高度 = "2.00,3.00".
                            SetValue("土层参数00." & myFields(i), strDBCode, "")
                        Next
                        '****************************************************************'
                End Select
            Else
                '****************************************************************'
                Select Case UCase(.Name)
                    ' Load side for the pile form: the single fields first, then the three grids.
                    Case "FRMSINGLEBANPEG"
                        ' Each single field follows one pattern: look up the key, copy the stored
                        ' text back into the control, or write the default text when FindValue
                        ' gives -1.
                        myInt3 = FindValue("地面标高", "")
                        If myInt3 <> -1 Then
                            .TextEdit1.Text = getdata(myInt3)
                        Else
                            .TextEdit1.Text = "0"
                        End If
                        myInt3 = FindValue("桩种类", "")
                        If myInt3 <> -1 Then
                            ' Val turns the stored index text back into a number. Text that Val
                            ' cannot read gives 0, which selects the first item.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            ' With no saved value, the combo starts at its first item.
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("桩顶标高", "")
                        If myInt3 <> -1 Then
                            .TextEdit2.Text = getdata(myInt3)
                        Else
                            .TextEdit2.Text = "7.00"
                        End If
                        myInt3 = FindValue("坑底标高", "")
                        If myInt3 <> -1 Then
                            .TextEdit3.Text = getdata(myInt3)
                        Else
                            .TextEdit3.Text = "-9.30"
                        End If
                        myInt3 = FindValue("桩嵌固深度", "")
                        If myInt3 <> -1 Then
                            .TextEdit4.Text = getdata(myInt3)
                        Else
                            .TextEdit4.Text = "5.70"
                        End If
                        myInt3 = FindValue("桩计算宽度", "")
                        If myInt3 <> -1 Then
                            .TextEdit5.Text = getdata(myInt3)
                        Else
                            .TextEdit5.Text = "1.18"
                        End If
                        myInt3 = FindValue("荷载数量", "")
                        If myInt3 <> -1 Then
                            ' The load count is restored before dt1 is filled; the grid loops
                            ' below do not read it.
                            .SpinEdit1.Text = getdata(myInt3)
                        Else
                            .SpinEdit1.Text = "2"
                        End If
                        myInt3 = FindValue("土层数", "")
                        If myInt3 <> -1 Then
                            .SpinEdit2.Text = getdata(myInt3)
                        Else
                            .SpinEdit2.Text = "4"
                        End If
                        myInt3 = FindValue("围堰内侧水位标高", "")
                        If myInt3 <> -1 Then
                            .TextEdit6.Text = getdata(myInt3)
                        Else
                            .TextEdit6.Text = "-10.30"
                        End If
                        myInt3 = FindValue("支点层数", "")
                        If myInt3 <> -1 Then
                            .SpinEdit3.Text = getdata(myInt3)
                        Else
                            .SpinEdit3.Text = "2"
                        End If
                        '*********************************************'
                        myInt3 = FindValue("是否考虑波浪力", "")
                        If myInt3 <> -1 Then
                            ' Only a stored 1 checks the box; 0, blank or any other number leaves
                            ' it unchecked.
                            .Wave_JSJ1.CheckEdit1.Checked = IIf(Val(getdata(myInt3)) = 1, True, False)
                        Else
                            .Wave_JSJ1.CheckEdit1.Checked = False
                        End If
                        myInt3 = FindValue("波浪长度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit1.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit1.Text = "10.00"
                        End If
                        myInt3 = FindValue("波浪高", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit2.Text = getdata(myInt3)
                        Else
                            ' The default wave height here is "1.00", while the other two forms
                            ' default it to "1.50".
                            .Wave_JSJ1.TextEdit2.Text = "1.00"
                        End If
                        myInt3 = FindValue("波浪周期", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit3.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit3.Text = "2.00"
                        End If
                        myInt3 = FindValue("水的重度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit4.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit4.Text = "9.80"
                        End If
                        myInt3 = FindValue("水面上风速", "")
                        If myInt3 <> -1 Then
                            ' The wind combo is restored by index through Val, the same way as the
                            ' other combos.
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = 0
                        End If
                        '*****************************************************************'
                        myFields(0) = "区域"
                        myFields(1) = "类型"
                        myFields(2) = "面荷载"
                        myFields(3) = "距基坑边线距离"
                        myFields(4) = "宽度"
                        myFields(5) = "标高"
                        For i = 0 To .dt1.Columns.Count - 1
                            ' Each column is looked up on its own, so some columns can come from
                            ' saved data while others get defaults.
                            myInt3 = FindValue("荷载参数." & myFields(i), "")
                            If myInt3 <> -1 Then
                                strDBCode = getdata(myInt3)
                                '松散层,该层工程性质略差，水平抗力系数取5.00*10^4kN/m4;淤泥质土,该层工程性质较好,水平抗力系数取16.00*10^4kN/m4;粗砾砂,该层工程性质良好，水平抗力系数取35000.00*10^4kN/m4
                                For j = 1 To mdlPublic.getNumStr(strDBCode, ",")
                                    .dt1.Rows(j - 1).Item(i) = mdlPublic.GetSubStr(strDBCode, j, ",")
                                Next
                            Else
                                ' With no stored column, every existing row of that column gets
                                ' the same default.
                                For j = 0 To .dt1.Rows.Count - 1
                                    If i = 0 Then .dt1.Rows(j).Item(i) = "主动区"
                                    If i = 1 Then .dt1.Rows(j).Item(i) = "满布"
                                    ' A face load of "20.00" is written to every row.
                                    If i = 2 Then .dt1.Rows(j).Item(i) = "20.00"
                                    ' The full-width "－－" placeholder is not blank after Trim. It
                                    ' is saved and restored like any value.
                                    If i = 3 Then .dt1.Rows(j).Item(i) = "－－"
                                    If i = 4 Then .dt1.Rows(j).Item(i) = "－－"
                                    ' The defaults are text with two decimals, the same form the
                                    ' save branch writes back.
                                    If i = 5 Then .dt1.Rows(j).Item(i) = "0.00"
                                Next
                            End If
                        Next
                        '***************************************************************'
                        myFields(0) = "土层"
                        myFields(1) = "高度"
                        myFields(2) = "重度"
                        myFields(3) = "内聚力"
                        myFields(4) = "内摩擦角"
                        myFields(5) = "水平抗力系数"
                        myFields(6) = "计算方法"
                        For i = 0 To .dt2.Columns.Count - 1
                            myInt3 = FindValue("土层参数." & myFields(i), "")
                            If myInt3 <> -1 Then
                                strDBCode = getdata(myInt3)
                                ' The stored soil columns are split back into rows in the same way
                                ' as dt1.
                                For j = 1 To mdlPublic.getNumStr(strDBCode, ",")
                                    .dt2.Rows(j - 1).Item(i) = mdlPublic.GetSubStr(strDBCode, j, ",")
                                Next
                            Else
                                For j = 0 To .dt2.Rows.Count - 1
                                    ' Row 0 is a water layer with placeholder cells, and every
                                    ' later row gets the same fill values. A three-row grid gets
                                    ' 水层, 填土, 填土 in column 0 and 9.80, 19.00, 19.00 in column 2.
                                    If i = 0 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "水层", "填土")
                                    If i = 1 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "5.00", "5.00")
                                    If i = 2 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "9.80", "19.00")
                                    If i = 3 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "－－", "16.00")
                                    If i = 4 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "－－", "27.00")
                                    ' Row 0 gets the "－－" placeholder; the other rows get
                                    ' "35000.00".
                                    If i = 5 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "－－", "35000.00")
                                    If i = 6 Then .dt2.Rows(j).Item(i) = IIf(j = 0, "－－", "水土合算")
                                Next
                            End If
                        Next
                        ' The support suffixes are set before the grid loop reads them.
                        myFields(0) = "序号"
                        myFields(1) = "标高"
                        myFields(2) = "入射角"
                        myFields(3) = "水平间距"
                        myFields(4) = "刚度"
                        myFields(5) = "预加力"
                        '*****************************************************************'
                        For i = 0 To .dt3.Columns.Count - 1
                            myInt3 = FindValue("锚杆参数." & myFields(i), "")
                            If myInt3 <> -1 Then
                                strDBCode = getdata(myInt3)
                                ' The support columns are split back into rows in the same way.
                                For j = 1 To mdlPublic.getNumStr(strDBCode, ",")
                                    .dt3.Rows(j - 1).Item(i) = mdlPublic.GetSubStr(strDBCode, j, ",")
                                Next
                            Else
                                For j = 0 To .dt3.Rows.Count - 1
                                    ' 序号 defaults to 1, 2, 3 from j+1. This column and 标高 are
                                    ' written as numbers, and the rest as text.
                                    If i = 0 Then .dt3.Rows(j).Item(i) = j + 1
                                    ' The default elevation steps down by 3 per row: row 0 gets
                                    ' 1-3 = -2, row 1 gets 1-6 = -5, and row 2 gets -8.
                                    If i = 1 Then .dt3.Rows(j).Item(i) = 1 - (j + 1) * 3
                                    If i = 2 Then .dt3.Rows(j).Item(i) = "15.00"
                                    If i = 3 Then .dt3.Rows(j).Item(i) = "1500.00"
                                    If i = 4 Then .dt3.Rows(j).Item(i) = "11000.00"
                                    If i = 5 Then .dt3.Rows(j).Item(i) = "0.00"
                                Next
                            End If
                        Next
                        '***************************************************************'
                    Case "FRMSOILROCK"
                        ' Load side for the embankment form; it has no grids, so only single
                        ' fields and wave settings are restored.
                        myInt3 = FindValue("围堰顶部宽度", "")
                        If myInt3 <> -1 Then
                            .TextEdit1.Text = getdata(myInt3)
                        Else
                            .TextEdit1.Text = "3.00"
                        End If
                        myInt3 = FindValue("围堰土堤高度", "")
                        If myInt3 <> -1 Then
                            .TextEdit2.Text = getdata(myInt3)
                        Else
                            .TextEdit2.Text = "12.00"
                        End If
                        myInt3 = FindValue("围堰外侧水深", "")
                        If myInt3 <> -1 Then
                            .TextEdit3.Text = getdata(myInt3)
                        Else
                            .TextEdit3.Text = "9.00"
                        End If
                        myInt3 = FindValue("围堰外侧坡角", "")
                        If myInt3 <> -1 Then
                            .TextEdit4.Text = getdata(myInt3)
                        Else
                            .TextEdit4.Text = "40.00"
                        End If
                        myInt3 = FindValue("围堰内侧坡角", "")
                        If myInt3 <> -1 Then
                            .TextEdit5.Text = getdata(myInt3)
                        Else
                            .TextEdit5.Text = "50.00"
                        End If
                        myInt3 = FindValue("围堰顶部均布荷载", "")
                        If myInt3 <> -1 Then
                            .TextEdit6.Text = getdata(myInt3)
                        Else
                            .TextEdit6.Text = "10.00"
                        End If
                        myInt3 = FindValue("围堰底面地基土类型", "")
                        If myInt3 <> -1 Then
                            ' The foundation-soil combo is restored by index and falls back to
                            ' index 0.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("土类型", "")
                        If myInt3 <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("土重度", "")
                        If myInt3 <> -1 Then
                            ' TextEdit8 is read under 土重度 and TextEdit7 under 内聚力, the same
                            ' pairing as on save.
                            .TextEdit8.Text = getdata(myInt3)
                        Else
                            .TextEdit8.Text = "19.00"
                        End If
                        myInt3 = FindValue("内聚力", "")
                        If myInt3 <> -1 Then
                            .TextEdit7.Text = getdata(myInt3)
                        Else
                            .TextEdit7.Text = "16.00"
                        End If
                        myInt3 = FindValue("内摩擦角", "")
                        If myInt3 <> -1 Then
                            .TextEdit9.Text = getdata(myInt3)
                        Else
                            .TextEdit9.Text = "27.00"
                        End If
                        myInt3 = FindValue("是否考虑波浪力", "")
                        If myInt3 <> -1 Then
                            ' As in the other forms, only a stored 1 turns wave force on.
                            .Wave_JSJ1.CheckEdit1.Checked = IIf(Val(getdata(myInt3)) = 1, True, False)
                        Else
                            .Wave_JSJ1.CheckEdit1.Checked = False
                        End If
                        myInt3 = FindValue("波浪长度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit1.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit1.Text = "10.00"
                        End If
                        myInt3 = FindValue("波浪高", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit2.Text = getdata(myInt3)
                        Else
                            ' The default wave height is "1.50" in this form.
                            .Wave_JSJ1.TextEdit2.Text = "1.50"
                        End If
                        myInt3 = FindValue("波浪周期", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit3.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit3.Text = "2.00"
                        End If
                        myInt3 = FindValue("水的重度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit4.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit4.Text = "9.80"
                        End If
                        myInt3 = FindValue("水面上风速", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = 0
                        End If
                    Case "FRMLIANHUANGECANG"
                        ' Load side for the linked-cell form: single fields, cell geometry, wave
                        ' settings, then the dt soil grid.
                        myInt3 = FindValue("钢板桩高度", "")
                        If myInt3 <> -1 Then
                            .TextEdit1.Text = getdata(myInt3)
                        Else
                            .TextEdit1.Text = "5.00"
                        End If
                        myInt3 = FindValue("钢板桩埋深", "")
                        If myInt3 <> -1 Then
                            .TextEdit2.Text = getdata(myInt3)
                        Else
                            .TextEdit2.Text = "1.00"
                        End If
                        myInt3 = FindValue("外侧水深", "")
                        If myInt3 <> -1 Then
                            .TextEdit3.Text = getdata(myInt3)
                        Else
                            .TextEdit3.Text = "1.50"
                        End If
                        myInt3 = FindValue("格仓内土柱平均重度", "")
                        If myInt3 <> -1 Then
                            ' TextEdit7 holds 格仓内土柱平均重度, matching the save pairing; its default is
                            ' "1.00".
                            .TextEdit7.Text = getdata(myInt3)
                        Else
                            .TextEdit7.Text = "1.00"
                        End If
                        '粘性土、粉质土、砂土、车渣土,
                        myInt3 = FindValue("填土类型", "")
                        If myInt3 <> -1 Then
                            ' The fill type comes back by index; a missing key selects item 0.
                            .ComboBoxEdit3.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit3.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("填土内摩擦角", "")
                        If myInt3 <> -1 Then
                            .TextEdit6.Text = getdata(myInt3)
                        Else
                            .TextEdit6.Text = "32.00"
                        End If
                        myInt3 = FindValue("围堰内水位标高", "")
                        If myInt3 <> -1 Then
                            .TextEdit5.Text = getdata(myInt3)
                        Else
                            .TextEdit5.Text = "0.00"
                        End If
                        myInt3 = FindValue("顶部均布荷载", "")
                        If myInt3 <> -1 Then
                            .TextEdit4.Text = getdata(myInt3)
                        Else
                            .TextEdit4.Text = "0.00"
                        End If
                        myInt3 = FindValue("围堰地面地基类型", "")
                        If myInt3 <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("地基土层数", "")
                        If myInt3 <> -1 Then
                            ' The layer count is restored as SpinEdit text. The dt loop below does
                            ' not read it and writes only to rows that already exist.
                            .SpinEdit1.Text = getdata(myInt3)
                        Else
                            .SpinEdit1.Text = "2"
                        End If
                        myInt3 = FindValue("连环格仓式防水围堰设计方法", "")
                        If myInt3 <> -1 Then
                            ' The design method is restored by index through Val; with no saved
                            ' value it is index 0.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        '********************************************************'
                        myInt3 = FindValue("连环格仓式防水围堰类型", "")
                        If myInt3 <> -1 Then
                            ' The cell type is restored by index in the same way.
                            .ComboBoxEdit4.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .ComboBoxEdit4.SelectedIndex = 0
                        End If
                        myInt3 = FindValue("格仓半径", "")
                        If myInt3 <> -1 Then
                            .TextEdit8.Text = getdata(myInt3)
                        Else
                            .TextEdit8.Text = "2.00"
                        End If
                        myInt3 = FindValue("连接格仓半径", "")
                        If myInt3 <> -1 Then
                            .TextEdit9.Text = getdata(myInt3)
                        Else
                            .TextEdit9.Text = "1.00"
                        End If
                        myInt3 = FindValue("夹角", "")
                        If myInt3 <> -1 Then
                            .TextEdit10.Text = getdata(myInt3)
                        Else
                            .TextEdit10.Text = "40.00"
                        End If
                        myInt3 = FindValue("格仓宽", "")
                        If myInt3 <> -1 Then
                            ' TextEdit14 again holds 格仓宽 here, matching the save pairing.
                            .TextEdit14.Text = getdata(myInt3)
                        Else
                            .TextEdit14.Text = "0.50"
                        End If
                        myInt3 = FindValue("格墙单元长", "")
                        If myInt3 <> -1 Then
                            .TextEdit11.Text = getdata(myInt3)
                        Else
                            .TextEdit11.Text = "2.00"
                        End If
                        myInt3 = FindValue("圆心水平偏移", "")
                        If myInt3 <> -1 Then
                            .TextEdit12.Text = getdata(myInt3)
                        Else
                            .TextEdit12.Text = "0.10"
                        End If
                        myInt3 = FindValue("圆心竖向偏移", "")
                        If myInt3 <> -1 Then
                            .TextEdit13.Text = getdata(myInt3)
                        Else
                            .TextEdit13.Text = "0.10"
                        End If
                        myInt3 = FindValue("是否考虑波浪力", "")
                        If myInt3 <> -1 Then
                            ' The wave flag and the four wave texts follow the same rules as in
                            ' the other two forms.
                            .Wave_JSJ1.CheckEdit1.Checked = IIf(Val(getdata(myInt3)) = 1, True, False)
                        Else
                            .Wave_JSJ1.CheckEdit1.Checked = False
                        End If
                        myInt3 = FindValue("波浪长度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit1.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit1.Text = "10.00"
                        End If
                        myInt3 = FindValue("波浪高", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit2.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit2.Text = "1.50"
                        End If
                        myInt3 = FindValue("波浪周期", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit3.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit3.Text = "2.00"
                        End If
                        myInt3 = FindValue("水的重度", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.TextEdit4.Text = getdata(myInt3)
                        Else
                            .Wave_JSJ1.TextEdit4.Text = "9.80"
                        End If
                        myInt3 = FindValue("水面上风速", "")
                        If myInt3 <> -1 Then
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = Val(getdata(myInt3))
                        Else
                            .Wave_JSJ1.ComboBoxEdit1.SelectedIndex = 0
                        End If
                        '*************************************************************'
                        '*****************************************************************'
                        myFields(0) = "土层"
                        myFields(1) = "高度"
                        myFields(2) = "重度"
                        myFields(3) = "内聚力"
                        myFields(4) = "内摩擦角"
                        myFields(5) = "计算方法"
                        For i = 0 To .dt.Columns.Count - 1
                            ' Reads the 00-prefixed keys, so the pile form's soil data is never
                            ' loaded into this grid.
                            myInt3 = FindValue("土层参数00." & myFields(i), "")
                            If myInt3 <> -1 Then
                                strDBCode = getdata(myInt3)
                                For j = 1 To mdlPublic.getNumStr(strDBCode, ",")
                                    ' Stored pieces fill rows from row 0 onward, and the grid must
                                    ' already have enough rows for them.
                                    .dt.Rows(j - 1).Item(i) = mdlPublic.GetSubStr(strDBCode, j, ",")
                                Next
                            Else
                                ' With no stored column, every row gets the same fill-layer value;
                                ' this grid has no water-layer first row.
                                For j = 0 To .dt.Rows.Count - 1
                                    If i = 0 Then .dt.Rows(j).Item(i) = "填土"
                                    If i = 1 Then .dt.Rows(j).Item(i) = "2.00"
                                    ' The default unit weight is "38.00" for every row.
                                    If i = 2 Then .dt.Rows(j).Item(i) = "38.00"
                                    If i = 3 Then .dt.Rows(j).Item(i) = "16.00"
                                    If i = 4 Then .dt.Rows(j).Item(i) = "27.00"
                                    If i = 5 Then .dt.Rows(j).Item(i) = "水土合算"
                                Next
                            End If
                        Next
                        '****************************************************************'
                End Select
            End If
        End With
    End Sub

End Module
