' Copies calculation parameters in both directions between one of two input forms and a keyed
' value store reached through SetValue, FindValue and getdata. The form is chosen by its
' upper-cased Name: one form holds electrical and lighting inputs, and the other holds
' compressed-air and water-supply inputs. When blnToData is true, the control contents are written
' under fixed Chinese key strings. When it is false, each key is looked up: FindValue returns an
' index, or -1 if the key is absent, and getdata reads the value at that index. Absent keys put a
' hard-coded default into the control. Saving and loading must use the same key strings, or stored
' values are ignored and defaults appear instead.
Partial Module Data
    ''' <summary>
    ''' clsForm is typed as Object, so every control access below is late-bound and resolved at run
    ''' time. This needs Option Strict Off, and a form that lacks a named control such as TextEdit20
    ''' fails only when that line runs. blnToData chooses the direction: True saves from the form,
    ''' False loads into it.
    ''' </summary>
    Private Sub UpdataDataSuiDao(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Holds the store index returned by each FindValue call and is reused for every key. The
        ' value -1 means the key was not found.
        Dim rtn As Long

        ' UCase makes the match case-insensitive, so a form named "frmSuiDaoElectroLight" still
        ' reaches the first Case. Any name that matches neither Case falls through with nothing
        ' read or written.
        Select Case UCase(clsForm.Name)
            Case "FRMSUIDAOELECTROLIGHT" '动力设施-电气照明
                ' Every save writes all thirteen keys, whether or not the user changed them. The
                ' text is stored as typed, with no numeric check.
                If blnToData Then '保存界面数据到库
                    SetValue("动力设备额定总功率", clsForm.TextEdit1.Text, "")
                    SetValue("照明用电量总和", clsForm.TextEdit2.Text, "")
                    SetValue("动力设备同时使用系数", clsForm.TextEdit3.Text, "")
                    SetValue("动力负荷系数", clsForm.TextEdit4.Text, "")
                    SetValue("备用系数", clsForm.TextEdit5.Text, "")
                    SetValue("平均功率因素", clsForm.TextEdit6.Text, "")
                    SetValue("照明设备同时使用系数", clsForm.TextEdit7.Text, "")
                    SetValue("配属机械最大一台的容量与总用电量的比值", clsForm.TextEdit8.Text, "")
                    ' The combo box is saved by its SelectedIndex (its position), not by its text.
                    ' If the items in the list are reordered, stored selections will point to
                    ' different entries.
                    SetValue("电路选择", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("电路的电压降", clsForm.TextEdit9.Text, "")
                    SetValue("送电距离", clsForm.TextEdit10.Text, "")
                    SetValue("线路通过电流的强度", clsForm.TextEdit11.Text, "")
                    SetValue("经济电流密度", clsForm.ComboBoxEdit2.SelectedIndex, "")
                Else '从库中取数据到界面
                    rtn = FindValue("动力设备额定总功率", "")
                    If rtn <> -1 Then
                        ' The stored text is copied back exactly as saved. Only the fallback
                        ' defaults have fixed decimal formatting.
                        clsForm.TextEdit1.Text = getdata(rtn)
                    Else
                        ' This default is shown only when the key has never been saved. Once
                        ' saved, the stored value always wins, even if it is blank.
                        clsForm.TextEdit1.Text = "300.00"
                    End If

                    rtn = FindValue("照明用电量总和", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit2.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit2.Text = "100.00"
                    End If

                    rtn = FindValue("动力设备同时使用系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit3.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit3.Text = "0.85"
                    End If

                    rtn = FindValue("动力负荷系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit4.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit4.Text = "0.80"
                    End If


                    rtn = FindValue("备用系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit5.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit5.Text = "1.08"
                    End If

                    rtn = FindValue("平均功率因素", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit6.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit6.Text = "0.60"
                    End If

                    rtn = FindValue("照明设备同时使用系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit7.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit7.Text = "0.75"
                    End If

                    rtn = FindValue("配属机械最大一台的容量与总用电量的比值", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit8.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit8.Text = "0.30"
                    End If

                    rtn = FindValue("电路选择", "")
                    If rtn <> -1 Then
                        ' Val turns the stored text back into an index. For example, a stored "2"
                        ' selects the third item, and non-numeric text gives 0, which selects the
                        ' first item.
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(rtn))
                    Else
                        ' With no stored value, the first combo entry is selected, matching what
                        ' Val would give for unreadable text.
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If

                    rtn = FindValue("电路的电压降", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit9.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit9.Text = "200.00"
                    End If

                    rtn = FindValue("送电距离", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit10.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit10.Text = "500.00"
                    End If

                    rtn = FindValue("线路通过电流的强度", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit11.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit11.Text = "0.80"
                    End If

                    rtn = FindValue("经济电流密度", "")
                    If rtn <> -1 Then
                        ' Same index round-trip as the first combo box. The value saved from
                        ' ComboBoxEdit2.SelectedIndex is read back as a position in the list.
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(rtn))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If

                End If
            Case "FRMSUIDAOWINDWATER" '动力设施-风水管路
                ' Saves twenty-two keys: two checkbox flags followed by twenty text fields, each
                ' written in full on every save.
                If blnToData Then '保存界面数据到库
                    ' Check boxes are stored as the integers 1 or 0 rather than as Boolean text.
                    ' The load branch depends on this.
                    SetValue("压缩空气供应计算", IIf(clsForm.CheckEdit1.Checked, 1, 0), "")
                    SetValue("施工供水计算", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    SetValue("风动机具所需风量", clsForm.TextEdit1.Text, "")
                    SetValue("空压机的备用系数", clsForm.TextEdit2.Text, "")
                    SetValue("每公里漏风量", clsForm.TextEdit3.Text, "")
                    SetValue("管路总长", clsForm.TextEdit4.Text, "")
                    SetValue("同时工作系数", clsForm.TextEdit5.Text, "")
                    SetValue("空压机所处海拔高度", clsForm.TextEdit6.Text, "")
                    SetValue("摩阻系数", clsForm.TextEdit7.Text, "")
                    SetValue("钢管长", clsForm.TextEdit8.Text, "")
                    SetValue("温度", clsForm.TextEdit9.Text, "")
                    SetValue("钢管的风压损失", clsForm.TextEdit10.Text, "")
                    SetValue("生产压缩空气压力", clsForm.TextEdit11.Text, "")
                    SetValue("压缩空气在风管中速度", clsForm.TextEdit12.Text, "")
                    SetValue("配水点要求水头", clsForm.TextEdit13.Text, "")
                    SetValue("水头损失系数", clsForm.TextEdit14.Text, "")
                    SetValue("管道内水头损失", clsForm.TextEdit15.Text, "")
                    SetValue("调节系数", clsForm.TextEdit16.Text, "")
                    SetValue("贮水系数", clsForm.TextEdit17.Text, "")
                    SetValue("生产用水量", clsForm.TextEdit18.Text, "")
                    SetValue("生活用水量", clsForm.TextEdit19.Text, "")
                    SetValue("水池与水源之间高差", clsForm.TextEdit20.Text, "")

                Else '从库中取数据到界面

                    ' Twenty-two keys are loaded in the same found-or-default pattern as the
                    ' electrical form. The check boxes are read first.
                    rtn = FindValue("压缩空气供应计算", "")
                    If rtn <> -1 Then
                        ' Only a stored value that Val reads as exactly 1 checks the box. For
                        ' example, "1" gives checked, while "0", "True" (Val gives 0) or a missing
                        ' key give unchecked.
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(rtn)) = 1, True, False)
                    Else
                        ' A missing key leaves the box unchecked, so the calculation this flag
                        ' controls starts switched off by default.
                        clsForm.CheckEdit1.Checked = False
                    End If

                    rtn = FindValue("施工供水计算", "")
                    If rtn <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(rtn)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If

                    rtn = FindValue("风动机具所需风量", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit1.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit1.Text = "20.00"
                    End If

                    rtn = FindValue("空压机的备用系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit2.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit2.Text = "0.85"
                    End If

                    rtn = FindValue("每公里漏风量", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit3.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit3.Text = "1.75"
                    End If

                    rtn = FindValue("管路总长", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit4.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit4.Text = "20.00"
                    End If

                    rtn = FindValue("同时工作系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit5.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit5.Text = "0.75"
                    End If


                    rtn = FindValue("空压机所处海拔高度", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit6.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit6.Text = "1000.00"
                    End If

                    rtn = FindValue("摩阻系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit7.Text = getdata(rtn)
                    Else
                        ' This default has four decimal places, unlike the two-decimal defaults
                        ' around it. Keep its precision if the default is edited.
                        clsForm.TextEdit7.Text = "0.0282"
                    End If

                    rtn = FindValue("钢管长", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit8.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit8.Text = "7.50"
                    End If

                    rtn = FindValue("温度", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit9.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit9.Text = "25.00"
                    End If


                    rtn = FindValue("钢管的风压损失", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit10.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit10.Text = "0.10"
                    End If

                    rtn = FindValue("生产压缩空气压力", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit11.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit11.Text = "1.00"
                    End If

                    rtn = FindValue("压缩空气在风管中速度", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit12.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit12.Text = "5.00"
                    End If

                    rtn = FindValue("配水点要求水头", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit13.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit13.Text = "30.00"
                    End If

                    rtn = FindValue("水头损失系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit14.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit14.Text = "1.08"
                    End If

                    rtn = FindValue("管道内水头损失", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit15.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit15.Text = "5.00"
                    End If

                    rtn = FindValue("调节系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit16.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit16.Text = "1.15"
                    End If


                    rtn = FindValue("贮水系数", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit17.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit17.Text = "0.20"
                    End If

                    rtn = FindValue("生产用水量", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit18.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit18.Text = "20.00"
                    End If

                    rtn = FindValue("生活用水量", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit19.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit19.Text = "1.00"
                    End If

                    ' The last load step in this Case. Keep the key text identical to the one used
                    ' at save time, or the default of 6.00 will always appear.
                    rtn = FindValue("水池与水源之间高差", "")
                    If rtn <> -1 Then
                        clsForm.TextEdit20.Text = getdata(rtn)
                    Else
                        clsForm.TextEdit20.Text = "6.00"
                    End If

                End If
        End Select
        ' clsForm was passed ByVal, so this clears only the local copy of the reference. The
        ' caller's form variable is untouched, and the form is neither closed nor disposed.
        clsForm = Nothing
    End Sub
End Module
