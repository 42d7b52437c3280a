' This form part writes the template-support calculation inputs to a data file and manages the
' marked default for the construction-load field TextEdit17. SaveDataToFile looks up each named
' parameter with FindValue and getdata, pads it to 15 characters with '#', and writes one value
' per line to CAL_TTemplate.DAT in the CFG folder, using fixed values where FindValue returns -1.
' SetJBHZ derives a default for TextEdit17 from ComboBoxEdit7 and several inputs, then marks the
' field with Tag "Q" and a cyan background. Each KeyDown handler stores the field's current value
' in OldVal, and InitCalText clears the mark once a value really changes; blnSet stops that
' clearing while SetJBHZ writes the field itself.
Partial Public Class frmSuportTemplate_SH
    Inherits BaseForm

    ''' <summary>
    ''' Returns False when getCFGPath is empty or any error occurs; on error it shows
    ''' Err.Description and closes the file. The order of the PrintLine calls is the record layout,
    ''' so adding, removing or reordering one shifts every later record.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo err_
        Dim fn As Integer
        Dim F As String
        ' F is joined directly to the file name, so it must already end with a path separator.
        F = getCFGPath()
        If F = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        SaveDataToFile = True
        fn = FreeFile()
        ' Output mode creates the file or truncates an existing one, so each save replaces all
        ' earlier content.
        FileOpen(fn, F & "CAL_TTemplate.DAT", OpenMode.Output)
        PrintLine(fn, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("横向间距与排距", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("横立柱纵向间距", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("梁底横向钢管距离", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("脚手架步距", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("脚手架搭设高度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("立杆上端伸出至模板支撑点的长度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("模板自重", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("混凝土和钢筋自重", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("楼板现浇厚度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("倾倒混凝土的荷载标准值", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("施工均布荷载标准值", "")), 15, "#", True))
        ' The stored value is written plus one: 0 is written as 1 and 1 as 2. Val turns a blank or
        ' non-numeric value into 0, which is written as 1.
        PrintLine(fn, formatStr(Val(getdata(FindValue("钢筋级别", ""))) + 1, 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("施工平均温度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("钢管外径", "")), 15, "#", True))
        ' These positions always get the same literal values, whatever the inputs are.
        PrintLine(fn, formatStr("3", 15, "#", True))
        PrintLine(fn, formatStr("100", 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("模板支架木方的截面宽度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("模板支架木方的截面高度", "")), 15, "#", True))
        PrintLine(fn, formatStr("0", 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("模板支架木方的间隔距离", "")), 15, "#", True))


        ' When the first material parameter is missing, seven literal lines replace the seven
        ' looked-up values. Each literal is 15 characters with '#' fill, matching the formatStr
        ' width, so the line count and layout do not change.
        If Not FindValue("材料选择面板的厚度", "") = -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("材料选择面板的厚度", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择面板的弹性模量", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            PrintLine(fn, "15.00##########")
            PrintLine(fn, "1.40###########")
            PrintLine(fn, "17.0###########")
            PrintLine(fn, "9000###########")
            PrintLine(fn, "1.70###########")
            PrintLine(fn, "17.0###########")
            PrintLine(fn, "9000###########")
        End If

        PrintLine(fn, formatStr(getdata(FindValue("模板支架支架梁底支撑形式", "")), 15, "#", True))
        ' MainBeam gets the open file number, so whatever it prints lands between the support-form
        ' record and the calculation-method record.
        MainBeam(fn, False)
        If Not FindValue("木方计算方法", "") = -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("木方计算方法", "")), 15, "#", True))
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If

        ' When mblnSH is 0, "2" is written in place of the looked-up value.
        If mblnSH = 0 Then
            PrintLine(fn, formatStr("2", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("柱模板面板立杆稳定性规范", "")), 15, "#", True))
        End If

        ' A missing wind-pressure parameter replaces all three wind records with defaults, not
        ' just the first one.
        If FindValue("基本风压", "") = -1 Then
            PrintLine(fn, formatStr("0.3", 15, "#", True))
            PrintLine(fn, formatStr("0.24", 15, "#", True))
            PrintLine(fn, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("基本风压", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载体型系数", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载高度变化系数", "")), 15, "#", True))
        End If

        If FindValue("钢管的计算温差", "") = -1 Then
            PrintLine(fn, formatStr("2.0", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("钢管的计算温差", "")), 15, "#", True))
        End If
        PrintLine(fn, formatStr(getdata(FindValue("满堂单层模板支架", "")), 15, "#", True))

        PrintLine(fn, formatStr(getdata(FindValue("扣件抗滑移系数", "")), 15, "#", True))

        PrintLine(fn, formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        ' With ComboBoxEdit1 at index 1, this record depends on TextEdit17: 3.6 writes 1.40, and 5
        ' writes 1.30. Every other index always writes 1.40.
        If ComboBoxEdit1.SelectedIndex = 1 Then
            If Val(TextEdit17.Text) <= 4 Then
                PrintLine(fn, "1.40###########")
            Else
                PrintLine(fn, "1.30###########")
            End If
        Else
            PrintLine(fn, "1.40###########")
        End If
        PrintLine(fn, formatStr(getdata(FindValue("满堂楼板面板计算宽度", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("剪刀撑", "")), 15, "#", True))

        PrintLine(fn, formatStr(getdata(FindValue("支撑架用途", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("大型设备结构构件荷载", "")), 15, "#", True))

        FileClose(fn)
        ' Exiting here keeps execution from falling into the handler and closing the file a second
        ' time.
        Exit Function
err_:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")

        SaveDataToFile = False
        FileClose(fn)
    End Function

    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        ' Each tab click overwrites the shared gstrJSJdata with three texts and an index joined by
        ' commas, for example "a,b,c,2".
        gstrJSJdata = TextEdit9.Text & "," & ButtonEdit4.Text & "," & ButtonEdit5.Text & "," & ComboBoxEdit3.SelectedIndex

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' Indices 0 and 2 give 2, indices 1 and 3 give 3, and any other gives 3.6. SetJBHZ uses
        ' the same table for large, so change both together. Writing TextEdit17 here raises
        ' TextChanged, which can clear the "Q" mark.
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                TextEdit17.Text = 2
            Case 1
                TextEdit17.Text = 3
            Case 2
                TextEdit17.Text = 2
            Case 3
                TextEdit17.Text = 3
            Case Else
                TextEdit17.Text = 3.6
        End Select
        ' Index 1 enables TextEdit13 and TextEdit14, the inputs SetJBHZ multiplies, and disables
        ' TextEdit19. Other indices do the reverse, matching SetJBHZ's two branches.
        If ComboBoxEdit7.SelectedIndex = 1 Then
            Label17.Enabled = True
            TextEdit13.Enabled = True
            Label18.Enabled = True
            TextEdit14.Enabled = True
            Label35.Enabled = False
            TextEdit19.Enabled = False
        Else
            Label17.Enabled = False
            TextEdit13.Enabled = False
            Label18.Enabled = False
            TextEdit14.Enabled = False
            Label35.Enabled = True
            TextEdit19.Enabled = True
        End If
        setControl()
    End Sub


    Private Sub btCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCal.Click
        ' Tag "Q" means SetJBHZ set the value and none of the tracked inputs has changed since, so
        ' the user is asked before it is recalculated.
        If TextEdit17.Tag = "Q" Then
            If MsgBox(Label21.Text & "的值已经判断过，是否继续？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MdiMain.AppTitle) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        SetJBHZ()
    End Sub
    ''' <summary>
    ''' Returns True only after TextEdit17 has been set and marked.
    ''' </summary>
    Private Function SetJBHZ() As Boolean
        On Error GoTo Err_
        ' At ComboBoxEdit1 index 1 nothing is recalculated, and the function returns False with
        ' the field unchanged.
        If ComboBoxEdit1.SelectedIndex = 1 Then Exit Function
        Dim large As Double
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                large = 2
            Case 1
                large = 3
            Case 2
                large = 2
            Case 3
                large = 3
            Case Else
                large = 3.6
        End Select
        Dim wd As Double
        ' Example at index 1: TextEdit13=2, TextEdit14=1.5, TextEdit12=0.5 and ButtonEdit6=0.5
        ' give wd=4.0. That is not above 4.2, so TextEdit17 gets large=3. Example at another
        ' index: TextEdit19=3 plus 0.8 and 0.5 gives 4.3, so the label changes and TextEdit17 gets
        ' "1.0".
        If ComboBoxEdit7.SelectedIndex = 1 Then
            wd = Val(TextEdit13.Text) * Val(TextEdit14.Text) + Val(TextEdit12.Text) + Val(ButtonEdit6.Text)
        Else
            wd = Val(TextEdit19.Text) + Val(TextEdit12.Text) + Val(ButtonEdit6.Text)
        End If
        TextEdit17.BackColor = System.Drawing.Color.LightCyan
        TextEdit17.Tag = "Q"
        ' Setting blnSet before writing TextEdit17 stops the TextChanged it raises from clearing
        ' the mark that was just set.
        blnSet = True
        If wd > 4.2 Then
            Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            TextEdit17.Text = "1.0"
        Else
            Label21.Text = "施工均布荷载标准值(kN/m2)"
            TextEdit17.Text = large
        End If
        SetJBHZ = True
        blnSet = False
        Exit Function
' Errors are cleared without a message. The mark is removed, blnSet is reset so later edits are
' tracked again, and the function returns False.
Err_:
        Err.Clear()
        TextEdit17.BackColor = System.Drawing.Color.White
        TextEdit17.Tag = ""

        blnSet = False

    End Function
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        ' KeyDown runs before the text changes, so OldVal holds the value from before the edit for
        ' InitCalText to compare against.
        OldVal = Val(TextEdit17.Text)
    End Sub
    Private Sub TextEdit17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit17.TextChanged
        InitCalText(TextEdit17.Text)
    End Sub
    Private Sub ButtonEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonEdit6.KeyDown
        OldVal = Val(ButtonEdit6.Text)
    End Sub

    Private Sub ButtonEdit6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit6.TextChanged
        InitCalText(ButtonEdit6.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        OldVal = Val(TextEdit14.Text)
    End Sub

    Private Sub TextEdit14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.TextChanged
        InitCalText(TextEdit14.Text)
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        OldVal = Val(TextEdit13.Text)
    End Sub

    Private Sub TextEdit13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.TextChanged
        InitCalText(TextEdit13.Text)
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        OldVal = Val(TextEdit12.Text)
    End Sub
    Private Sub TextEdit12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit12.TextChanged
        InitCalText(TextEdit12.Text)
    End Sub

    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        OldVal = Val(TextEdit19.Text)
    End Sub

    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        InitCalText(TextEdit19.Text)
    End Sub
    ''' <summary>
    ''' All the tracked fields share the single OldVal, so the comparison is only meaningful for the
    ''' field whose KeyDown ran last. Text set by code without a keypress is compared with whatever
    ''' OldVal last held.
    ''' </summary>
    Private Sub InitCalText(ByVal NewText As String)
        If blnSet Then Exit Sub
        ' The values are compared as numbers, so changing "3" to "3.0" keeps the mark. Changing
        ' "3" to "2.5" clears it.
        If Val(NewText) <> OldVal Then
            TextEdit17.Tag = ""
            TextEdit17.BackColor = System.Drawing.Color.White
        End If

    End Sub
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Choosing an option closes the popup that holds RadioGroup2.
        PopupContainerEdit4.ClosePopup()
    End Sub
    ''' <summary>
    ''' This override only closes PopupContainerEdit2, so the timber selection popup goes away when
    ''' it is called.
    ''' </summary>
    Public Overrides Sub MuFangSel()
        PopupContainerEdit2.ClosePopup()
    End Sub
End Class
