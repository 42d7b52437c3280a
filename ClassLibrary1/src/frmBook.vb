''' <summary>
''' The book window of 009, which writes this library's report when it loads: the report type
''' gnType goes through MdiWriteJSS.WriteJSS, not through 009's clsOutPut.
''' </summary>
Public Class frmBook
    Inherits SGJSnet.frmBook

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        InitFormat()
        WriteJSS()
    End Sub
End Class
