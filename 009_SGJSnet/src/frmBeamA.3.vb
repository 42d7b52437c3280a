Partial Public Class frmBeamA
    Inherits BaseForm

    Private Sub IfSheer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IfSheer.SelectedIndexChanged
        ' Only index 1 enables both span inputs; any other index, including -1 for no selection,
        ' disables them.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True

        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False

        End If
    End Sub
    Private Sub yWritePara(ByVal yClsWinIf As WINIF, ByVal yLpname As String, ByVal yStr As String, ByVal yInial As String, Optional ByVal yStrName As String = "")
        Dim yValue As String
        ' An empty yStrName writes the entry under yStr.
        If yStrName = "" Then yStrName = yStr
        ' FindValue gives -1 when yStr is absent, so the default yInial is written instead.
        If Data.FindValue(yStr, "") = -1 Then
            yValue = yInial
        Else
            yValue = Data.getdata(Data.FindValue(yStr, ""))
        End If
        yClsWinIf.Lpname = yLpname
        yClsWinIf.WriString(yStrName, yValue)
    End Sub
End Class
