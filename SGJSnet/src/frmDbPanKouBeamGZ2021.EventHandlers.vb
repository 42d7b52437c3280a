' Event handlers for the form: changes in three input controls redraw the preview through
' DrawWMFPic, one button writes the output book and another opens frmStructSafeCoff.
Partial Public Class frmDbPanKouBeamGZ2021
    Inherits BaseForm

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()

    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Both paths end in a backslash, so they are folder prefixes under app.path.
        Call gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        Call frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub TextEdit36_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit36.Leave
        ' Val gives 0 for blank or non-numeric text, so "abc" or "0.9" both fail the 1.0 minimum.
        If Val(Me.TextEdit36.Text) < 1.0 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            ' Focus goes back to the box, but the bad value stays in it.
            TextEdit36.Focus()
        End If
    End Sub
End Class
