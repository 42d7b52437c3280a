Imports DevExpress.XtraEditors
''' <summary>
''' Its three numeric input editors are Public fields declared in the designer partial.
''' </summary>
Partial Public Class HeZai_DJ

End Class
