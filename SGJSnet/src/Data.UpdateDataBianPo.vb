Imports TXTextControl
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList

Partial Module Data
    ''' <summary>
    ''' Copies one slope form's inputs to or from the project store. When blnToData is True every
    ''' field is saved; when False each field gets its stored value, or a default if its key is
    ''' absent. clsForm is late bound, so a renamed control is only caught at run time.
    ''' </summary>
    Private Sub UpdateDataBianPo(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' In the table loops, i walks the columns of the form's dt and j walks its rows. The save
        ' loops count j from 0 to match row indexes, while the load loops count j from 1 to match
        ' piece numbers.
        Dim i As Integer, j As Integer
        ' ICol holds the position FindValue returns for one key. It is compared with -1, passed to
        ' getdata, and overwritten by the next lookup.
        Dim ICol As Long
        ' The array has 21 slots. Only the first three or nine are set, depending on the form.
        Dim TmpName(20) As String
        ' On save, d collects one column's cells joined by commas. On load, it holds the stored
        ' string that is split back into cells.
        Dim d As String
        ' The With block covers both branches, so every member written with a leading dot,
        ' including .Name and .dt, is looked up on clsForm at run time.
        With clsForm
            If blnToData Then
                ' The form name is compared upper-cased, and a form that matches no case is left
                ' untouched. The numeric suffixes 1 to 4 on the keys keep each form's values apart
                ' from the others. Renaming a key makes older projects load that field's default.
                Select Case UCase(.Name)
                    ' FRMBIANPOLINE is the only case whose keys have no numeric suffix. It is also
                    ' the only form that stores the crack distance B, the horizontal load Q and
                    ' the water height hw.
                    Case "FRMBIANPOLINE"
                        ' Combo boxes store the selected index, not the item text. Reordering or
                        ' inserting items in a combo changes the meaning of values already saved.
                        SetValue("边坡土体类型", .ComboBoxEdit1.SelectedIndex, "")
                        ' TextEdit1 to TextEdit6 hold unit weight, cohesion, friction angle,
                        ' height, slope angle and top load, in that order. The break, anchor and
                        ' line forms map them the same way, and the load branch uses the same
                        ' mapping.
                        SetValue("边坡土体重度", .TextEdit1.Text, "")
                        SetValue("边坡土体内聚力", .TextEdit2.Text, "")
                        SetValue("土体内摩擦角", .TextEdit3.Text, "")
                        SetValue("边坡高度", .TextEdit4.Text, "")
                        SetValue("边坡斜面倾角", .TextEdit5.Text, "")
                        SetValue("边坡顶部均布荷载", .TextEdit6.Text, "")
                        SetValue("坡顶至裂隙长度B", .TextEdit7.Text, "")
                        SetValue("滑体水平荷载Q", .TextEdit8.Text, "")
                        SetValue("裂隙充水高度hw", .TextEdit9.Text, "")
                        ' ComboBoxEdit2 is the safety class on every form that has it, and it is
                        ' saved by index like the soil type.
                        SetValue("边坡工程安全等级", .ComboBoxEdit2.SelectedIndex, "")

                    ' The circle form reaches its controls by index, Combo1(0) to Combo1(2) and
                    ' Text1(0) to Text1(5). The load branch uses the same index for each key, so
                    ' index and key must change together.
                    Case "FRMBIANPOCIRCLE"
                        SetValue("边坡土体类型1", .Combo1(0).SelectedIndex, "")
                        ' Text1(0) to Text1(5) hold the same six soil and geometry quantities that
                        ' TextEdit1 to TextEdit6 hold on the line form, under keys ending in 1.
                        SetValue("边坡土体重度1", .Text1(0).Text, "")
                        SetValue("边坡土体内聚力1", .Text1(1).Text, "")
                        SetValue("土体内摩擦角1", .Text1(2).Text, "")
                        SetValue("边坡高度1", .Text1(3).Text, "")
                        SetValue("边坡斜面倾角1", .Text1(4).Text, "")
                        SetValue("边坡顶部均布荷载1", .Text1(5).Text, "")
                        SetValue("边坡工程安全等级1", .Combo1(1).SelectedIndex, "")
                        ' The stability method is stored only for the circle and break forms,
                        ' under 稳定性分析方法1 and 稳定性分析方法2.
                        SetValue("稳定性分析方法1", .Combo1(2).SelectedIndex, "")

                    ' The break form saves the same scalar inputs as the circle form, plus the
                    ' slip-surface count and the slip-surface table.
                    Case "FRMBIANPOBREAK"
                        SetValue("边坡土体类型2", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("边坡土体重度2", .TextEdit1.Text, "")
                        SetValue("边坡土体内聚力2", .TextEdit2.Text, "")
                        SetValue("土体内摩擦角2", .TextEdit3.Text, "")
                        SetValue("边坡高度2", .TextEdit4.Text, "")
                        SetValue("边坡斜面倾角2", .TextEdit5.Text, "")
                        SetValue("边坡顶部均布荷载2", .TextEdit6.Text, "")
                        SetValue("边坡工程安全等级2", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("稳定性分析方法2", .ComboBoxEdit3.SelectedIndex, "")
                        ' The spin editor's Text is saved, not its numeric Value.
                        SetValue("边坡滑动面个数", .SpinEdit1.Text, "")

                        ' TmpName(i) names dt column i. The load branch repeats this list, and
                        ' both lists must stay in the same order or values land in the wrong
                        ' column.
                        TmpName(0) = "序号"
                        TmpName(1) = "滑动面倾角"
                        TmpName(2) = "土条宽度"

                        ' Joins the cells of a column with commas. Blank cells are kept as empty
                        ' slots, so a column 45.00, blank, 30.00 is saved as "45.00,,30.00" and
                        ' reloads into rows 1 and 3. A cell that itself contains a comma reloads as
                        ' two cells.
                        For i = 0 To .dt.Columns.Count - 1
                            ' d is reset for each column, so each key receives exactly one
                            ' column's values.
                            d = ""
                            ' Rows are visited from 0 upward, so the pieces in d follow row order.
                            ' Reordering dt before saving changes which piece returns to which
                            ' row.
                            For j = 0 To .dt.Rows.Count - 1
                                ' Trim is used only for the blank test. A non-blank cell is
                                ' appended through ToString without trimming, so its surrounding
                                ' spaces are stored. A null cell gives an empty string and counts
                                ' as blank.
                                If Trim(.dt.Rows(j).Item(i).ToString) <> "" Then
                                    ' The first row never adds a leading comma. For the column "",
                                    ' "30.00", row 0 adds nothing and row 1 adds "," and "30.00",
                                    ' so d is ",30.00", which still has two pieces.
                                    If j = 0 Then
                                        d = .dt.Rows(j).Item(i).ToString
                                    Else
                                        d = d & "," & .dt.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    ' A blank row after the first adds only the separator. For
                                    ' "45.00", "", "", d becomes "45.00", then "45.00,", then
                                    ' "45.00,,", which gives three slots for three rows. With no
                                    ' rows at all, d stays empty and is saved that way.
                                    d = d & ","
                                End If
                            Next
                            ' The key is the prefix plus TmpName(i). Names are set only for the
                            ' leading columns, so any later column would save under the bare
                            ' prefix, and its values would be shared with every other such column.
                            SetValue("滑动面参数." & TmpName(i), d, "")
                        Next
                    ' The anchor form adds the anchor count, support type, importance factor, the
                    ' two bond strengths and a nine-column table to the soil inputs.
                    Case "FRMBIANPOMAOGAN"
                        '预应力锚杆参数
                        SetValue("边坡土体类型3", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("边坡土体重度3", .TextEdit1.Text, "")
                        SetValue("边坡土体内聚力3", .TextEdit2.Text, "")
                        SetValue("土体内摩擦角3", .TextEdit3.Text, "")
                        SetValue("边坡高度3", .TextEdit4.Text, "")
                        SetValue("边坡斜面倾角3", .TextEdit5.Text, "")
                        SetValue("边坡顶部均布荷载3", .TextEdit6.Text, "")
                        SetValue("边坡工程安全等级3", .ComboBoxEdit2.SelectedIndex, "")
                        ' The anchor count is saved from the spin editor's Text, the same way as
                        ' the slip-surface count.
                        SetValue("边坡锚杆个数3", .SpinEdit1.Text, "")
                        SetValue("边坡锚杆支护类型3", .ComboBoxEdit3.SelectedIndex, "")
                        SetValue("边坡工程重要性系数3", .TextEdit7.Text, "")
                        ' The ButtonEdit values are saved from their Text, exactly like a plain
                        ' text box.
                        SetValue("地层与锚固体粘结强度3", .ButtonEdit1.Text, "")
                        SetValue("钢筋与锚固砂浆间粘结强度3", .ButtonEdit2.Text, "")

                        ' These nine columns are the prestressed-anchor table layout. The list on
                        ' load must match it in this order.
                        TmpName(0) = "序号"
                        ' Column 1 here is the horizontal tension, which is why the two anchor
                        ' tables differ in the order of everything after the serial number.
                        TmpName(1) = "水平拉力计算值"
                        TmpName(2) = "标高"
                        TmpName(3) = "钻孔直径"
                        TmpName(4) = "入射角"
                        TmpName(5) = "水平间距"
                        TmpName(6) = "杆体材料"
                        TmpName(7) = "杆体直径"
                        TmpName(8) = "安全系数"

                        ' This join is the same as the slip-surface join; only the key prefix
                        ' differs. There are three copies of the join and three of the split, and
                        ' they must stay alike.
                        For i = 0 To .dt.Columns.Count - 1
                            d = ""
                            For j = 0 To .dt.Rows.Count - 1
                                If Trim(.dt.Rows(j).Item(i).ToString) <> "" Then
                                    If j = 0 Then
                                        d = .dt.Rows(j).Item(i).ToString
                                    Else
                                        d = d & "," & .dt.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    d = d & ","
                                End If
                            Next
                            ' With nine names set, columns 0 to 8 each get their own key under the
                            ' 预应力锚杆参数 prefix.
                            SetValue("预应力锚杆参数." & TmpName(i), d, "")
                        Next

                    ' The rock form's keys use 岩体 where the soil forms use 土体, and it has no soil
                    ' cohesion or friction fields. The only cohesion and friction it stores belong
                    ' to the unstable block further down.
                    Case "FRMBIANPOMAOPEN"
                        SetValue("边坡岩体类型4", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("边坡岩体重度4", .TextEdit1.Text, "")
                        SetValue("岩体边坡高度4", .TextEdit2.Text, "")
                        SetValue("边坡斜面倾角4", .TextEdit3.Text, "")
                        ' The lateral rock pressure exists only on this form, and its load default
                        ' is 20.00.
                        SetValue("岩石侧向压力合力水平分力标准值4", .TextEdit4.Text, "")
                        SetValue("坡顶均布荷载4", .TextEdit5.Text, "")
                        SetValue("边坡工程重要性系数4", .TextEdit6.Text, "")
                        SetValue("边坡工程安全等级4", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("边坡锚杆支护类型4", .ComboBoxEdit3.SelectedIndex, "")
                        SetValue("地层与锚固体粘结强度4", .ButtonEdit1.Text, "")
                        SetValue("钢筋与锚固砂浆间粘结强度4", .ButtonEdit2.Text, "")
                        ' The anchor count is saved last among the scalars here, but after
                        ' 钢筋与锚固砂浆间粘结强度 on the prestressed form as well. Position does not matter,
                        ' because each key stands alone.
                        SetValue("边坡锚杆个数4", .SpinEdit1.Text, "")

                        ' The column layout differs from the prestressed-anchor table. 水平拉力计算值 is
                        ' absent and 垂直间距 is added, and the load branch must use this same order.
                        TmpName(0) = "序号"
                        TmpName(1) = "标高"
                        TmpName(2) = "钻孔直径"
                        TmpName(3) = "入射角"
                        TmpName(4) = "水平间距"
                        TmpName(5) = "垂直间距"
                        TmpName(6) = "杆体材料"
                        TmpName(7) = "杆体直径"
                        TmpName(8) = "安全系数"

                        ' The table is saved between the scalars and the unstable-block fields.
                        ' Each value has its own key, so this placement has no effect on load.
                        For i = 0 To .dt.Columns.Count - 1
                            d = ""
                            For j = 0 To .dt.Rows.Count - 1
                                If Trim(.dt.Rows(j).Item(i).ToString) <> "" Then
                                    If j = 0 Then
                                        d = .dt.Rows(j).Item(i).ToString
                                    Else
                                        d = d & "," & .dt.Rows(j).Item(i).ToString
                                    End If
                                ElseIf j > 0 Then
                                    d = d & ","
                                End If
                            Next

                            ' The 岩石锚喷锚杆参数 prefix keeps shared column names such as 标高 apart from
                            ' the prestressed table's keys.
                            SetValue("岩石锚喷锚杆参数." & TmpName(i), d, "")
                        Next

                        ' The check state is stored as 1 or 0, which matches the test on load.
                        SetValue("是否存在局部不稳定块体4", IIf(.CheckEdit1.Checked = True, 1, 0), "")
                        ' The block inputs use controls whose numbers do not follow the key order:
                        ' slip area is TextEdit11, exposed perimeter TextEdit12 and cohesion
                        ' TextEdit10. The load branch uses the same mapping.
                        SetValue("不稳定块体的自重4", .TextEdit7.Text, "")
                        SetValue("滑移面面积4", .TextEdit11.Text, "")
                        SetValue("不稳定块体滑移面倾角4", .TextEdit8.Text, "")
                        ' ComboBoxEdit4 holds the shotcrete grade and is stored by index like the
                        ' other combo boxes.
                        SetValue("喷射混凝土强度等级4", .ComboBoxEdit4.SelectedIndex, "")
                        SetValue("滑移面的内摩擦角4", .TextEdit9.Text, "")
                        SetValue("不稳定块体露出的周边长度4", .TextEdit12.Text, "")
                        SetValue("滑移面的粘聚力4", .TextEdit10.Text, "")
                        ' All the block fields are saved whether or not CheckEdit1 is checked.
                        SetValue("喷层厚度4", .TextEdit13.Text, "")


                End Select
            Else
                ' The stored text is written back as it is, so a stored empty string stays empty
                ' and does not fall back to the default.
                Select Case UCase(.Name)
                    ' Each field follows one pattern: look up the key, use the stored text if it
                    ' is found, and otherwise write the default.
                    Case "FRMBIANPOLINE"
                        ' FindValue returning -1 is treated as "not stored" and leads to the
                        ' default.
                        ICol = FindValue("边坡土体类型", "")
                        If ICol <> -1 Then
                            ' Val turns a non-numeric stored value into 0, which selects the first
                            ' item.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(ICol))
                        Else
                            ' With no stored soil or rock type, the first item is selected, and
                            ' every form uses this same default.
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ICol = FindValue("边坡土体重度", "")
                        If ICol <> -1 Then
                            .TextEdit1.Text = getdata(ICol)
                        Else
                            ' Text defaults are written with two decimals and no unit. The value
                            ' that is saved is whatever text the user leaves.
                            .TextEdit1.Text = "19.00"
                        End If
                        ' With an empty store, the six soil fields read 19.00, 20.00, 37.00,
                        ' 20.00, 50.00 and 12.00. The circle, break and anchor forms use the same
                        ' six defaults.
                        ICol = FindValue("边坡土体内聚力", "")
                        If ICol <> -1 Then
                            .TextEdit2.Text = getdata(ICol)
                        Else
                            .TextEdit2.Text = "20.00"
                        End If
                        ICol = FindValue("土体内摩擦角", "")
                        If ICol <> -1 Then
                            .TextEdit3.Text = getdata(ICol)
                        Else
                            .TextEdit3.Text = "37.00"
                        End If

                        ICol = FindValue("边坡高度", "")
                        If ICol <> -1 Then
                            .TextEdit4.Text = getdata(ICol)
                        Else
                            .TextEdit4.Text = "20.00"
                        End If
                        ICol = FindValue("边坡斜面倾角", "")
                        If ICol <> -1 Then
                            .TextEdit5.Text = getdata(ICol)
                        Else
                            .TextEdit5.Text = "50.00"
                        End If
                        ICol = FindValue("边坡顶部均布荷载", "")
                        If ICol <> -1 Then
                            .TextEdit6.Text = getdata(ICol)
                        Else
                            .TextEdit6.Text = "12.00"
                        End If
                        ICol = FindValue("坡顶至裂隙长度B", "")
                        If ICol <> -1 Then
                            .TextEdit7.Text = getdata(ICol)
                        Else
                            ' B defaults to 3.00, while Q and hw below both default to 0.00.
                            .TextEdit7.Text = "3.00"
                        End If
                        ICol = FindValue("滑体水平荷载Q", "")
                        If ICol <> -1 Then
                            .TextEdit8.Text = getdata(ICol)
                        Else
                            .TextEdit8.Text = "0.00"
                        End If
                        ICol = FindValue("裂隙充水高度hw", "")
                        If ICol <> -1 Then
                            .TextEdit9.Text = getdata(ICol)
                        Else
                            .TextEdit9.Text = "0.00"
                        End If
                        ' The safety class is restored by index, so a stored "2" selects the same
                        ' third item as the default.
                        ICol = FindValue("边坡工程安全等级", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(ICol))
                        Else
                            ' With no stored value the third safety class item is selected. The
                            ' same index is used on every form.
                            .ComboBoxEdit2.SelectedIndex = 2
                        End If
                    ' The circle load mirrors the circle save control by control, using the same
                    ' Combo1 and Text1 indexes.
                    Case "FRMBIANPOCIRCLE"
                        ICol = FindValue("边坡土体类型1", "")
                        If ICol <> -1 Then
                            .Combo1(0).SelectedIndex = Val(getdata(ICol))
                        Else
                            .Combo1(0).SelectedIndex = 0
                        End If
                        ICol = FindValue("边坡土体重度1", "")
                        If ICol <> -1 Then
                            .Text1(0).Text = getdata(ICol)
                        Else
                            .Text1(0).Text = "19.00"
                        End If
                        ICol = FindValue("边坡土体内聚力1", "")
                        If ICol <> -1 Then
                            .Text1(1).Text = getdata(ICol)
                        Else
                            .Text1(1).Text = "20.00"
                        End If
                        ICol = FindValue("土体内摩擦角1", "")
                        If ICol <> -1 Then
                            .Text1(2).Text = getdata(ICol)
                        Else
                            .Text1(2).Text = "37.00"
                        End If
                        ICol = FindValue("边坡高度1", "")
                        If ICol <> -1 Then
                            .Text1(3).Text = getdata(ICol)
                        Else
                            .Text1(3).Text = "20.00"
                        End If
                        ICol = FindValue("边坡斜面倾角1", "")
                        If ICol <> -1 Then
                            .Text1(4).Text = getdata(ICol)
                        Else
                            .Text1(4).Text = "50.00"
                        End If
                        ICol = FindValue("边坡顶部均布荷载1", "")
                        If ICol <> -1 Then
                            .Text1(5).Text = getdata(ICol)
                        Else
                            .Text1(5).Text = "12.00"
                        End If
                        ICol = FindValue("边坡工程安全等级1", "")
                        If ICol <> -1 Then
                            .Combo1(1).SelectedIndex = Val(getdata(ICol))
                        Else
                            .Combo1(1).SelectedIndex = 2
                        End If
                        ' The stability method defaults to the first item, just as it does on the
                        ' break form.
                        ICol = FindValue("稳定性分析方法1", "")
                        If ICol <> -1 Then
                            .Combo1(2).SelectedIndex = Val(getdata(ICol))
                        Else
                            .Combo1(2).SelectedIndex = 0
                        End If

                    ' The scalar fields come first, then the slip-surface count, then the table.
                    ' The table loop works with dt's current size and never changes it.
                    Case "FRMBIANPOBREAK"
                        ICol = FindValue("边坡土体类型2", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ICol = FindValue("边坡土体重度2", "")
                        If ICol <> -1 Then
                            .TextEdit1.Text = getdata(ICol)
                        Else
                            .TextEdit1.Text = "19.00"
                        End If
                        ICol = FindValue("边坡土体内聚力2", "")
                        If ICol <> -1 Then
                            .TextEdit2.Text = getdata(ICol)
                        Else
                            .TextEdit2.Text = "20.00"
                        End If
                        ICol = FindValue("土体内摩擦角2", "")
                        If ICol <> -1 Then
                            .TextEdit3.Text = getdata(ICol)
                        Else
                            .TextEdit3.Text = "37.00"
                        End If

                        ICol = FindValue("边坡高度2", "")

                        If ICol <> -1 Then
                            .TextEdit4.Text = getdata(ICol)
                        Else
                            .TextEdit4.Text = "20.00"
                        End If
                        ICol = FindValue("边坡斜面倾角2", "")
                        If ICol <> -1 Then
                            .TextEdit5.Text = getdata(ICol)
                        Else
                            .TextEdit5.Text = "50.00"
                        End If
                        ICol = FindValue("边坡顶部均布荷载2", "")
                        If ICol <> -1 Then
                            .TextEdit6.Text = getdata(ICol)
                        Else
                            .TextEdit6.Text = "12.00"
                        End If
                        ICol = FindValue("边坡工程安全等级2", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 2
                        End If
                        ICol = FindValue("稳定性分析方法2", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit3.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit3.SelectedIndex = 0
                        End If
                        ' Unlike this form's other keys, this one has no 2 suffix, and the save
                        ' branch spells it the same way.
                        ICol = FindValue("边坡滑动面个数", "")

                        If ICol <> -1 Then
                            ' The slope count is stored as the spin editor's text and restored
                            ' before the table is filled.
                            .SpinEdit1.Text = getdata(ICol)
                        Else
                            .SpinEdit1.Text = "2"
                        End If


                        ' A name spelled differently here from the save list would look up a key
                        ' that was never written, and that column would fall back to its defaults.
                        TmpName(0) = "序号"
                        TmpName(1) = "滑动面倾角"
                        TmpName(2) = "土条宽度"

                        ' The column count of dt drives the loop, so dt needs no more columns than
                        ' TmpName has names.
                        For i = 0 To .dt.Columns.Count - 1
                            ' When a key is missing, only columns 0 to 2 receive defaults, and any
                            ' later column keeps the cells it already has.
                            ICol = FindValue("滑动面参数." & TmpName(i), "")
                            If ICol <> -1 Then
                                d = getdata(ICol)
                                ' Piece j goes into row j-1, so dt must already have at least as
                                ' many rows as stored pieces. Rows past the last piece keep what
                                ' they held, and the stored row count is not applied to dt here.
                                For j = 1 To mdlPublic.getNumStr(d, ",")
                                    .dt.Rows(j - 1).Item(i) = GetSubStr(d, j, ",")
                                Next
                            Else
                                ' Defaults are written only when the key is missing. A stored
                                ' column with fewer values than rows is not padded with defaults.
                                For j = 0 To .dt.Rows.Count - 1
                                    ' For three rows and no stored table, column 0 gets 1, 2 and
                                    ' 3, column 1 gets "45.00" in each row, and column 2 gets
                                    ' "10.00".
                                    If i = 0 Then
                                        ' With no stored data, the serial column is renumbered
                                        ' from 1.
                                        .dt.Rows(j).Item(i) = j + 1
                                    End If
                                    If i = 1 Then
                                        .dt.Rows(j).Item(i) = "45.00"
                                    End If
                                    If i = 2 Then
                                        .dt.Rows(j).Item(i) = "10.00"
                                    End If

                                Next
                            End If
                        Next

                    ' The anchor form restores its scalars, the anchor count and the support type,
                    ' and then the nine-column table.
                    Case "FRMBIANPOMAOGAN"
                        '预应力锚杆参数
                        ICol = FindValue("边坡土体类型3", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ICol = FindValue("边坡土体重度3", "")
                        If ICol <> -1 Then
                            .TextEdit1.Text = getdata(ICol)
                        Else
                            .TextEdit1.Text = "19.00"
                        End If
                        ICol = FindValue("边坡土体内聚力3", "")
                        If ICol <> -1 Then
                            .TextEdit2.Text = getdata(ICol)
                        Else
                            .TextEdit2.Text = "20.00"
                        End If
                        ICol = FindValue("土体内摩擦角3", "")
                        If ICol <> -1 Then
                            .TextEdit3.Text = getdata(ICol)
                        Else
                            .TextEdit3.Text = "37.00"
                        End If
                        ICol = FindValue("边坡高度3", "")
                        If ICol <> -1 Then
                            .TextEdit4.Text = getdata(ICol)
                        Else
                            .TextEdit4.Text = "20.00"
                        End If
                        ICol = FindValue("边坡斜面倾角3", "")
                        If ICol <> -1 Then
                            .TextEdit5.Text = getdata(ICol)
                        Else
                            .TextEdit5.Text = "50.00"
                        End If
                        ICol = FindValue("边坡顶部均布荷载3", "")
                        If ICol <> -1 Then
                            .TextEdit6.Text = getdata(ICol)
                        Else
                            .TextEdit6.Text = "12.00"
                        End If
                        ICol = FindValue("边坡工程安全等级3", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 2
                        End If
                        ICol = FindValue("边坡工程重要性系数3", "")
                        If ICol <> -1 Then
                            .TextEdit7.Text = getdata(ICol)
                        Else
                            ' The importance factor defaults to 1.00 here and on the rock form.
                            .TextEdit7.Text = "1.00"
                        End If
                        ICol = FindValue("地层与锚固体粘结强度3", "")
                        If ICol <> -1 Then
                            .ButtonEdit1.Text = getdata(ICol)
                        Else
                            ' The bond-strength defaults are 50.00 and 2400.00 for the two
                            ' ButtonEdit fields, the same on both anchor forms.
                            .ButtonEdit1.Text = "50.00"
                        End If
                        ICol = FindValue("钢筋与锚固砂浆间粘结强度3", "")
                        If ICol <> -1 Then
                            .ButtonEdit2.Text = getdata(ICol)
                        Else
                            .ButtonEdit2.Text = "2400.00"
                        End If
                        ICol = FindValue("边坡锚杆个数3", "")
                        ' A missing anchor count defaults to 2. That is also the default slope
                        ' count on the slope break form.
                        If ICol <> -1 Then
                            .SpinEdit1.Text = getdata(ICol)
                        Else
                            .SpinEdit1.Text = "2"
                        End If
                        ICol = FindValue("边坡锚杆支护类型3", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit3.SelectedIndex = Val(getdata(ICol))
                        Else
                            ' With no stored support type, the first item is selected on both
                            ' anchor forms.
                            .ComboBoxEdit3.SelectedIndex = 0
                        End If

                        ' This must match the save list for this form item by item.
                        TmpName(0) = "序号"
                        TmpName(1) = "水平拉力计算值"
                        TmpName(2) = "标高"
                        TmpName(3) = "钻孔直径"
                        TmpName(4) = "入射角"
                        TmpName(5) = "水平间距"
                        TmpName(6) = "杆体材料"
                        TmpName(7) = "杆体直径"
                        TmpName(8) = "安全系数"

                        ' Each column is restored on its own, so a project that stored some
                        ' columns but not others mixes stored values with defaults.
                        For i = 0 To .dt.Columns.Count - 1
                            ' The key is the prefix followed by the column's name, built the same
                            ' way as on save.
                            ICol = FindValue("预应力锚杆参数." & TmpName(i), "")
                            If ICol <> -1 Then
                                d = getdata(ICol)
                                For j = 1 To mdlPublic.getNumStr(d, ",")
                                    .dt.Rows(j - 1).Item(i) = GetSubStr(d, j, ",")
                                Next
                            Else
                                ' These defaults are stored as text, except the serial number,
                                ' which is stored as an integer.
                                For j = 0 To .dt.Rows.Count - 1
                                    ' For row 0 with no stored table, columns 0 to 8 get 1,
                                    ' "15.00", "2.00", "0.15", "15.00", "0.50", "HRB335", "8" and
                                    ' "1.3". Row 1 differs only in column 0, which becomes 2.
                                    If i = 0 Then
                                        .dt.Rows(j).Item(i) = j + 1
                                    End If
                                    If i = 1 Then
                                        .dt.Rows(j).Item(i) = "15.00"
                                    End If
                                    If i = 2 Then
                                        .dt.Rows(j).Item(i) = "2.00"
                                    End If
                                    If i = 3 Then
                                        .dt.Rows(j).Item(i) = "0.15"
                                    End If
                                    If i = 4 Then
                                        .dt.Rows(j).Item(i) = "15.00"
                                    End If
                                    If i = 5 Then
                                        .dt.Rows(j).Item(i) = "0.50"
                                    End If
                                    If i = 6 Then
                                        ' The bar material default is text rather than a number,
                                        ' and the bar diameter "8" and factor "1.3" have fewer
                                        ' decimals than the other defaults.
                                        .dt.Rows(j).Item(i) = "HRB335"
                                    End If
                                    If i = 7 Then
                                        .dt.Rows(j).Item(i) = "8"
                                    End If
                                    If i = 8 Then
                                        .dt.Rows(j).Item(i) = "1.3"
                                    End If

                                Next
                            End If
                        Next

                    ' The rock form restores its scalars, then the table, then the unstable-block
                    ' check box and its fields.
                    Case "FRMBIANPOMAOPEN"
                        ICol = FindValue("边坡岩体类型4", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ICol = FindValue("边坡岩体重度4", "")
                        If ICol <> -1 Then
                            .TextEdit1.Text = getdata(ICol)
                        Else
                            .TextEdit1.Text = "19.00"
                        End If
                        ICol = FindValue("岩体边坡高度4", "")
                        If ICol <> -1 Then
                            .TextEdit2.Text = getdata(ICol)
                        Else
                            .TextEdit2.Text = "20.00"
                        End If
                        ICol = FindValue("边坡斜面倾角4", "")
                        If ICol <> -1 Then
                            .TextEdit3.Text = getdata(ICol)
                        Else
                            .TextEdit3.Text = "50.00"
                        End If
                        ICol = FindValue("岩石侧向压力合力水平分力标准值4", "")
                        If ICol <> -1 Then
                            .TextEdit4.Text = getdata(ICol)
                        Else
                            .TextEdit4.Text = "20.00"
                        End If
                        ICol = FindValue("坡顶均布荷载4", "")
                        If ICol <> -1 Then
                            .TextEdit5.Text = getdata(ICol)
                        Else
                            ' The top load defaults to 10.00 here, compared with 12.00 on the soil
                            ' forms.
                            .TextEdit5.Text = "10.00"
                        End If
                        ICol = FindValue("边坡工程重要性系数4", "")
                        If ICol <> -1 Then
                            .TextEdit6.Text = getdata(ICol)
                        Else
                            .TextEdit6.Text = "1.00"
                        End If
                        ICol = FindValue("边坡工程安全等级4", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 2
                        End If
                        ICol = FindValue("边坡锚杆支护类型4", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit3.SelectedIndex = Val(getdata(ICol))
                        Else
                            .ComboBoxEdit3.SelectedIndex = 0
                        End If
                        ICol = FindValue("地层与锚固体粘结强度4", "")
                        If ICol <> -1 Then
                            .ButtonEdit1.Text = getdata(ICol)
                        Else
                            .ButtonEdit1.Text = "50.00"
                        End If
                        ICol = FindValue("钢筋与锚固砂浆间粘结强度4", "")
                        If ICol <> -1 Then
                            .ButtonEdit2.Text = getdata(ICol)
                        Else
                            .ButtonEdit2.Text = "2400.00"
                        End If
                        ICol = FindValue("边坡锚杆个数4", "")
                        If ICol <> -1 Then
                            .SpinEdit1.Text = getdata(ICol)
                        Else
                            .SpinEdit1.Text = "2"
                        End If


                        ' This must match the save list for this form item by item.
                        TmpName(0) = "序号"
                        TmpName(1) = "标高"
                        TmpName(2) = "钻孔直径"
                        TmpName(3) = "入射角"
                        TmpName(4) = "水平间距"
                        TmpName(5) = "垂直间距"
                        TmpName(6) = "杆体材料"
                        TmpName(7) = "杆体直径"
                        TmpName(8) = "安全系数"


                        ' This uses the same per-column restore as the prestressed-anchor table,
                        ' under the 岩石锚喷锚杆参数 prefix.
                        For i = 0 To .dt.Columns.Count - 1
                            ' The key is built from the rock prefix and the column name, exactly
                            ' as in this form's save loop.
                            ICol = FindValue("岩石锚喷锚杆参数." & TmpName(i), "")
                            If ICol <> -1 Then
                                d = getdata(ICol)
                                For j = 1 To mdlPublic.getNumStr(d, ",")
                                    .dt.Rows(j - 1).Item(i) = GetSubStr(d, j, ",")
                                Next
                            Else
                                ' This table has no horizontal tension column, so every default
                                ' sits one column earlier than in the prestressed-anchor table.
                                ' For example, 2.00 is in column 1 here and in column 2 there.
                                For j = 0 To .dt.Rows.Count - 1
                                    If i = 0 Then
                                        .dt.Rows(j).Item(i) = j + 1
                                    End If
                                    If i = 1 Then
                                        .dt.Rows(j).Item(i) = "2.00"
                                    End If
                                    If i = 2 Then
                                        .dt.Rows(j).Item(i) = "0.15"
                                    End If
                                    If i = 3 Then
                                        .dt.Rows(j).Item(i) = "15.00"
                                    End If
                                    If i = 4 Then
                                        .dt.Rows(j).Item(i) = "0.50"
                                    End If
                                    ' Columns 4 and 5, horizontal and vertical spacing, both
                                    ' default to "0.50".
                                    If i = 5 Then
                                        .dt.Rows(j).Item(i) = "0.50"
                                    End If
                                    If i = 6 Then
                                        .dt.Rows(j).Item(i) = "HRB335"
                                    End If
                                    If i = 7 Then
                                        .dt.Rows(j).Item(i) = "8"
                                    End If
                                    If i = 8 Then
                                        .dt.Rows(j).Item(i) = "1.3"
                                    End If
                                Next
                            End If
                        Next


                        ICol = FindValue("是否存在局部不稳定块体4", "")
                        If ICol <> -1 Then
                            ' Only a stored value of exactly 1 checks the box. Any other stored
                            ' value, including text, leaves it unchecked.
                            .CheckEdit1.Checked = IIf(Val(getdata(ICol)) = 1, True, False)
                        Else
                            ' With no stored value the local unstable block check starts switched
                            ' on, so the block fields below are filled with defaults too.
                            .CheckEdit1.Checked = True
                        End If
                        ' The block fields are filled from the store or from defaults, whatever
                        ' state the check box ends up in.
                        ICol = FindValue("不稳定块体的自重4", "")
                        If ICol <> -1 Then
                            .TextEdit7.Text = getdata(ICol)
                        Else
                            .TextEdit7.Text = "50.00"
                        End If
                        ICol = FindValue("滑移面面积4", "")
                        If ICol <> -1 Then
                            .TextEdit11.Text = getdata(ICol)
                        Else
                            .TextEdit11.Text = "4.00"
                        End If
                        ' The block defaults are a weight of 50.00, a slip area of 4.00 and a slip
                        ' angle of 40.00, read into TextEdit7, TextEdit11 and TextEdit8.
                        ICol = FindValue("不稳定块体滑移面倾角4", "")
                        If ICol <> -1 Then
                            .TextEdit8.Text = getdata(ICol)
                        Else
                            .TextEdit8.Text = "40.00"
                        End If
                        ICol = FindValue("喷射混凝土强度等级4", "")
                        If ICol <> -1 Then
                            .ComboBoxEdit4.SelectedIndex = Val(getdata(ICol))
                        Else
                            ' The string "0" is converted to index 0 at run time through late
                            ' binding.
                            .ComboBoxEdit4.SelectedIndex = "0"
                        End If

                        ' The slip-surface friction angle defaults to 30.00, and the cohesion
                        ' further down defaults to 19.00.
                        ICol = FindValue("滑移面的内摩擦角4", "")
                        If ICol <> -1 Then
                            .TextEdit9.Text = getdata(ICol)
                        Else
                            .TextEdit9.Text = "30.00"
                        End If
                        ICol = FindValue("不稳定块体露出的周边长度4", "")
                        If ICol <> -1 Then
                            .TextEdit12.Text = getdata(ICol)
                        Else
                            .TextEdit12.Text = "15.00"
                        End If
                        ICol = FindValue("滑移面的粘聚力4", "")
                        If ICol <> -1 Then
                            .TextEdit10.Text = getdata(ICol)
                        Else
                            .TextEdit10.Text = "19.00"
                        End If
                        ' The shotcrete thickness defaults to 20.00.
                        ICol = FindValue("喷层厚度4", "")
                        If ICol <> -1 Then
                            .TextEdit13.Text = getdata(ICol)
                        Else
                            .TextEdit13.Text = "20.00"
                        End If

                End Select
            End If

        End With
    End Sub

End Module
