Partial Public Class Jsj_Cling_YN
    Inherits ClsBK

    Const PI As Double = 3.1415926

    Dim PowerBmp As New InsertBmp
    Dim strBmpPath As String
    Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path
        Select Case UCase(clsForm.Name)
            Case "FRMCLINGJSJ_YN"
                Call WriteClingJSJ_YN(strWork_Path)
                If gblnOpt Then Call WriteW("集成式全钢附着脚手架计算满足要求！", True, True, True)
        End Select
    End Sub

End Class
