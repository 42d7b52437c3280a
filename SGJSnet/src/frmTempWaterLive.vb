''' <summary>
''' 施工工地生活用水量 q3 of frmTempWater (ButtonEdit3): q3 = P1·N3·K4 / (t·8·3600) in L/s. The
''' inputs are stored by Data (FRMTEMPWATERLIVE); OK returns q3 in gstrReturnVal1.
''' </summary>
Partial Public Class frmTempWaterLive

    ''' <summary>
    ''' The nShift guard keeps the divisor above zero, so a blank or zero shift count shows 0
    ''' instead of dividing by zero. Example: P1 = 10, N3 = 100, K4 = 1.4, nShift = 2 gives 1400 /
    ''' 57600 ≈ 0.0243, shown as 0.024.
    ''' </summary>
    Public Shared Function GetQ3(ByVal P1 As Double, ByVal N3 As Double, ByVal K4 As Double, ByVal nShift As Double) As Double
        If nShift <= 0 Then Return 0
        Return P1 * N3 * K4 / (nShift * 8 * 3600)
    End Function

    Private Function CurrentQ() As Double
        ' Val turns empty or non-numeric text into 0, so the live preview never fails on partial
        ' input.
        Return GetQ3(Val(TextEdit1.Text), Val(ButtonEdit1.Text), Val(TextEdit2.Text), Val(TextEdit3.Text))
    End Function

    Public Sub ShowMe()
        ' Clearing first means closing without OK leaves the caller an empty result.
        gstrReturnVal1 = ""
        ' Stored inputs are loaded into the boxes before the first preview and before the dialog
        ' blocks.
        Data.UpdateData(False, Me)
        Call ShowQ()
        ShowDialog(frmM)
    End Sub

    Private Sub ShowQ()
        PLabelQ.Text = Format(CurrentQ(), "0.000")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, TextEdit3.EditValueChanged, ButtonEdit1.EditValueChanged
        Call ShowQ()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' All four boxes must be numeric and above zero. The first bad one gets focus and nothing
        ' is saved.
        For Each ed As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, ButtonEdit1}
            If Not IsNumeric(ed.Text) OrElse Val(ed.Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
        Next
        ' Inputs are stored before the result is set, so the next ShowMe reloads them.
        Data.UpdateData(True, Me)
        gstrReturnVal1 = Format(CurrentQ(), "0.000")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
