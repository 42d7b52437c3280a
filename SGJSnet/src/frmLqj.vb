''' <summary>
''' Input fields are declared Public in the designer part, so callers read them directly.
''' </summary>
Partial Public Class frmLqj

End Class
