Partial Public Class frmSelect
    Private components As System.ComponentModel.IContainer
    Private powerTemp As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization, and are
        ' skipped when components is Nothing.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
