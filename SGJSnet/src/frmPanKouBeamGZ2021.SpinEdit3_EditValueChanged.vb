' Event handlers for the form's inputs: most value changes redraw the preview through DrawWMFPic,
' the SpinEdit3 count also decides which of two buttons are usable, and other handlers export
' output, open the structure coefficient dialog, validate the adjustment factor and fill a default
' diameter.
Partial Public Class frmPanKouBeamGZ2021
    Inherits SGJSnet.BaseForm

    Private Sub SpinEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit3.EditValueChanged
        Call DrawWMFPic()
        ' A value of 0 disables both buttons, 1 enables only ButtonEdit3, and anything else,
        ' negatives included, enables both.
        If CInt(SpinEdit3.Text) = 0 Then
            ButtonEdit7.Enabled = False
            ButtonEdit3.Enabled = False
        ElseIf CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
            ButtonEdit3.Enabled = True
        Else
            ButtonEdit7.Enabled = True
            ButtonEdit3.Enabled = True
        End If
    End Sub

    Private Sub SpinEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit4.EditValueChanged
        Call DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit7.EditValueChanged
        Call DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit5.EditValueChanged
        Call DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Both paths are built from the application folder, with images taken from its bmp
        ' subfolder.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        My.Forms.frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub TextEdit36_Leave(sender As Object, e As EventArgs) Handles TextEdit36.Leave
        ' Val gives 0 for blank or non-numeric text, so those entries also fail and keep focus
        ' here.
        If Val(TextEdit36.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit36.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' Only index 0 gives 48.3; every other index, including -1 when nothing is selected, gives
        ' 60.3.
        If ComboBoxEdit7.SelectedIndex = 0 Then
            TextEdit24.Text = "48.3"
        Else
            TextEdit24.Text = "60.3"
        End If
    End Sub
End Class
