' Turns engineering inputs (a layer height, a storey count, an area per metre, a current, or a
' pair of spacings) into coefficients or sizes read from fixed tables written as literal
' constants. The functions share no state and can be called in any order. GetKuoDaValue, GetXiSu
' and GetKm handle inputs between table rows by passing the two bracketing table points and the
' input to GetInsertValue. GetLineDir and the three spacing lookups return the cell of the
' matching step with no blending. GetKm also reports a second table column through its ByRef H
' argument.
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Partial Module yTable

    ''' <summary> 查表得到阔大层高(m) </summary>  
    ''' <param name="z1b">层高</param>  
    ''' <param name="lngGuLiaoType">骨料类型</param>  
    ''' <returns>GetKuoDaValue</returns>  
    ''' <remarks></remarks>  
    Public Function GetKuoDaValue(ByVal z1b As Double, ByVal lngGuLiaoType As Long)
        ' Result is declared without a type, and the function has no As clause, so the value comes
        ' back as Object. An aggregate type other than 0, 1 or 2 leaves it at 0 in both end
        ' branches.
        Dim Result
        Result = 0
        ' At or below 0.25 the lower table row is used directly. This branch, with the one for
        ' 0.5, also ends the recursion in the last line.
        If z1b <= 0.25 Then
            Select Case lngGuLiaoType
                Case 0
                    Result = 20
                Case 1
                    Result = 6
                ' Type 2 has the same value, 28, in both table rows.
                Case 2
                    Result = 28
            End Select
            Return Result
        End If
        ' At or above 0.5 the upper row is used. Heights strictly between 0.25 and 0.5 fall
        ' through to the last line.
        If z1b >= 0.5 Then
            Select Case lngGuLiaoType
                Case 0
                    Result = 30
                Case 1
                    Result = 23
                Case 2
                    Result = 28
            End Select
            Return Result
        End If
        ' Each recursive call lands in one of the two end branches above, so the recursion is only
        ' one level deep. Example: z1b = 0.3 with type 1 passes the points (0.25, 6) and (0.5, 23)
        ' together with 0.3 to GetInsertValue.
        Return GetInsertValue(0.25, GetKuoDaValue(0.25, lngGuLiaoType), 0.5, GetKuoDaValue(0.5, lngGuLiaoType), z1b)
    End Function
    ''' <summary> 查表得到系数 </summary>  
    ''' <param name="H">层数</param>  
    ''' <returns>GetXiSu</returns>  
    ''' <remarks></remarks>  
    Public Function GetXiSu(ByVal H As Double) As Double 'H表示层数
        ' Storey counts of 5 or less, including zero and negative values, take the floor value
        ' 0.8.
        If H <= 5 Then Return 0.8
        ' Bands are tested in ascending order, so each check only sees H above the previous limit
        ' and hands that band's two end points with H to GetInsertValue.
        If H <= 10 Then Return GetInsertValue(5, 0.8, 10, 1, H)
        ' Example: H = 15 fails the two earlier tests and is looked up between (10, 1) and (20,
        ' 1.1).
        If H <= 20 Then Return GetInsertValue(10, 1, 20, 1.1, H)
        If H <= 30 Then Return GetInsertValue(20, 1.1, 30, 1.2, H)
        ' Above 30 storeys the coefficient stays capped at 1.2.
        Return 1.2
    End Function
    ''' <summary> 查表得到系数 ZJ2010-金属与门窗工程-门窗工程/木门窗 计算公式 </summary>  
    ''' <param name="Dv">每米工程量对应面积 m2</param>  
    ''' <returns>GetKm</returns>  
    ''' <remarks></remarks>  
    Public Function GetKm(ByVal Dv As Double, ByRef H As Double) As Double 'H表示层数
        ' The branches below are keyed on q, the reciprocal of Dv, not on Dv itself, and run from
        ' the largest breakpoint downward.
        Dim q As Double
        ' A zero Dv gets q = 1000 instead of a division. That lands in the first branch and yields
        ' 1 with H = 0.1.
        If Dv <> 0 Then
            q = 1 / Dv
        Else
            q = 1000
        End If
        ' H is ByRef and every branch overwrites it, so its incoming value is never read.
        If q >= 131.252 Then
            GetKm = 1
            H = 0.1
        ElseIf q >= 34.186 Then
            ' Each interpolating branch makes two GetInsertValue calls with the same pair of q
            ' breakpoints: one for the returned coefficient and one for H. Both outputs therefore
            ' come from the same position in the table. Example: Dv = 0.01 gives q = 100, which
            ' falls between 131.252 and 34.186.
            GetKm = GetInsertValue(131.252, 1.001, 34.186, 1.004, q)
            H = GetInsertValue(131.252, 0.1, 34.186, 0.2, q)
        ElseIf q >= 15.544 Then
            GetKm = GetInsertValue(34.186, 1.004, 15.544, 1.012, q)
            H = GetInsertValue(34.186, 0.2, 15.544, 0.3, q)
        ElseIf q >= 8.781 Then
            GetKm = GetInsertValue(15.544, 1.012, 8.781, 1.029, q)
            H = GetInsertValue(15.544, 0.3, 8.781, 0.4, q)
        ElseIf q >= 5.539 Then
            GetKm = GetInsertValue(8.781, 1.029, 5.539, 1.057, q)
            H = GetInsertValue(8.781, 0.4, 5.539, 0.5, q)
        ElseIf q >= 3.71 Then
            GetKm = GetInsertValue(5.539, 1.057, 3.71, 1.101, q)
            H = GetInsertValue(5.539, 0.5, 3.71, 0.6, q)
        ElseIf q >= 2.566 Then
            GetKm = GetInsertValue(3.71, 1.101, 2.566, 1.169, q)
            H = GetInsertValue(3.71, 0.6, 2.566, 0.7, q)
        ElseIf q >= 1.791 Then
            GetKm = GetInsertValue(2.566, 1.169, 1.791, 1.274, q)
            H = GetInsertValue(2.566, 0.7, 1.791, 0.8, q)
        ElseIf q >= 1.238 Then
            GetKm = GetInsertValue(1.791, 1.274, 1.238, 1.441, q)
            H = GetInsertValue(1.791, 0.8, 1.238, 0.9, q)
        ElseIf q >= 0.824 Then
            GetKm = GetInsertValue(1.238, 1.441, 0.824, 1.728, q)
            H = GetInsertValue(1.238, 0.9, 0.824, 1, q)
        ElseIf q >= 0.503 Then
            GetKm = GetInsertValue(0.824, 1.728, 0.503, 2.299, q)
            H = GetInsertValue(0.824, 1, 0.503, 1.1, q)
        ElseIf q >= 0.246 Then
            GetKm = GetInsertValue(0.503, 2.299, 0.246, 3.876, q)
            H = GetInsertValue(0.503, 1.1, 0.246, 1.2, q)
        ElseIf q >= 0.034 Then
            GetKm = GetInsertValue(0.246, 3.876, 0.034, 23.438, q)
            H = GetInsertValue(0.246, 1.2, 0.034, 1.3, q)
        ElseIf q > -0.145 Then
            GetKm = 23.438
            H = 1.3
        ElseIf q = -0.145 Then
            GetKm = -4.596
            H = 1.4
        ElseIf q >= -0.299 Then
            GetKm = GetInsertValue(-0.145, -4.596, -0.299, -1.876, q)
            H = GetInsertValue(-0.145, 1.4, -0.299, 1.5, q)
        ElseIf q >= -0.434 Then
            GetKm = GetInsertValue(-0.299, -1.876, -0.434, -1.128, q)
            H = GetInsertValue(-0.299, 1.5, -0.434, 1.6, q)
        ElseIf q >= -0.555 Then
            GetKm = GetInsertValue(-0.434, -1.128, -0.555, -0.74, q)
            H = GetInsertValue(-0.434, 1.6, -0.555, 1.7, q)
        ElseIf q >= -0.665 Then
            GetKm = GetInsertValue(-0.555, -0.74, -0.665, -0.53, q)
            H = GetInsertValue(-0.555, 1.7, -0.665, 1.8, q)
        ElseIf q >= -0.768 Then
            GetKm = GetInsertValue(-0.665, -0.53, -0.768, -0.396, q)
            H = GetInsertValue(-0.665, 1.8, -0.768, 1.9, q)
        ElseIf q >= -0.865 Then
            GetKm = GetInsertValue(-0.768, -0.396, -0.865, -0.304, q)
            H = GetInsertValue(-0.768, 1.9, -0.865, 2, q)
        ElseIf q >= -1.048 Then
            GetKm = GetInsertValue(-0.865, -0.304, -1.048, -0.187, q)
            H = GetInsertValue(-0.865, 2, -1.048, 2.2, q)
        ElseIf q >= -1.23 Then
            GetKm = GetInsertValue(-1.048, -0.187, -1.23, -0.118, q)
            H = GetInsertValue(-1.048, 2.2, -1.23, 2.4, q)
        ElseIf q >= -1.42 Then
            GetKm = GetInsertValue(-1.23, -0.118, -1.42, -0.074, q)
            H = GetInsertValue(-1.23, 2.4, -1.42, 2.6, q)
        ElseIf q >= -1.635 Then
            GetKm = GetInsertValue(-1.42, -0.074, -1.635, -0.045, q)
            H = GetInsertValue(-1.42, 2.6, -1.635, 2.8, q)
        ElseIf q >= -1.893 Then
            GetKm = GetInsertValue(-1.635, -0.045, -1.893, -0.026, q)
            H = GetInsertValue(-1.635, 2.8, -1.893, 3, q)
        ElseIf q >= -2.994 Then
            GetKm = GetInsertValue(-1.893, -0.026, -2.994, -0.003, q)
            H = GetInsertValue(-1.893, 3, -2.994, 3.5, q)
        ElseIf q >= -0.045 Then
            GetKm = GetInsertValue(-2.994, -0.003, -0.045, 0.011, q)
            H = GetInsertValue(-2.994, 3.5, -0.045, 4, q)
        Else
            GetKm = 0
            H = 4
        End If
    End Function


    ''' <summary> 获取线路敷设方式 ZJ2010-电气工程-线槽、桥架/桥架内配线 </summary>  
    ''' <param name="intT">电线型号 铜线为0 铝线为1</param>
    ''' <param name="dblI">电流值</param>
    ''' <returns>string</returns>  
    ''' <remarks></remarks>  
    Public Function GetLineDir(ByVal intT As Integer, ByVal dblI As Double) As String
        ' The result is three comma-separated sizes, one from each of the three current tables
        ' below, in that order. The empty start is always replaced by the first table's value.
        GetLineDir = ""
        ' Only intT = 0 selects the copper table. Any other value, not just 1, uses the aluminium
        ' one.
        If intT = 0 Then '铜芯
            ' Limits are inclusive upper currents tested in ascending order, so the first limit at
            ' or above dblI picks the size. Zero or negative current gets the smallest size.
            If dblI <= 130 Then
                GetLineDir = "16"
            ElseIf dblI <= 180 Then
                GetLineDir = "25"
            ElseIf dblI <= 220 Then
                GetLineDir = "35"
            ElseIf dblI <= 270 Then
                GetLineDir = "50"
            ElseIf dblI <= 340 Then
                GetLineDir = "70"
            ElseIf dblI <= 415 Then
                GetLineDir = "95"
            ElseIf dblI <= 485 Then
                GetLineDir = "120"
            ElseIf dblI <= 570 Then
                GetLineDir = "150"
            ElseIf dblI <= 645 Then
                GetLineDir = "185"
            ElseIf dblI <= 770 Then
                GetLineDir = "240"
            Else
                ' Currents beyond the last limit give -1 instead of a size, and the later tables
                ' still append their own fields. For example, copper at 800 gives "-1,-1,-1".
                GetLineDir = "-1"
            End If
        Else  '铝芯
            If dblI <= 105 Then
                GetLineDir = "16"
            ElseIf dblI <= 135 Then
                GetLineDir = "25"
            ElseIf dblI <= 170 Then
                GetLineDir = "35"
            ElseIf dblI <= 215 Then
                GetLineDir = "50"
            ElseIf dblI <= 265 Then
                GetLineDir = "70"
            ElseIf dblI <= 325 Then
                GetLineDir = "95"
            ElseIf dblI <= 375 Then
                GetLineDir = "120"
            ElseIf dblI <= 440 Then
                GetLineDir = "150"
            ElseIf dblI <= 500 Then
                GetLineDir = "185"
            ElseIf dblI <= 610 Then
                GetLineDir = "240"
            Else
                GetLineDir = "-1"
            End If

        End If
        ' The second table starts at 2.5 rather than 16 and tops out at 600 for copper, so its
        ' field can differ from the first. Example: copper at 200 gives "35" from the first table
        ' and ",50" here.
        If intT = 0 Then
            If dblI <= 35 Then
                GetLineDir = GetLineDir & ",2.5"
            ElseIf dblI <= 45 Then
                GetLineDir = GetLineDir & ",4"
            ElseIf dblI <= 58 Then
                GetLineDir = GetLineDir & ",6"
            ElseIf dblI <= 85 Then
                GetLineDir = GetLineDir & ",10"
            ElseIf dblI <= 110 Then
                GetLineDir = GetLineDir & ",16"
            ElseIf dblI <= 145 Then
                GetLineDir = GetLineDir & ",25"
            ElseIf dblI <= 180 Then
                GetLineDir = GetLineDir & ",35"
            ElseIf dblI <= 230 Then
                GetLineDir = GetLineDir & ",50"
            ElseIf dblI <= 285 Then
                GetLineDir = GetLineDir & ",70"
            ElseIf dblI <= 345 Then
                GetLineDir = GetLineDir & ",95"
            ElseIf dblI <= 400 Then
                GetLineDir = GetLineDir & ",120"
            ElseIf dblI <= 470 Then
                GetLineDir = GetLineDir & ",150"
            ElseIf dblI <= 540 Then
                GetLineDir = GetLineDir & ",185"
            ElseIf dblI <= 600 Then
                GetLineDir = GetLineDir & ",240"
            Else
                GetLineDir = GetLineDir & ",-1"
            End If
        Else
            If dblI <= 27 Then
                GetLineDir = GetLineDir & ",2.5"
            ElseIf dblI <= 35 Then
                GetLineDir = GetLineDir & ",4"
            ElseIf dblI <= 45 Then
                GetLineDir = GetLineDir & ",6"
            ElseIf dblI <= 65 Then
                GetLineDir = GetLineDir & ",10"
            ElseIf dblI <= 80 Then
                GetLineDir = GetLineDir & ",16"
            ElseIf dblI <= 110 Then
                GetLineDir = GetLineDir & ",25"
            ElseIf dblI <= 138 Then
                GetLineDir = GetLineDir & ",35"
            ElseIf dblI <= 175 Then
                GetLineDir = GetLineDir & ",50"
            ElseIf dblI <= 220 Then
                GetLineDir = GetLineDir & ",70"
            ElseIf dblI <= 265 Then
                GetLineDir = GetLineDir & ",95"
            ElseIf dblI <= 310 Then
                GetLineDir = GetLineDir & ",120"
            ElseIf dblI <= 360 Then
                GetLineDir = GetLineDir & ",150"
            ElseIf dblI <= 420 Then
                GetLineDir = GetLineDir & ",185"
            ElseIf dblI <= 510 Then
                GetLineDir = GetLineDir & ",240"
            Else
                GetLineDir = GetLineDir & ",-1"
            End If
        End If

        ' The third table has the lowest top limits: 490 for copper and 380 for aluminium. For
        ' copper at 200, 215 is the first limit at or above it, so the full result is "35,50,50".
        If intT = 0 Then
            If dblI <= 32 Then
                GetLineDir = GetLineDir & ",2.5"
            ElseIf dblI <= 42 Then
                GetLineDir = GetLineDir & ",4"
            ElseIf dblI <= 55 Then
                GetLineDir = GetLineDir & ",6"
            ElseIf dblI <= 75 Then
                GetLineDir = GetLineDir & ",10"
            ElseIf dblI <= 105 Then
                GetLineDir = GetLineDir & ",16"
            ElseIf dblI <= 138 Then
                GetLineDir = GetLineDir & ",25"
            ElseIf dblI <= 170 Then
                GetLineDir = GetLineDir & ",35"
            ElseIf dblI <= 215 Then
                GetLineDir = GetLineDir & ",50"
            ElseIf dblI <= 265 Then
                GetLineDir = GetLineDir & ",70"
            ElseIf dblI <= 325 Then
                GetLineDir = GetLineDir & ",95"
            ElseIf dblI <= 375 Then
                GetLineDir = GetLineDir & ",120"
            ElseIf dblI <= 430 Then
                GetLineDir = GetLineDir & ",150"
            ElseIf dblI <= 490 Then
                GetLineDir = GetLineDir & ",185"
            Else
                GetLineDir = GetLineDir & ",-1"
            End If
        Else
            ' Example for aluminium at 100: the first table gives "16", the second ",25" and this
            ' one ",25", so the result is "16,25,25".
            If dblI <= 25 Then
                GetLineDir = GetLineDir & ",2.5"
            ElseIf dblI <= 32 Then
                GetLineDir = GetLineDir & ",4"
            ElseIf dblI <= 42 Then
                GetLineDir = GetLineDir & ",6"
            ElseIf dblI <= 50 Then
                GetLineDir = GetLineDir & ",10"
            ElseIf dblI <= 80 Then
                GetLineDir = GetLineDir & ",16"
            ElseIf dblI <= 105 Then
                GetLineDir = GetLineDir & ",25"
            ElseIf dblI <= 130 Then
                GetLineDir = GetLineDir & ",35"
            ElseIf dblI <= 165 Then
                GetLineDir = GetLineDir & ",50"
            ElseIf dblI <= 205 Then
                GetLineDir = GetLineDir & ",70"
            ElseIf dblI <= 250 Then
                GetLineDir = GetLineDir & ",95"
            ElseIf dblI <= 285 Then
                GetLineDir = GetLineDir & ",120"
            ElseIf dblI <= 325 Then
                GetLineDir = GetLineDir & ",150"
            ElseIf dblI <= 380 Then
                GetLineDir = GetLineDir & ",185"
            Else
                GetLineDir = GetLineDir & ",-1"
            End If
        End If
    End Function

    ''' <summary>
    ''' Picks a constant from a four-by-four table, where BuJu selects the row and HengJu the
    ''' column. Both use strict less-than limits, so a value equal to a limit moves on to the next
    ''' row or column. Example: BuJu = 1.4 and HengJu = 1.8 fall in the second row and third column,
    ''' giving 0.093. Within each row and each column the values fall as the spacing grows.
    ''' </summary>
    Public Function FengGetFiy(ByVal BuJu As Double, ByVal HengJu As Double) As Double
        If BuJu < 1.35 Then
            If HengJu < 1.5 Then
                Return 0.115
            ElseIf HengJu < 1.8 Then
                Return 0.105
            ElseIf HengJu < 2.0 Then
                Return 0.099
            Else
                Return 0.097
            End If
        ElseIf BuJu < 1.5 Then
            If HengJu < 1.5 Then
                Return 0.11
            ElseIf HengJu < 1.8 Then
                Return 0.1
            ElseIf HengJu < 2.0 Then
                Return 0.093
            Else
                Return 0.091
            End If
        ElseIf BuJu < 1.8 Then
            If HengJu < 1.5 Then
                Return 0.105
            ElseIf HengJu < 1.8 Then
                Return 0.095
            ElseIf HengJu < 2.0 Then
                Return 0.089
            Else
                Return 0.087
            End If
        ElseIf HengJu < 1.5 Then
            Return 0.096
        ElseIf HengJu < 1.8 Then
            Return 0.086
        ElseIf HengJu < 2.0 Then
            Return 0.08
        Else
            Return 0.077
        End If
    End Function
    ''' <summary>
    ''' Same shape as FengGetFiy but with five rows, different column limits and inclusive limits
    ''' throughout. So BuJu = 1.35 and HengJu = 0.8 stay in the second row and second column and
    ''' give 0.133.
    ''' </summary>
    Public Function FengGetFiy_ZheJiang(ByVal BuJu As Double, ByVal HengJu As Double) As Double
        If BuJu <= 1.2 Then
            If HengJu <= 0.5 Then
                Return 0.182
            ElseIf HengJu <= 0.8 Then
                Return 0.139
            ElseIf HengJu <= 1.0 Then
                Return 0.124
            Else
                Return 0.115
            End If
        ElseIf BuJu <= 1.35 Then
            If HengJu <= 0.5 Then
                Return 0.177
            ElseIf HengJu <= 0.8 Then
                Return 0.133
            ElseIf HengJu <= 1.0 Then
                Return 0.119
            Else
                Return 0.11
            End If
        ElseIf BuJu <= 1.5 Then
            If HengJu <= 0.5 Then
                Return 0.172
            ElseIf HengJu <= 0.8 Then
                Return 0.129
            ElseIf HengJu <= 1.0 Then
                Return 0.115
            Else
                Return 0.105
            End If
        ElseIf BuJu <= 1.8 Then
            If HengJu <= 0.5 Then
                Return 0.166
            ElseIf HengJu <= 0.8 Then
                Return 0.123
            ElseIf HengJu <= 1.0 Then
                Return 0.108
            Else
                Return 0.099
            End If
        ElseIf HengJu <= 0.5 Then
            Return 0.163
        ElseIf HengJu <= 0.8 Then
            Return 0.12
        ElseIf HengJu <= 1.0 Then
            Return 0.105
        Else
            Return 0.096
        End If
    End Function
    ''' <summary>
    ''' Five-by-five constant table with inclusive limits, where bj chooses the row and zj the
    ''' column. Values rise along each row as zj grows and fall down each column as bj grows.
    ''' Example: bj = 1.5 and zj = 1.6 give the third row and third column, 0.1495.
    ''' </summary>
    Public Function GetGk(ByVal bj As Double, ByVal zj As Double) As Double
        If bj <= 1.2 Then
            If zj <= 1.2 Then
                Return 0.1489
            ElseIf zj <= 1.5 Then
                Return 0.1611
            ElseIf zj <= 1.8 Then
                Return 0.1734
            ElseIf zj <= 2 Then
                Return 0.1815
            Else
                Return 0.1856
            End If
        ElseIf bj <= 1.35 Then
            If zj <= 1.2 Then
                Return 0.1379
            ElseIf zj <= 1.5 Then
                Return 0.1491
            ElseIf zj <= 1.8 Then
                Return 0.1601
            ElseIf zj <= 2 Then
                Return 0.1674
            Else
                Return 0.1711
            End If
        ElseIf bj <= 1.5 Then
            If zj <= 1.2 Then
                Return 0.1291
            ElseIf zj <= 1.5 Then
                Return 0.1394
            ElseIf zj <= 1.8 Then
                Return 0.1495
            ElseIf zj <= 2 Then
                Return 0.1562
            Else
                Return 0.1596
            End If
        ElseIf bj <= 1.8 Then
            If zj <= 1.2 Then
                Return 0.1161
            ElseIf zj <= 1.5 Then
                Return 0.1248
            ElseIf zj <= 1.8 Then
                Return 0.1337
            ElseIf zj <= 2 Then
                Return 0.1395
            Else
                Return 0.1424
            End If
        ElseIf zj <= 1.2 Then
            Return 0.1094
        ElseIf zj <= 1.5 Then
            Return 0.1176
        ElseIf zj <= 1.8 Then
            Return 0.1259
        ElseIf zj <= 2 Then
            Return 0.1312
        Else
            Return 0.1338
        End If
    End Function

End Module
