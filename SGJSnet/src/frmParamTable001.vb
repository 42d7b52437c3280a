''' <summary>
''' Table image loads from this form's resx by type name; renaming the class breaks it.
''' </summary>
Partial Public Class frmParamTable001

End Class
