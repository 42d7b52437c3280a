' Form that checks for a nonzero pipe flow speed before calculating and writing output. On load it
' shows a diagram from the application's bmp folder.
Imports SGJSnet.mdlPublic
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPoleDicCalcu
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        frmWaterSpeed.ShowDialog()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' A zero speed ends the run before any data update or output.
        If c2dbl(ButtonEdit1.Text) = 0 Then
            MsgBox("管网中水流速度不能为0!", MsgBoxStyle.Exclamation, "数据错误")
            Exit Sub
        End If
        Data.UpdateData(True, Me)
        ' Output is written only when IsTableJSS returns False for calType.
        If IsTableJSS(calType) = False Then gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 24, Me, "")
    End Sub

    Private Sub frmPoleDicCalcu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadpic()
    End Sub
    Private Sub loadpic()
        Dim bmppath As String
        bmppath = app.path()
        ' The bmp folder is appended with backslashes when app.path ends in one, and with forward
        ' slashes otherwise.
        If Microsoft.VisualBasic.Right(bmppath, 1) = "\" Then
            bmppath = bmppath & "bmp\"
        Else
            bmppath = bmppath & "/bmp/"
        End If
        Me.PictureEdit1.Image = Image.FromFile(bmppath & "19.1.17.bmp")
    End Sub

End Class
