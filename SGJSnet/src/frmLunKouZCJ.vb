' Writes the form's stored inputs as a fixed sequence of 15-character lines to CAL_TPANKOUZCJ.DAT,
' runs JS.exe with argument 34, and has gclsOutPut write a report if the run leaves CAL_XXXX.DAT
' in the configuration folder. Calc drives this: it calls Data.UpdateData and SaveDataToFile,
' deletes any old result file, then launches the program and waits for it. SaveDataToFile turns
' several stored combo indexes into fixed dimensions and substitutes defaults where keys are
' missing. It then passes the still-open file to MainBeam and SecondBeam for further lines. The
' remaining handlers fill a related field or show a dialog.
Partial Public Class frmLunKouZCJ
    Inherits BaseForm

    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FrmSecondMatterSel1 As frmSecondMatterSel
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit

    Private Sub frmLunKouZCJ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The module sign is assigned before loadpic and setControl run.
        glngModSign = 103
        loadpic()
        setControl()
    End Sub

    Public Overrides Sub Calc(calType As Integer)
        ' UpdateData runs before SaveDataToFile, which reads every value through Data.getdata, so
        ' the file holds whatever UpdateData leaves in Data.
        Data.UpdateData(True, Me)
        gstrReturnVal = ""
        Dim strle As String
        ' A missing CFG path or an I/O error makes SaveDataToFile show its own message and return
        ' False, so nothing is launched.
        If SaveDataToFile() = False Then Exit Sub
        ' Deleting any leftover result first means the check below succeeds only if this run
        ' produced the file.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
        strle = app.path() & "\JS.exe 34"
        ' Shell waits for the process to finish.
        Shell(strle, AppWinStyle.MinimizedFocus, True)
        ' The result file is checked only once, after the process has finished. If it is absent
        ' then, no report is written.
        Threading.Thread.Sleep(500)
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            ' With calType 1 and gblnTable set, only a message is shown and no report is written.
            ' Any other calType writes the report whatever gblnTable holds.
            If calType = 1 Then
                If gblnTable Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 45, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 45, Me, "")
            End If
        End If

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Indexes 0, 1 and 2 give 0.4, 0.5 and 1.0. Any other index, including -1 when nothing is
        ' selected, leaves the text as it was, and the popup is closed in every case.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                PopupContainerEdit3.Text = "0.4"
            Case 1
                PopupContainerEdit3.Text = "0.5"
            Case 2
                PopupContainerEdit3.Text = "1.0"
        End Select
        PopupContainerEdit3.ClosePopup()
    End Sub

    Private Function SaveDataToFile() As Boolean


        Dim strPath As String
        Dim iNum As Integer
        ' Any run-time error from here jumps to WY, which shows the error text, returns False and
        ' closes the file number.
        On Error GoTo WY
        strPath = getCFGPath
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set True before writing, so from here only the error handler can turn it
        ' to False.
        SaveDataToFile = True
        iNum = FreeFile
        ' Output mode replaces any existing file. Each PrintLine below writes one field per line,
        ' and the order is the file's layout, so inserting or moving a line shifts every later
        ' value.
        FileOpen(iNum, strPath & "CAL_TPANKOUZCJ.DAT", OpenMode.Output)
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式钢管强度折减系数2", "")), 15, "#", True))
        ' The stored value is an index, not a length. For example, "3" writes 0.9, and anything
        ' outside 0 to 6 writes 2.4. Text that Val cannot read becomes 0 and writes 0.3.
        Select Case Val(Data.getdata(Data.FindValue("盘扣式横向间距与排距2", "")))
            Case 0
                PrintLine(iNum, formatStr(0.3, 15, "#", True))
            Case 1
                PrintLine(iNum, formatStr(0.5, 15, "#", True))
            Case 2
                PrintLine(iNum, formatStr(0.6, 15, "#", True))
            Case 3
                PrintLine(iNum, formatStr(0.9, 15, "#", True))
            Case 4
                PrintLine(iNum, formatStr(1.2, 15, "#", True))
            Case 5
                PrintLine(iNum, formatStr(1.5, 15, "#", True))
            Case 6
                PrintLine(iNum, formatStr(1.8, 15, "#", True))
            Case Else
                PrintLine(iNum, formatStr(2.4, 15, "#", True))
        End Select
        ' This uses the same index-to-length table as the spacing block above.
        Select Case Val(Data.getdata(Data.FindValue("盘扣式立柱纵向间距2", "")))
            Case 0
                PrintLine(iNum, formatStr(0.3, 15, "#", True))
            Case 1
                PrintLine(iNum, formatStr(0.5, 15, "#", True))
            Case 2
                PrintLine(iNum, formatStr(0.6, 15, "#", True))
            Case 3
                PrintLine(iNum, formatStr(0.9, 15, "#", True))
            Case 4
                PrintLine(iNum, formatStr(1.2, 15, "#", True))
            Case 5
                PrintLine(iNum, formatStr(1.5, 15, "#", True))
            Case 6
                PrintLine(iNum, formatStr(1.8, 15, "#", True))
            Case Else
                PrintLine(iNum, formatStr(2.4, 15, "#", True))
        End Select
        ' Here index 4 and every value outside 0 to 3 both write 3.
        Select Case Val(Data.getdata(Data.FindValue("盘扣式脚手架步距2", "")))
            Case 0
                PrintLine(iNum, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(iNum, formatStr(1.2, 15, "#", True))
            Case 2
                PrintLine(iNum, formatStr(1.8, 15, "#", True))
            Case 3
                PrintLine(iNum, formatStr(2.4, 15, "#", True))
            Case 4
                PrintLine(iNum, formatStr(3, 15, "#", True))
            Case Else
                PrintLine(iNum, formatStr(3, 15, "#", True))
        End Select
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管类型2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式横向横杆钢管类型2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式纵向横杆钢管类型2", "")), 15, "#", True))

        ' These two fixed values sit at these positions whatever the form holds.
        PrintLine(iNum, formatStr("1", 15, "#", True))
        PrintLine(iNum, formatStr("0", 15, "#", True))

        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架搭设高度2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架搭设宽度2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架搭设宽度垂直风荷载方向2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("机械和人工操作产生水平荷载", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("是否计算风载2", "")), 15, "#", True))

        ' A FindValue result of -1 is treated as the key being absent. In that case three fixed
        ' values replace the wind pressure and the two wind coefficients, so the line count stays
        ' the same.
        If Data.FindValue("基本风压2", "") = -1 Then
            PrintLine(iNum, formatStr("0.3", 15, "#", True))
            PrintLine(iNum, formatStr("0.24", 15, "#", True))
            PrintLine(iNum, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("基本风压2", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("风荷载体型系数2", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("风荷载高度变化系数2", "")), 15, "#", True))
        End If

        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("支架是否算地基2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("支架地基承载力标准值2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("支架基础底面面积2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("支架脚手架地基承载力调整系数2", "")), 15, "#", True))
        ' A missing key writes "1", so this line is always present and later positions do not
        ' shift.
        If Data.FindValue("盘扣式面板计算方法2", "") <> -1 Then
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式面板计算方法2", "")), 15, "#", True))
        Else
            PrintLine(iNum, formatStr("1", 15, "#", True))
        End If

        If Data.FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式木方计算方法2", "")), 15, "#", True))
        Else
            PrintLine(iNum, formatStr("1", 15, "#", True))
        End If

        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式立杆伸出长度2", "")), 15, "#", True))
        ' These three positions are always written as "1".
        PrintLine(iNum, formatStr("1", 15, "#", True))
        PrintLine(iNum, formatStr("1", 15, "#", True))
        PrintLine(iNum, formatStr("1", 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式木方的间隔距离2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式面板计算宽度2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式模板自重2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式混凝土和钢筋自重2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式楼板现浇厚度2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式倾倒混凝土的荷载标准值2", "")), 15, "#", True))
        PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("盘扣式施工均布荷载标准值2", "")), 15, "#", True))
        ' Only the panel-thickness key is tested. If it exists, all seven material values are read
        ' through FindValue. If it is absent, seven literals are written, already padded with '#'
        ' to 15 characters, the width passed to formatStr elsewhere.
        If Data.FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择面板的厚度", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择面板的弹性模量", "")), 15, "#", True))

            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(iNum, formatStr(Data.getdata(Data.FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            PrintLine(iNum, "15.00##########")
            PrintLine(iNum, "1.40###########")
            PrintLine(iNum, "17.0###########")
            PrintLine(iNum, "9000###########")
            PrintLine(iNum, "1.70###########")
            PrintLine(iNum, "17.0###########")
            PrintLine(iNum, "9000###########")
        End If

        ' MainBeam and SecondBeam receive the open file number and append their lines after the
        ' material block, so they must run before FileClose.
        MainBeam(iNum, True)
        SecondBeam(iNum, True)

        FileClose(iNum)
        Exit Function
WY:
        ' The file number is closed here too, so a failed write does not leave it open. Calc then
        ' stops because the result is False.
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(iNum)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only button index 1 opens the parameter form, and the other buttons do nothing.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub

End Class
