''' <summary>
''' Writes a section strength report for either a steel sheet pile or a steel beam from
''' DangXXXX.TXT. A leading flag picks the noun used in every line, then the file supplies the
''' maximum moment and shear, section properties, a stress and two strengths. The stress read from
''' the file is compared with fy to print pass or fail. Reads are positional and the file is closed
''' in Finally.
''' </summary>
Public Class Jkzh_2DSteelSec
    Inherits ReportWriterBase

    Private PowerBmp As New InsertBmp

    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
    End Sub

    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)

        Dim value As String, OutStr1 As String, OutStr2 As String, OutStr3 As String, OutStr4 As String, OutStr5 As String
        Dim z1 As Single, z2 As Single, z3 As Single, z4 As Single
        Dim N1 As Short
        Dim FileNum As Integer
        Dim cgc As String

        Dim strFile As String
        strFile = strWork & "DangXXXX.TXT"
        FileNum = FreeFile()
        FileOpen(FileNum, strFile, OpenMode.Input)
        Try
        ' N1 = 0 selects sheet pile, and any other value selects steel beam. The title is written
        ' here because JSS_Title is empty.
        Input(FileNum, N1)
        If N1 = 0 Then
            cgc = "钢板桩"
        Else
            cgc = "钢梁"
        End If
        WriteT1(cgc & "截面强度验算书")

        ' The moment text is kept in OutStr1 and reused later in the M/W expression.
        Input(FileNum, z1)
        Input(FileNum, z2)
        WriteSpace(4)
        OutStr1 = Format(z1, "###0.0")
        value = cgc & "最大弯矩为 " & OutStr1 & " kN.m"
        WriteZW(value, False)
        WriteZWL("", True)
        WriteSpace(4)

        OutStr2 = Format(z2, "###0.0")
        value = cgc & "最大剪力为 " & OutStr2 & " kN"
        WriteZW(value, False)
        WriteSpace(4)
        WriteZWL("", True)
        ' Of these four values only z1 (area) and z3 (section modulus) are printed. z2 and z4 are
        ' read only to keep the position in the file.
        Input(FileNum, z1)
        Input(FileNum, z2)
        Input(FileNum, z3)
        Input(FileNum, z4)

        WriteSpace(4)

        OutStr2 = Format(z1, "###0")
        value = cgc & "面积为 " & OutStr2 & " mm2"

        WriteZW(value, False)
        WriteZWL("", True)
        WriteSpace(4)

        OutStr3 = Format(z3, "###0")
        value = cgc & "截面抵抗矩为 " & OutStr3 & " mm3"

        WriteZW(value, False)
        WriteSpace(4)
        WriteZWL("", True)


        ' In this group z1 is printed as the stress result, and z3 and z4 are the two strengths.
        ' The stress is taken from the file, not computed from M/W here.
        Input(FileNum, z1)
        Input(FileNum, z2)

        Input(FileNum, z3)
        Input(FileNum, z4)
        WriteSpace(4)
        OutStr4 = Format(z3, "###0")
        value = cgc & "抗弯强度fy= " & OutStr4 & " N/mm2"

        WriteZW(value, False)
        WriteZWL("", True)
        WriteSpace(4)
        OutStr5 = Format(z4, "###0")
        value = cgc & "抗剪强度fv= " & OutStr5 & " N/mm2"

        WriteZW(value, False)
        WriteZWL("", True)
        WriteSpace(4)

        WriteZWL("", True)
        WriteSpace(4)

        value = cgc & "弯曲应力 Sigma=" + "M/W=" & OutStr1 & "*1000000/" & OutStr3
        WriteZW(value, False)
        WriteZWL("", True)
        WriteSpace(4)

        value = Format(z1, "###0.0")
        value = "                   =" & value
        ' The comparison uses unrounded values with a strict "<", so a stress equal to fy takes
        ' the failing branch. The printed fy is rounded to an integer, so 215.4 shows as 215.
        If z1 < z3 Then
            value = value + "< fy=" + OutStr4
            WriteZW(value, False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("抗弯强度合格!", False)
        Else
            value = value + "> fy=" + OutStr4
            WriteZW(value, False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("抗弯强度不合格!", False)
        End If

        WriteZWL("", True)
        WriteSpace(4)

        WriteZWL("", True)
        WriteSpace(4)
        ' fv is printed above but never compared; only this sentence covers shear.
        value = "抗剪强度一般不需验算!"
        WriteZW(value, False)
        WriteZWL("", True)

        Finally
        FileClose(FileNum)
        End Try

    End Sub

End Class
