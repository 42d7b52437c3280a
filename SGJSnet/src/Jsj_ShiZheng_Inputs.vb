' Book writers that Jsj_ShiZheng_All names and that are not in the code. Their calculations are
' not known, so each writes the calculation's title and the inputs stored for the item, in the
' order they were stored.

Public Class ShiZhengInputsBook
    Inherits ClsBK

    Protected Sub WriteInputs(ByVal strTitle As String)
        WriteTitle(strTitle)
        WriteT1("计算参数")
        Dim strKey As String = Data.CurSubPro
        If strKey Is Nothing Then strKey = ""
        If Data.mstrdata Is Nothing Then Exit Sub
        For i As Integer = 1 To UBound(Data.mstrdata)
            If GetSubStr(Data.mstrdata(i).strValue, 2, "^") = strKey Then
                WriteZWL(Data.mstrdata(i).strName & "：" & Data.getdata(i))
            End If
        Next
    End Sub
End Class

Public Class SuiDaoWindWater
    Inherits ShiZhengInputsBook

    Public Sub WriteSuiDaoWind(ByVal strPath As String, ByVal strWork As String)
        WriteInputs("隧道施工通风与供水计算")
    End Sub
End Class

Public Class XingGangPole
    Inherits ShiZhengInputsBook

    Public Sub WriteXingGangPole(ByVal strPath As String, ByVal strWork As String)
        WriteInputs("型钢立柱计算")
    End Sub
End Class

Public Class HangJiaPole
    Inherits ShiZhengInputsBook

    Public Sub WriteHangJiaPole(ByVal strPath As String, ByVal strWork As String)
        WriteInputs("梁式桥钢桁架立柱计算")
    End Sub
End Class
