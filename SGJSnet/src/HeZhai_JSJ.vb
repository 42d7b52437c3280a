' Fills three popup editors with preset numbers chosen from the item picked in a matching combo
' box. Each handler turns the selected index into a number, writes it to the editor's Text and
' then closes that editor's popup. ComboBoxEdit1 and ComboBoxEdit3 also read the flags blnLanGan
' and glngJSJSign, which these handlers never set. So the same index can give different numbers
' depending on those flags.
Imports DevExpress.XtraEditors

Partial Public Class HeZhai_JSJ
    ''' <summary>
    ''' Maps ComboBoxEdit2 to PopupContainerEdit3. Indexes 1 and 2 give the same value. Any other
    ''' index, such as -1 when nothing is selected, leaves the text unchanged but still closes the
    ''' popup.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                ' The Double is converted to text implicitly, so the editor shows a string such as
                ' "0.3".
                Me.PopupContainerEdit3.Text = 0.3


            Case 1
                Me.PopupContainerEdit3.Text = 0.35
            Case 2
                Me.PopupContainerEdit3.Text = 0.35
            Case 3
                Me.PopupContainerEdit3.Text = 0.1
        End Select
        ' Closes the popup after the value is written, so a single pick both sets the number and
        ' dismisses the popup.
        Me.PopupContainerEdit3.ClosePopup()

    End Sub

    ''' <summary>
    ''' Maps ComboBoxEdit1 to PopupContainerEdit2, choosing between two tables with blnLanGan.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Zero selects the lower table (0.11 or 0.14). Any other value selects the higher one
        ' (0.16 or 0.17). For example, index 1 gives 0.14 when the flag is 0 and 0.17 otherwise.
        If blnLanGan = 0 Then
            Select Case Me.ComboBoxEdit1.SelectedIndex
                Case 0
                    Me.PopupContainerEdit2.Text = 0.11


                Case 1
                    Me.PopupContainerEdit2.Text = 0.14
                Case 2
                    Me.PopupContainerEdit2.Text = 0.14
            End Select
        Else
            Select Case Me.ComboBoxEdit1.SelectedIndex
                Case 0
                    Me.PopupContainerEdit2.Text = 0.16


                Case 1
                    Me.PopupContainerEdit2.Text = 0.17
                Case 2
                    Me.PopupContainerEdit2.Text = 0.17
            End Select
        End If
        Me.PopupContainerEdit2.ClosePopup()

    End Sub

    ''' <summary>
    ''' Maps ComboBoxEdit3 to PopupContainerEdit1 using one table for each glngJSJSign value from 0
    ''' to 5. Any other flag value falls to the final Else table, which matches the table for 1.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If glngJSJSign = 0 Then
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 3
                Case 1
                    Me.PopupContainerEdit1.Text = 2
                Case 2
                    Me.PopupContainerEdit1.Text = 2
                Case 3
                    Me.PopupContainerEdit1.Text = 1
                ' Case Else covers index 4 and above as well as -1. So PopupContainerEdit1 always
                ' gets a value, unlike the other two handlers.
                Case Else
                    Me.PopupContainerEdit1.Text = 3.6
            End Select
        ElseIf glngJSJSign = 1 Then
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 2
                Case 1
                    Me.PopupContainerEdit1.Text = 3
                Case 2
                    Me.PopupContainerEdit1.Text = 2
                Case 3
                    Me.PopupContainerEdit1.Text = 3
                Case Else
                    Me.PopupContainerEdit1.Text = 3.6
            End Select
        ElseIf glngJSJSign = 2 Then
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    ' This table alone lists index 4. For example, with glngJSJSign = 2 and index
                    ' 4 the text becomes "3.5". A value written as 2.0 still shows as "2".
                    Me.PopupContainerEdit1.Text = 2.0
                Case 1
                    Me.PopupContainerEdit1.Text = 4.0
                Case 2
                    Me.PopupContainerEdit1.Text = 2.0
                Case 3
                    Me.PopupContainerEdit1.Text = 3.0
                Case 4
                    Me.PopupContainerEdit1.Text = 3.5
                Case Else
                    Me.PopupContainerEdit1.Text = 2.0
            End Select
        ElseIf glngJSJSign = 3 Then
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 3.0
                Case 1
                    Me.PopupContainerEdit1.Text = 2.0
                Case 2
                    Me.PopupContainerEdit1.Text = 3.0
                Case 3
                    Me.PopupContainerEdit1.Text = 2.0
                Case Else
                    Me.PopupContainerEdit1.Text = 1.0
            End Select
        ElseIf glngJSJSign = 4 Then
            ' Only three indexes are listed here, so index 3 or higher gives 3.
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 1.0
                Case 1
                    Me.PopupContainerEdit1.Text = 2.0
                Case 2
                    Me.PopupContainerEdit1.Text = 3.0
                Case Else
                    Me.PopupContainerEdit1.Text = 3
            End Select
        ElseIf glngJSJSign = 5 Then
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 2.0
                Case 1
                    Me.PopupContainerEdit1.Text = 3.0
                Case 2
                    Me.PopupContainerEdit1.Text = 2.0
                Case Else
                    Me.PopupContainerEdit1.Text = 1.0
            End Select
        Else
            Select Case Me.ComboBoxEdit3.SelectedIndex
                Case 0
                    Me.PopupContainerEdit1.Text = 2
                Case 1
                    Me.PopupContainerEdit1.Text = 3
                Case 2
                    Me.PopupContainerEdit1.Text = 2
                Case 3
                    Me.PopupContainerEdit1.Text = 3
                Case Else
                    Me.PopupContainerEdit1.Text = 3.6
            End Select
        End If
        ' Closes the popup whichever branch ran.
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

End Class
