' A selection form: clicking any of the wired labels copies that label's displayed text into the
' shared variable gstrReturnVal and then closes the form. The handlers keep no state of their own
' and do not depend on each other. The only thing they write is gstrReturnVal, so closing the form
' any other way, such as with the window's close button, leaves that variable as it was before.
' One click ends the form, so at most one value is set each time it is shown.
Partial Public Class frmParamTable22
    Inherits BaseForm


    Private Sub _LabValue1_1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_1.Click
        ' The Text is copied exactly as displayed, without trimming or parsing, so a label whose
        ' Text is empty hands back an empty string.
        gstrReturnVal = _LabValue1_1.Text
        ' The value is stored before Close so that anything running while the form closes already
        ' sees the new choice. Reversing the two lines would let closing-time code read the
        ' previous value.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each handler is bound to its label by name through the Handles clause. Renaming a label in
    ''' the designer means updating both the Handles target and the label read inside the handler.
    ''' </summary>
    Private Sub _LabValue1_14_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_14.Click
        gstrReturnVal = _LabValue1_14.Text
        Me.Close()
    End Sub

    Private Sub _LabValue1_13_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_13.Click
        gstrReturnVal = _LabValue1_13.Text
        Me.Close()
    End Sub

    Private Sub _LabValue1_12_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_12.Click
        gstrReturnVal = _LabValue1_12.Text
        Me.Close()
    End Sub

    Private Sub _LabValue1_11_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_11.Click
        gstrReturnVal = _LabValue1_11.Text
        Me.Close()
    End Sub


    Private Sub _LabValue1_10_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_10.Click
        gstrReturnVal = _LabValue1_10.Text
        Me.Close()
    End Sub


    Private Sub _LabValue1_9_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_9.Click
        gstrReturnVal = _LabValue1_9.Text
        Me.Close()
    End Sub

    Private Sub _LabValue1_8_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_8.Click
        gstrReturnVal = _LabValue1_8.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' The handler reads its own label by name rather than using eventSender. A copied handler that
    ''' changes only one of the two names would return another label's text.
    ''' </summary>
    Private Sub _LabValue1_4_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_4.Click
        gstrReturnVal = _LabValue1_4.Text
        Me.Close()
    End Sub

    Private Sub _LabValue1_7_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_7.Click
        gstrReturnVal = _LabValue1_7.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_3_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_3.Click
        gstrReturnVal = _LabValue1_3.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' The label with index 0 gets no special treatment and returns its text like every other
    ''' label.
    ''' </summary>
    Private Sub _LabValue1_0_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_0.Click
        gstrReturnVal = _LabValue1_0.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_6_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_6.Click
        gstrReturnVal = _LabValue1_6.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_2.Click
        gstrReturnVal = _LabValue1_2.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' The index numbers are part of the names only; the handlers are not ordered or grouped by
    ''' them.
    ''' </summary>
    Private Sub _LabValue1_46_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_46.Click
        gstrReturnVal = _LabValue1_46.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Label1 is wired the same way, so clicking it returns its text as a choice just like the
    ''' numbered labels.
    ''' </summary>
    Private Sub Label1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Label1.Click
        gstrReturnVal = Label1.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Neither eventSender nor eventArgs is used; everything the handler needs is the label's Text.
    ''' </summary>
    Private Sub _LabValue1_15_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_15.Click
        gstrReturnVal = _LabValue1_15.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_33_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_33.Click
        gstrReturnVal = _LabValue1_33.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_17_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_17.Click
        gstrReturnVal = _LabValue1_17.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_18_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_18.Click
        gstrReturnVal = _LabValue1_18.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_22_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_22.Click
        gstrReturnVal = _LabValue1_22.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returning something other than the Text would mean changing every handler, because each one
    ''' repeats its own assignment.
    ''' </summary>
    Private Sub _LabValue1_21_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_21.Click
        gstrReturnVal = _LabValue1_21.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_20_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_20.Click
        gstrReturnVal = _LabValue1_20.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_19_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_19.Click
        gstrReturnVal = _LabValue1_19.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_23_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_23.Click
        gstrReturnVal = _LabValue1_23.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_24_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_24.Click
        gstrReturnVal = _LabValue1_24.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_25_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_25.Click
        gstrReturnVal = _LabValue1_25.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_26_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_26.Click
        gstrReturnVal = _LabValue1_26.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_27_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_27.Click
        gstrReturnVal = _LabValue1_27.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_28_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_28.Click
        gstrReturnVal = _LabValue1_28.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_29_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_29.Click
        gstrReturnVal = _LabValue1_29.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' gstrReturnVal keeps the chosen text after the form is gone until other code overwrites it. A
    ''' later showing that is dismissed without a click therefore leaves the earlier choice in
    ''' place.
    ''' </summary>
    Private Sub _LabValue1_30_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_30.Click
        gstrReturnVal = _LabValue1_30.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_31_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_31.Click
        gstrReturnVal = _LabValue1_31.Text
        Me.Close()
    End Sub
    Private Sub _LabValue1_32_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_32.Click
        gstrReturnVal = _LabValue1_32.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' This handler, like the others, does not check whether gstrReturnVal already holds a value.
    ''' It simply replaces it.
    ''' </summary>
    Private Sub _LabValue1_16_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _LabValue1_16.Click
        gstrReturnVal = _LabValue1_16.Text
        Me.Close()
    End Sub
End Class
