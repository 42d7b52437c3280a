' Stands in for Format of Microsoft.VisualBasic (Strings) as Mono runs it. Windows formats a string
' that holds a number as that number (Format("2.5", "0.00") gives "2.50"); Mono gives "0.00" for it,
' or the style text itself for a style such as "##,##0.00". 009 formats the values it reads back from
' a project as strings, so a numeric string is handed on as its number.
Public Module RuntimeFormat

    Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
        If TypeOf Expression Is String AndAlso Style <> "" AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
        Return Strings.Format(Expression, Style)
    End Function

End Module
