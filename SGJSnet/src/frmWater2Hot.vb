''' <summary>
''' 水化热温差 of frmSlotSpace (ButtonEdit1): the adiabatic temperature rise of the concrete at the
''' age the form gives (龄期2), T(τ) = W·Q/(c·ρ)·(1 − e^(−m·τ)). The inputs are this form's stored
''' values (Data, FRMWATER2HOT); OK stores them and T under "水化热温差", which frmSlotSpace reads
''' back.
''' </summary>
Partial Public Class frmWater2Hot

    Public Shared Function GetT(ByVal W As Double, ByVal Q As Double, ByVal c As Double, ByVal rho As Double, ByVal m As Double, ByVal tau As Double) As Double
        If c <= 0 Or rho <= 0 Then Return 0
        Return W * Q / (c * rho) * (1 - Math.Exp(-m * tau))
    End Function

    Private Function Age() As Double
        Return Val(Data.getdata(Data.FindValue("龄期2", "")))
    End Function

    Private Function CurrentT() As Double
        Return GetT(Val(TextEdit5.Text), Val(TextEdit7.Text), Val(TextEdit1.Text), Val(TextEdit3.Text), Val(TextEdit2.Text), Age())
    End Function

    Private Sub frmWater2Hot_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Data.UpdateData(False, Me)
        Call ShowT()
    End Sub

    Private Sub ShowT()
        PLabelAge.Text = Format(Age(), "0.0")
        PLabelT.Text = Format(CurrentT(), "0.00")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, TextEdit3.EditValueChanged, TextEdit5.EditValueChanged, TextEdit7.EditValueChanged
        Call ShowT()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        For Each ed As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, TextEdit5, TextEdit7}
            If Not IsNumeric(ed.Text) OrElse Val(ed.Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
        Next
        Data.UpdateData(True, Me)
        Data.SetValue("水化热温差", Format(CurrentT(), "0.00"), "")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
