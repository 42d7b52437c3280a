' Runs the beam-bottom support calculation for this form. Calc checks the inputs and writes them,
' one value per line, to CAL_TLKBEAMA.DAT in the CFG folder. It then runs JS.exe with argument 707
' and waits for it to exit, and builds the report only if CAL_XXXX.DAT exists afterwards, then
' deletes both files. ShowMe prepares the combos and controls and shows the form inside frmM. Two
' combo handlers fill PopupContainerEdit8 with a coefficient that depends on both selections.
Imports System.Math
Imports System.IO
Imports System.Data.SQLite

Partial Public Class frmBeamA
    Inherits BaseForm

    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' When ComboBoxEdit2 index 1 is chosen, Calc copies ComboBoxEdit7's text into TextEdit27
    ''' before CheckData compares the two.
    ''' </summary>
    Public WithEvents ComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit


    ''' <summary>
    ''' SetCombo and setControl receive lngSign directly, because m_glngSign is only assigned after
    ''' they run.
    ''' </summary>
    Public Sub ShowMe(Optional ByVal lngSign As Integer = 0)
        glngModSign = 1
        Call SetCombo(lngSign)
        Call setControl(lngSign)
        m_glngSign = lngSign
        MdiParent = frmM
        Me.Show()
        Exit Sub
    End Sub
    Public Overrides Sub Calc(calType As Integer)
        Dim v As Double, h As Double, d As Double
        Dim M1 As Double, m2 As Double, N As Double, a As Double
        Dim Ans As Integer, StepNo As Integer
        Dim typ As Integer
        Dim obj As Object, ModID As Long


        StepNo = Me.ComboBoxEdit2.SelectedIndex
        ' From here on a failing statement is skipped and execution continues with the next one,
        ' so later steps still run after an error.
        On Error Resume Next
        ' A True result from WriteProFile(1) stops the calculation before anything is checked or
        ' written.
        If WriteProFile(1) Then
            Exit Sub
        End If

        If Me.ComboBoxEdit2.SelectedIndex = 1 Then
            Me.TextEdit27.Text = Me.ComboBoxEdit7.Text
        End If

        v = Val(Me.TextEdit9.Text)
        h = Val(Me.ComboBoxEdit8.Text)
        M1 = Val(Me.TextEdit14.Text)
        m2 = Val(Me.Mian_tt.Text)
        ' The clearance on each side of the beam is half the difference between the two widths.
        ' For example, 0.3 and 0.38 give 0.04, which is rejected, while 0.3 and 0.4 give 0.05,
        ' which is accepted: 10 cm beyond the beam in total.
        a = (m2 - M1) / 2
        ' Both conditions must hold, so a step of 2.5 is refused only when the erection value is
        ' above 4.
        If v > 4 And h > 2 Then
            Ans = MsgBox("建议：高承重架的步距不要大于2.0米!", MsgBoxStyle.Information, "数据错误")
            Me.ComboBoxEdit8.Focus()
            Exit Sub
        End If
        If a < 0.05 Then
            ' Which support member the clearance message blames depends on the ComboBoxEdit2
            ' index: 7, 8 or 9, and any other index.
            If StepNo = 7 Then
                Ans = MsgBox("梁底支撑龙骨长度不够，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
            ElseIf StepNo = 8 Or StepNo = 9 Then
                Ans = MsgBox("梁底支撑顶托梁长度不够，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
            Else
                Ans = MsgBox("梁两侧立杆距离太近，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
            End If
            Me.Mian_tt.Focus()
            Exit Sub
        End If

        ' UpdateData runs before CheckData and SlabCheckData.
        UpdateData(True, Me)
        If Not CheckData() Then Exit Sub
        If Not SlabCheckData() Then Exit Sub
        gstrReturnVal = ""
        Call DrawWMFPic()
        If SaveDataToFile() Then
            ' Any earlier result file is deleted first, so a CAL_XXXX.DAT found after the engine
            ' runs belongs to this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

            Dim strCmd As String
            strCmd = app.path & "\JS.exe 707"
            Shell(strCmd, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe to exit, so the report is produced only if
            ' CAL_XXXX.DAT exists once the engine has finished.
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then
                ' A calType of 1 with gblnTable set gives only a notice that the table-style
                ' report is not offered here. Every other combination writes the normal report.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 50, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 50, Me, "")
                End If
                ' The input file is deleted only when a result was produced. On Windows the
                ' lower-case extension names the same file that SaveDataToFile created.
                If Dir(getCFGPath() & "CAL_TLKBEAMA.dat", FileAttribute.Normal) <> "" Then
                    Kill(getCFGPath() & "CAL_TLKBEAMA.dat")
                End If
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Every check runs even after an earlier one fails, so several messages can appear, the last
    ''' failing control keeps the focus, and any failure makes the result False.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = True
        Dim StepNo As Integer
        If Val(TextEdit10.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit10.Focus()
            CheckData = False
        End If
        If Val(TextEdit16.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit16.Focus()
            CheckData = False
        End If
        StepNo = Me.ComboBoxEdit2.SelectedIndex
        If StepNo = 1 Then
            ' The empty Then branch means only unequal values, compared after c2dbl conversion,
            ' raise the message.
            If c2dbl(ComboBoxEdit7.Text) = c2dbl(TextEdit27.Text) Then
            Else
                MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示")
                TextEdit27.Focus()
                CheckData = False
            End If
        End If
    End Function

    ''' <summary>
    ''' As in CheckData, both checks always run, and any failure makes the result False. For
    ''' example, 1 day fails the first check, and a short side of 6 with a long side of 5 fails the
    ''' second.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        '常规工具检查函数
        SlabCheckData = True
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If

        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' ComboBoxEdit3 is re-enabled on every change, then reset to index 0 and locked when index
        ' 2 is chosen, because that case does not read ComboBoxEdit3.
        ComboBoxEdit3.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit3.SelectedIndex = 0
            ComboBoxEdit3.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub


    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub


    ''' <summary>
    ''' The value comes from a lookup on ComboBoxEdit17: index 0 gives 0.8 or 0.4, index 1 gives 0.9
    ''' or 0.5, where ComboBoxEdit3 index 0 picks the first value and any other index the second,
    ''' and index 2 gives 1.0. Any other index, such as no selection, leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case Me.ComboBoxEdit17.SelectedIndex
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

    ''' <summary>
    ''' Returns False when the CFG path is empty or writing fails, and True otherwise. The order of
    ''' the lines is the file layout, so moving, adding or dropping a PrintLine shifts every value
    ''' after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrorHandler
        Dim Path As String, strDis As String
        Dim ff As Integer
        Path = getCFGPath()
        ' The function exits before the return value is set, so it returns False.
        If Path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If
        SaveDataToFile = True
        ff = FreeFile()
        FileOpen(ff, Path & "CAL_TLKBEAMA.DAT", OpenMode.Output)

        PrintLine(ff, "0")
        ' The stored support-method value is shifted by 7, so 0 is written as 7 and 1 as 8.
        PrintLine(ff, Val(getdata(FindValue("LKB承重架支设方式"))) + 7)
        PrintLine(ff, getdata(FindValue("LKB梁底承重立杆根数")))
        ' Writes 0 when the option text is 软件自动调整 (automatic adjustment by the software) and 1 for
        ' any other choice.
        If getdata(FindValue("LKB梁底增加承重杆间距调整")) = "软件自动调整" Then
            PrintLine(ff, "0")
        Else
            PrintLine(ff, "1")
        End If
        strDis = mstrDis
        PrintLine(ff, strDis)
        PrintLine(ff, getdata(FindValue("LKB梁底次龙骨根数")))
        PrintLine(ff, getdata(FindValue("LKB顶托内托梁材料选择")))
        PrintLine(ff, getdata(FindValue("LKB次龙骨材料选择")))
        PrintLine(ff, getdata(FindValue("LKB梁底支撑次龙骨长度")))
        PrintLine(ff, getdata(FindValue("LKB梁底支撑次龙骨间距")))
        PrintLine(ff, getdata(FindValue("LKB梁截面宽度")))
        PrintLine(ff, getdata(FindValue("LKB梁截面高度")))
        ' FindValue returns -1 when the parameter is absent, and then 1 is written in its place so
        ' the layout keeps its length.
        If FindValue("LKB次龙骨计算方法") <> -1 Then
            PrintLine(ff, getdata(FindValue("LKB次龙骨计算方法")))
        Else
            PrintLine(ff, "1")
        End If

        PrintLine(ff, getdata(FindValue("LKB立杆梁跨度方向间距数值")))
        PrintLine(ff, getdata(FindValue("LKB脚手架步距数值")))
        PrintLine(ff, getdata(FindValue("LKB脚手架顶层步距数值")))
        PrintLine(ff, getdata(FindValue("LKB扫地杆高度")))
        PrintLine(ff, getdata(FindValue("LKB悬臂长度")))
        PrintLine(ff, getdata(FindValue("LKB脚手架搭设高度")))
        PrintLine(ff, getdata(FindValue("LKB脚手架纵向宽度")))
        PrintLine(ff, getdata(FindValue("LKB脚手架横向宽度")))
        PrintLine(ff, getdata(FindValue("LKB脚手架横向跨数")))
        PrintLine(ff, getdata(FindValue("LKB顶部围栏高度")))

        PrintLine(ff, getdata(FindValue("LKB立杆钢管直径")))
        PrintLine(ff, getdata(FindValue("LKB立杆钢管壁厚")))
        PrintLine(ff, getdata(FindValue("LKB水平杆钢管直径")))
        PrintLine(ff, getdata(FindValue("LKB水平杆钢管壁厚")))
        PrintLine(ff, getdata(FindValue("LKB立杆钢管材质")))
        PrintLine(ff, getdata(FindValue("LKB水平杆钢管材质")))
        PrintLine(ff, getdata(FindValue("LKB剪刀撑")))
        PrintLine(ff, getdata(FindValue("LKB模板自重")))
        PrintLine(ff, getdata(FindValue("LKB混凝土和钢筋自重")))
        PrintLine(ff, getdata(FindValue("LKB施工均布荷载标准值")))
        PrintLine(ff, getdata(FindValue("LKB梁两侧楼板荷载计算方式")))
        PrintLine(ff, getdata(FindValue("LKB梁两侧楼板计算长度")))
        PrintLine(ff, getdata(FindValue("LKB梁两侧楼板厚度")))
        PrintLine(ff, getdata(FindValue("LKB钢管强度折减系数")))
        PrintLine(ff, getdata(FindValue("LKB结构重要性系数")))
        PrintLine(ff, getdata(FindValue("LKB永久荷载分项系数")))
        PrintLine(ff, getdata(FindValue("LKB可变荷载分项系数")))
        PrintLine(ff, getdata(FindValue("LKB是否计算风载")))
        ' Without a wind parameter entry, fixed values 0.3, 0.24 and 1.2 fill the three wind
        ' lines.
        If FindValue("LKB是否计算风载") = -1 Then
            PrintLine(ff, "0.3")
            PrintLine(ff, "0.24")
            PrintLine(ff, "1.2")
        Else
            PrintLine(ff, getdata(FindValue("LKB基本风压")))
            PrintLine(ff, getdata(FindValue("LKB风荷载体型系数")))
            PrintLine(ff, getdata(FindValue("LKB风荷载高度变化系数")))
        End If

        PrintLine(ff, getdata(FindValue("LKB支架是否算地基")))
        PrintLine(ff, getdata(FindValue("LKB支架地基承载力标准值")))
        PrintLine(ff, getdata(FindValue("LKB支架基础底面面积")))
        PrintLine(ff, getdata(FindValue("LKB支架脚手架地基承载力调整系数")))
        PrintLine(ff, getdata(FindValue("LKB支架是否算楼板")))
        PrintLine(ff, getdata(FindValue("LKB钢筋级别")))
        PrintLine(ff, getdata(FindValue("LKB楼板的混凝土号")))
        PrintLine(ff, getdata(FindValue("LKB每标准层施工天数")))
        PrintLine(ff, getdata(FindValue("LKB每平方米楼板截面的钢筋面积")))
        PrintLine(ff, getdata(FindValue("LKB计算楼板的宽度")))

        PrintLine(ff, getdata(FindValue("LKB计算楼板的厚度")))
        PrintLine(ff, getdata(FindValue("LKB计算楼板的跨度")))
        PrintLine(ff, getdata(FindValue("LKB面板厚度")))
        PrintLine(ff, getdata(FindValue("LKB面板剪切强度")))
        PrintLine(ff, getdata(FindValue("LKB面板抗弯强度")))
        PrintLine(ff, getdata(FindValue("LKB面板弹性模量")))
        PrintLine(ff, getdata(FindValue("LKB木方剪切强度")))
        PrintLine(ff, getdata(FindValue("LKB木方抗弯强度")))
        PrintLine(ff, getdata(FindValue("LKB木方弹性模量")))
        ' MainBeam and SecondBeam append their own lines to the same open file at this point,
        ' before the last three values.
        MainBeam(ff, False)
        SecondBeam(ff, False)
        PrintLine(ff, getdata(FindValue("LKB节点转动刚度")))
        PrintLine(ff, getdata(FindValue("LKB单元框架纵向跨数")))
        PrintLine(ff, getdata(FindValue("LKB单元框架横向跨数")))
        FileClose(ff)
        Exit Function
' The handler closes the file so the file number is released even after a partial write.
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(ff)
        Exit Function
    End Function

End Class
