' On load, builds the path to a bitmap in the application's bmp folder, adding a backslash only
' when the path lacks a trailing one.
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraTab
Partial Public Class frmXuanTiaoMap

    Private Sub frmXuanTiaoMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '加载图片
        Dim path1 As String = app.path
        If Strings.Right(path1, 1) = "\" Then
            path1 = path1 & "bmp\"
        Else
            path1 = path1 & "\bmp\"
        End If
        path1 = path1 & "17.0.1.bmp"
    End Sub

End Class
