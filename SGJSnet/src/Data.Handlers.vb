Partial Module Data

    ' The generic transfer that the Data.UpdateData*.vb handlers call for the few forms whose
    ' designers are not in the code: for the controls that nothing tells the named value of, each is
    ' stored under "<form name>.<control name>" for the current item and put back from there, so a
    ' reopened item shows them again.

    ''' <summary>
    ''' Moves the value of every input control inside ctlParent (text boxes and editors, lists,
    ''' check boxes, option buttons and option groups) to or from the stored values. Only names
    ''' accepted by blnTake are moved. A control with no stored value keeps what it shows.
    ''' </summary>
    Private Sub TransferControls(ByVal blnToData As Boolean, ByVal ctlParent As Control, ByVal strPrefix As String, ByVal blnTake As Func(Of String, Boolean))
        For Each ctl As Control In ctlParent.Controls
            If ctl.Name <> "" AndAlso blnTake(ctl.Name) Then
                Dim strName As String = strPrefix & ctl.Name
                Dim pSelected As Reflection.PropertyInfo = ctl.GetType().GetProperty("SelectedIndex", GetType(Integer))
                Dim pEditValue As Reflection.PropertyInfo = ctl.GetType().GetProperty("EditValue")
                Dim lngItem As Integer = -1
                If Not blnToData Then lngItem = FindValue(strName, "")
                If TypeOf ctl Is CheckBox Then
                    If blnToData Then
                        SetValue(strName, IIf(CType(ctl, CheckBox).Checked, 1, 0), "")
                    ElseIf lngItem <> -1 Then
                        CType(ctl, CheckBox).Checked = (Val(getdata(lngItem)) <> 0)
                    End If
                ElseIf TypeOf ctl Is RadioButton Then
                    If blnToData Then
                        SetValue(strName, IIf(CType(ctl, RadioButton).Checked, 1, 0), "")
                    ElseIf lngItem <> -1 Then
                        CType(ctl, RadioButton).Checked = (Val(getdata(lngItem)) <> 0)
                    End If
                ElseIf pSelected IsNot Nothing AndAlso pSelected.CanWrite Then
                    If blnToData Then
                        SetValue(strName, pSelected.GetValue(ctl, Nothing), "")
                    ElseIf lngItem <> -1 Then
                        Try
                            pSelected.SetValue(ctl, CInt(Val(getdata(lngItem))), Nothing)
                        Catch ex As Exception
                            ' An index the list no longer holds leaves the control as it is.
                        End Try
                    End If
                ElseIf TypeOf ctl Is TextBoxBase OrElse pEditValue IsNot Nothing Then
                    If blnToData Then
                        SetValue(strName, ctl.Text, "")
                    ElseIf lngItem <> -1 Then
                        ctl.Text = getdata(lngItem)
                    End If
                End If
            End If
            ' A user control's own controls are named in its own designer (Num_JSJ1 holds a TextEdit1
            ' as the form may), so they are stored under the user control's name.
            If ctl.HasChildren Then TransferControls(blnToData, ctl, If(TypeOf ctl Is UserControl, strPrefix & ctl.Name & ".", strPrefix), blnTake)
        Next
    End Sub

    ''' <summary>
    ''' The transfer of a routed form: its own input controls, then its known panels.
    ''' </summary>
    Private Sub UpdateFormControls(ByVal blnToData As Boolean, ByVal clsForm As Object)
        If TypeOf clsForm Is Control Then
            TransferControls(blnToData, CType(clsForm, Control), UCase(clsForm.Name) & ".", Function(s As String) True)
        End If
        SetOtherParam(blnToData, clsForm)
        gblnFilishData = True
    End Sub

End Module
