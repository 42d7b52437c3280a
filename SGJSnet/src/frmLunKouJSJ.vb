' Collects scaffold calculation parameters from the form, runs an external calculator on them and
' turns its result into a report. Calc first refreshes the shared Data store from the controls,
' then SaveDataToFile writes each parameter on its own line to CAL_TPANKOU.DAT in the
' configuration folder. Next, JS.exe is run with argument 1121 and waited on. If it leaves
' CAL_XXXX.DAT behind, gclsOutPut writes the report and both files are deleted. The combo box
' handlers only fill popup editors with preset numbers, and loading the form sets the module sign
' and loads two diagrams.
Imports GarlaVik
Partial Public Class frmLunKouJSJ

    Private Sub frmLunKouJSJ_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Stores 103 in the global glngModSign each time the form loads, before the pictures are
        ' read.
        glngModSign = 103

        loadpic()
    End Sub

    ''' <summary>
    ''' Runs the whole save, execute, report cycle. calType only matters when it is 1, where the
    ''' table flag can block the report.
    ''' </summary>
    Public Overrides Sub Calc(calType As Integer)
        Dim s As String
        ' Must come before SaveDataToFile, because that function reads every value back out of
        ' Data rather than from the controls.
        Data.UpdateData(True, Me)

        gstrReturnVal = ""

        If SaveDataToFile() = True Then
            ' Removes any result file from an earlier run, so the existence check after Shell can
            ' only succeed on output from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

            ' The executable is expected next to the application, and 1121 is passed as its only
            ' argument.
            s = app.path & "\JS.exe 1121"

            ' Shell with Wait set to True returns once JS.exe has finished.
            Shell(s, AppWinStyle.MinimizedFocus, True)
            ' If JS.exe wrote no result file, the check below fails and Calc returns with no
            ' report and no message.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then

                '判断是否为表格并做相应处理
                If calType = 1 Then
                    ' When calType is 1 and gblnTable is set, only a message is shown and no
                    ' report is written. Both files are still deleted afterwards.
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        ' Both report paths call WriteBook with identical arguments: the bmp
                        ' folder, the application folder, 43 and this form.
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 43, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 43, Me, "")
                End If

                ' The input file is removed only if present. The result file needs no such test,
                ' because the enclosing If has just found it.
                If Dir(getCFGPath() & "CAL_TPANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TPANKOU.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the bmp folder path whether or not app.path ends in a backslash. Image.FromFile
    ''' throws if either file is missing, and nothing here catches that, so a missing bitmap stops
    ''' the Load handler.
    ''' </summary>
    Private Sub loadpic()
        Dim pathstr = app.path()
        If Strings.Right(pathstr, 1) = "\" Then
            pathstr = pathstr & "bmp\"
        Else
            pathstr = pathstr & "\bmp\"
        End If
        PictureEdit1.Image = Image.FromFile(pathstr & "2016.12.lun.J.bmp")
        PictureEdit2.Image = Image.FromFile(pathstr & "2016.12.lun.J2.bmp")
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged

        ' Any index outside 0 to 2, such as -1 when nothing is selected, leaves the text
        ' unchanged, but the popup is still closed.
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


    '脚手板类型
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                ' These Doubles are assigned to Text through implicit conversion, so the displayed
                ' text follows the current culture's decimal separator. Indexes 1 and 2 share
                ' 0.35.
                PopupContainerEdit4.Text = 0.3
            Case 1, 2
                PopupContainerEdit4.Text = 0.35
            Case 3
                PopupContainerEdit4.Text = 0.1
        End Select
        PopupContainerEdit4.ClosePopup()
    End Sub
    '栏杆,档板类型
    Private Sub ComboBoxEdit14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        Select Case ComboBoxEdit14.SelectedIndex
            Case 0
                PopupContainerEdit2.Text = 0.16
            Case 1, 2
                PopupContainerEdit2.Text = 0.17
        End Select
        PopupContainerEdit2.ClosePopup()
    End Sub

    '脚手架用途
    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' Any index other than 0 or 1, including -1, falls to 3.
        If ComboBoxEdit15.SelectedIndex = 0 Then
            PopupContainerEdit3.Text = 1

        ElseIf ComboBoxEdit15.SelectedIndex = 1 Then
            PopupContainerEdit3.Text = 2

        Else
            PopupContainerEdit3.Text = 3

        End If
        PopupContainerEdit3.ClosePopup()

    End Sub

    ''' <summary>
    ''' Returns True only when every line was written. A missing configuration path exits before
    ''' SaveDataToFile is set, so the function returns the default False and Calc skips the run.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error in the writes below jumps to err_handle, which shows the error text,
        ' returns False and closes the file.
        On Error GoTo err_handle
        Dim FileNumber As Integer
        Dim strDir As String

        strDir = getCFGPath()
        '程序所在目录
        If strDir = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Exit Function
        End If

        ' Set before writing, so the normal Exit Function at the end returns True.
        SaveDataToFile = True
        FileNumber = FreeFile()

        ' OpenMode.Output truncates any existing CAL_TPANKOU.DAT. The number of lines written and
        ' their order below form the whole file layout.
        FileOpen(FileNumber, strDir & "CAL_TPANKOU.DAT", OpenMode.Output)

        ' Every value goes through formatStr with width 15, "#" and True, one value per line.
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数", "")), 15, "#", True))

        '===================================立杆横距====================非表格，丰富测试
        Dim Shengao As Double = Val(Data.getdata(Data.FindValue("盘扣式立杆的横距", "")))
        If Shengao = 0 Then
            PrintLine(FileNumber, formatStr(0.3, 15, "#", True))
        Else
            If Shengao = 1 Then
                PrintLine(FileNumber, formatStr(0.5, 15, "#", True))
            Else
                If Shengao = 2 Then
                    PrintLine(FileNumber, formatStr(0.6, 15, "#", True))
                Else
                    If Shengao = 3 Then
                        PrintLine(FileNumber, formatStr(0.9, 15, "#", True))
                    Else
                        If Shengao = 4 Then
                            PrintLine(FileNumber, formatStr(1.2, 15, "#", True))
                        Else
                            If Shengao = 5 Then
                                PrintLine(FileNumber, formatStr(1.5, 15, "#", True))
                            Else
                                If Shengao = 6 Then
                                    PrintLine(FileNumber, formatStr(1.8, 15, "#", True))
                                Else
                                    PrintLine(FileNumber, formatStr(2.4, 15, "#", True))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        '==================================立杆纵距===========非表格，丰富测试
        Dim Henju As Double = Val(Data.getdata(Data.FindValue("盘扣式立杆的纵距", "")))
        ' Uses the same index-to-value table as the spacing above, so "6" writes 1.8 and "7"
        ' writes 2.4.
        If Henju = 0 Then
            PrintLine(FileNumber, formatStr(0.3, 15, "#", True))
        Else
            If Henju = 1 Then
                PrintLine(FileNumber, formatStr(0.5, 15, "#", True))
            Else
                If Henju = 2 Then
                    PrintLine(FileNumber, formatStr(0.6, 15, "#", True))
                Else
                    If Henju = 3 Then
                        PrintLine(FileNumber, formatStr(0.9, 15, "#", True))
                    Else
                        If Henju = 4 Then
                            PrintLine(FileNumber, formatStr(1.2, 15, "#", True))
                        Else
                            If Henju = 5 Then
                                PrintLine(FileNumber, formatStr(1.5, 15, "#", True))
                            Else
                                If Henju = 6 Then
                                    PrintLine(FileNumber, formatStr(1.8, 15, "#", True))
                                Else
                                    PrintLine(FileNumber, formatStr(2.4, 15, "#", True))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        '=====================================盘扣式步距===========非表格，丰富测试
        Dim Bulibuju As Double = Val(Data.getdata(Data.FindValue("盘扣式步距", "")))
        ' Maps 0→0.6, 1→1.2, 2→1.8 and 3→2.4. Index 4 and every other value both write 3.0.
        If Bulibuju = 0 Then
            PrintLine(FileNumber, formatStr(0.6, 15, "#", True))
        Else
            If Bulibuju = 1 Then
                PrintLine(FileNumber, formatStr(1.2, 15, "#", True))
            Else
                If Bulibuju = 2 Then
                    PrintLine(FileNumber, formatStr(1.8, 15, "#", True))
                Else
                    If Bulibuju = 3 Then
                        PrintLine(FileNumber, formatStr(2.4, 15, "#", True))
                    Else
                        If Bulibuju = 4 Then
                            PrintLine(FileNumber, formatStr(3.0, 15, "#", True))
                        Else
                            PrintLine(FileNumber, formatStr(3.0, 15, "#", True))
                        End If
                    End If
                End If
            End If

        End If
        '=====================================盘扣式立杆钢管类型============
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管类型", "")), 15, "#", True))
        '=====================================盘扣式横向横杆钢管类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式横向横杆钢管类型", "")), 15, "#", True))
        '=====================================盘扣式纵向横杆钢管类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式纵向横杆钢管类型", "")), 15, "#", True))
        '=====================================盘扣式跨间横杆钢管类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式跨间横杆钢管类型", "")), 15, "#", True))
        '=====================================盘扣式单跨间横杆根数
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式单跨间横杆根数", "")), 15, "#", True))
        '=====================================盘扣式连墙件布置
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式连墙件布置", "")), 15, "#", True))
        '=====================================盘扣式连墙件布置类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式连墙件类型", "")), 15, "#", True))
        '=====================================盘扣式脚手架搭设高度
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架搭设高度", "")), 15, "#", True))
        '=====================================盘扣式是否计算风荷载
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式是否计算风载", "")), 15, "#", True))
        '=====================================盘扣式基本风压（kN/m2)
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式基本风压", "")), 15, "#", True))
        '=====================================盘扣式地面粗糙度类别
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式地面粗糙度类别", "")), 15, "#", True))
        '=====================================盘扣式风荷载高度变化系数
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式风荷载高度变化系数", "")), 15, "#", True))
        '=====================================盘扣式风荷载体型系数
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式风荷载体型系数", "")), 15, "#", True))
        '=====================================盘扣式脚手板类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式脚手板类型", "")), 15, "#", True))
        '=====================================盘扣式脚手板自重标准值
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式脚手板自重标准值", "")), 15, "#", True))
        '=====================================盘扣式栏杆档板类型
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式栏杆档板类型", "")), 15, "#", True))
        '=====================================盘扣式栏杆脚手板标准值
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式栏杆脚手板标准值", "")), 15, "#", True))
        '=====================================盘扣式安全网自重标准值
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式安全网自重标准值", "")), 15, "#", True))
        '=====================================盘扣式脚手板的铺设层数
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式脚手板的铺设层数", "")), 15, "#", True))
        '=====================================盘扣式均布荷载标准值
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式均布荷载标准值", "")), 15, "#", True))
        '=====================================盘扣式同时施工层数--由于网页中没有此选项默认为1（已添加）
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式同时施工层数", "")), 15, "#", True))
        ' A constant "1" line follows the value read from Data, so every later field sits one line
        ' further down the file.
        PrintLine(FileNumber, formatStr("1", 15, "#", True))
        '=====================================盘扣式脚手架地基承载力调整系数
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架地基承载力调整系数", "")), 15, "#", True))
        '=====================================盘扣式基础底面扩展面积
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式基础底面面积", "")), 15, "#", True))

        '=====================================盘扣式地基承载力标准值
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式地基承载力标准值", "")), 15, "#", True))
        '=====================================盘扣式内排架距离墙体长度
        PrintLine(FileNumber, formatStr(Data.getdata(Data.FindValue("盘扣式内排架距离墙体长度", "")), 15, "#", True))
        ' The file must be closed here, before Calc runs JS.exe on it.
        FileClose(FileNumber)
        Exit Function
err_handle:
        ' Reports the error, then returns False so that Calc neither deletes nor runs anything.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(FileNumber)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens frmHeZaiParam, and other buttons do nothing. This
        ' method has no Handles clause.
        If e.Button.Index = 1 Then frmHeZaiParam.ShowMe()
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Cleared first so that a value left over from an earlier dialog is not copied in if
        ' frmTable returns nothing.
        gstrReturnVal = ""  '存储表格式数据返回后的返回值
        ' Shown modally, owned by MdiMain.frmM. The editor text changes only when the dialog sets
        ' a non-empty gstrReturnVal.
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        ' Hands the text straight to WriteTip with no changes.
        WriteTip(strT)

    End Sub

End Class
