' Fills the form's second drop-down according to the first one's choice, and runs the output and
' close buttons. Picking entry 0 or 1 in ComboBoxEdit1 clears ComboBoxEdit2, reloads it with that
' group's list and preselects a default. SimpleButton1 sets two global flags, passes the form to
' UpdateData and then to gclsOutPut.WriteBook. SimpleButton2 disposes the form.
Option Strict Off
Option Explicit On
Partial Public Class frmSteelSupper
    ''' <summary>
    ''' Only indices 0 and 1 are handled; any other index, such as -1 when nothing is selected,
    ''' leaves ComboBoxEdit2 unchanged.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Select Case Me.ComboBoxEdit1.SelectedIndex
            Case 0
                With Me.ComboBoxEdit2
                    ' Clearing first keeps repeated switches between the two groups from adding
                    ' duplicate entries.
                    .Properties.Items.Clear()
                    .Properties.Items.Add("10号工字钢")
                    .Properties.Items.Add("12.6号工字钢")
                    .Properties.Items.Add("14号工字钢")
                    .Properties.Items.Add("16号工字钢")
                    .Properties.Items.Add("18号工字钢")
                    .Properties.Items.Add("20a号工字钢")
                    .Properties.Items.Add("20b号工字钢")
                    .Properties.Items.Add("22a号工字钢")
                    .Properties.Items.Add("22b号工字钢")
                    .Properties.Items.Add("25a号工字钢")
                    .Properties.Items.Add("25b号工字钢")
                    .Properties.Items.Add("28a号工字钢")
                    .Properties.Items.Add("28b号工字钢")
                    .Properties.Items.Add("32a号工字钢")
                    .Properties.Items.Add("32b号工字钢")
                    .Properties.Items.Add("32c号工字钢")
                    .Properties.Items.Add("36a号工字钢")
                    .Properties.Items.Add("36b号工字钢")
                    .Properties.Items.Add("36c号工字钢")
                    .Properties.Items.Add("40a号工字钢")
                    .Properties.Items.Add("40b号工字钢")
                    .Properties.Items.Add("40c号工字钢")
                    .Properties.Items.Add("45a号工字钢")
                    .Properties.Items.Add("45b号工字钢")
                    .Properties.Items.Add("45c号工字钢")
                    .Properties.Items.Add("50a号工字钢")
                    .Properties.Items.Add("50b号工字钢")
                    .Properties.Items.Add("50c号工字钢")
                    .Properties.Items.Add("56a号工字钢")
                    .Properties.Items.Add("56b号工字钢")
                    .Properties.Items.Add("56c号工字钢")
                    .Properties.Items.Add("63a号工字钢")
                    .Properties.Items.Add("63b号工字钢")
                    .Properties.Items.Add("63c号工字钢")
                    ' Index 8 is the ninth entry, counting "10号工字钢" as 0, so "22b号工字钢" becomes the
                    ' default.
                    .SelectedIndex = 8
                End With
            Case 1
                With Me.ComboBoxEdit2
                    ' The same clear-then-fill pattern is used for the five-entry group.
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Ф609/16")
                    .Properties.Items.Add("Ф609/14")
                    .Properties.Items.Add("Ф580/14")
                    .Properties.Items.Add("Ф580/12")
                    .Properties.Items.Add("Ф406")
                    ' Index 0 preselects "Ф609/16".
                    .SelectedIndex = 0
                End With
        End Select
    End Sub

   
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Both global flags are assigned before UpdateData and WriteBook run, so both calls see
        ' these values.
        gblnWordBookOut = True
        gblnUnload = False
        Call UpdateData(True, Me)
        ' Both folder paths are built by appending "\bmp\" and "\" to app.path(), which assumes
        ' that value has no trailing separator.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 36, Me, "")
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Disposing the form closes it without calling UpdateData or WriteBook.
        Dispose()

    End Sub
End Class
