' Reads and writes string values in an INI-style profile file through the Windows kernel32 profile
' functions, with Fname as the file path and Lpname as the section name, so both fields must be
' set before GetString or WriString is called.
Option Strict Off
Option Explicit On
Friend Class WINIF
	Public Fname As String
	Public Lpname As String
	Private Declare Function GetPrivateProfileString Lib "kernel32"  Alias "GetPrivateProfileStringA"(ByVal lpApplicationName As String, ByVal LpKeyname As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
	Private Declare Function WritePrivateProfileString Lib "kernel32"  Alias "WritePrivateProfileStringA"(ByVal lpApplicationName As String, ByVal LpKeyname As String, ByVal lpstring As String, ByVal lpFileName As String) As Integer
	Private Declare Function GetSystemDefaultLangID Lib "kernel32" () As Short
	Private Declare Function SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

	Public Function GetString(ByVal LpKeyname As String, Optional ByVal default_Renamed As String = "") As String
		' The 200-character buffer caps the result, and the API null-terminates within it, so
		' longer stored values come back cut short.
		Dim strs As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(200)
		Dim retLen As Integer
		retLen = GetPrivateProfileString(Lpname, LpKeyname, "", strs.Value, 200, Fname)
		' retLen counts the copied characters without the terminator, so a missing key and an
		' empty stored value both return default_Renamed.
		If retLen > 0 Then
			GetString = Microsoft.VisualBasic.Left(strs.Value, retLen)
		Else
			GetString = default_Renamed
		End If
	End Function

	Public Sub WriString(ByVal LpKeyname As String, ByVal lpstring As String)
		Dim retval As Integer
		' WritePrivateProfileString adds or replaces the key under the section, creating the file
		' or section when absent.
		retval = WritePrivateProfileString(Lpname, LpKeyname, lpstring, Fname)
	End Sub
End Class
