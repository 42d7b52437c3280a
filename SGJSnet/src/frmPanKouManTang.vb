' A form that collects inputs for a disk-lock (pan-kou) full-hall scaffold check and runs an
' external calculation on them. Calc reads the inputs through the shared Data object and validates
' the floor-slab fields with SlabCheckData. It then writes a fixed-order input file into the CFG
' folder with SaveDataToFile, runs JS.exe and waits for it to exit. If the engine leaves a result
' file, gclsOutPut writes the report. The combo-box handlers fill sibling popup or text editors
' with preset values or enable and disable them. The global gstrReturnVal carries results back
' from the dialogs this form opens.
Partial Public Class frmPanKouManTang
    Inherits BaseForm

    Public WithEvents PopupContainerEdit5 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouManTang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        Call loadpic()
        Call setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' This runs before the file is written because SaveDataToFile reads every value through
        ' Data rather than from the controls.
        Call Data.UpdateData(True, Me)

        ' This shared global is cleared so no value left by an earlier dialog is mistaken for a
        ' new result.
        gstrReturnVal = ""

        ' A failed check has already shown its own message, so the run stops before any file is
        ' touched.
        If SlabCheckData() = False Then Exit Sub

        ''''打开data文件，写入数据
        If SaveDataToFile() = False Then Exit Sub

        If Dir(getCFGPath & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then
            ' 不是第一次计算，先删除上次的结果
            Kill(getCFGPath & "CAL_XXXX.DAT")
        End If

        Dim strShellCommand As String
        strShellCommand = app.path & "\JS.exe 114"
        ' Shell waits for the engine to exit before the 500 ms pause and the check below.
        Shell(strShellCommand, vbMinimizedFocus, True)

        ' The engine has already exited here; the extra pause comes before the result file is
        ' checked.
        System.Threading.Thread.Sleep(500)

        ' The presence of the result file is the only success signal. If it is missing, Calc ends
        ' silently and no report is made.
        If Dir(getCFGPath & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then

            ' Only calType 1 with gblnTable set shows the warning instead of a report; every other
            ' combination writes the same report.
            If calType = 1 Then
                If gblnTable = True Then
                    MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 421, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 421, Me, "")
            End If

            If Dir(getCFGPath & "CAL_TPANKOUZCJ.dat", FileAttribute.Normal) <> "" Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both checks always run, so bad input can show two messages and leave focus on FLWidthRatio.
    ''' Val turns empty or non-numeric text into 0: an empty FLDays fails as 0 &lt; 2, and width 6
    ''' with length 4 fails the second check.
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

    ''' <summary>
    ''' Indices 0 and 2 leave TextEdit41 editable; any other index, including -1 for no selection,
    ''' locks it and resets it to 1.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ComboBoxEdit1.SelectedIndex = 0 Then
            TextEdit41.Enabled = True
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            TextEdit41.Enabled = True
        Else
            TextEdit41.Enabled = False
            TextEdit41.Text = 1.0#
        End If
    End Sub

    ''' <summary>
    ''' Index 0 gives 0.3, indices 1 and 2 give 0.35, and 3 gives 0.1. Any other index keeps the
    ''' current text, and the popup closes in every case.
    ''' </summary>
    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        Select Case ComboBoxEdit15.SelectedIndex
            Case 0
                PopupContainerEdit5.Text = 0.3
            Case 1, 2
                PopupContainerEdit5.Text = 0.35
            Case 3
                PopupContainerEdit5.Text = 0.1
            Case Else
        End Select
        PopupContainerEdit5.ClosePopup()
    End Sub

    ''' <summary>
    ''' Indices 0, 1 and 2 set PopupContainerEdit1 to 0.16 or 0.17; any other index leaves its text
    ''' as it is before the popup closes.
    ''' </summary>
    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        Select Case ComboBoxEdit16.SelectedIndex
            Case 0
                PopupContainerEdit1.Text = 0.16
            Case 1, 2
                PopupContainerEdit1.Text = 0.17
            Case Else
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Anything other than index 0 or 1 maps to 3, including -1 when the selection is cleared.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit4.Text = 1
        ElseIf ComboBoxEdit2.SelectedIndex = 1 Then
            PopupContainerEdit4.Text = 2
        Else
            PopupContainerEdit4.Text = 3
        End If
        PopupContainerEdit4.ClosePopup()
    End Sub

    ''' <summary>
    ''' Only index 0 enables the four edits; every other index disables them.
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
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only when every line is written. A missing CFG folder or any runtime error
    ''' returns False after showing a message.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo merror
        Dim h As Integer
        Dim global_path As String
        '获取CFG目录
        global_path = getCFGPath()
        If global_path = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            ' The return value has not been set yet at this point, so leaving here returns False
            ' and no file is opened.
            Exit Function
        End If
        SaveDataToFile = True
        h = FreeFile
        ' Output mode replaces any earlier file. Each PrintLine below is one record, formatted by
        ' formatStr to width 15, so the order and the line count form the layout the engine reads
        ' and must not change.
        FileOpen(h, getCFGPath & "CAL_TPanKouManTang.DAT", OpenMode.Output)
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式规范选择")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式结构重要性系数")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("立杆稳定性荷载分项系数")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("泵送型模板脚手架中塔吊层的塔基标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式立杆的横距s")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式立杆的纵距s")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式步距s")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管类型")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式横向横杆钢管类型")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式纵向横杆钢管类型")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架搭设高度")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式立杆计算长度修正系数")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式脚手板自重标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式安全网自重标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式栏杆脚手板标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式均布荷载标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式脚手板的铺设层数")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式是否计算风载")), 15))
        ' When wind is switched off, three fixed values replace the three wind inputs, which keeps
        ' the line count the same for the engine.
        If Val(Data.getdata(Data.FindValue("盘扣式是否计算风载"))) = 0 Then
            PrintLine(h, formatStr("0.3", 15))
            PrintLine(h, formatStr("0.24", 15))
            PrintLine(h, formatStr("1.2", 15))
        Else
            PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式基本风压")), 15))
            PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式风荷载体型系数")), 15))
            PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式风荷载高度变化系数")), 15))
        End If

        PrintLine(h, formatStr(Data.getdata(Data.FindValue("满堂脚手架是否算地基")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式地基承载力标准值")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式基础底面面积")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("盘扣式脚手架地基承载力调整系数")), 15))

        PrintLine(h, formatStr(Data.getdata(Data.FindValue("满堂脚手架是否算楼板")), 15))
        ' The stored rebar level is written plus one, so a stored 0 is written as 1.
        PrintLine(h, formatStr(Val(Data.getdata(Data.FindValue("钢筋级别"))) + 1, 15))      '现浇板楼盖钢筋种类
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("楼板的混凝土号")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("每标准层施工天数")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("每平方米楼板截面的钢筋面积")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("计算楼板的宽度")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("计算楼板的厚度")), 15))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("计算楼板的跨度")), 15))
        FileClose(h)
        Exit Function
merror:
        ' Any error from the lines above lands here: its description is shown and the handle is
        ' closed so the file is not left open.
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(h)
    End Function

    ''' <summary>
    ''' Only the button at index 1 opens the load-parameter form; other buttons do nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", vbOKOnly, "提示")
    End Sub

    ''' <summary>
    ''' The global is cleared first so only a value set by frmTable counts. If the modal table
    ''' returns nothing, the current text is kept.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        Call WriteTip(strT)
    End Sub

    ''' <summary>
    ''' A path that ends in a backslash gets "bmp\" appended; otherwise "/bmp/" is used, so "C:\App"
    ''' becomes "C:\App/bmp/SlabPKM.bmp".
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath + "bmp\"
        Else
            strPath = strPath + "/bmp/"
        End If
        PictureEdit2.Image = Image.FromFile(strPath & "SlabPKM.bmp")
    End Sub

    ''' <summary>
    ''' The wind control's own checkbox is hidden and forced on, so the user cannot turn that option
    ''' off from this form.
    ''' </summary>
    Private Sub setControl()
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
    End Sub

    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
        End If
    End Sub

    Public Overrides Sub SecondBeamMatter()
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

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        ' Opens the structural safety coefficient form with argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
