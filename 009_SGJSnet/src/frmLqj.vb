''' <summary>
''' Input fields are declared Public in the designer part, so callers read them directly.
''' </summary>
Public Class frmLqj

End Class
