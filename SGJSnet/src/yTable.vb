' Looks up structural design coefficients from built-in tables. It covers bending-moment
' coefficients for slabs, chosen by span ratio, and stability reduction factors φ, chosen by
' slenderness or a similar ratio. Lookups work three ways: by indexing an array, by stepping
' through fixed thresholds, or by linear interpolation between tabulated points spaced 10 apart.
' Each function reads only its arguments and local arrays, so the functions share no state and can
' be called in any order.
Partial Module yTable
    Const PI As Double = 3.1415926
    ''' <summary>
    ''' 板计算系数表
    ''' </summary>
    ''' <param name="nSlabType">板类型 0=四边固定，1=一边简支三边固定 2=二对边简支两边固定 3=三边简支一边固定 4=四边简支 5=悬臂板</param>
    ''' <param name="lxy">长短跨比</param>
    ''' <param name="M0xyw">计算类型 0= Mx 1= My 2= Mxw 3=Myw </param>
    Public Function GetSlabMcoeff(ByVal nSlabType As Integer, ByVal lxy As Single, ByVal M0xyw As Integer) As Double
        nSlabType = 1
        ' J is the column for lxy, in steps of 0.05 with each upper bound exclusive: below 0.55
        ' gives 0, 0.55 to under 0.60 gives 1, and so on up to 10 for 1.0 and above. For example,
        ' lxy = 0.72 falls in the "< 0.75" band, so J = 4. The coefficients chosen below depend
        ' only on J and M0xyw.
        Dim J As Integer
        If lxy < 0.55 Then
            J = 0
        ElseIf lxy < 0.6 Then
            J = 1
        ElseIf lxy < 0.65 Then
            J = 2
        ElseIf lxy < 0.7 Then
            J = 3
        ElseIf lxy < 0.75 Then
            J = 4
        ElseIf lxy < 0.8 Then
            J = 5
        ElseIf lxy < 0.85 Then
            J = 6
        ElseIf lxy < 0.9 Then
            J = 7
        ElseIf lxy < 0.95 Then
            J = 8
        ElseIf lxy < 1.0 Then
            J = 9
        Else
            J = 10
        End If
        ' Each table holds 12 entries, but J never exceeds 10, so the trailing 0 in each array is
        ' never returned. Entries of aM are negative and shrink in size as lxy grows, while aM2
        ' grows.
        Dim aM() As Double = {-0.1214, -0.1188, -0.1159, -0.1126, -0.1089, -0.105, -0.1008, -0.0965, -0.0922, -0.088, -0.0839, 0}
        Dim aM1() As Double = {0.0584, 0.0562, 0.0538, 0.0512, 0.0485, 0.0457, 0.0428, 0.04, 0.0372, 0.0345, 0.0318, 0}
        Dim aM2() As Double = {0.006, 0.0083, 0.0105, 0.0127, 0.0149, 0.0168, 0.0187, 0.0205, 0.0221, 0.0234, 0.0243, 0}
        Dim aM3() As Double = {0.00504, 0.00492, 0.00472, 0.00446, 0.00422, 0.00399, 0.00376, 0.00352, 0.00328, 0.00306, 0.00285, 0}
        ' M0xyw 0, 1 and 2 pick their own tables, and every other value, including 3, falls to
        ' aM3. Continuing the example, J = 4 with M0xyw = 1 returns 0.0485.
        Select Case M0xyw
            Case 0
                Return aM(J)
            Case 1
                Return aM1(J)
            Case 2
                Return aM2(J)
            Case Else
                Return aM3(J)
        End Select
    End Function

    ''' <summary>
    ''' 获取钢φ值
    ''' </summary>
    ''' <param name="lngT">钢种</param>
    ''' <param name="λ">λ值</param>
    Public Function GetSteelφ(ByVal lngT As Integer, ByVal λ As Double) As Double
        Dim φ() As Double = Nothing
        ' Each row holds ten values, so array index k is the φ for λ = k; the row beginning at
        ' index 10 covers λ = 10 to 19.
        Select Case lngT
            Case 1
                φ = {1, 1, 1, 0.999, 0.999, 0.998, 0.997, 0.996, 0.995, 0.994, _
                     0.992, 0.991, 0.989, 0.987, 0.985, 0.983, 0.981, 0.978, 0.976, 0.973, _
                     0.97, 0.967, 0.963, 0.96, 0.957, 0.953, 0.95, 0.946, 0.943, 0.939, _
                     0.936, 0.932, 0.929, 0.925, 0.922, 0.918, 0.914, 0.91, 0.906, 0.903, _
                     0.899, 0.895, 0.891, 0.887, 0.882, 0.878, 0.874, 0.87, 0.865, 0.861, _
                     0.856, 0.852, 0.847, 0.842, 0.838, 0.833, 0.828, 0.823, 0.818, 0.813, _
                     0.807, 0.802, 0.797, 0.791, 0.786, 0.78, 0.774, 0.769, 0.763, 0.757, _
                     0.751, 0.745, 0.739, 0.732, 0.726, 0.72, 0.714, 0.707, 0.701, 0.694, _
                     0.688, 0.681, 0.675, 0.667, 0.661, 0.655, 0.648, 0.641, 0.635, 0.628, _
                     0.621, 0.614, 0.608, 0.601, 0.594, 0.588, 0.581, 0.575, 0.568, 0.561, _
                     0.555, 0.549, 0.542, 0.536, 0.529, 0.523, 0.517, 0.511, 0.505, 0.499, _
                     0.493, 0.487, 0.481, 0.475, 0.47, 0.464, 0.458, 0.453, 0.447, 0.442, _
                     0.437, 0.432, 0.426, 0.421, 0.416, 0.411, 0.406, 0.402, 0.397, 0.392, _
                     0.387, 0.383, 0.378, 0.374, 0.37, 0.365, 0.361, 0.357, 0.353, 0.349, _
                     0.345, 0.341, 0.337, 0.333, 0.329, 0.326, 0.322, 0.318, 0.315, 0.311, _
                     0.308, 0.304, 0.301, 0.298, 0.295, 0.291, 0.288, 0.285, 0.282, 0.279, _
                     0.276, 0.273, 0.27, 0.267, 0.265, 0.262, 0.259, 0.256, 0.254, 0.251, _
                     0.249, 0.246, 0.244, 0.241, 0.239, 0.236, 0.234, 0.232, 0.229, 0.227, _
                     0.225, 0.223, 0.22, 0.218, 0.216, 0.214, 0.212, 0.21, 0.208, 0.206, _
                     0.204, 0.202, 0.2, 0.198, 0.197, 0.195, 0.193, 0.191, 0.19, 0.188, _
                     0.186, 0.184, 0.183, 0.181, 0.18, 0.178, 0.176, 0.175, 0.173, 0.172}
            Case 2
                φ = {1, 1, 1, 0.999, 0.998, 0.997, 0.996, 0.995, 0.993, 0.991, _
                     0.989, 0.987, 0.984, 0.981, 0.978, 0.975, 0.972, 0.968, 0.964, 0.96, _
                     0.956, 0.952, 0.948, 0.943, 0.939, 0.935, 0.931, 0.926, 0.922, 0.917, _
                     0.913, 0.908, 0.903, 0.899, 0.894, 0.889, 0.884, 0.879, 0.874, 0.869, _
                     0.863, 0.858, 0.853, 0.847, 0.841, 0.835, 0.829, 0.823, 0.817, 0.811, _
                     0.804, 0.798, 0.791, 0.784, 0.778, 0.771, 0.764, 0.756, 0.749, 0.742, _
                     0.734, 0.727, 0.719, 0.711, 0.704, 0.696, 0.688, 0.68, 0.672, 0.664, _
                     0.656, 0.648, 0.64, 0.632, 0.623, 0.615, 0.607, 0.599, 0.591, 0.583, _
                     0.575, 0.567, 0.559, 0.551, 0.544, 0.536, 0.528, 0.521, 0.513, 0.506, _
                     0.499, 0.491, 0.484, 0.477, 0.47, 0.463, 0.457, 0.45, 0.443, 0.437, _
                     0.431, 0.424, 0.418, 0.413, 0.406, 0.4, 0.395, 0.389, 0.384, 0.378, _
                     0.373, 0.367, 0.362, 0.357, 0.352, 0.347, 0.343, 0.338, 0.333, 0.329, _
                     0.324, 0.32, 0.315, 0.311, 0.307, 0.303, 0.299, 0.295, 0.291, 0.287, _
                     0.283, 0.28, 0.276, 0.273, 0.269, 0.266, 0.262, 0.259, 0.256, 0.253, _
                     0.249, 0.246, 0.243, 0.24, 0.237, 0.235, 0.232, 0.229, 0.226, 0.224, _
                     0.221, 0.218, 0.216, 0.213, 0.211, 0.208, 0.206, 0.204, 0.201, 0.199, _
                     0.197, 0.195, 0.193, 0.19, 0.188, 0.186, 0.184, 0.182, 0.18, 0.178, _
                     0.176, 0.175, 0.173, 0.171, 0.169, 0.167, 0.166, 0.164, 0.162, 0.161, _
                     0.159, 0.157, 0.156, 0.154, 0.153, 0.151, 0.15, 0.148, 0.147, 0.145, _
                     0.144, 0.142, 0.141, 0.14, 0.138, 0.137, 0.136, 0.135, 0.133, 0.132, _
                     0.131, 0.13, 0.128, 0.127, 0.126, 0.125, 0.124, 0.123, 0.122, 0.12}
        End Select
        ' Capping λ at 200 keeps the index inside the table, so all λ above 200 share the φ at
        ' index 200.
        If λ > 200 Then λ = 200
        ' CShort rounds to the nearest integer and sends .5 to the even neighbour, so λ = 10.5
        ' reads index 10 and λ = 11.5 reads index 12; nothing is interpolated between entries.
        Return φ(CShort(λ))
    End Function

    ''' <summary>
    ''' Returns a φ value for a length fLL by linear interpolation over points at lengths 2 through
    ''' 10. The set of φ values is chosen by nCaoGang.
    ''' </summary>
    Public Function Get_Faib_GongGang(ByVal nCaoGang As Integer, ByVal fLL As Single) As Single
        ' Both arrays hold indices 0 to 10, but only L(0..9) and Faib(0..8) are filled, and only
        ' Faib(0..8) can be read below.
        Dim Faib(10) As Single, L(10) As Single
        Dim P As Single, I As Integer

        '1.求公式Faib值
        For I = 0 To 9
            ' Breakpoints are evenly spaced one unit apart, L(0) = 2 through L(9) = 11, so each
            ' interpolation step divides by 1.
            L(I) = 2 + I
        Next
        ' Three groups: nCaoGang below 7, 7 to 15, and 16 or more. Each group has its own nine
        ' Faib values at lengths 2 through 10.
        If nCaoGang < 7 Then
            Faib(0) = 2
            Faib(1) = 1.3
            Faib(2) = 0.99
            Faib(3) = 0.8
            Faib(4) = 0.68
            Faib(5) = 0.58
            Faib(6) = 0.58
            Faib(7) = 0.48
            Faib(8) = 0.43
        ElseIf nCaoGang < 16 Then
            Faib(0) = 2.4
            Faib(1) = 1.48
            Faib(2) = 1.09
            Faib(3) = 0.86
            Faib(4) = 0.72
            Faib(5) = 0.62
            Faib(6) = 0.54
            Faib(7) = 0.49
            Faib(8) = 0.45
        Else
            Faib(0) = 2.8
            Faib(1) = 1.6
            Faib(2) = 1.07
            Faib(3) = 0.83
            Faib(4) = 0.68
            Faib(5) = 0.56
            Faib(6) = 0.5
            Faib(7) = 0.45
            Faib(8) = 0.4
        End If

        ' Preset result returned if no branch in the loop fires, for example when fLL is NaN and
        ' every comparison is false.
        Get_Faib_GongGang = Faib(8)
        For I = 0 To 8
            ' The two end checks do not depend on I, so they settle the result on the first pass.
            ' Lengths up to 2.001 give Faib(0), and lengths from 9.999 up give Faib(8), with no
            ' extrapolation beyond the table.
            If fLL < L(0) + 0.001 Then
                Get_Faib_GongGang = Faib(0) : Exit For
            ElseIf fLL > L(8) - 0.001 Then
                Get_Faib_GongGang = Faib(8) : Exit For
            ElseIf fLL < L(I + 1) Then
                P = (Faib(I + 1) - Faib(I)) / (L(I + 1) - L(I))
                Get_Faib_GongGang = Faib(I) + (fLL - L(I)) * P : Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' 柱计算φ系数
    ''' </summary>
    Public Function Getφ(ByVal dblT As Double) As Double

        ' Step lookup with inclusive upper bounds and no interpolation. dblT = 9 passes 8.5 but
        ' meets 10.5, so it returns 0.95. Anything above 41.5 gets the floor value of 0.19.
        If dblT <= 7 Then
            Return 1
        ElseIf dblT <= 8.5 Then
            Return 0.98
        ElseIf dblT <= 10.5 Then
            Return 0.95
        ElseIf dblT <= 12 Then
            Return 0.92
        ElseIf dblT <= 14 Then
            Return 0.87
        ElseIf dblT <= 15.5 Then
            Return 0.81
        ElseIf dblT <= 17 Then
            Return 0.75
        ElseIf dblT <= 19 Then
            Return 0.7
        ElseIf dblT <= 21 Then
            Return 0.65
        ElseIf dblT <= 22.5 Then
            Return 0.6
        ElseIf dblT <= 24 Then
            Return 0.56
        ElseIf dblT <= 26 Then
            Return 0.52
        ElseIf dblT <= 28 Then
            Return 0.48
        ElseIf dblT <= 29.5 Then
            Return 0.44
        ElseIf dblT <= 31 Then
            Return 0.4
        ElseIf dblT <= 33 Then
            Return 0.36
        ElseIf dblT <= 34.5 Then
            Return 0.32
        ElseIf dblT <= 36.5 Then
            Return 0.29
        ElseIf dblT <= 38 Then
            Return 0.26
        ElseIf dblT <= 40 Then
            Return 0.23
        ElseIf dblT <= 41.5 Then
            Return 0.21
        Else
            Return 0.19
        End If

    End Function

    ''' <summary>
    ''' Gives φ by straight-line interpolation between tabulated values at every multiple of 10 in
    ''' λ. Each segment's slope factor is the drop from its start value to the next segment's start,
    ''' so the curve is continuous at the breakpoints. It stays at 0.123 beyond 250.
    ''' </summary>
    Public Function Getφ1(ByVal λ As Double, Optional ByVal fy As Double = -1) As Double
        '新11,表8-2 适用于Q235钢
        If fy = -1 Then λ = Int(λ) Else λ = Int(λ * (fy / 235) ^ 0.5)
        If λ <= 10 Then
            Return 1 - λ * 0.008000000000000007 / 10
        ElseIf λ <= 20 Then
            Return 0.992 - (λ - 10) * 0.02200000000000002 / 10
        ElseIf λ <= 30 Then
            Return 0.97 - (λ - 20) * 0.03399999999999992 / 10
        ElseIf λ <= 40 Then
            Return 0.936 - (λ - 30) * 0.03700000000000003 / 10
        ElseIf λ <= 50 Then
            Return 0.899 - (λ - 40) * 0.04300000000000004 / 10
        ElseIf λ <= 60 Then
            Return 0.856 - (λ - 50) * 0.04899999999999993 / 10
        ElseIf λ <= 70 Then
            Return 0.807 - (λ - 60) * 0.05600000000000005 / 10
        ElseIf λ <= 80 Then
            Return 0.751 - (λ - 70) * 0.06300000000000006 / 10
        ElseIf λ <= 90 Then
            Return 0.688 - (λ - 80) * 0.06699999999999995 / 10
        ElseIf λ <= 100 Then
            Return 0.621 - (λ - 90) * 0.06599999999999995 / 10
        ElseIf λ <= 110 Then
            Return 0.555 - (λ - 100) * 0.062000000000000055 / 10
        ElseIf λ <= 120 Then
            Return 0.493 - (λ - 110) * 0.055999999999999994 / 10
        ElseIf λ <= 130 Then
            Return 0.437 - (λ - 120) * 0.04999999999999999 / 10
        ElseIf λ <= 140 Then
            Return 0.387 - (λ - 130) * 0.04200000000000004 / 10
        ElseIf λ <= 150 Then
            Return 0.345 - (λ - 140) * 0.03699999999999998 / 10
        ElseIf λ <= 160 Then
            Return 0.308 - (λ - 150) * 0.03199999999999997 / 10
        ElseIf λ <= 170 Then
            Return 0.276 - (λ - 160) * 0.027000000000000024 / 10
        ElseIf λ <= 180 Then
            Return 0.249 - (λ - 170) * 0.023999999999999994 / 10
        ElseIf λ <= 190 Then
            Return 0.225 - (λ - 180) * 0.02100000000000002 / 10
        ElseIf λ <= 200 Then
            Return 0.204 - (λ - 190) * 0.017999999999999988 / 10
        ElseIf λ <= 210 Then
            Return 0.186 - (λ - 200) * 0.015999999999999986 / 10
        ElseIf λ <= 220 Then
            Return 0.17 - (λ - 210) * 0.014000000000000012 / 10
        ElseIf λ <= 230 Then
            Return 0.156 - (λ - 220) * 0.01200000000000001 / 10
        ElseIf λ <= 240 Then
            Return 0.144 - (λ - 230) * 0.010999999999999982 / 10
        ElseIf λ <= 250 Then
            Return 0.133 - (λ - 240) * 0.010000000000000009 / 10
        Else
            Return 0.123
        End If
    End Function

    ''' <summary>
    ''' Same piecewise-linear scheme as Getφ1 with its own table. It takes no fy argument, so λ is
    ''' used unscaled apart from truncation. Its segments are also continuous at each multiple of
    ''' 10.
    ''' </summary>
    Public Function Getφ2(ByVal λ As Double) As Double
        '新11,表8-3 适用于Q345钢 或 256*fy/E 查表8-1
        λ = Int(λ)
        If λ <= 10 Then
            Return 1 - λ * 0.0050000000000000044 / 10
        ElseIf λ <= 20 Then
            Return 0.995 - (λ - 10) * 0.014000000000000012 / 10
        ElseIf λ <= 30 Then
            Return 0.981 - (λ - 20) * 0.018000000000000016 / 10
        ElseIf λ <= 40 Then
            Return 0.963 - (λ - 30) * 0.02200000000000002 / 10
        ElseIf λ <= 50 Then
            Return 0.941 - (λ - 40) * 0.02499999999999991 / 10
        ElseIf λ <= 60 Then
            Return 0.916 - (λ - 50) * 0.03300000000000003 / 10
        ElseIf λ <= 70 Then
            Return 0.883 - (λ - 60) * 0.04400000000000004 / 10
        ElseIf λ <= 80 Then
            Return 0.839 - (λ - 70) * 0.05599999999999994 / 10
        ElseIf λ <= 90 Then
            Return 0.783 - (λ - 80) * 0.06900000000000006 / 10
        ElseIf λ <= 100 Then
            Return 0.714 - (λ - 90) * 0.07599999999999996 / 10
        ElseIf λ <= 110 Then
            Return 0.638 - (λ - 100) * 0.07500000000000007 / 10
        ElseIf λ <= 120 Then
            Return 0.563 - (λ - 110) * 0.06899999999999995 / 10
        ElseIf λ <= 130 Then
            Return 0.494 - (λ - 120) * 0.06 / 10
        ElseIf λ <= 140 Then
            Return 0.434 - (λ - 130) * 0.05099999999999999 / 10
        ElseIf λ <= 150 Then
            Return 0.383 - (λ - 140) * 0.043999999999999984 / 10
        ElseIf λ <= 160 Then
            Return 0.339 - (λ - 150) * 0.03700000000000003 / 10
        ElseIf λ <= 170 Then
            Return 0.302 - (λ - 160) * 0.03199999999999997 / 10
        ElseIf λ <= 180 Then
            Return 0.27 - (λ - 170) * 0.027000000000000024 / 10
        ElseIf λ <= 190 Then
            Return 0.243 - (λ - 180) * 0.022999999999999993 / 10
        ElseIf λ <= 200 Then
            Return 0.22 - (λ - 190) * 0.02099999999999999 / 10
        ElseIf λ <= 210 Then
            Return 0.199 - (λ - 200) * 0.017000000000000015 / 10
        ElseIf λ <= 220 Then
            Return 0.182 - (λ - 210) * 0.015999999999999986 / 10
        ElseIf λ <= 230 Then
            Return 0.166 - (λ - 220) * 0.013000000000000012 / 10
        ElseIf λ <= 240 Then
            Return 0.153 - (λ - 230) * 0.009000000000000008 / 10
        ElseIf λ <= 250 Then
            Return 0.144 - (λ - 240) * 0.013999999999999985 / 10
        ElseIf λ <= 10000 Then
            Return 0.13 - (λ - 250) * 0.125 / (10000 - 250)
        Else
            Return 0.005
        End If
    End Function

    ''' <summary>
    ''' Another φ curve built from 10-wide linear segments. Unlike Getφ1 and Getφ2, its bounds are
    ''' exclusive, so λ = 10 is taken from the 0.974 segment rather than the first one.
    ''' </summary>
    Public Function Getφ3(ByVal λ As Double, Optional ByVal fy As Double = -1) As Double
        ' Same optional √(fy/235) scaling and truncation as in Getφ1, so fy = 235 leaves λ
        ' unchanged.
        If fy = -1 Then λ = Int(λ) Else λ = Int(λ * (fy / 235) ^ 0.5)
        ' Each branch starts at its tabulated value and subtracts (λ − lower bound) times that
        ' segment's factor over 10. For example, λ = 125 gives 0.452 − 5 × 0.051 / 10 = 0.4265.
        If λ < 10 Then
            Return 1 - λ * 0.02400000000000002 / 10
        ElseIf λ < 20 Then
            Return 0.974 - (λ - 10) * 0.025000000000000022 / 10
        ElseIf λ < 30 Then
            Return 0.947 - (λ - 20) * 0.025999999999999912 / 10
        ElseIf λ < 40 Then
            Return 0.918 - (λ - 30) * 0.029000000000000026 / 10
        ElseIf λ < 50 Then
            Return 0.886 - (λ - 40) * 0.031000000000000028 / 10
        ElseIf λ < 60 Then
            Return 0.852 - (λ - 50) * 0.030000000000000027 / 10
        ElseIf λ < 70 Then
            Return 0.818 - (λ - 60) * 0.038999999999999924 / 10
        ElseIf λ < 80 Then
            Return 0.775 - (λ - 70) * 0.04700000000000004 / 10
        ElseIf λ < 90 Then
            Return 0.722 - (λ - 80) * 0.05499999999999994 / 10
        ElseIf λ < 100 Then
            Return 0.661 - (λ - 90) * 0.06600000000000006 / 10
        ElseIf λ < 110 Then
            Return 0.588 - (λ - 100) * 0.06499999999999995 / 10
        ElseIf λ < 120 Then
            Return 0.516 - (λ - 110) * 0.057999999999999996 / 10
        ElseIf λ < 130 Then
            Return 0.452 - (λ - 120) * 0.05099999999999999 / 10
        ElseIf λ < 140 Then
            Return 0.396 - (λ - 130) * 0.04300000000000004 / 10
        ElseIf λ < 150 Then
            Return 0.349 - (λ - 140) * 0.03699999999999998 / 10
        ElseIf λ < 160 Then
            Return 0.308 - (λ - 150) * 0.030999999999999972 / 10
        ElseIf λ < 170 Then
            Return 0.274 - (λ - 160) * 0.026000000000000023 / 10
        ElseIf λ < 180 Then
            Return 0.245 - (λ - 170) * 0.021999999999999992 / 10
        ElseIf λ < 190 Then
            Return 0.22 - (λ - 180) * 0.01899999999999999 / 10
        ElseIf λ < 200 Then
            Return 0.199 - (λ - 190) * 0.017000000000000015 / 10
        ElseIf λ < 210 Then
            Return 0.18 - (λ - 200) * 0.013999999999999985 / 10
        ElseIf λ < 220 Then
            Return 0.164 - (λ - 210) * 0.01200000000000001 / 10
        ElseIf λ < 230 Then
            Return 0.15 - (λ - 220) * 0.010999999999999982 / 10
        ElseIf λ < 240 Then
            Return 0.138 - (λ - 230) * 0.010000000000000009 / 10
        ElseIf λ < 250 Then
            Return 0.127 - (λ - 240) * 0.009000000000000008 / 10
        Else
            ' From 250 upward, φ follows the closed form 7320 / λ². λ = 250 gives 0.11712 and λ =
            ' 300 gives about 0.0813. λ is at least 250 here, so there is no division by zero.
            Return 7320 / λ / λ
        End If
    End Function
End Module
