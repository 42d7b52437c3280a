' A form for choosing a secondary beam's section type and size from a radio group of ten options,
' each with its own combo box or group of text boxes. Changing the radio selection enables only
' that option's editors and rebuilds the result. Any edit in a handled editor also rebuilds the
' result through SetValue, which writes the shared globals gstrReturnVal, gstrReturnVal1 and
' gstrSecondBeaamType. The button pushes the current choice to the active MDI child of frmM by
' calling its SecondBeamMatter method, which reads those globals after they are refreshed.
Partial Public Class frmSecondMatterSel
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Every handled editor is disabled first, so after the Select Case only the editors of the
        ' chosen option stay enabled, whatever was enabled before. TextEdit14 to TextEdit18 are
        ' not touched here.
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
        ' Options 0, 1, 2, 4, 5 and 9 each use one combo box. Options 3, 6, 7 and 8 use two, three
        ' or four free-text boxes. An index outside 0 to 9, such as -1 with no selection, leaves
        ' everything disabled.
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


        ' The result is rebuilt right away, so the globals always match the newly chosen option
        ' even before any editor is touched.
        SetValue()
    End Sub
    ''' <summary>
    ''' Builds gstrReturnVal as display text and gstrReturnVal1 as a comma-separated code whose
    ''' first field is the option index. Combo options store the combo's SelectedIndex, and text
    ''' options store the raw box texts in order. Only the selected option's editors are read, so
    ''' edits in other groups do not change the result.
    ''' </summary>
    Private Sub SetValue()

        ' For an index outside 0 to 9 no case runs, and both globals keep their previous values.
        Select Case RadioGroup1.SelectedIndex
            Case 0
                gstrReturnVal = "" & ComboBoxEdit5.Text
                ' With no combo item chosen, SelectedIndex is -1, so the code becomes "0,-1".
                gstrReturnVal1 = "0," & ComboBoxEdit5.SelectedIndex
            Case 1
                gstrReturnVal = "" & ComboBoxEdit1.Text & ":""U""口水平"
                gstrReturnVal1 = "1," & ComboBoxEdit1.SelectedIndex
            Case 2
                gstrReturnVal = "" & ComboBoxEdit2.Text & ":""U""口竖向"
                gstrReturnVal1 = "2," & ComboBoxEdit2.SelectedIndex
            Case 3
                gstrReturnVal = "木方:" & TextEdit1.Text & "×" & TextEdit2.Text & "mm"
                ' Texts are inserted unchecked. TextEdit1 = "50" and TextEdit2 = "100" give
                ' "3,50,100", and an empty box gives "3,,100". A comma typed into a box adds an
                ' extra field.
                gstrReturnVal1 = "3," & TextEdit1.Text & "," & TextEdit2.Text
            Case 4
                gstrReturnVal = "双钢管:" & ComboBoxEdit3.Text
                gstrReturnVal1 = "4," & ComboBoxEdit3.SelectedIndex
            Case 5
                gstrReturnVal = "单钢管:" & ComboBoxEdit4.Text
                gstrReturnVal1 = "5," & ComboBoxEdit4.SelectedIndex
            Case 6
                gstrReturnVal = "方钢管:" & TextEdit3.Text & "×" & TextEdit4.Text & "×" & TextEdit5.Text & "mm"
                gstrReturnVal1 = "6," & TextEdit3.Text & "," & TextEdit4.Text & "," & TextEdit5.Text
            Case 7
                gstrReturnVal = "C型钢水平:" & TextEdit6.Text & "×" & TextEdit7.Text & "×" & TextEdit8.Text & "×" & TextEdit12.Text
                gstrReturnVal1 = "7," & TextEdit6.Text & "," & TextEdit7.Text & "," & TextEdit8.Text & "," & TextEdit12.Text
            Case 8
                gstrReturnVal = "C型钢竖向:" & TextEdit9.Text & "×" & TextEdit10.Text & "×" & TextEdit11.Text & "×" & TextEdit13.Text
                gstrReturnVal1 = "8," & TextEdit9.Text & "," & TextEdit10.Text & "," & TextEdit11.Text & "," & TextEdit13.Text
            Case 9
                ' Option 9 takes its label from TextEdit14 and its code fields from TextEdit15 to
                ' TextEdit18, while ComboBoxEdit6 is the editor enabled for this option.
                gstrReturnVal = "自定义类型:" & TextEdit14.Text
                gstrReturnVal1 = "9," & TextEdit15.Text & "," & TextEdit16.Text & "," & TextEdit17.Text & "," & TextEdit18.Text
        End Select
        ' This runs even when no case matched, so it then re-copies the old gstrReturnVal.
        gstrSecondBeaamType = gstrReturnVal
    End Sub

    ''' <summary>
    ''' These handlers exist only to recompute the globals whenever a combo selection or text value
    ''' changes. The handlers for the boxes in options 3, 6, 7 and 8 repeat this below.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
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

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Without a parent container the button does nothing, not even refreshing the globals.
        If Me.Parent Is Nothing Then
            Exit Sub
        End If
        ' The globals are refreshed before the call so SecondBeamMatter sees the current editor
        ' values.
        SetValue()
        ' Any failure, such as no active MDI child, a child that is not a BaseForm, or an error
        ' inside SecondBeamMatter, is caught and ignored, so the click then has no visible effect.
        Try
            Dim temp1 As BaseForm
            temp1 = frmM.ActiveMdiChild
            temp1.SecondBeamMatter()
        Catch ex As Exception

        End Try
        
    End Sub
End Class
