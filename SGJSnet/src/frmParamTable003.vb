''' <summary>
''' Image comes from shared project resources and is zoomed to fit, not from the form's resx.
''' </summary>
Partial Public Class frmParamTable003

End Class
