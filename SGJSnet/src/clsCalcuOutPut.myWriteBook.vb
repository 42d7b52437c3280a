' Builds a calculation book: it stores both paths in shared fields, stops if the Word template is
' open, shows a wait dialog while the writer for the given type fills the document, then passes
' the Word application to the main form and brings it forward.
Imports SGJSnet.com.pkpm.db
Imports PKCAL.business

Partial Public Class clsCalcuOutPut
    '********************************************************
    '编写吊兰计算书
    Public Sub myWriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal strType As String)
        ' On an error the wait dialog is closed and the user is shown the error message.
        On Error GoTo ErrHandler
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        '-----------------
        If mdlPublic.WordIsOpen(app.path & "\TmpBook.dotx") = True Then
            MsgBox("TmpBook.dotx文件已打开，请关闭!", vbOKOnly)
            Exit Sub
        End If
        Application.DoEvents()
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)
        ' Only "DiaoLan" writes content; any other type still shows Word.
        Select Case strType
            Case "DiaoLan"
                WriteNacelleJSJ()
        End Select
        '-----------
        Waitdlg.Close()
        MdiMain.gObj = WordApp
        MdiMain.gObj.WordApp.Activate()
        MdiMain.gObj.WordApp.visible = 0
        MdiMain.gObj.WordApp.visible = 1
        '-----------------
        Exit Sub
ErrHandler:
        ' The dialog is not yet created if the error came before it.
        If Waitdlg IsNot Nothing Then Waitdlg.Close()
        MsgBox("生成计算书出错：" & Err.Description, vbOKOnly)
    End Sub
End Class
