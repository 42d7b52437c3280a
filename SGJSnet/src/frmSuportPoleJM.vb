' Lets the user choose one of five kinds of input through a radio group, enabling only the editors
' that belong to that choice. On confirm, it writes a display string and a coded string into two
' shared globals, then calls FinishSelJM on the active MDI child form.
Partial Public Class frmSuportPoleJM
    '当选中索引发生变化时。
    Private Sub setControl()
        ' All six editors are disabled first, so only the group for the selected index ends up
        ' enabled, and an index outside 0 to 4 leaves all of them disabled.
        ComboBoxEdit2.Enabled = False
        ComboBoxEdit1.Enabled = False
        ComboBoxEdit3.Enabled = False
        TextEdit4.Enabled = False
        TextEdit1.Enabled = False
        TextEdit2.Enabled = False
        Select Case Me.RadioGroup1.SelectedIndex
            Case 0
                ComboBoxEdit2.Enabled = True
            Case 1
                ComboBoxEdit1.Enabled = True
            Case 2
                TextEdit4.Enabled = True
                TextEdit1.Enabled = True
            Case 3
                TextEdit2.Enabled = True
            Case 4
                ComboBoxEdit3.Enabled = True
            Case Else
        End Select
    End Sub
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        setControl()
    End Sub
    '设置返回值
    Private Sub SetValue()
        ' An index outside 0 to 4 leaves both globals holding their earlier values.
        Select Case RadioGroup1.SelectedIndex
            Case 0
                gstrReturnVal = "" & ComboBoxEdit2.Text
                ' gstrReturnVal1 holds the option index, then comma-separated values; for example,
                ' option 2 with 60 and 3 gives "2,60,3".
                gstrReturnVal1 = "0," & ComboBoxEdit2.SelectedIndex
            Case 1
                gstrReturnVal = "" & ComboBoxEdit1.Text
                gstrReturnVal1 = "1," & ComboBoxEdit1.SelectedIndex
            Case 2   '钢管
                gstrReturnVal = "钢管: " & TextEdit4.Text & "×" & TextEdit1.Text & "mm"
                gstrReturnVal1 = "2," & TextEdit4.Text & "," & TextEdit1.Text
            Case 3   '圆钢
                gstrReturnVal = "圆钢: " & TextEdit2.Text & "mm"
                gstrReturnVal1 = "3," & TextEdit2.Text
            Case 4
                gstrReturnVal = "" & ComboBoxEdit3.Text
                gstrReturnVal1 = "4," & ComboBoxEdit3.SelectedIndex
        End Select
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Without a parent container, nothing is written or sent.
        If Me.Parent Is Nothing Then Exit Sub
        Call SetValue()
        Try
            Dim frmNow As BaseForm
            ' Any exception from this cast or the call below is caught and ignored, and the
            ' globals stay set.
            frmNow = MdiMain.frmM.ActiveMdiChild

            frmNow.FinishSelJM()
        Catch ex As Exception
        End Try
    End Sub
End Class
