''' <summary>
''' 收缩当量温差 of frmSlotSpace (ButtonEdit2): the shrinkage strain at the age the form gives
''' (龄期2), εy(t) = 3.24×10⁻⁴·(1 − e^(−0.01·t))·M1·M2·…·Mn, as an equivalent temperature
''' Ty = εy(t)/α with α = 1.0×10⁻⁵. The factors M are kept as a comma list ("修正系数", FRMSHRINKTEM);
''' OK stores them and Ty under "收缩当量温差", which frmSlotSpace reads back.
''' </summary>
Partial Public Class frmShrinkTem

    Public Shared Function GetTy(ByVal strM As String, ByVal t As Double) As Double
        Dim dM As Double = 1
        Dim i As Integer
        For i = 1 To getNumStr(strM, ",")
            dM = dM * Val(GetSubStr(strM, i, ","))
        Next
        Return 0.000324 * (1 - Math.Exp(-0.01 * t)) * dM / 0.00001
    End Function

    Private Function Age() As Double
        Return Val(Data.getdata(Data.FindValue("龄期2", "")))
    End Function

    Private Sub frmShrinkTem_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Data.UpdateData(False, Me)
        Call ShowT()
    End Sub

    Private Sub ShowT()
        PLabelAge.Text = Format(Age(), "0.0")
        PLabelT.Text = Format(GetTy(ButtonEdit1.Text, Age()), "0.00")
    End Sub

    Private Sub ButtonEdit1_EditValueChanged(sender As Object, e As System.EventArgs) Handles ButtonEdit1.EditValueChanged
        Call ShowT()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        Dim s As String = Trim(ButtonEdit1.Text)
        If s = "" Then
            MsgBox("请输入修正系数!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        For i = 1 To getNumStr(s, ",")
            If Not IsNumeric(GetSubStr(s, i, ",")) OrElse Val(GetSubStr(s, i, ",")) <= 0 Then
                MsgBox("修正系数应为以逗号分隔的大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If
        Next
        Data.UpdateData(True, Me)
        Data.SetValue("收缩当量温差", Format(GetTy(s, Age()), "0.00"), "")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
