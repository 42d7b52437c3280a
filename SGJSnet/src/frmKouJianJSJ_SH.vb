' Collects scaffold parameters on a form, hands them to an external calculation engine through
' files, and turns the engine's result into output. Loading sets a shared global flag and fills
' three picture boxes from the bmp folder. Calc first refreshes the form's data with UpdateData,
' then has SaveDataToFile write CAL_TKOUJIAN.DAT, runs JS.exe and waits for it, and only produces
' output when CAL_XXXX.DAT exists afterwards. The remaining handlers fill or open helper editors
' whose values later reach SaveDataToFile through FindValue.
Partial Public Class frmKouJianJSJ_SH
    Private Sub frmKouJianJSJ_SH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        Call loadpic()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strReturn As String = ""
        UpdateData(True, Me)
        gstrReturnVal = ""
        If SaveDataToFile() Then
            ' Removes any earlier result first, so the existence check after the engine run can
            ' only see a file written by this run.
            If Dir(getCFGPath() + "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            Dim StrName1 As String
            ' The engine is started from the application folder with 12 as its only command-line
            ' argument.
            StrName1 = app.path() & "\JS.exe 12"
            Shell(StrName1, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for the engine. If the result file is not there by then, no report or
            ' table is produced.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() + "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then
                ' calType 1 with gblnTable set goes to ShowOut with the project info and code
                ' "20023". calType 1 without gblnTable, and every other calType, goes to the same
                ' WriteBook call with 601.
                If calType = 1 Then
                    If gblnTable Then
                        Dim ProInfo As String
                        ProInfo = GetProInfo()
                        Call ShowOut(ProInfo, "20023", strReturn)
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 601, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 601, Me, "")
                End If
                ' Both exchange files are deleted only on this branch. If the engine left no
                ' result, the input file written by SaveDataToFile stays on disk.
                If Dir(getCFGPath() & "CAL_TKOUJIAN.dat", FileAttribute.Normal) <> "" Then Kill(getCFGPath() & "CAL_TKOUJIAN.dat")
                Kill(getCFGPath() + "CAL_XXXX.DAT")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Maps the selected index to a fixed text, for example index 1 gives "0.5". Any other index
    ''' leaves the text unchanged, but the popup is closed in every case.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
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
    ''' Image.FromFile throws if a bitmap is missing, and the exception is not caught here, so it
    ''' reaches the Load handler.
    ''' </summary>
    Private Sub loadpic()
        Dim PicPath As String
        PicPath = app.path()
        ' When the application path already ends in a backslash, only the folder name and a
        ' trailing backslash are added, for example "C:\App\" becomes "C:\App\bmp\".
        If Strings.Right(PicPath, 1) = "\" Then
            PicPath = PicPath & "bmp\"
        Else
            PicPath = PicPath & "/bmp/"
        End If

        Me.PictureEdit1.Image = Image.FromFile(PicPath & "JSJ_SH_106.bmp")
        Me.PictureEdit2.Image = Image.FromFile(PicPath & "JSJ_SH_206.bmp")
        Me.PictureEdit3.Image = Image.FromFile(PicPath & "16.05.lian-1.bmp")
    End Sub
    
    ''' <summary>
    ''' Returns False with a message when no config path is found, and also on any runtime error,
    ''' because On Error jumps to ErrHandle. Otherwise it returns True. Each PrintLine writes one
    ''' value per line, so the order of these lines fixes each value's position in the file.
    ''' Inserting, removing or reordering a line shifts every value after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrHandle
        Dim strPath As String
        strPath = getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' Set before any writing, so the normal Exit Function below returns True.
        SaveDataToFile = True
        Dim FileIndex As Integer
        Dim strTmp As String
        FileIndex = FreeFile()
        FileOpen(FileIndex, strPath & "CAL_TKOUJIAN.DAT", OpenMode.Output)
        ' Positions 1, 2, 9 and 27 hold literals ("1", "1.0", "0", "1") rather than form values.
        PrintLine(FileIndex, formatStr("1", 15, "#", True))
        PrintLine(FileIndex, formatStr("1.0", 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式钢管类型", "")), 15, "#", True)) '钢管类型
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式立杆的纵距", "")), 15, "#", True))  '立杆的纵距
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式立杆的横距", "")), 15, "#", True))  '立杆的横距
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式步距", "")), 15, "#", True))  '步距
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手架布置", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr("0", 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式双管的高度", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式是否计算风载", "")), 15, "#", True)) '是否考虑风荷载
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式基本风压", "")), 15, "#", True)) '基本风压
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#", True))  '地面粗糙度类别
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手架类型", "")), 15, "#", True)) '脚手架的构造类型
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True))  '风荷载高度变化系数
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#", True)) '风荷载体型系数
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手板类型", "")), 15, "#", True)) '脚手板类型
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#", True))  '脚手板自重标准值
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#", True))  '栏杆、挡脚板类型
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#", True)) '安全设施与安全网自重标准值
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True)) '计算铺板层数
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#", True)) '均布荷载标准值
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式同时施工层数", "")), 15, "#", True)) '同时施工层数
        PrintLine(FileIndex, formatStr("1", 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True)) '地基承载力降低系数
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式基础底面面积", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式横杆布置", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式连墙件类型", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True))
        PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#", True))
        ' A stored value of 2 is written as 3, and any other value is written unchanged, for
        ' example "1" stays "1".
        If Val(getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(FileIndex, formatStr(3, 15, "#", True))
        Else
            PrintLine(FileIndex, formatStr(getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True))
        End If
        '扣件式荷载计算相关信息
        strTmp = getdata(FindValue("扣件式荷载计算相关参数", ""))

        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 1, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 2, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 3, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 4, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 5, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 6, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 7, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 8, ","), 15, "#", True))
        PrintLine(FileIndex, formatStr(GetSubStr(strTmp, 9, ","), 15, "#", True))

        FileClose(FileIndex)
        Exit Function
' Shows the error text, makes the function return False and closes the file, so Calc skips the
' engine run.
ErrHandle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(FileIndex)
        Exit Function
    End Function
    ''' <summary>
    ''' Only the second button (index 1) reopens the load-parameter dialog. Other buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    ''' <summary>
    ''' The extra button is hidden on every change. Choosing index 2 opens the dialog immediately
    ''' and then shows the button, so the dialog can be reopened later through ButtonClick.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ComboBoxEdit1.Properties.Buttons(1).Visible = False
        If (Me.ComboBoxEdit1.SelectedIndex = 2) Then
            frmHeZaiParam.ShowMe()
            ComboBoxEdit1.Properties.Buttons(1).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The global is cleared before the modal table opens, so an empty value afterwards means
    ''' nothing was picked and the current text is kept.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If Not gstrReturnVal = "" Then Me.ButtonEdit1.Text = gstrReturnVal
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Call ShowWord("2002")
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub
End Class
