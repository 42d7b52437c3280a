' Validates the form's inputs, writes them one value per line to CAL_TWANKOUBEAM.DAT in the CFG
' folder, runs JS.exe with argument 704, and produces a report through gclsOutPut.WriteBook if
' CAL_XXXX.DAT exists afterwards. Calc sets the order: read the form, run CheckData, build the
' automatic spacing list in mstrDisSave, then call SaveDataToFile, which reads that list. Popup
' and dialog handlers pass results back through the shared gstrReturnVal and gstrReturnVal1 and
' clear them afterwards, so a value left from one dialog is not read by the next. The spacing
' dialog keeps its choices in mstrParam and mstrDis; SaveDataToFile writes mstrDis when manual
' spacing is selected.
Imports SGJSnet.mdlPublic
Imports Wind_JSJ

Partial Public Class frmWanKouBeamGZ
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on ComboBoxEdit17_SelectedIndexChanged below
    ''' can attach to it.
    ''' </summary>
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmWanKouBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        Call DrawWMFPic()
        Call setControl()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        On Error GoTo Calc_Error
        ' In layout 1 the ComboBoxEdit2 handler disables ButtonEdit4, so it is copied from
        ' ButtonEdit3 before UpdateData reads the form; this also satisfies the equality check in
        ' CheckData for that layout.
        If ComboBoxEdit2.SelectedIndex = 1 Then ButtonEdit4.Text = ButtonEdit3.Text
        Call UpdateData(True, Me)
        Dim i As Integer
        gstrReturnVal = ""
        ' Nothing is written or run when validation fails.
        If CheckData() = False Then Exit Sub
        Call DrawWMFPic()

        mstrDisSave = ""
        ' First spacing entry is half of (TextEdit23 − TextEdit14), times 1000; e.g. 1.2 and 0.6
        ' give 300.
        mstrDisSave = (c2dbl(TextEdit23.Text) - c2dbl(TextEdit14.Text)) * 1000 / 2
        ' With a single pole there is no inner span, so the first entry is half of TextEdit23
        ' alone, e.g. 1.2 gives 600.
        If CInt(SpinEdit3.Text) = 1 Then mstrDisSave = c2dbl(TextEdit23.Text) * 1000 / 2

        ' Adds SpinEdit3 − 1 equal shares of TextEdit14·1000, truncated by Int; with 0.6 and 3
        ' poles the list becomes "300,300,300". With 1 pole the loop does not run.
        For i = 1 To CInt(SpinEdit3.Text) - 1
            mstrDisSave = mstrDisSave & "," & Int(c2dbl(TextEdit14.Text) * 1000 / (CInt(SpinEdit3.Text) - 1))
        Next

        If SaveDataToFile() = False Then
            Exit Sub
        End If

        ' Old output is deleted first, so the existence test after JS.exe reflects only this run.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
        Dim Strs As String
        Strs = app.path() & "\JS.exe 704"
        Call Shell(Strs, AppWinStyle.MinimizedFocus, True)
        Call System.Threading.Thread.Sleep(500)
        ' Shell waits for JS.exe to finish before this check, so the report is written only if
        ' JS.exe produced CAL_XXXX.DAT.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            ' For calType 1 in table mode only a notice is shown and no report is written; any
            ' other calType always writes the report.
            If calType = 1 Then
                If gblnTable = True Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    Call gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 54, Me, "")
                End If
            Else
                Call gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 54, Me, "")
            End If

            If Dir(getCFGPath() & "CAL_TWANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TWANKOU.dat")
            If Dir(getCFGPath() & "yCAL_BEAM_H.WMF") <> "" Then
            End If
            ' Removed after use so a later run cannot find a stale result.
            Kill(getCFGPath() & "CAL_XXXX.DAT")
        End If
        Exit Sub
Calc_Error:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
    End Sub
    Private Function CheckData() As Boolean
        ' A failed positive-value test sets False but keeps checking, so several messages can
        ' appear and focus ends on the last failing field; Val returns 0 for empty text, so empty
        ' fields fail.
        CheckData = True
        If Val(TextEdit3.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit3.Focus()
            CheckData = False
        End If
        If Val(TextEdit4.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit4.Focus()
            CheckData = False
        End If
        If Val(TextEdit25.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit25.Focus()
            CheckData = False
        End If

        ' The range test returns at once, skipping the layout check below.
        If Val(TextEdit10.Text) < 0.2 Or Val(TextEdit10.Text) > 0.65 Then
            MsgBox("依据规范，立杆伸出至模板支撑点长度a应满足：0.2≤a≤0.65，请重新输入！", , "提示")
            TextEdit10.Focus()
            CheckData = False
            Exit Function
        End If

        Dim intIndex As Integer
        intIndex = ComboBoxEdit2.SelectedIndex
        Select Case intIndex
            Case 0
            Case 1
                ' Values are compared after c2dbl, so only numeric equality matters, not the text.
                If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示")
                    ButtonEdit4.Focus()
                    Return False
                End If
        End Select
    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' Re-enabled on every change; only index 2 forces ComboBoxEdit3 to its first item and
        ' locks it.
        ComboBoxEdit3.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit3.SelectedIndex = 0
            ComboBoxEdit3.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()
        ' Coefficient table: index 0 gives 0.8 or 0.4 and index 1 gives 0.9 or 0.5, depending on
        ' whether ComboBoxEdit3 is on item 0; index 2 always gives 1.0. Any other index leaves the
        ' text unchanged.
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.9"
                Else
                    PopupContainerEdit8.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()
    End Sub

    Private Function SaveDataToFile() As Boolean
        On Error GoTo SaveDataToFile_Error
        Dim filNum As Integer
        Dim strTemp As String

        Dim CPath As String
        CPath = getCFGPath()
        ' An empty CFG path stops before any file is opened, so Calc never starts JS.exe.
        If CPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        SaveDataToFile = True

        '在用户目录中创建CAL_TWANKOUBEAM.DAT文件
        filNum = FreeFile() '最终要关闭文件
        ' Output mode replaces any earlier copy of the file.
        FileOpen(filNum, CPath & "CAL_TWANKOUBEAM.DAT", OpenMode.Output)

        ' Each value is written on its own line with no key, so the line order is the file format;
        ' inserting, removing or reordering a line shifts every later field.
        PrintLine(filNum, getdata(FindValue("碗扣式规范选择", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式结构重要性系数", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式立杆钢管材质", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式钢管选择", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式支架跨数", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式顶部竖向栏杆围挡的高度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式堆放荷载", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式钢管强度折减系数1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式立杆梁跨度方向间距1", "")))
        PrintLine(filNum, getdata(FindValue("梁两侧立杆间距", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁底支撑木方间距1", "")))
        ' The stored option value is offset by 7 before it is written; e.g. 0 is written as 7 and
        ' 1 as 8.
        PrintLine(filNum, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)
        PrintLine(filNum, getdata(FindValue("碗扣式脚手架步距1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式脚手架搭设高度1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式脚手架搭设宽度1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式立杆伸出长度1", "")))
        PrintLine(filNum, "1")
        PrintLine(filNum, getdata(FindValue("碗扣式模板自重1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式混凝土和钢筋自重1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁载面宽度1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁载面高度1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式倾倒混凝土的荷载标准值1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式施工均布荷载标准值1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式立杆钢管类型1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式横向横杆钢管类型1", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式纵向横杆钢管类型1", "")))
        PrintLine(filNum, "1")
        PrintLine(filNum, "0")
        PrintLine(filNum, "1")
        PrintLine(filNum, "1")
        PrintLine(filNum, "1")  '端部是否设立杆
        PrintLine(filNum, getdata(FindValue("碗扣式梁底承重立杆根数", "")))
        ' The same value as the earlier line is written again at this position.
        PrintLine(filNum, getdata(FindValue("梁两侧立杆间距", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式面板厚度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式面板剪切强度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式面板抗弯强度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式面板弹性模量", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式木方剪切强度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式木方抗弯强度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式木方弹性模量", "")))
        ' MainBeam receives the open file number at this point of the sequence.
        Call MainBeam(filNum, False)
        ' Both branches write the same flag; they differ only in the spacing list: mstrDisSave
        ' from Calc for automatic adjustment, mstrDis from the spacing dialog otherwise.
        If getdata(FindValue("碗扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(filNum, "1")
            strTemp = mstrDisSave
        Else
            PrintLine(filNum, "1")
            strTemp = mstrDis
        End If
        PrintLine(filNum, getdata(FindValue("碗扣式梁底次龙骨根数", "")))
        PrintLine(filNum, strTemp)
        PrintLine(filNum, getdata(FindValue("碗扣式梁模板支架楼板荷载计算方式", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁支撑梁两侧的楼板厚度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁两侧楼板架体横距", "")))
        PrintLine(filNum, getdata(FindValue("碗扣式梁两侧楼板架体纵距", "")))
        PrintLine(filNum, "0") '隔几跨放置次龙骨

        ' FindValue returns -1 for a missing key; a default of "1" is then written, so the line
        ' count stays the same.
        If FindValue("碗扣式木方计算方法2", "") <> -1 Then
            PrintLine(filNum, formatStr(getdata(FindValue("碗扣式木方计算方法2", "")), 15, "#", True))
        Else
            PrintLine(filNum, formatStr("1", 15, "#", True))
        End If

        ' When the wind keys are absent, four fixed lines are written in place of the four values,
        ' so later fields keep their positions. Only the presence of the pressure key is tested
        ' before the other three are read.
        If FindValue("碗扣式基本风压", "") = -1 Then
            PrintLine(filNum, "1")
            PrintLine(filNum, "0.2")
            PrintLine(filNum, "0.24")
            PrintLine(filNum, "1.2")
        Else
            PrintLine(filNum, getdata(FindValue("碗扣式是否计算风载", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式基本风压", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式风荷载体型系数", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式风荷载高度变化系数", "")))
        End If


        ' As with wind, four fixed lines replace the foundation values when that key is missing.
        If FindValue("碗扣式支架是否算地基", "") = -1 Then
            PrintLine(filNum, "0")
            PrintLine(filNum, "170")
            PrintLine(filNum, "0.25")
            PrintLine(filNum, "0.4")
        Else
            PrintLine(filNum, getdata(FindValue("碗扣式支架是否算地基", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式支架地基承载力标准值", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式支架基础底面面积", "")))
            PrintLine(filNum, getdata(FindValue("碗扣式支架脚手架地基承载力调整系数", "")))
        End If
        PrintLine(filNum, formatStr(getdata(FindValue("碗扣式脚手架搭设宽度垂直风荷载方向1", "")), 15, "#", True))

        ' SecondBeam writes its part before the file is closed; anything written after FileClose
        ' would be lost.
        Call SecondBeam(filNum, False) '次龙骨顶托梁部分
        FileClose(filNum)
        Exit Function
' Any runtime error in writing returns False, which stops Calc before JS.exe runs, and still
' closes the file number.
SaveDataToFile_Error:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(filNum)
        Exit Function
    End Function


    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then frmHeZaiParam.ShowMe()
    End Sub
    Public Overrides Sub TuoLangMatter()
        ' Called after a popup selection; an empty result keeps the current text, and clearing
        ' afterwards stops the value being used again by another popup.
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
        End If
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Public Overrides Sub SecondBeamMatter()
        ' Same pattern as TuoLangMatter, for PopupContainerEdit5.
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
        End If
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Private Sub loadpic()
        Dim tmpstr As String
        tmpstr = app.path()
        If Strings.Right(tmpstr, 1) = "\" Then
            tmpstr = tmpstr & "bmp\"
        Else
            tmpstr = tmpstr & "/bmp/"
        End If
    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Cleared before the modal dialog so that cancelling it leaves ButtonEdit6 unchanged.
        gstrReturnVal = ""
        Call frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim intIndex As Integer
        Dim tmpstr As String
        tmpstr = app.path()
        If Strings.Right(tmpstr, 1) = "\" Then
            tmpstr = tmpstr & "bmp\"
        Else
            tmpstr = tmpstr & "/bmp/"
        End If

        intIndex = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        ' Index 0 enables ButtonEdit4 and disables SpinEdit4; index 1 does the reverse, because
        ' Calc fills ButtonEdit4 from ButtonEdit3. Both cases reset spacing to automatic and
        ' replace the manual marker in mstrParam, so a manual spacing list from the other layout
        ' is not reused.
        Select Case intIndex
            Case 0
                Label63.Text = "次龙骨间距(m)"
                ButtonEdit4.Enabled = True
                SpinEdit4.Enabled = False
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1
                Label63.Text = "顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select
        PictureEdit1.Refresh()
        Call DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim intIndex As Integer
        intIndex = ComboBoxEdit2.SelectedIndex
        ' The offset of 7 is undone when the dialog is called; intIndex is 6 only when
        ' ComboBoxEdit2 has no selection (index -1), which sets the trailing flag to 1.
        intIndex = intIndex + 7
        If intIndex = 6 Then
            ' mstrParam holds mode text, pole count, TextEdit14 and the flag, separated by commas.
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If
        Call UpdateData(True, Me)
        Call frmSuportDisAdjustNew.ShowMe2(intIndex - 7, c2dbl(TextEdit23.Text), CInt(SpinEdit3.Text), c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True)

        If gstrReturnVal <> "" Then
            ' The first field of the result is the mode; the pole count is taken from the second
            ' field only for manual spacing, because automatic mode keeps SpinEdit3 as it is.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' Both shared return values are cleared whether or not the dialog returned anything.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        Call DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Call ShowWord("2066")
    End Sub

End Class
