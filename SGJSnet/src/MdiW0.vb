' Stores the parameter string in a module field, then returns getW_HZ or getW converted to Double,
' depending on the flag.
Partial Module MdiW0

    Private mblnMB As Boolean '名标拉力Mark
    Private mstrCS As String
    Public Function GetW0(ByVal strCS As String, Optional ByVal blnMB As Boolean = False) As Double
        '荷载标准值
        'strCS 参数
        'blnMB 是否名标拉力true or false

        mstrCS = strCS
        Dim W0 As Double = 0
        ' Omitting blnMB leaves it False, so the getW branch is taken.
        If blnMB Then
            W0 = CDbl(getW_HZ())
        Else
            W0 = CDbl(getW())
        End If

        Return W0
    End Function

End Module
