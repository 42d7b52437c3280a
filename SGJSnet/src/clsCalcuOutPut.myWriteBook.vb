Imports SGJSnet.com.pkpm.db
Imports PKCAL.business

Partial Public Class clsCalcuOutPut
    '********************************************************
    '编写吊兰计算书
    Public Sub myWriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal strType As String)
        ' Errors do not stop this routine; a failing step is skipped, so the wait dialog still
        ' closes.
        On Error Resume Next
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        '-----------------
        If mdlPublic.WordIsOpen(app.path & "\TmpBook.dotx") = True Then
            MsgBox("TmpBook.dotx文件已打开，请关闭!", vbOKOnly)
            Exit Sub
        End If
        Application.DoEvents()
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)
        ' Only "DiaoLan" writes a report; any other type just closes the dialog.
        Select Case strType
            Case "DiaoLan"
                WriteNacelleJSJ()
        End Select
        '-----------
        Waitdlg.Close()
        MdiMain.gObj = WordApp
        MdiMain.gObj.WordApp.Activate()
        ' Hiding then showing Word brings its window to the front.
        MdiMain.gObj.WordApp.visible = 0
        MdiMain.gObj.WordApp.visible = 1
        '-----------------
    End Sub
End Class
