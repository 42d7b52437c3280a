''' <summary>
''' Lets the user change one computed value of the concrete mix (clsConcreteOutPut) before the
''' book is written: 1 sand rate (%), 2 water (kg), 3 cement (kg), 4 water-cement ratio. The box
''' starts with the computed value. OK puts the entry in gstrReturnVal; cancel leaves it "", and the
''' computed value is kept.
''' </summary>
Partial Public Class frmSaLv

    Public Sub ShowMe(ByVal dblValue As Double, ByVal nType As Integer)
        gstrReturnVal = ""
        Label1.Text = ItemName(nType)
        Me.Text = "配合比参数调整—" & ItemName(nType)
        TextEdit1.Text = Format(dblValue, "0.###")
        ShowDialog(frmM)
    End Sub

    Public Shared Function ItemName(ByVal nType As Integer) As String
        Select Case nType
            Case 1 : Return "砂率(%)"
            Case 2 : Return "用水量(kg)"
            Case 3 : Return "水泥用量(kg)"
            Case 4 : Return "水灰比"
        End Select
        Return "数值"
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not IsNumeric(TextEdit1.Text) OrElse Val(TextEdit1.Text) <= 0 Then
            MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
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
