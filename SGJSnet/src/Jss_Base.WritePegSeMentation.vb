' Writes pile settlement output through one of two routines, chosen by a Boolean setting looked up
' by key.
Imports GarlaVik
Partial Public Class Jss_Base
    Inherits ClsBK

    Private Sub WritePegSeMentation()
        Dim isSelect As Boolean
        isSelect = getdata(FindValue("桩基础沉降依据建筑桩基技术规范计算", ""))
        If Not isSelect Then
            WritePegSeMentationByDej()
        Else
            WritePegSeMentationByZhuangj()
        End If

    End Sub
End Class
