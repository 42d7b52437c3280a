''' <summary>
''' The water tables of clsConcreteOutPut hold only for a water-cement ratio of 0.40 to 0.80.
''' Outside that range the water per cubic metre is asked here: OK returns it in gstrReturnVal,
''' cancel returns "" and the mix book is not written.
''' </summary>
Partial Public Class frmYongSL
    Private Sub frmYongSL_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        gstrReturnVal = ""
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not IsNumeric(TextEdit1.Text) OrElse Val(TextEdit1.Text) <= 0 Then
            MsgBox("水灰比不在0.40～0.80范围内，请输入用水量(kg)!", MsgBoxStyle.Exclamation, "错误")
            TextEdit1.Focus()
            Exit Sub
        End If
        gstrReturnVal = Trim(TextEdit1.Text)
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal = ""
        Me.Dispose()
    End Sub
End Class
