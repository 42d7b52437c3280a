' Collects the parameters for one support-frame calculation, checks a few of them, and runs an
' external calculator on them. It then hands the result to the shared report writer. Calc drives
' the run. It validates the input with SlabCheckData, checks the standard choice against an update
' gate, and writes every value in a fixed line order to CAL_TPANKOUZCJ.DAT through SaveDataToFile.
' Next it clears the result file, runs JS.exe with the argument PKZCJ, and writes report 404 only
' if CAL_XXXX.DAT exists afterwards. The selection handlers keep dependent fields consistent.
' Picker dialogs pass their choice back through the global gstrReturnVal, which ButtonEdit3,
' TuoLangMatter and SecondBeamMatter copy into their controls only when it is non-empty.
Partial Public Class frmPanKouZCJ2021
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on ComboBoxEdit1_SelectedIndexChanged can
    ''' bind to this control.
    ''' </summary>
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    '================== 窗体 load 事件 ===========================================
    Private Sub frmPanKouZCJ2021_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        loadpic()
        setControl()
    End Sub
    Public Overrides Sub Calc(calType As Integer)
        Dim iRes As Integer
        Dim strPath As String

        ' Runs before the validation and before every FindValue lookup in this method and in
        ' SaveDataToFile.
        UpdateData(True, Me)
        gstrReturnVal = ""

        '先检查数据的合法性
        If SlabCheckData() = False Then
            Exit Sub
        End If

        ' Val turns a missing or non-numeric entry into 0, so only a stored 2 can trip the gate
        ' below.
        iRes = Val(getdata(FindValue("盘扣式规范选择", "")))
        ' The run is blocked only when both hold: the standard choice is 2 and
        ' gUpdateCheck("v6.0") returns False; frmMsg is then shown and nothing is written or run.
        If MdiMain.gUpdateCheck("v6.0") = False And iRes = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        If SaveDataToFile() = True Then
            '计算
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            ' JS.exe is run from the application folder, and the PKZCJ argument is passed as part
            ' of the same command string.
            strPath = app.path() & "\JS.exe PKZCJ"
            Shell(strPath, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for the calculator to exit; if it has not written its result file by the
            ' end of this 500 ms pause, no report is produced.
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' The only path with no report is calType 1 while gblnTable is set; every other
                ' case calls WriteBook with report 404.
                If calType = 1 Then
                    If gblnTable = True Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 404, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 404, Me, "")
                End If
                If Dir(getCFGPath() & "CAL_TPANKOUZCJ.dat") <> "" Then
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both checks always run, so a form with two errors shows two messages and leaves focus on the
    ''' last failing field. An empty FLDays gives Val = 0 &lt; 2 and fails. A short side of 6 with a
    ''' long side of 4 fails, while equal sides pass.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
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

    '取得综合系数
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' The box is re-enabled on every change, then locked at index 0 when index 2 is chosen, so
        ' that case always reads as index 0.
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub
    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' Maps the two selections to a coefficient text. For example, 17 at 0 with 18 at 0 gives
    ''' "0.8", 17 at 1 with 18 at 1 gives "0.5", and 17 at 2 gives "1.0" whatever 18 holds. Any
    ''' other index, such as -1, leaves the text unchanged, but the popup is still closed.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0  '50年一遇
                If ComboBoxEdit18.SelectedIndex = 0 Then  '方形
                    PopupContainerEdit3.Text = "0.8"
                Else
                    PopupContainerEdit3.Text = "0.4"
                End If
            Case 1   '100年一遇
                If ComboBoxEdit18.SelectedIndex = 0 Then  '方形
                    PopupContainerEdit3.Text = "0.9"
                Else
                    PopupContainerEdit3.Text = "0.5"
                End If
            Case 2   '多遇地震
                PopupContainerEdit3.Text = "1.0"
        End Select
        PopupContainerEdit3.ClosePopup()
    End Sub




    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' Only index 1 disables the four fields; index 0 and every other index, including -1 for
        ' no selection, enable them.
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
    ''' Writes one value per line, each padded by formatStr to 15 characters with '#', as the
    ''' literal "1.00###########" shows. The lines carry no keys, so a value is known only by its
    ''' position. Adding, removing or moving a line shifts every value after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo Save_Err

        Dim iFile As Integer
        Dim strPath As String

        strPath = getCFGPath()
        ' With no CFG path the method returns False before opening any file, and Calc then stops
        ' without running the calculator.
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        ' Set before writing starts; any error on the way jumps to Save_Err, which turns it back
        ' to False.
        SaveDataToFile = True

        iFile = FreeFile()
        FileOpen(iFile, strPath & "CAL_TPANKOUZCJ.DAT", OpenMode.Output)

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式规范选择")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式结构重要性系数")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式承载力设计值调整系数")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式支架跨数")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式堆放荷载")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式钢管强度折减系数2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式横向间距与排距s")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立柱纵向间距s")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式脚手架步距s")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式脚手架顶层步距s")), 15, "#", True))

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆钢管直径2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆钢管材质2")), 15, "#", True))

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式水平杆钢管直径2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式水平杆钢管材质2")), 15, "#", True))

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式脚手架搭设高度2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式脚手架搭设宽度2")), 15, "#", True))

        PrintLine(iFile, formatStr(getdata(FindValue("是否计算风载2")), 15, "#", True))
        ' FindValue returns -1 when the entry is absent, and fixed values are written then. This
        ' means the three wind lines always take their places in the file.
        If FindValue("基本风压2") = -1 Then
            PrintLine(iFile, formatStr("0.3", 15, "#", True))
            PrintLine(iFile, formatStr("0.24", 15, "#", True))
            PrintLine(iFile, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("基本风压2")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("风荷载体型系数2")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("风荷载高度变化系数2")), 15, "#", True))
        End If

        PrintLine(iFile, formatStr(getdata(FindValue("支架是否算地基2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("支架地基承载力标准值2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("支架基础底面面积2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("支架脚手架地基承载力调整系数2")), 15, "#", True))

        ' The same pattern as the wind entries: a missing entry writes "1", so the line count and
        ' order do not change.
        If FindValue("盘扣式面板计算方法2") <> -1 Then
            PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板计算方法2")), 15, "#", True))
        Else
            PrintLine(iFile, formatStr("1", 15, "#", True))
        End If

        If FindValue("盘扣式木方计算方法2") <> -1 Then
            PrintLine(iFile, formatStr(getdata(FindValue("盘扣式木方计算方法2")), 15, "#", True))
        Else
            PrintLine(iFile, formatStr("1", 15, "#", True))
        End If

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆伸出长度2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆计算长度修正系数")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式立杆顶层步距修正系数")), 15, "#", True))

        ' Two constant lines that fill fixed positions whatever the input is.
        PrintLine(iFile, "1.00###########")
        PrintLine(iFile, "1.00###########")

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式木方的间隔距离2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板计算宽度2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式模板自重2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式混凝土和钢筋自重2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式楼板现浇厚度2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式倾倒混凝土的荷载标准值2")), 15, "#", True))

        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式施工均布荷载标准值2")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板厚度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板剪切强度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板抗弯强度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式面板弹性模量")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式木方剪切强度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式木方抗弯强度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("盘扣式木方弹性模量")), 15, "#", True))

        ' MainBeam and SecondBeam write to the same open handle, so their output lands between the
        ' timber values above and the slab values below.
        MainBeam(iFile, True)
        SecondBeam(iFile, True)
        PrintLine(iFile, formatStr(getdata(FindValue("支架是否算楼板")), 15, "#", True))
        ' The stored level is written plus one; a stored "2" goes out as 3, and a missing entry
        ' (Val = 0) goes out as 1.
        PrintLine(iFile, formatStr(Val(getdata(FindValue("钢筋级别"))) + 1, 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("楼板的混凝土号")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("每标准层施工天数")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("计算楼板的宽度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("计算楼板的厚度")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("计算楼板的跨度")), 15, "#", True))

        FileClose(iFile)


        Exit Function

' Shows the error, returns False and closes the handle, so Calc never runs the calculator on a
' half-written file.
Save_Err:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(iFile)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then frmHeZaiParam.ShowMe()
    End Sub
    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", vbOKOnly, "提示")
    End Sub
    Private Sub ButtonEdit3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Cleared before the dialog opens, so a dialog that returns nothing leaves ButtonEdit3's
        ' current text in place.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit3.Text = gstrReturnVal
    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub


    ''' <summary>
    ''' Adds "bmp\" when app.path already ends in a backslash and "/bmp/" otherwise. Image.FromFile
    ''' throws if SlabPK.bmp is not found there.
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path()

        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath + "bmp\"
        Else
            strPath = strPath + "/bmp/"
        End If

        PictureEdit1.Image = Image.FromFile(strPath & "SlabPK.bmp")
    End Sub

    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ''' <summary>
    ''' Copies a non-empty gstrReturnVal into its popup and closes it; an empty value leaves the
    ''' popup as it is. SecondBeamMatter does the same for PopupContainerEdit1.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit6.Text = gstrReturnVal
            PopupContainerEdit6.ClosePopup()
        End If
    End Sub
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Asks the report writer for report 808 directly, without validating, saving or running
        ' the calculator.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub


    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    Private Sub TextEdit36_Leave(sender As System.Object, e As System.EventArgs) Handles TextEdit36.Leave
        ' Val of an empty entry is 0, so a blank field also warns. The value itself is not
        ' changed; focus is only sent back.
        If Val(TextEdit36.Text) < 1.0# Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit36.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Index 0 sets "48.3"; any other index, including -1 for no selection, sets "60.3".
        If ComboBoxEdit1.SelectedIndex = 0 Then
            Y_Fai.Text = "48.3"
        Else
            Y_Fai.Text = "60.3"
        End If
    End Sub
End Class
