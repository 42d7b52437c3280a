''' <summary>
''' frmBJLunKouManTang's SaveDataToFile reads the stored values through this name; the values are
''' the ones in the Data module (the current item's).
''' </summary>
Public Module g_frmBJLunKouManTang
    Public Function FindValue(ByVal strName As String, Optional ByVal strSubPro As String = "") As Integer
        Return Data.FindValue(strName, strSubPro)
    End Function

    Public Function getdata(ByVal lngIndex As Integer) As String
        Return Data.getdata(lngIndex)
    End Function
End Module
