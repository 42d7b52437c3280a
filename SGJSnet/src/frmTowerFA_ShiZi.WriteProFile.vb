' Saves the tower-crane cross-beam foundation inputs to TowFA.ini in the application folder and
' reacts to this form's controls. WriteProFile deletes any existing file, then writes keys in
' groups through one WINIF object, switching Lpname between the Info, ClingPM, ClingLM, TowerJC
' and JCPJ groups. Each value is looked up with FindValue; the code treats a result of -1 as a
' missing entry and passes any other result to GetData. The section-type combo box rebuilds the
' model list, the first button validates and writes the report through gclsOutPut, and the second
' button disposes the form.
Imports System.Windows.Forms
Imports UniteText.RichEditSaveLoad
Partial Public Class frmTowerFA_ShiZi
    Inherits SGJSnet.BaseForm

    '文件io
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        ' One WINIF instance serves the whole save: Fname is set once, and Lpname is reassigned
        ' before each group, so every WriString goes to the group set most recently.
        Dim ob As WINIF = New WINIF
        Dim lzm As String, wjm As String, lht As String
        ' The result stays False unless execution reaches the final assignment after every group
        ' has been written.
        WriteProFile = False
        lzm = app.path() : wjm = lzm & "/TowFA.ini"
Prepare:     'prepare to run
        ' Dir$ returns an empty string when the file does not exist, so Kill runs only on an
        ' existing file; starting from a fresh file means a group skipped this time, such as JCPJ,
        ' cannot leave keys from an earlier save behind.
        If Dir$(wjm) <> "" Then Kill(wjm)
        With ob
            .Fname = wjm
            .Lpname = "Info"
            ' lht is a String, so the Integer and Boolean arguments are converted implicitly:
            ' CurTu 1 is written as "1" and blnNew True as "True".
            lht = CurTu : .WriString("CurTu", lht)
            lht = blnNew : .WriString("BlnNew", lht)
            lht = strName : .WriString("strPicName", lht)

            .Lpname = "ClingPM"
            ' The ClingPM size, type and section keys are written exactly as GetData returns them,
            ' with no scaling.
            lht = getdata(FindValue("塔吊附着尺寸a", "")) : .WriString("a", lht)
            lht = getdata(FindValue("塔吊附着尺寸b", "")) : .WriString("b", lht)
            lht = getdata(FindValue("塔吊附着尺寸b1", "")) : .WriString("b1", lht)
            lht = getdata(FindValue("塔吊附着尺寸b2", "")) : .WriString("b2", lht)
            lht = getdata(FindValue("塔吊附着尺寸b3", "")) : .WriString("b3", lht)
            lht = getdata(FindValue("塔吊附着尺寸b4", "")) : .WriString("b4", lht)
            lht = getdata(FindValue("塔吊附着尺寸b5", "")) : .WriString("b5", lht)
            lht = getdata(FindValue("塔吊附着尺寸d", "")) : .WriString("d", lht)
            lht = getdata(FindValue("塔吊附着尺寸e", "")) : .WriString("e", lht)
            lht = GetData(FindValue("塔吊附着类型", "")) : .WriString("ClingType", lht)
            lht = GetData(FindValue("塔吊附着截面特征", "")) : .WriString("MaterType", lht)

            ' Main-limb section: when the entry is missing, "∠2" is written. Otherwise the text is
            ' tested for 号 before 槽, so any text with 号 (both the angle and I-beam entries in this
            ' form's lists have it) takes the ∠ branch; a text with neither gets "钢筋" appended.
            If FindValue("格构柱的主肢截面", "") = -1 Then lht = "∠2"
            ' FindValue is called again for every test; the two If conditions are complementary,
            ' so lht is always set before ZZJieMian is written.
            If FindValue("格构柱的主肢截面", "") <> -1 Then
                lht = getdata(FindValue("格构柱的主肢截面", ""))
                If InStr(1, lht, "号") <> 0 Then
                    lht = "∠" & GetSubStr(lht, 1, "号")
                ElseIf InStr(1, lht, "槽") <> 0 Then
                    lht = GetSubStr(lht, 1, "槽")
                Else
                    lht = lht & "钢筋"
                End If
            End If
            .WriString("ZZJieMian", lht)

            ' Lacing section uses the same rules as the main limb, plus a Ф test that appends
            ' "钢筋". Any other text is written as a batten plate built from the plate width and
            ' height.
            If FindValue("格构柱的缀条截面", "") = -1 Then lht = "∠2"
            If FindValue("格构柱的缀条截面", "") <> -1 Then
                lht = getdata(FindValue("格构柱的缀条截面", ""))
                If InStr(1, lht, "号") <> 0 Then
                    lht = "∠" & GetSubStr(lht, 1, "号")
                ElseIf InStr(1, lht, "槽") <> 0 Then
                    lht = GetSubStr(lht, 1, "槽")
                ElseIf InStr(1, lht, "Ф") <> 0 Then
                    lht = lht & "钢筋"
                Else
                    lht = "缀板"
                    ' Width and height are each multiplied by 1000 before being joined around "×":
                    ' a width of 0.03 and a height of 0.3 give "缀板30×300".
                    lht &= getdata(FindValue("格构柱的缀板宽", "")) * 1000
                    lht &= "×"
                    lht &= getdata(FindValue("格构柱的缀板高", "")) * 1000
                End If
            End If
            .WriString("ZTJieMian", lht)

            ' ZBb and ZBh fall back to "30" and "300" when missing; found values are written as
            ' returned, without the ×1000 scaling used in ZTJieMian.
            If FindValue("格构柱的缀板宽", "") = -1 Then lht = "30"
            If FindValue("格构柱的缀板宽", "") <> -1 Then lht = getdata(FindValue("格构柱的缀板宽", ""))
            .WriString("ZBb", lht)
            If FindValue("格构柱的缀板高", "") = -1 Then lht = "300"
            If FindValue("格构柱的缀板高", "") <> -1 Then lht = getdata(FindValue("格构柱的缀板高", ""))
            .WriString("ZBh", lht)

            ' GGa and GGb default to "300"; a found value is multiplied by 1000, so 0.3 is written
            ' as 300.
            If FindValue("格构柱截面尺寸a", "") = -1 Then lht = "300"
            If FindValue("格构柱截面尺寸a", "") <> -1 Then lht = getdata(FindValue("格构柱截面尺寸a", "")) * 1000
            .WriString("GGa", lht)
            If FindValue("格构柱截面尺寸b", "") = -1 Then lht = "300"
            If FindValue("格构柱截面尺寸b", "") <> -1 Then lht = getdata(FindValue("格构柱截面尺寸b", "")) * 1000
            .WriString("GGb", lht)

            ' In ClingLM only H and h0 are multiplied by 1000 (a height of 40 becomes 40000); hi
            ' is written unscaled.
            .Lpname = "ClingLM"
            lht = getdata(FindValue("塔吊总高度", "")) * 1000 : .WriString("H", lht)
            lht = getdata(FindValue("塔吊各层附着高度hi", "")) : .WriString("hi", lht)
            lht = getdata(FindValue("塔吊埋深", "")) * 1000 : .WriString("h0", lht)

            ' Every TowerJC key is written unscaled, in the form GetData returns.
            .Lpname = "TowerJC"
            lht = GetData(FindValue("塔吊十字梁梁长度b", "")) : .WriString("b", lht)
            lht = GetData(FindValue("塔吊十字梁桩中心距离a", "")) : .WriString("a", lht)
            lht = GetData(FindValue("十字交叉梁桩直径", "")) : .WriString("d", lht)
            lht = GetData(FindValue("塔吊十字梁塔机柱脚间距c", "")) : .WriString("c", lht)
            lht = GetData(FindValue("十字交叉梁交叉梁宽度", "")) : .WriString("t", lht)
            lht = GetData(FindValue("十字交叉梁交叉梁高度", "")) : .WriString("h", lht)
            lht = GetData(FindValue("塔吊十字梁钢垫板宽度d1", "")) : .WriString("d1", lht)
            lht = GetData(FindValue("塔吊十字梁地脚螺栓总长度", "")) : .WriString("l", lht)
            lht = GetData(FindValue("塔吊十字梁地脚螺栓外露长度", "")) : .WriString("l1", lht)
            lht = GetData(FindValue("塔吊十字梁地脚螺栓间距", "")) : .WriString("l2", lht)
            lht = GetData(FindValue("塔吊十字梁扩孔孔径D", "")) : .WriString("DD", lht)
            lht = GetData(FindValue("塔吊十字梁扩孔长度h1", "")) : .WriString("h1", lht)
            lht = GetData(FindValue("塔吊十字梁桩主筋伸入基础长度h2", "")) : .WriString("h2", lht)
            lht = GetData(FindValue("塔吊十字梁桩深度H", "")) : .WriString("DH", lht)

            ' The whole JCPJ group depends only on whether n1 exists; if it does, all eighteen n,
            ' d and f keys are read and written without checking each one.
            .Lpname = "JCPJ"
            If FindValue("塔吊十字梁选筋n1", "") <> -1 Then
                lht = GetData(FindValue("塔吊十字梁选筋n1", "")) : .WriString("n1", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d1", "")) : .WriString("d1", lht)
                lht = GetData(FindValue("塔吊十字梁选筋n2", "")) : .WriString("n2", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d2", "")) : .WriString("d2", lht)
                lht = GetData(FindValue("塔吊十字梁选筋n3", "")) : .WriString("n3", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d3", "")) : .WriString("d3", lht)
                lht = GetData(FindValue("塔吊十字梁选筋n4", "")) : .WriString("n4", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d4", "")) : .WriString("d4", lht)
                lht = GetData(FindValue("塔吊十字梁选筋n5", "")) : .WriString("n5", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d5", "")) : .WriString("d5", lht)
                lht = GetData(FindValue("塔吊十字梁选筋n6", "")) : .WriString("n6", lht)
                lht = GetData(FindValue("塔吊十字梁选筋d6", "")) : .WriString("d6", lht)

                lht = GetData(FindValue("塔吊十字梁选筋f1", "")) : .WriString("f1", lht)
                lht = GetData(FindValue("塔吊十字梁选筋f2", "")) : .WriString("f2", lht)
                lht = GetData(FindValue("塔吊十字梁选筋f3", "")) : .WriString("f3", lht)
                lht = GetData(FindValue("塔吊十字梁选筋f4", "")) : .WriString("f4", lht)
                lht = GetData(FindValue("塔吊十字梁选筋f5", "")) : .WriString("f5", lht)
                lht = GetData(FindValue("塔吊十字梁选筋f6", "")) : .WriString("f6", lht)
            End If

        End With
        ' The object is released before the success flag is set, and the Over label is reached
        ' with the result True.
        ob = Nothing
        WriteProFile = True
Over:
    End Function

    '类型改变
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Changing the type only reloads the picture through loadpic.
        loadpic()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Both controls are re-enabled on every change, so only case 3 leaves ComboBoxEdit3
        ' disabled; an index outside 0 to 3 changes neither the label text nor the list.
        Label3.Enabled = True : ComboBoxEdit3.Enabled = True
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Label3.Text = "型号"
                With ComboBoxEdit3
                    ' The list is cleared before refilling, so choosing the same type twice does
                    ' not duplicate entries.
                    .Properties.Items.Clear()
                    .Properties.Items.Add("10号工字钢") : .Properties.Items.Add("12.6号工字钢") : .Properties.Items.Add("14号工字钢") : .Properties.Items.Add("16号工字钢") : .Properties.Items.Add("18号工字钢") : .Properties.Items.Add("20a号工字钢")
                    .Properties.Items.Add("20b号工字钢") : .Properties.Items.Add("22a号工字钢") : .Properties.Items.Add("22b号工字钢") : .Properties.Items.Add("25a号工字钢") : .Properties.Items.Add("25b号工字钢") : .Properties.Items.Add("28a号工字钢")
                    .Properties.Items.Add("28b号工字钢") : .Properties.Items.Add("32a号工字钢") : .Properties.Items.Add("32b号工字钢") : .Properties.Items.Add("32c号工字钢") : .Properties.Items.Add("36a号工字钢") : .Properties.Items.Add("36b号工字钢")
                    .Properties.Items.Add("36c号工字钢") : .Properties.Items.Add("40a号工字钢") : .Properties.Items.Add("40b号工字钢") : .Properties.Items.Add("40c号工字钢") : .Properties.Items.Add("45a号工字钢") : .Properties.Items.Add("45b号工字钢")
                    .Properties.Items.Add("45c号工字钢") : .Properties.Items.Add("50a号工字钢") : .Properties.Items.Add("50b号工字钢") : .Properties.Items.Add("50c号工字钢") : .Properties.Items.Add("56a号工字钢") : .Properties.Items.Add("56b号工字钢")
                    .Properties.Items.Add("56c号工字钢") : .Properties.Items.Add("63a号工字钢") : .Properties.Items.Add("63b号工字钢") : .Properties.Items.Add("63c号工字钢")
                    ' The I-beam list starts at its first entry, "10号工字钢".
                    .SelectedIndex = 0
                End With
            Case 1
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("[5槽钢") : .Properties.Items.Add("[6.3槽钢") : .Properties.Items.Add("[8槽钢") : .Properties.Items.Add("[10槽钢") : .Properties.Items.Add("[12.6槽钢")
                    .Properties.Items.Add("[14a槽钢") : .Properties.Items.Add("[14b槽钢") : .Properties.Items.Add("[16a槽钢") : .Properties.Items.Add("[16b槽钢") : .Properties.Items.Add("[18a槽钢")
                    .Properties.Items.Add("[18b槽钢") : .Properties.Items.Add("[20a槽钢") : .Properties.Items.Add("[20b槽钢") : .Properties.Items.Add("[22a槽钢") : .Properties.Items.Add("[22b槽钢")
                    .Properties.Items.Add("[25a槽钢") : .Properties.Items.Add("[25b槽钢") : .Properties.Items.Add("[25c槽钢") : .Properties.Items.Add("[28a槽钢") : .Properties.Items.Add("[28b槽钢")
                    .Properties.Items.Add("[28c槽钢") : .Properties.Items.Add("[32a槽钢") : .Properties.Items.Add("[32b槽钢") : .Properties.Items.Add("[32c槽钢") : .Properties.Items.Add("[36a槽钢")
                    .Properties.Items.Add("[36b槽钢") : .Properties.Items.Add("[36c槽钢") : .Properties.Items.Add("[40a槽钢") : .Properties.Items.Add("[40b槽钢") : .Properties.Items.Add("[40c槽钢")
                    ' Index 8 preselects "[16b槽钢" (the ninth entry, after [5, [6.3, [8, [10,
                    ' [12.6, [14a, [14b and [16a).
                    .SelectedIndex = 8
                End With
            Case 2
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("2号角钢b×d×r=20×3×3.5mm")
                    .Properties.Items.Add("2号角钢b×d×r=20×4×3.5mm")
                    .Properties.Items.Add("2.5号角钢b×d×r=25×3×3.5mm")
                    .Properties.Items.Add("2.5号角钢b×d×r=25×4×3.5mm")
                    .Properties.Items.Add("3号角钢b×d×r=30×3×4.5mm")
                    .Properties.Items.Add("3号角钢b×d×r=30×4×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×3×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×4×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×5×4.5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×3×5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×4×5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×5×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×3×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×4×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×5×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×6×5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×3×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×4×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×5×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×6×5.5mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×3×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×4×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×5×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×8×6mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×4×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×5×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×6×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×8×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×10×7mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×4×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×5×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×6×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×7×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×8×8mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×5×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×6×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×7×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×8×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×10×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×5×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×6×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×7×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×8×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×10×9mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×6×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×7×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×8×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×10×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×12×10mm")
                    ' Index 8 preselects the ninth angle entry, "3.6号角钢b×d×r=36×5×4.5mm".
                    .SelectedIndex = 8
                End With
            Case 3 '格构
                ' frmGeGou.ShowMe is called before the list is rebuilt and before the stored limb
                ' type is read, so a value stored by the time it returns is the one picked up
                ' below.
                Call frmGeGou.ShowMe(False, 1)
                Label3.Text = "格构"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("角钢+角钢缀条") : .Properties.Items.Add("槽钢+角钢缀条") : .Properties.Items.Add("角钢+缀板") : .Properties.Items.Add("槽钢+缀板") : .Properties.Items.Add("角钢+钢筋缀条") : .Properties.Items.Add("槽钢+钢筋缀条")
                End With
                ' The stored main-limb type is used directly as an index, so the six entries above
                ' must stay in this order for indices 0 to 5 to keep their meaning. Without a
                ' stored value, the first combination is chosen.
                If FindValue("格构柱的主肢类型", "") <> -1 Then
                    ComboBoxEdit3.SelectedIndex = CInt(getdata(FindValue("格构柱的主肢类型", "")))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ' Disabling the list leaves the combination to be set only by the stored value,
                ' not by the user.
                ComboBoxEdit3.Enabled = False
        End Select
    End Sub

    '十字梁
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Indices 0 to 5 show the warning. The selection is not reverted; focus simply returns to
        ' the combo box so the user can change it.
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
            ComboBoxEdit4.Focus()
        Else
        End If
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' The spin editor's text, not a numeric value, is passed on to set the number of grid
        ' rows.
        ClingGrid1.SetGridRows(SpinEdit1.Text)
    End Sub

    '装载
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Nothing is written when CheckData(1) fails.
        If CheckData(1) = False Then Return
        ' The global flags are set before UpdateData(True, Me) runs, so it and WriteBook see them.
        gblnWordBookOut = True : gblnUnload = False : UpdateData(True, Me)
        ' WriteBook receives the bmp subfolder and the application folder, both built with
        ' backslash separators, together with the form itself.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 36, Me, "")
    End Sub

    '退出
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Disposing closes the form directly; nothing is checked or saved first.
        Me.Dispose()
    End Sub
End Class
