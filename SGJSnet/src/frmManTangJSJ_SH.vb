' Collects the inputs for one calculation, writes them to a fixed-order text file, runs the
' external JS.exe engine on it and reports the results. Calc drives the run. It first calls
' SaveDataToFile to produce CAL_TBAN.DAT, then waits for the engine to create CAL_XXXX.DAT. It
' then hands off to either ShowOut or gclsOutPut.WriteBook. The remaining handlers keep controls
' enabled in step with CheckEdit1, fill in preset values, and keep the shared string gstrJSJdata
' in sync with four inputs.
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmManTangJSJ_SH

    Private Sub frmManTangJSJ_SH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The embedded control's check box is hidden and forced on, so the user cannot clear it on
        ' this form.
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
        ' setControl runs after the images load, so the dependent controls start out matching
        ' CheckEdit1's initial state.
        Call loadpic()
        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim itm As String = ""
        ' With Resume Next, a failing step does not stop the sequence; the later Err.Number checks
        ' are what surface an error to the user.
        On Error Resume Next
        Call Data.UpdateData(True, Me)
        If SaveDataToFile() Then
            ' A stale result file is deleted first, so the existence test after the engine exits
            ' can only succeed if this run produced the file.
            If Len(Dir(getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal)) <> 0 Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim str As String = app.path & "\JS.exe 16"
            ' Shell waits for the engine to exit, so the result check runs after the engine has
            ' finished writing its file.
            Call Shell(str, AppWinStyle.Hide, True)
            ' A half-second pause follows the engine's exit before the result file is checked.
            Call System.Threading.Thread.Sleep(500)
            If Len(Dir(getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal)) <> 0 Then
                ' Only calType 1 with gblnTable set uses ShowOut with the project file name; every
                ' other combination uses WriteBook.
                If calType = 1 Then
                    If gblnTable Then
                        Dim filename As String = GetProInfo()
                        ShowOut(filename, "20027", itm)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 607, Me)
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 607, Me)
                End If
                ' The input file is removed only after a successful run; when no result appears,
                ' CAL_TBAN.DAT stays on disk.
                Kill(getCFGPath() & "CAL_TBAN.DAT")
            Else
                ' Any pending error description takes precedence over the generic "no result"
                ' message.
                MsgBox(IIf(Err.Number <> 0, Err.Description, "计算错误，未生成计算结果!"), vbExclamation, "错误")
            End If
        ElseIf Err.Number <> 0 Then
            MsgBox(Err.Description, vbExclamation, "错误")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the same six assignments as CheckEdit1_CheckedChanged; a control added to one list
    ''' must also be added to the other, or its initial state and its toggled state will differ.
    ''' </summary>
    Private Sub setControl()
        Label10.Enabled = CheckEdit1.Checked
        Label11.Enabled = CheckEdit1.Checked
        Label12.Enabled = CheckEdit1.Checked
        ButtonEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        PopupContainerEdit1.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Label10.Enabled = CheckEdit1.Checked
        Label11.Enabled = CheckEdit1.Checked
        Label12.Enabled = CheckEdit1.Checked
        ButtonEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        PopupContainerEdit1.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Clearing the global before the modal dialog means that a dialog closed without a choice
        ' leaves it empty, so the current text is kept.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal
    End Sub

    Private Sub loadpic()
        On Error Resume Next
        Dim strPath As String = app.path
        ' If app.path already ends in a backslash, "bmp\" is appended; otherwise the folder is
        ' joined with forward slashes.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
        ' Under Resume Next, a missing bitmap leaves that picture empty, and loading still goes on
        ' to the second image.
        PictureEdit1.Image = Image.FromFile(strPath & "JSJ_SH_109.bmp")
        PictureEdit2.Image = Image.FromFile(strPath & "JSJ_SH_110.bmp")
    End Sub


    Private Function SaveDataToFile() As Boolean
        On Error GoTo cwhb
        Dim CfgPath As String
        Dim fno As Integer
        CfgPath = getCFGPath()
        If CfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Return False
        End If
        ' The result is set to True before any write, so only the cwhb handler, or the missing-CFG
        ' check above, makes the function report failure.
        SaveDataToFile = True
        fno = FreeFile()
        ' Output mode replaces any earlier CAL_TBAN.DAT. Each PrintLine adds one value per line,
        ' in the fixed order below.
        FileOpen(fno, CfgPath & "CAL_TBAN.DAT", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台横向间距与排距1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台横立柱纵向间距1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台脚手架步距1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台脚手架搭设高度1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台立杆上端伸出至模板支撑点的长度1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台脚手板自重")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台栏杆自重")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台材料最大堆放荷载")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台施工均布荷载标准值")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台钢管外径1")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台底面钢管的距离")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("横向支撑钢管计算方式")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台地基承载力标准值")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台基础底面面积")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台脚手架地基承载力调整系数")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("落地式平台是否算地基")), 15, "#", True))
        PrintLine(fno, formatStr(Data.getdata(Data.FindValue("梁模板支架规程")), 15, "#", True))
        ' When FindValue returns -1 for a key, literal defaults are written in its place. This
        ' keeps the file at 23 lines in all cases: 18 stored values, then three wind lines, one
        ' temperature line and one line for the final key.
        If Data.FindValue("基本风压") = -1 Then
            PrintLine(fno, formatStr("0.45", 15, "#", True))
            PrintLine(fno, formatStr("1.25", 15, "#", True))
            PrintLine(fno, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(fno, formatStr(Data.getdata(Data.FindValue("基本风压")), 15, "#", True))
            PrintLine(fno, formatStr(Data.getdata(Data.FindValue("风荷载体型系数")), 15, "#", True))
            PrintLine(fno, formatStr(Data.getdata(Data.FindValue("风荷载高度变化系数")), 15, "#", True))
        End If
        If Data.FindValue("钢管的计算温差") = -1 Then
            PrintLine(fno, formatStr("2.0", 15, "#", True))
        Else
            PrintLine(fno, formatStr(Data.getdata(Data.FindValue("钢管的计算温差")), 15, "#", True))
        End If
        If Data.FindValue("单层模板支架") = -1 Then
            PrintLine(fno, formatStr("1", 15, "#", True))
        Else
            PrintLine(fno, formatStr(Data.getdata(Data.FindValue("单层模板支架")), 15, "#", True))
        End If

        FileClose(fno)
        Exit Function
cwhb:
        MsgBox(Err.Description, vbExclamation, "错误")
        ' The file is closed on the error path too, so its number is released before False is
        ' returned.
        FileClose(fno)
        Return False
    End Function

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Indexes 0, 1 and 2 set 0.4, 0.5 and 1.0. Any other index, such as -1 after the selection
        ' is cleared, leaves the text as it is, but the popup still closes.
        Select Case ComboBoxEdit5.SelectedIndex
            Case 0
                PopupContainerEdit1.Text = "0.4"
            Case 1
                PopupContainerEdit1.Text = "0.5"
            Case 2
                PopupContainerEdit1.Text = "1.0"
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        ' All four handlers rebuild the same comma-joined string. For example, texts "1.5", "0.9"
        ' and "1.8" with combo index 2 give "1.5,0.9,1.8,2", so a change to any one input
        ' refreshes the whole value.
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub PopupContainerEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.EditValueChanged

    End Sub

End Class
