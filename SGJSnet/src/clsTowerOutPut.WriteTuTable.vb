' Writes soil-layer tables for pile foundation reports. Each of the four table routines reads the
' same six values for one foundation type through FindValue and getdata, inserts a five-column
' table, writes a header row whose resistance captions depend on the input mode, and then fills
' one row per soil layer from comma-separated lists. The four routines differ only in the lookup
' keys they pass, so any change to the layout, columns or captions has to be repeated in each of
' them. ReplaceGJFH is a separate helper that swaps the bar symbol in a string for a character
' chosen by steel grade.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class clsTowerOutPut
    Inherits ClsBK


    ''' <summary>
    ''' Builds the soil table for the single-pile foundation, reading keys that start with 单桩基础. The
    ''' thickness, side resistance, end resistance and name strings are parallel comma-separated
    ''' lists, where the i-th entry of each describes soil layer i.
    ''' </summary>
    Private Sub WriteTuTable_One()
        Dim nWordLineStyle As Short
        Dim n As Integer
        Dim HoutuJJ As Long

        Dim Houtu As String
        Dim Tfc_f As String
        Dim Tfc_p As String
        Dim HoutuName As String
        Dim HCS_HK As String
        Dim HoutuCJQ As String
        Dim Houtushu As Short

        ' Only zero versus nonzero matters for this mode value; it picks the captions of columns 3
        ' and 4 further down.
        HoutuJJ = Val(getdata(FindValue("单桩基础阻力输入方式", "")))
        Houtu = getdata(FindValue("单桩基础第i层土的厚度", ""))
        Tfc_f = getdata(FindValue("单桩基础极限侧阻力", ""))
        Tfc_p = getdata(FindValue("单桩基础极限端阻力", ""))
        HoutuName = getdata(FindValue("单桩基础土名称", ""))
        Houtushu = Val(getdata(FindValue("单桩基础土层数", "")))
        ' The font is set before the table is inserted, so the table's text is written with these
        ' settings.
        setFont(False, Color.Black, -1, False, 3, 0, True, False)
        nWordLineStyle = 13
        ' The table gets one header row plus as many rows as getNumStr reports for the thickness
        ' string, with 5 columns. The rows actually filled are governed by Houtushu instead, so
        ' the layer count and the thickness list have to agree for every row to be filled.
        InsertTable(nWordLineStyle, Val(getNumStr(Houtu, ",")) + 1, 5, False)
        ' Only columns 1 to 4 get explicit widths; column 5 keeps whatever width InsertTable gave
        ' it.
        SetTabColWidth(nWordLineStyle, 1, 800, False)
        SetTabColWidth(nWordLineStyle, 2, 1600, False)
        SetTabColWidth(nWordLineStyle, 3, 2600, False)
        SetTabColWidth(nWordLineStyle, 4, 2600, False)
        ' A mode of 0 gives the characteristic-value captions, and any other value gives the
        ' ultimate standard-value captions. Only the headings change; the data cells are filled
        ' the same way in both cases.
        If HoutuJJ = 0 Then
            HCS_HK = "侧阻力特征值(kPa)"
            HoutuCJQ = "端阻力特征值(kPa)"
        Else
            HCS_HK = "极限侧阻力标准值(kPa)"
            HoutuCJQ = "极限端阻力标准值(kPa)"
        End If
        WriteCellS(nWordLineStyle, 1, 1, "序号", False)
        WriteCellS(nWordLineStyle, 1, 2, "土层厚度(m)", False)
        WriteCellS(nWordLineStyle, 1, 3, HCS_HK, False)
        WriteCellS(nWordLineStyle, 1, 4, HoutuCJQ, False)
        WriteCellS(nWordLineStyle, 1, 5, "土名称", False)

        ' Row n, counting from 2, holds layer n-1. For example, Houtushu = 3 fills rows 2, 3 and 4
        ' with serial numbers 1, 2, 3 and with the 1st, 2nd and 3rd entries of each list. A layer
        ' count of 0 or less skips the loop, leaving only the header row.
        For n = 2 To Houtushu + 1
            WriteCellS(nWordLineStyle, n, 1, n - 1, False)
            WriteCellS(nWordLineStyle, n, 2, GetSubStr(Houtu, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 3, GetSubStr(Tfc_f, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 4, GetSubStr(Tfc_p, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 5, GetSubStr(HoutuName, n - 1, ","), False)
        Next
        ' This second setFont call, with different flags, follows the last cell so the table's
        ' font settings are not left in effect for later output.
        setFont(True, Color.Black, -1, False, 0, 0, False, False)
    End Sub


    ''' <summary>
    ''' Three-pile version that reads keys starting with 三桩基础. Apart from those keys, it builds the
    ''' same table in the same order of steps as WriteTuTable_One.
    ''' </summary>
    Private Sub WriteTuTable_Three()
        Dim nWordLineStyle As Short
        Dim n As Integer
        Dim HoutuJJ As Long

        Dim Houtu As String
        Dim Tfc_f As String
        Dim Tfc_p As String
        Dim HoutuName As String
        Dim HCS_HK As String
        Dim HoutuCJQ As String
        Dim Houtushu As Short

        HoutuJJ = Val(getdata(FindValue("三桩基础阻力输入方式", "")))
        Houtu = getdata(FindValue("三桩基础第i层土的厚度", ""))
        Tfc_f = getdata(FindValue("三桩基础极限侧阻力", ""))
        Tfc_p = getdata(FindValue("三桩基础极限端阻力", ""))
        HoutuName = getdata(FindValue("三桩基础土名称", ""))
        Houtushu = Val(getdata(FindValue("三桩基础土层数", "")))
        setFont(False, Color.Black, -1, False, 3, 0, True, False)
        nWordLineStyle = 13
        InsertTable(nWordLineStyle, Val(getNumStr(Houtu, ",")) + 1, 5, False)
        SetTabColWidth(nWordLineStyle, 1, 800, False)
        SetTabColWidth(nWordLineStyle, 2, 1600, False)
        SetTabColWidth(nWordLineStyle, 3, 2600, False)
        SetTabColWidth(nWordLineStyle, 4, 2600, False)
        If HoutuJJ = 0 Then
            HCS_HK = "侧阻力特征值(kPa)"
            HoutuCJQ = "端阻力特征值(kPa)"
        Else
            HCS_HK = "极限侧阻力标准值(kPa)"
            HoutuCJQ = "极限端阻力标准值(kPa)"
        End If
        WriteCellS(nWordLineStyle, 1, 1, "序号", False)
        WriteCellS(nWordLineStyle, 1, 2, "土层厚度(m)", False)
        WriteCellS(nWordLineStyle, 1, 3, HCS_HK, False)
        WriteCellS(nWordLineStyle, 1, 4, HoutuCJQ, False)
        WriteCellS(nWordLineStyle, 1, 5, "土名称", False)

        For n = 2 To Houtushu + 1
            WriteCellS(nWordLineStyle, n, 1, n - 1, False)
            WriteCellS(nWordLineStyle, n, 2, GetSubStr(Houtu, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 3, GetSubStr(Tfc_f, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 4, GetSubStr(Tfc_p, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 5, GetSubStr(HoutuName, n - 1, ","), False)
        Next
        setFont(True, Color.Black, -1, False, 0, 0, False, False)
    End Sub
    ''' <summary>
    ''' Cross-beam pile version. Its mode and lists use keys starting with 十字梁桩式, but its layer
    ''' count comes from the key 十字梁基础土层数. The table layout and filling are otherwise identical to
    ''' the other routines.
    ''' </summary>
    Private Sub WriteTuTable_Beam_Z()
        Dim nWordLineStyle As Short
        Dim n As Integer
        Dim HoutuJJ As Long

        Dim Houtu As String
        Dim Tfc_f As String
        Dim Tfc_p As String
        Dim HoutuName As String
        Dim HCS_HK As String
        Dim HoutuCJQ As String
        Dim Houtushu As Short

        HoutuJJ = Val(getdata(FindValue("十字梁桩式阻力输入方式", "")))
        Houtu = getdata(FindValue("十字梁桩式第i层土的厚度", ""))
        Tfc_f = getdata(FindValue("十字梁桩式极限侧阻力", ""))
        Tfc_p = getdata(FindValue("十字梁桩式极限端阻力", ""))
        HoutuName = getdata(FindValue("十字梁桩式土名称", ""))
        ' This key's prefix differs from the prefix used by the other five lookups in this
        ' routine.
        Houtushu = Val(getdata(FindValue("十字梁基础土层数", "")))
        setFont(False, Color.Black, -1, False, 3, 0, True, False)
        nWordLineStyle = 13
        InsertTable(nWordLineStyle, Val(getNumStr(Houtu, ",")) + 1, 5, False)
        SetTabColWidth(nWordLineStyle, 1, 800, False)
        SetTabColWidth(nWordLineStyle, 2, 1600, False)
        SetTabColWidth(nWordLineStyle, 3, 2600, False)
        SetTabColWidth(nWordLineStyle, 4, 2600, False)
        If HoutuJJ = 0 Then
            HCS_HK = "侧阻力特征值(kPa)"
            HoutuCJQ = "端阻力特征值(kPa)"
        Else
            HCS_HK = "极限侧阻力标准值(kPa)"
            HoutuCJQ = "极限端阻力标准值(kPa)"
        End If
        WriteCellS(nWordLineStyle, 1, 1, "序号", False)
        WriteCellS(nWordLineStyle, 1, 2, "土层厚度(m)", False)
        WriteCellS(nWordLineStyle, 1, 3, HCS_HK, False)
        WriteCellS(nWordLineStyle, 1, 4, HoutuCJQ, False)
        WriteCellS(nWordLineStyle, 1, 5, "土名称", False)

        For n = 2 To Houtushu + 1
            WriteCellS(nWordLineStyle, n, 1, n - 1, False)
            WriteCellS(nWordLineStyle, n, 2, GetSubStr(Houtu, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 3, GetSubStr(Tfc_f, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 4, GetSubStr(Tfc_p, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 5, GetSubStr(HoutuName, n - 1, ","), False)
        Next
        setFont(True, Color.Black, -1, False, 0, 0, False, False)
    End Sub

    ''' <summary>
    ''' Generic pile-foundation version that reads keys starting with 桩式基础, with the same table
    ''' structure as the other three routines.
    ''' </summary>
    Private Sub WriteTuTable()
        Dim nWordLineStyle As Short
        Dim n As Integer
        Dim HoutuJJ As Long

        Dim Houtu As String
        Dim Tfc_f As String
        Dim Tfc_p As String
        Dim HoutuName As String
        Dim HCS_HK As String
        Dim HoutuCJQ As String
        Dim Houtushu As Short

        HoutuJJ = Val(getdata(FindValue("桩式基础阻力输入方式", "")))
        Houtu = getdata(FindValue("桩式基础第i层土的厚度", ""))
        Tfc_f = getdata(FindValue("桩式基础极限侧阻力", ""))
        Tfc_p = getdata(FindValue("桩式基础极限端阻力", ""))
        HoutuName = getdata(FindValue("桩式基础土名称", ""))
        Houtushu = Val(getdata(FindValue("桩式基础土层数", "")))
        setFont(False, Color.Black, -1, False, 3, 0, True, False)
        nWordLineStyle = 13
        InsertTable(nWordLineStyle, Val(getNumStr(Houtu, ",")) + 1, 5, False)
        SetTabColWidth(nWordLineStyle, 1, 800, False)
        SetTabColWidth(nWordLineStyle, 2, 1600, False)
        SetTabColWidth(nWordLineStyle, 3, 2600, False)
        SetTabColWidth(nWordLineStyle, 4, 2600, False)
        If HoutuJJ = 0 Then
            HCS_HK = "侧阻力特征值(kPa)"
            HoutuCJQ = "端阻力特征值(kPa)"
        Else
            HCS_HK = "极限侧阻力标准值(kPa)"
            HoutuCJQ = "极限端阻力标准值(kPa)"
        End If
        WriteCellS(nWordLineStyle, 1, 1, "序号", False)
        WriteCellS(nWordLineStyle, 1, 2, "土层厚度(m)", False)
        WriteCellS(nWordLineStyle, 1, 3, HCS_HK, False)
        WriteCellS(nWordLineStyle, 1, 4, HoutuCJQ, False)
        WriteCellS(nWordLineStyle, 1, 5, "土名称", False)

        For n = 2 To Houtushu + 1
            WriteCellS(nWordLineStyle, n, 1, n - 1, False)
            WriteCellS(nWordLineStyle, n, 2, GetSubStr(Houtu, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 3, GetSubStr(Tfc_f, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 4, GetSubStr(Tfc_p, n - 1, ","), False)
            WriteCellS(nWordLineStyle, n, 5, GetSubStr(HoutuName, n - 1, ","), False)
        Next
        setFont(True, Color.Black, -1, False, 0, 0, False, False)
    End Sub
    Private Sub SetDefault()
    End Sub
    ''' <summary>
    ''' Replaces every "Ф" in strT with a symbol chosen by the grade string strDJ. HPB235 gets the
    ''' Greek φ, while HRB335, HRB400 and RRB400 each get their own character code. Any other grade
    ''' value falls through to the same code as RRB400. For example, strT = "4Ф20" with HPB235
    ''' returns "4φ20".
    ''' </summary>
    Private Function ReplaceGJFH(ByVal strT As String, ByVal strDJ As String) As String
        If strDJ = "HPB235" Then
            Return Replace(strT, "Ф", "φ")
        ElseIf strDJ = "HRB335" Then
            Return Replace(strT, "Ф", ChrW(&HE001))
        ElseIf strDJ = "HRB400" Then
            Return Replace(strT, "Ф", ChrW(&HE002))
        ElseIf strDJ = "RRB400" Then
            Return Replace(strT, "Ф", ChrW(&HE003))
        Else
            Return Replace(strT, "Ф", ChrW(&HE003))
        End If
    End Function

End Class
