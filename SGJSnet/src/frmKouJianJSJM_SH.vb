' Form code for a scaffolding calculation screen that loads a diagram image, fills editors from
' dropdown choices and helper dialogs, and writes the form's parameters to a data file. On load it
' sets the global glngModSign and then loads the bitmap. SaveDataToFile reads each value from the
' shared Data store by key and writes it to CAL_TKOUJIAN.DAT in the CFG folder, one padded field
' per line, in a fixed order. A few fields are adjusted before writing: one slot is a constant,
' one value is remapped, and a comma list is split into nine lines.
Partial Public Class frmKouJianJSJM_SH
    Private Sub frmKouJianJSJM_SH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set each time the form loads, before the image is read.
        glngModSign = 1
        loadpic()
    End Sub


    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strLeftName As String = "", strRightName As String = ""
        MsgBox("计算书未编制完，进行中.......")
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 0 gives 0.4, 1 gives 0.5 and 2 gives 1.0; any other index leaves the text
        ' unchanged, but the popup still closes.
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

    Private Sub loadpic()
        Dim strpath As String
        strpath = app.path
        ' Both "C:\App" and "C:\App\" become "C:\App\bmp\", so exactly one separator comes before
        ' the folder name.
        If Strings.Right(strpath, 1) = "\" Then
            strpath = strpath + "bmp\"
        Else
            strpath = strpath + "\bmp\"
        End If
        ' Image.FromFile throws if the bitmap is missing, and nothing here catches it, so the load
        ' handler fails.
        PictureEdit1.Image = System.Drawing.Image.FromFile(strpath + "JSJ_SH_107.bmp")
    End Sub
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error below jumps to the handler, which shows the error text, returns False
        ' and closes the file number.
        On Error GoTo Err

        Dim Path As String
        Dim nFile As Integer
        Dim sTemp, STR1 As String

        Path = getCFGPath()
        ' With no CFG path the function returns False before any file is opened.
        If Path = "" Then
            MsgBox("计算错误，请先安装CFG!", vbOKOnly + vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        ' The result stays True unless the error handler runs.
        SaveDataToFile = True
        nFile = FreeFile()
        ' OpenMode.Output creates or truncates the file, so each save replaces the previous
        ' contents completely.
        FileOpen(nFile, Path & "CAL_TKOUJIAN.DAT", OpenMode.Output)

        ' Each line looks up a value by its key through FindValue and getdata, then pads it with
        ' formatStr to width 15 using "#". The line order is the file layout, so inserting or
        ' moving a line shifts every later field.
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式钢管类型", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式立杆的纵距", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式立杆的横距", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式步距", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手架布置", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式连墙件布置", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手架搭设高度", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式双管的高度", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式是否计算风载", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式基本风压", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式地面粗糙度类别", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手架类型", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式风荷载体型系数", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手板类型", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手板自重标准值", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式栏杆档板类型", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True))  '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式安全网自重标准值", "")), 15, "#", True))  '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True))  '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式均布荷载标准值", "")), 15, "#", True))   '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式同时施工层数", "")), 15, "#", True))  '15
        ' A fixed "1" fills this slot between the concurrent-layers value and the bearing-capacity
        ' factor instead of a stored value.
        PrintLine(nFile, formatStr("1", 15, "#", True))
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True))  '15 
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式基础底面面积", "")), 15, "#", True))  '15 
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式地基承载力标准值", "")), 15, "#", True))  '15 
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式横杆布置", "")), 15, "#", True))  '15 
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式连墙件类型", "")), 15, "#", True))  '15 
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True))  '15
        PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式双钢管计算方法", "")), 15, "#", True))  '15
        ' A stored value that Val reads as 2 is written as 3. For example, "2" becomes "3", while
        ' "1" or any non-numeric text is written unchanged.
        If Val(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(nFile, formatStr(CStr(3), 15, "#", True))  '15
        Else
            PrintLine(nFile, formatStr(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True))  '15
        End If

        ' The stored value is a comma-separated list, and its first nine parts are written by
        ' position on nine separate lines.
        STR1 = Data.getdata(Data.FindValue("扣件式荷载计算相关参数", ""))
        PrintLine(nFile, formatStr(GetSubStr(STR1, 1, ","), 15, "#", True))   '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 2, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 3, ","), 15, "#", True))   '15 
        PrintLine(nFile, formatStr(GetSubStr(STR1, 4, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 5, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 6, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 7, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 8, ","), 15, "#", True))  '15
        PrintLine(nFile, formatStr(GetSubStr(STR1, 9, ","), 15, "#", True))  '15

        FileClose(nFile)

        Exit Function
Err:
        MsgBox(Err.Description, vbOKOnly + vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(nFile)

    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Button 1 is hidden unless index 2 is chosen. Choosing index 2 opens the parameter form
        ' at once and shows the button, so ButtonClick can reopen the form later.
        ComboBoxEdit1.Properties.Buttons(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            ComboBoxEdit1.Properties.Buttons(1).Visible = True
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' The global is cleared before the modal dialog so an old result is never copied. Only a
        ' non-empty return replaces the editor text, so closing the dialog without a choice keeps
        ' the current text.
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowWord("2002")
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

End Class
