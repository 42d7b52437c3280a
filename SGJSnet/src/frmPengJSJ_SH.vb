' Runs one calculation from this form's inputs through an external engine and shows the result.
' Calc first calls UpdateData, then SaveDataToFile writes the looked-up values to CAL_TKOUJIAN.DAT
' in the CFG path. It then runs JS.exe with argument 12 and, if CAL_XXXX.DAT appears, renders it
' through ShowOut or gclsOutPut.WriteBook. The remaining handlers fill or check inputs, sharing
' values with other forms through the globals gstrReturnVal, gblnTable and glngModSign.
Imports System.Threading

Partial Public Class frmPengJSJ_SH
    Private Sub frmPengJSJ_SH_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sets the shared global glngModSign to 1 each time this form loads.
        glngModSign = 1
    End Sub
    ''' <summary>
    ''' calType 1 with gblnTable set goes to ShowOut; every other combination goes to WriteBook.
    ''' Nothing runs when SaveDataToFile returns False.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strMsg As String = ""
        UpdateData(True, Me)
        gstrReturnVal = ""
        If (SaveDataToFile()) Then
            ' Deletes any result left from an earlier run, so the existence check after the engine
            ' returns reflects only this run.
            If (Dir(getCFGPath() & "CAL_XXXX.DAT") <> "") Then
                Kill((getCFGPath() & "CAL_XXXX.DAT"))
            End If
            ' Wait is True and the timeout is -1, so this call blocks until JS.exe exits, however
            ' long that takes.
            Shell(app.path & "\JS.exe 12", AppWinStyle.MinimizedFocus, True, -1)
            ' Shell waits for the engine. If the engine wrote no result file, no output or message
            ' appears.
            Thread.Sleep(&H1F4)
            If (Dir((getCFGPath() & "CAL_XXXX.DAT")) <> "") Then
                If (calType = 1) Then
                    If gblnTable Then
                        ShowOut(GetProInfo(), "20023", strMsg)
                    Else
                        ' WriteBook receives the bmp subfolder, the application folder, the number
                        ' 18 and this form.
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 18, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 18, Me, "")
                End If
                ' Both files are removed only on this branch; when no result appeared, the input
                ' file written by SaveDataToFile stays in the CFG path.
                If (Dir((getCFGPath() & "CAL_TKOUJIAN.dat")) <> "") Then
                    Kill((getCFGPath() & "CAL_TKOUJIAN.dat"))
                End If
                Kill((getCFGPath() & "CAL_XXXX.DAT"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Indexes 0, 1 and 2 map to 0.4, 0.5 and 1.0. Any other index, such as -1 after clearing,
    ''' leaves the text as it was, but the popup is still closed.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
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
    ''' <summary>
    ''' Writes every value as one line padded by formatStr to width 15 with "#". The file has no
    ''' keys, so a value is known only by its line position; adding, removing or reordering a line
    ''' shifts every line after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        Dim nFileNum As Integer
        Dim strLoadParam As String
        On Error GoTo err_

        Dim tPath As String
        tPath = getCFGPath()
        ' An empty CFG path stops here with a message, before any file is opened.
        If (tPath = "") Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True before writing, so the Exit Function after FileClose returns
        ' True; only the error handler turns it to False.
        SaveDataToFile = True
        nFileNum = FreeFile()
        FileOpen(nFileNum, (tPath & "CAL_TKOUJIAN.DAT"), OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' These two lines, and the one written after the simultaneous-layers value, are fixed
        ' constants rather than form values.
        PrintLine(nFileNum, New Object() {formatStr("1", 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr("1.0", 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式钢管类型", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式立杆的纵距", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式立杆的横距", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式步距", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手架布置", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式连墙件布置", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式双管的高度", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式是否计算风载", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式基本风压", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手架类型", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手板类型", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式同时施工层数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr("1", 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式基础底面面积", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式横杆布置", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式连墙件类型", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#", True)})
        ' A value of 2 is written as 3, and any other value is written unchanged. For example, "2"
        ' gives a line holding 3, and "1" gives 1.
        If (Val(getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2) Then
            PrintLine(nFileNum, New Object() {formatStr(3, 15, "#", True)})
        Else
            PrintLine(nFileNum, New Object() {formatStr(getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True)})
        End If
        ' One comma-separated value supplies the last nine lines, fields 1 to 9 in order. A field
        ' missing from the string is written as whatever GetSubStr returns for it.
        strLoadParam = getdata(FindValue("扣件式荷载计算相关参数", ""))
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 1, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 2, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 3, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 4, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 5, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 6, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 7, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 8, ","), 15, "#", True)})
        PrintLine(nFileNum, New Object() {formatStr(GetSubStr(strLoadParam, 9, ","), 15, "#", True)})
        FileClose(nFileNum)
        Exit Function
err_:
        ' Any runtime error while writing ends here. The error text is shown, False is returned
        ' and the file number is closed, so Calc does not start the engine.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(nFileNum)

    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        ' Button index 1 is the extra button that ComboBoxEdit1_SelectedIndexChanged shows only
        ' for selection 2, and it lets that dialog be reopened.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The extra button is hidden for every selection except index 2. Choosing 2 opens the
        ' dialog at once and then shows the button.
        ComboBoxEdit1.Properties.Buttons(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            ComboBoxEdit1.Properties.Buttons(1).Visible = True
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Clears the shared return value before the modal table dialog, so a value left by an
        ' earlier dialog cannot fill the box. If the dialog sets nothing, the text stays
        ' unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Passes the fixed key "2002" to ShowWord.
        ShowWord("2002")
    End Sub
    Private Sub SetTips(ByVal strT As String)
        ' Forwards the text to WriteTip unchanged.
        WriteTip(strT)
    End Sub
End Class
