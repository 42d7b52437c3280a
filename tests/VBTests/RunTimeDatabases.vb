Imports System.Runtime.CompilerServices

' The program's SQLite databases as the build makes them (SGJSSYS.dll, SYSDATAAQ.dll, SGJSAQ.dll),
' made for a test from their run-time scripts.
Module RunTimeDatabases

    Private Function RunTimeScript(ByVal strName As String, <CallerFilePath> Optional ByVal strHere As String = "") As String
        Return File.ReadAllText(Path.Combine(Path.GetDirectoryName(strHere), "../../009_SGJSnet/RunTime", strName))
    End Function

    ' A database made in strFile (a new file in the temporary folder when none is given) from the
    ' script strScript, opened.
    Public Function OpenRunTimeDatabase(ByVal strScript As String, Optional ByVal strFile As String = Nothing) As System.Data.SQLite.SQLiteConnection
        If strFile Is Nothing Then strFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dll")
        Dim conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & strFile)
        conn.Open()
        Using cmd As New System.Data.SQLite.SQLiteCommand(RunTimeScript(strScript), conn)
            cmd.ExecuteNonQuery()
        End Using
        Return conn
    End Function

End Module
