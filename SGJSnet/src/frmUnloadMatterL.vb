' Drives a scaffold or platform calculation form: it checks the entered values, writes them one
' per line to CAL_TBAN.DAT in the CFG folder, runs JS.exe with argument 16, and then hands the
' result to report output. Calc is the entry point and runs CheckData, then SaveDataToFile, then
' the external run, in that order. ShowMe picks the calculation mode through the global glngSign
' before the form is shown. The remaining handlers keep dependent controls enabled or disabled and
' fill in default coefficients. Several handlers also rebuild the shared string gstrJSJdata.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmUnloadMatterL
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean

        ' Mode 1 sets glngSign to 31 and mode 2 sets it to 32. Any other value leaves both
        ' glngSign and the caption unchanged.
        If lngSign = 1 Then
            ' 落地式卸料平台计算
            glngSign = 31
            Me.Text = "落地式卸料平台计算"
        ElseIf lngSign = 2 Then
            Me.Text = "满堂扣件脚手架计算"
            glngSign = 32
        End If

        ' The form opens as a non-modal MDI child of MdiMain.frmM.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    Private Sub frmUnloadMatterL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checkbox is ticked first, so setControl then runs with CheckEdit1 in its current
        ' state.
        Wind_JSJ1.CheckEdit1.Checked = True
        Call loadpic() '加载图形
        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        '网络版没有施工组织设计时的专项施工方案所输出信息
        Dim strite11 As String = ""
        Dim strite12 As String = ""
        On Error GoTo err

        ' UpdateData runs before validation, so CheckData and SaveDataToFile both see the values
        ' gathered here.
        UpdateData(True, Me)
        If CheckData() = False Then
            Exit Sub
        End If
        If SaveDataToFile() = True Then
            ' Any earlier result file is deleted first, so finding CAL_XXXX.DAT after the run
            ' shows that this run produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
            Dim buf As String = app.path & "\JS.exe 16"
            ' Shell waits for JS.exe to finish, and the result file is checked half a second
            ' later. If it is not there by then, nothing is shown
            ' and CAL_TBAN.DAT is left in place.
            Shell(buf, AppWinStyle.MaximizedFocus, True)
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") = "" Then

            Else
                ' Only calType 1 with gblnTable set goes to ShowOut. Every other case writes the
                ' report through WriteBook with code 161.
                If calType = 1 Then
                    If gblnTable Then
                        ShowOut(GetProInfo(), "20027", strite12)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 161, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 161, Me, "")
                End If
                ' The input file is deleted only after a result has been output.
                Kill(getCFGPath() & "CAL_TBAN.DAT")
            End If
        Else
            ' This runs when SaveDataToFile returns False. The message appears only if an error
            ' description is still pending.
            If Err.Description <> "" Then MsgBox(Err.Description, vbExclamation, "错误")
        End If
        Exit Sub
err:    MsgBox(Err.Description)
    End Sub

    Private Function CheckData() As Boolean
        ' The function returns False on the first failing check and moves focus to that field.
        CheckData = False
        If c2dbl(TextEdit11.Text) < 48 Then
            MsgBox("平台底支撑钢管间距太小，请调整！")
            TextEdit11.Focus()
            Exit Function
        ElseIf c2dbl(TextEdit13.Text) < 0.5 Or c2dbl(TextEdit13.Text) > 1 Then
            MsgBox("双立杆受力不均匀系数应取0.5-1.0之间的数，请调整！")
            TextEdit13.Focus()
            Exit Function
        End If

        CheckData = True
    End Function

    Private Sub setControl()
        '设置控件状态
        Label10.Enabled = CheckEdit1.Checked
        Label11.Enabled = CheckEdit1.Checked
        Label12.Enabled = CheckEdit1.Checked
        ButtonEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        PopupContainerEdit1.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Label10.Enabled = CheckEdit1.Checked
        Label11.Enabled = CheckEdit1.Checked
        Label12.Enabled = CheckEdit1.Checked
        ButtonEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        PopupContainerEdit1.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The global is cleared before the dialog opens. If the dialog closes without setting it,
        ' ButtonEdit1 keeps its old text.
        gstrReturnVal = ""

        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub loadpic()
        ' Errors are ignored here, so a missing image file leaves that picture box empty and does
        ' not stop the load.
        On Error Resume Next
        Dim filen As String
        filen = app.path
        ' The folder is built from app.path: "bmp\" is appended after a trailing backslash, and
        ' "/bmp/" otherwise.
        If Microsoft.VisualBasic.Right(filen, 1) = "\" Then
            filen = filen & "bmp\"
        Else
            filen = filen & "/bmp/"
        End If

        PictureEdit1.Image = Image.FromFile(filen & "SlabManT2.png")
        PictureEdit2.Image = Image.FromFile(filen & "SlabManT1.png")

    End Sub

    Private Function SaveDataToFile() As Boolean
        On Error GoTo err

        Dim cfgPath As String = getCFGPath()
        ' With no CFG path the function exits with its default False and writes nothing.
        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Exit Function
        End If
        ' The result is set to True before writing. Only the error handler sets it back to False.
        SaveDataToFile = True
        Dim fn As Integer = FreeFile()
        FileOpen(fn, cfgPath & "CAL_TBAN.DAT", OpenMode.Output)
        ' Each value is padded by formatStr to width 15 and written as its own line. The trailing
        ' numbers mark line positions, so reordering or inserting a line shifts every later value.
        PrintLine(fn, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True)) '1
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台横向间距与排距1", "")), 15, "#", True)) '2
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台横立柱纵向间距1", "")), 15, "#", True)) '3
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台脚手架步距1", "")), 15, "#", True)) '4
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台脚手架搭设高度1", "")), 15, "#", True)) '5
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台立杆上端伸出至模板支撑点的长度1", "")), 15, "#", True)) '6
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台脚手板自重", "")), 15, "#", True)) '7
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台栏杆自重", "")), 15, "#", True)) '8
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台材料最大堆放荷载", "")), 15, "#", True)) '9
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台施工均布荷载标准值", "")), 15, "#", True)) '10
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台钢管外径1", "")), 15, "#", True)) '11
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台底面钢管的距离", "")), 15, "#", True)) '12
        PrintLine(fn, formatStr(getdata(FindValue("横向支撑钢管计算方式", "")), 15, "#", True)) '13
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台地基承载力标准值", "")), 15, "#", True)) '14
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台基础底面面积", "")), 15, "#", True)) '15
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台脚手架地基承载力调整系数", "")), 15, "#", True)) '16
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台是否算地基", "")), 15, "#", True)) '17
        PrintLine(fn, formatStr(getdata(FindValue("梁模板支架规程", "")), 15, "#", True)) '18

        ' FindValue returning -1 is taken as "not found", and fixed defaults are written instead.
        ' Both branches write three lines, so later values keep their positions.
        If FindValue("基本风压", "") = -1 Then
            PrintLine(fn, formatStr("0.45", 15, "#", True))
            PrintLine(fn, formatStr("1.25", 15, "#", True))
            PrintLine(fn, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("基本风压", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载体型系数", "")), 15, "#", True))
            PrintLine(fn, formatStr(getdata(FindValue("风荷载高度变化系数", "")), 15, "#", True))
        End If
        ' Both branches write exactly one line. The default is 2.0 when the temperature-difference
        ' entry is not found.
        If FindValue("钢管的计算温差", "") = -1 Then
            PrintLine(fn, formatStr("2.0", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("钢管的计算温差", "")), 15, "#", True))
        End If
        ' When the single-layer support entry is absent, 1 is written in its place.
        If FindValue("单层模板支架", "") = -1 Then
            PrintLine(fn, formatStr("1", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("单层模板支架", "")), 15, "#", True))
        End If
        ' These last six lines finish the file. The file has 29 lines whichever defaults were
        ' taken.
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台结构重要性系数", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台分项系数选择", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台永久荷载分项系数", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台可变荷载分项系数", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("落地式平台单双立杆选择1", "")), 15, "#", True))
        PrintLine(fn, formatStr(getdata(FindValue("双立杆不均匀折减系数", "")), 15, "#", True))
        FileClose(fn)

        Exit Function
' On an error, the file is closed and False is returned, which makes Calc skip the external run.
err:    MsgBox(Err.Description, vbExclamation, "错误")
        FileClose(fn)
        SaveDataToFile = False
    End Function

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ComboBoxEdit8.Enabled = True
        ' Choice 2 forces ComboBoxEdit8 to its first item and locks it, since GetXisu_JSJ gives
        ' 1.0 for both of its items in that case.
        If ComboBoxEdit7.SelectedIndex = 2 Then
            ComboBoxEdit8.SelectedIndex = 0
            ComboBoxEdit8.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()
        ' The coefficient comes from the pair of selections. ComboBoxEdit7 at 0 gives 0.8 or 0.4,
        ' at 1 gives 0.9 or 0.5, and at 2 gives 1.0. The first value applies when ComboBoxEdit8 is
        ' at 0.
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                If ComboBoxEdit8.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.8"
                Else
                    PopupContainerEdit1.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit8.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.9"
                Else
                    PopupContainerEdit1.Text = "0.5"
                End If
            Case 2
                If ComboBoxEdit8.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "1.0"
                Else
                    PopupContainerEdit1.Text = "1.0"
                End If
            Case Else
        End Select
        ' The popup is closed after the value is set, so a change made from inside the popup is
        ' shown at once.
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        ' The four inputs are joined with commas, in this fixed order, into the global string. For
        ' example, values 10, 5 and 2 with index 1 give "10,5,2,1". Each of the four handlers
        ' rebuilds the whole string.
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub PopupContainerEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.EditValueChanged

    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        ' Index 0 sets the factors to 1.30 and 1.50, and index 1 sets them to 1.20 and 1.40. Any
        ' other index leaves the current text unchanged.
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
        ElseIf Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.20"
            TLiveLoad.Text = "1.40"
        End If
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        ' The coefficient form is opened with argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Index 0 disables the coefficient box for double uprights.
        If ComboBoxEdit3.SelectedIndex = 0 Then
            TextEdit13.Enabled = False
        Else
            TextEdit13.Enabled = True
        End If
    End Sub


End Class
