''' <summary>
''' The base of every report writer: 009's ClsBK, whose helpers write into the book frmBk.
''' </summary>
Public Class ReportWriterBase
    Inherits SGJSnet.ClsBK

    ''' <summary>
    ''' Sets the book's default formats; frmBk must exist (clsWriteJSS.InitWord makes it).
    ''' </summary>
    Public Sub InitWord()
        frmBk.InitFormat()
    End Sub
End Class
