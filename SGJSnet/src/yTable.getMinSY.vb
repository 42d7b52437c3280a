' Looks up concrete mix-design table values such as minimum amounts, ratio limits, water amounts,
' sand percentages and a time-based factor, each chosen by matching input strings or numeric
' ranges against fixed tables. The methods are independent: none calls another, and only getMinSY
' reads its inputs through FindValue and getdata rather than parameters. Strength grades usually
' arrive as text such as "C20" and are read from their last two characters. Several results come
' back as comma-separated pairs that callers must split. When no case matches, a method keeps its
' default: 0 for Double results, or the empty string for those that start from "".
Partial Module yTable

    ''' <summary>
    ''' Reads the concrete type and the environment class through FindValue and getdata, then picks
    ''' a value from a type-by-class table. Only the type is trimmed, so the class text must match
    ''' "Ⅰ类" to "Ⅳ类" exactly. An unknown type or class leaves the Double result at 0.
    ''' </summary>
    Public Function getMinSY() As Double
        Dim ConType As String
        ConType = Trim(getdata(FindValue("混凝土类型", "")))
        If ConType = "素混凝土" Then
            Select Case getdata(FindValue("环境条件", ""))
                Case "Ⅰ类"
                    getMinSY = 200
                Case "Ⅱ类"
                    getMinSY = 225
                Case "Ⅲ类"
                    getMinSY = 250
                Case "Ⅳ类"
                    getMinSY = 300
            End Select
        ElseIf ConType = "钢筋混凝土" Then
            Select Case getdata(FindValue("环境条件", ""))
                Case "Ⅰ类"
                    getMinSY = 260
                Case "Ⅱ类"
                    getMinSY = 280
                Case "Ⅲ类"
                    getMinSY = 280
                Case "Ⅳ类"
                    getMinSY = 300
            End Select
        ElseIf ConType = "预应力混凝土" Then
            ' For prestressed concrete every listed class gives 300, but an unmatched class still
            ' returns 0.
            Select Case getdata(FindValue("环境条件", ""))
                Case "Ⅰ类"
                    getMinSY = 300
                Case "Ⅱ类"
                    getMinSY = 300
                Case "Ⅲ类"
                    getMinSY = 300
                Case "Ⅳ类"
                    getMinSY = 300
            End Select
        End If
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. That is the empty string when the
    ''' cement type matches neither case. Otherwise it is an Integer chosen by grade band (up to 15,
    ''' exactly 20, or anything else) and by whether the first four characters of strSYBH read as at
    ''' most 42.5.
    ''' </summary>
    Public Function getPer(strConPower As String, strSYBH As String, strSYType As String)
        'strConPower C20等级需要小于
        getPer = ""
        Select Case strSYType
            Case "普通硅酸盐水泥"
                ' Right(strConPower, 2) takes the last two characters: "C20" gives 20. "C7.5"
                ' gives ".5", that is 0.5, which also falls in the up-to-15 band. A one-digit
                ' grade such as "C5" keeps its letter, and CDbl raises an exception.
                If CDbl(Right(strConPower, 2)) <= 15 Then
                    ' For example strSYBH "52.5R" gives "52.5", which is above 42.5, so this band
                    ' returns 25.
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 15
                    Else
                        getPer = 25
                    End If
                ElseIf CDbl(Right(strConPower, 2)) = 20 Then
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 10
                    Else
                        getPer = 15
                    End If

                Else
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 15
                    Else
                        getPer = 20
                    End If
                End If
            Case "矿渣硅酸盐水泥"
                If CDbl(Right(strConPower, 2)) <= 15 Then
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 10
                    Else
                        getPer = 20
                    End If
                ElseIf CDbl(Right(strConPower, 2)) = 20 Then
                    ' At exactly grade 20 this cement type gives 10 whichever branch is taken.
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 10
                    Else
                        getPer = 10
                    End If
                Else
                    If c2dbl(Left(strSYBH, 4)) <= 42.5 Then
                        getPer = 10
                    Else
                        getPer = 15
                    End If
                End If
        End Select
    End Function


    ''' <summary>
    ''' Reads the grade from the last two characters of strConPower. Grades of 25 and above take the
    ''' lower factors from 1 to 1.5, and lower grades take 1.4 to 2. A grade letter other than Ⅰ, Ⅱ
    ''' or Ⅲ returns 0.
    ''' </summary>
    Public Function getParam(ByVal strFMHGrade As String, strConPower As String) As Double
        If CDbl(Right(strConPower, 2)) >= 25 Then
            Select Case strFMHGrade
                Case "Ⅰ"
                    getParam = 1
                Case "Ⅱ"
                    getParam = 1.2
                Case "Ⅲ"
                    getParam = 1.5
            End Select
        Else
            Select Case strFMHGrade
                Case "Ⅰ"
                    getParam = 1.4
                Case "Ⅱ"
                    getParam = 1.7
                Case "Ⅲ"
                    getParam = 2
            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns Object, which is 0 when the impermeability grade is not one of the three exact
    ''' strings. Otherwise it is the row's limit, lowered by 0.05 once the strength grade passes 30.
    ''' For example "C30" with "P8-P12" reads 30, stays in the first branch and gives 0.55, while
    ''' "C35" gives 0.5.
    ''' </summary>
    Public Function getMaxKsSHB(ByVal strConPower As String, strConKSGrade As String)
        '通过抗渗设计值 得到 水灰比 
        getMaxKsSHB = 0
        Select Case strConKSGrade
            Case "P6"
                If CDbl(Right(strConPower, 2)) <= 30 Then
                    getMaxKsSHB = 0.6
                Else
                    getMaxKsSHB = 0.55
                End If

            Case "P8-P12"
                If CDbl(Right(strConPower, 2)) <= 30 Then
                    getMaxKsSHB = 0.55
                Else
                    getMaxKsSHB = 0.5
                End If

            Case ">P12"
                If CDbl(Right(strConPower, 2)) <= 30 Then
                    getMaxKsSHB = 0.5
                Else
                    getMaxKsSHB = 0.45
                End If
        End Select
    End Function


    ''' <summary>
    ''' Three bands of dblSL (up to 37.5, up to 42.5, above) each give two values by strTLD, and
    ''' "30-50" is always 5 above "10-30". For example dblSL 40 with "30-50" gives 195. Any other
    ''' strTLD text returns 0.
    ''' </summary>
    Public Function getKsWaterMete(strTLD As String, dblSL As Double) As Double

        If dblSL <= 37.5 Then
            Select Case strTLD
                Case "10-30"
                    getKsWaterMete = 180
                Case "30-50"
                    getKsWaterMete = 185
            End Select
        ElseIf dblSL <= 42.5 Then
            Select Case strTLD
                Case "10-30"
                    getKsWaterMete = 190
                Case "30-50"
                    getKsWaterMete = 195
            End Select
        Else
            Select Case strTLD
                Case "10-30"
                    getKsWaterMete = 200
                Case "30-50"
                    getKsWaterMete = 205
            End Select
        End If
    End Function

    ''' <summary>
    ''' Rows are chosen by dblKXL in steps of 5 from up to 30 to above 45, and columns by dblAvalJ
    ''' in steps of 0.05 from up to 0.3 to above 0.45. Every input gets a value from 35 to 40, and
    ''' the value never decreases as either input grows. For example dblKXL 38 and dblAvalJ 0.42
    ''' land in the third row and fourth column, giving 37.
    ''' </summary>
    Public Function getKsSL(dblAvalJ As Double, dblKXL As Double) As Double
        '得到砂率
        If dblKXL <= 30 Then
            If dblAvalJ <= 0.3 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.35 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.4 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.45 Then
                getKsSL = 35
            Else
                getKsSL = 36
            End If
        ElseIf dblKXL <= 35 Then
            If dblAvalJ <= 0.3 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.35 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.4 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.45 Then
                getKsSL = 36
            Else
                getKsSL = 37
            End If
        ElseIf dblKXL <= 40 Then
            If dblAvalJ <= 0.3 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.35 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.4 Then
                getKsSL = 36
            ElseIf dblAvalJ <= 0.45 Then
                getKsSL = 37
            Else
                getKsSL = 38
            End If
        ElseIf dblKXL <= 45 Then
            If dblAvalJ <= 0.3 Then
                getKsSL = 35
            ElseIf dblAvalJ <= 0.35 Then
                getKsSL = 36
            ElseIf dblAvalJ <= 0.4 Then
                getKsSL = 37
            ElseIf dblAvalJ <= 0.45 Then
                getKsSL = 38
            Else
                getKsSL = 39
            End If
        Else
            If dblAvalJ <= 0.3 Then
                getKsSL = 36
            ElseIf dblAvalJ <= 0.35 Then
                getKsSL = 37
            ElseIf dblAvalJ <= 0.4 Then
                getKsSL = 38
            ElseIf dblAvalJ <= 0.45 Then
                getKsSL = 39
            Else
                getKsSL = 40
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns a comma-separated pair as text, or the empty string when the grade combination has
    ''' no entry, so callers must check for "" before splitting. strMDGrade is first snapped to a
    ''' hundred between 400 and 1000, and dblSYtype then chooses between two tables.
    ''' </summary>
    Public Function getSYMete(ByVal strMDGrade As String, strConPower As String, dblSYtype As Double) As String
        getSYMete = ""
        ' Stripping the C leaves the numeric grade, so "C7.5" becomes 7.5 for the exact
        ' comparisons below. Parameters default to ByVal in VB.NET, so the caller's string is
        ' unchanged.
        strConPower = Replace(strConPower, "C", "")
        '水泥等级
        If CDbl(strMDGrade) < 450 Then
            strMDGrade = "400"
        ElseIf CDbl(strMDGrade) < 550 Then
            strMDGrade = "500"
        ElseIf CDbl(strMDGrade) < 650 Then
            strMDGrade = "600"
        ElseIf CDbl(strMDGrade) < 750 Then
            strMDGrade = "700"
        ElseIf CDbl(strMDGrade) < 850 Then
            strMDGrade = "800"
        ElseIf CDbl(strMDGrade) < 950 Then
            strMDGrade = "900"
        Else
            strMDGrade = "1000"
        End If

        ' Grades are matched by exact equality, so a grade between listed values, such as 12,
        ' returns "".
        If dblSYtype <= 425 Then
            Select Case strMDGrade
                Case "400"
                    If CDbl(strConPower) = 5 Or CDbl(strConPower) = 7.5 Then
                        '最大用量280 水泥比重 360 
                        getSYMete = "280,360"
                    End If
                Case "500"
                    If CDbl(strConPower) = 5 Then
                        getSYMete = "260,340"
                    ElseIf CDbl(strConPower) = 7.5 Or CDbl(strConPower) = 10 Then
                        getSYMete = "280,370"
                    End If
                Case "600"
                    If CDbl(strConPower) = 5 Then
                        getSYMete = "240,320"
                    ElseIf CDbl(strConPower) = 7.5 Then
                        getSYMete = "260,350"
                    ElseIf CDbl(strConPower) = 10 Then
                        getSYMete = "280,350"
                    ElseIf CDbl(strConPower) = 15 Or CDbl(strConPower) = 20 Then
                        getSYMete = "300,400"
                    End If
                Case "700"
                    If CDbl(strConPower) = 5 Then
                        getSYMete = "220,300"
                    ElseIf CDbl(strConPower) = 7.5 Then
                        getSYMete = "240,320"
                    ElseIf CDbl(strConPower) = 10 Then
                        getSYMete = "260,340"
                    ElseIf CDbl(strConPower) = 15 Then
                        getSYMete = "280,380"
                    ElseIf CDbl(strConPower) = 20 Then
                        getSYMete = "330,400"
                    ElseIf CDbl(strConPower) = 25 Or CDbl(strConPower) = 30 Then
                        getSYMete = "380,450"
                    End If
                Case "800"
                    If CDbl(strConPower) = 10 Then
                        getSYMete = "240,330"
                    ElseIf CDbl(strConPower) = 15 Then
                        getSYMete = "270,370"
                    ElseIf CDbl(strConPower) = 20 Then
                        getSYMete = "320,390"
                    ElseIf CDbl(strConPower) = 25 Or CDbl(strConPower) = 30 Then
                        getSYMete = "370,440"
                    End If
                Case "900"
                    If CDbl(strConPower) = 15 Then
                        getSYMete = "260,360"
                    ElseIf CDbl(strConPower) = 20 Then
                        getSYMete = "310,380"
                    ElseIf CDbl(strConPower) = 25 Or CDbl(strConPower) = 30 Then
                        getSYMete = "360,430"
                    End If

                Case "1000"
                    If CDbl(strConPower) = 15 Then
                        getSYMete = "250,350"
                    ElseIf CDbl(strConPower) = 20 Then
                        getSYMete = "300,370"
                    ElseIf CDbl(strConPower) = 25 Or CDbl(strConPower) = 30 Then
                        getSYMete = "350,420"
                    End If

            End Select
        Else
            ' This table has rows only for 700 and above, so a snapped grade of 400, 500 or 600
            ' returns "" here. Grade 50 appears in no row.
            Select Case strMDGrade
                Case "700"
                    If CDbl(strConPower) = 30 Or CDbl(strConPower) = 35 Or CDbl(strConPower) = 40 Then
                        getSYMete = "420,500"
                    End If
                Case "800"
                    If CDbl(strConPower) = 30 Or CDbl(strConPower) = 35 Then
                        getSYMete = "390,490"
                    ElseIf CDbl(strConPower) = 40 Or CDbl(strConPower) = 45 Then
                        getSYMete = "430,530"
                    ElseIf CDbl(strConPower) = 55 Or CDbl(strConPower) = 60 Then
                        getSYMete = "450,550"
                    End If
                Case "900"
                    If CDbl(strConPower) = 30 Or CDbl(strConPower) = 35 Then
                        getSYMete = "380,480"
                    ElseIf CDbl(strConPower) = 40 Or CDbl(strConPower) = 45 Then
                        getSYMete = "420,520"
                    ElseIf CDbl(strConPower) = 55 Or CDbl(strConPower) = 60 Then
                        getSYMete = "440,540"
                    End If
                Case "1000"
                    If CDbl(strConPower) = 30 Or CDbl(strConPower) = 35 Then
                        getSYMete = "370,470"
                    ElseIf CDbl(strConPower) = 40 Or CDbl(strConPower) = 45 Then
                        getSYMete = "410,510"
                    ElseIf CDbl(strConPower) = 55 Or CDbl(strConPower) = 60 Then
                        getSYMete = "430,530"
                    End If
            End Select
        End If
    End Function

    ''' <summary>
    ''' Matching is on the whole label, including the text in parentheses, so only these four exact
    ''' strings give a pair. Anything else returns "".
    ''' </summary>
    Public Function getWaterMete(strTLDType As String) As String
        getWaterMete = ""
        Select Case strTLDType
            Case "10-30(振动台成型)"
                getWaterMete = "155,180"
            Case "30-50(振动棒或平板振动器振实)"
                getWaterMete = "165,200"
            Case "50-70(机械振捣)"
                getWaterMete = "180,210"

            Case "60-80(人工振捣或钢筋较密的)"
                getWaterMete = "200,220"
        End Select
    End Function

    ''' <summary>
    ''' Ⅰ类 returns -1, unlike the 0 left for an unmatched class, so callers can tell the two apart.
    ''' The other classes step down from 0.7 by 0.05.
    ''' </summary>
    Public Function getMaxSHB1(strConType As String) As Double
        Select Case strConType
            Case "Ⅰ类"
                getMaxSHB1 = -1
            Case "Ⅱ类"
                getMaxSHB1 = 0.7
            Case "Ⅲ类"
                getMaxSHB1 = 0.65
            Case "Ⅳ类"
                getMaxSHB1 = 0.6
        End Select
    End Function

    ''' <summary>
    ''' With blnExistGJ set, each class is exactly 25 higher than without it, for example 250
    ''' against 225 for Ⅰ类. An unmatched class returns 0.
    ''' </summary>
    Public Function getMinSYMete(ByVal strConType As String, blnExistGJ As Boolean) As Double
        If blnExistGJ Then
            Select Case strConType
                Case "Ⅰ类"
                    getMinSYMete = 250
                Case "Ⅱ类"
                    getMinSYMete = 275
                Case "Ⅲ类"
                    getMinSYMete = 300
                Case "Ⅳ类"
                    getMinSYMete = 325
            End Select
        Else
            Select Case strConType
                Case "Ⅰ类"
                    getMinSYMete = 225
                Case "Ⅱ类"
                    getMinSYMete = 250
                Case "Ⅲ类"
                    getMinSYMete = 275
                Case "Ⅳ类"
                    getMinSYMete = 300
            End Select
        End If

    End Function

    ''' <summary>
    ''' blnConXJ is tested first, so blnQS matters only when it is False. Each result is a
    ''' comma-separated pair of numbers.
    ''' </summary>
    Public Function getSL(ByVal blnConXJ As Boolean, blnQS As Boolean) As String
        If blnConXJ Then
            Return "35,45" '流动性
        Else
            If blnQS Then '泵送
                Return "35,50"
            Else
                Return "30,40" '塑性
            End If
        End If
    End Function


    ''' <summary>
    ''' Linearly interpolates between fixed points at 0, 3, 6, 9, 12, 15, 18, 21, 27 and 30,
    ''' starting from 0 at 0 and reaching 1 at 30, and returns 1 beyond 30. Each branch takes the
    ''' offset past its segment start, multiplies it by the segment's rise and divides by its width
    ''' (3, or 6 for the 21 to 27 segment). For example 24 gives (24-21)*(0.57-0.301)/6+0.301 =
    ''' 0.4355.
    ''' </summary>
    Public Function getS(strDate As Integer) As Double
        ' Values of 0 or below also land here, so a negative input yields a negative result.
        If strDate <= 3 Then
            getS = strDate * 0.186 / 3
        ElseIf strDate > 3 And strDate <= 6 Then
            getS = (strDate - 3) * (0.208 - 0.186) / 3 + 0.186
        ElseIf strDate > 6 And strDate <= 9 Then
            getS = (strDate - 6) * (0.214 - 0.208) / 3 + 0.208
        ElseIf strDate > 9 And strDate <= 12 Then
            getS = (strDate - 9) * (0.215 - 0.214) / 3 + 0.214
        ElseIf strDate > 12 And strDate <= 15 Then
            getS = (strDate - 12) * (0.233 - 0.215) / 3 + 0.215
        ElseIf strDate > 15 And strDate <= 18 Then
            getS = (strDate - 15) * (0.252 - 0.233) / 3 + 0.233
        ElseIf strDate > 18 And strDate <= 21 Then
            getS = (strDate - 18) * (0.301 - 0.252) / 3 + 0.252
        ElseIf strDate > 21 And strDate <= 27 Then
            getS = (strDate - 21) * (0.57 - 0.301) / 6 + 0.301
        ElseIf strDate > 27 And strDate <= 30 Then
            getS = (strDate - 27) * (1 - 0.57) / 3 + 0.57
        Else
            getS = 1
        End If
    End Function

End Module
