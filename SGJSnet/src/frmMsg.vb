''' <summary>
''' Shown by the calculation forms when MdiMain.gUpdateCheck("v6.0") refuses the calculation: the
''' licence in use does not cover this version's modules. It only informs; the form stops.
''' </summary>
Partial Public Class frmMsg
    Private Sub frmMsg_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Label1.Text = "当前授权不包含本版本（V6.0）新增计算模块的升级，不能进行此项计算。" & vbCrLf & vbCrLf & _
                      "请升级授权后再使用。"
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.Dispose()
    End Sub
End Class
