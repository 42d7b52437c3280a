Partial Module Data

    ' The stored values of the calculation items live in mstrdata. An entry's strValue is
    ' "value^itemKey": the item key is the Tag of the item's window ("funKey&num&id&project", see
    ' frmMainDev.OpenDialog), so one name is stored once per item. Slot 0 stays empty.

    ''' <summary>
    ''' The key of the item that strSubPro names; "" selects the current item (CurSubPro).
    ''' </summary>
    Private Function ItemKey(ByVal strSubPro As String) As String
        If strSubPro Is Nothing OrElse strSubPro = "" Then
            If CurSubPro Is Nothing Then Return ""
            Return CurSubPro
        End If
        Return strSubPro
    End Function

    ''' <summary>
    ''' Index in mstrdata of the value called strName of the item strSubPro ("" = the current item),
    ''' or -1 when the item has no such value.
    ''' </summary>
    Public Function FindValue(ByVal strName As String, Optional ByVal strSubPro As String = "") As Integer
        If mstrdata Is Nothing Then Return -1
        Dim strKey As String = ItemKey(strSubPro)
        For i As Integer = 1 To UBound(mstrdata)
            If mstrdata(i).strName = strName AndAlso GetSubStr(mstrdata(i).strValue, 2, "^") = strKey Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index of the first value called strName whatever item holds it, or -1.
    ''' </summary>
    Public Function FindValueX(ByVal strName As String) As Integer
        If mstrdata Is Nothing Then Return -1
        For i As Integer = 1 To UBound(mstrdata)
            If mstrdata(i).strName = strName Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The value at index lngIndex (a FindValue result) without its item key; "" for -1.
    ''' </summary>
    Public Function getdata(ByVal lngIndex As Integer) As String
        If mstrdata Is Nothing OrElse lngIndex < 1 OrElse lngIndex > UBound(mstrdata) Then Return ""
        If mstrdata(lngIndex).strValue Is Nothing Then Return ""
        Return GetSubStr(mstrdata(lngIndex).strValue, 1, "^")
    End Function

    ''' <summary>
    ''' Stores strValue as the value called strName of the item strSubPro ("" = the current item),
    ''' replacing the item's earlier value or adding a new entry.
    ''' </summary>
    Public Sub SetValue(ByVal strName As String, ByVal strValue As Object, Optional ByVal strSubPro As String = "")
        If mstrdata Is Nothing Then ReDim mstrdata(0)
        Dim strKey As String = ItemKey(strSubPro)
        Dim strText As String = ""
        If Not strValue Is Nothing AndAlso Not IsDBNull(strValue) Then strText = CStr(strValue)
        Dim i As Integer = FindValue(strName, strKey)
        If i = -1 Then
            ReDim Preserve mstrdata(UBound(mstrdata) + 1)
            i = UBound(mstrdata)
            mstrdata(i).strName = strName
        End If
        mstrdata(i).strValue = strText & "^" & strKey
    End Sub

    ''' <summary>
    ''' Runs the interface set-up of a calculation window once its stored values are loaded.
    ''' </summary>
    Public Sub RunActiveFormFunc(ByVal frm As Object)
        If TypeOf frm Is BaseForm Then
            CType(frm, BaseForm).InitInterfaceData()
        End If
    End Sub

End Module
