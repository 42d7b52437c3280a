Imports System
Imports System.IO
Imports System.Windows.Forms

Partial Public Class frmTowerFA_SinglePole
    Inherits BaseForm

    '写塔吊附着.ini文件
    '成功返回true
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        ' Sets up the writer and the returned result; the function returns False until every write
        ' below has been issued, and True only after the last one.
        Dim wini As New WINIF
        Dim Fpath As String, SboValue As String
        WriteProFile = False
        Fpath = app.path()
        ' Deleting the old file first means keys from an earlier save cannot survive; this matters
        ' for JCPJ, which is written only on some saves.
        If System.IO.File.Exists(Fpath & "/TowFA.ini") Then System.IO.File.Delete(Fpath & "/TowFA.ini")
        wini.Fname = Fpath & "/TowFA.ini"
        '基本信息
        wini.Lpname = "Info"
        ' Values go through implicit string conversion: CurTu = 1 is written as "1", and blnNew =
        ' True is written as "True".
        SboValue = CurTu
        wini.WriString("CurTu", SboValue)
        SboValue = blnNew
        wini.WriString("BlnNew", SboValue)
        SboValue = strName
        wini.WriString("strPicName", SboValue)
        '附着杆自由长度
        wini.Lpname = "ClingPM"
        ' These dimensions are copied exactly as stored, with no unit scaling, unlike GGa, GGb, H
        ' and h0 below.
        SboValue = getdata(FindValue("塔吊附着尺寸a", ""))
        wini.WriString("a", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b", ""))
        wini.WriString("b", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b1", ""))
        wini.WriString("b1", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b2", ""))
        wini.WriString("b2", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b3", ""))
        wini.WriString("b3", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b4", ""))
        wini.WriString("b4", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸b5", ""))
        wini.WriString("b5", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸d", ""))
        wini.WriString("d", SboValue)
        SboValue = getdata(FindValue("塔吊附着尺寸e", ""))
        wini.WriString("e", SboValue)
        SboValue = getdata(FindValue("塔吊附着类型", ""))
        wini.WriString("ClingType", SboValue)
        SboValue = getdata(FindValue("塔吊附着截面特征", ""))
        wini.WriString("MaterType", SboValue)
        ' The main limb section string is rebuilt for the INI. A missing entry gives "∠2". Text
        ' containing 号 (the marker used in the angle list of ComboBoxEdit2 case 2) becomes ∠
        ' followed by what GetSubStr returns for 号. Text containing 槽 (the marker used in the
        ' channel list) becomes GetSubStr's result with no prefix. Any other text has 钢筋 appended.
        If FindValue("格构柱的主肢截面", "") = -1 Then
            SboValue = "∠2"
        Else
            SboValue = getdata(FindValue("格构柱的主肢截面", ""))
            If InStr(1, SboValue, "号") <> 0 Then
                SboValue = "∠" & GetSubStr(SboValue, 1, "号")
            ElseIf InStr(1, SboValue, "槽") <> 0 Then
                SboValue = GetSubStr(SboValue, 1, "槽")
            Else
                SboValue += "钢筋"
            End If
        End If
        wini.WriString("ZZJieMian", SboValue)
        ' The lacing section follows the same rules as the main limb, except that only text
        ' containing Ф gets 钢筋 appended. Any other text is described as a batten plate.
        If FindValue("格构柱的缀条截面", "") = -1 Then
            SboValue = "∠2"
        Else
            SboValue = getdata(FindValue("格构柱的缀条截面", ""))
            If InStr(1, SboValue, "号") <> 0 Then
                SboValue = "∠" & GetSubStr(SboValue, 1, "号")
            ElseIf InStr(1, SboValue, "槽") <> 0 Then
                SboValue = GetSubStr(SboValue, 1, "槽")
            ElseIf InStr(1, SboValue, "Ф") <> 0 Then
                SboValue += "钢筋"
            Else
                ' Builds "缀板" + width×1000 + "×" + height×1000. For example, a stored width of
                ' 0.03 and height of 0.3 give "缀板30×300".
                SboValue = "缀板"
                SboValue &= CDbl(getdata(FindValue("格构柱的缀板宽", ""))) * 1000
                SboValue = SboValue & "×" & CDbl(getdata(FindValue("格构柱的缀板高", ""))) * 1000
            End If
        End If
        wini.WriString("ZTJieMian", SboValue)
        ' Batten width and height are written as stored, without the ×1000 used in the ZTJieMian
        ' text. Missing entries fall back to "30" and "300".
        If FindValue("格构柱的缀板宽", "") = -1 Then
            SboValue = "30"
        Else
            SboValue = getdata(FindValue("格构柱的缀板宽", ""))
        End If
        wini.WriString("ZBb", SboValue)
        If FindValue("格构柱的缀板高", "") = -1 Then
            SboValue = "300"
        Else
            SboValue = getdata(FindValue("格构柱的缀板高", ""))
        End If
        wini.WriString("ZBh", SboValue)
        ' Lattice column sizes are scaled by 1000 before writing; a stored 0.45 becomes "450". A
        ' missing entry defaults to "300".
        If FindValue("格构柱截面尺寸a", "") = -1 Then
            SboValue = "300"
        Else
            SboValue = CDbl(getdata(FindValue("格构柱截面尺寸a", ""))) * 1000
        End If
        wini.WriString("GGa", SboValue)
        If FindValue("格构柱截面尺寸b", "") = -1 Then
            SboValue = "300"
        Else
            SboValue = CDbl(getdata(FindValue("格构柱截面尺寸b", ""))) * 1000
        End If
        wini.WriString("GGb", SboValue)
        '附着杆长度
        wini.Lpname = "ClingLM"
        ' Total height H and depth h0 are scaled by 1000, while hi is written as stored. The CDbl
        ' result is turned back into a string using the current culture's number format.
        SboValue = CDbl(getdata(FindValue("塔吊总高度", ""))) * 1000
        wini.WriString("H", SboValue)
        SboValue = getdata(FindValue("塔吊各层附着高度hi", ""))
        wini.WriString("hi", SboValue)
        SboValue = CDbl(getdata(FindValue("塔吊埋深", ""))) * 1000
        wini.WriString("h0", SboValue)
        '基础计算
        wini.Lpname = "TowerJC"
        ' The INI key names differ from the lookup names; for example, the pile diameter goes to
        ' d11 and the steel plate width d1 goes to d. Any reader of TowerJC must use these key
        ' names, not the Chinese ones.
        SboValue = getdata(FindValue("塔吊单桩梁长度b", ""))
        wini.WriString("b", SboValue)
        SboValue = getdata(FindValue("塔吊单桩桩中心距离a", ""))
        wini.WriString("a", SboValue)
        SboValue = getdata(FindValue("单桩基础桩直径", ""))
        wini.WriString("d11", SboValue)
        SboValue = getdata(FindValue("塔吊单桩塔机柱脚间距c", ""))
        wini.WriString("c", SboValue)
        SboValue = getdata(FindValue("塔吊单桩梁高度h", ""))
        wini.WriString("h", SboValue)
        SboValue = getdata(FindValue("塔吊单桩钢垫板宽度d1", ""))
        wini.WriString("d", SboValue)
        SboValue = getdata(FindValue("塔吊单桩地脚螺栓总长度", ""))
        wini.WriString("l", SboValue)
        SboValue = getdata(FindValue("塔吊单桩地脚螺栓外露长度", ""))
        wini.WriString("l1", SboValue)
        SboValue = getdata(FindValue("塔吊单桩地脚螺栓间距", ""))
        wini.WriString("l2", SboValue)
        SboValue = getdata(FindValue("塔吊单桩扩孔孔径D", ""))
        wini.WriString("DD", SboValue)
        SboValue = getdata(FindValue("塔吊单桩扩孔长度h1", ""))
        wini.WriString("h1", SboValue)
        SboValue = getdata(FindValue("塔吊单桩桩主筋伸入基础长度h2", ""))
        wini.WriString("h2", SboValue)
        SboValue = getdata(FindValue("塔吊单桩桩深度H", ""))
        wini.WriString("DH", SboValue)
        '包头评价要求 但实际设计可不用
        wini.Lpname = "JCPJ"
        ' Only the presence of n1 decides whether this whole block runs. When n1 is absent, no
        ' JCPJ keys are written, and because the file was deleted above, none remain from before.
        If FindValue("塔吊四桩选筋n1", "") <> -1 Then
            SboValue = getdata(FindValue("塔吊四桩选筋n1", ""))
            wini.WriString("n1", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d1", ""))
            wini.WriString("d1", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n2", ""))
            wini.WriString("n2", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d2", ""))
            wini.WriString("d2", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n3", ""))
            wini.WriString("n3", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d3", ""))
            wini.WriString("d3", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n4", ""))
            wini.WriString("n4", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d4", ""))
            wini.WriString("d4", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n5", ""))
            wini.WriString("n5", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d5", ""))
            wini.WriString("d5", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n6", ""))
            wini.WriString("n6", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d6", ""))
            wini.WriString("d6", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋n7", ""))
            wini.WriString("n7", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋d7", ""))
            wini.WriString("d7", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f1", ""))
            wini.WriString("f1", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f2", ""))
            wini.WriString("f2", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f3", ""))
            wini.WriString("f3", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f4", ""))
            wini.WriString("f4", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f5", ""))
            wini.WriString("f5", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f6", ""))
            wini.WriString("f6", SboValue)
            SboValue = getdata(FindValue("塔吊四桩选筋f7", ""))
            wini.WriString("f7", SboValue)
        End If

        ' Releases the writer reference before reporting success.
        wini = Nothing
        WriteProFile = True
    End Function

    ''' <summary>
    ''' Redraws the picture whenever the first combo's selection changes.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        loadpic()
    End Sub

    ''' <summary>
    ''' Refills ComboBoxEdit3 with the models for the chosen section type. Index 0 lists I-beams, 1
    ''' channels, 2 angles and 3 lattice columns; any other index leaves the list as it was.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Both controls are re-enabled on every change because the lattice case disables
        ' ComboBoxEdit3. Without this, switching back from the lattice case would leave the model
        ' list locked.
        Label3.Enabled = True
        ComboBoxEdit3.Enabled = True
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                '工字钢
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("10号工字钢")
                    .Properties.Items.Add("12.6号工字钢")
                    .Properties.Items.Add("14号工字钢")
                    .Properties.Items.Add("16号工字钢")
                    .Properties.Items.Add("18号工字钢")
                    .Properties.Items.Add("20a号工字钢")
                    .Properties.Items.Add("20b号工字钢")
                    .Properties.Items.Add("22a号工字钢")
                    .Properties.Items.Add("22b号工字钢")
                    .Properties.Items.Add("25a号工字钢")
                    .Properties.Items.Add("25b号工字钢")
                    .Properties.Items.Add("28a号工字钢")
                    .Properties.Items.Add("28b号工字钢")
                    .Properties.Items.Add("32a号工字钢")
                    .Properties.Items.Add("32b号工字钢")
                    .Properties.Items.Add("32c号工字钢")
                    .Properties.Items.Add("36a号工字钢")
                    .Properties.Items.Add("36b号工字钢")
                    .Properties.Items.Add("36c号工字钢")
                    .Properties.Items.Add("40a号工字钢")
                    .Properties.Items.Add("40b号工字钢")
                    .Properties.Items.Add("40c号工字钢")
                    .Properties.Items.Add("45a号工字钢")
                    .Properties.Items.Add("45b号工字钢")
                    .Properties.Items.Add("45c号工字钢")
                    .Properties.Items.Add("50a号工字钢")
                    .Properties.Items.Add("50b号工字钢")
                    .Properties.Items.Add("50c号工字钢")
                    .Properties.Items.Add("56a号工字钢")
                    .Properties.Items.Add("56b号工字钢")
                    .Properties.Items.Add("56c号工字钢")
                    .Properties.Items.Add("63a号工字钢")
                    .Properties.Items.Add("63b号工字钢")
                    .Properties.Items.Add("63c号工字钢")
                    ' Clearing and refilling resets the selection, so a default is set explicitly;
                    ' the I-beam list starts at its first entry, "10号工字钢".
                    .SelectedIndex = 0
                End With
            Case 1
                '槽钢
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("[5槽钢")
                    .Properties.Items.Add("[6.3槽钢")
                    .Properties.Items.Add("[8槽钢")
                    .Properties.Items.Add("[10槽钢")
                    .Properties.Items.Add("[12.6槽钢")
                    .Properties.Items.Add("[14a槽钢")
                    .Properties.Items.Add("[14b槽钢")
                    .Properties.Items.Add("[16a槽钢")
                    .Properties.Items.Add("[16b槽钢")
                    .Properties.Items.Add("[18a槽钢")
                    .Properties.Items.Add("[18b槽钢")
                    .Properties.Items.Add("[20a槽钢")
                    .Properties.Items.Add("[20b槽钢")
                    .Properties.Items.Add("[22a槽钢")
                    .Properties.Items.Add("[22b槽钢")
                    .Properties.Items.Add("[25a槽钢")
                    .Properties.Items.Add("[25b槽钢")
                    .Properties.Items.Add("[25c槽钢")
                    .Properties.Items.Add("[28a槽钢")
                    .Properties.Items.Add("[28b槽钢")
                    .Properties.Items.Add("[28c槽钢")
                    .Properties.Items.Add("[32a槽钢")
                    .Properties.Items.Add("[32b槽钢")
                    .Properties.Items.Add("[32c槽钢")
                    .Properties.Items.Add("[36a槽钢")
                    .Properties.Items.Add("[36b槽钢")
                    .Properties.Items.Add("[36c槽钢")
                    .Properties.Items.Add("[40a槽钢")
                    .Properties.Items.Add("[40b槽钢")
                    .Properties.Items.Add("[40c槽钢")
                    ' Index 8 of the channel list is "[16b槽钢" (counting from "[5槽钢" at 0).
                    .SelectedIndex = 8
                End With
            Case 2
                '角钢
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
                    ' Index 8 of the angle list is "3.6号角钢b×d×r=36×5×4.5mm", the third 3.6 entry.
                    .SelectedIndex = 8
                End With
            ' The lattice case first opens frmGeGou through ShowMe(False, 1), then lists six limb
            ' and lacing combinations instead of single models.
            Case 3
                '格构柱
                frmGeGou.ShowMe(False, 1)
                Label3.Text = "格构"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("角钢+角钢缀条")
                    .Properties.Items.Add("槽钢+角钢缀条")
                    .Properties.Items.Add("角钢+缀板")
                    .Properties.Items.Add("槽钢+缀板")
                    .Properties.Items.Add("角钢+钢筋缀条")
                    .Properties.Items.Add("槽钢+钢筋缀条")
                End With
                ' A stored limb type is used directly as the list index, so it must lie between 0
                ' and 5 to match one of the six entries above. Without a stored value, the first
                ' combination is selected.
                If FindValue("格构柱的主肢类型", "") <> -1 Then
                    ComboBoxEdit3.SelectedIndex = getdata(FindValue("格构柱的主肢类型", ""))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ' Disabled so the lattice combination shown comes only from the stored value or
                ' its default, not from a direct pick here.
                ComboBoxEdit3.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Any selection below index 6 triggers the warning and returns focus to the combo. The chosen
    ''' item itself is left selected.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
            ComboBoxEdit4.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The number of attachment grid rows follows the spin editor, using its displayed text as the
    ''' row count.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged
        ClingGrid1.SetGridRows(SpinEdit1.Text)
    End Sub

    ''' <summary>
    ''' Produces the Word output, but only when CheckData(1) passes; otherwise nothing is changed.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        '输出word
        If Not CheckData(1) Then Exit Sub
        ' The global output flags are set before UpdateData and WriteBook run, so both calls see
        ' the Word-output state with unloading turned off.
        gblnWordBookOut = True : gblnUnload = False
        UpdateData(True, Me)
        ' Images are taken from the bmp subfolder of the application path, and the application
        ' path is given as the second folder. The value 36 and the form itself are passed along
        ' unchanged.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 36, Me, "")
    End Sub

    ''' <summary>
    ''' Disposes the form directly, without calling WriteProFile or saving any values.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dispose()
    End Sub

End Class
