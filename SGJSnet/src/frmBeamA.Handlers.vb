' Handles this form's events: combo choices enable or disable dependent inputs, and buttons open
' dialogs whose results come back through the shared strings gstrReturnVal and gstrReturnVal1,
' which each handler clears afterwards. mstrParam holds a comma list of spacing mode, pole count
' and TextEdit14's value, and ButtonEdit7, SpinEdit3 and the spacing dialog keep it in step.
' Layout changes call DrawWMFPic to redraw the preview. yWritePara writes a value from Data, or a
' default when Data lacks the key, through a WINIF writer.
Partial Public Class frmBeamA
    Inherits BaseForm

    Private Sub IfSheer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IfSheer.SelectedIndexChanged
        ' Only index 1 enables the two inputs; any other index, including -1 with nothing
        ' selected, disables them.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True

        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False

        End If
    End Sub
    Private Sub yWritePara(ByVal yClsWinIf As WINIF, ByVal yLpname As String, ByVal yStr As String, ByVal yInial As String, Optional ByVal yStrName As String = "")
        Dim yValue As String
        ' The key name is reused as the written name unless another one is given.
        If yStrName = "" Then yStrName = yStr
        ' FindValue returns -1 when the key is missing, so yInial is written instead.
        If Data.FindValue(yStr, "") = -1 Then
            yValue = yInial
        Else
            yValue = Data.getdata(Data.FindValue(yStr, ""))
        End If
        yClsWinIf.Lpname = yLpname
        yClsWinIf.WriString(yStrName, yValue)
    End Sub

    ' The handlers below follow frmLunKouBeamA, whose layout this form shares; ButtonEdit6 holds
    ' the spacing that ButtonEdit4 holds there.
    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Clearing first means an empty result after the dialog shows nothing was picked, so the
        ' current text is kept.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Both choices reset the spacing mode to automatic, because manual distances set for one
        ' support layout do not fit the other. Any other index still redraws but leaves the labels
        ' unchanged.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0 '龙骨间距
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit6.Enabled = True
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit4.Enabled = False
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1 '龙骨间距+托梁间距
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit6.Enabled = False
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim mintHJB As Integer
        ' Index 0 gives 7 and index 1 gives 8, so the flag is 0. Only index -1, with nothing
        ' selected, gives 6 and flag 1.
        mintHJB = ComboBoxEdit2.SelectedIndex + 7
        If mintHJB = 6 Then
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If
        UpdateData(True, Me)
        ' The dialog receives mintHJB - 7, which is the combo index again, and TextEdit14 scaled
        ' by 1000, so 0.6 becomes 600.
        frmSuportDisAdjust.ShowMe2(mintHJB - 7, c2dbl(TextEdit23.Text), CInt(SpinEdit4.Text), c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True, 0)
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            ' The first result field is the mode and the second the pole count. The count is
            ' copied only in manual mode.
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            Me.mstrParam = gstrReturnVal
            Me.mstrDis = gstrReturnVal1
        End If
        ' This runs even when the dialog returns nothing, so the shared value always matches
        ' mstrDis.
        gstrLKBeamPole = mstrDis
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    ' Another pole count makes the manual distances unusable, so spacing returns to automatic.
    Private Sub SpinEdit3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' The second field of mstrParam is the pole count saved with the last spacing setup.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ' Each layout field redraws the preview.
    Private Sub Layout_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.EditValueChanged, ComboBoxEdit8.EditValueChanged, TextEdit23.EditValueChanged, ButtonEdit7.EditValueChanged, TextEdit9.EditValueChanged, TextEdit14.EditValueChanged, TextEdit15.EditValueChanged, SpinEdit3.EditValueChanged, SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    ' GB50068 (index 0) fills in its factor pair and locks it; custom factors (index 1) stay editable.
    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
        If Combo_Load.SelectedIndex = 0 Then
            ' These fixed factors overwrite what was typed, and they remain after switching back
            ' to index 1 until edited.
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        End If
    End Sub
End Class
