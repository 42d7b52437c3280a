''' <summary>
''' 混凝土的极限变形值 of frmSlotSpace (ButtonEdit5): the ultimate tensile strain of reinforced
''' concrete, εp = 0.5·ft·(1 + ρ/d)×10⁻⁴ (ft design tensile strength of the form's grade in
''' N/mm², ρ reinforcement ratio in %, d bar diameter in cm), taken to the form's age t by
''' ln t / ln 28. The inputs are stored by Data (FRMLIMITEELONGATE), which also shows the grade
''' and age (Label6, Label7); OK stores εp under "混凝土的极限变形值" (absolute, the form shows ×10⁴).
''' </summary>
Partial Public Class frmLimiteElongate

    Public Shared Function GetEp(ByVal ft As Double, ByVal rho As Double, ByVal dMm As Double, ByVal t As Double) As Double
        If ft <= 0 Or dMm <= 0 Then Return 0
        Dim ep As Double = 0.5 * ft * (1 + rho / (dMm / 10)) * 0.0001
        If t > 1 Then ep = ep * Math.Log(t) / Math.Log(28)
        Return ep
    End Function

    Private Function CurrentEp() As Double
        Return GetEp(yTable.GetFt(Label6.Text), Val(TextEdit1.Text), Val(TextEdit2.Text), Val(Label7.Text))
    End Function

    Private Sub frmLimiteElongate_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Data.UpdateData(False, Me)
        Call ShowEp()
    End Sub

    Private Sub ShowEp()
        PLabelT.Text = Format(CurrentEp() * 10000, "0.000")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit2.EditValueChanged
        Call ShowEp()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not IsNumeric(TextEdit1.Text) OrElse Val(TextEdit1.Text) < 0 OrElse Not IsNumeric(TextEdit2.Text) OrElse Val(TextEdit2.Text) <= 0 Then
            MsgBox("请输入配筋率和钢筋直径!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        If CurrentEp() <= 0 Then
            MsgBox("请先在主界面选择混凝土标号!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        Data.UpdateData(True, Me)
        Data.SetValue("混凝土的极限变形值", CurrentEp(), "")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
