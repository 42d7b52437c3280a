' Writes the scaffold inputs held on the shared g_frmBJLunKouManTang instance to
' CAL_BJLKManTang.DAT under the CFG path, one value per line in a fixed order, and handles this
' form's controls. SaveDataToFile finds each value by its caption through FindValue and getdata,
' so line position is the file's only layout, and inserting or dropping a line shifts every field
' after it. The other handlers open helper dialogs and copy a dialog's gstrReturnVal into a text
' box. They also load the slab drawing, tie TextEdit3 to CheckEdit4, and set the
' PopupContainerEdit2 coefficient from ComboBoxEdit17 and ComboBoxEdit18.
Partial Public Class frmBJLunKouManTang
    Inherits BaseForm

    ''' <summary>
    ''' Returns True once every line is written and the file is closed, and False without opening
    ''' anything when getCFGPath gives an empty string. Any runtime error jumps to errH, which shows
    ''' the message, closes the handle and returns False.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo errH
        Dim FilePath As String
        Dim filGuest As Integer                            '文件号
        ' The file name is appended straight onto this value, so the path must already end with a
        ' separator.
        FilePath = getCFGPath()
        If FilePath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误") '路径错误
            Return False
        End If
        Dim blnOper As Boolean = True
        ' FreeFile supplies an unused file number, and OpenMode.Output creates or overwrites the
        ' file, so each save replaces the previous contents.
        filGuest = FreeFile()
        FileOpen(filGuest, FilePath + "CAL_BJLKManTang.DAT", OpenMode.Output) '打开文件
        ' The first line is always the literal "0". Every line, this one included, goes through
        ' formatStr with the same arguments 15, "#", True.
        PrintLine(filGuest, formatStr("0", 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式结构重要性系数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式钢管强度折减系数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆的横距s")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆的纵距s")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式步距s")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆钢管直径")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆钢管壁厚")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式水平杆钢管直径")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式水平杆钢管壁厚")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆钢管材质")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式水平杆钢管材质")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式自定义架体自重选择")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆每米结构自重标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式脚手架搭设高度")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式立杆计算长度修正系数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式同时施工层数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式脚手板自重标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式栏杆脚手板标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式安全网自重标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式均布荷载标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式脚手板的铺设层数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式是否计算风载")), 15, "#", True))
        ' Val gives 0 for an empty or non-numeric entry as well as for "0". In that case three
        ' fixed values stand in for the pressure and the two coefficients, so the wind part is
        ' three lines either way.
        If Val(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式是否计算风载"))) = 0 Then
            PrintLine(filGuest, formatStr("0.3", 15, "#", True))
            PrintLine(filGuest, formatStr("0.24", 15, "#", True))
            PrintLine(filGuest, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式基本风压")), 15, "#", True))
            PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式风荷载体型系数")), 15, "#", True))
            PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式风荷载高度变化系数")), 15, "#", True))
        End If
        ' The foundation and slab lines are written whatever their on/off flags hold, which keeps
        ' the file length constant.
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("满堂脚手架是否算地基")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式地基承载力标准值")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式基础底面面积")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("盘扣式脚手架地基承载力调整系数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("满堂脚手架是否算楼板")), 15, "#", True))
        ' The steel grade is written one higher than the stored number: a stored 0 becomes "1" and
        ' a stored 2 becomes "3". A non-numeric entry reads as 0 and is written as "1".
        PrintLine(filGuest, formatStr(CStr(Val(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("钢筋级别"))) + 1), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("楼板的混凝土号")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("每标准层施工天数")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("每平方米楼板截面的钢筋面积")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("计算楼板的宽度")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("计算楼板的厚度")), 15, "#", True))
        PrintLine(filGuest, formatStr(g_frmBJLunKouManTang.getdata(g_frmBJLunKouManTang.FindValue("计算楼板的跨度")), 15, "#", True))
        FileClose(filGuest)
        Return blnOper
' Error path, reached through On Error GoTo from any failing statement above.
errH:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        blnOper = False
        FileClose(filGuest)
        Return blnOper
    End Function
    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens the load parameter dialog; other buttons on the combo
        ' do nothing here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim str As String
        str = "木方贴在模板的边为截面宽度!"
        MsgBox(str, MsgBoxStyle.OkOnly, "提示")
    End Sub
    Private Sub ButtonEdit3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Clearing the shared return value first means that if frmTable leaves it empty,
        ' ButtonEdit3 keeps its current text.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit3.Text = gstrReturnVal
    End Sub
    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub
    Private Sub loadpic()
        '进入时加载图片
        Dim strTemp As String
        strTemp = app.path()
        ' Picks the separator style from the application path. For example, "C:\App\" becomes
        ' "C:\App\bmp\SlabPKM.bmp", and a path without a trailing backslash gets "/bmp/" appended.
        ' Image.FromFile throws if the bitmap is missing.
        If Strings.Right(strTemp, 1) = "\" Then
            strTemp = strTemp + "bmp\"
        Else
            strTemp = strTemp + "/bmp/"
        End If
        Me.PictureEdit2.Image = Image.FromFile(strTemp + "SlabPKM.bmp")
    End Sub

    Private Sub setControl()
        ' Hides the checkbox and forces it checked, so the user cannot change its state.
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
    End Sub

    Public Overrides Sub TuoLangMatter()     '托梁构件信息返回
        If gstrReturnVal <> "" Then
        End If
    End Sub

    Public Overrides Sub SecondBeamMatter() '拖梁上的次梁规格
        If gstrReturnVal <> "" Then
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub TextEdit34_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit34.EditValueChanged
    End Sub

    Private Sub Label60_Click(sender As System.Object, e As System.EventArgs) Handles Label60.Click
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs)
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        SetConTrol2()
    End Sub
    Private Sub SetConTrol2()
        ' TextEdit3 accepts input only while CheckEdit4 is checked.
        If CheckEdit4.Checked = True Then
            TextEdit3.Enabled = True
        Else
            TextEdit3.Enabled = False
        End If

    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged '修改于2014.2.20
        ' ComboBoxEdit18 is re-enabled on every change and locked at index 0 only when
        ' ComboBoxEdit17 is at index 2. Setting its index can raise its own changed event, which
        ' also calls GetXisu_JSJ, and the call below recomputes the coefficient after the lock in
        ' any case.
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' The coefficient comes from both selections. Index 0 gives "0.8" when ComboBoxEdit18 is at
    ''' index 0 and "0.4" otherwise, index 1 gives "0.9" or "0.5", and index 2 always gives "1.0".
    ''' For example, 1 and 1 yields "0.5". Any other index, such as -1 with nothing selected, leaves
    ''' the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ() '添加于2014.2.20
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0 '履带式起重机
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.8"
                Else
                    PopupContainerEdit2.Text = "0.4"
                End If
            Case 1 '轮胎式起重机
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.9"
                Else
                    PopupContainerEdit2.Text = "0.5"
                End If
            Case 2 '塔式起重机
                PopupContainerEdit2.Text = "1.0"
        End Select
        ' Closes the dropdown after the value is set, whichever branch ran.
        PopupContainerEdit2.ClosePopup()
    End Sub
End Class
