' Copies a result held in gstrReturnVal into one of two popup editors and closes that popup, and
' wires buttons to output and other windows.
Imports System.IO
Partial Public Class frmPanKouZCJ
    Inherits SGJSnet.BaseForm

    Public Overrides Sub TuoLangMatter()
        ' An empty result leaves the editor text and its open popup unchanged.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit6.Text = gstrReturnVal
            Me.PopupContainerEdit6.ClosePopup()
        End If
    End Sub

    Public Overrides Sub SecondBeamMatter()
        ' Same rule as TuoLangMatter, but the result goes to PopupContainerEdit1.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit1.Text = gstrReturnVal
            Me.PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    '脚手架构配
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Passes the bmp subfolder and the application folder, each ending in a backslash, along
        ' with this form.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

End Class
