' Collects the form's values, writes them into an INI file that a separate drawing step reads,
' launches that step, and then shows the WMF picture it produced. DealTu drives this: it calls
' UpdateData, then WriteProFile, which rebuilds TowFA.ini from values looked up through Data. It
' then runs either a DWG path or FangAnTu.exe through SuperShell and, if that succeeds, calls
' LoadOnePic. The strPath field is shared by DealTu and LoadOnePic, and each of them refreshes it
' from getWorkPath before using it. Two combo pairs fill their second list with beam sections
' according to the first list's selection, and a separate button writes the output book.
Partial Public Class frmXuanTiao
    Dim strPath As String

    ''' <summary>
    ''' Only reloads the XieLiao1 picture already on disk and does not run any drawing step.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        LoadOnePic("XieLiao1")
    End Sub
    ''' <summary>
    ''' With blnNew True in AutoCAD mode, DealTu passes an empty command string rather than an
    ''' existing DWG path.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        DealTu(0, True, "XieLiao1")
    End Sub
    ''' <summary>
    ''' With blnNew False in AutoCAD mode, DealTu opens the existing XieLiao1.dwg in the work
    ''' folder.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        DealTu(0, False, "XieLiao1")
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim ATT As New WINIF
        Dim strPath As String
        strPath = getCFGPath()
        ATT.Fname = strPath + "\" + "TowFA_Size.ini"
        ATT.Lpname = "W1H"

        ' The global flags are set before UpdateData and WriteBook run, so they are already in
        ' place during those calls.
        mdlPublic.gblnWordBookOut = True
        mdlPublic.gblnUnload = False
        UpdateData(True, Me)

        ' WriteBook gets the bmp subfolder and the application folder as its two paths, along with
        ' the constant 33, this form and an empty string.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 33, Me, "")
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True whenever it reaches its end, so a False result never occurs; any exception from
    ''' a lookup or a file call passes to the caller instead. The Info section records the drawing
    ''' mode and picture name, and the Param section holds values looked up by key. CStr turns CurTu
    ''' 0 into "0" and blnNew True into "True".
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        Dim strValue As String
        Dim strPath As String
        Dim ATT As New WINIF
        Dim blnR As Boolean = False
        strPath = app.path()
        ' Deletes the old file first, so no key left from an earlier run can survive into the new
        ' one.
        If Dir(strPath & "/TowFA.ini") <> "" Then
            Kill(strPath & "/TowFA.ini")
        End If
        ATT.Fname = strPath & "/TowFA.ini"
        ATT.Lpname = "Info"
        strValue = CStr(CurTu)
        ATT.WriString("CurTu", strValue)
        strValue = CStr(blnNew)
        ATT.WriString("BlnNew", strValue)
        strValue = strName
        ATT.WriString("strPicName", strValue)

        ATT.Lpname = "Param"
        strValue = Data.getdata(Data.FindValue("卸料平台第一道支撑与墙的距离", ""))
        ATT.WriString("fl1", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台支撑间距", ""))
        ATT.WriString("fl3", strValue)

        ' The rope type index selects the prefix: 0, 1 or 2 give the 6×19, 6×37 or 6×61 strings.
        ' The diameter is then appended, so index 1 with diameter 20 becomes "钢丝绳6×37φ20".
        If Data.getdata(Data.FindValue("卸料平台钢丝绳规格型号", "")) = 0 Then
            strValue = "钢丝绳6×19φ"
        ElseIf Data.getdata(Data.FindValue("卸料平台钢丝绳规格型号", "")) = 1 Then
            strValue = "钢丝绳6×37φ"
        ElseIf Data.getdata(Data.FindValue("卸料平台钢丝绳规格型号", "")) = 2 Then
            strValue = "钢丝绳6×61φ"
        End If
        strValue = strValue + Data.getdata(Data.FindValue("悬挑式钢平台钢丝绳直径", ""))
        ATT.WriString("cGangSi", strValue)

        strValue = Data.getdata(Data.FindValue("卸料平台次梁槽钢距", ""))
        ATT.WriString("fD1", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台次梁槽钢距", ""))
        ATT.WriString("fD2", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台水平钢梁悬挑长度", ""))
        ATT.WriString("fD2", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台计算宽度", ""))
        ATT.WriString("fW1", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台次梁槽钢悬臂", ""))
        ATT.WriString("fW2", strValue)
        ' The secondary beam section goes under cCao_UP and the main beam section under cCao_DO.
        strValue = Data.getdata(Data.FindValue("卸料平台次梁槽钢型号", ""))
        ATT.WriString("cCao_UP", strValue)
        strValue = Data.getdata(Data.FindValue("卸料平台主梁槽钢型号", ""))
        ATT.WriString("cCao_DO", strValue)

        ATT = Nothing
        blnR = True

        WriteProFile = blnR
    End Function

    ''' <summary>
    ''' lngSign is passed to WriteProFile as CurTu. The picture is loaded only when writing the INI
    ''' file and running the shell step both succeed.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)

        strPath = getWorkPath()
        UpdateData(True, Me)
        If WriteProFile(lngSign, blnNew, strName) Then
            Dim str As String
            ' In AutoCAD mode, a new drawing gets an empty command string and a redraw gets the
            ' existing DWG; for strName XieLiao1 that is workpath\XieLiao1.dwg. Otherwise
            ' FangAnTu.exe runs with the argument 20.
            If gblnDrawWithAcad Then
                If blnNew Then
                    str = ""
                Else
                    str = strPath & "\" & strName & ".dwg"
                End If
            Else
                str = app.path() & "\FangAnTu.exe 20"
            End If
            ' Runs in the work folder with a normal window and high priority. On failure it shows
            ' an error and returns before the picture is loaded.
            If SuperShell(str, getWorkPath() & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then
                MsgBox("画图出错!!")
                Exit Sub
            End If
            ' The drawing step is expected to leave strName.wmf in the work folder, where
            ' LoadOnePic looks for it.
            LoadOnePic((strName))
        End If
    End Sub
    ''' <summary>
    ''' If the WMF file is missing, nothing is shown and the image control keeps whatever it
    ''' displayed before.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        strPath = getWorkPath()
        If Dir$(strPath & "\" & FileName & ".wmf") <> "" Then
            AxImageShow1.ShowImage(strPath & "\" & FileName & ".wmf")
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Combo 1 drives the section list in combo 2.
        Combo1Click(1)
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Combo 3 drives the section list in combo 4.
        Combo1Click(3)
    End Sub

    ''' <summary>
    ''' Any Index other than 1 or 3 falls back to the combo 1/2 pair set in the declarations.
    ''' </summary>
    Private Sub Combo1Click(ByVal Index As Integer)
        Dim ComboBoxEditX1 As DevExpress.XtraEditors.ComboBoxEdit = ComboBoxEdit1
        Dim ComboBoxEditX2 As DevExpress.XtraEditors.ComboBoxEdit = ComboBoxEdit2
        If Index = 1 Then
            ComboBoxEditX1 = ComboBoxEdit1
            ComboBoxEditX2 = ComboBoxEdit2
        ElseIf Index = 3 Then
            ComboBoxEditX1 = ComboBoxEdit3
            ComboBoxEditX2 = ComboBoxEdit4

        End If

        ' The target list is emptied first. A selection outside 0 to 2, such as -1 when nothing is
        ' selected, therefore leaves it empty.
        ComboBoxEditX2.Properties.Items.Clear()
        Select Case ComboBoxEditX1.SelectedIndex
            ' Index 0 fills the list with I-beam sizes from 10 to 63c and selects the first entry.
            Case 0
                With ComboBoxEditX2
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
                    .SelectedIndex = 0
                End With
            ' Indexes 1 and 2 share the same channel list, from [5 to [40c, and select its first
            ' entry.
            Case 1, 2
                With ComboBoxEditX2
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
                    .SelectedIndex = 0
                End With
        End Select

    End Sub


End Class
