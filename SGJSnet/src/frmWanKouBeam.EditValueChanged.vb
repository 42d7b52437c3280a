' Keeps the beam form's picture in step with its inputs: a change to any of the listed editors
' calls DrawWMFPic, so the drawing is rebuilt after each edit. Leaving SpinEdit3 can also switch
' the spacing mode held in mstrParam and shown in ButtonEdit7 back to automatic. Two buttons hand
' off to output writing and to the structural coefficient form.
Imports DevExpress.XtraEditors
Imports TxTextControl
Partial Public Class frmWanKouBeam
    Inherits BaseForm

    Private Sub SpinEdit3_Leave(sender As Object, e As EventArgs) Handles SpinEdit3.Leave
        ' The spin value is checked against the item GetSubStr takes from mstrParam at index 2
        ' with comma separators; only a mismatch counts as a user edit and drops the manual
        ' spacing mode.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ' Setting this text raises ButtonEdit7_EditValueChanged, so the picture is redrawn
            ' without a separate call here.
            ButtonEdit7.Text = "软件自动调整"
            ' Replace changes every occurrence; if mstrParam holds no manual-mode text it stays
            ' unchanged, though ButtonEdit7 still shows automatic.
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub


    Private Sub TextEdit23_Leave(sender As Object, e As EventArgs) Handles TextEdit23.Leave

    End Sub

    Private Sub ButtonEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit5_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub


    Private Sub PopupContainerEdit5_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Both folder arguments are built from app.path() with a trailing backslash, so the callee
        ' can append file names directly.
        Call gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub
    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click

        frmStructSafeCoff.ShowMe(0)
    End Sub


End Class
