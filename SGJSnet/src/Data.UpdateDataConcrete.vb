' Copies the inputs of several concrete calculation forms into the module's keyed value store and
' back again, depending on the direction flag. UpdateDataConcrete picks a branch from the form's
' upper-cased Name. When saving, it passes each control's value to SetValue under a fixed Chinese
' key. When loading, it looks up each key with FindValue and copies getdata(row) into the control
' when the row is not -1; otherwise it applies a hard-coded default, so a form always has a
' starting value. A key spelled differently in the save and load halves would be stored under one
' name and read under another.
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data

Partial Module Data

    ''' <summary>
    ''' blnToData True moves values from clsForm into the store, and False fills clsForm from the
    ''' store. clsForm is typed Object, so every control reference such as TextEdit1 or CheckEdit2
    ''' is resolved by late binding at run time. A form that lacks one of these controls fails only
    ''' when its branch runs, not at compile time.
    ''' </summary>
    Private Sub UpdateDataConcrete(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' This holds the row index returned by FindValue and is reused for every key. -1 means the
        ' key is not stored.
        Dim intRow As Integer
        ' The Name is upper-cased before matching, so "frmBZC" and "FRMBZC" select the same
        ' branch. A form whose name matches no case is left untouched, because there is no Case
        ' Else.
        Select Case UCase(clsForm.Name)
            ' This branch handles six mix ratio inputs. The text boxes are not saved in numeric
            ' order (1, 3, 5, 2, 4, 6), and the load half must pair the same control with the same
            ' key.
            Case "FRMTLLCONCRETE" '砂枷重量比
                If blnToData Then
                    ' Text is stored exactly as typed, with no numeric check, so whatever the user
                    ' entered comes back unchanged on load.
                    SetValue("砂与灰重量比", clsForm.TextEdit1.Text, "") '砂与灰重量比
                    SetValue("碎石与灰重量比", clsForm.TextEdit3.Text, "") '碎石与灰重量比
                    SetValue("水灰重量比", clsForm.TextEdit5.Text, "") '水灰重量比
                    SetValue("砂含水率", clsForm.TextEdit2.Text, "") '砂含水率
                    SetValue("碎石含水率", clsForm.TextEdit4.Text, "") '碎石含水率
                    SetValue("水泥每次投料量", clsForm.TextEdit6.Text, "") '水泥每次投料量
                Else
                    ' This is the lookup pattern used throughout the load half: FindValue gives a
                    ' row index, and getdata(intRow) returns the stored value for that row. The
                    ' empty second argument matches the one given to SetValue when saving.
                    intRow = FindValue("砂与灰重量比", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intRow)
                    Else
                        ' This default applies only when the key has never been saved. A key saved
                        ' with an empty text box is found and restores the empty text instead of
                        ' "2.23".
                        clsForm.TextEdit1.Text = "2.23"
                    End If
                    intRow = FindValue("碎石与灰重量比", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit3.Text = "3.97"
                    End If
                    intRow = FindValue("水灰重量比", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit5.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit5.Text = "0.59"
                    End If
                    intRow = FindValue("砂含水率", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit2.Text = "3"
                    End If
                    intRow = FindValue("碎石含水率", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit4.Text = "1"
                    End If
                    intRow = FindValue("水泥每次投料量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit6.Text = "300"
                    End If
                End If

            ' This branch handles the pumping form. It has two check boxes, fourteen text boxes,
            ' four button edits and six spin edits, all saved under separate keys.
            Case "FRMBSCONCRETE" '泵送施工
                If blnToData Then
                    ' Check boxes are stored as the numbers 1 and 0 rather than as True or False.
                    ' The load half below compares Val of the stored text to 1.
                    SetValue("泵车和搅拌车数量计算", IIf(clsForm.CheckEdit1.Checked, 1, 0), "") '泵车和搅拌车数量计算
                    SetValue("泵车输送能力计算", IIf(clsForm.CheckEdit2.Checked, 1, 0), "") '泵车输送能力计算
                    SetValue("混凝土浇灌量", clsForm.TextEdit1.Text, "") '混凝土浇灌量
                    SetValue("泵车最大排量", clsForm.TextEdit3.Text, "") '泵车最大排量
                    SetValue("泵送作业效率", clsForm.TextEdit5.Text, "") '泵送作业效率
                    SetValue("搅拌运输车容量", clsForm.TextEdit7.Text, "") '搅拌运输车容量
                    SetValue("搅拌运输车车速", clsForm.TextEdit2.Text, "") '搅拌运输车车速
                    SetValue("往返距离", clsForm.TextEdit4.Text, "") '往返距离
                    SetValue("总停车时间", clsForm.TextEdit6.Text, "") '总停车时间
                    SetValue("配管条件系数", clsForm.TextEdit8.Text, "") '配管条件系数
                    SetValue("泵车的最大泵压", clsForm.TextEdit9.Text, "") '泵车的最大泵压
                    SetValue("混凝土平均流速", clsForm.TextEdit11.Text, "") '混凝土平均流速
                    SetValue("混凝土坍落度", clsForm.TextEdit10.Text, "") '混凝土坍落度
                    SetValue("混凝土输送管直径", clsForm.TextEdit12.Text, "") '混凝土输送管直径
                    SetValue("混凝土水平配管的总长度", clsForm.TextEdit13.Text, "") '混凝土水平配管的总长度
                    SetValue("混凝土垂直配管的总长度", clsForm.TextEdit14.Text, "") '混凝土垂直配管的总长度
                    ' Button edits store their displayed text. Whatever value was put into the
                    ' text, whether by the user or by the editor's button, is saved the same way.
                    SetValue("混凝土每米垂直管的换算长度", clsForm.ButtonEdit1.Text, "") '混凝土每米垂直管的换算长度
                    SetValue("混凝土每米软管的换算长度", clsForm.ButtonEdit2.Text, "") '混凝土每米软管的换算长度
                    SetValue("混凝土每米弯管的换算长度", clsForm.ButtonEdit3.Text, "") '混凝土每米弯管的换算长度
                    SetValue("混凝土每米变径管的换算长度", clsForm.ButtonEdit4.Text, "") '混凝土每米变径管的换算长度
                    ' Spin edits are saved through their Text, not a numeric Value, so the count
                    ' goes into the store as a string such as "2".
                    SetValue("混凝土软管根数", clsForm.SpinEdit1.Text, "") '混凝土软管根数
                    SetValue("混凝土弯管个数", clsForm.SpinEdit2.Text, "") '混凝土弯管个数
                    SetValue("混凝土变径管个数", clsForm.SpinEdit3.Text, "") '混凝土变径管个数
                    SetValue("混凝土管路截止阀个数", clsForm.SpinEdit4.Text, "") '混凝土管路截止阀个数
                    SetValue("混凝土分配阀个数", clsForm.SpinEdit5.Text, "") '混凝土分配阀个数
                    SetValue("混凝土Y形管个数", clsForm.SpinEdit6.Text, "") '混凝土Y形管个数
                Else
                    intRow = FindValue("泵车和搅拌车数量计算", "")
                    If intRow <> -1 Then
                        ' Only a stored value whose Val is exactly 1 checks the box. "0", an empty
                        ' string or any other number leaves it unchecked.
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(intRow)) = 1, True, False)
                    Else
                        ' This box defaults to checked and CheckEdit2 defaults to unchecked, so a
                        ' new record starts with only the vehicle count calculation turned on.
                        clsForm.CheckEdit1.Checked = True
                    End If
                    intRow = FindValue("泵车输送能力计算", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(intRow)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    intRow = FindValue("混凝土浇灌量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit1.Text = "90.00"
                    End If
                    intRow = FindValue("泵车最大排量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit3.Text = "25"
                    End If
                    intRow = FindValue("泵送作业效率", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit5.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit5.Text = "0.6"
                    End If
                    intRow = FindValue("搅拌运输车容量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit7.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit7.Text = "6.00"
                    End If
                    intRow = FindValue("搅拌运输车车速", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit2.Text = "30.00"
                    End If
                    intRow = FindValue("往返距离", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit4.Text = "10.00"
                    End If
                    intRow = FindValue("总停车时间", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit6.Text = "1.00"
                    End If
                    intRow = FindValue("配管条件系数", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit8.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit8.Text = "0.9"
                    End If
                    intRow = FindValue("泵车的最大泵压", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit9.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit9.Text = "4.71"
                    End If
                    intRow = FindValue("混凝土平均流速", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit11.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit11.Text = "0.56"
                    End If
                    intRow = FindValue("混凝土坍落度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit10.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit10.Text = "180"
                    End If
                    intRow = FindValue("混凝土输送管直径", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit12.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit12.Text = "125"
                    End If
                    intRow = FindValue("混凝土水平配管的总长度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit13.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit13.Text = "120"
                    End If
                    intRow = FindValue("混凝土垂直配管的总长度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit14.Text = getdata(intRow)
                    Else
                        ' A vertical pipe length of "0" by default means a new record assumes
                        ' horizontal piping only, unless the user changes it.
                        clsForm.TextEdit14.Text = "0"
                    End If
                    intRow = FindValue("混凝土每米垂直管的换算长度", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit1.Text = "3"
                    End If
                    intRow = FindValue("混凝土每米软管的换算长度", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit2.Text = "20"
                    End If
                    intRow = FindValue("混凝土每米弯管的换算长度", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit3.Text = "12"
                    End If
                    intRow = FindValue("混凝土每米变径管的换算长度", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit4.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit4.Text = "16"
                    End If
                    intRow = FindValue("混凝土软管根数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit1.Text = "1"
                    End If
                    intRow = FindValue("混凝土弯管个数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit2.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit2.Text = "2"
                    End If
                    intRow = FindValue("混凝土变径管个数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit3.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit3.Text = "3"
                    End If
                    intRow = FindValue("混凝土管路截止阀个数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit4.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit4.Text = "0"
                    End If
                    intRow = FindValue("混凝土分配阀个数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit5.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit5.Text = "1"
                    End If
                    intRow = FindValue("混凝土Y形管个数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit6.Text = getdata(intRow)
                    Else
                        clsForm.SpinEdit6.Text = "1"
                    End If
                End If
            ' This branch handles the standard deviation form: which method is chosen, a table row
            ' count, and a free-text data field.
            Case "FRMBZC" '标准差
                If blnToData Then
                    ' The radio group is stored by its SelectedIndex, a number, so reloading
                    ' depends on the group's items keeping the same order.
                    SetValue("标准差采用方法", clsForm.RadioGroup1.SelectedIndex, "") '标准差采用方法
                    SetValue("标准差表格行数", clsForm.SpinEdit1.Text, "") '标准差表格行数
                    SetValue("资料数据", clsForm.TextEdit1.Text, "") '资料数据
                Else
                    intRow = FindValue("标准差采用方法", "")
                    If intRow <> -1 Then
                        ' Val turns the stored text back into an index. For example, a stored "1"
                        ' selects the second item. Text that does not start with a number gives 0,
                        ' the first item.
                        clsForm.RadioGroup1.SelectedIndex = Val(getdata(intRow))
                    Else
                        clsForm.RadioGroup1.SelectedIndex = 0
                    End If
                    intRow = FindValue("标准差表格行数", "")
                    If intRow <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(intRow)
                    Else
                        ' The row count and the data text both default to empty strings rather
                        ' than numbers, so a new record starts with these fields blank.
                        clsForm.SpinEdit1.Text = ""
                    End If
                    intRow = FindValue("资料数据", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit1.Text = ""
                    End If
                End If
            ' This branch handles the mix proportion form. It holds about three dozen values:
            ' combo box texts and indexes, densities, moisture contents, and option flags.
            Case "FRMPHBCOMMON" '瑞士密度法
                If blnToData Then
                    SetValue("混凝土设计强度", clsForm.ComboBoxEdit1.Text, "")
                    SetValue("水泥标号", clsForm.ComboBoxEdit2.Text, "")
                    SetValue("砂类型", clsForm.ComboBoxEdit3.Text, "")
                    SetValue("标准差取值", clsForm.ButtonEdit1.Text, "")
                    SetValue("混凝土含气率", clsForm.ButtonEdit2.Text, "")
                    SetValue("混凝土干朔性", clsForm.ComboBoxEdit5.Text, "")
                    SetValue("坍落度", clsForm.TextEdit5.Text, "")
                    SetValue("石子类型", clsForm.ComboBoxEdit4.Text, "")
                    SetValue("石子最大粒径", clsForm.TextEdit1.Text, "")
                    SetValue("混凝土表观密度实测值", clsForm.TextEdit11.Text, "")
                    SetValue("粗骨料表观密度", clsForm.TextEdit2.Text, "")
                    SetValue("细骨料表观密度", clsForm.TextEdit3.Text, "")
                    SetValue("水泥密度", clsForm.TextEdit4.Text, "")
                    SetValue("粉煤灰密度", clsForm.TextEdit8.Text, "")
                    SetValue("水泥28d抗压强度实测值", clsForm.PopupContainerEdit3.Text, "")
                    ' The reduction rate is typed as a percentage but stored as a fraction. The
                    ' text is converted to a number and divided by 100, so typing 15 stores 0.15,
                    ' and the text must be numeric for this division to succeed.
                    SetValue("外加剂的减水率", clsForm.TextEdit7.Text / 100, "")
                    SetValue("混凝土粉煤灰取代率", clsForm.ButtonEdit7.Text, "")
                    SetValue("混凝土拌和物假定密度", clsForm.PopupContainerEdit4.Text, "")
                    SetValue("混凝土最大水灰比", clsForm.ButtonEdit3.Text, "")
                    SetValue("混凝土粗骨料含水率", clsForm.TextEdit9.Text, "")
                    SetValue("混凝土细骨料含水率", clsForm.TextEdit10.Text, "")
                    SetValue("混凝土试拌量", clsForm.TextEdit12.Text, "")
                    SetValue("混凝土最小水泥用量", clsForm.ButtonEdit4.Text, "")

                    ' The option check boxes in this block are stored as 1 or 0, the same way as
                    ' on the pumping form.
                    SetValue("是否掺粉煤灰", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    SetValue("水泥类型", clsForm.ComboBoxEdit7.Text, "")
                    SetValue("粉煤灰类型", clsForm.ComboBoxEdit8.Text, "")
                    ' These two combo boxes, along with ComboBoxEdit11, are stored by
                    ' SelectedIndex. The others in this branch are stored by their Text, so their
                    ' load calls set Text instead.
                    SetValue("粉煤灰取代率方式", clsForm.ComboBoxEdit9.SelectedIndex, "")
                    SetValue("粗细骨料计算方式", clsForm.ComboBoxEdit6.SelectedIndex, "")
                    ' This key is always written as "0" and does not read any control, so every
                    ' save resets it for this form.
                    SetValue("轻骨料混凝土配合比", "0", "")
                    SetValue("抗冻混凝土", IIf(clsForm.CheckEdit4.Checked, 1, 0), "")
                    ' The air-entraining choice is stored as the radio group's index.
                    SetValue("掺引气剂", clsForm.RadioGroup1.SelectedIndex, "")
                    SetValue("混凝土抗冻等级", clsForm.ComboBoxEdit11.SelectedIndex, "")
                    SetValue("抗渗混凝土配合比", IIf(clsForm.CheckEdit3.Checked, 1, 0), "")
                    ' The key name ends in "1" and is used unchanged in the load half below. Both
                    ' halves must keep the exact same string.
                    SetValue("抗渗等级1", clsForm.ComboBoxEdit10.Text, "")
                    SetValue("用户控制砂率", IIf(clsForm.CheckEdit5.Checked, 1, 0), "") '用户控制
                    SetValue("用户控制用水量", IIf(clsForm.CheckEdit6.Checked, 1, 0), "")
                    SetValue("用户控制水泥用量", IIf(clsForm.CheckEdit7.Checked, 1, 0), "")
                    SetValue("用户控制水灰比", IIf(clsForm.CheckEdit8.Checked, 1, 0), "")
                    SetValue("混凝土外加剂", IIf(clsForm.CheckEdit1.Checked, 1, 0), "") '外加剂
                    SetValue("混凝土外加剂掺量", clsForm.TextEdit6.Text, "")

                Else
                    ' Combo boxes stored by text get that text back. When nothing is stored, the
                    ' default picks an item by position, so the default depends on the order of
                    ' the combo's item list.
                    intRow = FindValue("混凝土设计强度", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(intRow)
                    Else
                        ' Index 5 is the sixth entry in ComboBoxEdit1's list. If that list
                        ' changes, the default changes with it.
                        clsForm.ComboBoxEdit1.SelectedIndex = 5
                    End If
                    intRow = FindValue("水泥标号", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit2.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    intRow = FindValue("砂类型", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit3.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 1
                    End If
                    ' This key has no else branch. When it is missing, ButtonEdit1 keeps whatever
                    ' text it already had instead of getting a default.
                    intRow = FindValue("标准差取值", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(intRow)
                    End If
                    intRow = FindValue("石子类型", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit4.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If
                    intRow = FindValue("石子最大粒径", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intRow)
                    Else
                        ' A numeric literal is assigned to Text. The late-bound assignment
                        ' converts it, so the box shows "20", and likewise 2410 and 30 below.
                        clsForm.TextEdit1.Text = 20
                    End If
                    intRow = FindValue("混凝土表观密度实测值", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit11.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit11.Text = 2410
                    End If
                    intRow = FindValue("混凝土含气率", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit2.Text = "1.00"
                    End If
                    intRow = FindValue("混凝土干朔性", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit5.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 0
                    End If
                    intRow = FindValue("坍落度", "")
                    If intRow <> -1 Then
                        ' Only part of the stored slump text is shown: the comma-separated piece
                        ' picked by mdlPublic.GetSubStr with index 1. The save half stores the
                        ' whole TextEdit5 text, with no splitting.
                        clsForm.TextEdit5.Text = mdlPublic.GetSubStr(getdata(intRow), 1, ",")
                    Else
                        clsForm.TextEdit5.Text = 30
                    End If
                    intRow = FindValue("粗骨料表观密度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit2.Text = "2650.00"
                    End If
                    intRow = FindValue("细骨料表观密度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit3.Text = "2560.00"
                    End If
                    intRow = FindValue("水泥密度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit4.Text = "3000.00"
                    End If
                    intRow = FindValue("粉煤灰密度", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit8.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit8.Text = "2200.00"
                    End If
                    ' Like the standard deviation value, the measured cement strength has no
                    ' default when it is missing, so PopupContainerEdit3 keeps its current text.
                    intRow = FindValue("水泥28d抗压强度实测值", "")
                    If intRow <> -1 Then
                        clsForm.PopupContainerEdit3.Text = getdata(intRow)
                    End If
                    intRow = FindValue("外加剂的减水率", "")
                    If intRow <> -1 Then
                        ' This reverses the division done when saving. A stored "0.15" becomes 15
                        ' on screen, and CDec avoids a floating-point display such as
                        ' 15.000000000000002. Stored text that is not numeric gives Val 0, which
                        ' shows as 0.
                        clsForm.TextEdit7.Text = CDec(Val(getdata(intRow))) * 100
                    Else
                        clsForm.TextEdit7.Text = "0.00"
                    End If
                    intRow = FindValue("混凝土粉煤灰取代率", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit7.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit7.Text = "15"
                    End If
                    intRow = FindValue("混凝土拌和物假定密度", "")
                    If intRow <> -1 Then
                        clsForm.PopupContainerEdit4.Text = getdata(intRow)
                    Else
                        clsForm.PopupContainerEdit4.Text = "2450"
                    End If
                    intRow = FindValue("混凝土最大水灰比", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit3.Text = "0.65"
                    End If
                    intRow = FindValue("混凝土粗骨料含水率", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit9.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit9.Text = "2.0"
                    End If
                    intRow = FindValue("混凝土细骨料含水率", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit10.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit10.Text = "3.5"
                    End If
                    intRow = FindValue("混凝土试拌量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit12.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit12.Text = "0.05"
                    End If
                    intRow = FindValue("混凝土最小水泥用量", "")
                    If intRow <> -1 Then
                        clsForm.ButtonEdit4.Text = getdata(intRow)
                    Else
                        clsForm.ButtonEdit4.Text = "260"
                    End If
                    ' Unlike the pumping form, these check boxes are restored by converting the
                    ' stored string straight to Boolean. "1" gives True, "0" gives False, and any
                    ' other non-zero number also gives True.
                    intRow = FindValue("是否掺粉煤灰", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    intRow = FindValue("抗冻混凝土", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit4.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit4.Checked = False
                    End If
                    intRow = FindValue("抗渗混凝土配合比", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit3.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit3.Checked = False
                    End If
                    ' The saved index is read back as a two-way choice only.
                    intRow = FindValue("掺引气剂", "")
                    If intRow <> -1 Then
                        ' Only a stored 1 selects the second radio item. A stored 0, or any other
                        ' index such as 2, falls back to the first item.
                        If Val(getdata(intRow)) = 1 Then
                            clsForm.RadioGroup1.SelectedIndex = 1
                        Else
                            clsForm.RadioGroup1.SelectedIndex = 0
                        End If
                    Else
                        ' When the key is missing, the default is index 1, the same choice as a
                        ' stored 1.
                        clsForm.RadioGroup1.SelectedIndex = 1
                    End If
                    intRow = FindValue("水泥类型", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit7.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' The frost resistance grade is restored by index through Val. A stored "3",
                    ' for example, selects the fourth grade, so that combo's item order must not
                    ' change between saving and loading.
                    intRow = FindValue("混凝土抗冻等级", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit11.SelectedIndex = Val(getdata(intRow))
                    Else
                        clsForm.ComboBoxEdit11.SelectedIndex = 0
                    End If
                    intRow = FindValue("粉煤灰类型", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit8.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit8.SelectedIndex = 0
                    End If
                    intRow = FindValue("粉煤灰取代率方式", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit9.SelectedIndex = Val(getdata(intRow))
                    Else
                        clsForm.ComboBoxEdit9.SelectedIndex = 0
                    End If
                    intRow = FindValue("粗细骨料计算方式", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit6.SelectedIndex = Val(getdata(intRow))
                    Else
                        clsForm.ComboBoxEdit6.SelectedIndex = 0
                    End If
                    intRow = FindValue("抗渗等级1", "")
                    If intRow <> -1 Then
                        clsForm.ComboBoxEdit10.Text = getdata(intRow)
                    Else
                        clsForm.ComboBoxEdit10.SelectedIndex = 0
                    End If
                    intRow = FindValue("用户控制砂率", "") '用户控制
                    If intRow <> -1 Then
                        clsForm.CheckEdit5.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit5.Checked = False
                    End If
                    intRow = FindValue("用户控制用水量", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit6.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit6.Checked = False
                    End If
                    intRow = FindValue("用户控制水泥用量", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit7.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit7.Checked = False
                    End If
                    intRow = FindValue("用户控制水灰比", "")
                    If intRow <> -1 Then
                        clsForm.CheckEdit8.Checked = IIf(getdata(intRow), True, False)
                    Else
                        clsForm.CheckEdit8.Checked = False
                    End If
                    ' The admixture option is stored under its own key, separate from the
                    ' admixture dosage that follows.
                    intRow = FindValue("混凝土外加剂", "") '外加剂
                    If intRow <> -1 Then
                        clsForm.CheckEdit1.Checked = IIf(getdata(intRow), True, False)
                    Else
                        ' This is the only option box in this branch that defaults to checked. It
                        ' pairs with the 0.5 dosage default, so a new mix starts with an admixture
                        ' turned on.
                        clsForm.CheckEdit1.Checked = True
                    End If
                    intRow = FindValue("混凝土外加剂掺量", "")
                    If intRow <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intRow)
                    Else
                        clsForm.TextEdit6.Text = "0.5"
                    End If
                End If
        End Select
        ' Because clsForm is passed ByVal, this clears only the local reference. The caller's form
        ' variable and the form itself are unaffected.
        clsForm = Nothing
    End Sub



End Module
