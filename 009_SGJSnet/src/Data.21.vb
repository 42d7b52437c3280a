Option Strict Off
Option Explicit On

Partial Module Data
	'能力评估
	Public Structure c
		''' <summary>
		''' One stored entry: a name paired with its text value.
		''' </summary>
		Dim strName As String
		Dim strValue As String
	End Structure

End Module
