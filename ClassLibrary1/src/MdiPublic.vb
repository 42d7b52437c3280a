''' <summary>
''' What clsWriteJSS.show hands to the report writers: the program folder, the work folder
''' with the result files, the report type; and the code basis the anchor report last printed.
''' </summary>
Module MdiPublic
    Public gstrPath As String
    Public gstrWork As String
    Public gnType As Integer
    Public m_JKGuiFan As Short

    ''' <summary>
    ''' In Word mode WriteJSS has already handed the book to Word (frmBk.OpenFileByWord), so the
    ''' book window that wrote it closes.
    ''' </summary>
    Public Sub OpenWord()
        frmBk.Close()
    End Sub
End Module
