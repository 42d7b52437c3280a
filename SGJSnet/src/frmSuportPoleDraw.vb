''' <summary>
''' 拉杆 (tie) section of the cantilever scaffold forms, in a popup like frmSuportPoleJM (the
''' strut): angle, channel, tube, round bar or steel wire rope, and for the rope its type, nominal
''' tensile strength and safety factor. Data.SetLaGan stores the choices; OK hands the caption
''' to the form (FinishSelDraw).
''' </summary>
Partial Public Class frmSuportPoleDraw

    ' The form the control was placed on. A popup shows the control in a drop-down window of its
    ' own, where FindForm finds no form, so the form is kept from when the control was placed, and
    ' the main window's active child stands in when it was never seen.
    Private mHost As System.Windows.Forms.Form

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Private Function HostForm() As System.Windows.Forms.Form
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
        If mHost Is Nothing AndAlso frmM IsNot Nothing Then Return frmM.ActiveMdiChild
        Return mHost
    End Function

    Private Sub setControl()
        ComboBoxEdit2.Enabled = False
        ComboBoxEdit1.Enabled = False
        TextEdit4.Enabled = False
        TextEdit1.Enabled = False
        TextEdit2.Enabled = False
        ComboBoxEdit3.Enabled = False
        ComboBoxEdit4.Enabled = False
        ButtonEdit1.Enabled = False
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
                ComboBoxEdit4.Enabled = True
                ButtonEdit1.Enabled = True
        End Select
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        setControl()
    End Sub

    ''' <summary>
    ''' gstrReturnVal is the caption shown in the form's popup box, gstrReturnVal1 a type code with
    ''' the sizes, as in frmSuportPoleJM.
    ''' </summary>
    Private Sub SetValue()
        Select Case RadioGroup1.SelectedIndex
            Case 0
                gstrReturnVal = "" & ComboBoxEdit2.Text
                gstrReturnVal1 = "0," & ComboBoxEdit2.SelectedIndex
            Case 1
                gstrReturnVal = "" & ComboBoxEdit1.Text
                gstrReturnVal1 = "1," & ComboBoxEdit1.SelectedIndex
            Case 2
                gstrReturnVal = "钢管: " & TextEdit4.Text & "×" & TextEdit1.Text & "mm"
                gstrReturnVal1 = "2," & TextEdit4.Text & "," & TextEdit1.Text
            Case 3
                gstrReturnVal = "圆钢: " & TextEdit2.Text & "mm"
                gstrReturnVal1 = "3," & TextEdit2.Text
            Case 4
                gstrReturnVal = "钢丝绳: " & ComboBoxEdit4.Text & "," & ComboBoxEdit3.Text & "MPa"
                gstrReturnVal1 = "4," & ComboBoxEdit4.SelectedIndex & "," & ComboBoxEdit3.SelectedIndex & "," & ButtonEdit1.Text
        End Select
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Me.Parent Is Nothing Then Exit Sub
        If RadioGroup1.SelectedIndex = 4 AndAlso (Not IsNumeric(ButtonEdit1.Text) OrElse Val(ButtonEdit1.Text) <= 0) Then
            MsgBox("钢丝绳安全系数应为大于0的数值!", MsgBoxStyle.Exclamation, "错误")
            ButtonEdit1.Focus()
            Exit Sub
        End If
        Call SetValue()
        Dim frmNow As BaseForm = TryCast(HostForm(), BaseForm)
        If frmNow IsNot Nothing Then frmNow.FinishSelDraw()
    End Sub
End Class
