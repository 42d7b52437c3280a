''' <summary>
''' The 示例 button of TowerParam: what the tower-crane foundation loads asked for are, as the
''' crane's manual gives them for the working and the non-working state.
''' </summary>
Partial Public Class TowerParamMap
    Private Sub TowerParamMap_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TextBox1.Text = "塔吊基础荷载按塔吊使用说明书提供的基础荷载取值，分别输入工作工况和非工作工况两组：" & vbCrLf & _
            "  Fv —— 塔吊作用于基础顶面的竖向荷载(kN)；" & vbCrLf & _
            "  Fh —— 塔吊作用于基础顶面的水平荷载(kN)；" & vbCrLf & _
            "  M  —— 塔吊作用于基础顶面的倾覆力矩(kN.m)；" & vbCrLf & vbCrLf & _
            "说明书给出的荷载为标准值时直接输入；非工作工况一般竖向荷载较小而水平荷载和倾覆力矩较大，" & _
            "两种工况均需验算。"
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class
