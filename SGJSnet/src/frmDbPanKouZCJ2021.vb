' A form for calculating slab formwork support frames. ShowMe sets up one of four variants, and
' each variant has its own title, code label and global glngSign value. Calc first validates the
' inputs. It then writes every input value, one per line, to CAL_TPANKOUZCJ.DAT in the config
' folder, runs JS.exe with the argument PKZCJ and waits for it to exit. A report is produced only
' if CAL_XXXX.DAT is present afterwards. Pickers and dialogs hand their chosen value back through
' the shared global gstrReturnVal, which this form clears before a dialog and copies into a
' control afterwards.
Imports DevExpress.XtraGrid
Partial Public Class frmDbPanKouZCJ2021
    Inherits BaseForm

    ''' <summary>
    ''' Any lngSign other than 1 to 4 falls back to the same setup as 1, so glngSign always ends up
    ''' as 101, 102, 103 or 104. All four variants load the same SlabPK.bmp picture from the bmp
    ''' folder.
    ''' </summary>
    Function ShowMe(Optional lngSign As Long = 1) As Boolean
        Dim strPic As String
        strPic = app.path
        ' Adds exactly one separator whether or not app.path ends in one: "C:\App" and "C:\App\"
        ' both become "C:\App\bmp\".
        If Strings.Right(strPic, 1) = "\" Then
            strPic = strPic + "bmp\"
        Else
            strPic = strPic + "\bmp\"
        End If

        ' glngModSign is set before setControl and before the variant branch, so it is the same
        ' for every lngSign.
        glngModSign = 1
        setControl()

        If lngSign = 1 Then
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label17.Text = "建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "

            Me.PictureEdit1.Image = Image.FromFile(strPic + "SlabPK.bmp")
            glngSign = 101
        ElseIf lngSign = 2 Then
            Me.Text = "轮扣式楼板模板支架计算(山东版)"
            Me.Label17.Text = "建筑施工承插型轮扣式模板支架安全技术标准DB37/T 5008-2022 "

            Me.PictureEdit1.Image = Image.FromFile(strPic + "SlabPK.bmp")
            glngSign = 102
        ElseIf lngSign = 3 Then
            Me.Text = "盘扣式楼板模板支架计算(江苏版)"
            Me.Label17.Text = "建筑施工承插型盘扣式钢管支架安全技术规程DB32T 4073-2021 "

            Me.PictureEdit1.Image = Image.FromFile(strPic + "SlabPK.bmp")
            glngSign = 103
        ElseIf lngSign = 4 Then
            Me.Text = "轮扣式楼板模板支架计算(浙江版)"
            Me.Label17.Text = "建筑施工承插型轮扣式钢管模板支架技术规程DB33T 1221-2020 "

            Me.PictureEdit1.Image = Image.FromFile(strPic + "SlabPK.bmp")
            glngSign = 104
        Else
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label17.Text = "建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "

            Me.PictureEdit1.Image = Image.FromFile(strPic + "SlabPK.bmp")
            glngSign = 101
        End If
        ' The form is attached to the main MDI window before it is shown, so it opens as a child
        ' of that window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    Public Overrides Sub Calc(ByVal calType As Integer)
        Call UpdateData(True, Me)
        gstrReturnVal = ""

        ' A failed check stops the calculation before anything is saved or run.
        If SlabCheckData() = False Then Exit Sub
        ' Val turns a non-numeric code choice into 0, and CInt then gives an integer. Only choice
        ' 2 also needs gUpdateCheck("v6.0") to pass; if it fails, frmMsg is shown and no
        ' calculation runs.
        If CInt(Val(getdata(FindValue("盘扣式规范选择", "")))) = 2 And MdiMain.gUpdateCheck("v6.0") = False Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        ' The input file must be written before the calculator starts. The old result file is
        ' deleted first, so if CAL_XXXX.DAT exists later, it was written by this run.
        If Me.SaveDataToFile() = False Then Exit Sub
        If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
        Dim strCmd As String = app.path + "\JS.exe PKZCJ"
        ' The calculator is run and waited on until it exits. The report is written only if
        ' CAL_XXXX.DAT exists after that.
        Shell(strCmd, vbMinimizedFocus, True)
        ' Waits a further half second after the calculator exits before checking for the result
        ' file.
        System.Threading.Thread.Sleep(500)

        If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
            ' For calType 1, table mode shows a notice and no report. In every other case a report
            ' of kind 404 is written.
            If calType = 1 Then
                If gblnTable = True Then
                    MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 404, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 404, Me, "")
            End If
            If Dir(getCFGPath() + "CAL_TPANKOUZCJ.dat") <> "" Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both checks always run, so one call can show two messages, and focus ends on the last field
    ''' that failed. Val reads a blank or non-numeric field as 0, so an empty days field fails (0
    ''' &lt; 2). A short side of 6 with a long side of 4 fails the second check.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        If Val(Me.FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            Me.FLDays.Focus()
            SlabCheckData = False
        End If
        If Val(Me.FLWidthRatio.Text) > Val(Me.FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            Me.FLWidthRatio.Focus()
            SlabCheckData = False
        End If
    End Function

    ''' <summary>
    ''' Index 2 forces ComboBoxEdit18 to its first entry and locks it; any other index unlocks it.
    ''' The coefficient is then always recalculated, even if ComboBoxEdit18's own handler has just
    ''' fired.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Me.ComboBoxEdit18.Enabled = True
        If Me.ComboBoxEdit17.SelectedIndex = 2 Then
            Me.ComboBoxEdit18.SelectedIndex = 0
            Me.ComboBoxEdit18.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' Fills the coefficient from the two combo choices. For ComboBoxEdit17 index 0 it is 0.8 or
    ''' 0.4, and for index 1 it is 0.9 or 0.5, depending on whether ComboBoxEdit18 is on its first
    ''' entry. Index 2 always gives 1.0. For example, 17=1 and 18=1 give "0.5". Any other index,
    ''' such as -1, leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If Me.ComboBoxEdit18.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.8"
                Else
                    Me.PopupContainerEdit3.Text = "0.4"
                End If
            Case 1
                If Me.ComboBoxEdit18.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.9"
                Else
                    Me.PopupContainerEdit3.Text = "0.5"
                End If
            Case 2
                Me.PopupContainerEdit3.Text = "1.0"
        End Select
        Me.PopupContainerEdit3.ClosePopup()
    End Sub

    ''' <summary>
    ''' Only index 1 disables the four text fields. Index 0 and every other index enable them.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0
                Me.TextEdit25.Enabled = True
                Me.TextEdit26.Enabled = True
                Me.TextEdit27.Enabled = True
                Me.TextEdit28.Enabled = True
            Case 1
                Me.TextEdit25.Enabled = False
                Me.TextEdit26.Enabled = False
                Me.TextEdit27.Enabled = False
                Me.TextEdit28.Enabled = False
            Case Else
                Me.TextEdit25.Enabled = True
                Me.TextEdit26.Enabled = True
                Me.TextEdit27.Enabled = True
                Me.TextEdit28.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' The file has no labels, so each value is identified only by its line position. Adding,
    ''' removing or reordering a line shifts every value after it. Every value goes through
    ''' formatStr with width 15 and "#" padding, and the literal lines have the same shape: "1.00"
    ''' followed by eleven "#".
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo error_Renamed
        Dim Dir1 As String
        Dir1 = getCFGPath()
        ' If the config path is empty, a message is shown and False is returned before any file is
        ' opened.
        If Dir1 = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Return False
        End If
        ' The result is set to True early. Only the error handler below changes it back to False.
        SaveDataToFile = True
        Dim fil As Integer
        fil = FreeFile()
        FileOpen(fil, Dir1 + "CAL_TPANKOUZCJ.DAT", OpenMode.Output)
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式规范选择", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式结构重要性系数", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式承载力设计值调整系数", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式支架跨数", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式堆放荷载", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式钢管强度折减系数2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式横向间距与排距s", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立柱纵向间距s", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式脚手架步距s", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式脚手架顶层步距s", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆钢管直径2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆钢管材质2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式水平杆钢管直径2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式水平杆钢管材质2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式脚手架搭设高度2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式脚手架搭设宽度2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("是否计算风载2", "")), 15, "#", True))
        ' When FindValue gives -1 for the wind pressure field, the three fixed values 0.3, 0.24
        ' and 1.2 are written instead. This keeps the same three lines, so later positions do not
        ' move.
        If FindValue("基本风压2", "") = -1 Then
            PrintLine(fil, formatStr("0.3", 15, "#", True))
            PrintLine(fil, formatStr("0.24", 15, "#", True))
            PrintLine(fil, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(fil, formatStr(getdata(FindValue("基本风压2", "")), 15, "#", True))
            PrintLine(fil, formatStr(getdata(FindValue("风荷载体型系数2", "")), 15, "#", True))
            PrintLine(fil, formatStr(getdata(FindValue("风荷载高度变化系数2", "")), 15, "#", True))
        End If
        PrintLine(fil, formatStr(getdata(FindValue("支架是否算地基2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("支架地基承载力标准值2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("支架基础底面面积2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("支架脚手架地基承载力调整系数2", "")), 15, "#", True))
        ' The panel and timber method lines fall back to "1" when their fields give -1. This also
        ' keeps the line count unchanged.
        If FindValue("盘扣式面板计算方法2", "") <> -1 Then
            PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板计算方法2", "")), 15, "#", True))
        Else
            PrintLine(fil, formatStr("1", 15, "#", True))
        End If
        If (FindValue("盘扣式木方计算方法2", "") <> -1) Then
            PrintLine(fil, formatStr(getdata(FindValue("盘扣式木方计算方法2", "")), 15, "#", True))
        Else
            PrintLine(fil, formatStr("1", 15, "#", True))
        End If

        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆伸出长度2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆计算长度修正系数", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式立杆顶层步距修正系数", "")), 15, "#", True))
        PrintLine(fil, "1.00###########")
        PrintLine(fil, "1.00###########")
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式木方的间隔距离2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板计算宽度2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式模板自重2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式混凝土和钢筋自重2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式楼板现浇厚度2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式倾倒混凝土的荷载标准值2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式施工均布荷载标准值2", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板厚度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板剪切强度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板抗弯强度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式面板弹性模量", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式木方剪切强度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式木方抗弯强度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("盘扣式木方弹性模量", "")), 15, "#", True))
        ' MainBeam and SecondBeam write their lines into the same open file at this point. They
        ' must stay between the timber properties and the slab lines.
        MainBeam(fil, True)
        SecondBeam(fil, True)
        PrintLine(fil, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))
        ' The reinforcement grade is written as its value plus 1, so a value of 0 is written as
        ' "1".
        PrintLine(fil, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(fil, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))
        FileClose(fil)
        Exit Function
' On any error, the handler shows the error text, returns False and closes the file number. Calc
' then stops before running the calculator.
error_Renamed:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(fil)
    End Function

    ''' <summary>
    ''' Only button index 1 opens frmHeZaiParam; any other button does nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", vbOKOnly, "提示")
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the modal table dialog opens, so a non-empty value
    ''' afterwards came from the dialog. An empty value leaves the field as it was.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    ''' <summary>
    ''' Makes the check box on the wind sub-control visible. ShowMe calls this once, before the
    ''' variant is set up.
    ''' </summary>
    Private Sub setControl()
        Me.Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ''' <summary>
    ''' Takes the value left in gstrReturnVal by a material picker, puts it into PopupContainerEdit6
    ''' and closes that popup. An empty value changes nothing.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit6.Text = gstrReturnVal
            Me.PopupContainerEdit6.ClosePopup()
        End If

    End Sub

    ''' <summary>
    ''' Same hand-back as above, but for PopupContainerEdit1.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit1.Text = gstrReturnVal
            Me.PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' Writes a report of kind 808 straight away, without running the calculator.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    ''' <summary>
    ''' Val reads non-numeric text as 0, so it is rejected too. The message and refocus happen only
    ''' when the field is left; Calc does not check this value again.
    ''' </summary>
    Private Sub TextEdit36_Leave(sender As Object, e As EventArgs) Handles TextEdit36.Leave
        If Val(Me.TextEdit36.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            Me.TextEdit36.Focus()
        End If
    End Sub
End Class
