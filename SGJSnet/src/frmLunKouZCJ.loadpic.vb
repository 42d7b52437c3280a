' Fills editors from picker results shared through gstrReturnVal, copying a value only when it is
' non-empty, and loads the preview picture from a bmp folder under the application path.
Partial Public Class frmLunKouZCJ
    Inherits BaseForm

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Cleared before the modal dialog so a stale value from an earlier pick is not written
        ' into ButtonEdit3 when nothing is chosen.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit3.Text = gstrReturnVal
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    Private Sub loadpic()
        Dim strPath As String = app.path

        ' Adds the separator only when missing, so "C:\App" and "C:\App\" both become
        ' "C:\App\bmp\".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "\bmp\"
        End If

        ' Image.FromFile throws if the bitmap is absent.
        PictureEdit1.Image = Image.FromFile(strPath & "SlabPK.bmp")
    End Sub

    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = False
    End Sub

    Public Overrides Sub TuoLangMatter()
        ' An empty result leaves the popup open and its text unchanged.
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

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub
End Class
