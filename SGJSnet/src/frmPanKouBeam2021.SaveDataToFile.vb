' Writes the beam formwork support settings to a fixed-order data file in the CFG directory, and
' drives the part of the form that chooses how beam-bottom supports are laid out. SaveDataToFile
' looks up each setting with FindValue and getdata and prints one value per line. MainBeam and
' SecondBeam write their blocks between these lines, so a value's position in the file depends on
' the order of every call. setControl enables controls according to ComboBoxEdit2's index. The
' ButtonEdit7 handler fills mstrParam and mstrDis, and SaveDataToFile later writes mstrDis.
' Dialogs and popups hand back results through the shared gstrReturnVal, which each handler clears
' after use.
Partial Public Class frmPanKouBeam2021
    Inherits BaseForm

    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to LL, which shows the error text, closes the file
        ' number and returns False.
        On Error GoTo LL
        Dim Bresult As Boolean
        Dim FN As Integer


        Dim path As String                    '存放软件主目录，例如C:\mgb\pmcad
        Dim d1 As Single
        Dim d2 As Single
        Dim datStr As String
        path = getCFGPath()
        ' An empty CFG path stops the save before any file is opened, so no partial file is
        ' created.
        If path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")

            Return False
        End If
        Bresult = True
        FN = FreeFile()

        ' Output mode replaces any existing file, and each following PrintLine adds exactly one
        ' line.
        FileOpen(FN, path + "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)
        PrintLine(FN, getdata(FindValue("盘扣式规范选择", "")))
        PrintLine(FN, getdata(FindValue("盘扣式结构重要性系数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆钢管材质", "")))
        PrintLine(FN, getdata(FindValue("盘扣式横杆钢管材质", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆钢管外径", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        PrintLine(FN, getdata(FindValue("盘扣式横杆钢管外径", "")))
        PrintLine(FN, getdata(FindValue("盘扣式横杆钢管壁厚", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆计算长度修正系数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆顶层步距修正系数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式双槽钢托梁型号1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁两侧立杆间距", "")))
        PrintLine(FN, getdata(FindValue("盘扣式双槽钢上顶托间距", "")))
        PrintLine(FN, getdata(FindValue("盘扣式支架跨数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式堆放荷载", "")))
        PrintLine(FN, getdata(FindValue("盘扣式钢管强度折减系数1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁底支撑木方间距1", "")))
        ' The layout option index is written with 7 added, so a stored 2 becomes 9 and non-numeric
        ' text (Val gives 0) becomes 7; ButtonEdit7_ButtonClick uses the same offset.
        PrintLine(FN, CDbl(Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7))
        PrintLine(FN, getdata(FindValue("盘扣式脚手架步距1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式脚手架顶层步距1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆伸出长度1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式模板自重1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁载面宽度1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁载面高度1", "")))
        ' A constant 0 is written here whatever the input, which keeps the following lines in
        ' their positions.
        PrintLine(FN, "0")
        PrintLine(FN, getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式立杆钢管类型1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式横杆钢管类型1", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁底承重立杆根数", "")))
        PrintLine(FN, getdata(FindValue("盘扣式面板厚度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式面板剪切强度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式面板抗弯强度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式面板弹性模量", "")))
        PrintLine(FN, getdata(FindValue("盘扣式木方剪切强度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式木方抗弯强度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式木方弹性模量", "")))

        '主梁2020
        MainBeam(FN, False)
        ' Options 0 and 1 take the spacing string from mstrDis, which the spacing dialog sets, and
        ' write 0 when spacing is left to automatic adjustment and 1 otherwise.
        If CDbl(Val(getdata(FindValue("梁底是否增加承重立杆2", "")))) = 0 Or CDbl(Val(getdata(FindValue("梁底是否增加承重立杆2", "")))) = 1 Then
            datStr = mstrDis
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(FN, "0")
            Else
                PrintLine(FN, "1")
            End If


        ElseIf CDbl(Val(getdata(FindValue("梁底是否增加承重立杆2", "")))) = 2 Or CDbl(Val(getdata(FindValue("梁底是否增加承重立杆2", "")))) = 3 Then
            '2020七步法-盘扣产品-梁底增加承重杆（新增选项）- 根据龙骨长度确定承重龙骨数量以及布置
            d1 = CSng(Val(getdata(FindValue("盘扣式梁底支撑龙骨长度", ""))) * 1000)
            ' Both lengths are converted from metres to millimetres: a keel length of 1.2 and
            ' top-bracket spacing of 0.6 give d1 = 1200 and d2 = 600, so datStr becomes "300,600",
            ' the side gap followed by the spacing.
            d2 = CSng(Val(getdata(FindValue("盘扣式双槽钢上顶托间距", ""))) * 1000)
            datStr = (d1 - d2) / 2 & "," & d2
            PrintLine(FN, "1")
        Else
            ' Any option other than 0 to 3 is handled like options 0 and 1.
            datStr = mstrDis
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(FN, "0")
            Else
                PrintLine(FN, "1")
            End If
        End If


        PrintLine(FN, getdata(FindValue("盘扣式梁底次龙骨根数", "")))
        ' Whichever branch ran above supplies this spacing line, right after the secondary keel
        ' count.
        PrintLine(FN, datStr)

        PrintLine(FN, getdata(FindValue("盘扣式梁模板支架楼板荷载计算方式", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))
        PrintLine(FN, getdata(FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(FN, "0")

        ' A result of -1 from FindValue means the setting is absent, so a default of 1 is written
        ' and the line count stays the same.
        If FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(FN, getdata(FindValue("盘扣式木方计算方法2", "")))
        Else
            PrintLine(FN, "1")
        End If

        '2020七步法-盘扣产品-增加风载荷选项
        If FindValue("盘扣式基本风压", "") = -1 Then
            PrintLine(FN, "1")
            PrintLine(FN, "0.2")
            PrintLine(FN, "0.24")
            PrintLine(FN, "1.2")
        Else
            PrintLine(FN, getdata(FindValue("盘扣式是否计算风载", "")))
            PrintLine(FN, getdata(FindValue("盘扣式基本风压", "")))
            PrintLine(FN, getdata(FindValue("盘扣式风荷载体型系数", "")))
            PrintLine(FN, getdata(FindValue("盘扣式风荷载高度变化系数", "")))
        End If

        '2020七步法-盘扣产品-新增脚手架机算-确保计算参数完整
        If FindValue("盘扣式支架是否算地基", "") = -1 Then
            '默认不算
            PrintLine(FN, "0")
            ' Defaults for a missing foundation check, in order: check off, bearing capacity, base
            ' area and adjustment factor, matching the order of the else branch.
            PrintLine(FN, "170")
            PrintLine(FN, "0.25")
            PrintLine(FN, "0.4")
        Else
            PrintLine(FN, getdata(FindValue("盘扣式支架是否算地基", "")))
            PrintLine(FN, getdata(FindValue("盘扣式支架地基承载力标准值", "")))
            PrintLine(FN, getdata(FindValue("盘扣式支架基础底面面积", "")))
            PrintLine(FN, getdata(FindValue("盘扣式支架脚手架地基承载力调整系数", "")))
        End If
        PrintLine(FN, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))

        '次梁2020
        SecondBeam(FN, False)

        '新增参数
        PrintLine(FN, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))
        ' The steel grade index is written with 1 added, so a selection of 0 is written as "1".
        ' Every value in this block goes through formatStr with width 15 and the # character.
        PrintLine(FN, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(FN, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))
        ' On the normal path the file is closed here and True is returned before execution reaches
        ' the handler label.
        FileClose(FN)
        Return Bresult
LL:
        ' The handler also closes FN, so the file number is released even after a failed write.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        Bresult = False
        FileClose(FN)
        Return Bresult
    End Function


    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        ' Only the button at index 1 opens the load parameter form.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()

        End If

    End Sub

    Public Overrides Sub TuoLangMatter()
        ' An empty return value leaves the edit's text unchanged. The value is cleared afterwards
        ' so the next popup does not pick up this result.
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal

        End If
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            ' Same pattern as TuoLangMatter, applied to PopupContainerEdit5.
            PopupContainerEdit5.Text = gstrReturnVal
        End If
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        ' A backslash separator is used when app.path already ends with one, and forward slashes
        ' otherwise.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
    End Sub


    Private Sub setControl()

        Dim strpath As String
        strpath = app.path
        If Strings.Right(strpath, 1) = "\" Then
            strpath = strpath & "bmp\"
        Else
            strpath = strpath & "/bmp/"
        End If

        Dim intComboBox As Integer

        intComboBox = Me.ComboBoxEdit2.SelectedIndex

        PopupContainerEdit5.Enabled = True '2020七步法-门式脚手架用于不同架体二部分标准化

        ' Modes 0 and 1 use the automatic spacing button, while modes 2 and above disable it and
        ' enable ComboBoxEdit3, TextEdit30 and TextEdit34 instead.
        Select Case intComboBox
            Case 0 ' 托梁间距布置
                Me.Label63.Text = "梁底支撑龙骨间距(m)"
                Me.ButtonEdit4.Enabled = True
                Me.Label50.Text = "梁底支撑龙骨长度(m)"
                Me.SpinEdit3.Enabled = True
                Me.SpinEdit4.Enabled = False
                Me.PopupContainerEdit6.Enabled = False
                Me.ButtonEdit7.Enabled = True
                Me.ButtonEdit7.Text = "软件自动调整"
                ' The spacing mode is reset to automatic in mstrParam as well, so the stored
                ' parameter matches the button text.
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                Me.ComboBoxEdit3.Enabled = False
                Me.TextEdit30.Enabled = False
                Me.TextEdit34.Enabled = False
            Case 1 ' 托梁数量布置
                Me.Label63.Text = "梁底支撑顶托梁间距(m)"
                Me.ButtonEdit4.Enabled = False
                Me.Label50.Text = "梁底支撑托梁长度(m)"
                Me.SpinEdit3.Enabled = True
                Me.SpinEdit4.Enabled = True
                Me.PopupContainerEdit6.Enabled = True
                Me.ButtonEdit7.Enabled = True
                Me.ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                Me.ComboBoxEdit3.Enabled = False
                Me.TextEdit30.Enabled = False
                Me.TextEdit34.Enabled = False

            Case 2 ' 托梁组布置
                Me.Label63.Text = "梁底支撑龙骨间距(m)"
                Me.ButtonEdit4.Enabled = True
                Me.Label50.Text = "梁底支撑龙骨长度(m)"
                Me.SpinEdit3.Enabled = False
                Me.SpinEdit4.Enabled = False
                Me.PopupContainerEdit6.Enabled = False
                ' ButtonEdit7 is disabled but its text is not reset, so any earlier text stays
                ' until a mode 0 or 1 selection replaces it.
                Me.ButtonEdit7.Enabled = False
                Me.ComboBoxEdit3.Enabled = True
                Me.TextEdit30.Enabled = True
                Me.TextEdit34.Enabled = True
            Case Else
                Me.Label63.Text = "梁底支撑顶托梁间距(m)"
                Me.ButtonEdit4.Enabled = False
                Me.Label50.Text = "梁底支撑托梁长度(m)"
                Me.SpinEdit3.Enabled = False
                Me.SpinEdit4.Enabled = True
                Me.PopupContainerEdit6.Enabled = True
                Me.ButtonEdit7.Enabled = False
                Me.ComboBoxEdit3.Enabled = True
                Me.TextEdit30.Enabled = True
                Me.TextEdit34.Enabled = True


        End Select

        ' The picture is redrawn after every mode change so the diagram follows the enabled
        ' controls.
        DrawWMFPic()
        PictureEdit1.Refresh()
    End Sub

    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' gstrReturnVal is cleared before the modal table dialog, so only a value the dialog sets
        ' is copied into ButtonEdit6.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Each index change reapplies the control states and redraws the picture.
        setControl()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim intIndex As Integer
        ' SelectedIndex is -1 when nothing is selected, and only that case gives 6. The last field
        ' of mstrParam is then 1, otherwise 0.
        intIndex = Me.ComboBoxEdit2.SelectedIndex + 7
        Dim bisSetDis As Boolean
        If intIndex = 6 Then
            ' mstrParam holds the spacing mode, SpinEdit3, TextEdit14 and a flag, separated by
            ' commas.
            mstrParam = Me.ButtonEdit7.Text & "," & Me.SpinEdit3.Text & "," & Me.TextEdit14.Text & ",1"
        Else
            mstrParam = Me.ButtonEdit7.Text & "," & Me.SpinEdit3.Text & "," & Me.TextEdit14.Text & ",0"
        End If
        Call UpdateData(True, Me)
        ' The offset is removed again, so the dialog receives the raw combo index.
        intIndex = intIndex - 7
        Dim d1, d2, d4 As Double
        Dim d3 As Long
        d1 = c2dbl(Me.TextEdit23.Text)
        d3 = CInt(Me.SpinEdit4.Text)
        ' d2 is TextEdit14 multiplied by 1000. d4 is half of d1 minus half of TextEdit14: d1 = 1.5
        ' and TextEdit14 = 0.9 give d4 = 0.75 - 0.45 = 0.3.
        d2 = c2dbl(Me.TextEdit14.Text) * 1000
        d4 = d1 / 2 - c2dbl(Me.TextEdit14.Text) / 2
        Dim strDis, strPos As String
        strDis = mstrDis
        strPos = mstrParam
        bisSetDis = True
        frmSuportDisAdjust.ShowMeNew(intIndex, d1, d3, d2, d4, strDis, strPos, bisSetDis, 0)
        ' Field 1 of the result is the spacing mode, and field 2, the spacing, is copied only for
        ' a manual mode. gstrReturnVal1 becomes mstrDis, which SaveDataToFile writes.
        If gstrReturnVal <> "" Then
            Me.ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                Me.SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' Both shared return values are cleared so a later dialog cannot read this result.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

End Class
