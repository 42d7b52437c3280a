''' <summary>
''' 生活区生活用水量 q4 of frmTempWater (ButtonEdit4): q4 = P2·N4·K5 / (24·3600) in L/s. The
''' inputs are stored by Data (FRMTEMPWATERLIVEAREA); OK returns q4 in gstrReturnVal1.
''' </summary>
Partial Public Class frmTempWaterLiveArea

    Public Shared Function GetQ4(ByVal P2 As Double, ByVal N4 As Double, ByVal K5 As Double) As Double
        ' The divisor is the constant 86400, so no guard is needed. Example: P2 = 200, N4 = 100,
        ' K5 = 2.5 gives 50000 / 86400 ≈ 0.579.
        Return P2 * N4 * K5 / (24 * 3600)
    End Function

    Private Function CurrentQ() As Double
        ' Val reads blank or non-numeric boxes as 0, which makes the preview 0 rather than
        ' failing.
        Return GetQ4(Val(TextEdit1.Text), Val(ButtonEdit1.Text), Val(TextEdit2.Text))
    End Function

    Public Sub ShowMe()
        ' An empty result after the dialog closes tells the caller that OK was not pressed.
        gstrReturnVal1 = ""
        ' Stored inputs are loaded before the first preview and before the dialog blocks.
        Data.UpdateData(False, Me)
        Call ShowQ()
        ShowDialog(frmM)
    End Sub

    Private Sub ShowQ()
        PLabelQ.Text = Format(CurrentQ(), "0.000")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, ButtonEdit1.EditValueChanged
        Call ShowQ()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' Three boxes are checked, each numeric and above zero. The first failure gets focus and
        ' returns without saving.
        For Each ed As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, ButtonEdit1}
            If Not IsNumeric(ed.Text) OrElse Val(ed.Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
        Next
        Data.UpdateData(True, Me)
        gstrReturnVal1 = Format(CurrentQ(), "0.000")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
