''' <summary>
''' 基坑等效半径 for frmYongWater (ButtonEdit2): r0 = 0.29·(a+b) for a rectangular pit, its
''' radius for a round one and √(A/π) for any other shape. The inputs are this form's stored values
''' (Data, FRMCALCURO); OK stores them and r0 under "基坑等效半径", which frmYongWater reads back.
''' </summary>
Partial Public Class frmCalcuRo

    Public Sub ShowMe()
        gstrReturnVal = ""
        Data.UpdateData(False, Me)
        Call ShowR()
        ShowDialog(frmM)
    End Sub

    Public Shared Function GetR0(ByVal nShape As Integer, ByVal a As Double, ByVal b As Double, ByVal A_ As Double, ByVal r As Double) As Double
        Select Case nShape
            Case 0
                If a <= 0 Or b <= 0 Then Return 0
                Return 0.29 * (a + b)
            Case 1
                Return Math.Max(r, 0)
        End Select
        If A_ <= 0 Then Return 0
        Return Math.Sqrt(A_ / Math.PI)
    End Function

    Private Function CurrentR0() As Double
        Return GetR0(ComboBoxEdit1.SelectedIndex, Val(TextEdit1.Text), Val(TextEdit2.Text), Val(TextEdit3.Text), Val(TextEdit4.Text))
    End Function

    Private Sub ShowR()
        TextEdit1.Enabled = (ComboBoxEdit1.SelectedIndex = 0)
        TextEdit2.Enabled = (ComboBoxEdit1.SelectedIndex = 0)
        TextEdit4.Enabled = (ComboBoxEdit1.SelectedIndex = 1)
        TextEdit3.Enabled = (ComboBoxEdit1.SelectedIndex = 2)
        LabelR.Text = Format(CurrentR0(), "0.00")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged, TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, TextEdit3.EditValueChanged, TextEdit4.EditValueChanged
        Call ShowR()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If CurrentR0() <= 0 Then
            MsgBox("请输入基坑尺寸!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        Data.UpdateData(True, Me)
        gstrReturnVal = Format(CurrentR0(), "0.00")
        Data.SetValue("基坑等效半径", gstrReturnVal, "")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal = ""
        Me.Dispose()
    End Sub
End Class
