' Writes the gravity cement-soil retaining wall part of a calculation report. It covers sliding
' stability, stability against base heave and stresses in the wall section. Each routine reads
' precomputed values from the already open file number nFileNum in a fixed order. It then writes
' Chinese text, formula bitmaps and sub- or superscript symbols through the base writer, and ends
' with a verdict in red based on comparing values it has read. Results are taken from the file
' rather than recalculated here; the only arithmetic is one depth sum and one unit conversion.
' Because Input simply consumes the next value, the order of reads in each routine must match the
' order in which the file was written, and the routines themselves must be called in the order
' their data appears. The JGJ2012 variants follow the same read layout as their counterparts but
' use other bitmaps, wording and verdict thresholds.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase

    '第十一章、重力式水泥土墙
    Private Sub Write_HuaDong_ZJ(ByRef nFileNum As Integer, ByRef strPath As String)
        '【二】.重力式水泥土墙制作参数的输入

        WriteZWL("", True)
        WriteSpace(8)

        WriteZW("水泥土挡墙抗滑移稳定计算应满足：", False)
        WriteZWL("", True)

        WriteSpace(16)

        ' The bitmap path is built by plain concatenation, so strPath must already end with a path
        ' separator for "bmp\E_1_8.bmp" to resolve.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_8.bmp", 100, 100, True, False)

        ' Resets the text format after the formula image so the parameter list that follows uses
        ' default styling.
        SetDefault()

        Dim f_A1, f_A2, f_A3, f_A4 As Single
        Dim f_B1, f_B2, f_B3, f_B4, f_B5 As Single

        ' These first four values are only for the parameter legend: active force, passive force,
        ' friction angle and cohesion, in that order.
        Input(nFileNum, f_A1)
        Input(nFileNum, f_A2)
        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)

        WriteSpace(8)

        WriteZW("其中 E", False)
        WriteDownNote("a")
        WriteZW(" —— 主动土压力合力，取", False)
        ' "###0.00" always shows at least one integer digit and two decimals, so 123.456 prints as
        ' "123.46" and 0.5 prints as "0.50".
        WriteZW(Format(f_A1, "###0.00") + "kN/m；", False)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("p")
        WriteZW(" —— 被动土压力合力，取", False)
        WriteZW(Format(f_A2, "###0.00") + "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        ' Inserts a symbol image chosen by the index argument; here it labels the friction-angle
        ' line, while the call with index 3 below labels the factor line.
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW(" —— 墙底处土层的固结快剪内摩擦角标准值，取", False)
        ' Angle and cohesion are shown with one decimal place, unlike the forces, which use two.
        WriteZW(Format(f_A3, "###0.0") + "°；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 c", False)

        WriteZW(" —— 墙底处土层的固结快剪粘聚力标准值，取", False)
        WriteZW(Format(f_A4, "###0.0") + "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("h")
        ' The factor 1.2 is fixed text and must stay in step with the literal 1.2 in the verdict
        ' comparison further down.
        WriteZW(" —— 抗滑移分项系数，取1.2。", False)
        WriteZWL("", True)

        ' These reads overwrite f_A1 to f_A4 with a second group of values used in the numerator
        ' line. The file therefore has to hold both groups one after the other; skipping this
        ' group would shift every later value.
        Input(nFileNum, f_A1)
        Input(nFileNum, f_A2)
        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)

        ' f_B1 is the angle written after tg, f_B2 multiplies the cohesion term, f_B3 is the
        ' numerator result and f_B4 is the denominator. f_B5 is not printed in this routine, but
        ' reading it still moves the file position past it.
        Input(nFileNum, f_B1)
        Input(nFileNum, f_B2)
        Input(nFileNum, f_B3)
        Input(nFileNum, f_B4)
        Input(nFileNum, f_B5)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算上式分子=", False)
        ' Writes the numerator as A1+(A2-A3)tgB1+B2×A4=B3. For example, 50+(300-20)tg20+5×10=B3
        ' shows the inputs and the stored result side by side; the result is not recalculated from
        ' them.
        WriteZW(Format(f_A1, "###0.00") + "+(", False)
        WriteZW(Format(f_A2, "###0.00") + "-", False)
        WriteZW(Format(f_A3, "###0.00") + ")tg", False)
        WriteZW(Format(f_B1, "###0.00") + "+", False)
        WriteZW(Format(f_B2, "###0.00") + "×", False)
        WriteZW(Format(f_A4, "###0.00") + "=", False)
        WriteZW(Format(f_B3, "###0.00") + "kN/m", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算上式分母=", False)

        WriteZW(Format(f_B4, "###0.00") + "kN/m", False)
        WriteZWL("", True)

        WriteZWL("", True)

        ' The verdict is written in red, and SetDefault afterwards restores normal text so the
        ' next section is not coloured.
        SetRed_Color()
        WriteSpace(8)
        ' The check passes only when the numerator strictly exceeds 1.2 times the denominator.
        ' With f_B4 = 100, f_B3 = 130 passes (130 > 120), while f_B3 = 120 fails because equality
        ' does not count.
        If f_B3 > (1.2 * f_B4) Then
            WriteZW("抗滑移稳定性计算满足要求！", False)
        Else
            WriteZW("抗滑移稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Uses the same nine-value read layout and text flow as Write_HuaDong_ZJ, but the forces are
    ''' labelled as characteristic values and 1.2 as a safety factor. The right-hand side is also
    ''' printed from a stored value instead of being multiplied here.
    ''' </summary>
    Private Sub Write_HuaDong_ZJ_JGJ2012(ByRef nFileNum As Integer, ByRef strPath As String)
        '【二】.重力式水泥土墙制作参数的输入

        WriteZWL("", True)
        WriteSpace(8)

        WriteZW("水泥土挡墙抗滑移稳定计算应满足：", False)
        WriteZWL("", True)

        WriteSpace(16)

        ' Shows the sliding formula image for this variant.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\JGJ2012_6.1.1.bmp", 100, 100, True, False)

        SetDefault()

        Dim f_A1, f_A2, f_A3, f_A4 As Single
        Dim f_B1, f_B2, f_B3, f_B4, f_B5 As Single

        Input(nFileNum, f_A1)
        Input(nFileNum, f_A2)
        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)

        WriteSpace(8)

        WriteZW("其中 E", False)
        WriteDownNote("ak")
        WriteZW(" —— 主动土压力合力标准值，取", False)
        WriteZW(Format(f_A1, "###0.00") + "kN/m；", False)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("p")
        WriteZW(" —— 被动土压力合力标准值，取", False)
        WriteZW(Format(f_A2, "###0.00") + "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW(" —— 墙底处土层的内摩擦角标准值，取", False)
        WriteZW(Format(f_A3, "###0.0") + "°；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 c", False)

        WriteZW(" —— 墙底处土层的粘聚力标准值，取", False)
        WriteZW(Format(f_A4, "###0.0") + "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("h")
        WriteZW(" —— 抗滑移安全系数，取1.2。", False)
        WriteZWL("", True)

        Input(nFileNum, f_A1)
        Input(nFileNum, f_A2)
        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)

        ' Here f_B5 is used: it is the stored product of 1.2 and f_B4 that appears on the
        ' right-hand side.
        Input(nFileNum, f_B1)
        Input(nFileNum, f_B2)
        Input(nFileNum, f_B3)
        Input(nFileNum, f_B4)
        Input(nFileNum, f_B5)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算上式分子=", False)
        WriteZW(Format(f_A1, "###0.00") + "+(", False)
        WriteZW(Format(f_A2, "###0.00") + "-", False)
        WriteZW(Format(f_A3, "###0.00") + ")tg", False)
        WriteZW(Format(f_B1, "###0.00") + "+", False)
        WriteZW(Format(f_B2, "###0.00") + "×", False)
        WriteZW(Format(f_A4, "###0.00") + "=", False)
        WriteZW(Format(f_B3, "###0.00") + "kN/m", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)

        ' The text "1.2×B4=B5" places the read f_B5 after the product without checking it against
        ' f_B4, so the file must supply a consistent pair.
        WriteZW("经过计算上式右边=1.2×", False)
        WriteZW(Format(f_B4, "###0.00") + "=", False)
        WriteZW(Format(f_B5, "###0.00") + "kN/m", False)
        WriteZWL("", True)

        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' The verdict compares against the stored f_B5 rather than 1.2×f_B4 and passes only when
        ' the numerator is strictly greater.
        If f_B3 > f_B5 Then
            WriteZW("抗滑移稳定性计算满足要求！", False)
        Else
            WriteZW("抗滑移稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Writes the heave-stability check. All eleven values are read before any text, so the legend
    ''' and the result line can use values that come late in the file.
    ''' </summary>
    Private Sub Write_Stability_ZJ(ByRef nFileNum As Integer, ByRef strPath As String)
        '【二】.重力式水泥土墙制作参数的输入

        WriteZWL("", True)

        Dim f_A1 As Single
        Dim f_A2 As Single
        Dim f_A3 As Single
        Dim f_A4 As Single
        Dim f_A5 As Single
        Dim f_A6 As Single
        Dim f_A7 As Single
        Dim f_A8 As Single
        Dim f_A9 As Single
        Dim f_A10 As Single
        Dim f_A11 As Single

        ' The variable numbers do not follow file order: the friction angle f_A1 comes first, then
        ' Nq into f_A11, then f_A3 to f_A10, and the importance factor f_A2 comes last. A new
        ' value must be inserted at the matching position in this sequence.
        Input(nFileNum, f_A1)
        Input(nFileNum, f_A11)

        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)
        Input(nFileNum, f_A5)
        Input(nFileNum, f_A6)
        Input(nFileNum, f_A7)
        Input(nFileNum, f_A8)
        Input(nFileNum, f_A9)
        Input(nFileNum, f_A10)
        Input(nFileNum, f_A2)

        WriteSpace(8)

        WriteZW("坑底土的抗隆起稳定性计算公式：", False)
        WriteZWL("", True)

        WriteSpace(16)

        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_11.bmp", 100, 100, True, False)

        SetDefault()

        WriteSpace(8)

        WriteZW("其中 N", False)
        WriteDownNote("q")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)

        WriteSpace(16)

        WriteZW("N", False)
        WriteDownNote("q")
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45", False)
        WriteUpNote("o")

        ' The Nq expression is only shown: the angle is placed inside tg(45°+φ/2) and in the
        ' exponent, and the value printed after "=" is the stored f_A11.
        WriteZW("+" & Format(f_A1, "###0.00") & "/2)e", False)
        WriteUpNote("πtg" & Format(f_A1, "###0.00"))

        WriteZW("=" & Format(f_A11, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("　　 N", False)
        WriteDownNote("c")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)

        WriteSpace(16)

        WriteZW("N", False)
        WriteDownNote("c")
        ' Nc is written as (Nq-1)/tgφ using the stored Nq, and the stored f_A3 is printed as its
        ' value.
        WriteZW("=(" & Format(f_A11, "###0.00") & "-1)/", False)
        WriteZW("tg" & Format(f_A1, "###0.00"), False)
        WriteZW("=" & Format(f_A3, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)


        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("1")
        WriteZW(" —— 坑外地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(f_A4, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("　　", False)

        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("2")
        WriteZW(" —— 坑内地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(f_A10, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h —— 基坑开挖深度，取", False)
        WriteZW(Format(f_A6, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 t —— 围护墙在基坑开挖面以下的深度，取", False)
        WriteZW(Format(f_A5, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q —— 坑外地面超载，取", False)
        WriteZW(Format(f_A8, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZW(" —— 侧壁重要性系数，取", False)
        WriteZW(Format(f_A2, "###0.00") & "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("z")
        WriteZW(" —— 围护墙底段土体隆起抗力分项系数，取2.0。", False)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("L")
        ' Writes KL=(γ2·t·Nq + f_A7·Nc)/(γ1·(t+h) + q)=f_A9, with f_A10, f_A5, f_A11, f_A7, f_A3,
        ' f_A4 and f_A8 in those positions.
        WriteZW("=(" & Format(f_A10, "###0.00") & "×", False)
        WriteZW(Format(f_A5, "###0.00") & "×", False)
        WriteZW(Format(f_A11, "###0.00") & "+", False)
        WriteZW(Format(f_A7, "###0.00") & "×", False)
        WriteZW(Format(f_A3, "###0.00") & ")/(", False)
        WriteZW(Format(f_A4, "###0.00") & "×", False)
        ' The term t+h is the one sum calculated in this routine. With t = 5.00 and h = 6.00 it
        ' prints "11.00".
        WriteZW(Format(f_A5 + f_A6, "###0.00") & "+", False)
        WriteZW(Format(f_A8, "###0.00") & ")=", False)
        WriteZW(Format(f_A9, "###0.00"), False)

        WriteZWL("", True)

        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' Passes when KL strictly exceeds 2 times the importance factor, where 2 matches the
        ' factor 2.0 stated in the legend. With f_A2 = 1.0 the limit is 2.0, so 2.50 passes and
        ' 2.00 fails.
        If f_A9 > (2 * f_A2) Then
            WriteZW("抗隆起稳定性计算满足要求！", False)
        Else
            WriteZW("抗隆起稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Uses the same read order and KL layout as Write_Stability_ZJ, but with a different formula
    ''' image, the subscripts m1, m2, ld, q0 and Khe, and a lower threshold.
    ''' </summary>
    Private Sub Write_Stability_ZJ_JGJ2012(ByRef nFileNum As Integer, ByRef strPath As String)
        '【二】.重力式水泥土墙制作参数的输入

        WriteZWL("", True)

        Dim f_A1 As Single
        Dim f_A2 As Single
        Dim f_A3 As Single
        Dim f_A4 As Single
        Dim f_A5 As Single
        Dim f_A6 As Single
        Dim f_A7 As Single
        Dim f_A8 As Single
        Dim f_A9 As Single
        Dim f_A10 As Single
        Dim f_A11 As Single

        Input(nFileNum, f_A1)
        Input(nFileNum, f_A11)

        Input(nFileNum, f_A3)
        Input(nFileNum, f_A4)
        Input(nFileNum, f_A5)
        Input(nFileNum, f_A6)
        Input(nFileNum, f_A7)
        Input(nFileNum, f_A8)
        Input(nFileNum, f_A9)
        Input(nFileNum, f_A10)
        Input(nFileNum, f_A2)

        WriteSpace(8)

        WriteZW("坑底土的抗隆起稳定性计算公式：", False)
        WriteZWL("", True)

        WriteSpace(16)

        ' Shows the heave formula image for this variant.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\JGJ2012_4.2.4.bmp", 100, 100, True, False)

        SetDefault()

        WriteSpace(8)

        WriteZW("其中 N", False)
        WriteDownNote("q")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)

        WriteSpace(16)

        WriteZW("N", False)
        WriteDownNote("q")
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45", False)
        WriteUpNote("o")

        WriteZW("+" & Format(f_A1, "###0.00") & "/2)e", False)
        WriteUpNote("πtg" & Format(f_A1, "###0.00"))

        WriteZW("=" & Format(f_A11, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("　　 N", False)
        WriteDownNote("c")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)

        WriteSpace(16)

        WriteZW("N", False)
        WriteDownNote("c")
        WriteZW("=(" & Format(f_A11, "###0.00") & "-1)/", False)
        WriteZW("tg" & Format(f_A1, "###0.00"), False)
        WriteZW("=" & Format(f_A3, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("m1")
        WriteZW(" —— 坑外地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(f_A4, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("　　", False)

        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("m2")
        WriteZW(" —— 坑内地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(f_A10, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h —— 基坑开挖深度，取", False)
        WriteZW(Format(f_A6, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ld —— 围护墙在基坑开挖面以下的深度，取", False)
        WriteZW(Format(f_A5, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q0 —— 坑外地面超载，取", False)
        WriteZW(Format(f_A8, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        ' The legend names Kd without a value; the number actually used is the 1.6 in the verdict
        ' below.
        WriteSpace(8)
        WriteZW("　　K", False)
        WriteDownNote("d")
        WriteZW(" —— 围护墙底段土体隆起抗力安全系数。", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("he")
        WriteZW("=(" & Format(f_A10, "###0.00") & "×", False)
        WriteZW(Format(f_A5, "###0.00") & "×", False)
        WriteZW(Format(f_A11, "###0.00") & "+", False)
        WriteZW(Format(f_A7, "###0.00") & "×", False)
        WriteZW(Format(f_A3, "###0.00") & ")/(", False)
        WriteZW(Format(f_A4, "###0.00") & "×", False)
        WriteZW(Format(f_A5 + f_A6, "###0.00") & "+", False)
        WriteZW(Format(f_A8, "###0.00") & ")=", False)
        WriteZW(Format(f_A9, "###0.00"), False)

        WriteZWL("", True)

        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' Passes when Khe strictly exceeds 1.6 times f_A2. With f_A2 = 1.1 the limit is 1.76, so
        ' 1.80 passes and 1.76 fails.
        If f_A9 > (1.6 * f_A2) Then
            WriteZW("抗隆起稳定性计算满足要求！", False)
        Else
            WriteZW("抗隆起稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Writes the maximum and minimum stress in the wall section. Both stresses use the same inputs
    ''' and differ only in the sign of the M/W term.
    ''' </summary>
    Private Sub Write_JieMian_ZJ(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)

        Dim f_A1 As Single
        Dim f_A2 As Single
        Dim f_A3 As Single
        Dim f_A4 As Single
        Dim f_A5 As Single
        Dim f_A6 As Single
        Dim f_A7 As Single
        Dim f_A8 As Single


        ' File order is unit weight (f_A3), depth z (f_A2), surcharge q (f_A7), wall width (f_A1),
        ' section modulus W (f_A6), moment M (f_A5), maximum stress (f_A4) and minimum stress
        ' (f_A8).
        Input(nFileNum, f_A3)
        Input(nFileNum, f_A2)
        Input(nFileNum, f_A7)
        Input(nFileNum, f_A1)
        Input(nFileNum, f_A6)
        Input(nFileNum, f_A5)
        Input(nFileNum, f_A4)
        Input(nFileNum, f_A8)


        WriteSpace(8)

        WriteZW("1.墙截面最大应力计算:", False)
        WriteZWL("", True)

        WriteSpace(16)


        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_9.bmp", 100, 100, True, False)

        SetDefault()

        WriteSpace(8)

        WriteZW("其中 ", False)

        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW(" —— 水泥土墙截面最大应力(kPa)；", False)
        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("　　 z —— 计算点在地表以下的深度，取最大弯矩处，z=", False)
        WriteZW(Format(f_A2, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)

        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW(" —— 水泥土墙平均重度，取", False)
        WriteZW(Format(f_A3, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q —— 坑外地面超载，取", False)
        WriteZW(Format(f_A7, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 M —— 单位长度水泥土墙截面弯矩设计值，取最大弯矩", False)
        WriteZW(Format(f_A5, "###0.00") & "kN.m/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        ' W is shown as 1.0×b×b/6 per metre of wall, using the width twice. For b = 3.00 the
        ' stored value printed after "=" would be 1.50.
        WriteZW("　　 W —— 单位长度水泥土墙截面模量，W=1.0×", False)
        WriteZW(Format(f_A1, "###0.00") & "×", False)
        WriteZW(Format(f_A1, "###0.00") & "/6=", False)
        WriteZW(Format(f_A6, "###0.00") & "m", False)
        WriteUpNote("3")
        WriteZW("/m。", False)
        WriteZWL("", True)

        WriteZWL("", True)

        WriteSpace(8)

        WriteZW("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")

        ' Writes σmax = γ·z + q + M/W followed by the stored f_A4; the terms are shown but not
        ' summed here.
        WriteZW("=" & Format(f_A3, "###0.00") & "×", False)
        WriteZW(Format(f_A2, "###0.00") & "+", False)
        WriteZW(Format(f_A7, "###0.00") & "+", False)
        WriteZW(Format(f_A5, "###0.00") & "/", False)
        WriteZW(Format(f_A6, "###0.00") & "=", False)
        WriteZW(Format(f_A4, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        ' Dividing by 1000 converts kPa (kN/m²) to N/mm², so 850 kN/m² prints as 0.85 N/mm².
        WriteZW("=" & Format(f_A4 / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")

        WriteZW("", False)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)

        ' Only the rule σmax ≤ f0 and the meaning of f0 are written. No value of f0 is read, so
        ' this rule produces no pass/fail line.
        WriteZW("墙体截面最大应力要满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW(" ≤ f", False)
        WriteDownNote("0")
        WriteZW("", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 f", False)
        WriteDownNote("0")
        WriteZW(" —— 墙底面出土层承载力设计值(kPa)。", False)
        WriteZWL("", True)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("2.墙截面最小应力计算:", False)
        WriteZWL("", True)
        WriteSpace(16)

        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_10.bmp", 100, 100, True, False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)

        WriteZW("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")

        ' Same expression as for the maximum stress but with M/W subtracted; the result is the
        ' stored f_A8.
        WriteZW("=" & Format(f_A3, "###0.00") & "×", False)
        WriteZW(Format(f_A2, "###0.00") & "+", False)
        WriteZW(Format(f_A7, "###0.00") & "-", False)
        WriteZW(Format(f_A5, "###0.00") & "/", False)
        WriteZW(Format(f_A6, "###0.00") & "=", False)
        WriteZW(Format(f_A8, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        WriteZW("=" & Format(f_A8 / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")
        WriteZW("", False)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        WriteZW("墙体截面最小应力满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        ' The minimum-stress verdict passes only for a strictly positive value. A value of exactly
        ' 0 takes the Else branch and prints the "< 0" text.
        If f_A8 > 0 Then
            WriteZW(" > 0，满足要求!", False)
        Else
            WriteZW(" < 0，不满足要求!", False)
        End If
        WriteZW("", False)
        WriteZWL("", True)

        ' Restores default formatting after the red verdict so later sections start in normal
        ' text.
        SetDefault()
        WriteZWL("", True)

    End Sub

End Class
