' Validates the slab inputs, keeps some controls in step with combo selections, and writes a slab
' formwork support calculation's inputs to CAL_TPANKOUZCJ.DAT in the configuration folder.
' SaveDataToFile looks up each setting by its label with FindValue and getdata. It pads each value
' through formatStr to 15 characters filled with '#' and writes it as one line. The line order is
' the file's layout, so MainBeam and SecondBeam must write their lines between the panel and slab
' blocks on the same open handle.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmPanKouZCJ
    Inherits BaseForm

    ''' <summary>
    ''' Runs both checks even after the first fails, so every failed rule shows its own message and
    ''' focus ends on the last failing control.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        Dim rtn As Boolean = True

        ' Val turns non-numeric text into 0, so blank or invalid text fails this check. For
        ' example, "1.5" fails and "2" passes.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！") : FLDays.Focus() : rtn = False
        End If
        ' Equal lengths pass, so only a short side strictly longer than the long side is rejected.
        If (Val(FLWidthRatio.Text) > Val(FLLength.Text)) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！") : FLWidthRatio.Focus() : rtn = False
        End If

        SlabCheckData = rtn
    End Function

    ''' <summary>
    ''' Copies a preset value for the chosen index into the popup editor. Any other index, including
    ''' -1 for no selection, leaves its text as it was, but the popup still closes.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                PopupContainerEdit3.Text = "0.4"
            Case 1
                PopupContainerEdit3.Text = "0.5"
            Case 2
                PopupContainerEdit3.Text = "1.0"
            Case Else
        End Select
        PopupContainerEdit3.ClosePopup()
    End Sub

    ''' <summary>
    ''' Only index 1 disables the four edits. Every other index, including -1, enables them.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0
                TextEdit25.Enabled = True
                TextEdit26.Enabled = True
                TextEdit27.Enabled = True
                TextEdit28.Enabled = True
            Case 1
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
            Case Else
                TextEdit25.Enabled = True
                TextEdit26.Enabled = True
                TextEdit27.Enabled = True
                TextEdit28.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Returns False when no configuration path is found or any write raises an error. Otherwise it
    ''' returns True after the whole file has been written and closed.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo err_Renamed

        Dim path As String
        Dim fn As Integer
        ' The file name is appended directly to this path, so the path is used as a folder prefix
        ' that already ends in a separator.
        path = getCFGPath()
        If path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        ' Set before writing so that success is the default. The error handler is the only later
        ' place that sets it back to False.
        SaveDataToFile = True

        fn = FreeFile()

        ' Output mode creates the file or overwrites it, so every save replaces the whole previous
        ' content.
        FileOpen(fn, path & "CAL_TPANKOUZCJ.DAT", OpenMode.Output)

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式规范选择")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式结构重要性系数")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式支架跨数")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度")), 15, "#", True))

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式堆放荷载")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式钢管强度折减系数2")), 15, "#", True))

        ' The setting holds a list index, not a length. The index is turned into a spacing: 2
        ' gives 1.2, while anything above 5, negative or fractional falls to 2.4. Blank text gives
        ' Val 0, which becomes 0.6.
        Select Case Val(getdata(FindValue("盘扣式横向间距与排距2")))
            Case 0
                PrintLine(fn, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(fn, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(fn, formatStr(1.2, 15, "#", True))
            Case 3
                PrintLine(fn, formatStr(1.5, 15, "#", True))
            Case 4
                PrintLine(fn, formatStr(1.8, 15, "#", True))
            Case 5
                PrintLine(fn, formatStr(2.1, 15, "#", True))
            Case Else
                PrintLine(fn, formatStr(2.4, 15, "#", True))
        End Select

        ' Uses the same index-to-length table as the spacing above.
        Select Case Val(getdata(FindValue("盘扣式立柱纵向间距2")))
            Case 0
                PrintLine(fn, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(fn, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(fn, formatStr(1.2, 15, "#", True))
            Case 3
                PrintLine(fn, formatStr(1.5, 15, "#", True))
            Case 4
                PrintLine(fn, formatStr(1.8, 15, "#", True))
            Case 5
                PrintLine(fn, formatStr(2.1, 15, "#", True))
            Case Else
                PrintLine(fn, formatStr(2.4, 15, "#", True))
        End Select

        ' The step table has ten entries. For example, index 6 writes 2.0, and any index that is
        ' not 0 to 8 writes 3.0.
        Select Case Val(getdata(FindValue("盘扣式脚手架步距2")))
            Case 0
                PrintLine(fn, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(fn, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(fn, formatStr(1.0, 15, "#", True))
            Case 3
                PrintLine(fn, formatStr(1.2, 15, "#", True))
            Case 4
                PrintLine(fn, formatStr(1.5, 15, "#", True))
            Case 5
                PrintLine(fn, formatStr(1.8, 15, "#", True))
            Case 6
                PrintLine(fn, formatStr(2.0, 15, "#", True))
            Case 7
                PrintLine(fn, formatStr(2.4, 15, "#", True))
            Case 8
                PrintLine(fn, formatStr(2.5, 15, "#", True))
            Case Else
                PrintLine(fn, formatStr(3.0, 15, "#", True))
        End Select

        ' The top step uses the same ten-entry table as the regular step.
        Select Case Val(getdata(FindValue("盘扣式脚手架顶层步距2")))
            Case 0
                PrintLine(fn, formatStr(0.6, 15, "#", True))
            Case 1
                PrintLine(fn, formatStr(0.9, 15, "#", True))
            Case 2
                PrintLine(fn, formatStr(1.0, 15, "#", True))
            Case 3
                PrintLine(fn, formatStr(1.2, 15, "#", True))
            Case 4
                PrintLine(fn, formatStr(1.5, 15, "#", True))
            Case 5
                PrintLine(fn, formatStr(1.8, 15, "#", True))
            Case 6
                PrintLine(fn, formatStr(2.0, 15, "#", True))
            Case 7
                PrintLine(fn, formatStr(2.4, 15, "#", True))
            Case 8
                PrintLine(fn, formatStr(2.5, 15, "#", True))
            Case Else
                PrintLine(fn, formatStr(3.0, 15, "#", True))
        End Select

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管直径2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管材质2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管直径2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管材质2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架搭设高度2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架搭设宽度2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("是否计算风载2")), 15, "#", True))

        ' When the wind pressure label lookup yields -1, three fixed default lines are written.
        ' This keeps the file's line count and positions unchanged.
        If FindValue("基本风压2") = -1 Then
            PrintLine(fn, formatStr("0.3", 15, "#", True))
            PrintLine(fn, formatStr("0.24", 15, "#", True))
            PrintLine(fn, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("基本风压2")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载体型系数2")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载高度变化系数2")), 15, "#", True))
        End If

        PrintLine(fn, formatStr(getdata(FindValue("支架是否算地基2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("支架地基承载力标准值2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("支架基础底面面积2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("支架脚手架地基承载力调整系数2")), 15, "#", True))

        ' A default of "1" is written when the lookup yields -1, so the line is always present.
        If FindValue("盘扣式面板计算方法2") <> -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板计算方法2")), 15, "#", True))
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If

        ' A default of "1" is written here too, keeping this line present.
        If FindValue("盘扣式木方计算方法2") <> -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方计算方法2")), 15, "#", True))
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆伸出长度2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆计算长度修正系数")), 15, "#", True))
        ' These two fixed lines are written as literals already in the 15-character '#'-filled
        ' layout.
        PrintLine(fn, "1.00###########")
        PrintLine(fn, "1.00###########")

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方的间隔距离2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板计算宽度2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式模板自重2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式混凝土和钢筋自重2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式楼板现浇厚度2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式倾倒混凝土的荷载标准值2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式施工均布荷载标准值2")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板厚度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板剪切强度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板抗弯强度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板弹性模量")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方剪切强度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方抗弯强度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方弹性模量")), 15, "#", True))

        '文件代码已经移到函数中
        MainBeam(fn)
        ' Continues writing on the same handle right after MainBeam's lines, so both calls must
        ' stay here and in this order.
        SecondBeam(fn)

        PrintLine(fn, formatStr(getdata(FindValue("支架是否算楼板")), 15, "#", True))
        ' The stored value is a zero-based index, and the file expects it one higher. For example,
        ' index 0 is written as 1.
        PrintLine(fn, formatStr(Val(getdata(FindValue("钢筋级别"))) + 1, 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("楼板的混凝土号")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("每标准层施工天数")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的宽度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的厚度")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的跨度")), 15, "#", True))

        ' Closing flushes the written lines to disk before the function returns True.
        FileClose(fn)

        Exit Function
' Reached from any runtime error after On Error. It reports the message, marks the save as failed
' and closes the handle so the file is not left open.
err_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(fn)
    End Function

    '挂荷载
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens the parameter window. Other buttons on the editor do
        ' nothing here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If


    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Reminds the user which side of the timber member is taken as the section width.
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Cleared before the dialog opens, so a dialog that closes without setting a value leaves
        ' the editor text unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If

    End Sub

    Private Sub SetTips(ByVal strT As String)
        ' Passes the text straight on to WriteTip.
        WriteTip(strT)

    End Sub

    ''' <summary>
    ''' Builds the image folder path from the application path. If the path already ends in a
    ''' backslash, only "bmp\" is added. Otherwise "/bmp/" is added with its own leading separator.
    ''' </summary>
    Private Sub loadpic()
        Dim appath As String
        appath = app.path
        If VB.Right(appath, 1) = "\" Then
            appath = appath & "bmp\"
        Else
            appath = appath & "/bmp/"
        End If

        ' FromFile raises an exception if the bitmap is missing or unreadable.
        PictureEdit1.Image = System.Drawing.Bitmap.FromFile(appath & "SlabPK.bmp")
    End Sub

    Private Sub setControl()
        ' Shows the check box inside the embedded wind settings control.
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

End Class
