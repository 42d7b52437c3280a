Imports System.Runtime.CompilerServices

' The program's SQLite databases as the build makes them (SGJSSYS.dll, SYSDATAAQ.dll, SGJSAQ.dll),
' made for a test from their run-time scripts; and the placeholder pictures that the build places
' beside the program, placed beside the test host.
Module RunTimeDatabases

    Private Function RunTimeFile(ByVal strName As String, <CallerFilePath> Optional ByVal strHere As String = "") As String
        Return Path.Combine(Path.GetDirectoryName(strHere), "../../SGJSnet/RunTime", strName)
    End Function

    Private Function RunTimeScript(ByVal strName As String) As String
        Return File.ReadAllText(RunTimeFile(strName))
    End Function

    ' The forms and book writers read their pictures from app.path's bmp folder (the book writers
    ' name it BMP), which the test host's folder lacks: the blank picture under each name of
    ' RunTime/bmp.txt in both, as RunTime.targets places them beside SGJSnet.exe; and in the bmp
    ' folder beside the loaded SGJSnet (My.Application.Info.DirectoryPath), which some writers read.
    Public Sub PlaceRunTimePictures()
        Dim strBlank As String = RunTimeFile("blank.bmp")
        Dim strNames() As String = File.ReadAllLines(RunTimeFile("bmp.txt"))
        For Each strBmp As String In New String() {Path.Combine(System.Windows.Forms.Application.StartupPath, "bmp"), Path.Combine(System.Windows.Forms.Application.StartupPath, "BMP"),
                                                   Path.Combine(Path.GetDirectoryName(GetType(SGJSnet.clsOutPut).Assembly.Location), "bmp")}
            Directory.CreateDirectory(strBmp)
            For Each strName As String In strNames
                If strName <> "" AndAlso Not File.Exists(Path.Combine(strBmp, strName)) Then File.Copy(strBlank, Path.Combine(strBmp, strName))
            Next
        Next
    End Sub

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
