' Turns steel and grade labels, or their row indices, into fixed numbers from hard-coded tables,
' and picks water amounts and sand-ratio ranges from a snapped size, a flag, a label and a ratio.
' The string-keyed tables and the index-keyed ones use the same sixteen-row order, "C7.5" through
' "C80" matching 0 through 15. For example, GetConcreteDj(5) gives 30 and GetFc1(5) gives 14.3,
' the same as GetFc("C30"). The module keeps no state. Only getMaxSHB reads outside values,
' through Data.FindValue and Data.getdata. Unmatched input falls to a default: 0 in most
' functions, 270 in Getfy and 1 in getKDMaxSHB.
Partial Module yTable
    Public Function GetFt(ByVal strT As String) As Double
        ' At most 50 characters are kept and then trimmed, so surrounding spaces are ignored.
        ' Matching is still exact and case-sensitive, so "c30" or "C 30" matches no case and the
        ' function returns its Double default of 0.
        strT = Trim(Left(strT, 50))
        Select Case strT
            Case "C7.5" : GetFt = 0.91
            Case "C10" : GetFt = 0.91
            Case "C15" : GetFt = 0.91
            Case "C20" : GetFt = 1.1
            Case "C25" : GetFt = 1.27
            Case "C30" : GetFt = 1.43
            Case "C35" : GetFt = 1.57
            Case "C40" : GetFt = 1.71
            Case "C45" : GetFt = 1.8
            Case "C50" : GetFt = 1.89
            Case "C55" : GetFt = 1.96
            Case "C60" : GetFt = 2.04
            Case "C65" : GetFt = 2.09
            Case "C70" : GetFt = 2.14
            Case "C75" : GetFt = 2.18
            Case "C80" : GetFt = 2.22
        End Select
    End Function
    ''' <summary>
    ''' This is keyed and trimmed like GetFt, and an unmatched label also gives 0. Every row is
    ''' larger than the GetFt row with the same label, for example 2.01 against 1.43 for "C30".
    ''' </summary>
    Public Function GetFtk(ByVal strT As String) As Double
        strT = Trim(Left(strT, 50))
        Select Case strT
            Case "C7.5" : GetFtk = 1.27
            Case "C10" : GetFtk = 1.27
            Case "C15" : GetFtk = 1.27
            Case "C20" : GetFtk = 1.54
            Case "C25" : GetFtk = 1.78
            Case "C30" : GetFtk = 2.01
            Case "C35" : GetFtk = 2.2
            Case "C40" : GetFtk = 2.39
            Case "C45" : GetFtk = 2.51
            Case "C50" : GetFtk = 2.64
            Case "C55" : GetFtk = 2.74
            Case "C60" : GetFtk = 2.85
            Case "C65" : GetFtk = 2.93
            Case "C70" : GetFtk = 2.99
            Case "C75" : GetFtk = 3.05
            Case "C80" : GetFtk = 3.11
        End Select
    End Function
    ''' <summary>
    ''' The values rise steadily with the grade number. GetFc1 holds the same numbers by row index,
    ''' so both functions must be changed together.
    ''' </summary>
    Public Function GetFc(ByVal strT As String) As Double
        strT = Trim(Left(strT, 50))
        Select Case strT
            Case "C7.5" : GetFc = 3.7
            Case "C10" : GetFc = 5
            Case "C15" : GetFc = 7.2
            Case "C20" : GetFc = 9.6
            Case "C25" : GetFc = 11.9
            Case "C30" : GetFc = 14.3
            Case "C35" : GetFc = 16.7
            Case "C40" : GetFc = 19.1
            Case "C45" : GetFc = 21.1
            Case "C50" : GetFc = 23.1
            Case "C55" : GetFc = 25.3
            Case "C60" : GetFc = 27.5
            Case "C65" : GetFc = 29.7
            Case "C70" : GetFc = 31.8
            Case "C75" : GetFc = 33.8
            Case "C80" : GetFc = 35.9
        End Select
    End Function
    ''' <summary>
    ''' The index follows GetConcreteDj's order, so 0 is the "C7.5" row and 15 is the "C80" row.
    ''' Negative indices and indices above 15 return 0.
    ''' </summary>
    Public Function GetFc1(ByVal intT As Integer) As Double
        Select Case intT
            Case 0 : GetFc1 = 3.7
            Case 1 : GetFc1 = 5
            Case 2 : GetFc1 = 7.2
            Case 3 : GetFc1 = 9.6
            Case 4 : GetFc1 = 11.9
            Case 5 : GetFc1 = 14.3
            Case 6 : GetFc1 = 16.7
            Case 7 : GetFc1 = 19.1
            Case 8 : GetFc1 = 21.1
            Case 9 : GetFc1 = 23.1
            Case 10 : GetFc1 = 25.3
            Case 11 : GetFc1 = 27.5
            Case 12 : GetFc1 = 29.7
            Case 13 : GetFc1 = 31.8
            Case 14 : GetFc1 = 33.8
            Case 15 : GetFc1 = 35.9
        End Select
    End Function
    ''' <summary>
    ''' Unlike the grade-label functions, the label is neither trimmed nor cut to length, so a
    ''' trailing space makes it miss every match.
    ''' </summary>
    Public Function Getfy(ByVal strGJ As String) As Double
        If strGJ = "HPB235" Then Return 210
        If strGJ = "HPB300" Then Return 270
        If strGJ = "HRB335" Then Return 300
        If strGJ = "HRBF335" Then Return 300
        If strGJ = "HRB400" Then Return 360
        If strGJ = "HRBF400" Then Return 360
        If strGJ = "RRB400" Then Return 360
        If strGJ = "HRB500" Then Return 435
        If strGJ = "HRBF500" Then Return 435
        If strGJ = "PCB1420" Then Return 994
        ' Any unlisted or misspelled label lands here and gets the same 270 as "HPB300", so the
        ' caller cannot tell a miss from that grade.
        Return 270
    End Function
    ''' <summary>
    ''' Rows 0 to 9 all give 1, and the value then steps down to 0.8 at row 15. An index outside 0
    ''' to 15 gives 0, not 1.
    ''' </summary>
    Public Function GetBetac(ByVal intT As Integer) As Double
        Select Case intT
            Case 0 : GetBetac = 1
            Case 1 : GetBetac = 1
            Case 2 : GetBetac = 1
            Case 3 : GetBetac = 1
            Case 4 : GetBetac = 1
            Case 5 : GetBetac = 1
            Case 6 : GetBetac = 1
            Case 7 : GetBetac = 1
            Case 8 : GetBetac = 1
            Case 9 : GetBetac = 1
            Case 10 : GetBetac = 0.97
            Case 11 : GetBetac = 0.93
            Case 12 : GetBetac = 0.9
            Case 13 : GetBetac = 0.87
            Case 14 : GetBetac = 0.83
            Case 15 : GetBetac = 0.8
        End Select
    End Function
    ''' <summary>
    ''' The three fields are built for input 0 to 3 and joined into "label,index,symbol" in strOutP.
    ''' Any other input leaves all three as Nothing, which the concatenation treats as empty, so
    ''' strOutP becomes just two commas. The function returns True whatever the input.
    ''' </summary>
    Public Function DealSteel(ByVal GjGride As Integer, ByRef strOutP As String) As Boolean
        Dim strGJcom As String = Nothing
        Dim strGJgride As String = Nothing
        Dim strGJty As String = Nothing

        If GjGride = 0 Then
            strGJcom = "HPB235"
            strGJgride = "0"
            ' The third field is a single character from the Unicode private-use range, so how it
            ' looks depends on the font that draws it.
            strGJty = ChrW(&HE000)
        ElseIf GjGride = 1 Then
            strGJcom = "HRB335"
            strGJgride = "1"
            strGJty = ChrW(&HE001)
        ElseIf GjGride = 2 Then
            strGJcom = "HRB400"
            strGJgride = "2"
            strGJty = ChrW(&HE002)
        ElseIf GjGride = 3 Then
            ' Input 3 reuses input 2's index "2" and symbol, so only the label tells the two
            ' apart.
            strGJcom = "RRB400"
            strGJgride = "2"
            strGJty = ChrW(&HE002)
        End If
        strOutP = strGJcom + "," + strGJgride + "," + strGJty
        Return True
    End Function
    ''' <summary>
    ''' This is the inverse of the grade labels: row 5 gives 30, the number in "C30". An index
    ''' outside 0 to 15 returns 0.
    ''' </summary>
    Public Function GetConcreteDj(ByVal lngT As Integer) As Double
        Select Case lngT
            Case 0 : GetConcreteDj = 7.5
            Case 1 : GetConcreteDj = 10
            Case 2 : GetConcreteDj = 15
            Case 3 : GetConcreteDj = 20
            Case 4 : GetConcreteDj = 25
            Case 5 : GetConcreteDj = 30
            Case 6 : GetConcreteDj = 35
            Case 7 : GetConcreteDj = 40
            Case 8 : GetConcreteDj = 45
            Case 9 : GetConcreteDj = 50
            Case 10 : GetConcreteDj = 55
            Case 11 : GetConcreteDj = 60
            Case 12 : GetConcreteDj = 65
            Case 13 : GetConcreteDj = 70
            Case 14 : GetConcreteDj = 75
            Case 15 : GetConcreteDj = 80
        End Select
    End Function
    Public Function GetEc(ByVal strT As String) As Double
        ' The table value is multiplied by 10000 after the Select, so "C30" gives 3 × 10000 =
        ' 30000. An unmatched label stays 0 through the multiply.
        GetEc = 0 : strT = Trim(Left(strT, 50))
        Select Case strT
            Case "C7.5" : GetEc = 1.45
            Case "C10" : GetEc = 1.75
            Case "C15" : GetEc = 2.2
            Case "C20" : GetEc = 2.55
            Case "C25" : GetEc = 2.8
            Case "C30" : GetEc = 3
            Case "C35" : GetEc = 3.15
            Case "C40" : GetEc = 3.25
            Case "C45" : GetEc = 3.35
            Case "C50" : GetEc = 3.45
            Case "C55" : GetEc = 3.55
            Case "C60" : GetEc = 3.6
            Case "C65" : GetEc = 3.65
            Case "C70" : GetEc = 3.7
            Case "C75" : GetEc = 3.75
            Case "C80" : GetEc = 3.8
        End Select : GetEc = GetEc * 10000
    End Function
    ''' <summary>
    ''' This is the index-keyed twin of GetEc, with the same rows and the same ×10000 step, so
    ''' GetEc1(5) = GetEc("C30") = 30000.
    ''' </summary>
    Public Function GetEc1(ByVal lngT As Integer) As Double
        GetEc1 = 0
        Select Case lngT
            Case 0 : GetEc1 = 1.45
            Case 1 : GetEc1 = 1.75
            Case 2 : GetEc1 = 2.2
            Case 3 : GetEc1 = 2.55
            Case 4 : GetEc1 = 2.8
            Case 5 : GetEc1 = 3
            Case 6 : GetEc1 = 3.15
            Case 7 : GetEc1 = 3.25
            Case 8 : GetEc1 = 3.35
            Case 9 : GetEc1 = 3.45
            Case 10 : GetEc1 = 3.55
            Case 11 : GetEc1 = 3.6
            Case 12 : GetEc1 = 3.65
            Case 13 : GetEc1 = 3.7
            Case 14 : GetEc1 = 3.75
            Case 15 : GetEc1 = 3.8
        End Select : GetEc1 = GetEc1 * 10000
    End Function
    ''' <summary>
    ''' The result comes from one of eight small tables, picked by the label (whether it is "朔性混凝土"
    ''' or not), by blnLS, and by which band strTLD falls in. Within the table, the snapped size
    ''' picks the row. strTLD is a Double despite its prefix, and each band's upper bound is
    ''' inclusive.
    ''' </summary>
    Public Function getWaterWeight(ByVal blnLS As Boolean, ByVal intZJ As Integer, ByVal strTLD As Double, ByVal strHgyy As String) As Double
        If blnLS = True Then
            ' Sizes are snapped to the table columns before lookup. When blnLS is True, below 15
            ' becomes 10 and below 25 becomes 20. Otherwise, below 18 becomes 16 and below 25
            ' becomes 20. For the upper table, below 36 then becomes 32. Everything else becomes 40.
            If intZJ < 15 Then intZJ = 10 Else If intZJ < 25 Then intZJ = 20 Else If intZJ < 36 And strHgyy = "朔性混凝土" Then intZJ = 32 Else intZJ = 40
        Else
            If intZJ < 18 Then intZJ = 16 Else If intZJ < 25 Then intZJ = 20 Else If intZJ < 36 And strHgyy = "朔性混凝土" Then intZJ = 32 Else intZJ = 40
        End If
        ' Every snapped size has a case in the table it leads to, because size 32 only arises with
        ' this label. So every path assigns a value and the result is never left at 0. For
        ' example, blnLS True, intZJ 30, "朔性混凝土" and strTLD 40 snap to 32 and fall in the ≤50
        ' band, giving 170.
        If strHgyy = "朔性混凝土" Then
            If blnLS = True Then
                ' Only this label uses the 30/50/70 bands. Above 70, the last table is taken with
                ' no upper limit.
                If strTLD <= 30 Then
                    Select Case intZJ
                        Case 10 : getWaterWeight = 190
                        Case 20 : getWaterWeight = 170
                        Case 32 : getWaterWeight = 160
                        Case 40 : getWaterWeight = 150
                    End Select
                ElseIf strTLD <= 50 Then
                    Select Case intZJ
                        Case 10 : getWaterWeight = 200
                        Case 20 : getWaterWeight = 180
                        Case 32 : getWaterWeight = 170
                        Case 40 : getWaterWeight = 160
                    End Select
                ElseIf strTLD <= 70 Then
                    Select Case intZJ
                        Case 10 : getWaterWeight = 210
                        Case 20 : getWaterWeight = 190
                        Case 32 : getWaterWeight = 180
                        Case 40 : getWaterWeight = 170
                    End Select
                Else
                    Select Case intZJ
                        Case 10 : getWaterWeight = 215
                        Case 20 : getWaterWeight = 195
                        Case 32 : getWaterWeight = 185
                        Case 40 : getWaterWeight = 175
                    End Select
                End If
            Else
                If strTLD <= 30 Then
                    Select Case intZJ
                        Case 16 : getWaterWeight = 200
                        Case 20 : getWaterWeight = 185
                        Case 32 : getWaterWeight = 175
                        Case 40 : getWaterWeight = 165
                    End Select
                ElseIf strTLD <= 50 Then
                    Select Case intZJ
                        Case 16 : getWaterWeight = 210
                        Case 20 : getWaterWeight = 195
                        Case 32 : getWaterWeight = 185
                        Case 40 : getWaterWeight = 175
                    End Select
                ElseIf strTLD <= 70 Then
                    Select Case intZJ
                        Case 16 : getWaterWeight = 220
                        Case 20 : getWaterWeight = 205
                        Case 32 : getWaterWeight = 195
                        Case 40 : getWaterWeight = 185
                    End Select
                Else
                    Select Case intZJ
                        Case 16 : getWaterWeight = 230
                        Case 20 : getWaterWeight = 215
                        Case 32 : getWaterWeight = 205
                        Case 40 : getWaterWeight = 195
                    End Select
                End If
            End If
        Else
            ' Other labels use the narrower 10/15 bands, and anything above 15 uses the last
            ' table. For example, blnLS True, intZJ 30 and strTLD 12 snap to 40 and fall in the
            ' ≤15 band, giving 150.
            If blnLS = True Then
                If strTLD <= 10 Then
                    Select Case intZJ
                        Case 10 : getWaterWeight = 185
                        Case 20 : getWaterWeight = 170
                        Case 40 : getWaterWeight = 155
                    End Select
                ElseIf strTLD <= 15 Then
                    Select Case intZJ
                        Case 10 : getWaterWeight = 180
                        Case 20 : getWaterWeight = 165
                        Case 40 : getWaterWeight = 150
                    End Select
                Else
                    Select Case intZJ
                        Case 10 : getWaterWeight = 175
                        Case 20 : getWaterWeight = 160
                        Case 40 : getWaterWeight = 145
                    End Select
                End If

            Else
                If strTLD <= 10 Then
                    Select Case intZJ
                        Case 16 : getWaterWeight = 190
                        Case 20 : getWaterWeight = 180
                        Case 40 : getWaterWeight = 165
                    End Select
                ElseIf strTLD <= 15 Then
                    Select Case intZJ
                        Case 16 : getWaterWeight = 185
                        Case 20 : getWaterWeight = 175
                        Case 40 : getWaterWeight = 160
                    End Select
                Else
                    Select Case intZJ
                        Case 16 : getWaterWeight = 180
                        Case 20 : getWaterWeight = 170
                        Case 40 : getWaterWeight = 155
                    End Select
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' The result is a string of two comma-separated numbers rather than a Double, so callers must
    ''' split and parse it.
    ''' </summary>
    Public Function getFitSa(ByVal blnLS As Boolean, ByVal intZJ As Integer, ByVal dblSHB As Double) As String
        getFitSa = ""
        If blnLS = True Then
            ' The snapping here matches getWaterWeight less its 32 step for 朔性混凝土, and every
            ' snapped size has a case below, so the result is never left as the empty string.
            If intZJ < 15 Then intZJ = 10 Else If intZJ < 25 Then intZJ = 20 Else intZJ = 40
        Else
            If intZJ < 18 Then intZJ = 16 Else If intZJ < 25 Then intZJ = 20 Else intZJ = 40
        End If
        ' The dblSHB bands use a strict less-than, so exactly 0.45 moves to the second table. For
        ' example, blnLS False, intZJ 22 and dblSHB 0.5 snap to 20 and land in the <0.55 band,
        ' giving "32,37".
        If blnLS = True Then
            If dblSHB < 0.45 Then
                Select Case intZJ
                    Case 10 : getFitSa = "26,32"
                    Case 20 : getFitSa = "25,31"
                    Case 40 : getFitSa = "24,30"
                End Select
            ElseIf dblSHB < 0.55 Then
                Select Case intZJ
                    Case 10 : getFitSa = "30,35"
                    Case 20 : getFitSa = "29,34"
                    Case 40 : getFitSa = "28,33"
                End Select
            ElseIf dblSHB < 0.65 Then
                Select Case intZJ
                    Case 10 : getFitSa = "33,38"
                    Case 20 : getFitSa = "32,37"
                    Case 40 : getFitSa = "31,36"
                End Select
            Else
                Select Case intZJ
                    Case 10 : getFitSa = "36,41"
                    Case 20 : getFitSa = "35,40"
                    Case 40 : getFitSa = "34,39"
                End Select
            End If
        Else
            If dblSHB < 0.45 Then
                Select Case intZJ
                    Case 16 : getFitSa = "30,35"
                    Case 20 : getFitSa = "29,34"
                    Case 40 : getFitSa = "27,32"
                End Select
            ElseIf dblSHB < 0.55 Then
                Select Case intZJ
                    Case 16 : getFitSa = "33,38"
                    Case 20 : getFitSa = "32,37"
                    Case 40 : getFitSa = "30,35"
                End Select
            ElseIf dblSHB < 0.65 Then
                Select Case intZJ
                    Case 16 : getFitSa = "36,41"
                    Case 20 : getFitSa = "35,40"
                    Case 40 : getFitSa = "33,38"
                End Select
            Else
                Select Case intZJ
                    Case 16 : getFitSa = "39,44"
                    Case 20 : getFitSa = "38,43"
                    Case 40 : getFitSa = "36,41"
                End Select
            End If
        End If
    End Function
    ''' <summary>
    ''' The limit is picked from the stored type and environment strings, and the first match wins.
    ''' An unlisted type or environment returns 0, the same value the "素混凝土" with "Ⅰ类" pair returns,
    ''' so the caller cannot tell the two apart.
    ''' </summary>
    Public Function getMaxSHB() As Double
        '类型
        Dim strType As String = Trim(Data.getdata(Data.FindValue("混凝土类型", "")))
        If strType = "素混凝土" Then
            Dim strHjtj As String = Data.getdata(Data.FindValue("环境条件", ""))
            If strHjtj = "Ⅰ类" Then
                getMaxSHB = 0
            ElseIf strHjtj = "Ⅱ类" Then
                getMaxSHB = 0.7
            ElseIf strHjtj = "Ⅲ类" Then
                getMaxSHB = 0.55
            ElseIf strHjtj = "Ⅳ类" Then
                getMaxSHB = 0.5
            End If
        ElseIf strType = "钢筋混凝土" Then
            ' "钢筋混凝土" and "预应力混凝土" share the Ⅲ类 and Ⅳ类 values with "素混凝土" (0.55 and 0.5). They
            ' differ only for Ⅰ类 and Ⅱ类.
            Dim strHjtj As String = Data.getdata(Data.FindValue("环境条件", ""))
            If strHjtj = "Ⅰ类" Then
                getMaxSHB = 0.65
            ElseIf strHjtj = "Ⅱ类" Then
                getMaxSHB = 0.6
            ElseIf strHjtj = "Ⅲ类" Then
                getMaxSHB = 0.55
            ElseIf strHjtj = "Ⅳ类" Then
                getMaxSHB = 0.5
            End If
        ElseIf strType = "预应力混凝土" Then
            Dim strHjtj As String = Data.getdata(Data.FindValue("环境条件", ""))
            If strHjtj = "Ⅰ类" Then
                getMaxSHB = 0.6
            ElseIf strHjtj = "Ⅱ类" Then
                getMaxSHB = 0.6
            ElseIf strHjtj = "Ⅲ类" Then
                getMaxSHB = 0.55
            ElseIf strHjtj = "Ⅳ类" Then
                getMaxSHB = 0.5
            End If
        End If

    End Function
    ''' <summary>
    ''' The value starts at 1 and only specific grade and flag pairs lower it. For example, grade 2
    ''' with blnYQ False, or any grade above 2, keeps 1.
    ''' </summary>
    Public Function getKDMaxSHB(ByVal lngKDGrade As Long, ByVal blnYQ As Boolean) As Double
        getKDMaxSHB = 1
        Select Case lngKDGrade
            Case 0
                If blnYQ = False Then
                    getKDMaxSHB = 0.55
                Else
                    getKDMaxSHB = 0.6
                End If
            ' Unlike grade 0, grade 1 changes the result only when blnYQ is True, and the flag
            ' raises the value for grade 0 but lowers it here and for grade 2.
            Case 1

                If blnYQ = True Then
                    getKDMaxSHB = 0.55
                End If
            Case 2
                If blnYQ = True Then
                    getKDMaxSHB = 0.5
                End If
        End Select
    End Function
End Module
