''' <summary>
''' 门洞参数 of frmDoorManTang: the number of openings and their clear span, passed in and back
''' as "count,span". The result is the standard index to keep: nGuiFan after OK, -1 after cancel.
''' </summary>
Partial Public Class frmLiGanJS_GF
    Private mnResult As Integer = -1
    Private mnGuiFan As Integer

    Public Function ShowMe(ByVal nGuiFan As Integer, ByVal blnDoor As Boolean, ByRef strValue As String) As Integer
        mnGuiFan = nGuiFan
        mnResult = -1
        If Val(GetSubStr(strValue, 1, ",")) > 0 Then TextEdit1.Text = GetSubStr(strValue, 1, ",")
        If Val(GetSubStr(strValue, 2, ",")) > 0 Then TextEdit2.Text = GetSubStr(strValue, 2, ",")
        ShowDialog(frmM)
        If mnResult <> -1 Then strValue = CStr(CInt(Val(TextEdit1.Text))) & "," & Trim(TextEdit2.Text)
        Dim n As Integer = mnResult
        Me.Dispose()
        Return n
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Val(TextEdit1.Text) < 1 OrElse Not IsNumeric(TextEdit2.Text) OrElse Val(TextEdit2.Text) <= 0 Then
            MsgBox("请输入门洞孔数和净跨!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        mnResult = mnGuiFan
        Me.Hide()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        mnResult = -1
        Me.Hide()
    End Sub
End Class
