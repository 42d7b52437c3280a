Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports UniteText.UniteText
Imports SGJSnet.HWJS


Partial Module Data

    ''' <summary>
    ''' Copies the hoist-foundation inputs between the form and project data: blnToData True writes
    ''' form to data, False fills the form from data. Only a form named FRMLIFT is handled, matched
    ''' case-insensitively through UCase; any other form leaves both sides unchanged.
    ''' </summary>
    Private Sub UpdateData2015(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' lngTemp holds the position FindValue returns for one key until the getdata read that
        ' follows it. The variable is reused for every field and is read only right after it is
        ' set, so no value carries over from one field to the next.
        Dim lngTemp As Long
        If blnToData Then
            ' Name is read from clsForm at run time and upper-cased, so "frmLift" and "FrmLift"
            ' both reach the FRMLIFT case. A form with any other name matches no case in either
            ' branch, so nothing is written and nothing is read.
            Select Case UCase(clsForm.Name)
                ' Each key is the field's Chinese name written as a literal, so save and load
                ' agree only while both branches spell it the same way. Every key saved here
                ' without the s suffix has a matching read in the load branch.
                Case "FRMLIFT"
                    ' clsForm is typed Object, so every control here is resolved at run time.
                    ' Renaming a control on the form fails only when this line runs, not at build
                    ' time.
                    With clsForm
                        ' Text values are stored as the raw strings in the editors, with no
                        ' parsing. "60" and "60.00" are therefore stored differently, and each
                        ' reloads exactly as typed.
                        SetValue("施工电梯型号", .TextEdit1.Text, "")
                        ' Each combo box is saved twice: its SelectedIndex under the plain key and
                        ' its display text under the same key with "s" appended. Reading back
                        ' restores from the index key only.
                        SetValue("轿厢类型", .ComboBoxEdit3.SelectedIndex, "")
                        ' Text is the caption shown at save time. If the item list changes later,
                        ' the stored text and the stored index can name different entries.
                        SetValue("轿厢类型s", .ComboBoxEdit3.Text, "")
                        ' The three section fields are TextEdit2 to TextEdit4, followed by
                        ' TextEdit5 for the cage. The load branch maps each key to the same
                        ' control, so swapping controls means changing both branches.
                        SetValue("电梯总高度", .TextEdit2.Text, "")
                        SetValue("标准节长度", .TextEdit3.Text, "")
                        SetValue("标准节重量", .TextEdit4.Text, "")
                        SetValue("轿厢自重", .TextEdit5.Text, "")

                        ' TextEdit6 is not touched by either branch, so the counterweight keys go
                        ' straight from TextEdit5 to TextEdit7.
                        SetValue("对重重量", .TextEdit7.Text, "")
                        SetValue("其他配重", .TextEdit8.Text, "")
                        SetValue("电梯轿厢载重", .TextEdit9.Text, "")
                        ' A DevExpress ComboBoxEdit reports SelectedIndex -1 when nothing is
                        ' selected. That -1 is stored as it is, and Val gives -1 back on load, so
                        ' an empty selection stays empty.
                        SetValue("施工电梯安置位置", .ComboBoxEdit1.SelectedIndex, "")
                        SetValue("施工电梯安置位置s", .ComboBoxEdit1.Text, "")
                        SetValue("导轨架长", .TextEdit11.Text, "")
                        SetValue("导轨架宽", .TextEdit15.Text, "")
                        SetValue("施工荷载", .TextEdit18.Text, "")
                        SetValue("施工电梯动力系数", .TextEdit19.Text, "")
                        ' The save order does not follow the control numbers: TextEdit31 and
                        ' TextEdit30 come before TextEdit10. The order has no effect on load,
                        ' because each key is looked up on its own.
                        SetValue("安全系数", .TextEdit31.Text, "")
                        SetValue("底笼重量", .TextEdit30.Text, "")
                        SetValue("基础长度", .TextEdit10.Text, "")
                        ' Late-bound member lookup in Visual Basic ignores case, so .text reaches
                        ' the same Text property as .Text on the other lines.
                        SetValue("基础宽度", .TextEdit12.text, "")

                        SetValue("基础高度", .TextEdit13.Text, "")
                        ' The foundation grade and the slab grade come from two separate combo
                        ' boxes, ComboBoxEdit2 and ComboBoxEdit4. Each has its own key, so
                        ' changing one list's items affects only that key's stored indexes.
                        SetValue("基础混凝土强度等级", .ComboBoxEdit2.SelectedIndex, "")
                        SetValue("基础混凝土强度等级s", .ComboBoxEdit2.Text, "")
                        SetValue("地基承载力标准值", .TextEdit14.Text, "")
                        SetValue("地基承载力降低系数", .TextEdit24.Text, "")
                        ' The slab length, width and thickness map to TextEdit23, TextEdit22 and
                        ' TextEdit21, in falling control order. The load branch uses the same
                        ' pairs.
                        SetValue("楼板长", .TextEdit23.Text, "")
                        SetValue("楼板宽", .TextEdit22.Text, "")
                        SetValue("楼板厚", .TextEdit21.Text, "")
                        SetValue("楼板混凝土强度等级", .ComboBoxEdit4.SelectedIndex, "")
                        SetValue("楼板混凝土强度等级s", .ComboBoxEdit4.Text, "")
                        ' The check box is stored as 1 or 0 rather than True/False, so it reads
                        ' back through Val the same way as the combo indexes.
                        SetValue("施工电梯基础下是否有梁", IIf(.CheckEdit1.Checked, 1, 0), "")
                        ' This s key stores CheckEdit1's Text, which is its caption rather than
                        ' its checked state. The state itself goes under the plain key as 1 or 0.
                        SetValue("施工电梯基础下是否有梁s", .CheckEdit1.Text, "")
                        ' The second check box is stored only as 1 or 0 and has no s companion
                        ' key.
                        SetValue("是否增加施工电梯基础自重", IIf(.CheckEdit2.Checked, 1, 0), "")

                        ' The stirrup leg count is stored as text like the dimensions, and its
                        ' load default "2" has no decimals.
                        SetValue("箍筋肢数", .TextEdit20.Text, "")
                        SetValue("梁高", .TextEdit26.Text, "")
                        SetValue("梁宽", .TextEdit25.Text, "")
                        ' The three floor-slab foundation sizes come last. Their place in this
                        ' list has no effect, since load finds each one by key.
                        SetValue("楼板基础长度", .TextEdit16.Text, "")
                        SetValue("楼板基础宽度", .TextEdit17.Text, "")
                        SetValue("楼板基础高度", .TextEdit27.Text, "")
                    End With
            End Select
        Else
            ' The load branch reads keys in its own order, not the save order. A store that holds
            ' only some keys shows stored values for those keys and defaults for all the others.
            Select Case UCase(clsForm.Name)
                Case "FRMLIFT"
                    With clsForm
                        ' FindValue returns -1 when the key is absent. In that case the standard
                        ' default is shown instead, so a project saved before a key existed still
                        ' opens with every field filled.
                        lngTemp = FindValue("施工电梯型号", "")
                        If lngTemp <> -1 Then
                            ' getdata returns the value stored at the found position, and it goes
                            ' into the text box without any conversion.
                            .TextEdit1.Text = getdata(lngTemp)
                        Else
                            ' The model default is the only text default on this form that is not
                            ' a number.
                            .TextEdit1.Text = "SCD200/200J"
                        End If
                        lngTemp = FindValue("施工电梯安置位置", "")
                        If lngTemp <> -1 Then
                            ' The stored index is applied by position. Reordering or inserting
                            ' items in this combo box changes what older saved projects select.
                            ' Val turns an empty or non-numeric stored value into 0, which selects
                            ' the first item.
                            .ComboBoxEdit1.SelectedIndex = Val(getdata(lngTemp))
                        Else
                            ' With no stored placement, the first item is selected.
                            .ComboBoxEdit1.SelectedIndex = 0
                        End If
                        ' 轿厢类型 is restored after the placement combo, although it was saved before
                        ' it. Each key is looked up separately, so the swapped order changes
                        ' neither stored value.
                        lngTemp = FindValue("轿厢类型", "")
                        If lngTemp <> -1 Then
                            .ComboBoxEdit3.SelectedIndex = Val(getdata(lngTemp))
                        Else
                            ' Defaults for combo boxes are item positions, not values: 1 here and
                            ' 5 for the concrete grades are the second and sixth entries in each
                            ' list.
                            .ComboBoxEdit3.SelectedIndex = 1
                        End If
                        ' The read below writes to .TextEdiT2 with unusual casing. Late binding
                        ' ignores case, so it is the same TextEdit2 that the save branch and the
                        ' default use.
                        lngTemp = FindValue("电梯总高度", "")
                        If lngTemp <> -1 Then
                            ' Text fields are restored exactly as they were saved, with no number
                            ' check. Whatever the user typed, including blanks, comes back
                            ' unchanged.
                            .TextEdiT2.Text = getdata(lngTemp)
                        Else
                            ' With an empty store, this field and the two after it show "60.00",
                            ' "1.50" and "1.70", exactly as these strings are written.
                            .TextEdit2.Text = "60.00"
                        End If

                        lngTemp = FindValue("标准节长度", "")
                        If lngTemp <> -1 Then
                            .TextEdit3.Text = getdata(lngTemp)
                        Else
                            .TextEdit3.Text = "1.50"
                        End If

                        lngTemp = FindValue("标准节重量", "")
                        If lngTemp <> -1 Then
                            .TextEdit4.Text = getdata(lngTemp)
                        Else
                            .TextEdit4.Text = "1.70"
                        End If

                        lngTemp = FindValue("轿厢自重", "")
                        If lngTemp <> -1 Then
                            .TextEdit5.Text = getdata(lngTemp)
                        Else
                            .TextEdit5.Text = "14.60"
                        End If
                        lngTemp = FindValue("对重重量", "")
                        If lngTemp <> -1 Then
                            .TextEdit7.Text = getdata(lngTemp)
                        Else
                            .TextEdit7.Text = "13.00"
                        End If
                        lngTemp = FindValue("其他配重", "")
                        If lngTemp <> -1 Then
                            .TextEdit8.Text = getdata(lngTemp)
                        Else
                            .TextEdit8.Text = "2.00"
                        End If
                        lngTemp = FindValue("电梯轿厢载重", "")
                        If lngTemp <> -1 Then
                            .TextEdit9.Text = getdata(lngTemp)
                        Else
                            .TextEdit9.Text = "20.00"
                        End If

                        lngTemp = FindValue("导轨架长", "")
                        If lngTemp <> -1 Then
                            .TextEdit11.Text = getdata(lngTemp)
                        Else
                            .TextEdit11.Text = "0.45"
                        End If
                        lngTemp = FindValue("导轨架宽", "")
                        If lngTemp <> -1 Then
                            .TextEdit15.Text = getdata(lngTemp)
                        Else
                            .TextEdit15.Text = "0.45"
                        End If
                        lngTemp = FindValue("施工荷载", "")
                        If lngTemp <> -1 Then
                            .TextEdit18.Text = getdata(lngTemp)
                        Else
                            .TextEdit18.Text = "2.00"
                        End If
                        lngTemp = FindValue("施工电梯动力系数", "")
                        If lngTemp <> -1 Then
                            .TextEdit19.Text = getdata(lngTemp)
                        Else
                            .TextEdit19.Text = "2.00"
                        End If

                        lngTemp = FindValue("安全系数", "")
                        If lngTemp <> -1 Then
                            .TextEdit31.Text = getdata(lngTemp)
                        Else
                            .TextEdit31.Text = "1.20"
                        End If

                        lngTemp = FindValue("底笼重量", "")
                        If lngTemp <> -1 Then
                            .TextEdit30.Text = getdata(lngTemp)
                        Else
                            .TextEdit30.Text = "15.00"
                        End If

                        lngTemp = FindValue("基础长度", "")
                        If lngTemp <> -1 Then
                            .TextEdit10.Text = getdata(lngTemp)
                        Else
                            .TextEdit10.Text = "4.50"
                        End If

                        lngTemp = FindValue("基础宽度", "")
                        If lngTemp <> -1 Then
                            .TextEdit12.Text = getdata(lngTemp)
                        Else
                            .TextEdit12.Text = "3.00"
                        End If

                        lngTemp = FindValue("基础高度", "")
                        If lngTemp <> -1 Then
                            .TextEdit13.Text = getdata(lngTemp)
                        Else
                            .TextEdit13.Text = "0.50"
                        End If

                        ' Val(getdata(...)) turns a stored "5" into 5 and selects the sixth grade.
                        ' A stored "-1" from an empty selection gives no selection.
                        lngTemp = FindValue("基础混凝土强度等级", "")
                        If lngTemp <> -1 Then
                            .ComboBoxEdit2.SelectedIndex = Val(getdata(lngTemp))
                        Else
                            .ComboBoxEdit2.SelectedIndex = 5
                        End If

                        lngTemp = FindValue("地基承载力标准值", "")
                        If lngTemp <> -1 Then
                            .TextEdit14.Text = getdata(lngTemp)
                        Else
                            ' "170" has no decimals, unlike the "0.80" reduction factor below.
                            ' Each field shows its default text exactly as given.
                            .TextEdit14.Text = "170"
                        End If

                        lngTemp = FindValue("地基承载力降低系数", "")
                        If lngTemp <> -1 Then
                            .TextEdit24.Text = getdata(lngTemp)
                        Else
                            .TextEdit24.Text = "0.80"
                        End If
                        lngTemp = FindValue("楼板长", "")
                        If lngTemp <> -1 Then
                            .TextEdit23.Text = getdata(lngTemp)
                        Else
                            .TextEdit23.Text = "5.00"
                        End If
                        lngTemp = FindValue("楼板宽", "")
                        If lngTemp <> -1 Then
                            .TextEdit22.Text = getdata(lngTemp)
                        Else
                            .TextEdit22.Text = "4.00"
                        End If
                        lngTemp = FindValue("楼板厚", "")
                        If lngTemp <> -1 Then
                            .TextEdit21.Text = getdata(lngTemp)
                        Else
                            .TextEdit21.Text = "0.30"
                        End If
                        lngTemp = FindValue("楼板混凝土强度等级", "")
                        If lngTemp <> -1 Then
                            .ComboBoxEdit4.SelectedIndex = Val(getdata(lngTemp))
                        Else
                            .ComboBoxEdit4.SelectedIndex = 5
                        End If

                        ' Val reads only leading numeric text. A stored "1abc" counts as 1 and
                        ' checks the box, while "True" gives 0 and leaves it unchecked.
                        lngTemp = FindValue("施工电梯基础下是否有梁", "")
                        If lngTemp <> -1 Then
                            ' Only a stored value whose Val is exactly 1 checks the box. "1" and
                            ' "1.0" give checked, while "", "0" or "2" give unchecked.
                            .CheckEdit1.Checked = IIf(Val(getdata(lngTemp)) = 1, True, False)
                        Else
                            .CheckEdit1.Checked = False
                        End If
                        lngTemp = FindValue("箍筋肢数", "")
                        If lngTemp <> -1 Then
                            .TextEdit20.Text = getdata(lngTemp)
                        Else
                            .TextEdit20.Text = "2"
                        End If

                        lngTemp = FindValue("梁高", "")
                        If lngTemp <> -1 Then
                            .TextEdit26.Text = getdata(lngTemp)
                        Else
                            .TextEdit26.Text = "0.60"
                        End If

                        lngTemp = FindValue("梁宽", "")
                        If lngTemp <> -1 Then
                            .TextEdit25.Text = getdata(lngTemp)
                        Else
                            .TextEdit25.Text = "0.40"
                        End If

                        ' Without a stored entry for this key the box opens unchecked.
                        lngTemp = FindValue("是否增加施工电梯基础自重", "")
                        ' CheckEdit2 is restored by the same exactly-1 test as CheckEdit1.
                        If lngTemp <> -1 Then
                            .CheckEdit2.Checked = IIf(Val(getdata(lngTemp)) = 1, True, False)
                        Else
                            .CheckEdit2.Checked = False
                        End If

                        ' Floor-slab foundation sizes default separately from the ground
                        ' foundation: 3.00 × 3.00 × 0.20 here against 4.50 × 3.00 × 0.50 above.
                        lngTemp = FindValue("楼板基础长度", "")
                        If lngTemp <> -1 Then
                            .TextEdit16.Text = getdata(lngTemp)
                        Else
                            .TextEdit16.Text = "3.00"
                        End If
                        lngTemp = FindValue("楼板基础宽度", "")
                        If lngTemp <> -1 Then
                            .TextEdit17.Text = getdata(lngTemp)
                        Else
                            .TextEdit17.Text = "3.00"
                        End If
                        lngTemp = FindValue("楼板基础高度", "")
                        If lngTemp <> -1 Then
                            .TextEdit27.Text = getdata(lngTemp)
                        Else
                            .TextEdit27.Text = "0.20"
                        End If
                    End With
            End Select
        End If
    End Sub
End Module
