' Declares PKPMshow, one Boolean method taking two strings and a type code.
Namespace BookOut
Public Interface FENBEVOInterface
    '生成PKPM输出的必须是接口
    Function PKPMshow(ByVal strPath As String, ByVal strWork As String, ByVal nType As Integer) As Boolean

End Interface
End Namespace
