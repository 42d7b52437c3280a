' Copies the input values of two pole-calculation forms to and from a shared keyed value store,
' through SetValue, FindValue and getdata. The form passed in is picked by its upper-cased Name,
' and each control is paired with one fixed key string. Text boxes travel as their text and combo
' boxes as their SelectedIndex. The second form's keys all end in "1", so the two forms keep
' separate entries in the same store. Reading back fills every listed control, using a built-in
' default when a key is absent.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Sql
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports TX.Text
Imports WCFNet.Util
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraTreeList

Partial Module Data
    ''' <summary>
    ''' clsForm is typed As Object, so every control access below is late-bound and is resolved by
    ''' member name at run time. A form lacking, say, TextEdit16 fails only when that line runs.
    ''' blnToData selects the direction: True saves the form into the store, False loads the store
    ''' into the form.
    ''' </summary>
    Private Sub UpdateDataPole(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Saving path: each value goes to SetValue under its key, always with an empty string as
        ' the third argument, the same one the load path passes to FindValue.
        If blnToData Then
            ' UCase makes the name match case-insensitive, so "frmXingGangPole" selects the first
            ' case. A form whose name matches neither case saves and loads nothing.
            Select Case UCase(clsForm.Name)
                ' Control numbers do not follow key order. For example, the key 立柱的高度 pairs with
                ' TextEdit11 and 钢架强度设计值 with TextEdit8. Any change here must be mirrored in the
                ' matching load case below, or values will reappear in the wrong box.
                Case "FRMXINGGANGPOLE"
                    SetValue("模板自重", clsForm.TextEdit1.Text, "")
                    SetValue("混凝土和钢筋自重", clsForm.TextEdit2.Text, "")
                    SetValue("桥梁计算宽度", clsForm.TextEdit3.Text, "")
                    SetValue("桥梁计算高度", clsForm.TextEdit4.Text, "")
                    SetValue("倾倒混凝土荷载标准值", clsForm.TextEdit5.Text, "")
                    SetValue("施工均布荷载标准值", clsForm.TextEdit6.Text, "")
                    ' Combo boxes are stored by position, not by item text. Reordering or
                    ' inserting items in the form's lists changes the meaning of previously saved
                    ' values.
                    SetValue("型钢类型", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("型钢型号", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("型钢计算跨度", clsForm.TextEdit7.Text, "")
                    SetValue("立柱类型", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("立柱的高度", clsForm.TextEdit11.Text, "")
                    SetValue("立柱的强度设计值", clsForm.TextEdit10.Text, "")
                    SetValue("立柱主肢类型", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("立柱缀条类型", clsForm.ComboBoxEdit6.SelectedIndex, "")
                    SetValue("缀板宽度", clsForm.TextEdit9.Text, "")
                    SetValue("缀板高度", clsForm.TextEdit14.Text, "")
                    SetValue("钢架强度设计值", clsForm.TextEdit8.Text, "")
                    SetValue("立柱截面宽度", clsForm.TextEdit12.Text, "")
                    SetValue("立柱截面高度", clsForm.TextEdit13.Text, "")
                    SetValue("普通立柱或格构柱", clsForm.ComboBoxEdit3.SelectedIndex, "")
                ' This case mirrors the first with the "1" suffix and adds truss fields
                ' (ComboBoxEdit7, TextEdit8, TextEdit15, TextEdit16). In this form TextEdit8 holds
                ' a truss unit width rather than a strength design value. The same control number
                ' can therefore map to different keys depending on the form.
                Case "FRMHANGJIAPOLE"
                    ' The trailing "1" keeps these keys distinct from the first form's, so saving
                    ' one form never overwrites the other's entry with the same label.
                    SetValue("模板自重1", clsForm.TextEdit1.Text, "")
                    SetValue("混凝土和钢筋自重1", clsForm.TextEdit2.Text, "")
                    SetValue("桥梁计算宽度1", clsForm.TextEdit3.Text, "")
                    SetValue("桥梁计算高度1", clsForm.TextEdit4.Text, "")
                    SetValue("倾倒混凝土荷载标准值1", clsForm.TextEdit5.Text, "")
                    SetValue("施工均布荷载标准值1", clsForm.TextEdit6.Text, "")
                    SetValue("桁架类型1", clsForm.ComboBoxEdit7.SelectedIndex, "")
                    SetValue("型钢类型1", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("型钢型号1", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("桁架总跨度1", clsForm.TextEdit7.Text, "")
                    SetValue("桁架单元宽度1", clsForm.TextEdit8.Text, "")
                    SetValue("桁架单元高度1", clsForm.TextEdit16.Text, "")
                    SetValue("强度设计值1", clsForm.TextEdit15.Text, "")
                    SetValue("立柱类型1", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("立柱的高度1", clsForm.TextEdit11.Text, "")
                    SetValue("立柱的强度设计值1", clsForm.TextEdit10.Text, "")
                    SetValue("立柱主肢类型1", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("立柱缀条类型1", clsForm.ComboBoxEdit6.SelectedIndex, "")
                    SetValue("缀板宽度1", clsForm.TextEdit9.Text, "")
                    SetValue("缀板高度1", clsForm.TextEdit14.Text, "")
                    SetValue("立柱截面宽度1", clsForm.TextEdit12.Text, "")
                    SetValue("立柱截面高度1", clsForm.TextEdit13.Text, "")
                    SetValue("普通立柱或格构柱1", clsForm.ComboBoxEdit3.SelectedIndex, "")
            End Select
        Else
            ' lngRet holds the position FindValue returns, and -1 means the key is not present.
            ' Each key is looked up and then immediately read through getdata with that position.
            Dim lngRet As Long
            ' Loading path: each control gets the stored value when its key is found, or a fixed
            ' default otherwise. A fresh store with no keys yields, for example, TextEdit1 =
            ' "0.50", TextEdit2 = "25.50" and TextEdit10 = "215.00".
            Select Case UCase(clsForm.Name)
                Case "FRMXINGGANGPOLE"
                    ' The stored text is trimmed before use, so padding around a saved value does
                    ' not reach the control.
                    lngRet = FindValue("模板自重", "")
                    ' Found text values pass through Format with the "##,##0.00" pattern before
                    ' display. The default strings are written already in two-decimal form to
                    ' match.
                    If lngRet <> -1 Then clsForm.TextEdit1.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit1.Text = "0.50"
                    lngRet = FindValue("混凝土和钢筋自重", "")
                    If lngRet <> -1 Then clsForm.TextEdit2.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit2.Text = "25.50"
                    lngRet = FindValue("桥梁计算宽度", "")
                    If lngRet <> -1 Then clsForm.TextEdit3.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit3.Text = "2.00"
                    lngRet = FindValue("桥梁计算高度", "")
                    If lngRet <> -1 Then clsForm.TextEdit4.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit4.Text = "1.00"
                    lngRet = FindValue("倾倒混凝土荷载标准值", "")
                    If lngRet <> -1 Then clsForm.TextEdit5.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit5.Text = "0.00"
                    lngRet = FindValue("施工均布荷载标准值", "")
                    If lngRet <> -1 Then clsForm.TextEdit6.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit6.Text = "2.50"
                    lngRet = FindValue("型钢类型", "")
                    ' Trim returns a String, and the late-bound assignment converts it to an
                    ' integer index. A stored " 2 " becomes "2" and selects the third item. Stored
                    ' text that is not a whole number fails at this conversion.
                    If lngRet <> -1 Then clsForm.ComboBoxEdit1.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit1.SelectedIndex = 0
                    lngRet = FindValue("型钢型号", "")
                    ' For 型钢型号 the Else branch is empty. When the key is absent, ComboBoxEdit2
                    ' keeps whatever selection it already had, unlike the other combos, which fall
                    ' back to index 0.
                    If lngRet <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Trim(getdata(lngRet))
                    Else
                    End If
                    lngRet = FindValue("型钢计算跨度", "")
                    If lngRet <> -1 Then clsForm.TextEdit7.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit7.Text = "1.00"
                    lngRet = FindValue("立柱类型", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit4.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit4.SelectedIndex = 0
                    lngRet = FindValue("立柱的高度", "")
                    If lngRet <> -1 Then clsForm.TextEdit11.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit11.Text = "2.00"
                    lngRet = FindValue("立柱的强度设计值", "")
                    If lngRet <> -1 Then clsForm.TextEdit10.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit10.Text = "215.00"
                    lngRet = FindValue("立柱主肢类型", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit5.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit5.SelectedIndex = 0
                    lngRet = FindValue("立柱缀条类型", "")
                    ' Block form of the same found/default choice used on the single-line
                    ' statements: the stored index when present, otherwise the first item.
                    If lngRet <> -1 Then
                        clsForm.ComboBoxEdit6.SelectedIndex = Trim(getdata(lngRet))
                    Else
                        clsForm.ComboBoxEdit6.SelectedIndex = 0
                    End If
                    lngRet = FindValue("缀板宽度", "")
                    If lngRet <> -1 Then clsForm.TextEdit9.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit9.Text = "0.03"
                    lngRet = FindValue("缀板高度", "")
                    If lngRet <> -1 Then clsForm.TextEdit14.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit14.Text = "0.30"
                    lngRet = FindValue("钢架强度设计值", "")
                    If lngRet <> -1 Then clsForm.TextEdit8.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit8.Text = "215.00"
                    lngRet = FindValue("立柱截面宽度", "")
                    If lngRet <> -1 Then clsForm.TextEdit12.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit12.Text = "0.30"
                    lngRet = FindValue("立柱截面高度", "")
                    If lngRet <> -1 Then clsForm.TextEdit13.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit13.Text = "0.30"
                    lngRet = FindValue("普通立柱或格构柱", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit3.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit3.SelectedIndex = 0
                ' Same lookup-or-default pattern as the first form, using the suffixed keys. Its
                ' defaults match the first form's for shared fields and add truss values such as a
                ' span of "3.00".
                Case "FRMHANGJIAPOLE"
                    lngRet = FindValue("模板自重1", "")
                    If lngRet <> -1 Then clsForm.TextEdit1.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit1.Text = "0.50"
                    lngRet = FindValue("混凝土和钢筋自重1", "")
                    If lngRet <> -1 Then clsForm.TextEdit2.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit2.Text = "25.50"
                    lngRet = FindValue("桥梁计算宽度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit3.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit3.Text = "2.00"
                    lngRet = FindValue("桥梁计算高度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit4.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit4.Text = "1.00"
                    lngRet = FindValue("倾倒混凝土荷载标准值1", "")
                    If lngRet <> -1 Then clsForm.TextEdit5.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit5.Text = "0.00"
                    lngRet = FindValue("施工均布荷载标准值1", "")
                    If lngRet <> -1 Then clsForm.TextEdit6.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit6.Text = "2.50"
                    lngRet = FindValue("桁架类型1", "")
                    ' ComboBoxEdit7 only appears on this form, so it has no counterpart in the
                    ' first case.
                    If lngRet <> -1 Then clsForm.ComboBoxEdit7.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit7.SelectedIndex = 0
                    lngRet = FindValue("型钢类型1", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit1.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit1.SelectedIndex = 0
                    lngRet = FindValue("型钢型号1", "")
                    ' Here a missing 型钢型号1 resets ComboBoxEdit2 to index 0. A fresh store
                    ' therefore gives this form a defined model selection.
                    If lngRet <> -1 Then clsForm.ComboBoxEdit2.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit2.SelectedIndex = 0
                    lngRet = FindValue("桁架总跨度1", "")
                    ' TextEdit7 defaults to "3.00" here, while the first form's TextEdit7 defaults
                    ' to "1.00". The same control number carries a different field and default per
                    ' form.
                    If lngRet <> -1 Then clsForm.TextEdit7.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit7.Text = "3.00"
                    lngRet = FindValue("桁架单元宽度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit8.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit8.Text = "1.00"
                    lngRet = FindValue("桁架单元高度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit16.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit16.Text = "0.50"
                    lngRet = FindValue("强度设计值1", "")
                    If lngRet <> -1 Then clsForm.TextEdit15.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit15.Text = "215.00"
                    lngRet = FindValue("立柱类型1", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit4.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit4.SelectedIndex = 0
                    lngRet = FindValue("立柱的高度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit11.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit11.Text = "2.00"
                    lngRet = FindValue("立柱的强度设计值1", "")
                    If lngRet <> -1 Then clsForm.TextEdit10.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit10.Text = "215.00"
                    lngRet = FindValue("立柱主肢类型1", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit5.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit5.SelectedIndex = 0
                    lngRet = FindValue("立柱缀条类型1", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit6.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit6.SelectedIndex = 0
                    lngRet = FindValue("缀板宽度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit9.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit9.Text = "0.03"
                    lngRet = FindValue("缀板高度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit14.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit14.Text = "0.30"
                    lngRet = FindValue("立柱截面宽度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit12.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit12.Text = "0.30"
                    lngRet = FindValue("立柱截面高度1", "")
                    If lngRet <> -1 Then clsForm.TextEdit13.Text = Format(Trim(getdata(lngRet)), "##,##0.00") Else clsForm.TextEdit13.Text = "0.30"
                    lngRet = FindValue("普通立柱或格构柱1", "")
                    If lngRet <> -1 Then clsForm.ComboBoxEdit3.SelectedIndex = Trim(getdata(lngRet)) Else clsForm.ComboBoxEdit3.SelectedIndex = 0
            End Select
        End If
        ' Because clsForm is passed ByVal, this clears only the local reference. The caller's form
        ' variable and the form itself are unaffected.
        clsForm = Nothing
    End Sub

End Module
