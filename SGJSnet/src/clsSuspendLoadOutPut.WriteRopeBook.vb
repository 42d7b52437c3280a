' Builds the rope-calculation section of a report. Every input is read by its label once at the
' top into local Doubles. Four optional sub-calculations then run in a fixed order: rope allowable
' tension, wire-rope allowable tension, combined stress and impact load. Each one runs only when
' its own flag value is non-zero. An enabled block inserts its formula image, lists each symbol
' with the value read earlier, computes the result into the shared dblRes and writes it to two
' decimals.
Option Strict Off
Option Explicit On

Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK

#Region "14.1吊绳计算"

    ''' <summary>
    ''' All inputs are fetched before any block runs, so a block never reads a value that has not
    ''' been loaded. The blocks share no state except dblRes, which each one overwrites before it is
    ''' used.
    ''' </summary>
    Private Sub WriteRopeBook()
        ' In VB.NET one As clause covers every name in the Dim list, so all sixteen variables are
        ' Double.
        Dim dblL0, dblFy, dblK, dblKg, dblFg, dblAg, S, dblKk, dblFs, E, dblBg, H, dblD0, dblD, dblE0, dblRes As Double
        dblFy = c2dbl(getdata(FindValue("吊装索具白棕绳的破断拉力", "")))
        dblK = c2dbl(getdata(FindValue("吊装索具白棕绳的安全系数", "")))
        dblFg = c2dbl(getdata(FindValue("吊装索具钢丝破断拉力总和", "")))
        dblKk = c2dbl(getdata(FindValue("吊装索具钢丝之间荷载不均匀系数", "")))
        dblKg = c2dbl(getdata(FindValue("吊装索具钢丝绳使用安全系数", "")))
        dblBg = c2dbl(getdata(FindValue("吊装索具钢丝绳承受的综合计算荷载", "")))
        dblD0 = c2dbl(getdata(FindValue("吊装索具单根钢丝直径", "")))
        dblD = c2dbl(getdata(FindValue("吊装索具滑轮或卷筒槽底直径", "")))
        dblE0 = c2dbl(getdata(FindValue("吊装索具钢丝绳弹性模量", "")))
        dblAg = c2dbl(getdata(FindValue("吊装索具钢丝绳钢丝载面积总和", "")))

        ' These impact-load reads use c2dbl like the other reads.
        dblFs = c2dbl(getdata(FindValue("吊装索具作用于钢丝绳上的静荷载", "")))
        dblL0 = c2dbl(getdata(FindValue("吊装索具钢丝绳的悬挂长度", "")))
        S = c2dbl(getdata(FindValue("吊装索具钢丝绳的截面面积", "")))
        H = c2dbl(getdata(FindValue("吊装索具落下高度", "")))
        E = c2dbl(getdata(FindValue("吊装索具钢丝绳的弹性模量", "")))


        WriteT1("吊绳计算书", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（第四版）（14.1.1 吊绳计算)。", False)


        ' The flags are read here rather than with the inputs, so a disabled block writes nothing
        ' at all, not even its heading.
        If CDbl(getdata(FindValue("吊装索具白棕绳容许拉力计算", ""))) <> 0 Then
            WriteSpaceEx(4, False)
            WriteT2("白棕绳(麻绳)容许拉力计算:", True)
            WriteSpaceEx(8, False)
            InsertLineStringEx("白棕绳的容许应力，可按下式计算:", False)
            WriteSpaceEx(25, False)


            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.0.1.bmp", 100.0, 100.0, True, False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("其中: [Fz]──白棕绳(麻绳，下同)的容许拉力(kN)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("Fz──白棕绳的破断拉力(kN),取 Fz=" & dblFy & "(kN)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("K──白棕绳的安全系数,取 K=" & dblK & "。", False)

            WriteSpaceEx(8, False)
            ' With Fz=100 and K=6 this gives 16.67. A zero K does not throw, because Double
            ' division yields infinity or NaN instead.
            dblRes = dblFy / dblK
            InsertLineStringEx("经计算得 [Fz]=" & dblFy & "/" & dblK & "=" & Format(dblRes, "0.00") & "kN。", True)


        End If

        ' This block has the same structure as the one above, with an extra load-uneven
        ' coefficient in the numerator.
        If CDbl(getdata(FindValue("吊装索具钢丝绳容许拉力计算", ""))) <> 0 Then
            WriteSpaceEx(4, False)
            WriteT2("钢丝绳容许拉力计算:", True)
            WriteSpaceEx(8, False)
            InsertLineStringEx("钢丝绳容许拉力可按下式计算:", False)
            WriteSpaceEx(25, False)

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.0.2.bmp", 100.0, 100.0, True, False)

                    WriteSpaceEx(8, False)
                    InsertLineStringEx("其中: [Fg]──钢丝绳的容许拉力(kN)；", False)
                    WriteSpaceEx(14, False)
                    InsertLineStringEx("Fg──钢丝绳的钢丝破断拉力总和(kN),取 Fg=" & dblFg & "(kN)；", False)
                    WriteSpaceEx(14, False)
                    ' The same InsertLaDing call comes before the description and again before the
                    ' value. This mirrors the other terms, whose symbol appears both where it is
                    ' defined and where its value is given.
                    PowerBmp.InsertLaDing(app.path & "/", 1, False)
                    InsertStringEx("──考虑钢丝绳之间荷载不均匀系数，", False)
                    PowerBmp.InsertLaDing(app.path & "/", 1, False)
                    InsertLineStringEx("=" & dblKk & "；", False)
                    WriteSpaceEx(14, False)
                    InsertLineStringEx("K──钢丝绳使用安全系数，取 K=" & dblKg & "；", False)


                    WriteSpaceEx(8, False)
                    ' With coefficient 0.85, Fg=200 and K=5 this gives 0.85×200/5 = 34.00 kN.
                    dblRes = dblKk * dblFg / dblKg
                    InsertLineStringEx("经计算得 [Fg]=" & dblKk & "×" & dblFg & "/" & dblKg & "=" & Format(dblRes, "0.00") & " (kN)。", True)


        End If

        If CDbl(getdata(FindValue("吊装索具钢丝绳的复合应力计算", ""))) <> 0 Then
            WriteSpaceEx(4, False)
            WriteT2("钢丝绳的复合应力计算:", True)
            WriteSpaceEx(8, False)
            InsertLineStringEx("钢丝绳在承受拉伸和弯曲时的复合应力按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.0.3.bmp", 100.0, 100.0, True, False)

            WriteSpaceEx(8, False)


            InsertStringEx("其中: ", False)

            ' Text that is broken around WriteUpNote or WriteDownNote uses InsertStringEx, so the
            ' line stays open. Only the final InsertLineStringEx after the note closes it.
            InsertStringEx("σ──钢丝绳承受拉伸和弯曲的复合应力(N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            WriteSpaceEx(14, False)
            InsertLineStringEx("F──钢丝绳承受的综合计算荷载,取 F=" & dblBg & "(kN)；", False)


            WriteSpaceEx(14, False)

            InsertStringEx("A──钢丝绳钢丝截面面积总和,取 A=" & dblAg & "(mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            WriteSpaceEx(14, False)

            InsertStringEx("d", False)
            WriteDownNote("0", False)
            InsertStringEx("──单根钢丝的直径(mm)，取 d", False)
            WriteDownNote("0", False)
            InsertLineStringEx("=" & dblD0 & "(mm)；", False)


            WriteSpaceEx(14, False)
            InsertLineStringEx("D──滑轮或卷筒槽底的直径,取 D=" & dblD & "(mm)；", False)

            WriteSpaceEx(14, False)

            InsertStringEx("E", False)
            WriteDownNote("0", False)
            InsertStringEx("──钢丝绳的弹性模量，取 E", False)
            WriteDownNote("0", False)
            InsertStringEx("=" & dblE0 & "(N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")。", False)
            ' F is multiplied by 1000 to turn kN into N, so F/A comes out in N/mm² like the
            ' bending term d0·E0/D. For example, F=10, A=100, d0=1, E0=200000 and D=400 give 100 +
            ' 500 = 600.00.
            dblRes = dblBg * 1000 / dblAg + dblD0 * dblE0 / dblD

            WriteSpaceEx(8, False)

            ' Result lines pass True as the last argument, while the symbol explanations above
            ' pass False.
            InsertStringEx("经计算得 ", True)

            InsertStringEx("σ=" & dblBg & "×1000/" & dblAg & "+" & dblD0 & "×" & dblE0 & "/" & dblD & "=" & Format(dblRes, "0.00") & "(N/mm", True)
            WriteUpNote("2", True)
            InsertLineStringEx(")。", True)


        End If

        If CDbl(getdata(FindValue("吊装索具钢丝绳的冲击荷载计算", ""))) <> 0 Then
            WriteSpaceEx(4, False)
            WriteT2("钢丝绳的冲击荷载计算:", True)

            WriteSpaceEx(8, False)
            InsertLineStringEx("钢丝绳的冲击荷载可按下式计算:", False)
            WriteSpaceEx(25, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.0.4.bmp", 100.0, 100.0, True, False)

            WriteSpaceEx(8, False)

            InsertLineStringEx("其中: Fs──冲击荷载(N)", False)

            WriteSpaceEx(14, False)
            InsertLineStringEx("Q──静荷载(N)，取 Q=" & dblFs & "(kN)；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("E──钢丝绳的弹性模量，取 E=" & E & "(N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("A──钢丝绳截面面积，取 A=" & S & "(mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            WriteSpaceEx(14, False)
            InsertLineStringEx("h──落下高度,取 h=" & H & "(m)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("L──钢丝绳的悬挂长度，取 L=" & dblL0 & "(m)。", False)

            ' Q is in kN, so it is multiplied by 1000 inside the root to match E·A in N. H and L
            ' are both in metres, so their ratio has no unit. The leading Q keeps the result in
            ' kN. For example, Q=10, E=100000, A=100, h=0.1 and L=10 give a ratio of 20, so
            ' 10×(1+√21) = 55.83.
            dblRes = dblFs * (1 + (1 + 2 * E * S * H / (dblFs * 1000 * dblL0)) ^ 0.5)


            WriteSpaceEx(8, False)

            InsertStringEx("经计算得 ", True)

            ' The echoed expression shows Q×1000 already multiplied out. It then divides by L
            ' separately, which equals the single divisor used in the calculation.
            InsertStringEx("∑=" & dblFs & "×(1+(1+2×" & E & "×" & S & "×" & H & "/" & dblFs * 1000 & "/" & dblL0 & ")", True)
            WriteUpNote("0.5", True)
            InsertLineStringEx(")=" & Format(dblRes, "0.00") & "(kN)。", True)
        End If

    End Sub
#End Region
End Class
