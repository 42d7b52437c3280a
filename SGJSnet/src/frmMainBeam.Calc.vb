' Collects a cantilevered steel beam design from the form, checks it, and runs an external
' calculator on it. Calc first rejects inconsistent input, then has SaveDataToFile write
' CAL_TXUANTIAOMORE.DAT, one value per line, into the folder from getCFGPath. It then runs JS.exe
' and waits for it, and writes the report only when CAL_XXXX.DAT exists afterwards. The other
' handlers keep labels, default values, section lists and the drawing in step with the user's
' choices. The globals glngSign, gblnTable and gstrReturnVal are shared state that decide which
' fields are checked and written, whether a report is produced, and what popup selections return.
Imports UniteText.Text

Partial Public Class frmMainBeam
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Refills ComboBoxEdit7 to match the section family picked in ComboBoxEdit8. Index 0 lists
    ''' I-beam sizes and indices 1 and 2 list channel sizes, and both then select the first entry.
    ''' Any other index only changes the label text and leaves the size list as it was.
    ''' </summary>
    Private Sub ComboClick8()
        If ComboBoxEdit8.SelectedIndex = 0 Then Label10.Text = "工字钢型号" Else Label10.Text = "槽钢型号"
        Select Case ComboBoxEdit8.SelectedIndex
            Case 0
                ' The list is cleared before sizes are added, so switching families repeatedly
                ' never piles entries onto the old ones.
                With Me.ComboBoxEdit7.Properties.Items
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
                    ComboBoxEdit7.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit7.Properties.Items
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
    ''' Checks run in order, and the first failure shows a message and ends the run before anything
    ''' is written. The checks are anchorage length against the connection type, then connection
    ''' type against protection, then load positions against beam length. Only after that is the
    ''' input file saved and the external program started.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Any runtime error from this point, including one inside UpdateData or the report writer,
        ' jumps to errHandle and is shown as a message box.
        On Error GoTo errHandle

        ' Index 0 of ComboBoxEdit6 is the hinged case. Which textbox holds its anchorage length
        ' depends on glngSign: TextEdit5 when it is 19, TextEdit2 when it is 20.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            If glngSign = 19 Then
                If c2dbl(TextEdit5.Text) = 0 Then MsgBox("选择铰接计算时，锚固长度不能为0!", MsgBoxStyle.OkOnly) : TextEdit5.Focus() : Exit Sub
            End If
            If glngSign = 20 Then
                If c2dbl(TextEdit2.Text) = 0 Then MsgBox("选择铰接计算时，锚固长度不能为0!", MsgBoxStyle.OkOnly) : TextEdit2.Focus() : Exit Sub
            End If
        End If

        ' When neither CheckEdit1 nor CheckEdit2 is ticked, the beam has no upper or lower
        ' support, so only the hinged choice (index 0) is accepted.
        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            If ComboBoxEdit6.SelectedIndex <> 0 Then
                MsgBox("没有保护的悬臂梁不能采用固接或拉接计算!")
                Exit Sub
            End If
        End If
        ' This check reads TextEdit2 whatever glngSign is. A non-hinged choice with a non-zero
        ' value there is refused, which matches SaveDataToFile forcing the anchorage line to 0 in
        ' that case.
        If ComboBoxEdit6.SelectedIndex <> 0 And c2dbl(TextEdit2.Text) <> 0 Then
            MsgBox("在固接或拉接条件下计算，锚固长度应该为0!")
            Exit Sub
        End If

        Dim i As Integer
        ' Column 1 of dt1 is compared with TextEdit4 times 1000, leaving a 10-unit margin at the
        ' beam end. For example, a length of 1.5 gives a limit of 1500. A load at 1501 gets the
        ' first message, 1495 gets the second (it is above 1490), and 1490 passes.
        For i = 0 To dt1.Rows.Count - 1
            If Val(dt1.Rows(i).Item(1)) > Val(TextEdit4.Text) * 1000 Then
                MsgBox("荷载位置超出悬挑梁之外！")
                Exit Sub
            ElseIf Val(dt1.Rows(i).Item(1)) > Val(TextEdit4.Text) * 1000 - 10 Then
                MsgBox("荷载位置超限，悬挑梁端部需至少预留1cm再设置集中荷载！")
                Exit Sub
            End If
        Next i

        ' Runs only after every check has passed and before the input file is written.
        UpdateData(True, Me)

        If SaveDataToFile() = True Then
            ' Deleting the old result first means that a CAL_XXXX.DAT found later can only have
            ' been written by this run.
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strCmd As String = ""
            ' Both glngSign values start the same command. If glngSign is neither 19 nor 20,
            ' strCmd stays empty when it is passed to Shell.
            If glngSign = 19 Then
                strCmd = app.path & "\JS.exe 118"
            ElseIf glngSign = 20 Then
                strCmd = app.path & "\JS.exe 118"
            End If
            Shell(strCmd, , True)
            ' Shell waits for the calculator to finish before its result file is checked. If it
            ' wrote none, no report is written and no message is shown.
            Threading.Thread.Sleep(500)
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    ' With calType 1 and gblnTable set, the run ends once the result exists, and
                    ' no report is written.
                    If gblnTable = True Then Exit Sub
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 191, Me, "")
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 191, Me, "")
                End If
            End If
        End If
        Exit Sub
errHandle:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Returns True once the file has been fully written. If the configuration path is empty it
    ''' returns False before opening any file, because the function's default value is False. A
    ''' runtime error also gives False, after the file is closed.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ERR_

        Dim path As String = getCFGPath()
        If path = "" Then MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误") : Exit Function

        Dim i As Integer, k As Double
        ' Set before any writing, so reaching Exit Function normally reports success, while the
        ' error handler overrides it with False.
        SaveDataToFile = True

        Dim nFile As Integer
        nFile = FreeFile()
        FileOpen(nFile, path & "CAL_TXUANTIAOMORE.DAT", OpenMode.Output)

        Dim strTmp As String
        Dim strValue1 As String
        Dim strValue2 As String
        Dim lngNum As Long

        ' Every PrintLine writes one line, so the order of these calls fixes each value's line
        ' position in the file. Adding, removing or reordering a write shifts every later value.
        PrintLine(nFile, formatStr(getdata(FindValue("拉环个数或螺栓对数", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式楼板厚度", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式保护层厚度", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式墙支点计算条件", "")), 15, "#", True))

        ' Any connection other than hinged writes 0 for the anchorage length, whatever value is
        ' stored.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(nFile, formatStr("0", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度", "")), 15, "#", True))
        End If

        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式上部是否布置钢绳", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式下部是否布置支杆", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式支撑间距", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式支撑数量", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式下部是否支杆平行", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式连接螺栓直径", "")), 15, "#", True))
        PrintLine(nFile, formatStr(getdata(FindValue("悬挑式楼板混凝土号", "")), 15, "#", True))
        ' The section feature code changes the written beam model. Code 1 writes it unchanged, 2
        ' adds 100 and 0 adds 200, so model 7 with code 2 is written as 107. Any other code writes
        ' no line at all.
        k = Val(getdata(FindValue("悬挑式截面特征", "")))
        If k = 1 Then
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式工字钢型号", "")), 15, "#", True))
        ElseIf k = 2 Then
            PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 100), 15, "#", True))
        ElseIf k = 0 Then
            PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 200), 15, "#", True))
        End If

        ' Only glngSign 20 writes a secondary beam model, encoded the same way, and a spacing
        ' ratio. Other cases write two fixed "1" lines, so the lines that follow stay in the same
        ' positions.
        If glngSign = 20 Then
            k = Val(getdata(FindValue("悬挑式次梁截面特征", "")))
            If k = 1 Then
                PrintLine(nFile, formatStr(getdata(FindValue("悬挑式次梁工字钢型号", "")), 15, "#", True))
            ElseIf k = 2 Then
                PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 100), 15, "#", True))
            ElseIf k = 0 Then
                PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 200), 15, "#", True))
            End If
            PrintLine(nFile, formatStr(getdata(FindValue("主梁间距几倍于立杆间距", "")), 15, "#", True))
        Else
            PrintLine(nFile, formatStr("1", 15, "#", True))
            PrintLine(nFile, formatStr("1", 15, "#", True))
        End If


        ' When FindValue returns -1 for an item, a fixed default is written in its place. For the
        ' strut section type, 0 writes the angle model, 1 writes the channel model plus 600 and 4
        ' writes the I-beam model plus 800. Types 2 and 3 write fixed constants, and an unlisted
        ' type writes nothing.
        If FindValue("悬挑式截面类型", "") = -1 Then
            PrintLine(nFile, formatStr("500", 15, "#", True))
        Else
            Select Case Val(getdata(FindValue("悬挑式截面类型", "")))
                Case 0
                    PrintLine(nFile, formatStr(getdata(FindValue("悬挑式角钢型号", "")), 15, "#", True))
                Case 2
                    PrintLine(nFile, formatStr("500", 15, "#", True))
                Case 1
                    PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式槽钢型号", ""))) + 600), 15, "#", True))
                Case 3
                    PrintLine(nFile, formatStr("550", 15, "#", True))
                Case 4
                    PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式支杆工字钢型号", ""))) + 800), 15, "#", True))
            End Select
        End If

        ' The pipe size always takes two lines: 48.0 and 3.5 by default, otherwise the stored
        ' length and width.
        If FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(nFile, formatStr("48.0", 15, "#", True))
            PrintLine(nFile, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式钢管长", "")), 15, "#", True))
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式钢管宽", "")), 15, "#", True))
        End If

        If FindValue("悬挑式圆钢直径", "") = -1 Then
            PrintLine(nFile, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式圆钢直径", "")), 15, "#", True))
        End If

        ' This mirrors the strut section block for tie rods, with a default of 501 and different
        ' constants for types 3 and 4.
        If FindValue("悬挑式拉杆截面类型", "") = -1 Then
            PrintLine(nFile, formatStr("501", 15, "#", True))
        Else
            Select Case Val(getdata(FindValue("悬挑式拉杆截面类型", "")))
                Case 0
                    PrintLine(nFile, formatStr(getdata(FindValue("悬挑式拉杆角钢型号", "")), 15, "#", True))
                Case 2
                    PrintLine(nFile, formatStr("500", 15, "#", True))
                Case 1
                    PrintLine(nFile, formatStr(CStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号", ""))) + 600), 15, "#", True))
                Case 3
                    PrintLine(nFile, formatStr("501", 15, "#", True))
                Case 4
                    PrintLine(nFile, formatStr("550", 15, "#", True))
            End Select
        End If

        If FindValue("悬挑式拉杆钢管长", "") = -1 Then
            PrintLine(nFile, formatStr("48.0", 15, "#", True))
            PrintLine(nFile, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式拉杆钢管长", "")), 15, "#", True))
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式拉杆钢管宽", "")), 15, "#", True))
        End If

        If FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            PrintLine(nFile, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径", "")), 15, "#", True))
        End If

        ' If the wire rope model is missing, zeros are written for both the model and its tensile
        ' strength, so the two-line slot is still filled.
        If FindValue("悬挑式钢丝绳规格型号", "") = -1 Then
            PrintLine(nFile, formatStr("0", 15, "#", True))
            PrintLine(nFile, formatStr("0", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号", "")), 15, "#", True))
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15, "#", True))
        End If

        If FindValue("悬挑式钢丝绳系数", "") = -1 Then
            PrintLine(nFile, formatStr("8.0", 15, "#", True))
        Else
            PrintLine(nFile, formatStr(getdata(FindValue("悬挑式钢丝绳系数", "")), 15, "#", True))
        End If


        ' The three comma-separated lists are read side by side. The count comes from the index
        ' list only, and for each load its index, its distance from the wall support and its
        ' magnitude are written as trimmed, unpadded lines.
        strValue1 = getdata(FindValue("多排悬挑荷载序号", ""))
        strValue2 = getdata(FindValue("多排悬挑荷载作用点与墙支点距离", ""))
        strTmp = getdata(FindValue("多排悬挑荷载大小", ""))
        lngNum = CInt(getNumStr(strValue1, ","))
        PrintLine(nFile, formatStr(CStr(lngNum), 15, "#", True))
        For i = 1 To lngNum
            PrintLine(nFile, Trim(GetSubStr(strValue1, i, ",")))
            PrintLine(nFile, Trim(GetSubStr(strValue2, i, ",")))
            PrintLine(nFile, Trim(GetSubStr(strTmp, i, ",")))
        Next

        FileClose(nFile)
        Exit Function
ERR_:
        ' nFile is 0 only if the error came before FreeFile, so the file is closed whenever it may
        ' have been opened.
        If nFile <> 0 Then FileClose(nFile)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        Return False
    End Function

    Private Sub ComboBoxEdit5_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only button index 1 on the editor opens the load parameter form.
        If e.Button.Index = 1 Then
            My.Forms.frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        ' Switching between entering a distance and entering an angle also resets TextEdit10 to
        ' that mode's default, 5.00 or 30.
        If ComboBoxEdit11.SelectedIndex = 0 Then Label19.Text = "上部拉绳点与墙支点的距离(m)" : TextEdit10.Text = "5.00" Else Label19.Text = "拉绳与水平钢梁的夹角(度)" : TextEdit10.Text = "30"
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' Works the same way for the lower support, resetting TextEdit11.
        If ComboBoxEdit12.SelectedIndex = 0 Then Label20.Text = "下部支点与墙支点的距离(m)" : TextEdit11.Text = "5.00" Else Label20.Text = "斜撑与水平钢梁的夹角(度)" : TextEdit11.Text = "30"
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' An empty gstrReturnVal leaves the popup open with its text unchanged.
    ''' </summary>
    Public Overrides Sub FinishSelDraw()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rule for the section popup.
    ''' </summary>
    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' The layout is updated before the picture is redrawn, so the drawing reflects the new
        ' support choice.
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Shows a fixed explanatory message and changes no state.
        MsgBox("根据扣件脚手架2011新规范6.10条规定：" & vbCrLf & "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

End Class
