Imports CADLib
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports ZalvaNo.Platform
Imports SGJSnet.SGJSBLL
Imports SGJSnet.DataForWord

Partial Module Data

    '对应窗体名字：FRMFLOORSUPPORT
    Private Sub UpdateDataFloorSupport(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' The form arrives as Object, so every member access below such as TextEdit17 or
        ' CheckEdit2 is late-bound and resolved at run time; renaming or removing a control on the
        ' form will not fail to compile but will throw when this branch runs.
        Dim frm As Object
        ' Holds the position returned by FindValue for the current key; it is reused for every
        ' field, and -1 means the key was not found.
        Dim lngIndex As Integer

        frm = clsForm

        ' True copies the form's controls out through SetValue; False fills the controls from
        ' stored values via FindValue and getdata. Both branches must list the same keys, spelled
        ' identically, or a value written under one key is never found on load and the default is
        ' shown instead.
        If blnToData = True Then
            ' The name is upper-cased before matching, so the comparison ignores case; a form with
            ' any other name falls through and nothing is written.
            Select Case UCase(frm.Name)
                Case "FRMFLOORSUPPORT"
                    ' Text boxes are passed on as raw text with no numeric check, so whatever the
                    ' user typed, including an empty string, is what gets stored under the key.
                    SetValue("楼板回顶计算单元长度", CStr(frm.TextEdit17.Text), "")
                    SetValue("楼板回顶计算单元宽度", CStr(frm.TextEdit18.Text), "")
                    SetValue("楼板厚度", CStr(frm.TextEdit19.Text), "")
                    SetValue("楼板层间高度", CStr(frm.TextEdit20.Text), "")
                    SetValue("钢筋混凝土自重", CStr(frm.TextEdit21.Text), "")
                    ' The check box is flattened to "1" or "0" so the load branch can test it with
                    ' Val; a checked box stores "1" and an unchecked one stores "0".
                    SetValue("是否楼板顶部荷载设计值", CStr(IIf(frm.CheckEdit2.Checked, 1, 0)), "")
                    SetValue("楼板顶部荷载设计值", CStr(frm.TextEdit10.Text), "")
                    SetValue("楼板顶部静荷载标准值", CStr(frm.TextEdit22.Text), "")
                    SetValue("楼板顶部活荷载标准值", CStr(frm.TextEdit23.Text), "")
                    SetValue("楼板顶部动力荷载标准值", CStr(frm.TextEdit12.Text), "")
                    SetValue("楼板顶部动力系数", CStr(frm.TextEdit13.Text), "")
                    SetValue("结构重要性系数", CStr(frm.TextEdit25.Text), "")
                    SetValue("承载力设计值调整系数", CStr(frm.TextEdit36.Text), "")
                    SetValue("是否考虑楼板自身承载", CStr(IIf(frm.CheckEdit1.Checked, 1, 0)), "")
                    SetValue("楼板承载力设计值", CStr(frm.TextEdit27.Text), "")
                    SetValue("楼板承载折减系数", CStr(frm.TextEdit26.Text), "")
                    ' The combo box is saved by SelectedIndex, not by its text, so the stored
                    ' number refers to an item's position; reordering or inserting items in this
                    ' list changes the meaning of previously saved data, and no selection stores
                    ' "-1".
                    SetValue("回顶支撑类型", CStr(frm.ComboBoxEdit1.SelectedIndex), "")
                    SetValue("纵向间距", CStr(frm.TextEdit1.Text), "")
                    SetValue("横向间距", CStr(frm.TextEdit2.Text), "")
                    SetValue("水平杆步距", CStr(frm.TextEdit3.Text), "")
                    SetValue("顶层步距", CStr(frm.TextEdit4.Text), "")
                    SetValue("扫地杆高度", CStr(frm.TextEdit5.Text), "")
                    SetValue("立杆上端悬臂长度", CStr(frm.TextEdit6.Text), "")
                    SetValue("剪刀撑设置类型", CStr(frm.ComboBoxEdit3.SelectedIndex), "")
                    SetValue("顶部立杆计算长度系数", CStr(frm.TextEdit7.Text), "")
                    SetValue("非顶部立杆计算长度系数", CStr(frm.TextEdit8.Text), "")
                    SetValue("立杆计算长度修正系数", CStr(frm.TextEdit9.Text), "")
                    SetValue("搭设高度调整系数", CStr(frm.TextEdit11.Text), "")
                    ' Unlike the other combo boxes, pipe diameter and wall thickness are saved by
                    ' Text, so a value the user typed that is not in the list still round-trips
                    ' unchanged.
                    SetValue("架体钢管类型直径", CStr(frm.ComboBoxEdit12.Text), "")
                    SetValue("架体钢管类型壁厚", CStr(frm.ComboBoxEdit11.Text), "")
                    SetValue("抗压强度设计值", CStr(frm.TextEdit14.Text), "")
                    SetValue("可调托座承载力容许值", CStr(frm.TextEdit15.Text), "")
                    SetValue("支撑立杆每米高度自重标准值", CStr(frm.TextEdit16.Text), "")
            End Select
        Else
            ' Each field below follows the same pattern: look up the key and, if FindValue returns
            ' -1, put a fixed default into the control. The default is used only when the key is
            ' absent; a key that exists with an empty value leaves the control empty.
            Select Case UCase(frm.Name)
                Case "FRMFLOORSUPPORT"
                    ' The second argument is an empty string here, matching the empty third
                    ' argument passed to SetValue in the save branch for the same key.
                    lngIndex = FindValue("楼板回顶计算单元长度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit17.Text = getdata(lngIndex)
                    Else
                        ' Defaults are literal strings rather than numbers, so they appear in the
                        ' text box with exactly the decimals written here, for example "6.0"
                        ' rather than "6".
                        frm.TextEdit17.Text = "6.0"
                    End If

                    lngIndex = FindValue("楼板回顶计算单元宽度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit18.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit18.Text = "6.0"
                    End If

                    lngIndex = FindValue("楼板厚度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit19.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit19.Text = "0.20"
                    End If

                    lngIndex = FindValue("楼板层间高度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit20.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit20.Text = "5.0"
                    End If

                    lngIndex = FindValue("钢筋混凝土自重", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit21.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit21.Text = "25.1"
                    End If

                    lngIndex = FindValue("是否楼板顶部荷载设计值", "")
                    If lngIndex <> -1 Then
                        ' Only a stored value whose Val equals 1 checks the box; "1" or "1.0"
                        ' gives checked, while "0", an empty string, or text such as "True" gives
                        ' Val 0 and leaves it unchecked.
                        frm.CheckEdit2.Checked = IIf(Val(getdata(lngIndex)) = 1, True, False)
                    Else
                        ' This box starts unchecked when nothing is stored, whereas CheckEdit1
                        ' further down starts checked; the two defaults differ deliberately in the
                        ' code and must not be unified when editing.
                        frm.CheckEdit2.Checked = False
                    End If

                    lngIndex = FindValue("楼板顶部荷载设计值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit10.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit10.Text = "2.00"
                    End If

                    lngIndex = FindValue("楼板顶部静荷载标准值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit22.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit22.Text = "5.00"
                    End If

                    lngIndex = FindValue("楼板顶部活荷载标准值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit23.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit23.Text = "2.50"
                    End If

                    lngIndex = FindValue("楼板顶部动力荷载标准值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit12.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit12.Text = "0.00"
                    End If

                    lngIndex = FindValue("楼板顶部动力系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit13.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit13.Text = "1.35"
                    End If

                    lngIndex = FindValue("结构重要性系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit25.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit25.Text = "1.0"
                    End If

                    lngIndex = FindValue("承载力设计值调整系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit36.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit36.Text = "1.0"
                    End If

                    lngIndex = FindValue("是否考虑楼板自身承载", "")
                    If lngIndex <> -1 Then
                        ' Same 1/0 decoding as CheckEdit2 above; any stored value other than one
                        ' that Val reads as 1 unchecks the box.
                        frm.CheckEdit1.Checked = IIf(Val(getdata(lngIndex)) = 1, True, False)
                    Else
                        ' With no stored entry this option defaults to checked, so a fresh form
                        ' treats it as on until the user clears it.
                        frm.CheckEdit1.Checked = True
                    End If

                    lngIndex = FindValue("楼板承载力设计值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit27.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit27.Text = "2.0"
                    End If

                    lngIndex = FindValue("楼板承载折减系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit26.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit26.Text = "0.8"
                    End If

                    ' The support type is restored by position, the inverse of how it was saved;
                    ' the stored text is turned back into an index with Val, so "2" selects the
                    ' third item.
                    lngIndex = FindValue("回顶支撑类型", "")
                    If lngIndex <> -1 Then
                        ' Val returns a Double, which is narrowed to the integer SelectedIndex by
                        ' the late-bound assignment; a stored "-1" restores the no-selection state
                        ' that was saved.
                        frm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngIndex))
                    Else
                        frm.ComboBoxEdit1.SelectedIndex = 0
                    End If

                    lngIndex = FindValue("纵向间距", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit1.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit1.Text = "0.6"
                    End If

                    lngIndex = FindValue("横向间距", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit2.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit2.Text = "0.6"
                    End If

                    lngIndex = FindValue("水平杆步距", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit3.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit3.Text = "1.5"
                    End If

                    lngIndex = FindValue("顶层步距", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit4.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit4.Text = "1.0"
                    End If

                    lngIndex = FindValue("扫地杆高度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit5.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit5.Text = "0.2"
                    End If

                    lngIndex = FindValue("立杆上端悬臂长度", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit6.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit6.Text = "0.3"
                    End If

                    lngIndex = FindValue("剪刀撑设置类型", "")
                    If lngIndex <> -1 Then
                        ' Restored by index like the support type above, so the item order of
                        ' ComboBoxEdit3 must stay in step with what was saved; with no stored
                        ' entry the first item is selected.
                        frm.ComboBoxEdit3.SelectedIndex = Val(getdata(lngIndex))
                    Else
                        frm.ComboBoxEdit3.SelectedIndex = 0
                    End If

                    lngIndex = FindValue("顶部立杆计算长度系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit7.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit7.Text = "1.54"
                    End If

                    lngIndex = FindValue("非顶部立杆计算长度系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit8.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit8.Text = "1.95"
                    End If

                    lngIndex = FindValue("立杆计算长度修正系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit9.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit9.Text = "1.05"
                    End If

                    lngIndex = FindValue("搭设高度调整系数", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit11.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit11.Text = "1.00"
                    End If

                    lngIndex = FindValue("架体钢管类型直径", "")
                    If lngIndex <> -1 Then
                        ' These two combo boxes are restored by assigning Text, matching how they
                        ' were saved, so the stored value appears even if it is not one of the
                        ' list items.
                        frm.ComboBoxEdit12.Text = getdata(lngIndex)
                    Else
                        frm.ComboBoxEdit12.Text = "48.3"
                    End If

                    lngIndex = FindValue("架体钢管类型壁厚", "")
                    If lngIndex <> -1 Then
                        frm.ComboBoxEdit11.Text = getdata(lngIndex)
                    Else
                        frm.ComboBoxEdit11.Text = "3.6"
                    End If

                    lngIndex = FindValue("抗压强度设计值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit14.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit14.Text = "300"
                    End If

                    lngIndex = FindValue("可调托座承载力容许值", "")
                    If lngIndex <> -1 Then
                        frm.TextEdit15.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit15.Text = "100"
                    End If

                    lngIndex = FindValue("支撑立杆每米高度自重标准值", "")
                    If lngIndex <> -1 Then
                        ' This is the last key in both branches; a new field needs a SetValue line
                        ' in the save branch and a matching FindValue block here with its own
                        ' default.
                        frm.TextEdit16.Text = getdata(lngIndex)
                    Else
                        frm.TextEdit16.Text = "0.15"
                    End If
            End Select
        End If
        ' Clears only the local reference; the form passed in as clsForm is still held by the
        ' caller and is not closed or disposed here.
        frm = Nothing
    End Sub

End Module
