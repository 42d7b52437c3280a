' Checks the cantilever-beam inputs, writes them to a fixed-layout data file in the configuration
' folder, runs an external calculator and builds a report if a result file appears. Calc is the
' entry point: it runs the checks, then UpdateData, SaveDataToFile and the calculator launch, in
' that order. SaveDataToFile reads each value through FindValue and getdata, and turns section
' choices into numeric codes by adding fixed offsets. The other handlers swap labels, default
' values and section lists on the form. They also copy popup selections passed back in
' gstrReturnVal.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmXuanTiaoJSJMore
    Inherits BaseForm

    ''' <summary>
    ''' Index 0 fills ComboBoxEdit7 with I-beam sizes and indexes 1 and 2 fill it with channel
    ''' sizes. Any other index, including -1, only relabels Label10 as channel and leaves the list
    ''' as it was.
    ''' </summary>
    Private Sub ComboClick8()
        If ComboBoxEdit8.SelectedIndex = 0 Then
            Label10.Text = "工字钢型号"
        Else
            Label10.Text = "槽钢型号"
        End If

        Select Case ComboBoxEdit8.SelectedIndex
            Case 0
                With ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("10号工字钢")
                    .Add("12.6号工字钢")
                    .Add("14号工字钢")
                    .Add("16号工字钢")
                    .Add("18号工字钢")
                    .Add("20a号工字钢")
                    .Add("20b号工字钢")
                    .Add("22a号工字钢")
                    .Add("22b号工字钢")
                    .Add("25a号工字钢")
                    .Add("25b号工字钢")
                    .Add("28a号工字钢")
                    .Add("28b号工字钢")
                    .Add("32a号工字钢")
                    .Add("32b号工字钢")
                    .Add("32c号工字钢")
                    .Add("36a号工字钢")
                    .Add("36b号工字钢")
                    .Add("36c号工字钢")
                    .Add("40a号工字钢")
                    .Add("40b号工字钢")
                    .Add("40c号工字钢")
                    .Add("45a号工字钢")
                    .Add("45b号工字钢")
                    .Add("45c号工字钢")
                    .Add("50a号工字钢")
                    .Add("50b号工字钢")
                    .Add("50c号工字钢")
                    .Add("56a号工字钢")
                    .Add("56b号工字钢")
                    .Add("56c号工字钢")
                    .Add("63a号工字钢")
                    .Add("63b号工字钢")
                    .Add("63c号工字钢")
                    ' Selecting the first entry after Clear keeps the selection inside the new
                    ' list instead of an index left over from the old one.
                    ComboBoxEdit7.SelectedIndex = 0
                End With
            Case 1, 2
                With ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("[5槽钢")
                    .Add("[6.3槽钢")
                    .Add("[8槽钢")
                    .Add("[10槽钢")
                    .Add("[12.6槽钢")
                    .Add("[14a槽钢")
                    .Add("[14b槽钢")
                    .Add("[16a槽钢")
                    .Add("[16b槽钢")
                    .Add("[18a槽钢")
                    .Add("[18b槽钢")
                    .Add("[20a槽钢")
                    .Add("[20b槽钢")
                    .Add("[22a槽钢")
                    .Add("[22b槽钢")
                    .Add("[25a槽钢")
                    .Add("[25b槽钢")
                    .Add("[25c槽钢")
                    .Add("[28a槽钢")
                    .Add("[28b槽钢")
                    .Add("[28c槽钢")
                    .Add("[32a槽钢")
                    .Add("[32b槽钢")
                    .Add("[32c槽钢")
                    .Add("[36a槽钢")
                    .Add("[36b槽钢")
                    .Add("[36c槽钢")
                    .Add("[40a槽钢")
                    .Add("[40b槽钢")
                    .Add("[40c槽钢")
                    ComboBoxEdit7.SelectedIndex = 0
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Each failed check shows a message and returns before anything is written or launched.
    ''' calType 1 is the only value that can skip the report, as shown below.
    ''' </summary>
    Public Overrides Sub Calc(calType As Integer)
        ' Any runtime error, including from Shell or file access, jumps to Err_ and shows its
        ' description instead of propagating.
        On Error GoTo Err_

        ' Index 0 of ComboBoxEdit6 is the hinged case. It needs a nonzero anchoring length, read
        ' from TextEdit5 when glngSign is 19 and from TextEdit2 when it is 20.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            If glngSign = 19 Then
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit5.Focus()
                    Exit Sub
                End If
            End If
            If glngSign = 20 Then
                If c2dbl(TextEdit2.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit2.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' With neither protection box ticked, only the hinged case (index 0) is allowed.
        If CheckEdit1.Checked = 0 And CheckEdit2.Checked = 0 Then
            If ComboBoxEdit6.SelectedIndex <> 0 Then
                MsgBox("没有保护的悬臂梁不能采用固接或拉接计算!")
                Exit Sub
            End If
        End If

        ' Fixed or tied cases must have a zero anchoring length in TextEdit5. SaveDataToFile
        ' writes 0 for them anyway.
        If ComboBoxEdit6.SelectedIndex <> 0 And c2dbl(TextEdit5.Text) <> 0 Then
            MsgBox("在固接或拉接条件下计算，锚固长度应该为0!")
            Exit Sub
        End If

        Dim i As Integer
        ' Column 1 of each load row is compared with TextEdit4 times 1000. For a length of 3 the
        ' limit is 3000: a load at 3001 is outside the beam, 2995 fails the 10-unit end margin,
        ' and 2990 passes.
        For i = 0 To (dt1.Rows.Count - 1)
            If Val(dt1.Rows(i).Item(1)) > (Val(TextEdit4.Text) * 1000) Then
                MsgBox("荷载位置超出悬挑梁之外！")
                Exit Sub
            ElseIf Val(dt1.Rows(i).Item(1)) > (Val(TextEdit4.Text) * 1000 - 10) Then
                MsgBox("荷载位置超限，悬挑梁端部需至少预留1cm再设置集中荷载！")
                Exit Sub
            End If
        Next

        ' Reached only after every check passes, so a rejected input updates and writes nothing.
        UpdateData(True, Me)

        If SaveDataToFile() Then
            ' Deleting the previous result first means the existence test after the run reflects
            ' this run only.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

            Dim strPath As String
            strPath = ""

            ' Both glngSign values launch the same command with argument 118. Any other value
            ' leaves strPath empty.
            If glngSign = 19 Then
                strPath = app.path & "\JS.exe 118"
            ElseIf glngSign = 20 Then
                strPath = app.path & "\JS.exe 118"
            End If

            ' Shell returns once JS.exe has finished. The report is built only if the result file
            ' exists then.
            Call Shell(strPath, AppWinStyle.NormalFocus, True)
            ' A short pause after the calculator returns, before checking for its result file.
            System.Threading.Thread.Sleep(500)

            ' No result file means no report and no message.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    ' With calType 1 and gblnTable set, the method returns without writing the
                    ' report.
                    If gblnTable Then Exit Sub
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 191, Me)
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 191, Me)
                End If
            End If
        Else
        End If
        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Returns False when the configuration path is empty or any write fails. Otherwise it returns
    ''' True with the file closed.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo Err_

        Dim s, ss, ff As Integer
        Dim sPath As String

        ' Each file name below is appended straight to this path, so the path is expected to carry
        ' its own trailing separator.
        sPath = getCFGPath()

        If sPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' Set before writing so a normal exit returns True. The error handler resets it to False.
        SaveDataToFile = True
        ff = FreeFile()

        ' Output mode replaces any earlier file. Each line is one value padded by formatStr to
        ' width 15 with "#". Line order is the layout, so adding, dropping or reordering a line
        ' shifts every later value.
        FileOpen(ff, sPath & "CAL_TXUANTIAOMORE.DAT", OpenMode.Output)
        PrintLine(ff, formatStr(getdata(FindValue("拉环个数或螺栓对数")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式楼板厚度")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式保护层厚度")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式墙支点计算条件")), 15, "#"))
        ' For fixed or tied cases the anchoring length is forced to 0, whatever the field holds.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(ff, formatStr("0", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度")), 15, "#"))
        End If
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离")), 15, "#"))

        PrintLine(ff, formatStr(getdata(FindValue("悬挑式上部是否布置钢绳")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式下部是否布置支杆")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式支撑间距")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式支撑数量")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行")), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("悬挑式下部是否支杆平行")), 15, "#"))

        PrintLine(ff, formatStr(getdata(FindValue("悬挑式连接螺栓直径")), 15, "#"))

        PrintLine(ff, formatStr(getdata(FindValue("悬挑式楼板混凝土号")), 15, "#"))

        ' Section kind 1 writes the size as entered, 2 adds 100 and 0 adds 200. For example, kind
        ' 2 with size 5 writes 105. Any other kind writes no line and shifts the rest of the file.
        If Val(getdata(FindValue("悬挑式截面特征"))) = 1 Then
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式工字钢型号")), 15, "#"))
        ElseIf Val(getdata(FindValue("悬挑式截面特征"))) = 2 Then
            PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式工字钢型号"))) + 100, 15, "#"))
        ElseIf Val(getdata(FindValue("悬挑式截面特征"))) = 0 Then
            PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式工字钢型号"))) + 200, 15, "#"))
        End If

        ' For glngSign 20 the secondary beam section and the spacing multiple are written.
        ' Otherwise two "1" lines keep the line count the same.
        If glngSign = 20 Then
            If Val(getdata(FindValue("悬挑式次梁截面特征"))) = 1 Then
                PrintLine(ff, formatStr(getdata(FindValue("悬挑式次梁工字钢型号")), 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式次梁截面特征"))) = 2 Then
                PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号"))) + 100, 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式次梁截面特征"))) = 0 Then
                PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号"))) + 200, 15, "#"))
            End If

            PrintLine(ff, formatStr(getdata(FindValue("主梁间距几倍于立杆间距")), 15, "#"))
        Else
            PrintLine(ff, formatStr("1", 15, "#"))
            PrintLine(ff, formatStr("1", 15, "#"))
        End If

        ' FindValue returning -1 means the form has no such field. The fixed defaults in this and
        ' the following blocks then keep the layout intact.
        If FindValue("悬挑式截面类型") = -1 Then
            PrintLine(ff, formatStr("500", 15, "#"))
        Else
            ' Strut section type 0 writes the angle size as is, 1 adds 600 to the channel size, 4
            ' adds 800 to the I-beam size, and 2 and 3 write the constants 500 and 550.
            If Val(getdata(FindValue("悬挑式截面类型"))) = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("悬挑式角钢型号")), 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式截面类型"))) = 2 Then
                PrintLine(ff, formatStr("500", 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式截面类型"))) = 1 Then
                PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式槽钢型号"))) + 600, 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式截面类型"))) = 3 Then
                PrintLine(ff, formatStr("550", 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式截面类型"))) = 4 Then
                PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式支杆工字钢型号"))) + 800, 15, "#"))
            End If
        End If
        ' Pipe size defaults to 48.0 and 3.5 when the field is missing. Both lines are always
        ' written together.
        If FindValue("悬挑式钢管长") = -1 Then
            PrintLine(ff, formatStr("48.0", 15, "#"))
            PrintLine(ff, formatStr("3.5", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式钢管长")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式钢管宽")), 15, "#"))
        End If
        If FindValue("悬挑式圆钢直径") = -1 Then
            PrintLine(ff, formatStr("20.0", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式圆钢直径")), 15, "#"))
        End If
        ' The tie rod uses the same scheme as the strut, except that 3 writes 501 and 4 writes
        ' 550, and a missing field writes 501.
        If FindValue("悬挑式拉杆截面类型") = -1 Then
            PrintLine(ff, formatStr("501", 15, "#"))
        Else
            If Val(getdata(FindValue("悬挑式拉杆截面类型"))) = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("悬挑式拉杆角钢型号")), 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式拉杆截面类型"))) = 2 Then
                PrintLine(ff, formatStr("500", 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式拉杆截面类型"))) = 1 Then
                PrintLine(ff, formatStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号"))) + 600, 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式拉杆截面类型"))) = 3 Then
                PrintLine(ff, formatStr("501", 15, "#"))
            ElseIf Val(getdata(FindValue("悬挑式拉杆截面类型"))) = 4 Then
                PrintLine(ff, formatStr("550", 15, "#"))
            End If
        End If
        If FindValue("悬挑式拉杆钢管长") = -1 Then
            PrintLine(ff, formatStr("48.0", 15, "#"))
            PrintLine(ff, formatStr("3.5", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式拉杆钢管长")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式拉杆钢管宽")), 15, "#"))
        End If
        If FindValue("悬挑式拉杆圆钢直径") = -1 Then
            PrintLine(ff, formatStr("20.0", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径")), 15, "#"))
        End If
        ' Without wire rope fields, two zero lines stand in for rope size and strength.
        If FindValue("悬挑式钢丝绳规格型号") = -1 Then
            PrintLine(ff, formatStr("0", 15, "#"))
            PrintLine(ff, formatStr("0", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度")), 15, "#"))
        End If
        If FindValue("悬挑式钢丝绳系数") = -1 Then
            PrintLine(ff, formatStr("8.0", 15, "#"))
        Else
            PrintLine(ff, formatStr(getdata(FindValue("悬挑式钢丝绳系数")), 15, "#"))
        End If

        ' The load number, distance and magnitude fields are comma-separated lists read in
        ' parallel. Entry n of each list forms one load.
        Dim fff, gg, hh As String
        fff = getdata(FindValue("多排悬挑荷载序号"))
        gg = getdata(FindValue("多排悬挑荷载作用点与墙支点距离"))
        hh = getdata(FindValue("多排悬挑荷载大小"))
        ' The count comes from the number list only. A shorter distance or magnitude list yields
        ' whatever GetSubStr returns for the missing entries.
        s = getNumStr(fff, ",")
        PrintLine(ff, formatStr(s, 15, "#"))
        ' Each load adds three unpadded lines after the count line, so the file length grows by
        ' three per load.
        For ss = 1 To s
            PrintLine(ff, Trim(GetSubStr(fff, ss, ",")))
            PrintLine(ff, Trim(GetSubStr(gg, ss, ",")))
            PrintLine(ff, Trim(GetSubStr(hh, ss, ",")))
        Next
        FileClose(ff)
        Exit Function
Err_:
        ' ff stays 0 if the error comes before FreeFile, so only a file that was actually opened
        ' is closed.
        If ff <> 0 Then FileClose(ff)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
    End Function

    ''' <summary>
    ''' Button index 1 opens the load parameter form. Other buttons do nothing here.
    ''' </summary>
    Private Sub ComboBoxEdit5_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Index 0 means the rope point is given as a distance, with default 5.00. Otherwise it is an
    ''' angle, with default 30. Switching always overwrites TextEdit10.
    ''' </summary>
    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
    End Sub

    ''' <summary>
    ''' Same switch for the lower strut: a distance with default 5.00, or an angle with default 30,
    ''' overwriting TextEdit11.
    ''' </summary>
    Private Sub ComboBoxEdit12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If ComboBoxEdit12.SelectedIndex = 0 Then
            Label20.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label20.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' An empty gstrReturnVal leaves the popup open and its text unchanged.
    ''' </summary>
    Public Overrides Sub FinishSelDraw()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as FinishSelDraw, for the second popup.
    ''' </summary>
    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Redrawing Picture1 after setControl lets the picture follow the protection options, which
    ''' Calc also checks.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' Shows an informational note on when to set the wire rope. It changes no setting.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        MsgBox("根据扣件脚手架2011新规范6.10条规定：" & vbCrLf + "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf + "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub
End Class
