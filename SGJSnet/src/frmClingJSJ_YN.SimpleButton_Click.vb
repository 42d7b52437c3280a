' Two button handlers set the same global flags and return value, then make the same WriteBook
' call; they differ only in storing 1 or 2 in MdiMain.YNFangAn_nMark.
Option Strict Off
Option Explicit On

Partial Public Class frmClingJSJ_YN
    Inherits BaseForm
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        gblnWordBookOut = True
        gblnUnload = False
        gstrReturnVal = MdiMain.mstrFileName
        ' The mark and globals are set before WriteBook runs, so they are already in place when it
        ' receives this form.
        MdiMain.YNFangAn_nMark = 1
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 37, Me, "")
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        gblnWordBookOut = True
        gblnUnload = False
        gstrReturnVal = MdiMain.mstrFileName
        MdiMain.YNFangAn_nMark = 2
        ' Both folder arguments are built from app.path() and end with a backslash.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 37, Me, "")
    End Sub
End Class
