' Collects scaffold design parameters from the form, writes them to a text file in the CFG folder,
' runs the external JS.exe program on that file, and then shows a calculation book if JS.exe
' produced a result file. Calc drives the flow: UpdateData, then SaveDataToFile, then JS.exe, then
' ShowOut or gclsOutPut.WriteBook. The combo and button handlers fill in fields through other
' forms, which share values through gstrReturnVal. The line order written by SaveDataToFile is the
' input layout JS.exe reads, so lines can't be added, dropped or reordered on one side only.
Partial Public Class frmSmallLargeJSJ_SH

    Private Sub frmSmallLargeJSJ_SH_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        glngModSign = 1

        Call loadpic()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        '需要保存数据、并调用相应程序进行计算(和下面调用的exe文件有关，须注意)，然后自动显示计算书。
        Dim mdbPath As String
        Dim ss As String
        ' ss is passed to ShowOut, so it starts empty rather than unset.
        ss = ""
        Call UpdateData(True, Me)
        ' Cleared so that no value left by an earlier dialog is carried into this run.
        gstrReturnVal = ""

        '保存数据到文件
        If SaveDataToFile() = True Then
            '删除之前存在的计算结果文件
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            '调用计算程序进行计算
            mdbPath = app.path & "\JS.exe " & "12"
            ' Shell waits for JS.exe to finish before the result file is checked. Argument "12"
            ' selects the calculation in JS.exe.
            Shell(mdbPath, AppWinStyle.MinimizedFocus, True)
            ' A half-second pause after JS.exe returns, before its result file is looked for.
            System.Threading.Thread.Sleep(500)
            ' The result file's presence is the only success test. If it is missing, nothing is
            ' shown and neither data file is deleted.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set goes to ShowOut. Every other combination
                ' writes the book through gclsOutPut with the same arguments.
                If calType = 1 Then
                    '显示计算书
                    If gblnTable Then
                        '写入word中
                        Call ShowOut(GetProInfo(), "20023", ss)
                    Else
                        '显示计算书
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 605, Me, "")
                    End If
                Else
                    '显示计算书
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 605, Me, "")
                End If

                ' Both the input and the result file are deleted only after the book has been
                ' shown, so the next run starts without either file.
                If Dir(getCFGPath() & "CAL_TKOUJIAN.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_TKOUJIAN.dat")
                End If

                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub
    '显示图片首页---------------------
    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path

        ' app.path may or may not end in a backslash. Both branches give a path ending in the bmp folder.
        If Strings.Right(strPath, 1) = "\" Then

            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"

        End If

        ' Image.FromFile throws if the bitmap is missing, and there is no handler here, so the
        ' exception reaches the Load event.
        PictureEdit1.Image = Image.FromFile(strPath & "16.01.SmallLargeJSJ-1.bmp")

    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Each index maps to a fixed text. Any other index, such as -1 when the selection is
        ' cleared, leaves the text as it is, but the popup still closes.
        Select Case ComboBoxEdit5.SelectedIndex
            Case 0 : PopupContainerEdit1.Text = "0.4"
            Case 1 : PopupContainerEdit1.Text = "0.5"
            Case 2 : PopupContainerEdit1.Text = "1.0"
        End Select
        PopupContainerEdit1.ClosePopup()

    End Sub
    ''' <summary>
    ''' Returns True only if the whole file was written. Each line holds one value passed through
    ''' formatStr with width 15 and "#", in the order JS.exe expects.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any run-time error in the body jumps to L0, which reports it and returns False.
        On Error GoTo L0
        Dim strFilePath, ss As String
        Dim strFileNum As Integer
        strFilePath = getCFGPath()
        ' An empty CFG path means nothing can be written, so the method stops before opening a
        ' file.
        If strFilePath = "" Then '表示不存在计算书输出信息文件;
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' Set before writing; the L0 handler turns it back to False if a write fails.
        SaveDataToFile = True
        strFileNum = FreeFile() '下一个可用的文件号
        ' Output mode creates the file or overwrites an earlier one, so lines from a previous run
        ' never remain.
        FileOpen(strFileNum, strFilePath & "CAL_TKOUJIAN.DAT", OpenMode.Output)
        PrintLine(strFileNum, formatStr("1", 15, "#", True)) '程序类型=1

        ' A constant second line, written whatever the form holds.
        PrintLine(strFileNum, formatStr("1.0", 15, "#", True))

        PrintLine(strFileNum, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True)) '钢管强度折减系数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式钢管类型", "")), 15, "#", True)) '扣件式钢管类型

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式立杆的纵距", "")), 15, "#", True)) '扣件式立杆的纵距

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式立杆的横距", "")), 15, "#", True)) '扣件式立杆的横距

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式步距", "")), 15, "#", True)) '扣件式步距

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手架布置", "")), 15, "#", True)) '扣件式脚手架布置

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式连墙件布置", "")), 15, "#", True)) '扣件式连墙件布置

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#", True)) '扣件式脚手架搭设高度

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式双管的高度", "")), 15, "#", True)) '扣件式双管的高度

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True)) '扣件式小横杆上大横杆根数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式是否计算风载", "")), 15, "#", True)) '扣件式是否计算风载

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式基本风压", "")), 15, "#", True)) '扣件式基本风压

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#", True)) '扣件式地面粗糙度类别

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手架类型", "")), 15, "#", True)) '扣件式脚手架类型

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True)) '扣件式风荷载高度变化系数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#", True)) '扣件式风荷载体型系数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手板类型", "")), 15, "#", True)) '扣件式脚手板类型

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#", True)) '扣件式脚手板自重标准值

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#", True)) '扣件式栏杆档板类型

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True)) '扣件式栏杆脚手板标准值

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#", True)) '扣件式安全网自重标准值

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True)) '扣件式脚手板的铺设层数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#", True)) '扣件式均布荷载标准值

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式同时施工层数", "")), 15, "#", True)) '扣件式同时施工层数

        ' A constant line fixed at "1", placed between the construction-layer count and the
        ' foundation factor.
        PrintLine(strFileNum, formatStr("1", 15, "#", True))

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True)) '扣件式脚手架地基承载力调整系数

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式基础底面面积", "")), 15, "#", True)) '扣件式基础底面面积

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#", True)) '扣件式地基承载力标准值

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式横杆布置", "")), 15, "#", True)) '扣件式横杆布置

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式连墙件类型", "")), 15, "#", True)) '扣件式连墙件类型

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True)) '扣件式内排架距离墙体长度

        PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#", True)) '扣件式双钢管计算方法

        ' A stored value of 2 is written as 3. Any other value is written unchanged, so "1" stays
        ' "1" and "2" becomes "3".
        If Val(getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(strFileNum, formatStr(3, 15, "#", True)) '扣件式钢丝绳卸荷计算
        Else
            PrintLine(strFileNum, formatStr(getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True)) '扣件式钢丝绳卸荷计算
        End If

        ' This field holds a comma-separated list. Its first nine items become nine separate
        ' lines, in list order.
        ss = getdata(FindValue("扣件式荷载计算相关参数", ""))
        PrintLine(strFileNum, formatStr(GetSubStr(ss, 1, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 2, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 3, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 4, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 5, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 6, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 7, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 8, ","), 15, "#", True)) '扣件式荷载计算相关参数

        PrintLine(strFileNum, formatStr(GetSubStr(ss, 9, ","), 15, "#", True)) '扣件式荷载计算相关参数

        FileClose(strFileNum)
        ' Keeps the normal path out of the error handler below.
        Exit Function
L0:
        ' Shows the run-time error text, returns False and closes the file number taken earlier.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(strFileNum)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        ' Only the button at index 1 opens the load-parameter form. Other buttons on the editor do
        ' nothing here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The extra button is hidden on every change and shown again only for index 2. Choosing
        ' index 2 opens the parameter form at once, and the button then lets the user reopen it.
        ComboBoxEdit1.Properties.Buttons.Item(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            ComboBoxEdit1.Properties.Buttons.Item(1).Visible = True
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Cleared before the modal table dialog, so the text changes only if the dialog left a
        ' non-empty gstrReturnVal.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowWord("2002")
    End Sub

    Private Sub SetTips(ByVal strT As String)
        Call WriteTip(strT)
    End Sub
End Class
