' Moves blasting-calculation inputs in both directions between four input forms and a keyed value
' store. UpdataDataBaoPo gets a direction flag and a late-bound form object, and picks a branch by
' the form's upper-cased Name. When saving, it writes each control's text, combo index or 0/1
' check state through SetValue under a fixed string key. When loading, it looks up each key with
' FindValue, reads the record through getdata if one is found, and otherwise puts a hard-coded
' default into the control. The key strings are the only link between the save and load halves, so
' a key and its control must be paired the same way in both.
Imports Microsoft.VisualBasic.DateAndTime
Imports DevExpress.Utils
Imports System.Data.SqlTypes
Imports DevExpress.XtraEditors.Controls
Imports TracksSolution
Imports DevExpress.XtraEditors
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports UniteText.ODMTable
Imports System.Reflection
Imports WCFNet
Partial Module Data


    ''' <summary>
    ''' Copies one form's inputs to or from the store. When blnToData is True, data goes from form
    ''' to store; when False, it goes from store to form. clsForm is typed Object, so every access
    ''' such as clsForm.TextEdit1 is late-bound and resolved at run time. If a form whose Name
    ''' matches a case lacks one of the listed controls, a MissingMemberException is raised at that
    ''' access, and the writes or assignments made earlier in that case stay applied.
    ''' </summary>
    Private Sub UpdataDataBaoPo(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Holds the record id returned by FindValue, where -1 means the key has no record. The
        ' variable is reused for every lookup, and each lookup overwrites it before its -1 check,
        ' so no value carries over between keys.
        Dim lngRecID As Long
        Dim strForm(20) As String
        ' True runs the save branch below, which touches only SetValue. False runs the load
        ' branch, which touches only FindValue, getdata and the form's controls.
        If blnToData Then
            ' UCase makes the match ignore the letter case of the form's Name, so "frmBaoPoSafe"
            ' and "FRMBAOPOSAFE" both select the same case. A Name matching none of the four cases
            ' falls through, and the call does nothing.
            Select Case UCase(clsForm.Name)
                ' Keys on this form carry suffixes 0 to 3, one per calculation section. The suffix
                ' keeps same-named quantities in different sections apart, for example 最小抵抗线0,
                ' 最小抵抗线2 and 最小抵抗线3 are three separate records.
                Case "FRMBAOPOGENERAL"
                    ' IIf turns the check state into 1 or 0. On load, only a stored value whose
                    ' Val equals 1 re-checks the box, so the two halves agree only while this
                    ' encoding stays 1/0.
                    SetValue("爆破形式0", IIf(clsForm.CheckEdit1.Checked, 1, 0), "")
                    ' The control's Text is stored exactly as typed, with no numeric check or
                    ' reformatting. Whatever is saved here is placed back into Text unchanged on
                    ' load, including non-numeric or empty input.
                    SetValue("阶梯高度0", clsForm.TextEdit1.Text, "")
                    SetValue("钻孔深度0", clsForm.PopupContainerEdit5.Text, "")
                    SetValue("最小抵抗线0", clsForm.PopupContainerEdit1.Text, "")
                    SetValue("炮孔间距0", clsForm.PopupContainerEdit2.Text, "")
                    SetValue("排距0", clsForm.PopupContainerEdit3.Text, "")
                    SetValue("炸药单位消耗量0", clsForm.ButtonEdit4.Text, "")
                    ' The combo's SelectedIndex is stored, not its displayed text. A saved record
                    ' therefore means a position in the item list, and reordering or inserting
                    ' items in the combo changes what existing records select. A combo with no
                    ' selection has index -1, which is stored and later assigned back.
                    SetValue("炸药种类0", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("爆破类型0", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    ' Check boxes are not numbered in section order: section 1 uses CheckEdit3 and
                    ' section 2 uses CheckEdit2. The load branch uses the same pairings, so a
                    ' control must be matched to its key by the key's suffix, not by the control's
                    ' number.
                    SetValue("爆破形式1", IIf(clsForm.CheckEdit3.Checked, 1, 0), "")
                    SetValue("阶梯高度1", clsForm.TextEdit4.Text, "")
                    SetValue("钻根长度1", clsForm.PopupContainerEdit10.Text, "")
                    SetValue("炮孔直径1", clsForm.TextEdit5.Text, "")
                    SetValue("炮孔间距1", clsForm.PopupContainerEdit11.Text, "")
                    SetValue("装药长度系数1", clsForm.PopupContainerEdit12.Text, "")
                    SetValue("炮孔密度系数1", clsForm.TextEdit6.Text, "")
                    SetValue("炸药单位消耗量1", clsForm.ButtonEdit11.Text, "")
                    SetValue("炸药种类1", clsForm.ComboBoxEdit6.SelectedIndex, "")
                    SetValue("爆破类型1", clsForm.ComboBoxEdit7.SelectedIndex, "")
                    ' Section 2 is the only section on this form with a third combo, whose index
                    ' is saved under 坡比2 next to the explosive-type and blast-type indexes.
                    SetValue("爆破形式2", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    SetValue("阶梯高度2", clsForm.TextEdit2.Text, "")
                    SetValue("炮孔垂直深度2", clsForm.TextEdit3.Text, "")
                    SetValue("最小抵抗线2", clsForm.PopupContainerEdit7.Text, "")
                    SetValue("炸药壶用药系数2", clsForm.PopupContainerEdit8.Text, "")
                    SetValue("炸药单位消耗量2", clsForm.ButtonEdit7.Text, "")
                    SetValue("炸药种类2", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("爆破类型2", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("坡比2", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("爆破形式3", IIf(clsForm.CheckEdit4.Checked, 1, 0), "")
                    SetValue("阶梯高度3", clsForm.TextEdit7.Text, "")
                    SetValue("炮孔深度3", clsForm.TextEdit8.Text, "")
                    SetValue("最小抵抗线3", clsForm.PopupContainerEdit14.Text, "")
                    SetValue("地面坡度3", clsForm.ButtonEdit13.Text, "")
                    SetValue("炸药单位消耗量3", clsForm.ButtonEdit14.Text, "")
                    SetValue("炸药种类3", clsForm.ComboBoxEdit8.SelectedIndex, "")
                    SetValue("爆破类型3", clsForm.ComboBoxEdit9.SelectedIndex, "")
                ' The second general form uses suffixes 10 to 13. Its keys therefore never collide
                ' with the first general form's keys, even where the base name repeats, for
                ' example 最小抵抗线0 and 最小抵抗线10.
                Case "FRMBAOPOGENERAL_1"
                    SetValue("爆破形式10", IIf(clsForm.CheckEdit1.Checked, 1, 0), "")
                    SetValue("炮孔直径10", clsForm.PopupContainerEdit1.Text, "")
                    SetValue("最小抵抗线10", clsForm.PopupContainerEdit2.Text, "")
                    SetValue("炮孔间距10", clsForm.PopupContainerEdit3.Text, "")
                    SetValue("爆破形式11", IIf(clsForm.CheckEdit3.Checked, 1, 0), "")
                    SetValue("最小抵抗线11", clsForm.TextEdit6.Text, "")
                    SetValue("自然地面坡度11", clsForm.TextEdit7.Text, "")
                    SetValue("抛掷率11", clsForm.TextEdit8.Text, "")
                    SetValue("炸药单位消耗量11", clsForm.ButtonEdit1.Text, "")
                    SetValue("炸药种类11", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("爆破形式12", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    ' In this form, ComboBoxEdit1 belongs to section 12 while ComboBoxEdit2
                    ' belongs to section 11. The load branch keeps this same crossing.
                    SetValue("岩石类型12", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("爆源距12", clsForm.TextEdit1.Text, "")
                    SetValue("最小抵抗线12", clsForm.TextEdit2.Text, "")
                    SetValue("场地系数12", clsForm.TextEdit3.Text, "")
                    SetValue("爆破作用系数12", clsForm.TextEdit4.Text, "")
                    ' The stage count is kept as text like every other text field. It is not
                    ' converted to an integer here, so any fractional or non-numeric entry passes
                    ' through to the store as typed.
                    SetValue("开挖划分阶段数12", clsForm.TextEdit5.Text, "")
                    SetValue("爆破形式13", IIf(clsForm.CheckEdit4.Checked, 1, 0), "")
                    SetValue("冻土层厚度13", clsForm.TextEdit9.Text, "")
                    SetValue("炮孔深度13", clsForm.PopupContainerEdit8.Text, "")
                    SetValue("最小抵抗线13", clsForm.TextEdit10.Text, "")
                    SetValue("相邻炮孔间距13", clsForm.PopupContainerEdit9.Text, "")
                    SetValue("炸药种类13", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("爆破类型13", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("土壤类别13", clsForm.ComboBoxEdit5.SelectedIndex, "")
                ' The safety form groups its keys by suffixes S0 to S5. Each group starts with a
                ' check-box flag key, followed by that group's inputs. 炸药重量S0 and 炸药重量S4 share a
                ' base name but are separate records, bound to TextEdit1 and TextEdit8.
                Case "FRMBAOPOSAFE"
                    SetValue("爆破振速对建筑物影响S0", IIf(clsForm.CheckEdit1.Checked, 1, 0), "")
                    SetValue("建筑物类别S0", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("炸药重量S0", clsForm.TextEdit1.Text, "")
                    SetValue("岩土相关系数S0", clsForm.TextEdit2.Text, "")
                    SetValue("爆破地震波衰减系数S0", clsForm.TextEdit3.Text, "")
                    SetValue("爆源到建筑物距离S0", clsForm.TextEdit4.Text, "")
                    SetValue("飞石安全距离S1", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    SetValue("爆破方法S1", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("安全系数S1", clsForm.TextEdit5.Text, "")
                    SetValue("爆破作用指数S1", clsForm.TextEdit6.Text, "")
                    SetValue("最小抵抗线长度S1", clsForm.TextEdit7.Text, "")
                    ' Groups S2 to S5 pair with CheckEdit4, CheckEdit6, CheckEdit3 and CheckEdit5
                    ' in that order, not by ascending control number. The load branch repeats
                    ' these pairings.
                    SetValue("爆破地震安全距离S2", IIf(clsForm.CheckEdit4.Checked, 1, 0), "")
                    SetValue("建筑地基土类型S2", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("炸药总质量S2", clsForm.TextEdit11.Text, "")
                    SetValue("爆破作用指数S2", clsForm.TextEdit12.Text, "")
                    SetValue("爆破防毒气安全距离S3", IIf(clsForm.CheckEdit6.Checked, 1, 0), "")
                    SetValue("风向影响S3", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("爆破总炸药量S3", clsForm.TextEdit15.Text, "")
                    SetValue("殉爆安全距离S4", IIf(clsForm.CheckEdit3.Checked, 1, 0), "")
                    SetValue("炸药重量S4", clsForm.TextEdit8.Text, "")
                    SetValue("炸药种类影响系数S4", clsForm.TextEdit9.Text, "")
                    SetValue("贮存雷管数目S4", clsForm.TextEdit10.Text, "")
                    SetValue("爆破防冲击波安全距离S5", IIf(clsForm.CheckEdit5.Checked, 1, 0), "")
                    SetValue("药包总重量S5", clsForm.TextEdit13.Text, "")
                    SetValue("装药条件相关系数S5", clsForm.TextEdit14.Text, "")
                ' The control form has a single suffix C and no check boxes. All its inputs are
                ' text except 衰减系数C, which stores a combo index.
                Case "FRMBAOPOCONTROL"
                    SetValue("炮孔深度C", clsForm.TextEdit1.Text, "")
                    SetValue("最小抵抗线C", clsForm.TextEdit2.Text, "")
                    SetValue("爆破系数C", clsForm.TextEdit3.Text, "")
                    SetValue("临空系数C", clsForm.TextEdit4.Text, "")
                    SetValue("爆源距C", clsForm.TextEdit5.Text, "")
                    SetValue("质点振动速度的安全值C", clsForm.TextEdit6.Text, "")
                    SetValue("传播爆炸地质波的介质性质C", clsForm.TextEdit7.Text, "")
                    ' 衰减系数C is saved as a combo position even though the neighbouring coefficients
                    ' are free text. Changing this combo's items changes which entry an existing
                    ' saved index selects.
                    SetValue("衰减系数C", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("坑道断面积C", clsForm.TextEdit8.Text, "")
                    SetValue("岩石坚固系数C", clsForm.TextEdit9.Text, "")
                    SetValue("全断面开挖系数C", clsForm.TextEdit10.Text, "")
                    SetValue("单位炸药消耗量C", clsForm.ButtonEdit1.Text, "")
                    SetValue("炮眼装填系数C", clsForm.TextEdit12.Text, "")
                    SetValue("炸药每米长度的重量C", clsForm.TextEdit13.Text, "")
                    ' TextEdit11 is written last here, after TextEdit12 and TextEdit13. Only the
                    ' key-to-control pairing matters, and it must match the corresponding lookup
                    ' in the load branch.
                    SetValue("岩石体积C", clsForm.TextEdit11.Text, "")
            End Select
        Else

            ' Each key in the load branch follows the same pattern. FindValue looks the key up. If
            ' it returns an id, getdata supplies the stored text. If it returns -1, a literal
            ' default is assigned instead. The default applies only when the record is absent: a
            ' record holding empty text fills the control with empty text.
            Select Case UCase(clsForm.Name)
                Case "FRMBAOPOCONTROL"
                    ' Worked case: when no record exists for 炮孔深度C, FindValue returns -1 and
                    ' TextEdit1 shows "1.20". When a record holding "1.5" exists, TextEdit1 shows
                    ' "1.5".
                    lngRecID = FindValue("炮孔深度C", "")
                    If lngRecID <> -1 Then
                        ' The stored text is assigned unchanged, so the saved formatting is kept.
                        ' A value saved as "1.2" reloads as "1.2", not as the default's
                        ' two-decimal form "1.20".
                        clsForm.TextEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit1.Text = "1.20"
                    End If
                    lngRecID = FindValue("最小抵抗线C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit2.Text = "0.25"
                    End If
                    lngRecID = FindValue("爆破系数C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit3.Text = "0.35"
                    End If
                    lngRecID = FindValue("临空系数C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit4.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit4.Text = "1.00"
                    End If
                    lngRecID = FindValue("爆源距C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit5.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit5.Text = "20.00"
                    End If
                    lngRecID = FindValue("质点振动速度的安全值C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit6.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit6.Text = "5.00"
                    End If
                    lngRecID = FindValue("传播爆炸地质波的介质性质C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit7.Text = "60.00"
                    End If
                    ' This is the only combo on the control form. It is restored through the same
                    ' Val conversion as the combos on the other forms.
                    lngRecID = FindValue("衰减系数C", "")
                    If lngRecID <> -1 Then
                        ' The store hands back text, so Val converts it to a number before it
                        ' becomes an index. Val reads the leading number: "2" gives index 2, and
                        ' text with no leading digits gives 0. On a missing record, index 0 is
                        ' chosen explicitly below.
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("坑道断面积C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit8.Text = "5.00"
                    End If
                    lngRecID = FindValue("岩石坚固系数C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit9.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit9.Text = "4.00"
                    End If
                    lngRecID = FindValue("全断面开挖系数C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit10.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit10.Text = "2.30"
                    End If
                    lngRecID = FindValue("单位炸药消耗量C", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit1.Text = "1.50"
                    End If
                    lngRecID = FindValue("炮眼装填系数C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit12.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit12.Text = "0.55"
                    End If
                    lngRecID = FindValue("炸药每米长度的重量C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit13.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit13.Text = "1.25"
                    End If
                    lngRecID = FindValue("岩石体积C", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit11.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit11.Text = "30.00"
                    End If
                ' Safety-form loading restores the six check boxes and their inputs from the S0 to
                ' S5 keys. A missing flag record leaves its box unchecked.
                Case "FRMBAOPOSAFE"
                    lngRecID = FindValue("爆破振速对建筑物影响S0", "")
                    If lngRecID <> -1 Then
                        ' The comparison is numeric. A stored "1" checks the box, while "0", an
                        ' empty string or any text whose Val is not 1 leaves it unchecked. This
                        ' mirrors the 1/0 written by IIf in the save branch.
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit1.Checked = False
                    End If
                    lngRecID = FindValue("建筑物类别S0", "")
                    If lngRecID <> -1 Then
                        ' The building-category combo defaults to its first item when no record
                        ' exists, the same as the other combos on this form.
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("炸药重量S0", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit1.Text = getdata(lngRecID)
                    Else
                        ' The safety form's defaults vary widely in size, for example "1200.00"
                        ' here and "2.00" two lookups later. Each literal belongs to its own
                        ' field, and none is derived from another.
                        clsForm.TextEdit1.Text = "1200.00"
                    End If
                    lngRecID = FindValue("岩土相关系数S0", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit2.Text = "1900.00"
                    End If
                    lngRecID = FindValue("爆破地震波衰减系数S0", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit3.Text = "2.00"
                    End If
                    lngRecID = FindValue("爆源到建筑物距离S0", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit4.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit4.Text = "50.00"
                    End If
                    ' The S1 group's flag is restored the same way as S0's. A missing record
                    ' leaves the box unchecked, so a form loaded from an empty store has every
                    ' safety check cleared.
                    lngRecID = FindValue("飞石安全距离S1", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    lngRecID = FindValue("爆破方法S1", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("安全系数S1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit5.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit5.Text = "1.50"
                    End If
                    lngRecID = FindValue("爆破作用指数S1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit6.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit6.Text = "1.30"
                    End If
                    lngRecID = FindValue("最小抵抗线长度S1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit7.Text = "3.40"
                    End If
                    lngRecID = FindValue("爆破地震安全距离S2", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit4.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit4.Checked = False
                    End If
                    lngRecID = FindValue("建筑地基土类型S2", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 0
                    End If
                    ' 炸药总质量S2 goes to TextEdit11 and 爆破作用指数S2 to TextEdit12. The save branch uses
                    ' the same two controls for these keys.
                    lngRecID = FindValue("炸药总质量S2", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit11.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit11.Text = "15.00"
                    End If
                    lngRecID = FindValue("爆破作用指数S2", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit12.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit12.Text = "1.30"
                    End If
                    lngRecID = FindValue("爆破防毒气安全距离S3", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit6.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit6.Checked = False
                    End If
                    lngRecID = FindValue("风向影响S3", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破总炸药量S3", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit15.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit15.Text = "15.00"
                    End If
                    ' S4 reuses the base name 炸药重量 from S0. Because of the suffix, this lookup
                    ' reads a separate record and fills TextEdit8, not TextEdit1.
                    lngRecID = FindValue("殉爆安全距离S4", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit3.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit3.Checked = False
                    End If
                    lngRecID = FindValue("炸药重量S4", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit8.Text = "15.00"
                    End If
                    lngRecID = FindValue("炸药种类影响系数S4", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit9.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit9.Text = "0.25"
                    End If
                    lngRecID = FindValue("贮存雷管数目S4", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit10.Text = getdata(lngRecID)
                    Else
                        ' Unlike most defaults, this one has no decimal part, and the text goes
                        ' into the field as "1000" exactly.
                        clsForm.TextEdit10.Text = "1000"
                    End If
                    lngRecID = FindValue("爆破防冲击波安全距离S5", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit5.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit5.Checked = False
                    End If
                    lngRecID = FindValue("药包总重量S5", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit13.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit13.Text = "15.00"
                    End If
                    lngRecID = FindValue("装药条件相关系数S5", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit14.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit14.Text = "50.00"
                    End If
                ' First general form: restores sections 0 to 3. In each section, the flag check
                ' box is read first, then that section's text fields and combo indexes.
                Case "FRMBAOPOGENERAL"
                    ' An absent flag record for section 0 leaves CheckEdit1 unchecked. The
                    ' section's other fields are still filled with defaults, independently of the
                    ' flag.
                    lngRecID = FindValue("爆破形式0", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit1.Checked = False
                    End If
                    lngRecID = FindValue("阶梯高度0", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit1.Text = "2.00"
                    End If
                    lngRecID = FindValue("钻孔深度0", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit5.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit5.Text = "2.50"
                    End If
                    lngRecID = FindValue("最小抵抗线0", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit1.Text = "2.00"
                    End If
                    lngRecID = FindValue("炮孔间距0", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit2.Text = "5.00"
                    End If
                    lngRecID = FindValue("排距0", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit3.Text = "5.00"
                    End If
                    lngRecID = FindValue("炸药单位消耗量0", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit4.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit4.Text = "1.35"
                    End If
                    lngRecID = FindValue("炸药种类0", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破类型0", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    ' Section 1's flag is bound to CheckEdit3, matching the save branch's pairing.
                    lngRecID = FindValue("爆破形式1", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit3.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit3.Checked = False
                    End If
                    lngRecID = FindValue("阶梯高度1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit4.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit4.Text = "13.00"
                    End If
                    lngRecID = FindValue("钻根长度1", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit10.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit10.Text = "0.20"
                    End If
                    lngRecID = FindValue("炮孔直径1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit5.Text = getdata(lngRecID)
                    Else
                        ' This default carries three decimals ("0.175"), while most other defaults
                        ' are written with two.
                        clsForm.TextEdit5.Text = "0.175"
                    End If
                    lngRecID = FindValue("炮孔间距1", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit11.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit11.Text = "1.00"
                    End If
                    lngRecID = FindValue("装药长度系数1", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit12.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit12.Text = "0.50"
                    End If
                    lngRecID = FindValue("炮孔密度系数1", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit6.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit6.Text = "1.00"
                    End If
                    lngRecID = FindValue("炸药单位消耗量1", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit11.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit11.Text = "1.70"
                    End If
                    lngRecID = FindValue("炸药种类1", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit6.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        ' On this form, section 1's two combos are the ones that default to index
                        ' 1 rather than 0. Every other combo default in this routine is 0, so a
                        ' fresh form starts these two on their second item.
                        clsForm.ComboBoxEdit6.SelectedIndex = 1
                    End If
                    lngRecID = FindValue("爆破类型1", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit7.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit7.SelectedIndex = 1
                    End If
                    ' Section 2's flag is bound to CheckEdit2, the counterpart of the save
                    ' branch's pairing.
                    lngRecID = FindValue("爆破形式2", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    lngRecID = FindValue("阶梯高度2", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit2.Text = "2.00"
                    End If
                    lngRecID = FindValue("炮孔垂直深度2", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit3.Text = "2.50"
                    End If
                    lngRecID = FindValue("最小抵抗线2", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit7.Text = "2.00"
                    End If
                    lngRecID = FindValue("炸药壶用药系数2", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit8.Text = "0.20"
                    End If
                    lngRecID = FindValue("炸药单位消耗量2", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit7.Text = "1.35"
                    End If
                    lngRecID = FindValue("炸药种类2", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破类型2", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If
                    ' Section 2 restores a third combo index from 坡比2, which no other section of
                    ' this form has.
                    lngRecID = FindValue("坡比2", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit5.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破形式3", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit4.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit4.Checked = False
                    End If
                    lngRecID = FindValue("阶梯高度3", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit7.Text = "2.00"
                    End If
                    lngRecID = FindValue("炮孔深度3", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit8.Text = "2.50"
                    End If
                    lngRecID = FindValue("最小抵抗线3", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit14.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit14.Text = "2.00"
                    End If
                    ' The default for 地面坡度3 is placed in ButtonEdit13 as "45.00", the same literal
                    ' used for 自然地面坡度11 on the second general form.
                    lngRecID = FindValue("地面坡度3", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit13.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit13.Text = "45.00"
                    End If
                    lngRecID = FindValue("炸药单位消耗量3", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit14.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit14.Text = "1.35"
                    End If
                    lngRecID = FindValue("炸药种类3", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit8.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit8.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破类型3", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit9.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit9.SelectedIndex = 0
                    End If
                ' Second general form: restores sections 10 to 13 with the same found-or-default
                ' pattern.
                Case "FRMBAOPOGENERAL_1"
                    ' CheckEdit1 holds section 10's flag, with no record leaving it unchecked.
                    lngRecID = FindValue("爆破形式10", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit1.Checked = False
                    End If
                    lngRecID = FindValue("炮孔直径10", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit1.Text = "1.00"
                    End If
                    lngRecID = FindValue("最小抵抗线10", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit2.Text = "1.00"
                    End If
                    lngRecID = FindValue("炮孔间距10", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit3.Text = "1.00"
                    End If
                    lngRecID = FindValue("爆破形式11", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit3.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit3.Checked = False
                    End If
                    lngRecID = FindValue("最小抵抗线11", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit6.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit6.Text = "3.00"
                    End If
                    lngRecID = FindValue("自然地面坡度11", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit7.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit7.Text = "45.00"
                    End If
                    ' The default for 抛掷率11 is "60.00". Any value later saved here replaces it
                    ' verbatim on the next load.
                    lngRecID = FindValue("抛掷率11", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit8.Text = "60.00"
                    End If
                    lngRecID = FindValue("炸药单位消耗量11", "")
                    If lngRecID <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.ButtonEdit1.Text = "5.00"
                    End If
                    lngRecID = FindValue("炸药种类11", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破形式12", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    ' Section 12's combo is ComboBoxEdit1, while section 11 uses ComboBoxEdit2,
                    ' matching the crossing in the save branch.
                    lngRecID = FindValue("岩石类型12", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆源距12", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit1.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit1.Text = "60.00"
                    End If
                    lngRecID = FindValue("最小抵抗线12", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit2.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit2.Text = "4.20"
                    End If
                    lngRecID = FindValue("场地系数12", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit3.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit3.Text = "3.00"
                    End If
                    lngRecID = FindValue("爆破作用系数12", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit4.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit4.Text = "1.20"
                    End If
                    ' The stage count reloads as stored text. Only the missing-record default is
                    ' written without decimals ("5").
                    lngRecID = FindValue("开挖划分阶段数12", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit5.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit5.Text = "5"
                    End If
                    lngRecID = FindValue("爆破形式13", "")
                    If lngRecID <> -1 Then
                        clsForm.CheckEdit4.Checked = IIf(Val(getdata(lngRecID)) = 1, True, False)
                    Else
                        clsForm.CheckEdit4.Checked = False
                    End If
                    lngRecID = FindValue("冻土层厚度13", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit9.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit9.Text = "1.00"
                    End If
                    lngRecID = FindValue("炮孔深度13", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit8.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit8.Text = "1.00"
                    End If
                    lngRecID = FindValue("最小抵抗线13", "")
                    If lngRecID <> -1 Then
                        clsForm.TextEdit10.Text = getdata(lngRecID)
                    Else
                        clsForm.TextEdit10.Text = "1.00"
                    End If
                    lngRecID = FindValue("相邻炮孔间距13", "")
                    If lngRecID <> -1 Then
                        clsForm.PopupContainerEdit9.Text = getdata(lngRecID)
                    Else
                        clsForm.PopupContainerEdit9.Text = "1.00"
                    End If
                    ' Section 13 has three combos: explosive type, blast type and soil class. A
                    ' missing record sets each one to index 0.
                    lngRecID = FindValue("炸药种类13", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 0
                    End If
                    lngRecID = FindValue("爆破类型13", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If
                    ' 土壤类别13 is the last key restored. Each lookup is independent, so the order of
                    ' these blocks does not affect the result.
                    lngRecID = FindValue("土壤类别13", "")
                    If lngRecID <> -1 Then
                        clsForm.ComboBoxEdit5.SelectedIndex = Val(getdata(lngRecID))
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 0
                    End If
            End Select


        End If

        ' clsForm is a ByVal parameter, so setting it to Nothing clears only this routine's copy
        ' of the reference. The caller's form object stays open and referenced, and its controls
        ' keep the values just assigned.
        clsForm = Nothing
    End Sub
End Module
