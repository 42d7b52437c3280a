Partial Module yTable

    ''' <summary>
    ''' Section area in mm² of the rolled section SteelName (cm² × 100, as the callers divide by
    ''' 100 for cm²). It follows from the module's own y-axis tables: A = Iy / iy². A steel tube
    ''' "ΦD×t" (mm), which no table holds, takes its ring area π(D² − (D − 2t)²)/4.
    ''' </summary>
    Public Function GetModelSteelA(ByVal SteelName As String) As Double
        If SteelName Like "Φ*×*" Then
            Dim D As Double = Val(Mid(SteelName, 2)), t As Double = Val(Mid(SteelName, InStr(SteelName, "×") + 1))
            Return Math.PI * (D * D - (D - 2 * t) ^ 2) / 4
        End If
        Dim iy As Double = GetModelSteelHuiZhuanY(SteelName)
        If iy <= 0 Then Return 0
        Return GetModelSteelGuanXinJuY(SteelName) / (iy * iy)
    End Function

    ''' <summary>
    ''' Radius of gyration about the x axis in mm (cm × 10, like GetModelSteelHuiZhuanY):
    ''' ix = √(Ix / A).
    ''' </summary>
    Public Function GetModelSteelHuiZhuan(ByVal SteelName As String) As Double
        Dim A As Double = GetModelSteelA(SteelName)
        If A <= 0 Then Return 0
        Return Math.Sqrt(GetModelSteelGuanXinJu(SteelName) / A)
    End Function

    ''' <summary>
    ''' Average additional stress coefficient ā under the corner of a uniformly loaded rectangle
    ''' (ratio of sides m = l/b, depth ratio n = z/b), the mean over 0..z of the corner coefficient
    ''' α of Boussinesq's solution; 0.25 at n = 0.
    ''' </summary>
    Public Function GetYliXShu(ByVal m As Double, ByVal n As Double) As Double
        If m < 1 Then m = 1
        If n <= 0 Then Return 0.25
        ' Simpson's rule over 0..n; α is smooth, so 200 slices give four exact decimals.
        Const k As Integer = 200
        Dim h As Double = n / k
        Dim s As Double = CornerAlpha(m, 0) + CornerAlpha(m, n)
        For i As Integer = 1 To k - 1
            s += IIf(i Mod 2 = 1, 4, 2) * CornerAlpha(m, i * h)
        Next
        Return s * h / 3 / n
    End Function

    ''' <summary>
    ''' Corner stress coefficient α of a uniformly loaded rectangle at depth ratio n.
    ''' </summary>
    Private Function CornerAlpha(ByVal m As Double, ByVal n As Double) As Double
        If n <= 0 Then Return 0.25
        Dim r As Double = Math.Sqrt(1 + m * m + n * n)
        Return (m * n / r * (1 / (m * m + n * n) + 1 / (1 + n * n)) + Math.Atan(m / (n * r))) / (2 * Math.PI)
    End Function

    ' The tables for sa/d = 3 and 4 are not in the code: their coefficients are taken on the
    ' straight line between the sa/d = 2 table (GetC2) and the sa/d = 5 table (GetC5).
    Private Sub GetC3(ByVal l1d As Double, ByVal Lc1Bc As Double, ByRef C0 As Double, ByRef C1 As Double, ByRef C2 As Double)
        GetCBetween(3, l1d, Lc1Bc, C0, C1, C2)
    End Sub

    Private Sub GetC4(ByVal l1d As Double, ByVal Lc1Bc As Double, ByRef C0 As Double, ByRef C1 As Double, ByRef C2 As Double)
        GetCBetween(4, l1d, Lc1Bc, C0, C1, C2)
    End Sub

    Private Sub GetCBetween(ByVal sa1d As Double, ByVal l1d As Double, ByVal Lc1Bc As Double, ByRef C0 As Double, ByRef C1 As Double, ByRef C2 As Double)
        Dim a0, a1, a2, b0, b1, b2 As Double
        GetC2(l1d, Lc1Bc, a0, a1, a2)
        GetC5(l1d, Lc1Bc, b0, b1, b2)
        C0 = GetInsertValue(2, a0, 5, b0, sa1d)
        C1 = GetInsertValue(2, a1, 5, b1, sa1d)
        C2 = GetInsertValue(2, a2, 5, b2, sa1d)
    End Sub

End Module
