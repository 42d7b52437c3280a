' Lets the user pick one of ten options in RadioGroup1, enter its sizes, and publish the choice
' through shared fields in mdlPublic. Changing the radio choice enables only that option's inputs
' and then rebuilds the result. Every combo and text change handler rebuilds it too, so the shared
' fields follow the screen after each edit. SetValue is the only place that writes gstrReturnVal
' (display text), gstrReturnVal1 (a comma-separated code) and gstrTuoLiangType. SimpleButton3
' refreshes those fields and then asks the active MDI child of frmM to apply them through
' TuoLangMatter.
Partial Public Class frmTopMatterSel


    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles RadioGroup1.SelectedIndexChanged
        ' Everything is disabled first so that only the controls of the newly chosen option stay
        ' editable; without this, inputs from the previously chosen option would remain enabled.
        TextEdit1.Enabled = False
        TextEdit2.Enabled = False
        ComboBoxEdit1.Enabled = False
        ComboBoxEdit2.Enabled = False
        ComboBoxEdit3.Enabled = False
        ComboBoxEdit4.Enabled = False
        ComboBoxEdit5.Enabled = False
        ComboBoxEdit6.Enabled = False
        TextEdit3.Enabled = False
        TextEdit4.Enabled = False
        TextEdit5.Enabled = False
        TextEdit6.Enabled = False
        TextEdit7.Enabled = False
        TextEdit8.Enabled = False
        TextEdit9.Enabled = False
        TextEdit10.Enabled = False
        TextEdit11.Enabled = False
        TextEdit12.Enabled = False
        TextEdit13.Enabled = False
        ' Indexes 0 to 9 each enable their own inputs; any other index, such as -1, leaves every
        ' input disabled.
        Select Case RadioGroup1.SelectedIndex
            Case 0
                ComboBoxEdit5.Enabled = True
            Case 1
                ComboBoxEdit1.Enabled = True
            Case 2
                ComboBoxEdit2.Enabled = True
            Case 3
                TextEdit1.Enabled = True
                TextEdit2.Enabled = True
            Case 4
                ComboBoxEdit3.Enabled = True
            Case 5
                ComboBoxEdit4.Enabled = True
            Case 6
                TextEdit3.Enabled = True
                TextEdit4.Enabled = True
                TextEdit5.Enabled = True
            Case 7
                TextEdit6.Enabled = True
                TextEdit7.Enabled = True
                TextEdit8.Enabled = True
                TextEdit12.Enabled = True
            Case 8
                TextEdit9.Enabled = True
                TextEdit10.Enabled = True
                TextEdit11.Enabled = True
                TextEdit13.Enabled = True
            Case 9
                ComboBoxEdit6.Enabled = True
        End Select
        ' The result is rebuilt here as well, because switching options changes which controls
        ' SetValue reads even when no input value changed.
        SetValue()
    End Sub
    ''' <summary>
    ''' Rebuilds the shared result from the current radio choice. gstrReturnVal1 always begins with
    ''' the option index, followed by either the combo's SelectedIndex or the raw text of each size
    ''' box, while gstrReturnVal holds a readable label.
    ''' </summary>
    Private Sub SetValue()
        ' An index outside 0 to 9 matches no case, so both return strings keep their previous
        ' values and gstrTuoLiangType is copied from whatever gstrReturnVal already held.
        Select Case RadioGroup1.SelectedIndex
            Case 0
                mdlPublic.gstrReturnVal = "" & Me.ComboBoxEdit5.Text
                ' The code stores the list position, not the item text: with the third item chosen
                ' it becomes "0,2".
                mdlPublic.gstrReturnVal1 = "0," & Me.ComboBoxEdit5.SelectedIndex
            Case 1
                mdlPublic.gstrReturnVal = "" & Me.ComboBoxEdit1.Text & ":""U""口水平"
                mdlPublic.gstrReturnVal1 = "1," & Me.ComboBoxEdit1.SelectedIndex
            Case 2
                mdlPublic.gstrReturnVal = "" & Me.ComboBoxEdit2.Text & ":""U""口竖向"
                mdlPublic.gstrReturnVal1 = "2," & Me.ComboBoxEdit2.SelectedIndex
            Case 3
                mdlPublic.gstrReturnVal = "木方:" & TextEdit1.Text & "×" & TextEdit2.Text & "mm"
                ' Text values are joined exactly as typed, with no parsing. TextEdit1 = 50 and
                ' TextEdit2 = 100 give a label ending in 50×100mm and the code "3,50,100"; empty
                ' boxes leave empty fields, such as "3,,".
                mdlPublic.gstrReturnVal1 = "3," & TextEdit1.Text & "," & TextEdit2.Text
            Case 4
                mdlPublic.gstrReturnVal = "双钢管:" & Me.ComboBoxEdit3.Text
                mdlPublic.gstrReturnVal1 = "4," & Me.ComboBoxEdit3.SelectedIndex
            Case 5
                mdlPublic.gstrReturnVal = "单钢管:" & Me.ComboBoxEdit4.Text
                mdlPublic.gstrReturnVal1 = "5," & Me.ComboBoxEdit4.SelectedIndex
            Case 6
                mdlPublic.gstrReturnVal = "方钢管:" & TextEdit3.Text & "×" & TextEdit4.Text & "×" & TextEdit5.Text & "mm"
                mdlPublic.gstrReturnVal1 = "6," & TextEdit3.Text & "," & TextEdit4.Text & "," & TextEdit5.Text
            Case 7
                mdlPublic.gstrReturnVal = "C型钢水平:" & TextEdit6.Text & "×" & TextEdit7.Text & "×" & TextEdit8.Text & "×" & TextEdit12.Text
                mdlPublic.gstrReturnVal1 = "7," & TextEdit6.Text & "," & TextEdit7.Text & "," & TextEdit8.Text & "," & TextEdit12.Text
            Case 8
                mdlPublic.gstrReturnVal = "C型钢竖向:" & TextEdit9.Text & "×" & TextEdit10.Text & "×" & TextEdit11.Text & "×" & TextEdit13.Text
                mdlPublic.gstrReturnVal1 = "8," & TextEdit9.Text & "," & TextEdit10.Text & "," & TextEdit11.Text & "," & TextEdit13.Text
            Case 9
                ' Here the label and the code come from different boxes: the label uses TextEdit14
                ' alone, while the code holds TextEdit15 to TextEdit18, giving five
                ' comma-separated fields counting the leading 9.
                mdlPublic.gstrReturnVal = "自定义类型:" & TextEdit14.Text
                mdlPublic.gstrReturnVal1 = "9," & TextEdit15.Text & "," & TextEdit16.Text & "," & TextEdit17.Text & "," & TextEdit18.Text
        End Select
        ' Copies the display text into gstrTuoLiangType, so code that reads that field sees the
        ' same value as gstrReturnVal.
        mdlPublic.gstrTuoLiangType = mdlPublic.gstrReturnVal
    End Sub
    ''' <summary>
    ''' Each change handler below only calls SetValue. SetValue reads just the selected option's
    ''' controls, so a change to another option's control rewrites the same values again.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        SetValue()

    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit7.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit12_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit12.EditValueChanged
        SetValue()

    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged
        SetValue()

    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles SimpleButton3.Click

        ' Does nothing when the form has no parent container.
        If Me.Parent Is Nothing Then Exit Sub
        ' Refreshes the shared fields right before they are used, in case no change event has run
        ' since the form opened.
        SetValue()

        Try
            ' If frmM has no active MDI child, the cast yields Nothing and the call throws; if the
            ' child is not a BaseForm, the cast itself throws. Both exceptions are caught and
            ' ignored, so the click then does nothing beyond updating the shared fields.
            CType(frmM.ActiveMdiChild, BaseForm).TuoLangMatter()
        Catch ex As Exception

        End Try

    End Sub

End Class
