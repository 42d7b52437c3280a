' Collects the form's inputs, writes them one per line to a file in the configuration folder, runs
' the external JS.exe engine on it, and produces output only if the engine leaves CAL_XXXX.DAT
' behind. The calculation order is fixed: UpdateData, then SaveDataToFile, then the engine run,
' then output and clean-up of both files. The form shares state with other code through globals:
' glngModSign, glngJSJSign, gstrReturnVal and gblnTable. Combo handlers keep the item list of
' HeZhai_JSJ1.ComboBoxEdit3, and the matching glngJSJSign value, in step with ComboBoxEdit9.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmLanGan
    Inherits BaseForm

    ''' <summary>
    ''' On load the form sets glngModSign to 1. SetCombo then fills the dependent list with the same
    ''' items that ComboBoxEdit9 indexes 0 and 2 produce, so the form opens in that state with
    ''' glngJSJSign 0.
    ''' </summary>
    Private Sub frmKouJianJSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        '加载图片
        loadpic()
        SetCombo()
    End Sub

    '计算
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' strCalpial is never assigned anything but the empty string, so ShowOut always receives
        ' "".
        Dim strContainer, strOut As String
        Dim strCalpial As String
        Dim str As String
        strCalpial = ""
        '获取所有窗体数据
        UpdateData(True, Me)
        gstrReturnVal = ""
        If SaveDataToFile() Then
            ' Removing any old result first means the check after the engine run only succeeds
            ' when this run wrote the file; otherwise a stale result would be reported as new
            ' output.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            str = app.path & "\JS.exe 12"
            ' Window style 2 starts the engine minimized with focus. Wait = True returns once the
            ' engine has finished.
            Shell(str, AppWinStyle.MinimizedFocus, True)
            ' If the engine has not written CAL_XXXX.DAT, the method ends with no output and no
            ' message.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable True goes to ShowOut with the project info and
                ' code "20023". Every other combination calls WriteBook with code 18.
                If calType = 1 Then
                    If gblnTable = True Then
                        strContainer = getProInfo()
                        strOut = "20023"
                        ShowOut(strContainer, strOut, strCalpial)
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                End If
                ' After output, both the input file and the result are deleted so the next run
                ' starts from nothing. The result file was just confirmed to exist, so its Kill is
                ' not guarded.
                If Dir(getCFGPath() & "CAL_TKOUJIAN.dat") <> "" Then Kill(getCFGPath() & "CAL_TKOUJIAN.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' This uses the same writer as Calc but with code 808, and it neither writes the input
        ' file nor runs the engine.
        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub
    '加载脚手架图片
    Private Sub loadpic()
        Dim strBmpPath As String
        strBmpPath = app.path()
        ' The path gets exactly one separator before bmp\, for example "X\" becomes "X\bmp\" and
        ' "X" also becomes "X\bmp\".
        If Strings.Right(strBmpPath, 1) = "\" Then
            strBmpPath = strBmpPath & "bmp\"
        Else
            strBmpPath = strBmpPath & "\bmp\"
        End If
        PictureEdit1.Image = System.Drawing.Image.FromFile(strBmpPath & "koujian.19.1.jpg")
        PictureEdit2.Image = System.Drawing.Image.FromFile(strBmpPath & "koujian.19.2.jpg")
    End Sub
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Indexes 0, 1 and 2 map to the texts "0.4", "0.5" and "1.0". Any other index, including
        ' -1, leaves the text unchanged, but the popup still closes.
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
    '保存数据
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error below jumps to ErrorHandle, which shows the message, returns False and
        ' closes the file number. Calc then skips the engine run entirely.
        On Error GoTo ErrorHandle
        Dim intIndex As Integer
        Dim strPath As String
        Dim strBracketSL As String

        strPath = getCFGPath()

        ' An empty configuration path stops the save before any file is opened.
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation + vbOKOnly, "错误")
            Return False
        End If

        SaveDataToFile = True
        ' FreeFile returns a file number that is not in use, and the same number is closed on both
        ' the normal and the error path.
        intIndex = FreeFile()
        FileOpen(intIndex, strPath & "CAL_TKOUJIAN.DAT", OpenMode.Output)
        ' The file holds no keys, only one value per line, each passed through formatStr with 15
        ' and "#". Line order is therefore the record layout: adding, removing or moving a line
        ' shifts every later field.
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式规范选择", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式结构重要性系数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("钢管强度折减系数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式钢管类型", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式立杆的纵距", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式立杆的横距", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式步距", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手架布置", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式连墙件布置", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式双管的高度", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式是否计算风载", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式基本风压", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手架类型", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手板类型", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式同时施工层数", "")), 15, "#"))
        ' A constant "1" fills this position instead of a form value.
        PrintLine(intIndex, formatStr("1", 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式基础底面面积", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式横杆布置", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式连墙件类型", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#"))
        PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#"))
        ' A stored value of 2 is written as 3. Anything else, including text for which Val gives
        ' 0, is written as stored.
        If Val(Data.getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(intIndex, formatStr(3, 15, "#"))
        Else
            PrintLine(intIndex, formatStr(Data.getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#"))
        End If
        ' A single comma-separated value supplies the last nine lines: parts 1 to 9 taken by
        ' GetSubStr, one per line.
        strBracketSL = Data.getdata(FindValue("扣件式荷载计算相关参数", ""))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 1, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 2, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 3, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 4, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 5, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 6, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 7, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 8, ","), 15, "#"))
        PrintLine(intIndex, formatStr(GetSubStr(strBracketSL, 9, ","), 15, "#"))
        FileClose(intIndex)
        Exit Function
ErrorHandle:
        MsgBox(Err.Description, vbExclamation + vbOKOnly, "错误")
        SaveDataToFile = False
        FileClose(intIndex)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        ' Only the editor button with index 1 opens the parameter dialog; other buttons do nothing
        ' here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Button 1 is hidden on every change and shown again only when index 2 is selected.
        ' Choosing that option also opens the dialog at once.
        CType(ComboBoxEdit1.Properties, Repository.RepositoryItemButtonEdit).Buttons(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            CType(ComboBoxEdit1.Properties, Repository.RepositoryItemButtonEdit).Buttons(1).Visible = True
        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Clearing gstrReturnVal before the modal table dialog keeps a value from an earlier
        ' dialog from being taken. Only a non-empty result replaces the editor text.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ShowWord is called with the fixed code "2002".
        ShowWord("2002")
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' The collection is the live item list of the other control's combo, so clearing it first
        ' stops the lists from piling up on each change.
        Dim MyCollection As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
        MyCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        MyCollection.Clear()
        ' Indexes 0 and 2 share the first list and glngJSJSign 0. Every other index, 1 included,
        ' gets the second list and glngJSJSign 1. Both branches reset the selection to the first
        ' item.
        If Me.ComboBoxEdit9.SelectedIndex = 0 Or Me.ComboBoxEdit9.SelectedIndex = 2 Then
            MyCollection.Add("砌筑工程作业脚手架")
            MyCollection.Add("其他主体结构工程作业脚手架")
            MyCollection.Add("装饰装修作业脚手架")
            MyCollection.Add("防护作业脚手架")
            MyCollection.Add("其他作业脚手架")
            glngJSJSign = 0
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        Else
            MyCollection.Add("装修脚手架")
            MyCollection.Add("混凝土、砌筑结构脚手架")
            MyCollection.Add("轻型钢结构及空间网格结构脚手架")
            MyCollection.Add("普通钢结构脚手架")
            MyCollection.Add("其他用途脚手架")
            glngJSJSign = 1
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        End If
        MyCollection = Nothing
    End Sub

    ''' <summary>
    ''' These items must stay identical to the first branch of ComboBoxEdit9_SelectedIndexChanged,
    ''' since glngJSJSign is set to 0 for both.
    ''' </summary>
    Private Sub SetCombo()
        Dim MyCollection As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
        MyCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        MyCollection.Clear()
        MyCollection.Add("砌筑工程作业脚手架")
        MyCollection.Add("其他主体结构工程作业脚手架")
        MyCollection.Add("装饰装修作业脚手架")
        MyCollection.Add("防护作业脚手架")
        MyCollection.Add("其他作业脚手架")
        HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        glngJSJSign = 0
        MyCollection = Nothing
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        ' The coefficient dialog is opened with argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
