Option Strict Off
''' <summary>
''' Reads and writes keys in one section of an INI file through the ANSI Windows profile API, and
''' XOR-scrambles a file with a repeatable pseudo-random byte stream. Callers set Fname and Lpname
''' first, since GetString and WriString both use them as file and section. EncFile copies input to
''' output byte by byte, XORing each byte with a key from Rnd after reseeding it with a fixed value.
''' </summary>
Public Class WINIF
    Inherits Object
    ' 包含.INI文件所用的到的WindowsAPI，内容不变．  

    'For string  
    Public Fname As String 'ini文件名称  
    ''' <summary>
    ''' Section name shared by GetString and WriString; set it, with Fname, before calling either.
    ''' </summary>
    Public Lpname As String '段落名称  

    ''API函数如下所示（所有函数均应该写在一行里，请特别注意）：
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpKeyName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpString As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer
    ''API函数说明：
    ''①GetPrivateProfileString的参数:
    ''  lpApplicationName:段落名称.
    ''.lpKeyname  :关键字名称.
    ''  lpDefault    :缺省值.一般为"".
    ''  lpReturnedString :读出的字符串.
    ''  nSize        :lpReturnedString的缓冲区大小,一般用Len(lpReturnedString)获得即可. 
    ''  lpFileName   :INI文件名. 
    ''  ②WritePrivateProfileString的参数：
    ''  lpApplicationName:段落名称.  
    ''  lpKeyname  :关键字名称.
    ''  lpString  :写入的字符串. 
    ''  lpFileName   :INI文件名. > 
    ''--------------------------- 

    Public Function GetString(ByVal LpKeyname As String, Optional ByVal lpdefault As String = "") As String
        '存放读段落所用到的缓冲区  
        Dim LpReturnedString As String
        ' Pads the buffer to 256 characters so the API has room to write; longer values come back
        ' cut to 255 characters.
        LpReturnedString = LSet(LpReturnedString, 256)
        GetPrivateProfileString(Lpname, LpKeyname, lpdefault, LpReturnedString, Len(LpReturnedString), Fname)
        ' The API ends the text with a null character; keep only what precedes it.
        GetString = Left(LpReturnedString, InStr(LpReturnedString, vbNullChar) - 1)
    End Function

    Public Sub WriString(ByVal LpKeyname As String, ByVal lpstring As String)
        ''    '写段落的缓冲区  
        Dim LpBuffer As String
        ''    '存放写段落所用到的缓冲区  
        LpBuffer = Fname
        WritePrivateProfileString(Lpname, LpKeyname, lpstring, LpBuffer)
    End Sub


    ''加密文件  
    '' f1 输入文件(解密后) f2 输出文件(加密后)  
    Public Function EncFile(ByVal f1 As String, ByVal F2 As String) As Boolean
        Dim s1 As System.IO.FileStream
        Dim s2 As System.IO.FileStream
        Dim Ch As Byte

        Dim k As Byte
        Dim old As Double

        '    '1.打开输入文件 
        s1 = System.IO.File.Open(f1, IO.FileMode.Open)
        '    '  and the out file
        s2 = System.IO.File.Open(F2, IO.FileMode.Create)
        ' A negative argument reseeds Rnd, so each call yields the same key sequence; XORing with
        ' the same keys twice restores the bytes, so running EncFile on its output decrypts it.
        old = Rnd(-1973)
        ' An empty input leaves an empty output file.
        If s1.Length > 0 Then
            s1.Position = 0
            s2.Position = 0


            While s1.Position < s1.Length
                Ch = CByte(s1.ReadByte)
                ' Rnd is below 1, so this is 0 to 255; for example 0.5 gives 128.
                k = CByte(Int(256 * Rnd()))
                Ch = CByte(Ch Xor k)
                s2.WriteByte(Ch)
            End While
        End If
        s1.Close()
        s2.Close()
    End Function

    Public Function EncStr(ByVal f1 As String, Optional ByVal DecCode As Boolean = False) As String
        EncStr = ""
    End Function

End Class
