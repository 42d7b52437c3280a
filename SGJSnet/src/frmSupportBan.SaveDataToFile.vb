' Writes this form's support-calculation inputs to CAL_TTemplate.DAT in the CFG folder, one value
' per line, and keeps the construction-load field TextEdit17 in step with the loading choices. The
' file is positional: the order of the PrintLine calls decides which line each value lands on, and
' this includes the lines SecondBeam and MainBeam write to the same open file number. SetJBHZ
' fills TextEdit17 and marks it with Tag "Q" and a cyan background. The KeyDown and TextChanged
' handlers share OldVal and InitCalText to clear that mark when a related input is edited by hand.
' blnSet stops that clearing while SetJBHZ writes its own values.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSupportBan
    Inherits BaseForm

    ''' <summary>
    ''' Public flags that pick the stability-code line in SaveDataToFile. mblnShangHai is checked
    ''' before mblnJG, and neither is consulted when MdiMain.gPublicType is 9.
    ''' </summary>
    Public mblnJG As Boolean
    Public mblnShangHai As Boolean
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrorHandler
        Dim BHFH As Integer
        Dim CFGPath As String


        ' An empty path exits before any file is opened. The function then returns False, because
        ' True is only assigned after this check.
        CFGPath = getCFGPath()
        If CFGPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Exit Function
        End If


        SaveDataToFile = True
        BHFH = FreeFile()
        ' Output mode truncates the file, so each save rewrites the whole template rather than
        ' appending to it.
        FileOpen(BHFH, CFGPath & "CAL_TTemplate.DAT", OpenMode.Output)
        PrintLine(BHFH, formatStr(Getdata(FindValue("钢管强度折减系数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("横向间距与排距")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("横立柱纵向间距")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("梁底横向钢管距离")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("脚手架步距")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("脚手架搭设高度")), 15, "#", True))


        PrintLine(BHFH, formatStr(Getdata(FindValue("立杆上端伸出至模板支撑点的长度")), 15, "#", True))

        PrintLine(BHFH, formatStr(Getdata(FindValue("模板自重")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("混凝土和钢筋自重")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("楼板现浇厚度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("倾倒混凝土的荷载标准值")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("施工均布荷载标准值")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架是否算楼板")), 15, "#", True))
        ' The stored rebar grade is written one higher: a stored 0 becomes 1 and 2 becomes 3. Val
        ' turns non-numeric text into 0, so that case is written as 1.
        PrintLine(BHFH, formatStr(CStr(Val(Getdata(FindValue("钢筋级别"))) + 1), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("楼板的混凝土号")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("每标准层施工天数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("每平方米楼板截面的钢筋面积")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("计算楼板的宽度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("计算楼板的厚度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("计算楼板的跨度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("施工平均温度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("钢管外径")), 15, "#", True))
        ' SecondBeam here and MainBeam below write into the same open file mid-sequence. Moving
        ' either call, or changing how many lines they write, shifts every later line.
        SecondBeam(BHFH)
        PrintLine(BHFH, formatStr(Getdata(FindValue("模板支架木方的间隔距离")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式面板厚度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式面板剪切强度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式面板抗弯强度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式面板弹性模量")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式木方剪切强度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式木方抗弯强度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣式木方弹性模量")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("模板支架支架梁底支撑形式")), 15, "#", True))
        '查询主楞的信息
        MainBeam(BHFH)
        ' A FindValue result of -1 is treated as an absent entry, and a fixed default is written
        ' in its place. This keeps the line count the same for data sets that lack this key. The
        ' same pattern is used for wind pressure and temperature difference below.
        If FindValue("木方计算方法") <> -1 Then
            PrintLine(BHFH, formatStr(Getdata(FindValue("木方计算方法")), 15, "#", True))
        Else
            PrintLine(BHFH, formatStr("1", 15, "#", True))
        End If
        ' Precedence runs as follows: gPublicType 9 writes "2", then mblnShangHai writes "1", then
        ' mblnJG writes "6". Only when none of these applies is the value read from the data set.
        If MdiMain.gPublicType = 9 Then
            '建工规范
            PrintLine(BHFH, formatStr("2", 15, "#", True)) '2 是钢管
        Else
            If mblnShangHai Then
                PrintLine(BHFH, formatStr("1", 15, "#", True))
            Else
                If mblnJG Then
                    PrintLine(BHFH, formatStr("6", 15, "#", True))
                Else
                    PrintLine(BHFH, formatStr(Getdata(FindValue("柱模板面板立杆稳定性规范")), 15, "#", True))
                End If


            End If
        End If
        ' The wind-pressure key alone decides this branch. If it is missing, all three wind lines
        ' get fixed values even when the shape and height coefficients exist.
        If FindValue("基本风压") = -1 Then '缺省 深圳
            PrintLine(BHFH, formatStr("0.3", 15, "#", True))
            PrintLine(BHFH, formatStr("0.24", 15, "#", True))
            PrintLine(BHFH, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(BHFH, formatStr(Getdata(FindValue("基本风压")), 15, "#", True))
            PrintLine(BHFH, formatStr(Getdata(FindValue("风荷载体型系数")), 15, "#", True))
            PrintLine(BHFH, formatStr(Getdata(FindValue("风荷载高度变化系数")), 15, "#", True))
        End If

        If FindValue("钢管的计算温差") = -1 Then
            PrintLine(BHFH, formatStr("2.0", 15, "#", True))
        Else
            PrintLine(BHFH, formatStr(Getdata(FindValue("钢管的计算温差")), 15, "#", True))
        End If
        PrintLine(BHFH, formatStr(Getdata(FindValue("满堂单层模板支架")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("扣件抗滑移系数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("柱模板面板计算方式")), 15, "#", True))
        ' In wall mode, TextEdit17 selects the factor. For example, 3.6 gives 1.40 and 4.5 gives
        ' 1.30, while exactly 4 still gives 1.40. Every other mode always writes 1.40. These
        ' literals are 15 characters wide, the same width passed to formatStr.
        If ComboBoxEdit1.SelectedIndex = 1 Then '如果是墙模板计算
            If Val(TextEdit17.Text) <= 4 Then
                PrintLine(BHFH, "1.40###########")
            Else
                PrintLine(BHFH, "1.30###########")
            End If
        Else
            PrintLine(BHFH, "1.40###########")
        End If


        PrintLine(BHFH, formatStr(Getdata(FindValue("满堂楼板面板计算宽度")), 15, "#", True))

        PrintLine(BHFH, formatStr(Getdata(FindValue("剪刀撑")), 15, "#", True))
        '模板支撑架计算新增支撑架用途
        PrintLine(BHFH, formatStr(Getdata(FindValue("支撑架用途")), 15, "#", True))
        '支架荷载新增：大型设备或其他结构构件传递给支架的荷载
        PrintLine(BHFH, formatStr(Getdata(FindValue("大型设备结构构件荷载")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架是否剪刀撑")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架纵向跨数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架横向跨数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架扫地杆高度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("结构重要性系数")), 15, "#", True))

        PrintLine(BHFH, formatStr(Getdata(FindValue("支架是否算地基")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架地基承载力标准值")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架基础底面面积")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架脚手架地基承载力调整系数")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("模板支撑架顶部竖向栏杆围挡的高度")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("堆放荷载标准值")), 15, "#", True))
        PrintLine(BHFH, formatStr(Getdata(FindValue("支架顺风向跨数")), 15, "#", True))

        ' The file is closed only on the normal path and in the handler. Any early Exit placed
        ' between the open and this line would leave the handle open.
        FileClose(BHFH)
        Exit Function
' Any runtime error during the writes lands here. The message is shown, False is returned and the
' file is closed; lines written before the error remain in the file.
ErrorHandler:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(BHFH)

    End Function

    ''' <summary>
    ''' Builds a comma-separated string from two text values, one button text and the raw combo
    ''' index, and stores it in gstrJSJdata for column-form calculation. Index -1 is stored as "-1".
    ''' </summary>
    Private Sub XtraTabControl1_Click(sender As System.Object, e As System.EventArgs) Handles XtraTabControl1.Click
        '柱模板计算时用到的一些内容
        gstrJSJdata = TextEdit9.Text & "," & ButtonEdit4.Text & "," & ButtonEdit5.Text & "," & ComboBoxEdit3.SelectedIndex
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' This is the same default table SetJBHZ uses: indices 0 and 2 give 2, indices 1 and 3
        ' give 3, and anything else gives 3.6. Setting the text raises TextChanged, and with
        ' blnSet False the Q mark is cleared if the value differs from OldVal.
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
        ' Only index 1 computes its load as TextEdit13 × TextEdit14, so those inputs are enabled
        ' and TextEdit19 is disabled. Every other index uses TextEdit19 directly.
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


    Private Sub btCal_Click(sender As System.Object, e As System.EventArgs) Handles btCal.Click
        '在已经设置了的时候，退出界面时不再修改
        If TextEdit17.Tag = "Q" Then
            If MsgBox(Label21.Text & "的值已经判断过，是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, MdiMain.AppTitle) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        SetJBHZ()
    End Sub
    Private Function SetJBHZ() As Boolean
        On Error GoTo SetHZ
        Dim SJ As Double
        Dim HZ As Double

        ' Wall mode leaves TextEdit17 untouched and returns False.
        If ComboBoxEdit1.SelectedIndex = 1 Then '是墙模板
            Exit Function
        End If
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                SJ = 2 '6m以下
            Case 1
                SJ = 3 '6m以上
            Case 2
                SJ = 2 '6m以下
            Case 3
                SJ = 3 '6m以上
            Case Else
                SJ = 3.6
        End Select

        '判断荷载标准值
        If ComboBoxEdit7.SelectedIndex = 1 Then
            ' Example: with index 0, TextEdit19 = 3, TextEdit12 = 1 and ButtonEdit6 = 0.5, HZ is
            ' 4.5. That is above 4.2, so the label changes and TextEdit17 becomes 1.0. With
            ' TextEdit19 = 2 instead, HZ is 3.5 and TextEdit17 gets SJ = 2. With index 1, 2 × 2 +
            ' 0.3 + 0 = 4.3 also gives 1.0.
            HZ = Val(TextEdit13.Text) * Val(TextEdit14.Text) + Val(TextEdit12.Text) + Val(ButtonEdit6.Text)
        Else
            HZ = Val(TextEdit19.Text) + Val(TextEdit12.Text) + Val(ButtonEdit6.Text)
        End If
        TextEdit17.BackColor = Color.LightCyan
        TextEdit17.Tag = "Q"
        ' Assigning TextEdit17.Text below raises TextChanged. blnSet makes InitCalText ignore that
        ' change so the Q mark just set survives, and it must be reset afterwards or manual edits
        ' would stop clearing the mark.
        blnSet = True
        If HZ > 4.2 Then
            Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            TextEdit17.Text = "1.0"
        Else
            Label21.Text = "施工均布荷载标准值(kN/m2)"
            TextEdit17.Text = SJ
        End If
        SetJBHZ = True
        blnSet = False
        Exit Function
' On failure, the mark and background are reset and blnSet is released, so a half-finished setting
' is not reported as already judged. The function returns False.
SetHZ:
        Err.Clear()
        TextEdit17.BackColor = Color.White
        TextEdit17.Tag = ""
        blnSet = False
    End Function
    Private blnSet As Boolean
    ''' <summary>
    ''' OldVal is a single value shared by all six edits. It is captured on each KeyDown, so a
    ''' TextChanged without a preceding key press, such as a programmatic change, is compared
    ''' against whichever field was keyed last.
    ''' </summary>
    Private OldVal As Double
    Private Sub TextEdit17_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        OldVal = Val(TextEdit17.Text)
    End Sub

    Private Sub TextEdit17_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit17.TextChanged
        InitCalText(TextEdit17.Text)

    End Sub

    Private Sub ButtonEdit6_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ButtonEdit6.KeyDown
        OldVal = Val(ButtonEdit6.Text)
    End Sub

    Private Sub ButtonEdit6_TextChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit6.TextChanged
        InitCalText(ButtonEdit6.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        OldVal = Val(TextEdit14.Text)
    End Sub

    Private Sub TextEdit14_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit14.TextChanged
        InitCalText(TextEdit14.Text)
    End Sub

    Private Sub TextEdit13_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        OldVal = Val(TextEdit13.Text)
    End Sub

    Private Sub TextEdit13_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit13.TextChanged
        InitCalText(TextEdit13.Text)
    End Sub

    Private Sub TextEdit12_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        OldVal = Val(TextEdit12.Text)
    End Sub

    Private Sub TextEdit12_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit12.TextChanged
        InitCalText(TextEdit12.Text)
    End Sub

    Private Sub TextEdit19_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        OldVal = Val(TextEdit19.Text)
    End Sub

    Private Sub TextEdit19_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit19.TextChanged
        InitCalText(TextEdit19.Text)
    End Sub
    ''' <summary>
    ''' Clears the Q mark only when the numeric value really changes. Typing "3.0" over "3" keeps
    ''' the mark, and any non-numeric text compares as 0.
    ''' </summary>
    Private Sub InitCalText(ByVal NewText As String)
        If blnSet Then Exit Sub
        If Val(NewText) <> OldVal Then
            TextEdit17.Tag = ""
            TextEdit17.BackColor = Color.White
        End If
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        Me.PopupContainerEdit4.ClosePopup()
    End Sub
    ''' <summary>
    ''' Closes the popup hosting PopupContainerEdit2 once the base form reports a timber selection.
    ''' </summary>
    Public Overrides Sub MuFangSel()
        Me.PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes the output book using the bmp subfolder and the application folder under
        ' app.path, passing this form as the source.
        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 808, Me, "")
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        frmShiGongLoad.ShowDialog()
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
