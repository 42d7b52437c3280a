''' <summary>
''' FileInput reads the next comma- or line-delimited field of a file opened for Input into the
''' variable given, the same way Input does (Jsj_BeamDoor reads JS.exe's result file with it).
''' </summary>
Module mdlFileInput
    Public Sub FileInput(ByVal FileNumber As Integer, ByRef Value As Single)
        FileSystem.Input(FileNumber, Value)
    End Sub

    Public Sub FileInput(ByVal FileNumber As Integer, ByRef Value As Double)
        FileSystem.Input(FileNumber, Value)
    End Sub

    Public Sub FileInput(ByVal FileNumber As Integer, ByRef Value As Integer)
        FileSystem.Input(FileNumber, Value)
    End Sub

    Public Sub FileInput(ByVal FileNumber As Integer, ByRef Value As Long)
        FileSystem.Input(FileNumber, Value)
    End Sub

    Public Sub FileInput(ByVal FileNumber As Integer, ByRef Value As String)
        FileSystem.Input(FileNumber, Value)
    End Sub
End Module
