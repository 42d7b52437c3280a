' Copies the inputs of several calculation forms into a keyed store and back, so that a form's
' entries persist between openings. UpdateDataTempFixing picks a direction from its Boolean
' argument and a branch from the form's upper-cased Name. When saving, each scalar control's text
' goes to SetValue under a fixed key, and each grid column is joined into one comma-separated
' string. When loading, FindValue locates a key, getdata returns its value, and a hard-coded
' default fills the control when the key is absent. For grids, the saved row count is restored and
' passed to the form's SetGridRows before the stored column strings are split back into rows
' through mdlPublic.getNumStr and mdlPublic.GetSubStr.
Partial Module Data
#Region "临时储存"
    ''' <summary>
    ''' blnToData True reads the form's controls and writes them to the store; False reads the store
    ''' and writes to the controls. clsForm is typed Object, so every control and member below is
    ''' bound by name at run time. A form lacking a referenced member, such as dt or SetGridRows,
    ''' fails only when its branch runs.
    ''' </summary>
    Private Sub UpdateDataTempFixing(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim strValue As String = ""
        Dim obj As Object, i As Integer, intIndex As Integer

        ' The local obj is an alias for the same form instance, so every assignment made through
        ' it changes the caller's form.
        obj = clsForm

        ' Save direction. Each SetValue call passes "" as its third argument, and FindValue in the
        ' load branch passes the same "" with the same key, so a value saved here is found there.
        If blnToData Then
            ' The name is upper-cased before matching, so "frmWarmK" and "FRMWARMK" select the
            ' same case. A form whose name matches no case is left untouched, and nothing is
            ' stored for it.
            Select Case UCase(obj.Name)
                Case "FRMWARMK"
                    ' Text is stored exactly as typed, with no numeric check, so a blank or
                    ' non-numeric entry is saved as it stands and comes back unchanged on the next
                    ' load.
                    SetValue("传热系数计算围护结构的内表面的热阻", obj.ButtonEdit1.Text, "")
                    SetValue("传热系数计算围护结构的外表面的热阻", obj.ButtonEdit2.Text, "")
                    ' The spin editor's text is saved as the row count. The load branch reads it
                    ' back first and sizes the grid from it before it refills the columns.
                    SetValue("传热系数表格行数", obj.SpinEdit1.Text, "")
                    ' strValue is reset before each column. The join below puts a comma before
                    ' every row but the first, so a blank cell keeps its row's place.
                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(0).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(0).ToString()
                        End If
                    Next
                    ' Example: three rows whose column 0 holds "0.24", "" and "0.12" join to
                    ' "0.24,,0.12". With zero rows the loop never runs, so "" is stored. A cell
                    ' that itself holds a comma joins into the same string as two separate cells.
                    SetValue("传热系数计算各层材料厚度", strValue, "")

                    ' Column 1 is joined the same way, so both stored strings carry one piece per
                    ' grid row, in row order.
                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(1).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(1).ToString()
                        End If
                    Next
                    SetValue("传热系数计算材料导热系数", strValue, "")
                Case "FRMSUPORTWARM"
                    ' This form has no grid. Its text boxes and button editors are saved one key
                    ' each.
                    SetValue("采暖所有围护结构的表面积之和", obj.TextEdit1.Text, "")
                    SetValue("采暖围护结构的传热系数", obj.ButtonEdit2.Text, "")
                    SetValue("采暖室内计算温度", obj.ButtonEdit3.Text, "")
                    SetValue("采暖室外计算温度", obj.ButtonEdit4.Text, "")
                    SetValue("采暖透风系数", obj.ButtonEdit5.Text, "")
                    SetValue("采暖在一定压力下蒸汽的含热量", obj.TextEdit2.Text, "")
                    SetValue("采暖有效利用系数", obj.TextEdit3.Text, "")
                    SetValue("采暖计算所需总热量", obj.TextEdit4.Text, "")
                    SetValue("采暖蒸汽用量", obj.TextEdit5.Text, "")
                    SetValue("采暖蒸汽的比容", obj.TextEdit6.Text, "")
                    SetValue("采暖蒸汽的速度", obj.TextEdit7.Text, "")
                    ' Checkbox states are stored as the numbers 1 and 0, not as Booleans. The load
                    ' branch treats only a value whose Val is 1 as checked.
                    SetValue("采暖采暖耗热量计算", IIf(obj.CheckEdit2.Checked, 1, 0), "")
                    SetValue("采暖蒸汽用量和锅炉选择计算", IIf(obj.CheckEdit1.Checked, 1, 0), "")
                    SetValue("采暖蒸汽管道管径计算", IIf(obj.CheckEdit3.Checked, 1, 0), "")
                Case "FRMMATTERSTORE"
                    '**********材料储备
                    SetValue("材料储备储备系数", strValue, "")
                    SetValue("材料储备储备天数", obj.TextEdit1.Text, "")
                    SetValue("材料储备计划期内需用的材料数量", obj.TextEdit2.Text, "")
                    SetValue("材料储备需用该项材料的施工天数", obj.TextEdit3.Text, "")
                    SetValue("材料储备材料消耗量不均匀系数", obj.TextEdit4.Text, "")
                    SetValue("材料储备材料储存量", obj.TextEdit5.Text, "")
                    SetValue("材料储备仓库面积利用系数", obj.TextEdit6.Text, "")
                    SetValue("材料储备每平方米仓库面积上材料储备量", obj.TextEdit7.Text, "")
                    SetValue("材料储备经验用地指标", obj.TextEdit8.Text, "")
                    SetValue("材料储备综合系数", obj.TextEdit9.Text, "")
                    SetValue("材料储备构件的月最大储存量", obj.TextEdit10.Text, "")
                    ' These four checkbox states are passed to SetValue as the Boolean Checked
                    ' itself, unlike the 1/0 numbers used by the heating form. The load branch for
                    ' this form assigns the stored value straight back to Checked.
                    SetValue("工地材料总储备量计算", obj.CheckEdit1.Checked, "")
                    SetValue("单位工程材料储备量计算", obj.CheckEdit2.Checked, "")
                    SetValue("仓库需要面积计算", obj.CheckEdit3.Checked, "")
                    SetValue("堆场需要面积计算", obj.CheckEdit4.Checked, "")

                    ' The row count is stored before the three column strings, under a key of its
                    ' own.
                    SetValue("材料储备表格行数", obj.SpinEdit1.Text, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(0).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(0).ToString()
                        End If
                    Next
                    ' Column 0 is joined one piece per row, like the other grid columns. An empty
                    ' grid stores "".
                    SetValue("材料储备材料名称", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(1).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(1).ToString()
                        End If
                    Next
                    ' Column 1 is joined one piece per row.
                    SetValue("材料储备材料用量", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(2).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(2).ToString()
                        End If
                    Next
                    ' Column 2 is stored under the key that was already written near the top of
                    ' this case. The load branch reads this key only to fill grid column 2.
                    SetValue("材料储备储备系数", strValue, "")
                Case "FRMPOLEDICCALCU"
                    ' Two scalar inputs, no grid.
                    SetValue("供水管径施工工地总用水量", obj.TextEdit1.Text, "")
                    SetValue("供水管径管网中水流速度", obj.ButtonEdit1.Text, "")
                Case "FRMTEMPWATER"
                    ' Each of the five button editors is stored under its own key.
                    SetValue("用水量工程用水量", obj.ButtonEdit1.Text, "")
                    SetValue("用水量机械用水量", obj.ButtonEdit2.Text, "")
                    SetValue("用水量工地生活用水量", obj.ButtonEdit3.Text, "")
                    SetValue("用水量生活区生活用水量", obj.ButtonEdit4.Text, "")
                    SetValue("用水量消防用水量", obj.ButtonEdit5.Text, "")
                Case "FRMTEMPWATERLIVEAREA"
                    ' Three scalar inputs for this form. The load branch supplies a default for
                    ' each of them.
                    SetValue("生活区居住人数", obj.TextEdit1.Text, "")
                    SetValue("生活区生活用水不均衡系数", obj.TextEdit2.Text, "")
                    SetValue("生活区昼夜全部用水定额", obj.ButtonEdit1.Text, "")
                Case "FRMTEMPWATERLIVE"
                    ' TextEdit3 is saved before TextEdit2. Each value has its own key, so the
                    ' order of the calls does not affect what is stored.
                    SetValue("生活施工工地高峰昼夜人数", obj.TextEdit1.Text, "")
                    SetValue("生活每天工作班数", obj.TextEdit3.Text, "")
                    SetValue("生活施工机械用水不均衡系数", obj.TextEdit2.Text, "")
                    SetValue("生活施工工地生活用水定额", obj.ButtonEdit1.Text, "")
                Case "FRMTEMPWATERMACHINE"
                    ' This case's keys differ from the similar ones in the FRMTEMPWATERPROJECT
                    ' case by their prefix, so the two forms do not overwrite each other's
                    ' coefficients or columns.
                    SetValue("机械用水不均衡系数", obj.TextEdit1.Text, "")
                    SetValue("机械未预计的施工用水系数", obj.TextEdit5.Text, "")
                    ' The row count comes from the spin editor's Text, and the load branch for
                    ' this form also restores it through Text.
                    SetValue("机械用水表格行数", obj.SpinEdit1.Text, "")


                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(0).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(0).ToString()
                        End If
                    Next
                    ' This grid has four columns, indexes 0 to 3, and each is saved under its own
                    ' key.
                    SetValue("机械名称", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(1).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(1).ToString()
                        End If
                    Next
                    ' Column 1 is joined one piece per row.
                    SetValue("机械耗水量", strValue, "")


                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(2).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(2).ToString()
                        End If
                    Next
                    ' Column 2 is joined one piece per row.
                    SetValue("机械台数", strValue, "")


                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(3).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(3).ToString()
                        End If
                    Next
                    ' Column 3 is joined one piece per row. All four strings therefore hold as
                    ' many pieces as the grid had rows.
                    SetValue("机械单位", strValue, "")
                Case "FRMTEMPWATERPROJECT"
                    ' These keys carry no form prefix. Another form that used the same key text
                    ' with the same "" argument would share the stored value.
                    SetValue("年度有效作业日", obj.TextEdit1.Text, "")
                    SetValue("每天工作班数", obj.TextEdit2.Text, "")
                    SetValue("未预计的施工用水系数", obj.TextEdit5.Text, "")
                    SetValue("用水不均衡系数", obj.TextEdit3.Text, "")
                    ' The row count is saved from Text here, while the load branch restores it
                    ' through the spin editor's Value.
                    SetValue("用水表格行数", obj.SpinEdit1.Text, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(0).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(0).ToString()
                        End If
                    Next
                    ' Column 0 is joined one piece per row.
                    SetValue("用水名称", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(1).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(1).ToString()
                        End If
                    Next
                    ' Column 1 is joined one piece per row.
                    SetValue("耗水量", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(2).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(2).ToString()
                        End If
                    Next
                    ' Column 2 is joined one piece per row.
                    SetValue("年度工程量", strValue, "")

                    strValue = ""
                    For i = 0 To obj.dt.Rows.Count - 1
                        If i = 0 Then
                            strValue = obj.dt.Rows(i).Item(3).ToString()
                        Else
                            strValue = strValue + "," + obj.dt.Rows(i).Item(3).ToString()
                        End If
                    Next
                    ' Column 3 is stored under a bare key with no form prefix.
                    SetValue("单位", strValue, "")

            End Select
        Else
            ' Load direction. Every value follows the same pattern: FindValue returns -1 when the
            ' key is absent, and otherwise an index that is passed to getdata. An absent key means
            ' a fixed default is shown instead.
            Select Case UCase(obj.Name)
                Case "FRMWARMK"
                    intIndex = FindValue("传热系数计算围护结构的内表面的热阻", "")
                    If intIndex <> -1 Then
                        ' The stored text is placed into the control as it was saved.
                        obj.ButtonEdit1.Text = getdata(intIndex)
                    Else
                        ' Defaults are written as text literals, so the control shows exactly this
                        ' string until the user edits it.
                        obj.ButtonEdit1.Text = "0.144"
                    End If
                    intIndex = FindValue("传热系数计算围护结构的外表面的热阻", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit2.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit2.Text = "0.043"
                    End If
                    intIndex = FindValue("传热系数表格行数", "")
                    If intIndex <> -1 Then
                        obj.SpinEdit1.Text = getdata(intIndex)
                    Else
                        ' The default is the number 1 assigned to a Text property. Late binding
                        ' converts it to the string "1".
                        obj.SpinEdit1.Text = 1
                    End If
                    ' The grid must hold its rows before the column loops below run, because they
                    ' index obj.dt.Rows directly. Val turns "3" into 3, and text with no leading
                    ' digits into 0.
                    obj.SetGridRows(Val(obj.SpinEdit1.Text))

                    intIndex = FindValue("传热系数计算各层材料厚度", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        ' Example: a stored "0.24,,0.12" is split into pieces 1 to n, and piece i
                        ' goes to row i - 1. The stored piece count must not exceed the rows
                        ' created by SetGridRows, or Rows(i - 1) is out of range. Rows beyond the
                        ' stored count keep whatever SetGridRows left in them.
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            obj.dt.Rows(i - 1).Item(0) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("传热系数计算材料导热系数", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 1 is refilled by the same split. Its piece count is taken
                            ' separately from column 0's.
                            obj.dt.Rows(i - 1).Item(1) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                Case "FRMSUPORTWARM"
                    ' This case only fills text boxes and checkboxes. It never touches a grid.
                    intIndex = FindValue("采暖所有围护结构的表面积之和", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "1320.00"
                    End If
                    intIndex = FindValue("采暖围护结构的传热系数", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit2.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit2.Text = "1.46"
                    End If
                    intIndex = FindValue("采暖室内计算温度", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit3.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit3.Text = "8.00"
                    End If
                    intIndex = FindValue("采暖室外计算温度", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit4.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit4.Text = "-10.00"
                    End If
                    intIndex = FindValue("采暖透风系数", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit5.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit5.Text = "2.60"
                    End If
                    intIndex = FindValue("采暖在一定压力下蒸汽的含热量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit2.Text = getdata(intIndex)
                    Else
                        obj.TextEdit2.Text = "2675.00"
                    End If
                    intIndex = FindValue("采暖有效利用系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit3.Text = getdata(intIndex)
                    Else
                        obj.TextEdit3.Text = "0.45"
                    End If
                    intIndex = FindValue("采暖计算所需总热量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit4.Text = getdata(intIndex)
                    Else
                        obj.TextEdit4.Text = "325000"
                    End If
                    intIndex = FindValue("采暖蒸汽用量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit5.Text = getdata(intIndex)
                    Else
                        obj.TextEdit5.Text = "270.80"
                    End If
                    intIndex = FindValue("采暖蒸汽的比容", "")
                    If intIndex <> -1 Then
                        obj.TextEdit6.Text = getdata(intIndex)
                    Else
                        obj.TextEdit6.Text = "1.73"
                    End If
                    intIndex = FindValue("采暖蒸汽的速度", "")
                    If intIndex <> -1 Then
                        obj.TextEdit7.Text = getdata(intIndex)
                    Else
                        obj.TextEdit7.Text = "30.00"
                    End If
                    intIndex = FindValue("采暖采暖耗热量计算", "")
                    If intIndex <> -1 Then
                        ' Val of the stored value must equal 1 for the box to be checked. Example:
                        ' "1" gives True, while "0" or "" gives Val 0 and False.
                        obj.CheckEdit2.Checked = IIf(Val(getdata(intIndex)) = 1, True, False)
                    Else
                        ' With no stored value each checkbox starts unchecked, so the matching
                        ' calculation is off by default.
                        obj.CheckEdit2.Checked = False
                    End If
                    intIndex = FindValue("采暖蒸汽用量和锅炉选择计算", "")
                    If intIndex <> -1 Then
                        obj.CheckEdit1.Checked = IIf(Val(getdata(intIndex)) = 1, True, False)
                    Else
                        obj.CheckEdit1.Checked = False
                    End If
                    intIndex = FindValue("采暖蒸汽管道管径计算", "")
                    If intIndex <> -1 Then
                        obj.CheckEdit3.Checked = IIf(Val(getdata(intIndex)) = 1, True, False)
                    Else
                        obj.CheckEdit3.Checked = False
                    End If
                Case "FRMMATTERSTORE"
                    '**********材料储备
                    intIndex = FindValue("材料储备储备天数", "")
                    ' This case does not read a scalar value for 材料储备储备系数. That key is read only
                    ' further down, to fill grid column 2.
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "30"
                    End If
                    intIndex = FindValue("材料储备计划期内需用的材料数量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit2.Text = getdata(intIndex)
                    Else
                        obj.TextEdit2.Text = "5500.00"
                    End If
                    intIndex = FindValue("材料储备需用该项材料的施工天数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit3.Text = getdata(intIndex)
                    Else
                        obj.TextEdit3.Text = "22"
                    End If
                    intIndex = FindValue("材料储备材料消耗量不均匀系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit4.Text = getdata(intIndex)
                    Else
                        obj.TextEdit4.Text = "1.05"
                    End If
                    intIndex = FindValue("材料储备材料储存量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit5.Text = getdata(intIndex)
                    Else
                        obj.TextEdit5.Text = "900.00"
                    End If
                    intIndex = FindValue("材料储备仓库面积利用系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit6.Text = getdata(intIndex)
                    Else
                        obj.TextEdit6.Text = "0.60"
                    End If
                    intIndex = FindValue("材料储备每平方米仓库面积上材料储备量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit7.Text = getdata(intIndex)
                    Else
                        obj.TextEdit7.Text = "1.50"
                    End If
                    intIndex = FindValue("材料储备经验用地指标", "")
                    If intIndex <> -1 Then
                        obj.TextEdit8.Text = getdata(intIndex)
                    Else
                        obj.TextEdit8.Text = "7.50"
                    End If
                    intIndex = FindValue("材料储备综合系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit9.Text = getdata(intIndex)
                    Else
                        obj.TextEdit9.Text = "1.20"
                    End If
                    intIndex = FindValue("材料储备构件的月最大储存量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit10.Text = getdata(intIndex)
                    Else
                        obj.TextEdit10.Text = "600.00"
                    End If
                    intIndex = FindValue("工地材料总储备量计算", "")
                    If intIndex <> -1 Then
                        ' The stored value is assigned to the Boolean Checked without conversion
                        ' code. The late-bound set must be able to turn it into a Boolean at run
                        ' time.
                        obj.CheckEdit1.Checked = getdata(intIndex)
                    Else
                        ' The default 0 converts to False, so the box starts unchecked.
                        obj.CheckEdit1.Checked = 0
                    End If
                    intIndex = FindValue("单位工程材料储备量计算", "")
                    If intIndex <> -1 Then
                        obj.CheckEdit2.Checked = getdata(intIndex)
                    Else
                        ' Same as above: the default 0 leaves the box unchecked.
                        obj.CheckEdit2.Checked = 0
                    End If
                    intIndex = FindValue("仓库需要面积计算", "")
                    If intIndex <> -1 Then
                        obj.CheckEdit3.Checked = getdata(intIndex)
                    Else
                        obj.CheckEdit3.Checked = 0
                    End If
                    intIndex = FindValue("堆场需要面积计算", "")
                    If intIndex <> -1 Then
                        obj.CheckEdit4.Checked = getdata(intIndex)
                    Else
                        obj.CheckEdit4.Checked = 0
                    End If

                    ' The row count is restored here, and the grid is resized to it before the
                    ' columns below are filled.
                    intIndex = FindValue("材料储备表格行数", "")
                    If intIndex <> -1 Then
                        obj.SpinEdit1.Text = getdata(intIndex)
                    Else
                        obj.SpinEdit1.Text = 1
                    End If
                    ' The grid is sized from the restored count before the three columns are
                    ' written into obj.dt.
                    obj.SetGridRows(Val(obj.SpinEdit1.Text))

                    intIndex = FindValue("材料储备材料名称", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Piece i of the stored names fills column 0 of row i - 1.
                            obj.dt.Rows(i - 1).Item(0) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("材料储备材料用量", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Quantities fill column 1 in the same row order as the names.
                            obj.dt.Rows(i - 1).Item(1) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    ' The last value written under this key by the save branch is the one that
                    ' matters here. Its pieces fill column 2.
                    intIndex = FindValue("材料储备储备系数", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            obj.dt.Rows(i - 1).Item(2) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                Case "FRMPOLEDICCALCU"
                    ' Two scalar inputs with text defaults, no grid.
                    intIndex = FindValue("供水管径施工工地总用水量", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "13.13"
                    End If
                    intIndex = FindValue("供水管径管网中水流速度", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit1.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit1.Text = "1.50"
                    End If
                Case "FRMTEMPWATER"
                    ' Each button editor falls back to its own default when its key is missing.
                    intIndex = FindValue("用水量工程用水量", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit1.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit1.Text = "0.09"
                    End If
                    intIndex = FindValue("用水量机械用水量", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit2.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit2.Text = "0.06"
                    End If
                    intIndex = FindValue("用水量工地生活用水量", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit3.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit3.Text = "0.09"
                    End If
                    intIndex = FindValue("用水量生活区生活用水量", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit4.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit4.Text = "0.02"
                    End If
                    intIndex = FindValue("用水量消防用水量", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit5.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit5.Text = "3.50"
                    End If
                Case "FRMTEMPWATERLIVEAREA"
                    ' A missing value shows 1 here, not an empty box.
                    intIndex = FindValue("生活区居住人数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "1"
                    End If
                    intIndex = FindValue("生活区生活用水不均衡系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit2.Text = getdata(intIndex)
                    Else
                        obj.TextEdit2.Text = "2.00"
                    End If
                    intIndex = FindValue("生活区昼夜全部用水定额", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit1.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit1.Text = "10.00"
                    End If
                Case "FRMTEMPWATERLIVE"
                    ' The four values are restored one key each. The order of the lookups does not
                    ' matter.
                    intIndex = FindValue("生活施工工地高峰昼夜人数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "1"
                    End If
                    ' TextEdit3 and TextEdit2 are restored in the same crossed order as in the
                    ' save branch, each from its own key.
                    intIndex = FindValue("生活每天工作班数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit3.Text = getdata(intIndex)
                    Else
                        obj.TextEdit3.Text = "1"
                    End If
                    intIndex = FindValue("生活施工机械用水不均衡系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit2.Text = getdata(intIndex)
                    Else
                        obj.TextEdit2.Text = "1.30"
                    End If
                    intIndex = FindValue("生活施工工地生活用水定额", "")
                    If intIndex <> -1 Then
                        obj.ButtonEdit1.Text = getdata(intIndex)
                    Else
                        obj.ButtonEdit1.Text = "10"
                    End If
                Case "FRMTEMPWATERMACHINE"
                    ' The two coefficients are restored before the grid is sized, and they do not
                    ' depend on it.
                    intIndex = FindValue("机械未预计的施工用水系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit5.Text = getdata(intIndex)
                    Else
                        obj.TextEdit5.Text = "1.10"
                    End If
                    intIndex = FindValue("机械用水不均衡系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "1.50"
                    End If
                    ' The row count goes back through Text as a string. The default is the string
                    ' "1".
                    intIndex = FindValue("机械用水表格行数", "")
                    If intIndex <> -1 Then
                        obj.SpinEdit1.Text = getdata(intIndex)
                    Else
                        obj.SpinEdit1.Text = "1"
                    End If
                    ' The grid is resized before the four column strings are written into it.
                    obj.SetGridRows(Val(obj.SpinEdit1.Text))

                    intIndex = FindValue("机械名称", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Piece i of each column string fills row i - 1. Each column's piece
                            ' count is taken on its own, so columns with different counts fill
                            ' different numbers of rows.
                            obj.dt.Rows(i - 1).Item(0) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("机械耗水量", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 1 is refilled from its own stored string.
                            obj.dt.Rows(i - 1).Item(1) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("机械台数", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 2 is refilled from its own stored string.
                            obj.dt.Rows(i - 1).Item(2) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("机械单位", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 3 is refilled from its own stored string.
                            obj.dt.Rows(i - 1).Item(3) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                Case "FRMTEMPWATERPROJECT"
                    ' The default for this value is "1.0", so the decimal point shows even when
                    ' nothing was saved.
                    intIndex = FindValue("年度有效作业日", "")
                    If intIndex <> -1 Then
                        obj.TextEdit1.Text = getdata(intIndex)
                    Else
                        obj.TextEdit1.Text = "1.0"
                    End If
                    intIndex = FindValue("每天工作班数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit2.Text = getdata(intIndex)
                    Else
                        obj.TextEdit2.Text = "1.0"
                    End If
                    intIndex = FindValue("未预计的施工用水系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit5.Text = getdata(intIndex)
                    Else
                        obj.TextEdit5.Text = "1.10"
                    End If
                    intIndex = FindValue("用水不均衡系数", "")
                    If intIndex <> -1 Then
                        obj.TextEdit3.Text = getdata(intIndex)
                    Else
                        obj.TextEdit3.Text = "1.50"
                    End If
                    ' This case restores the row count through the spin editor's Value rather than
                    ' Text. The stored string is converted by late binding when it is assigned.
                    intIndex = FindValue("用水表格行数", "")
                    If intIndex <> -1 Then
                        obj.SpinEdit1.Value = getdata(intIndex)
                    Else
                        ' The default 1 is a number, set directly as the Value.
                        obj.SpinEdit1.Value = 1
                    End If
                    ' Val is applied to Value here, the same way the other cases apply it to Text,
                    ' before the grid is sized.
                    obj.SetGridRows(Val(obj.SpinEdit1.Value))

                    intIndex = FindValue("用水名称", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 0 is refilled piece by piece, under the same row-count limit
                            ' as the other grids.
                            obj.dt.Rows(i - 1).Item(0) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("耗水量", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 1 is refilled from its own stored string.
                            obj.dt.Rows(i - 1).Item(1) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    intIndex = FindValue("年度工程量", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            ' Column 2 is refilled from its own stored string.
                            obj.dt.Rows(i - 1).Item(2) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If
                    ' Column 3 uses the bare key 单位, matching the save branch exactly.
                    intIndex = FindValue("单位", "")
                    If intIndex <> -1 Then
                        strValue = getdata(intIndex)
                        For i = 1 To mdlPublic.getNumStr(strValue, ",")
                            obj.dt.Rows(i - 1).Item(3) = mdlPublic.GetSubStr(strValue, i, ",")
                        Next
                    End If

            End Select
        End If

        ' Only the local alias is cleared here. The form passed in is unaffected and stays in use
        ' by the caller.
        obj = Nothing

    End Sub
#End Region
End Module
