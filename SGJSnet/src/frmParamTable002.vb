''' <summary>
''' Image is unscaled and sized to its picture box; replacements need matching dimensions.
''' </summary>
Partial Public Class frmParamTable002

End Class
