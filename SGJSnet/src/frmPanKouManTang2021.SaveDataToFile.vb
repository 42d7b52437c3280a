' Writes the disc-buckle full-hall scaffold parameters to a fixed-format data file in the CFG
' folder, and wires up several form controls. SaveDataToFile reads each value through FindValue
' and getdata, pads it to 15 characters with formatStr, and writes one value per line. Whatever
' reads CAL_TPanKouManTang.DAT relies on that exact line order and count. The ComboBoxEdit20 and
' ComboBoxEdit19 selections set the coefficient shown in PopupContainerEdit2, and CheckEdit4
' toggles TextEdit3. The shared gstrReturnVal passes a selection back from frmTable into
' ButtonEdit3.
Partial Public Class frmPanKouManTang2021
    Inherits BaseForm

    ''' <summary>
    ''' Returns True once every line is written. An empty CFG path returns False before any file is
    ''' opened. Any runtime error jumps to ErrHandle, which shows the error text, closes the file
    ''' number and returns False.
    ''' </summary>
    Friend Shared Function SaveDataToFile() As Boolean
        On Error GoTo ErrHandle

        Dim i As Integer
        Dim strOutPath As String
        strOutPath = getCFGPath()

        ' An empty path means the CFG setup was not found, so the function stops before taking a
        ' file number.
        If strOutPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        '计算参数文件
        SaveDataToFile = True
        ' FreeFile gives an unused file number, which is kept in i so both the normal path and
        ' ErrHandle close the same handle.
        i = FreeFile()
        ' Output mode replaces any existing file, so each save rewrites the whole parameter set.
        FileOpen(i, strOutPath + "CAL_TPanKouManTang.DAT", OpenMode.Output)

        '03 规范,1为2008,2为2011,3为2021
        PrintLine(i, formatStr(getdata(FindValue("盘扣式规范选择", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式结构重要性系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式承载力设计值调整系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式钢管强度折减系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆的横距s", "")), 15, "#", True))           'CNumDTParam.S1
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆的纵距s", "")), 15, "#", True))           'cnumdtparam.S2
        PrintLine(i, formatStr(getdata(FindValue("盘扣式步距s", "")), 15, "#", True))                 'cnumdtparam.h
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管直径", "")), 15, "#", True))         'cnumdtparam.t1
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚", "")), 15, "#", True))         'cnumdtparam.t2
        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管直径", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管材质", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管材质", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式自定义架体自重选择", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆每米结构自重标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式脚手架搭设高度", "")), 15, "#", True))         'cnumdtparam.moreH
        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆计算长度修正系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式同时施工层数", "")), 15, "#", True))           'cnumdtparam.k
        PrintLine(i, formatStr(getdata(FindValue("盘扣式脚手板自重标准值", "")), 15, "#", True))      'cnumdtparam.a1*cnumdtparam.k*(cnumdtparam.S2+0.6)/cnumdtparam.S2
        PrintLine(i, formatStr(getdata(FindValue("盘扣式栏杆脚手板标准值", "")), 15, "#", True))       'cnumdtparam.a2*(cnumdtparam.S2+0.6)/cnumdtparam.S2
        PrintLine(i, formatStr(getdata(FindValue("盘扣式安全网自重标准值", "")), 15, "#", True))       'cnumdtparam.a3*cnumdtparam.S2*cnumdtparam.h/(cnumdtparam.S2*(cnumdtparam.S1+0.4))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式均布荷载标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式是否计算风载", "")), 15, "#", True))
        ' When the wind flag is 0, three fixed values take the place of basic wind pressure, shape
        ' coefficient and height coefficient. This keeps every later line at the same position
        ' whichever branch runs.
        If getdata(FindValue("盘扣式是否计算风载", "")) = 0 Then
            PrintLine(i, formatStr("0.3", 15, "#", True))
            PrintLine(i, formatStr("0.24", 15, "#", True))
            PrintLine(i, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("盘扣式基本风压", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("盘扣式风荷载体型系数", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("盘扣式风荷载高度变化系数", "")), 15, "#", True))
        End If
        PrintLine(i, formatStr(getdata(FindValue("满堂脚手架是否算地基", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式地基承载力标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("盘扣式基础底面面积", "")), 15, "#", True))           'cnumdtparam.Aa
        PrintLine(i, formatStr(getdata(FindValue("盘扣式脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("满堂脚手架是否算楼板", "")), 15, "#", True))
        ' The stored rebar grade is written plus one, so a stored 0 becomes 1. Val turns empty or
        ' non-numeric text into 0, so such input is also written as 1.
        PrintLine(i, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True))        'PanKouBLDParam.Lj
        PrintLine(i, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))                  'PanKouBLDParam.Hx
        PrintLine(i, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))          'PanKouBLDParam.AS
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))                  'PanKouBLDParam.B
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))                  'PanKouBLDParam.T
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))                  'PanKouBLDParam.L
        ' Closing here flushes the file before Exit Function skips the error handler.
        FileClose(i)
        Exit Function
ErrHandle:
        MsgBox(ErrorToString(), MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' Closing in the handler releases the file number even when a write fails partway, though
        ' the file may then hold only some lines.
        FileClose(i)
        Exit Function
    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens the load-parameter form; clicks on other buttons do
        ' nothing.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub


    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Clearing the shared value before the modal dialog means a value left from an earlier
        ' dialog is not taken as a new choice. If it is still empty after the dialog closes, the
        ' text stays unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)

        If gstrReturnVal <> "" Then
            With ButtonEdit3
                .Text = gstrReturnVal
            End With
        End If
    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub
    Private Sub loadpic()
        Dim myS As String
        myS = app.path
        ' If app.path ends in a backslash, "bmp\" is appended; otherwise "/bmp/" is appended. For
        ' example, "C:\App" becomes "C:\App/bmp/".
        If Strings.Right(myS, 1) = "\" Then
            myS = myS + "bmp\"
        Else
            myS = myS + "/bmp/"
        End If

        ' Image.FromFile throws if the bitmap is missing, and this method has no handler for that.
        PictureEdit2.Image = Image.FromFile(myS + "SlabPKM.bmp")

    End Sub

    Private Sub setControl()

        ' The embedded wind control's check box is hidden and forced on, so the user cannot switch
        ' it off.
        With Wind_JSJ1
            .CheckEdit1.Visible = False
            .CheckEdit1.Checked = True
        End With
    End Sub

    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then

        End If

    End Sub
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then

        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub TextEdit34_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit34.EditValueChanged
    End Sub

    Private Sub Label60_Click(sender As Object, e As EventArgs) Handles Label60.Click

    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit4.CheckedChanged
        SetConTrol2()
    End Sub
    Private Sub SetConTrol2()
        ' TextEdit3 is editable only while CheckEdit4 is ticked, so both controls stay in step on
        ' every change.
        If CheckEdit4.Checked Then
            TextEdit3.Enabled = True
        Else
            TextEdit3.Enabled = False
        End If
    End Sub

    Private Sub ComboBoxEdit20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit20.SelectedIndexChanged
        ComboBoxEdit19.Enabled = True
        If ComboBoxEdit20.SelectedIndex = 2 Then
            ComboBoxEdit19.SelectedIndex = 0
            ComboBoxEdit19.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit19.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    Private Sub GetXisu_JSJ()

        ' Index 0 gives 0.8 or 0.4, and index 1 gives 0.9 or 0.5, depending on whether the second
        ' combo box is at index 0. Index 2 gives 1.0 regardless. Any other index, such as -1,
        ' leaves the text as it was, but the popup still closes.
        Select Case ComboBoxEdit20.SelectedIndex
            Case 0
                If ComboBoxEdit19.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.8"
                Else
                    PopupContainerEdit2.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit19.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.9"
                Else
                    PopupContainerEdit2.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit2.Text = "1.0"
        End Select
        PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub TextEdit36_Leave(sender As Object, e As EventArgs) Handles TextEdit36.Leave
        ' Val turns empty or non-numeric text into 0, so such input also triggers the warning. For
        ' example, "0.95" is rejected and "1" is accepted. Focus returns to the box, but the value
        ' is not reset.
        If Val(TextEdit36.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit36.Focus()
        End If
    End Sub
End Class
