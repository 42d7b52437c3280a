Partial Public Class frmSelect
    Private components As System.ComponentModel.IContainer
    Private powerTemp As String
End Class
