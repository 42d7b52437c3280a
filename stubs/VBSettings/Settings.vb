' Stands in for GetAllSettings of Microsoft.VisualBasic (Interaction) as Mono runs it. Windows gives
' back a section's values in the order they were written; Mono's registry keeps them in a hash table
' and gives them back in no set order. 009 writes its recent files as LastFile, LastFile1,
' LastFile2 ... (newest first) and reads them back by position, so the rows are given back in that
' order: by name, a longer name after a shorter one.
Public Module RegistrySettings

    Public Function GetAllSettings(ByVal AppName As String, ByVal Section As String) As String(,)
        Dim aSettings(,) As String = Interaction.GetAllSettings(AppName, Section)
        If aSettings Is Nothing Then Return Nothing
        Dim rows As Integer() = Enumerable.Range(0, aSettings.GetLength(0)).OrderBy(Function(i) aSettings(i, 0).Length).ThenBy(Function(i) aSettings(i, 0), StringComparer.Ordinal).ToArray()
        Dim aSorted(aSettings.GetLength(0) - 1, aSettings.GetLength(1) - 1) As String
        For i As Integer = 0 To rows.Length - 1
            For j As Integer = 0 To aSettings.GetLength(1) - 1
                aSorted(i, j) = aSettings(rows(i), j)
            Next
        Next
        Return aSorted
    End Function

End Module
