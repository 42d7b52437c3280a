''' <summary>
''' frmBJLunKouManTang's SaveDataToFile reads the stored values through this name; the values are
''' the ones in the Data module (the current item's). A class, not a module, so the two members
''' do not stand beside Data's at namespace level.
''' </summary>
Public NotInheritable Class g_frmBJLunKouManTang
    Private Sub New()
    End Sub

    Public Shared Function FindValue(ByVal strName As String, Optional ByVal strSubPro As String = "") As Integer
        Return Data.FindValue(strName, strSubPro)
    End Function

    Public Shared Function getdata(ByVal lngIndex As Integer) As String
        Return Data.getdata(lngIndex)
    End Function
End Class
