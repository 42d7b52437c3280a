' Implements FENBEVOInterface.PKPMshow by forwarding the path, work name and type to
' clsWriteJSS.show with the Word flag off, and always returns True.
Imports System.Runtime.InteropServices

Namespace BookOut
    Public Class ComUploadCheck
        Implements FENBEVOInterface
        Private JKZH As New ClassLibrary1.clsWriteJSS

        Public Function PKPMshow(ByVal strPath As String, ByVal strWork As String, ByVal nType As Integer) As Boolean _
            Implements FENBEVOInterface.PKPMshow

            Call JKZH.show(strPath, strWork, nType, False)
            Return True

        End Function
    End Class
End Namespace
