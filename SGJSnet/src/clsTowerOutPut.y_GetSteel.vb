' Picks a reinforcing bar diameter and spacing whose area per unit width is strictly greater than
' a required value, and writes the chosen and recommended bar layouts to the report. y_GetSteel
' searches both diameter and spacing. y_GetSteel_FangAn searches spacing only, for a given
' diameter. y_WriteSteel_FangAn prints the actual layout, checks it against the required area,
' then calls y_GetSteel_FangAn to suggest a spacing.
Imports TXTextControl
Partial Public Class clsTowerOutPut : Inherits ClsBK


    Private Const PI As Double = Math.PI

    Private Function y_GetSteel(ByVal fAA As Double, ByRef nDD As Integer, ByRef nDist As Integer, ByRef fAx As Double) As Boolean
        '//fAA-既有的配筋面积，m2/m; nDD-竖向筋的直径，mm; nDist-竖向筋的间距，mm; fAx-所配筋的面积，mm2/m
        Dim a() As Integer = New Integer() {6, 8, 10, 12, 14, 16, 18, 20, 22, 25, 28, 32, 36, 40}
        Dim b() As Integer = New Integer() {200, 190, 180, 170, 160, 150, 140, 130, 120, 110, 100, 90, 80, 70, 60, 50}
        Dim i As Integer
        Dim j As Integer
        Dim L_Find As Boolean

        fAx = 0

        L_Find = False
        ' Diameters are tried from smallest up, and each one's spacings from widest down, so the
        ' smallest bar that can work wins. For example, with a target of 0.5, a 6 mm bar gives
        ' 28.27/60=0.471 and then 28.27/50=0.565, so the result is 6 mm at 50.
        For i = 0 To 13
            For j = 0 To 15
                fAx = PI * a(i) * a(i) / 4 / b(j)

                ' The test is strict, so an exact match is rejected. If nothing passes, nDD and
                ' nDist stay unchanged and fAx keeps the last value tried.
                If fAx > fAA Then
                    nDD = a(i)
                    nDist = b(j)
                    L_Find = True
                    Exit For
                End If
            Next

            If L_Find = True Then Exit For
        Next

        y_GetSteel = L_Find

    End Function

    '根据实际钢筋直径给出配筋方案
    Private Function y_GetSteel_FangAn(ByVal fAA As Double, ByVal fDD As Double, ByRef nDist As Integer, ByRef fAx As Double) As Boolean
        '//fAA-既有的配筋面积，m2/m; fDD-竖向筋的直径，mm; nDist-竖向筋的间距，mm; fAx-所配筋的面积，mm2/m
        Dim a() As Integer = New Integer() {6, 8, 10, 12, 14, 16, 18, 20, 22, 25, 28, 32, 36, 40}
        Dim b() As Integer = New Integer() {200, 190, 180, 170, 160, 150, 140, 130, 120, 110, 100, 90, 80, 70, 60, 50}
        Dim j As Integer
        Dim L_Find As Boolean

        fAx = 0

        L_Find = False
        For j = 0 To 15
            fAx = PI * fDD * fDD / 4 / b(j)

            If fAx > fAA Then
                nDist = b(j)
                L_Find = True
                Exit For
            End If

        Next

        y_GetSteel_FangAn = L_Find

    End Function


    '根据实际钢筋直径给出配筋方案
    Private Function y_WriteSteel_FangAn(ByVal fDD As Double, ByVal nDist As Integer, ByVal fB As Double, ByVal As0 As Double, ByVal As1 As Double) As Boolean

        Dim fAx As Double
        Dim nDist_Temp As Integer

        WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(fDD, "0.0") & "mm，钢筋间距为" & Format(nDist, "0") & "mm,", True, False)

        WriteS_U_D("实际配筋面积为A&s0& = 3.14×" & Format(fDD, "0") & "#2#/4 × Int(" & Format(fB * 1000, "0") & "/" & Format(nDist, "0") & ")=" & Format(As0, "0") & "mm#2#", True, False)

        ' As1 is the required area and As0 the provided area, so equal values take the failing
        ' branch.
        If As1 < As0 Then
            Me.WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
        Else
            Me.WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配筋!", False, True, True)
            ' Clearing this class-level flag marks the overall check as not met.
            gblnOpt = False
        End If

        If y_GetSteel_FangAn(As1 / (fB * 1000), fDD, nDist_Temp, fAx) = True Then
            WriteS_U_D("", True, False)
            WriteS_U_D("推荐参考配筋方案为：钢筋直径为" & Format(fDD, "0.0") & "mm，钢筋间距为" & Format(nDist_Temp, "0") & "mm，配筋面积为" & Format(fAx * fB * 1000, "0") & "mm#2#", True, False)
            WriteS_U_D("", True, False)
        Else
            WriteS_U_D("钢筋直径选择过小，无法给出参考配筋方案，请调整钢筋直径！", True, False)
        End If


        ' Returns True even when no recommendation could be found.
        Return True

    End Function


End Class
