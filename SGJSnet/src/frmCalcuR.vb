''' <summary>
''' 降水影响半径 for frmYongWater (ButtonEdit1): R = 2·sw·√(k·H) for a phreatic aquifer,
''' R = 10·sw·√k for a confined one (k in m/d). The inputs are this form's stored values (Data,
''' FRMCALCUR); OK stores them and R under "降水影响半径", which frmYongWater reads back.
''' </summary>
Partial Public Class frmCalcuR

    Public Sub ShowMe()
        gstrReturnVal = ""
        Data.UpdateData(False, Me)
        Call ShowR()
        ShowDialog(frmM)
    End Sub

    Public Shared Function GetR(ByVal nType As Integer, ByVal sw As Double, ByVal k As Double, ByVal H As Double) As Double
        If sw <= 0 Or k <= 0 Then Return 0
        If nType = 1 Then Return 10 * sw * Math.Sqrt(k)
        If H <= 0 Then Return 0
        Return 2 * sw * Math.Sqrt(k * H)
    End Function

    Private Function CurrentR() As Double
        Return GetR(ComboBoxEdit1.SelectedIndex, Val(TextEdit1.Text), Val(TextEdit2.Text), Val(TextEdit3.Text))
    End Function

    Private Sub ShowR()
        TextEdit3.Enabled = (ComboBoxEdit1.SelectedIndex <> 1)
        LabelR.Text = Format(CurrentR(), "0.00")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged, TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, TextEdit3.EditValueChanged
        Call ShowR()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If CurrentR() <= 0 Then
            MsgBox("请输入大于0的水位降深、渗透系数和含水层厚度!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        Data.UpdateData(True, Me)
        gstrReturnVal = Format(CurrentR(), "0.00")
        Data.SetValue("降水影响半径", gstrReturnVal, "")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal = ""
        Me.Dispose()
    End Sub
End Class
