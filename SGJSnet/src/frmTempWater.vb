' Gathers water-use inputs through lookup buttons, writes them as a line-oriented text file in the
' CFG folder, runs the external JS.exe, and passes the form to gclsOutPut.WriteBook once JS.exe
' leaves its result file. Calc sets the order: it updates Data from the form, calls
' SaveDataToFile, removes any old CAL_XXXX.DAT, launches JS.exe and then checks for a new
' CAL_XXXX.DAT. The picker handlers exchange their result with the forms they open through the
' global gstrReturnVal1 or gstrReturnVal.
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports System.IO
Imports System.Threading

Partial Public Class frmTempWater
    Inherits BaseForm


    ''' <summary>
    ''' The global is cleared before the picker opens so that a picker closed without a choice
    ''' leaves it empty. The box then keeps its current text instead of taking a value left over
    ''' from an earlier lookup. The other ButtonEdit handlers follow the same pattern.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        gstrReturnVal1 = ""
        frmTempWaterProject.ShowMe()
        If gstrReturnVal1 <> "" Then
            Me.ButtonEdit1.Text = gstrReturnVal1
        End If
    End Sub

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal1 = ""
        frmTempWaterMachine.ShowMe()
        If gstrReturnVal1 <> "" Then
            Me.ButtonEdit2.Text = gstrReturnVal1
        End If
    End Sub


    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal1 = ""
        frmTempWaterLive.ShowMe()
        If gstrReturnVal1 <> "" Then
            Me.ButtonEdit3.Text = gstrReturnVal1
        End If
    End Sub

    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal1 = ""
        frmTempWaterLiveArea.ShowMe()
        If gstrReturnVal1 <> "" Then
            Me.ButtonEdit4.Text = gstrReturnVal1
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other four handlers, this one goes through frmParamShow.ShowMe2 and reads
    ''' gstrReturnVal, not gstrReturnVal1.
    ''' </summary>
    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1056", True)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit5.Text = gstrReturnVal
        End If
    End Sub


    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim ret As Boolean
        ' Data is updated from this form before SaveDataToFile reads it back through Data.getdata.
        Data.UpdateData(True, Me)
        ' Nothing is launched when the file cannot be written, because SaveDataToFile has already
        ' shown its message and returned False.
        ret = SaveDataToFile()
        If ret = True Then
            ' The old result is removed first so that finding the file after the run shows this
            ' run of JS.exe wrote it.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            ' Shell waits for JS.exe to exit before the output is checked below.
            Shell(app.path & "\JS.exe 10", AppWinStyle.MinimizedFocus, True)
            ' Pauses for half a second before the result file is looked for.
            Thread.Sleep(500)
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                ' The workbook is written only when IsTableJSS returns False for calType, but both
                ' files are deleted either way.
                If IsTableJSS(calType) = False Then
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 21, Me, "")
                End If
                ' Both files are deleted only when the result exists, so after a failed run
                ' CAL_TTempWater.DAT stays in the CFG folder.
                Kill(getCFGPath() + "CAL_TTempWater.DAT")
                Kill(getCFGPath() + "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the values passed to JS.exe, one per line in a fixed order. It returns True on
    ''' success, while any runtime error jumps to Error_Handle, which returns False.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo Error_Handle
        Dim ret As Boolean
        Dim num As Integer
        Dim strPath As String, i As Integer, nFileNum As Integer
        Dim strMechineName As String, strMachineTotal As String, strMachineHouct As String, strMachineUnit As String
        Dim strProjectName As String, strProjectTotal As String, strProjectUnit As String
        Dim num1 As Double
        strPath = getCFGPath()
        ' Without a CFG path there is nowhere to write, so it returns False before any file is
        ' opened.
        If strPath = "" Then MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误") : Return False
        strProjectName = Data.getdata(Data.FindValue("用水名称", ""))
        strProjectTotal = Data.getdata(Data.FindValue("耗水量", ""))
        strProjectUnit = Data.getdata(Data.FindValue("年度工程量", ""))
        strMechineName = Data.getdata(Data.FindValue("单位", ""))

        ' The item count comes from getNumStr on the comma-separated names. For each item i, the
        ' i-th comma field of each of the four lists is trimmed and written on its own line.
        num = CInt(getNumStr(strProjectName, ","))
        ret = True

        nFileNum = FreeFile()
        FileOpen(nFileNum, strPath + "CAL_TTempWater.DAT", OpenMode.Output)
        PrintLine(nFileNum, formatStr(CStr(num), 15, "#", True))

        ' Example: with two names and two entries in each list, the count line is followed by
        ' eight lines, the four fields of item 1 and then the four of item 2.
        For i = 1 To num
            PrintLine(nFileNum, Trim(GetSubStr(strProjectName, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strProjectTotal, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strProjectUnit, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strMechineName, i, ",")))
        Next

        num1 = c2dbl(Data.getdata(Data.FindValue("年度有效作业日", "")))
        ' A zero value is written as 1, so 0 becomes "1.00", and under "####0.00" a value of 2.5
        ' becomes "2.50".
        If num1 = 0 Then num1 = 1
        PrintLine(nFileNum, Format(num1, "####0.00"))
        num1 = c2dbl(Data.getdata(Data.FindValue("每天工作班数", "")))
        If num1 = 0 Then num1 = 1
        PrintLine(nFileNum, Format(num1, "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("未预计的施工用水系数", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("用水不均衡系数", ""))), "####0.00"))

        ' strMechineName is reused here to hold the machine names, replacing the list written in
        ' the first block.
        strMechineName = Data.getdata(Data.FindValue("机械名称", ""))
        strMachineTotal = Data.getdata(Data.FindValue("机械耗水量", ""))
        strMachineHouct = Data.getdata(Data.FindValue("机械台数", ""))
        strMachineUnit = Data.getdata(Data.FindValue("机械单位", ""))
        num = CInt(getNumStr(strMechineName, ","))
        PrintLine(nFileNum, formatStr(CStr(num), 15, "#", True))
        For i = 1 To num
            PrintLine(nFileNum, Trim(GetSubStr(strMechineName, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strMachineTotal, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strMachineHouct, i, ",")))
            PrintLine(nFileNum, Trim(GetSubStr(strMachineUnit, i, ",")))
        Next

        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("机械未预计的施工用水系数", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("机械用水不均衡系数", ""))), "####0.00"))

        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活施工工地高峰昼夜人数", ""))), "####0.00"))
        num1 = c2dbl(Data.getdata(Data.FindValue("生活每天工作班数", "")))
        If num1 = 0 Then num1 = 1
        PrintLine(nFileNum, Format(num1, "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活施工机械用水不均衡系数", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活施工工地生活用水定额", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活区居住人数", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活区生活用水不均衡系数", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("生活区昼夜全部用水定额", ""))), "####0.00"))
        PrintLine(nFileNum, Format(c2dbl(Data.getdata(Data.FindValue("用水量消防用水量", ""))), "####0.00"))

        FileClose(nFileNum)
        Return ret
Error_Handle:
        ' nFileNum is still 0 if the error came before FreeFile, so the file is closed only when
        ' one was opened.
        If nFileNum <> 0 Then FileClose(nFileNum)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        Return False
    End Function

End Class
