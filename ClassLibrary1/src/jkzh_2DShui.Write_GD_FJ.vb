' Writes the calculation-sheet sections for a cement-soil gravity retaining wall: section normal
' stress, piping, base bearing capacity, overturning, sliding, and base eccentricity and pressure.
' Each routine reads its numbers in a fixed order from the already-open sequential file nFileNum,
' and mostly echoes them into the text. The only things computed here are a unit conversion, the
' wall weight and its moment, and the pass/fail comparisons. Text goes out through the inherited
' writer helpers: WriteDownNote and WriteUpNote for subscripts and superscripts,
' PowerBmp.InsertLaDing for symbols, and Pow_InsertBmpFile for formula images. The count and order
' of Input calls in each routine must match the record layout exactly, because one extra or
' missing read shifts every later value.
Imports System.Math
Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase


    ''' <summary>
    ''' Reads ten values and prints the normal-stress check: unit weight, height Z, surcharge q,
    ''' width, Iy, X1, X2, My, and the maximum and minimum stresses. The stresses are not
    ''' recomputed; the printed expressions only place the inputs next to the stored results.
    ''' </summary>
    Private Sub Write_JieForce_GD(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)

        Dim fGama As Single, fZ As Single, fq As Single, fA As Single, fIy As Single
        Dim fMy As Single, fMax As Single, fMin As Single, fX1 As Single, fX2 As Single
        ' These Input calls fix the record layout. For example, fX2 comes after fX1 and fMy after
        ' both, so reordering the lines changes which value each variable receives.
        Input(nFileNum, fGama)
        Input(nFileNum, fZ)
        Input(nFileNum, fq)
        Input(nFileNum, fA)
        Input(nFileNum, fIy)
        Input(nFileNum, fX1)
        Input(nFileNum, fX2)
        Input(nFileNum, fMy)
        Input(nFileNum, fMax)
        Input(nFileNum, fMin)
        '水泥土挡土结构的正应力计算:
        WriteSpace(8)
        WriteZW("水泥土挡土结构的正应力计算:", False)
        WriteZWL("", True)

        WriteSpace(16)
        ' The image path is built by plain concatenation with "bmp\", so strPath must already end
        ' with a path separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_17.bmp", 100, 100, True, False)
        SetDefault()
        WriteSpace(8)
        WriteZW("其中 ", False)
        ' InsertLaDing draws the symbol chosen by its index, and the subscript follows it. The
        ' same index is paired with "max" here and with "min" below.
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW(" —— 水泥土墙截面最大应力(kPa)；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW(" —— 水泥土墙截面最小应力(kPa)；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 Z —— 计算截面以上的水泥土墙高度，取最大弯矩处Z=", False)
        WriteZW(Format(fZ, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW(" —— 水泥土墙平均重度，取", False)
        WriteZW(Format(fGama, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q —— 坑外地面超载，取", False)
        WriteZW(Format(fq, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 M", False)
        WriteDownNote("y")

        WriteZW(" —— 水泥土墙截面对y轴[平行基坑边线]弯矩设计值，取最大弯矩", False)
        WriteZW(Format(fMy, "###0.00") & "kN.m/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 I", False)
        WriteDownNote("y")
        WriteZW(" —— 单位长度水泥土墙截面对y轴惯性矩，I=", False)
        ' The moment of inertia per unit length is shown as width cubed over 12, using fA three
        ' times, but the answer printed is the stored fIy. For example, fA=1.20 shows
        ' 1.20×1.20×1.20/12 next to fIy, whose true value is 0.144 and prints as 0.14.
        WriteZW(Format(fA, "###0.00") & "×", False)
        WriteZW(Format(fA, "###0.00") & "×", False)
        WriteZW(Format(fA, "###0.00") & "/12=", False)
        WriteZW(Format(fIy, "###0.00") & "m", False)
        WriteUpNote("4")
        WriteZW("/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 X", False)
        WriteDownNote("1")
        WriteZW("、X", False)
        WriteDownNote("2")
        WriteZW(" —— 水泥土墙计算截面处的截面形心至最大最小应力点的距离，取", False)
        ' Only fX1 is shown as half the width here; fX2 is shown in the minimum-stress expression
        ' further down.
        WriteZW(Format(fA, "###0.00") & "/2=", False)
        WriteZW(Format(fX1, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q", False)
        WriteDownNote("u")
        WriteZW(" —— 水泥土在开挖龄期时的无侧限抗压强度标准值(kPa)。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("=" & Format(fGama, "###0.00") & "×", False)
        WriteZW(Format(fZ, "###0.00") & "+", False)
        WriteZW(Format(fq, "###0.00") & "+", False)
        WriteZW(Format(fMy, "###0.00") & "×", False)
        WriteZW(Format(fX1, "###0.00") & "/", False)
        WriteZW(Format(fIy, "###0.00") & "=", False)
        WriteZW(Format(fMax, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        ' Converts kN/m² to N/mm² by dividing by 1000, since 1 kN/m² equals 0.001 N/mm². For
        ' example, fMax=250 prints 250.00kN/m²=0.25N/mm².
        WriteZW("=" & Format(fMax / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")
        WriteZW("", False)
        WriteZWL("", True)

        ' The requirement line is shown in red, and SetDefault restores normal formatting before
        ' the next paragraph.
        SetRed_Color()
        WriteSpace(8)
        WriteZW("墙体截面最大应力要满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW(" ≤ q", False)
        WriteDownNote("u")
        WriteZW("/2", False)
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("=" & Format(fGama, "###0.00") & "×", False)
        WriteZW(Format(fZ, "###0.00") & "+", False)
        ' The minimum-stress expression subtracts the moment term, mirroring the plus sign in the
        ' maximum one, and uses fX2 instead of fX1.
        WriteZW(Format(fq, "###0.00") & "-", False)
        WriteZW(Format(fMy, "###0.00") & "×", False)
        WriteZW(Format(fX2, "###0.00") & "/", False)
        WriteZW(Format(fIy, "###0.00") & "=", False)
        WriteZW(Format(fMin, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        WriteZW("=" & Format(fMin / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")
        WriteZW("", False)
        WriteZWL("", True)


        SetRed_Color()
        WriteSpace(8)
        WriteZW("墙体截面最小应力满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        ' Only a strictly positive minimum stress passes. Zero or a negative value gets the
        ' failure text with "< 0", so fMin=0 is printed as failing.
        If fMin > 0 Then
            WriteZW(" > 0，满足要求!", False)
        Else
            WriteZW(" < 0，不满足要求!", False)
        End If
        WriteZW("", False)
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub
    ''' <summary>
    ''' Reads six values: the importance factor, the effective unit weight, the water distance h',
    ''' the embedment depth D, and the already evaluated left and right sides of the piping
    ''' inequality.
    ''' </summary>
    Private Sub Write_GuanYong_GD(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)
        Dim fr0 As Single, fGama As Single, fh As Single, fD As Single, fW As Single, fy As Single
        Input(nFileNum, fr0)
        Input(nFileNum, fGama)
        Input(nFileNum, fh)
        Input(nFileNum, fD)
        Input(nFileNum, fW)
        Input(nFileNum, fy)
        '当基坑底为饱和砂层时，应进行抗管涌计算
        WriteSpace(8)
        WriteZW("当基坑底为饱和砂层时，应进行抗管涌计算，抗管涌计算公式", False)
        WriteZWL("", True)

        WriteSpace(16)
        WriteZW("1.5", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZW("h", False)
        WriteUpNote("'")
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("w")
        WriteZW(" ≤ (h", False)
        WriteUpNote("'")
        WriteZW("+2D)/", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteUpNote("'")
        WriteZW("", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("其中 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZW(" —— 工程重要性系数，取", False)
        WriteZW(Format(fr0, "###0.00") & "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteUpNote("'")
        WriteZW(" —— 土的有效重度，取", False)
        WriteZW(Format(fGama, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("w")
        ' The unit weight of water is fixed text at 10 kN/m³; it is not read from the file.
        WriteZW(" —— 地下水的重度，取10kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h", False)
        WriteUpNote("'")
        WriteZW(" —— 地下水至基坑底的距离，取", False)
        WriteZW(Format(fh, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 D —— 水泥土墙的入土深度，取", False)
        WriteZW(Format(fD, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        WriteZW("经过计算得到不等式左边为", False)
        WriteZW(Format(fW, "###0.00") & "；", False)
        WriteZW("右边为", False)
        WriteZW(Format(fy, "###0.00") & "；", False)
        ' Passing requires fW to be strictly below fy, so equal sides print the failure message
        ' even though the displayed formula uses ≤. For example, 12.00 against 12.50 passes, and
        ' 12.50 against 12.50 fails.
        If fW < fy Then
            WriteZW("满足要求!", False)
        Else
            WriteZW("不满足要求!", False)
        End If
        WriteZW("", False)
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

    End Sub
    ''' <summary>
    ''' Reads four values: the wall height H0, the minimum bearing values from formulas 6.2.9-1 and
    ''' 6.2.9-2, and the left side of 6.2.9-3.
    ''' </summary>
    Private Sub Write_EarthForce_GD(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)
        Dim fH0 As Single, fKF1 As Single, fKF2 As Single, fP As Single
        Input(nFileNum, fH0)
        Input(nFileNum, fKF1)
        Input(nFileNum, fKF2)
        Input(nFileNum, fP)

        WriteSpace(8)
        WriteZW("水泥土挡土结构基底的地基承载力计算:", False)
        WriteZWL("", True)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_18.bmp", 100, 100, True, False)
        SetDefault()
        WriteSpace(8)
        WriteZW("其中 H", False)
        WriteDownNote("0")
        WriteZW(" —— 水泥土墙高度，取" & Format(fH0, "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 f", False)
        WriteDownNote("k")
        WriteZW(" —— 地基承载力标准值(kN/m", False)
        WriteUpNote("2")
        WriteZW(")。", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' The first two checks have no pass/fail branch; they only state the lower bound that the
        ' characteristic bearing value must exceed.
        WriteZW("由6.2.9-1式地基承载力标准值要满足f", False)
        WriteDownNote("k")
        WriteZW(" > " & Format(fKF1, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        WriteZW("!", False)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        WriteZW("由6.2.9-2式地基承载力标准值要满足f", False)
        WriteDownNote("k")
        WriteZW(" > " & Format(fKF2, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        WriteZW("!", False)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        WriteZW("由6.2.9-3式不等式左边为", False)
        WriteZW(Format(fP, "###0.00") & "kN/m", False)
        WriteUpNote("2")
        ' This follows the same strict rule as the stress check: fP must be above zero, so exactly
        ' 0 is reported as failing.
        If fP > 0 Then
            WriteZW(" > 0，满足要求!", False)
        Else
            WriteZW(" < 0，不满足要求!", False)
        End If
        WriteZW("", False)
        WriteZWL("", True)

        SetDefault()
        WriteZWL("", True)

        WriteSpace(8)
        ' The closing note about soft underlying layers is fixed text split over two lines, and it
        ' is printed whatever the inputs are.
        WriteZW("当地基受力层范围内有软弱下卧层时，应按国家标准《建筑地基基础", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("设计规定》，验算软弱下卧层的地基承载力！", False)
        WriteZWL("", True)
        WriteZWL("", True)


    End Sub
    ''' <summary>
    ''' Overturning check. It reads eleven values in three groups and reuses the same variables, so
    ''' each variable's meaning changes from group to group.
    ''' </summary>
    Private Sub Write_QingFu_FJ(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)
        Dim fMa As Single, fMp As Single, fW As Single, fy As Single, fB As Single
        ' First group: the active moment, the passive moment, two factors whose product is printed
        ' as the wall weight W, and the width B.
        Input(nFileNum, fMa)
        Input(nFileNum, fMp)
        Input(nFileNum, fW)
        Input(nFileNum, fy)
        Input(nFileNum, fB)
        WriteSpace(8)
        WriteZW("水泥土挡墙抗倾覆稳定计算应满足：", False)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_20.bmp", 100, 100, True, False)
        SetDefault()
        WriteSpace(8)
        WriteZW("其中 M", False)
        WriteDownNote("a")
        WriteZW(" —— 主动土压力和水压力绕前墙趾点的力矩和，取", False)
        WriteZW(Format(fMa, "###0.00") & "kN.m/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 M", False)
        WriteDownNote("p")
        WriteZW(" —— 被动土压力和水压力绕前墙趾点的力矩和，取", False)
        WriteZW(Format(fMp, "###0.00") & "kN.m/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 W", False)
        WriteZW(" —— 墙体重量，取 W=", False)
        WriteZW(Format(fW, "###0.00") & "×", False)
        WriteZW(Format(fy, "###0.00") & "=", False)
        ' The wall weight is computed here rather than read. For example, fW=4.00 and fy=19.00
        ' give W=76.00 kN/m.
        WriteZW(Format(fW * fy, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 B", False)
        WriteZW(" —— 墙体宽度，取 B=", False)
        WriteZW(Format(fB, "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到 M", False)
        WriteDownNote("w")
        WriteZW("=" & Format(fW * fy, "###0.00") & "×", False)
        WriteZW(Format(fB, "###0.00") & "/2=", False)
        ' This is the moment of the weight, W×B/2. With W=76.00 and B=3.00 it prints 114.00.
        WriteZW(Format((fW * fy * fB) / 2, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        ' The second read reuses fMa to hold M_T, so the first group's active moment is lost after
        ' this line.
        Input(nFileNum, fMa)
        WriteSpace(8)
        WriteZW("经过计算得到 M", False)
        WriteDownNote("T")
        WriteZW("=" & Format(fMa, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        ' The third group overwrites all five variables with the terms of the K_q expression. fy
        ' becomes the divisor and fB the resulting factor, so from here on fB is no longer the
        ' wall width.
        Input(nFileNum, fMa)
        Input(nFileNum, fMp)
        Input(nFileNum, fW)
        Input(nFileNum, fy)
        Input(nFileNum, fB)

        WriteSpace(8)
        WriteZW("经过计算得到 K", False)
        WriteDownNote("q")
        WriteZW("=(" & Format(fMa, "###0.00"), False)
        WriteZW("+" & Format(fMp, "###0.00"), False)
        WriteZW("+" & Format(fW, "###0.00"), False)
        WriteZW(")/" & Format(fy, "###0.00"), False)
        WriteZW("=" & Format(fB, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' The wall counts as stable only when the factor is strictly greater than 1.0. For
        ' example, 1.35 passes and exactly 1.00 fails.
        If fB > 1.0# Then
            WriteZW("抗倾覆稳定性计算满足要求！", False)
        Else
            WriteZW("抗倾覆稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()

    End Sub
    ''' <summary>
    ''' Sliding check. It inserts the formula image first, then reads four values for the symbol
    ''' list and eight more for the factor line.
    ''' </summary>
    Private Sub Write_HuaDong_FJ(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("水泥土挡墙抗滑移稳定计算应满足：", False)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_21.bmp", 100, 100, True, False)
        SetDefault()

        Dim fEa As Single, fEp As Single, fFh As Single, fC As Single
        Input(nFileNum, fEa)
        Input(nFileNum, fEp)
        Input(nFileNum, fFh)
        Input(nFileNum, fC)

        WriteSpace(8)
        WriteZW("其中 E", False)

        WriteDownNote("a")
        WriteZW(" —— 主动土压力合力，取", False)
        WriteZW(Format(fEa, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("p")
        WriteZW(" —— 被动土压力合力，取", False)
        WriteZW(Format(fEp, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("0")
        WriteZW(" —— 墙底处土层的固结快剪内摩擦角标准值，取", False)
        ' The friction angle and the cohesion are formatted with one decimal, unlike the
        ' two-decimal format used elsewhere.
        WriteZW(Format(fFh, "###0.0") & "°；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 c", False)
        WriteDownNote("0")
        WriteZW(" —— 墙底处土层的固结快剪粘聚力标准值，取", False)
        WriteZW(Format(fC, "###0.0") & "kPa", False)
        WriteZWL("", True)

        Dim fW As Single, fR0 As Single, fD As Single, fGama As Single
        ' The first four values are read again, so the record holds them twice. fGama ends up
        ' holding the computed sliding factor, not a unit weight.
        Input(nFileNum, fEa)
        Input(nFileNum, fEp)
        Input(nFileNum, fFh)
        Input(nFileNum, fC)
        Input(nFileNum, fW)
        Input(nFileNum, fR0)
        Input(nFileNum, fD)
        Input(nFileNum, fGama)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算 K", False)
        WriteDownNote("h")
        ' The expression is assembled as text from the eight values in the order they were read.
        ' The "tg" term only prints fFh in degrees; no trigonometry is evaluated here.
        WriteZW("=(" & Format(fEa, "###0.00") & "+(", False)
        WriteZW(Format(fEp, "###0.00") & "×tg", False)
        WriteZW(Format(fFh, "###0.00") & "+", False)
        WriteZW(Format(fC, "###0.00") & ")×", False)
        WriteZW(Format(fW, "###0.00") & "+", False)
        WriteZW(Format(fR0, "###0.00") & ")/", False)
        WriteZW(Format(fD, "###0.00") & "=", False)
        WriteZW(Format(fGama, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' As for overturning, the factor must be strictly greater than 1.0 to pass.
        If fGama > 1.0# Then
            WriteZW("抗滑移稳定性计算满足要求！", False)
        Else
            WriteZW("抗滑移稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()

    End Sub
    ''' <summary>
    ''' Base eccentricity and pressure. It shows two formula images, reads six values for N and e,
    ''' then reads five more for the base pressures.
    ''' </summary>
    Private Sub Write_WallForce_FJ(ByRef nFileNum As Integer, ByRef strPath As String)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("基底合力偏心距计算", False)
        WriteZWL("", True)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_24.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("基底应力计算", False)
        WriteZWL("", True)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_25.bmp", 100, 100, True, False)
        SetDefault()

        Dim fB As Single, fy As Single, fH As Single, fW As Single, fN As Single, fe As Single
        Input(nFileNum, fB)
        Input(nFileNum, fy)
        Input(nFileNum, fH)
        Input(nFileNum, fW)
        Input(nFileNum, fN)
        Input(nFileNum, fe)
        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' N is printed as fB×fy+fW=fN, and e as fB×fy×fH/2/fN=fe. Only the stored fN and fe appear
        ' as answers; neither is recomputed.
        WriteZW("合力N=", False)
        WriteZW(Format(fB, "###0.00") & "×", False)
        WriteZW(Format(fy, "###0.00") & "+", False)
        WriteZW(Format(fW, "###0.00") & "=", False)
        WriteZW(Format(fN, "###0.00") & "kN/m", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　e=", False)
        WriteZW(Format(fB, "###0.00") & "×", False)
        WriteZW(Format(fy, "###0.00") & "×", False)
        WriteZW(Format(fH, "###0.00") & "/2/", False)
        WriteZW(Format(fN, "###0.00") & "=", False)
        WriteZW(Format(fe, "###0.00") & "m", False)
        WriteZWL("", True)

        ' The second read overwrites fB, fy, fH, fN and fe, while fW keeps its first value. In the
        ' printed pressure formulas, fB takes the place of N, fH the base width, and fy the
        ' eccentricity.
        Input(nFileNum, fB)
        Input(nFileNum, fy)
        Input(nFileNum, fH)
        Input(nFileNum, fN)
        Input(nFileNum, fe)

        ' Both reads happen before this test, so the file position is the same on either branch.
        ' The limit is fH/6: for example, fH=3.00 gives 0.50, so fy=0.40 prints the P1/P2 pair and
        ' fy=0.60 prints Pmax.
        If fy <= fH / 6 Then

            WriteSpace(8)
            WriteZW("　　P", False)
            WriteDownNote("1")
            WriteZW("=" & Format(fB, "###0.00"), False)
            WriteZW("/" & Format(fH, "###0.00"), False)
            WriteZW("×(1+6×" & Format(fy, "###0.00"), False)
            WriteZW("/" & Format(fH, "###0.00"), False)
            WriteZW(")=" & Format(fN, "###0.00") & "kPa", False)
            WriteZWL("", True)

            WriteSpace(8)
            WriteZW("　　P", False)
            WriteDownNote("2")
            WriteZW("=" & Format(fB, "###0.00"), False)
            WriteZW("/" & Format(fH, "###0.00"), False)
            WriteZW("×(1-6×" & Format(fy, "###0.00"), False)
            WriteZW("/" & Format(fH, "###0.00"), False)
            ' Here fe, taken from the second read, is printed as the result P2.
            WriteZW(")=" & Format(fe, "###0.00") & "kPa", False)
            WriteZWL("", True)

        Else

            WriteSpace(8)
            WriteZW("　　P", False)
            WriteDownNote("max")
            ' In the other branch only Pmax = 2N/(3(B/2−e)) is printed, with fN as its value; fe
            ' is not shown.
            WriteZW("=2×" & Format(fB, "###0.00"), False)
            WriteZW("/(3×(" & Format(fH, "###0.00"), False)
            WriteZW("/2-" & Format(fy, "###0.00"), False)
            WriteZW("))=" & Format(fN, "###0.00") & "kPa", False)
            WriteZWL("", True)

        End If

    End Sub


End Class
