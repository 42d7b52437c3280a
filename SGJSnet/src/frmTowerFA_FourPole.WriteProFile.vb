' Saves the four-pile tower crane form's inputs to TowFA.ini in the application folder and handles
' the form's own events. WriteProFile reads each value by passing the index from FindValue to
' getdata. It writes the values through a WINIF object: Fname picks the file, Lpname picks the
' section, and each WriString call puts one key into the current section. Some values are scaled
' by 1000, and missing ones get defaults. The event handlers refill the section-model list, warn
' about low concrete grades, size the attachment grid, and either save the data and build the
' output book or dispose the form.
Imports System.IO
Partial Public Class frmTowerFA_FourPole
    Inherits BaseForm


    ''' <summary>
    ''' Returns True once every section has been written. The sections go in this order: Info,
    ''' ClingPM, ClingLM, TowerJC, then JCPJ. CurTu, blnNew and strName are written unchanged into
    ''' Info, so the order of the three WriString calls there does not matter.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        'CurTu ,当前设置图号（1,2,3）
        ' strName 要设定的控件名

        Dim myapp As New WINIF
        Dim dataN As String, dtN As String
        ' The return value starts as False and becomes True only after the last write. If a
        ' conversion such as CDbl throws part way through, True is never reached.
        WriteProFile = False
        dtN = app.path                          '数据文件名
        ' The old file is deleted before writing, so the new file holds only the keys written by
        ' this call. For example, if 塔吊四桩选筋n1 is not found, the file has no JCPJ section at all.
        If File.Exists(dtN & "/TowFA.ini") Then File.Delete(dtN & "/TowFA.ini")
        ' Fname must be set before the first Lpname/WriString pair, because every later write goes
        ' to this path.
        myapp.Fname = dtN & "/TowFA.ini"
        '-------Info段--------当前图号，是否是新建模式-------------
        myapp.Lpname = "Info"
        ' Assigning to the String dataN converts the Integer and Boolean arguments implicitly.
        ' blnNew is stored as the text "True" or "False".
        dataN = CurTu
        myapp.WriString("CurTu", dataN)                    '当前图号
        dataN = blnNew
        myapp.WriString("BlnNew", dataN)                    '模式
        dataN = strName
        myapp.WriString("strPicName", dataN)                    '当前操作的 控件
        '--------------------------------------------------------------------
        myapp.Lpname = "ClingPM"            '段1-----------基本参数
        ' ClingPM values from here to MaterType are written exactly as getdata returns them. They
        ' are neither checked for a -1 FindValue result nor scaled.
        dataN = getdata(FindValue("塔吊附着尺寸a", ""))
        myapp.WriString("a", dataN)
        dataN = getdata(FindValue("塔吊附着尺寸b", ""))
        myapp.WriString("b", dataN)

        dataN = getdata(FindValue("塔吊附着尺寸b1", ""))
        myapp.WriString("b1", dataN)

        dataN = getdata(FindValue("塔吊附着尺寸b2", ""))
        myapp.WriString("b2", dataN)

        dataN = getdata(FindValue("塔吊附着尺寸b3", ""))
        myapp.WriString("b3", dataN)

        dataN = getdata(FindValue("塔吊附着尺寸b4", ""))
        myapp.WriString("b4", dataN)

        dataN = getdata(FindValue("塔吊附着尺寸b5", ""))
        myapp.WriString("b5", dataN)


        dataN = getdata(FindValue("塔吊附着尺寸d", ""))
        myapp.WriString("d", dataN)
        dataN = getdata(FindValue("塔吊附着尺寸e", ""))
        myapp.WriString("e", dataN)

        dataN = getdata(FindValue("塔吊附着类型", ""))
        myapp.WriString("ClingType", dataN)
        dataN = getdata(FindValue("塔吊附着截面特征", ""))
        myapp.WriString("MaterType", dataN)
        '-----------格构柱的主肢截面----------------
        If FindValue("格构柱的主肢截面", "") = -1 Then
            dataN = "∠2"
        Else
            dataN = getdata(FindValue("格构柱的主肢截面", ""))
            If InStr(1, dataN, "号") <> 0 Then
                ' The part GetSubStr returns, with 号 as the delimiter, gets ∠ put in front of it.
                ' Any text it drops is not written.
                dataN = "∠" & GetSubStr(dataN, 1, "号")
            ElseIf InStr(1, dataN, "槽") <> 0 Then
                dataN = GetSubStr(dataN, 1, "槽")
            Else : dataN = dataN & "钢筋"

            End If
        End If

        myapp.WriString("ZZJieMian", dataN)

        '-----------格构柱的缀条截面----------------
        If FindValue("格构柱的缀条截面", "") = -1 Then
            dataN = "∠2"
        Else
            dataN = getdata(FindValue("格构柱的缀条截面", ""))
            If InStr(1, dataN, "号") <> 0 Then
                dataN = "∠" & GetSubStr(dataN, 1, "号")
            ElseIf InStr(1, dataN, "槽") <> 0 Then
                dataN = GetSubStr(dataN, 1, "槽")
            ElseIf InStr(1, dataN, "Ф") <> 0 Then

                dataN = dataN & "钢筋"
            Else
                ' The batten-plate label joins the width and height after multiplying each by
                ' 1000. For example, a width of 0.5 and a height of 0.25 give 缀板500×250. CDbl
                ' throws if either stored value is not numeric.
                dataN = "缀板"
                dataN = dataN & CDbl(getdata(FindValue("格构柱的缀板宽", ""))) * 1000
                dataN = dataN & "×" & CDbl(getdata(FindValue("格构柱的缀板高", ""))) * 1000
            End If
        End If
        myapp.WriString("ZTJieMian", dataN)

        '----------格构柱的缀板宽、格构柱的缀板高----------------
        If FindValue("格构柱的缀板宽", "") = -1 Then
            dataN = "30"
        Else
            dataN = getdata(FindValue("格构柱的缀板宽", ""))
        End If

        myapp.WriString("ZBb", dataN)
        If FindValue("格构柱的缀板高", "") = -1 Then
            dataN = "300"
        Else
            dataN = getdata(FindValue("格构柱的缀板高", ""))
        End If

        myapp.WriString("ZBh", dataN)
        '-------格构柱截面尺寸a、格构柱截面尺寸b-----------
        If FindValue("格构柱截面尺寸a", "") = -1 Then
            dataN = "300"
        Else
            dataN = CDbl(getdata(FindValue("格构柱截面尺寸a", ""))) * 1000
        End If

        myapp.WriString("GGa", dataN)
        If FindValue("格构柱截面尺寸b", "") = -1 Then
            dataN = "300"
        Else
            dataN = CDbl(getdata(FindValue("格构柱截面尺寸b", ""))) * 1000
        End If

        myapp.WriString("GGb", dataN)

        ' In ClingLM, H and h0 are multiplied by 1000 and hi is passed through unchanged. CDbl
        ' throws if 塔吊总高度 or 塔吊埋深 is not numeric.
        myapp.Lpname = "ClingLM"           ' 附着连接件杆件
        dataN = CDbl(getdata(FindValue("塔吊总高度", ""))) * 1000
        myapp.WriString("H", dataN)     'H 为塔吊总高度
        dataN = getdata(FindValue("塔吊各层附着高度hi", ""))
        myapp.WriString("hi", dataN)     '塔吊各层附着高度hi
        dataN = CDbl(getdata(FindValue("塔吊埋深", ""))) * 1000
        myapp.WriString("h0", dataN)     'h0 为塔吊埋深   

        '-----------------塔吊基础参数--------------------
        myapp.Lpname = "TowerJC"           ' 塔式吊基础
        dataN = getdata(FindValue("桩式基础承台长度或宽度", ""))
        myapp.WriString("b", dataN)
        dataN = getdata(FindValue("桩式基础桩间距", ""))
        myapp.WriString("a", dataN)
        dataN = getdata(FindValue("桩式基础桩直径", ""))
        myapp.WriString("d", dataN)
        dataN = getdata(FindValue("塔吊四桩塔机柱脚间距c", ""))
        myapp.WriString("c", dataN)
        dataN = getdata(FindValue("桩式基础承台厚度", ""))
        myapp.WriString("h", dataN)
        dataN = getdata(FindValue("塔吊四桩钢垫板宽度d1", ""))
        myapp.WriString("d1", dataN)
        dataN = getdata(FindValue("塔吊四桩地脚螺栓总长度", ""))
        myapp.WriString("l", dataN)
        dataN = getdata(FindValue("塔吊四桩地脚螺栓外露长度", ""))
        myapp.WriString("l1", dataN)
        dataN = getdata(FindValue("塔吊四桩地脚螺栓间距", ""))
        myapp.WriString("l2", dataN)
        dataN = getdata(FindValue("塔吊四桩扩孔孔径D", ""))
        myapp.WriString("DD", dataN)
        dataN = getdata(FindValue("塔吊四桩扩孔长度h1", ""))
        myapp.WriString("h1", dataN)
        dataN = getdata(FindValue("塔吊四桩桩主筋伸入基础长度h2", ""))
        myapp.WriString("h2", dataN)
        dataN = getdata(FindValue("塔吊四桩桩深度H", ""))
        myapp.WriString("DH", dataN)
        myapp.Lpname = "JCPJ"        '基础配筋
        ' Only the presence of 塔吊四桩选筋n1 decides whether the whole section is written. That covers
        ' 21 keys: n1 to n7, d1 to d7 and f1 to f7. None of the others is checked for -1 on its
        ' own.
        If FindValue("塔吊四桩选筋n1", "") <> -1 Then
            dataN = getdata(FindValue("塔吊四桩选筋n1", ""))
            myapp.WriString("n1", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d1", ""))
            myapp.WriString("d1", dataN)

            dataN = getdata(FindValue("塔吊四桩选筋n2", ""))
            myapp.WriString("n2", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d2", ""))
            myapp.WriString("d2", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋n3", ""))
            myapp.WriString("n3", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d3", ""))
            myapp.WriString("d3", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋n4", ""))
            myapp.WriString("n4", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d4", ""))
            myapp.WriString("d4", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋n5", ""))
            myapp.WriString("n5", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d5", ""))
            myapp.WriString("d5", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋n6", ""))
            myapp.WriString("n6", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d6", ""))
            myapp.WriString("d6", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋n7", ""))
            myapp.WriString("n7", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋d7", ""))
            myapp.WriString("d7", dataN)


            dataN = getdata(FindValue("塔吊四桩选筋f1", ""))
            myapp.WriString("f1", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f2", ""))
            myapp.WriString("f2", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f3", ""))
            myapp.WriString("f3", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f4", ""))
            myapp.WriString("f4", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f5", ""))
            myapp.WriString("f5", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f6", ""))
            myapp.WriString("f6", dataN)
            dataN = getdata(FindValue("塔吊四桩选筋f7", ""))
            myapp.WriString("f7", dataN)
        End If


        ' WriteProFile = True on the next line is reached only when no earlier step threw.
        myapp = Nothing
        WriteProFile = True
    End Function



    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        ' Any selection change in ComboBoxEdit1 just reloads the picture, whatever item is chosen.
        loadpic()

    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Label3 and ComboBoxEdit3 are re-enabled first because case 3 disables ComboBoxEdit3.
        ' Switching back to cases 0 to 2 then makes it editable again. Any index outside 0 to 3
        ' leaves the old items in place but enabled.
        Label3.Enabled = True
        ComboBoxEdit3.Enabled = True
        ' Each case clears ComboBoxEdit3 and refills it, so no items from an earlier choice
        ' remain.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Label3.Text = "型号"

                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("10号工字钢")  '    0
                    .Properties.Items.Add("12.6号工字钢")  '    1 
                    .Properties.Items.Add("14号工字钢")  '    2
                    .Properties.Items.Add("16号工字钢")  '    3
                    .Properties.Items.Add("18号工字钢")  '    4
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
                    ' There are 34 I-beam sizes, and the first one is preselected.
                    .SelectedIndex = 0
                End With
            Case 1
                Label3.Text = "型号"

                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("[5槽钢")  '    0
                    .Properties.Items.Add("[6.3槽钢")  '    1 
                    .Properties.Items.Add("[8槽钢")  '    2
                    .Properties.Items.Add("[10槽钢")  '    3
                    .Properties.Items.Add("[12.6槽钢")  '    4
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
                    ' There are 30 channel sizes. Index 8 preselects "[16b槽钢".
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
                    ' There are 49 angle sizes. Index 8 preselects "3.6号角钢b×d×r=36×5×4.5mm".
                    .SelectedIndex = 8
                End With
            Case 3
                With frmGeGou
                    ' frmGeGou is shown with ShowMe(False, 1) before the six lattice combinations
                    ' are listed.
                    Call .ShowMe(False, 1)
                End With
                Label3.Text = "格构"

                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("角钢+角钢缀条")  '    0
                    .Properties.Items.Add("槽钢+角钢缀条")  '    1 
                    .Properties.Items.Add("角钢+缀板")  '    2
                    .Properties.Items.Add("槽钢+缀板")  '    3
                    .Properties.Items.Add("角钢+钢筋缀条")  '    4 
                    .Properties.Items.Add("槽钢+钢筋缀条")
                End With
                ' The stored 格构柱的主肢类型 value selects the combination when it exists, and otherwise
                ' the first item is chosen. After the implicit conversion to Integer, the stored
                ' value must fall between 0 and 5 to match one of the six items.
                If FindValue("格构柱的主肢类型", "") <> -1 Then
                    ComboBoxEdit3.SelectedIndex = getdata(FindValue("格构柱的主肢类型", ""))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ' The list is then locked, so the combination is fixed by what is stored rather
                ' than picked here.
                ComboBoxEdit3.Enabled = False

        End Select
    End Sub
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Indexes 0 to 5 bring up the C35 warning and return focus to the combo box. The low
        ' selection is not undone, so the user may keep it.
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
            ComboBoxEdit4.Focus()
        Else
        End If
    End Sub


    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged

        ' The spin edit's text, not its numeric value, is passed to SetGridRows, so any conversion
        ' happens inside the grid.
        Call ClingGrid1.SetGridRows(SpinEdit1.Text)
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' CheckData(1) must pass before anything is saved. A failed check leaves the globals and
        ' the data unchanged.
        If CheckData(1) = False Then
            Exit Sub
        End If
        ' gblnWordBookOut and gblnUnload are set before UpdateData runs.
        gblnWordBookOut = True
        gblnUnload = False
        ' UpdateData(True, Me) runs before WriteBook so the output is built from the values
        ' currently on the form. WriteBook gets the bmp subfolder, the application folder and the
        ' number 36.
        Call UpdateData(True, Me)
        Call gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 36, Me, "")
    End Sub
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' The form is disposed without calling UpdateData or WriteProFile, so values edited since
        ' the last save are not stored by this handler.
        Call Me.Dispose()
    End Sub

End Class
