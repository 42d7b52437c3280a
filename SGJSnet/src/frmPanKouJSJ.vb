' Collects scaffold calculation inputs on this form and writes them to a calculation file in the
' CFG folder. Calc then runs the external JS.exe on that file and, if a result file appears,
' builds the report through gclsOutPut.WriteBook. Finally it deletes both files. Combo selections
' fill linked popup edits with preset coefficients. The form shares global state with other code,
' mainly gstrReturnVal for dialog results and gblnTable for choosing the output mode.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPanKouJSJ
    Inherits BaseForm

    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit

    Private Sub frmPanKouJSJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the shared module indicator on every load; nothing in this form reads it back.
        glngModSign = 1
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Runs first, ahead of writing the input file from the form's values.
        UpdateData(True, Me)

        Dim gstrT As String

        gstrReturnVal = ""

        ' If SaveDataToFile returns False (no CFG path, or a write error it has already reported),
        ' nothing else in Calc runs.
        If SaveDataToFile() = True Then
            ' Clearing any earlier result file means the existence check after the run can only
            ' find output from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT") '删除可能的上次生成的文件
            End If

            ' JS.exe is started from the application folder with the single argument 112.
            gstrT = App.Path & "\JS.exe 112"

            ' Shell waits for JS.exe to finish before the 500 ms sleep below.
            Shell(gstrT, AppWinStyle.MinimizedFocus, True)

            ' Gives an extra pause after the waited-on process ends before the result file is
            ' checked.
            System.Threading.Thread.Sleep(500)

            ' A missing result file is the only failure signal here; in that case no report is
            ' written and the input file is left in place.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' For example, calType 1 with gblnTable True shows only the message and writes no
                ' report; any other calType writes the report whatever gblnTable is.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(App.Path & "\bmp\", App.Path & "\", 40, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(App.Path & "\bmp\", App.Path & "\", 40, Me, "")
                End If

                ' Both the input and the result files are removed once the report step is done.
                If Dir(getCFGPath() & "CAL_TPANKOU.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_TPANKOU.dat")
                End If
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes a report with code 808 straight away, without running JS.exe or saving the input
        ' file.
        gclsOutPut.WriteBook(App.Path & "\bmp\", App.Path & "\", 808, Me, "")
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Index 0 gives "0.4", 1 gives "0.5" and 2 gives "1.0"; any other index, such as -1,
        ' leaves the text unchanged, but the popup still closes.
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

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Indices 1 and 2 both give 0.35; the numeric value is converted to text when it is
        ' assigned.
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0          'Ⅰ型
                PopupContainerEdit4.Text = 0.3
            Case 1          'Ⅱ型
                PopupContainerEdit4.Text = 0.35
            Case 2          'Ⅱ型
                PopupContainerEdit4.Text = 0.35
            Case 3          'Ⅲ型
                PopupContainerEdit4.Text = 0.1
        End Select
        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        ' Indices 1 and 2 both give 0.17; any other index leaves the text unchanged.
        Select Case ComboBoxEdit14.SelectedIndex
            Case 0          'Ⅰ型
                PopupContainerEdit2.Text = 0.16
            Case 1          'Ⅱ型
                PopupContainerEdit2.Text = 0.17
            Case 2          'Ⅱ型
                PopupContainerEdit2.Text = 0.17
        End Select
        PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' Any index other than 0 or 1, including -1 with nothing selected, falls through to 3.
        If ComboBoxEdit15.SelectedIndex = 0 Then
            PopupContainerEdit3.Text = 1
        ElseIf ComboBoxEdit15.SelectedIndex = 1 Then
            PopupContainerEdit3.Text = 2
        Else
            PopupContainerEdit3.Text = 3
        End If
        PopupContainerEdit3.ClosePopup()
    End Sub

    '将用户指定的数据保存在计算文件中
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error jumps to Err1, which shows the message, returns False and closes the
        ' file.
        On Error GoTo Err1

        Dim lngFileNo As Integer
        Dim strT As String

        ' The returned path is used as a prefix, with the file name appended directly.
        strT = getCFGPath()
        If strT = "" Then    '如果没有安装CFG，提出警告
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        ' Success is assumed up front; only the error handler turns it back to False.
        SaveDataToFile = True

        lngFileNo = FreeFile()
        ' Output mode replaces any existing file. Each line holds one value passed through
        ' formatStr with width 15 and "#", so the line order is the file layout, and inserting or
        ' moving a line shifts every later value.
        FileOpen(lngFileNo, strT & "CAL_TPANKOU.DAT", OpenMode.Output)

        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式规范选择", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式结构重要性系数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        ' The stored selection index is turned into a spacing: 0→0.6, 1→0.9, 2→1.2, 3→1.5, 4→1.8,
        ' 5→2.1. Any other value, including a fraction or a negative, gives 2.4, so index 3 writes
        ' 1.5.
        Dim vbuangju As Double = Val(getdata(FindValue("盘扣式立杆的横距", ""))) '横距
        If vbuangju = 0 Then
            PrintLine(lngFileNo, formatStr(0.6, 15, "#", True))
        ElseIf vbuangju = 1 Then
            PrintLine(lngFileNo, formatStr(0.9, 15, "#", True))
        ElseIf vbuangju = 2 Then
            PrintLine(lngFileNo, formatStr(1.2, 15, "#", True))
        ElseIf vbuangju = 3 Then
            PrintLine(lngFileNo, formatStr(1.5, 15, "#", True))
        ElseIf vbuangju = 4 Then
            PrintLine(lngFileNo, formatStr(1.8, 15, "#", True))
        ElseIf vbuangju = 5 Then
            PrintLine(lngFileNo, formatStr(2.1, 15, "#", True))
        Else
            PrintLine(lngFileNo, formatStr(2.4, 15, "#", True))
        End If
        ' Uses the same index-to-spacing table as the transverse spacing above; for example, index
        ' 0 writes 0.6 and index 9 writes 2.4.
        Dim vzhifangzhuang As Double = Val(getdata(FindValue("盘扣式立杆的纵距", ""))) '纵距
        If vzhifangzhuang = 0 Then
            PrintLine(lngFileNo, formatStr(0.6, 15, "#", True))
        ElseIf vzhifangzhuang = 1 Then
            PrintLine(lngFileNo, formatStr(0.9, 15, "#", True))
        ElseIf vzhifangzhuang = 2 Then
            PrintLine(lngFileNo, formatStr(1.2, 15, "#", True))
        ElseIf vzhifangzhuang = 3 Then
            PrintLine(lngFileNo, formatStr(1.5, 15, "#", True))
        ElseIf vzhifangzhuang = 4 Then
            PrintLine(lngFileNo, formatStr(1.8, 15, "#", True))
        ElseIf vzhifangzhuang = 5 Then
            PrintLine(lngFileNo, formatStr(2.1, 15, "#", True))
        Else
            PrintLine(lngFileNo, formatStr(2.4, 15, "#", True))
        End If
        ' The step table has nine entries: 0→0.6, 1→0.9, 2→1, 3→1.2, 4→1.5, 5→1.8, 6→2, 7→2.4,
        ' 8→2.5. Anything else gives 3, so index 6 writes 2.
        Dim vyuliang As Double = Val(getdata(FindValue("盘扣式步距", ""))) '步距
        If vyuliang = 0 Then
            PrintLine(lngFileNo, formatStr(0.6, 15, "#", True))
        ElseIf vyuliang = 1 Then
            PrintLine(lngFileNo, formatStr(0.9, 15, "#", True))
        ElseIf vyuliang = 2 Then
            PrintLine(lngFileNo, formatStr(1, 15, "#", True))
        ElseIf vyuliang = 3 Then
            PrintLine(lngFileNo, formatStr(1.2, 15, "#", True))
        ElseIf vyuliang = 4 Then
            PrintLine(lngFileNo, formatStr(1.5, 15, "#", True))
        ElseIf vyuliang = 5 Then
            PrintLine(lngFileNo, formatStr(1.8, 15, "#", True))
        ElseIf vyuliang = 6 Then
            PrintLine(lngFileNo, formatStr(2, 15, "#", True))
        ElseIf vyuliang = 7 Then
            PrintLine(lngFileNo, formatStr(2.4, 15, "#", True))
        ElseIf vyuliang = 8 Then
            PrintLine(lngFileNo, formatStr(2.5, 15, "#", True))
        Else
            PrintLine(lngFileNo, formatStr(3, 15, "#", True))
        End If
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式立杆钢管类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式横向横杆钢管类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式纵向横杆钢管类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式跨间横杆钢管类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式单跨间横杆根数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式连墙件布置", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式连墙件类型", "")), 15, "#", True))

        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式脚手架搭设高度", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式是否计算风载", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式基本风压", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式地面粗糙度类别", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式风荷载体型系数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式脚手板类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式脚手板自重标准值", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式栏杆档板类型", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式安全网自重标准值", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式均布荷载标准值", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式同时施工层数", "")), 15, "#", True))
        ' A constant 1 is written at this position instead of a form value, which keeps every
        ' following line in its place.
        PrintLine(lngFileNo, formatStr(1, 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式基础底面面积", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式地基承载力标准值", "")), 15, "#", True))
        PrintLine(lngFileNo, formatStr(getdata(FindValue("盘扣式内排架距离墙体长度", "")), 15, "#", True))

        FileClose(lngFileNo)

        Exit Function

' Error path: reports the error, marks failure and closes the file number so that Calc skips the
' run.
Err1:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(lngFileNo)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 reacts, and it opens frmHeZaiParam.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Cleared before the dialog opens, so closing frmTable without a choice leaves
        ' ButtonEdit1's text as it was.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        ' Opens frmStructSafeCoff through ShowMe with argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
