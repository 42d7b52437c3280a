' Looks up design coefficients from fixed tables and uses GetInsertValue to fill in between
' tabulated points. GetFaiys maps Es and dblFaJiaYali to a single factor through hard-coded band
' end values. GetCiValue finds the two tabulated sa1d levels that bracket its input. It has GetC2
' through GetC6 fill three outputs for each level, then blends each pair into C0, C1 and C2. GetC2
' holds ten 39-entry tables keyed by Lc1Bc, picks the bracketing pair and hands it to GetCi with
' l1d and both Lc1Bc bounds, and GetCi sets the outputs. No state is kept between calls, and every
' table is rebuilt on each call to GetC2.
Partial Module yTable

    ''' <summary>
    ''' Returns a factor from two inputs. Es chooses a band: up to 2.5, 4, 7, 15, 20, or above 20.
    ''' Inside the first four bands, dblFaJiaYali is clamped to the range 0.75 to 1 and blended
    ''' between that band's two end values. The same numbers appear on both sides of each band edge:
    ''' 1.3 and 1 at Es 4, 1 and 0.7 at Es 7, 0.4 at Es 15, and 0.2 at Es 20.
    ''' </summary>
    Public Function GetFaiys(ByVal Es As Double, ByVal dblFaJiaYali As Double) As Double   '混凝土f的小应变滞回圈模拟的低周疲劳试验
        ' In the lowest band Es does not enter the result and only dblFaJiaYali does. Zero and
        ' negative Es also land here.
        If Es <= 2.5 Then
            If dblFaJiaYali >= 1 Then
                Return 1.4
            ElseIf dblFaJiaYali <= 0.75 Then
                Return 1.1
            Else
                ' Breakpoints are passed as 1 and then 0.75, the larger first, with 1.4 paired to
                ' 1 and 1.1 paired to 0.75. Every middle branch below uses the same order.
                Return GetInsertValue(1, 1.4, 0.75, 1.1, dblFaJiaYali)
            End If
        ElseIf Es <= 4 Then
            If dblFaJiaYali >= 1 Then
                Return GetInsertValue(2.5, 1.4, 4, 1.3, Es) '此处根据1范围16页B.0.1插值增加
            ElseIf dblFaJiaYali <= 0.75 Then
                Return GetInsertValue(2.5, 1.1, 4, 1, Es)
            Else
                ' The two inner calls give the values for dblFaJiaYali = 1 and 0.75 at this Es,
                ' repeating the two branches above, and the outer call blends them.
                Return GetInsertValue(1, GetInsertValue(2.5, 1.4, 4, 1.3, Es), 0.75, GetInsertValue(2.5, 1.1, 4, 1, Es), dblFaJiaYali)
            End If
        ElseIf Es <= 7 Then
            If dblFaJiaYali >= 1 Then
                Return GetInsertValue(4, 1.3, 7, 1, Es)
            ElseIf dblFaJiaYali <= 0.75 Then
                Return GetInsertValue(4, 1, 7, 0.7, Es)
            Else
                Return GetInsertValue(1, GetInsertValue(4, 1.3, 7, 1, Es), 0.75, GetInsertValue(4, 1, 7, 0.7, Es), dblFaJiaYali)
            End If
        ElseIf Es <= 15 Then
            If dblFaJiaYali >= 1 Then
                Return GetInsertValue(7, 1, 15, 0.4, Es)
            ElseIf dblFaJiaYali <= 0.75 Then
                Return GetInsertValue(7, 0.7, 15, 0.4, Es)
            Else
                Return GetInsertValue(1, GetInsertValue(7, 1, 15, 0.4, Es), 0.75, GetInsertValue(7, 0.7, 15, 0.4, Es), dblFaJiaYali)
            End If
        ElseIf Es <= 20 Then
            ' Beyond 15 dblFaJiaYali is ignored, and only Es is blended, from 0.4 at 15 to 0.2 at
            ' 20.
            Return GetInsertValue(15, 0.4, 20, 0.2, Es)
        Else
            ' Any Es above 20, however large, returns a fixed 0.2.
            Return 0.2
        End If
    End Function

    ''' <summary>
    ''' Sets C0, C1 and C2 through ByRef from sa1d, l1d and Lc1Bc. sa1d is clamped to the range 2 to
    ''' 6. At or below 2 the GetC2 table is used directly, and above 6 the GetC6 table is used. In
    ''' between, the tables at the two neighbouring whole numbers are each evaluated for l1d and
    ''' Lc1Bc and then blended by sa1d. Each output is blended only from the matching output of the
    ''' two tables.
    ''' </summary>
    Public Sub GetCiValue(ByVal sa1d As Double, ByVal l1d As Double, ByVal Lc1Bc As Double, _
                          ByRef C0 As Double, ByRef C1 As Double, ByRef C2 As Double)
        '数值u取值：
        '当u≤2 按u=2查表 ，当2<u≤8  按相邻u值插值
        '数值a取值：
        '当a≤0.1 按a=0.1查表 ，当0.1<a≤1  按相邻a值插值
        '数值r取值：
        '当r≤1 按r=1查表 ，当1<r≤10  按相邻r值插值
        '由于土层厚度未给出，因此只按第一种情况处理，即按a=0.1查表
        Dim C21 As Double     'i的上侧值
        Dim C22 As Double     'i+1的下侧值
        Dim C31 As Double     'i的上侧值
        Dim C32 As Double     'i+1的下侧值
        Dim C41 As Double     'i的上侧值
        Dim C42 As Double     'i+1的下侧值
        ' sa1d of 2 or less, including zero or negative values, goes straight to GetC2 with no
        ' blending.
        If sa1d <= 2 Then
            GetC2(l1d, Lc1Bc, C0, C1, C2)
        ElseIf sa1d <= 3 Then
            ' The lower table writes C21, C22 and C41, and the upper table writes C31, C32 and
            ' C42. The pairs are (C21, C31) for C0, (C22, C32) for C1 and (C41, C42) for C2. The
            ' argument order of each Get call must match these pairings.
            GetC2(l1d, Lc1Bc, C21, C22, C41)
            GetC3(l1d, Lc1Bc, C31, C32, C42)
            ' Breakpoints match the band. Example: sa1d = 2.4 uses GetC2 at 2 and GetC3 at 3, with
            ' 2.4 as the point between them.
            C0 = GetInsertValue(2, C21, 3, C31, sa1d)
            C1 = GetInsertValue(2, C22, 3, C32, sa1d)
            C2 = GetInsertValue(2, C41, 3, C42, sa1d)
        ElseIf sa1d <= 4 Then
            ' Each later band follows the same pattern, with table and breakpoints both moved up
            ' by one. A band's upper table is the next band's lower table, so a whole sa1d such as
            ' 3 is taken from the band below it.
            GetC3(l1d, Lc1Bc, C21, C22, C41)
            GetC4(l1d, Lc1Bc, C31, C32, C42)
            C0 = GetInsertValue(3, C21, 4, C31, sa1d)
            C1 = GetInsertValue(3, C22, 4, C32, sa1d)
            C2 = GetInsertValue(3, C41, 4, C42, sa1d)
        ElseIf sa1d <= 5 Then
            GetC4(l1d, Lc1Bc, C21, C22, C41)
            GetC5(l1d, Lc1Bc, C31, C32, C42)
            C0 = GetInsertValue(4, C21, 5, C31, sa1d)
            C1 = GetInsertValue(4, C22, 5, C32, sa1d)
            C2 = GetInsertValue(4, C41, 5, C42, sa1d)
        ElseIf sa1d <= 6 Then
            GetC5(l1d, Lc1Bc, C21, C22, C41)
            GetC6(l1d, Lc1Bc, C31, C32, C42)
            C0 = GetInsertValue(5, C21, 6, C31, sa1d)
            C1 = GetInsertValue(5, C22, 6, C32, sa1d)
            C2 = GetInsertValue(5, C41, 6, C42, sa1d)
        Else
            ' Above 6 only GetC6 is used, so values such as 6.5 or 100 give identical outputs.
            GetC6(l1d, Lc1Bc, C0, C1, C2)
        End If
    End Sub

    ''' <summary>
    ''' Builds ten fixed tables for the whole Lc1Bc values 1 to 10. It picks the two tables that
    ''' bracket Lc1Bc and passes them, with their Lc1Bc values and l1d, to GetCi, which fills C0, C1
    ''' and C2. The arrays are local, so they are rebuilt on every call.
    ''' </summary>
    Private Sub GetC2(ByVal l1d As Double, ByVal Lc1Bc As Double, ByRef C0 As Double, ByRef C1 As Double, ByRef C2 As Double)
        ' Dim with an upper bound of 38 gives 39 elements, indexed 0 through 38. All ten tables
        ' have this size and are filled in index order.
        Dim C01(38) As Double
        C01(0) = 0.203
        C01(1) = 1.543
        C01(2) = 5.563
        C01(3) = 0.125
        C01(4) = 1.487
        C01(5) = 7
        C01(6) = 0.093
        C01(7) = 1.508
        C01(8) = 8.413
        C01(9) = 0.075
        C01(10) = 1.548
        C01(11) = 9.783
        C01(12) = 0.063
        C01(13) = 1.596
        C01(14) = 11.118
        C01(15) = 0.055
        C01(16) = 1.646
        C01(17) = 12.426
        C01(18) = 0.044
        C01(19) = 1.754
        C01(20) = 14.984
        C01(21) = 0.036
        C01(22) = 1.865
        C01(23) = 17.492
        C01(24) = 0.031
        C01(25) = 1.979
        C01(26) = 19.967
        C01(27) = 0.028
        C01(28) = 2.095
        C01(29) = 22.423
        C01(30) = 0.025
        C01(31) = 2.213
        C01(32) = 24.868
        C01(33) = 0.022
        C01(34) = 2.333
        C01(35) = 27.307
        C01(36) = 0.021
        C01(37) = 2.453
        C01(38) = 29.744

        ' Table for Lc1Bc = 2.
        Dim C02(38) As Double
        C02(0) = 0.282
        C02(1) = 1.687
        C02(2) = 5.356
        C02(3) = 0.188
        C02(4) = 1.573
        C02(5) = 6.26
        C02(6) = 0.146
        C02(7) = 1.568
        C02(8) = 7.252
        C02(9) = 0.12
        C02(10) = 1.592
        C02(11) = 8.236
        C02(12) = 0.103
        C02(13) = 1.628
        C02(14) = 9.205
        C02(15) = 0.09
        C02(16) = 1.669
        C02(17) = 10.159
        C02(18) = 0.073
        C02(19) = 1.761
        C02(20) = 12.036
        C02(21) = 0.062
        C02(22) = 1.86
        C02(23) = 13.885
        C02(24) = 0.054
        C02(25) = 1.962
        C02(26) = 15.719
        C02(27) = 0.048
        C02(28) = 2.067
        C02(29) = 17.546
        C02(30) = 0.043
        C02(31) = 2.174
        C02(32) = 19.37
        C02(33) = 0.039
        C02(34) = 2.283
        C02(35) = 21.195
        C02(36) = 0.036
        C02(37) = 2.392
        C02(38) = 23.024

        ' Table for Lc1Bc = 3.
        Dim C03(38) As Double
        C03(0) = 0.329
        C03(1) = 1.797
        C03(2) = 5.086
        C03(3) = 0.228
        C03(4) = 1.653
        C03(5) = 5.737
        C03(6) = 0.18
        C03(7) = 1.637
        C03(8) = 6.52
        C03(9) = 0.151
        C03(10) = 1.654
        C03(11) = 7.31
        C03(12) = 0.131
        C03(13) = 1.686
        C03(14) = 8.094
        C03(15) = 0.116
        C03(16) = 1.724
        C03(17) = 8.868
        C03(18) = 0.095
        C03(19) = 1.812
        C03(20) = 10.396
        C03(21) = 0.081
        C03(22) = 1.909
        C03(23) = 11.905
        C03(24) = 0.07
        C03(25) = 2.01
        C03(26) = 13.406
        C03(27) = 0.063
        C03(28) = 2.114
        C03(29) = 14.901
        C03(30) = 0.056
        C03(31) = 2.22
        C03(32) = 16.398
        C03(33) = 0.051
        C03(34) = 2.328
        C03(35) = 17.897
        C03(36) = 0.047
        C03(37) = 2.436
        C03(38) = 19.4

        ' Table for Lc1Bc = 4.
        Dim C04(38) As Double
        C04(0) = 0.363
        C04(1) = 1.845
        C04(2) = 5.02
        C04(3) = 0.258
        C04(4) = 1.676
        C04(5) = 5.535
        C04(6) = 0.207
        C04(7) = 1.647
        C04(8) = 6.208
        C04(9) = 0.175
        C04(10) = 1.656
        C04(11) = 6.897
        C04(12) = 0.152
        C04(13) = 1.679
        C04(14) = 7.583
        C04(15) = 0.135
        C04(16) = 1.711
        C04(17) = 8.264
        C04(18) = 0.112
        C04(19) = 1.787
        C04(20) = 9.61
        C04(21) = 0.096
        C04(22) = 1.873
        C04(23) = 10.945
        C04(24) = 0.084
        C04(25) = 1.962
        C04(26) = 12.274
        C04(27) = 0.075
        C04(28) = 2.055
        C04(29) = 13.602
        C04(30) = 0.067
        C04(31) = 2.15
        C04(32) = 14.933
        C04(33) = 0.061
        C04(34) = 2.245
        C04(35) = 16.267
        C04(36) = 0.057
        C04(37) = 2.341
        C04(38) = 17.608

        ' Table for Lc1Bc = 5. It is the upper table for Lc1Bc from 4 up to but not including 5,
        ' and the lower table from 5 up to but not including 6.
        Dim C05(38) As Double
        C05(0) = 0.389
        C05(1) = 1.915
        C05(2) = 4.878
        C05(3) = 0.282
        C05(4) = 1.731
        C05(5) = 5.292
        C05(6) = 0.228
        C05(7) = 1.696
        C05(8) = 5.878
        C05(9) = 0.194
        C05(10) = 1.701
        C05(11) = 6.486
        C05(12) = 0.152
        C05(13) = 1.679
        C05(14) = 7.583
        C05(15) = 0.135
        C05(16) = 1.711
        C05(17) = 8.264
        C05(18) = 0.112
        C05(19) = 1.787
        C05(20) = 9.61
        C05(21) = 0.096
        C05(22) = 1.873
        C05(23) = 10.945
        C05(24) = 0.095
        C05(25) = 1.999
        C05(26) = 11.278
        C05(27) = 0.085
        C05(28) = 2.091
        C05(29) = 12.465
        C05(30) = 0.077
        C05(31) = 2.185
        C05(32) = 13.655
        C05(33) = 0.07
        C05(34) = 2.28
        C05(35) = 14.849
        C05(36) = 0.065
        C05(37) = 2.375
        C05(38) = 16.049

        Dim C06(38) As Double
        C06(0) = 0.41
        C06(1) = 1.949
        C06(2) = 4.843
        C06(3) = 0.301
        C06(4) = 1.75
        C06(5) = 5.191
        C06(6) = 0.246
        C06(7) = 1.707
        C06(8) = 5.722
        C06(9) = 0.211
        C06(10) = 1.706
        C06(11) = 6.28
        C06(12) = 0.186
        C06(13) = 1.722
        C06(14) = 6.841
        C06(15) = 0.166
        C06(16) = 1.748
        C06(17) = 7.4
        C06(18) = 0.139
        C06(19) = 1.814
        C06(20) = 8.509
        C06(21) = 0.12
        C06(22) = 1.889
        C06(23) = 9.613
        C06(24) = 0.105
        C06(25) = 1.97
        C06(26) = 10.715
        C06(27) = 0.094
        C06(28) = 2.054
        C06(29) = 11.818
        C06(30) = 0.085
        C06(31) = 2.139
        C06(32) = 12.925
        C06(33) = 0.078
        C06(34) = 2.225
        C06(35) = 14.036
        C06(36) = 0.072
        C06(37) = 2.311
        C06(38) = 15.153

        Dim C07(38) As Double
        C07(0) = 0.428
        C07(1) = 1.981
        C07(2) = 4.817
        C07(3) = 0.318
        C07(4) = 1.768
        C07(5) = 5.114
        C07(6) = 0.262
        C07(7) = 1.718
        C07(8) = 5.604
        C07(9) = 0.225
        C07(10) = 1.712
        C07(11) = 6.123
        C07(12) = 0.199
        C07(13) = 1.724
        C07(14) = 6.647
        C07(15) = 0.179
        C07(16) = 1.745
        C07(17) = 7.17
        C07(18) = 0.15
        C07(19) = 1.803
        C07(20) = 8.211
        C07(21) = 0.129
        C07(22) = 1.872
        C07(23) = 9.247
        C07(24) = 0.114
        C07(25) = 1.945
        C07(26) = 10.284
        C07(27) = 0.102
        C07(28) = 2.021
        C07(29) = 11.322
        C07(30) = 0.093
        C07(31) = 2.099
        C07(32) = 12.364
        C07(33) = 0.085
        C07(34) = 2.177
        C07(35) = 13.411
        C07(36) = 0.078
        C07(37) = 2.256
        C07(38) = 14.464

        Dim C08(38) As Double
        C08(0) = 0.443
        C08(1) = 2.047
        C08(2) = 4.704
        C08(3) = 0.333
        C08(4) = 1.828
        C08(5) = 4.949
        C08(6) = 0.275
        C08(7) = 1.776
        C08(8) = 5.393
        C08(9) = 0.238
        C08(10) = 1.77
        C08(11) = 5.87
        C08(12) = 0.211
        C08(13) = 1.783
        C08(14) = 6.353
        C08(15) = 0.19
        C08(16) = 1.806
        C08(17) = 6.836
        C08(18) = 0.16
        C08(19) = 1.867
        C08(20) = 7.797
        C08(21) = 0.138
        C08(22) = 1.939
        C08(23) = 8.755
        C08(24) = 0.122
        C08(25) = 2.016
        C08(26) = 9.713
        C08(27) = 0.11
        C08(28) = 2.097
        C08(29) = 10.672
        C08(30) = 0.1
        C08(31) = 2.178
        C08(32) = 11.635
        C08(33) = 0.091
        C08(34) = 2.261
        C08(35) = 12.603
        C08(36) = 0.084
        C08(37) = 2.344
        C08(38) = 13.575

        Dim C09(38) As Double
        C09(0) = 0.456
        C09(1) = 2.073
        C09(2) = 4.69
        C09(3) = 0.346
        C09(4) = 1.844
        C09(5) = 4.903
        C09(6) = 0.287
        C09(7) = 1.787
        C09(8) = 5.32
        C09(9) = 0.249
        C09(10) = 1.777
        C09(11) = 5.771
        C09(12) = 0.221
        C09(13) = 1.786
        C09(14) = 6.23
        C09(15) = 0.2
        C09(16) = 1.806
        C09(17) = 6.689
        C09(18) = 0.169
        C09(19) = 1.861
        C09(20) = 7.605
        C09(21) = 0.147
        C09(22) = 1.927
        C09(23) = 8.519
        C09(24) = 0.13
        C09(25) = 1.998
        C09(26) = 9.433
        C09(27) = 0.117
        C09(28) = 2.072
        C09(29) = 10.349
        C09(30) = 0.106
        C09(31) = 2.147
        C09(32) = 11.27
        C09(33) = 0.097
        C09(34) = 2.223
        C09(35) = 12.194
        C09(36) = 0.09
        C09(37) = 2.299
        C09(38) = 13.123

        ' Table for Lc1Bc = 10. It is also used alone for any Lc1Bc of 10 or more.
        Dim C10(38) As Double
        C10(0) = 0.468
        C10(1) = 2.098
        C10(2) = 4.681
        C10(3) = 0.357
        C10(4) = 1.86
        C10(5) = 4.865
        C10(6) = 0.298
        C10(7) = 1.798
        C10(8) = 5.259
        C10(9) = 0.26
        C10(10) = 1.783
        C10(11) = 5.689
        C10(12) = 0.231
        C10(13) = 1.789
        C10(14) = 6.128
        C10(15) = 0.209
        C10(16) = 1.806
        C10(17) = 6.568
        C10(18) = 0.177
        C10(19) = 1.855
        C10(20) = 7.446
        C10(21) = 0.154
        C10(22) = 1.916
        C10(23) = 8.323
        C10(24) = 0.137
        C10(25) = 1.981
        C10(26) = 9.2
        C10(27) = 0.123
        C10(28) = 2.049
        C10(29) = 10.08
        C10(30) = 0.112
        C10(31) = 2.119
        C10(32) = 10.964
        C10(33) = 0.103
        C10(34) = 2.189
        C10(35) = 11.853
        C10(36) = 0.095
        C10(37) = 2.259
        C10(38) = 12.745

        ' SC21 and SC22 receive references to the chosen arrays, not copies. Lc1Bc3 and Lc1Bc4 are
        ' the Lc1Bc values those tables belong to.
        Dim SC21#(), SC22#(), Lc1Bc4#, Lc1Bc3#
        ' Below 1, both sides are C01 with bounds 1 and 1, so GetCi receives the first table on
        ' both sides whatever the input.
        If Lc1Bc < 1 Then
            SC21 = C01 : SC22 = C01 : Lc1Bc3 = 1 : Lc1Bc4 = 1
        ElseIf Lc1Bc < 2 Then
            SC21 = C01 : SC22 = C02 : Lc1Bc3 = 1 : Lc1Bc4 = 2
        ElseIf Lc1Bc < 3 Then
            SC21 = C02 : SC22 = C03 : Lc1Bc3 = 2 : Lc1Bc4 = 3
        ElseIf Lc1Bc < 4 Then
            SC21 = C03 : SC22 = C04 : Lc1Bc3 = 3 : Lc1Bc4 = 4
        ElseIf Lc1Bc < 5 Then
            SC21 = C04 : SC22 = C05 : Lc1Bc3 = 4 : Lc1Bc4 = 5
        ElseIf Lc1Bc < 6 Then
            SC21 = C05 : SC22 = C06 : Lc1Bc3 = 5 : Lc1Bc4 = 6
        ElseIf Lc1Bc < 7 Then
            SC21 = C06 : SC22 = C07 : Lc1Bc3 = 6 : Lc1Bc4 = 7
        ElseIf Lc1Bc < 8 Then
            SC21 = C07 : SC22 = C08 : Lc1Bc3 = 7 : Lc1Bc4 = 8
        ElseIf Lc1Bc < 9 Then
            SC21 = C08 : SC22 = C09 : Lc1Bc3 = 8 : Lc1Bc4 = 9
        ElseIf Lc1Bc < 10 Then
            SC21 = C09 : SC22 = C10 : Lc1Bc3 = 9 : Lc1Bc4 = 10
        Else
            ' At 10 or more, both sides are C10 with bounds 10 and 10, mirroring the clamp below
            ' 1.
            SC21 = C10
            SC22 = C10
            Lc1Bc3 = 10
            Lc1Bc4 = 10
        End If
        ' The raw Lc1Bc is passed along with its two bounds. l1d is used nowhere in this method
        ' except in this call.
        GetCi(l1d, Lc1Bc, SC21, SC22, Lc1Bc3, Lc1Bc4, C0, C1, C2)
    End Sub

End Module
