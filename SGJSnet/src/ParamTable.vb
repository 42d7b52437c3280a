''' <summary>
''' Section tables of the rolled steel the reports look up by list position.
''' GetGangParam(table, index, name, values): table 1 I-beams, 2 channels, 3 angles, the list
''' positions of the section lists the forms offer (as in frmSuportPoleJM). values():
'''   I-beam and channel: 0 h (mm), 6 A (cm²), 8 (channel) or 9 (I-beam) Wx (cm³), 10 ix (cm),
'''   11 Wy (cm³), 13 iy (cm);
'''   angle: 0 b, 1 d, 2 r (mm, read from the name), 6 A (cm²), 9 Wx, 10 ix, 11 Wy, 13 iy.
''' The properties come from yTable's section functions; the plate sizes of I-beams and channels
''' other than the height are not in the program's tables and stay 0.
''' GetSteelRopeValue(D, t, name, values) gives the same for a steel tube D×t (mm): 0 D, 1 t,
''' 2 A (cm²), 3 I (cm⁴), 4 W (cm³), 5 i (cm), 6 weight (kg/m), 7 i (cm).
''' </summary>
Public NotInheritable Class ParamTable
    Private Sub New()
    End Sub

    Private Shared ReadOnly mIBeams() As String = {"10号工字钢", "12.6号工字钢", "14号工字钢", "16号工字钢", "18号工字钢", "20a号工字钢", "20b号工字钢", "22a号工字钢", _
        "22b号工字钢", "25a号工字钢", "25b号工字钢", "28a号工字钢", "28b号工字钢", "32a号工字钢", "32b号工字钢", "32c号工字钢", _
        "36a号工字钢", "36b号工字钢", "36c号工字钢", "40a号工字钢", "40b号工字钢", "40c号工字钢", "45a号工字钢", "45b号工字钢", _
        "45c号工字钢", "50a号工字钢", "50b号工字钢", "50c号工字钢", "56a号工字钢", "56b号工字钢", "56c号工字钢", "63a号工字钢", _
        "63b号工字钢", "63c号工字钢"}
    Private Shared ReadOnly mChannels() As String = {"[5槽钢", "[6.3槽钢", "[8槽钢", "[10槽钢", "[12.6槽钢", "[14a槽钢", "[14b槽钢", "[16a槽钢", "[16b槽钢", _
        "[18a槽钢", "[18b槽钢", "[20a槽钢", "[20b槽钢", "[22a槽钢", "[22b槽钢", "[25a槽钢", "[25b槽钢", "[25c槽钢", _
        "[28a槽钢", "[28b槽钢", "[28c槽钢", "[32a槽钢", "[32b槽钢", "[32c槽钢", "[36a槽钢", "[36b槽钢", "[36c槽钢", _
        "[40a槽钢", "[40b槽钢", "[40c槽钢"}
    Private Shared ReadOnly mAngles() As String = {"2号角钢b×d×r=20×3×3.5mm", "2号角钢b×d×r=20×4×3.5mm", "2.5号角钢b×d×r=25×3×3.5mm", _
        "2.5号角钢b×d×r=25×4×3.5mm", "3号角钢b×d×r=30×3×4.5mm", "3号角钢b×d×r=30×4×4.5mm", _
        "3.6号角钢b×d×r=36×3×4.5mm", "3.6号角钢b×d×r=36×4×4.5mm", "3.6号角钢b×d×r=36×5×4.5mm", _
        "4号角钢b×d×r=40×3×5mm", "4号角钢b×d×r=40×4×5mm", "4号角钢b×d×r=40×5×5mm", "4.5号角钢b×d×r=45×3×5mm", _
        "4.5号角钢b×d×r=45×4×5mm", "4.5号角钢b×d×r=45×5×5mm", "4.5号角钢b×d×r=45×6×5mm", _
        "5号角钢b×d×r=50×3×5.5mm", "5号角钢b×d×r=50×4×5.5mm", "5号角钢b×d×r=50×5×5.5mm", _
        "5号角钢b×d×r=50×6×5.5mm", "5.6号角钢b×d×r=56×3×6mm", "5.6号角钢b×d×r=56×4×6mm", _
        "5.6号角钢b×d×r=56×5×6mm", "5.6号角钢b×d×r=56×8×6mm", "6.3号角钢b×d×r=63×4×7mm", _
        "6.3号角钢b×d×r=63×5×7mm", "6.3号角钢b×d×r=63×6×7mm", "6.3号角钢b×d×r=63×8×7mm", _
        "6.3号角钢b×d×r=63×10×7mm", "7号角钢b×d×r=70×4×8mm", "7号角钢b×d×r=70×5×8mm", "7号角钢b×d×r=70×6×8mm", _
        "7号角钢b×d×r=70×7×8mm", "7号角钢b×d×r=70×8×8mm", "7.5号角钢b×d×r=75×5×9mm", "7.5号角钢b×d×r=75×6×9mm", _
        "7.5号角钢b×d×r=75×7×9mm", "7.5号角钢b×d×r=75×8×9mm", "7.5号角钢b×d×r=75×10×9mm", _
        "8号角钢b×d×r=80×5×9mm", "8号角钢b×d×r=80×6×9mm", "8号角钢b×d×r=80×7×9mm", "8号角钢b×d×r=80×8×9mm", _
        "8号角钢b×d×r=80×10×9mm", "9号角钢b×d×r=90×6×10mm", "9号角钢b×d×r=90×7×10mm", "9号角钢b×d×r=90×8×10mm", _
        "9号角钢b×d×r=90×10×10mm", "9号角钢b×d×r=90×12×10mm"}

    Public Shared Function SectionName(ByVal nTable As Integer, ByVal nIndex As Integer) As String
        Dim lst() As String
        Select Case nTable
            Case 1 : lst = mIBeams
            Case 2 : lst = mChannels
            Case 3 : lst = mAngles
            Case Else : Return ""
        End Select
        If nIndex < 0 Or nIndex >= lst.Length Then Return ""
        Return lst(nIndex)
    End Function

    Public Shared Sub GetGangParam(ByVal nTable As Integer, ByVal nIndex As Integer, ByRef strName As String, ByRef dValue() As Double)
        If dValue Is Nothing OrElse dValue.Length < 14 Then ReDim Preserve dValue(20)
        Dim i As Integer
        For i = 0 To dValue.Length - 1
            dValue(i) = 0
        Next
        strName = SectionName(nTable, nIndex)
        If strName = "" Then Exit Sub
        dValue(6) = yTable.GetModelSteelA(strName) / 100
        dValue(10) = yTable.GetModelSteelHuiZhuan(strName) / 10
        dValue(11) = yTable.GetModelSteelWy(strName)
        dValue(13) = yTable.GetModelSteelHuiZhuanY(strName) / 10
        Select Case nTable
            Case 1
                dValue(0) = yTable.GetModelSteelb1(strName)
                dValue(9) = yTable.GetModelSteelWx(strName)
            Case 2
                dValue(0) = yTable.GetModelSteelb1(strName)
                dValue(8) = yTable.GetModelSteelWx(strName)
            Case 3
                ' "2号角钢b×d×r=20×3×3.5mm": the three sizes follow the "=".
                Dim strSize As String = Replace(Mid(strName, InStr(strName, "=") + 1), "mm", "")
                dValue(0) = Val(GetSubStr(strSize, 1, "×"))
                dValue(1) = Val(GetSubStr(strSize, 2, "×"))
                dValue(2) = Val(GetSubStr(strSize, 3, "×"))
                dValue(9) = yTable.GetModelSteelWx(strName)
        End Select
    End Sub

    Public Shared Sub GetSteelRopeValue(ByVal dblD As Double, ByVal dblT As Double, ByRef strName As String, ByRef dValue() As Double)
        If dValue Is Nothing OrElse dValue.Length < 8 Then ReDim Preserve dValue(20)
        Dim i As Integer
        For i = 0 To dValue.Length - 1
            dValue(i) = 0
        Next
        strName = "Φ" & dblD & "×" & dblT
        dValue(0) = dblD
        dValue(1) = dblT
        ' Outer and inner diameter in cm.
        Dim dOut As Double = dblD / 10, dIn As Double = (dblD - 2 * dblT) / 10
        If dblD <= 0 Or dblT <= 0 Or dIn < 0 Then Exit Sub
        dValue(2) = Math.PI * (dOut * dOut - dIn * dIn) / 4
        dValue(3) = Math.PI * (dOut ^ 4 - dIn ^ 4) / 64
        dValue(4) = dValue(3) / (dOut / 2)
        dValue(5) = Math.Sqrt(dValue(3) / dValue(2))
        dValue(6) = dValue(2) * 0.785
        dValue(7) = dValue(5)
    End Sub
End Class

''' <summary>
''' The reports that call GetGangParam without the class name.
''' </summary>
Module mdlParamTable
    Public Sub GetGangParam(ByVal nTable As Integer, ByVal nIndex As Integer, ByRef strName As String, ByRef dValue() As Double)
        ParamTable.GetGangParam(nTable, nIndex, strName, dValue)
    End Sub
End Module
