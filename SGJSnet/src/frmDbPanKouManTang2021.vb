' Drives a scaffold-calculation form built on BaseForm: editor events keep dependent fields
' enabled or filled with coefficient values, and Calc runs the whole calculation. Calc gates one
' standard choice behind gUpdateCheck and validates the slab inputs in SlabCheckData. It then
' saves the data file, runs the external JS.exe engine with the PKMANT argument and, when its
' result file appears, writes the report through gclsOutPut. Shared globals carry state between
' steps: gstrReturnVal is cleared before the frmTable dialog and at the start of Calc, and
' gblnTable decides whether report writing is refused. The handlers for ComboBoxEdit19 and
' ComboBoxEdit20 both call GetXisu_JSJ, so the derived coefficient depends only on their current
' indices.
Partial Public Class frmDbPanKouManTang2021
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Public WithEvents lets the Handles clauses in this class bind these editors; FLDays,
    ''' FLLength and FLWidthRatio are read by SlabCheckData before any file is written.
    ''' </summary>
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit36 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouManTang2021_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        glngModSign = 1
        Call loadpic()
        setControl()

    End Sub
    Public Overrides Sub Calc(calType As Integer)
        Call UpdateData(True, Me)

        ' Val turns a missing or non-numeric stored choice into 0, so only a stored 2 reaches the
        ' gUpdateCheck gate; when that check fails, frmMsg is shown and nothing is saved or run.
        Dim _规范选择 As Integer = Val(Data.getdata(FindValue("盘扣式规范选择", "")))
        If gUpdateCheck("v6.0") = False And _规范选择 = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        gstrReturnVal = ""
        ' SlabCheckData shows its own messages, so a failed check just ends Calc here.
        If SlabCheckData() = False Then
            Exit Sub
        End If
        Dim cmd As String

        '将数据写入.DAT文件
        If SaveDataToFile() Then
            ' Deleting the previous result first means the existence check after JS.exe can only
            ' succeed on output from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            cmd = app.path() & "\JS.exe PKMANT"
            ' Shell waits for JS.exe to exit before the result file is checked.
            ' If the result file is not there by then, Calc exits without a report or a message.
            Shell(cmd, AppWinStyle.MinimizedFocus, True)
            Threading.Thread.Sleep(500)
            If Dir(SGJSnet.getCFGPath() & "CAL_XXXX.DAT", FileAttribute.Normal) <> "" Then

                '写计算书
                If calType = 1 Then
                    If gblnTable = True Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 403, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 403, Me, "")
                End If
            Else
                Exit Sub
            End If
            If Dir(getCFGPath() & "CAL_TPANKOUZCJ.dat", FileAttribute.Normal) <> "" Then
            End If
        Else
            ' A False from SaveDataToFile ends Calc before the engine is started.
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Both checks run even after the first fails, so two messages can appear and focus ends on
    ''' FLWidthRatio; the result is False if either fails.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        ' Val reads blank or non-numeric text as 0, so an empty day count fails, as does 1.5; 2
        ' passes.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If
        ' Equal lengths pass: a short side of 6 with a long side of 4 fails, while 4 and 4 passes.
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If

        Exit Function
    End Function
    ''' <summary>
    ''' Indices 0 and 2 leave TextEdit41 editable; any other index, including 1 or -1, locks it and
    ''' resets its text to 1.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)  '选择施工参数或高支模计算规范时发生
        If ComboBoxEdit1.SelectedIndex = 0 Then '不满堂红
            TextEdit41.Enabled = True

        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then '局部满堂红+边跨设置斜撑
            TextEdit41.Enabled = True

        Else
            TextEdit41.Enabled = False
            TextEdit41.Text = 1
        End If

        Exit Sub
    End Sub
    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' An index outside 0 to 3 leaves PopupContainerEdit5's text unchanged, but the popup is
        ' still closed.
        Select Case ComboBoxEdit15.SelectedIndex
            Case 0 '全板
                PopupContainerEdit5.Text = 0.3
            Case 1 '面宽
                PopupContainerEdit5.Text = 0.35
            Case 2 '屋向
                PopupContainerEdit5.Text = 0.35
            Case 3 '全板(木楼板)
                PopupContainerEdit5.Text = 0.1
        End Select
        PopupContainerEdit5.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        ' Indices 1 and 2 share 0.17; any index other than 0, 1 or 2 keeps the previous text.
        Select Case ComboBoxEdit16.SelectedIndex
            Case 0 '非封闭自然通风
                PopupContainerEdit1.Text = 0.16
            Case 1, 2
                PopupContainerEdit1.Text = 0.17
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Every index other than 0 and 1, including -1 after clearing, yields 3.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit4.Text = 1

        ElseIf ComboBoxEdit2.SelectedIndex = 1 Then
            PopupContainerEdit4.Text = 2

        Else
            PopupContainerEdit4.Text = 3

        End If
        PopupContainerEdit4.ClosePopup()
    End Sub
    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' Only index 0 enables TextEdit25 to TextEdit28; index 1 and every other value, including
        ' -1, disable them, and their text is left as is.
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0 '不考虑基础下沉
                TextEdit25.Enabled = True
                TextEdit26.Enabled = True
                TextEdit27.Enabled = True
                TextEdit28.Enabled = True
            Case 1 '考虑基础下沉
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

    ' As in frmPanKouManTang2021, whose layout and engine run this form shares.
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Cleared first so that text left by an earlier dialog is not copied in; ButtonEdit3
        ' changes only if frmTable sets a non-empty value, so cancelling keeps the old text.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub TextEdit34_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit34.EditValueChanged
    End Sub

    Private Sub Label60_Click(sender As Object, e As EventArgs) Handles Label60.Click
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit4.CheckedChanged
        ' TextEdit3 follows the checkbox; unchecking only disables it and keeps whatever it holds.
        TextEdit3.Enabled = CheckEdit4.Checked
    End Sub

    Private Sub ComboBoxEdit20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit20.SelectedIndexChanged
        ' Index 2 gives 1.0 whatever ComboBoxEdit19 holds, so it is pinned to 0 and locked.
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

    ' The coefficient from both combos: 0.8 or 0.4, 0.9 or 0.5, or 1.0.
    Private Sub GetXisu_JSJ()
        ' ComboBoxEdit19 index 0 picks the higher value and any other index, including -1, the
        ' lower; e.g. ComboBoxEdit20 at 1 with ComboBoxEdit19 at 1 gives "0.5". If ComboBoxEdit20
        ' has no selection the text is kept but the popup still closes.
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
        ' Val reads only the leading number, so blank text counts as 0 and "0.95" fails while
        ' "1.2x" passes; focus is sent back to the field, but leaving is not otherwise blocked.
        If Val(TextEdit36.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit36.Focus()
        End If
    End Sub
End Class
