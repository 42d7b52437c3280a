' Writes the scaffold parameters entered on this form to CAL_TWANKOU.DAT in the folder given by
' getCFGPath, one value per line. Each value is looked up by its label through FindValue and
' getdata, then padded through formatStr with width 15 and "#". Three inputs are stored as list
' indexes and are turned into fixed numbers before writing. The remaining handlers open other
' dialogs, and one copies the gstrReturnVal global back into ButtonEdit1.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Partial Public Class frmWanKouJSJ
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Returns True only when every line is written; it returns False when no CFG path exists or
    ''' when any runtime error occurs. Each line holds a bare value with no label, so inserting,
    ''' removing or reordering lines shifts every later value to a different position.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrHand
        Dim strPath As String, n As Integer
        strPath = getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation + vbOKOnly, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing starts, and ErrHand turns it back to False if
        ' any later step fails.
        SaveDataToFile = True
        ' FreeFile supplies a file number not currently in use, so this file cannot collide with
        ' another open handle.
        n = FreeFile
        ' OpenMode.Output creates the file or truncates an existing one, so every save replaces
        ' the whole previous content.
        FileOpen(n, strPath & "CAL_TWANKOU.DAT", OpenMode.Output)
        PrintLine(n, formatStr(getdata(FindValue("碗扣式规范选择", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式结构重要性系数", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式立杆钢管材质", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式钢管选择", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式钢管强度折减系数", "")), 15, "#", True))
        ' The stored text is an index into a fixed table. For example "2" writes 1.2, and text
        ' that is not a number gives Val 0 and writes 0.6. Any number outside 0 to 5, including
        ' negatives, falls to 2.4.
        Select Case Val(getdata(FindValue("碗扣式立杆的横距", "")))
            Case 0
                PrintLine(n, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(n, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(n, formatStr(1.2, 15, "#", True))
            Case 3
                PrintLine(n, formatStr(1.5, 15, "#", True))
            Case 4
                PrintLine(n, formatStr(1.8, 15, "#", True))
            Case 5
                PrintLine(n, formatStr(2.1, 15, "#", True))
            Case Else
                PrintLine(n, formatStr(2.4, 15, "#", True))
        End Select
        ' This uses the same seven-entry table as the previous value, so index 4 writes 1.8 here
        ' as well.
        Select Case Val(getdata(FindValue("碗扣式立杆的纵距", "")))
            Case 0
                PrintLine(n, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(n, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(n, formatStr(1.2, 15, "#", True))
            Case 3
                PrintLine(n, formatStr(1.5, 15, "#", True))
            Case 4
                PrintLine(n, formatStr(1.8, 15, "#", True))
            Case 5
                PrintLine(n, formatStr(2.1, 15, "#", True))
            Case Else
                PrintLine(n, formatStr(2.4, 15, "#", True))
        End Select
        ' This value has its own ten-entry table, so the same index writes a different number than
        ' above. Index 2 writes 1.0, index 6 writes 2.0, and anything outside 0 to 8 writes 3.0.
        Select Case Val(getdata(FindValue("碗扣式步距", "")))
            Case 0
                PrintLine(n, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(n, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(n, formatStr(1.0, 15, "#", True))
            Case 3
                PrintLine(n, formatStr(1.2, 15, "#", True))
            Case 4
                PrintLine(n, formatStr(1.5, 15, "#", True))
            Case 5
                PrintLine(n, formatStr(1.8, 15, "#", True))
            Case 6
                PrintLine(n, formatStr(2.0, 15, "#", True))
            Case 7
                PrintLine(n, formatStr(2.4, 15, "#", True))
            Case 8
                PrintLine(n, formatStr(2.5, 15, "#", True))
            Case Else
                PrintLine(n, formatStr(3.0, 15, "#", True))
        End Select

        PrintLine(n, formatStr(getdata(FindValue("碗扣式立杆钢管类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式横向横杆钢管类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式纵向横杆钢管类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式跨间横杆钢管类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式单跨间横杆根数", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式连墙件布置", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式连墙件类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式脚手架搭设高度", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式是否计算风载", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式基本风压", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式地面粗糙度类别", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式风荷载体型系数", "")), 15, "#", True))

        PrintLine(n, formatStr(getdata(FindValue("碗扣式脚手板类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式脚手板自重标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式栏杆档板类型", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式安全网自重标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式均布荷载标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式同时施工层数", "")), 15, "#", True))

        ' A constant "1" fills this position instead of a form value.
        PrintLine(n, formatStr("1", 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式基础底面面积", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式地基承载力标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(getdata(FindValue("碗扣式内排架距离墙体长度", "")), 15, "#", True))

        ' The file is closed before returning, which flushes the buffered lines to disk.
        FileClose(n)
        Exit Function
' When an error occurs, the message is shown and the lines written so far stay in the file.
ErrHand:
        MsgBox(Err.Description, vbOKOnly + vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(n)
    End Function

    ''' <summary>
    ''' Only the button at index 1 opens the load-parameter dialog, and clicks on any other button
    ''' are ignored.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick '参数输入
        ' The global is cleared first, so that a value left from an earlier dialog is not taken as
        ' a new choice. An empty result leaves the text unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    ''' <summary>
    ''' This passes the text straight through to WriteTip.
    ''' </summary>
    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        ' Mode 0 is passed to the structural coefficient dialog.
        Call frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
