''' <summary>
''' Does the host program's part: asks the library for the book of report type nType from the
''' result files in a work folder, and the book window shows it.
''' Usage: BookExample.exe [nType, default 4] [work folder, default work\ beside the program]
''' </summary>
Module Program
    <STAThread>
    Sub Main(ByVal args As String())
        Dim strPath As String = AppDomain.CurrentDomain.BaseDirectory
        Dim nType As Integer = If(args.Length > 0, CInt(args(0)), 4)
        Dim strWork As String = If(args.Length > 1, Path.GetFullPath(args(1)), Path.Combine(strPath, "work"))
        If Not strWork.EndsWith(Path.DirectorySeparatorChar) Then strWork &= Path.DirectorySeparatorChar
        Call New ClassLibrary1.BookOut.ComUploadCheck().PKPMshow(strPath, strWork, nType)
    End Sub
End Module
