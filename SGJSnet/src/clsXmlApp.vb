''' <summary>
''' Command line 888 (XML结果输入): the project data of an XML file are taken into the data store,
''' the way the main window opens a project file.
''' </summary>
Public Class clsXmlApp

    ''' <summary>
    ''' Loads strXmlFileName with Data.Loadata. A missing file is reported and gives False.
    ''' The caller passes "" for strBookFile; no book file is written here.
    ''' </summary>
    Public Function clsXmlWriteBook(ByVal strXmlFileName As String, ByVal strBookFile As String) As Boolean
        If strXmlFileName = "" OrElse Not System.IO.File.Exists(strXmlFileName) Then
            MsgBox("文件" & strXmlFileName & "不存在!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        Return Data.Loadata(strXmlFileName, False)
    End Function
End Class
