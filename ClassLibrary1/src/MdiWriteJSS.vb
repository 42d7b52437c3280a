' Writes the report selected by the shared gnType, gstrPath, gstrWork and blnWordBook values,
' which clsWriteJSS.show assigns, while a wait dialog is shown.
Imports System.Drawing
Imports DevExpress.Utils

Module MdiWriteJSS
    Public Sub WriteJSS()
        Dim JKZH As New ClsTest
        Dim clskay As New BookService

        ''正在等待
        Dim dialog As WaitDialogForm = New WaitDialogForm("请稍候，正在组织数据...", "PKPM深基坑支护设计软件")
        dialog.BackColor = Color.LightPink
        dialog.Caption = "正在计算..."
        Try
        ' Type 999 writes the sample book through ClsTest; every other type goes to BookService.
        If gnType = 999 Then
            JKZH.WriteJiSuanShu(gstrPath, gstrWork, blnWordBook)
        Else
            clskay.show(gstrPath, gstrWork, gnType)
        End If

        If blnWordBook Then
            frmBk.OpenFileByWord()
        End If

        Finally
            ' The Finally block closes and disposes the dialog even when writing throws.
            dialog.Close()
            dialog.Dispose()
        End Try
    End Sub
End Module
