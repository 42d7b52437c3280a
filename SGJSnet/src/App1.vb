' Returns the folder of the running WinForms executable through an instance method.
Imports DevExpress.XtraEditors
Public Class App1
    Inherits Object
    Public Function path() As String
        ' Reads the shared application value, so every instance returns the same path.
        Return Application.StartupPath
    End Function
End Class
