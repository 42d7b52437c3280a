' The Cal button copies the form's entries into data and writes the output book; Exit closes the
' form.
Partial Public Class frmWorkingload

    Private Sub cmdCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal.Click
        ' Runs before WriteBook so the output uses the current entries.
        Call UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 38, Me, "")
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
