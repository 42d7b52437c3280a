' Writes the cement-soil retaining wall part of a calculation report. Each of the four routines
' reads numbers that were already computed from the open sequential file nFileNum and lays them
' out as formula lines, symbol legends and pass/fail sentences through the report-writing helpers.
' Every Input call advances the same file position, so the routines must be called in the order
' the data was written, and each routine must read exactly as many values, in the same order, as
' the file holds for its section. Images are loaded from strPath & "bmp\", so strPath must already
' end with a path separator. The only arithmetic is the wall weight product and the threshold
' tests.
Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase

    '' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' 第6部分 ：水泥土
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '定义对象

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''压力计算
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Write_Press_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim i, i1, jishu As Short
        Dim zhongdu, njcj, niemocaj, gaodu, q, ka, j1, j3, j4, j5, D As Single
        Dim C1 As Single
        Dim youxiang As Boolean

        ' Section 1 first prints the P1, P2 and Z0 formula templates and a legend of their symbols
        ' as plain text; no value is read from the file until the six weighted-average rows below.
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("1.重度、内摩擦角和内聚力的加权平均值计算 [6.2.2条]", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("           P", False)
        WriteDownNote("1")
        WriteZW("=2C×tg(45-", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("/2)", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("           P", False)
        WriteDownNote("2")
        WriteZW("=2C", False)
        WriteDownNote("1")
        WriteZW("×tg(45+", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("1")
        WriteZW("/2)", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("           Z", False)
        WriteDownNote("0")
        WriteZW("=2C/[", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("×tg(45-", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("/2)]", False)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("其中 C —— 墙底以上各土层粘聚力按土层厚度的加权平均值(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 C", False)
        WriteDownNote("1")
        WriteZW(" —— 墙底至坑底各土层粘聚力按土层厚度的加权平均值(kPa)；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW(" —— 墙底以上各土层内摩擦角按土层厚度的加权平均值(°)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("1")
        WriteZW(" —— 墙底至坑底各土层内摩擦角按土层厚度的加权平均值(°)；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW(" —— 墙底以上各土层重度按土层厚度的加权平均值(kN/m", False)
        WriteUpNote("3")
        WriteZW(")；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("1")
        WriteZW(" —— 墙底至坑底各土层重度按土层厚度的加权平均值(kN/m", False)
        WriteUpNote("3")
        WriteZW(")。", False)
        WriteZWL("", True)

        WriteZWL("", True)
        ' Six rows are printed in a fixed order: C, C1, the angle, the angle with subscript 1, the
        ' unit weight, and the unit weight with subscript 1. Each row consumes a count, that many
        ' value pairs, then a denominator and a result. The file must supply them in exactly this
        ' row order.
        For i = 1 To 6
            WriteSpace(4)

            SetDefault()
            If i = 1 Then
                WriteZW(" C=(", False)
            ElseIf i = 2 Then
                WriteZW(" C", False)
                WriteDownNote("1")
                WriteZW(" =(", False)
            ElseIf i = 3 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteZW("=(", False)
            ElseIf i = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("1")
                WriteZW("=(", False)
            ElseIf i = 5 Then
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteZW("=(", False)
            ElseIf i = 6 Then
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("1")
                WriteZW("=(", False)
            End If
            SetDefault()
            ' jishu is the number of layer pairs for this row. If it is zero, no pairs are read
            ' and the row prints as "()/" followed by the denominator and result.
            Input(nFileNum, jishu)
            youxiang = False
            For i1 = 1 To jishu
                Input(nFileNum, j1)
                Input(nFileNum, j5)
                ' A layer term is printed only if the product of its two values exceeds 0.01. This
                ' drops layers with zero thickness or a zero parameter, and also any negative
                ' product. For example, the pairs (2.00, 15.00) and (0.00, 8.00) print as
                ' "2.00×15.00" only.
                If j1 * j5 > 0.01 Then
                    ' youxiang is set by the first printed term. The "+" is therefore written only
                    ' between terms, never before the first one, even when earlier pairs were
                    ' skipped.
                    If youxiang Then
                        WriteZW("+", False)
                    End If
                    youxiang = True
                    WriteZW(Format(j1, "###0.00") & "×", False)
                    WriteZW(Format(j5, "###0.00"), False)
                End If
            Next
            WriteZW(")/", False)
            ' After the terms come two more values. They are printed as the denominator and the
            ' result, for example "(2.00×15.00+3.00×10.00)/5.00=12.00". The result is read from
            ' the file, not computed here.
            Input(nFileNum, j1)
            Input(nFileNum, j5)
            WriteZW(Format(j1, "###0.00") & "=", False)
            WriteZW(Format(j5, "###0.00"), False)
            WriteZWL("", True)
        Next

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)
        '输出pi
        Input(nFileNum, j1)
        Input(nFileNum, j5)
        Input(nFileNum, C1)

        ' The P1 and P2 lines each use three values read just before them: cohesion, angle and
        ' result. The two lines differ only in the "-" or "+" inside tg(45±φ/2). Format with
        ' "###0.00" always shows two decimals, so 3.456 prints as "3.46" and 0.5 as "0.50".
        WriteSpace(8)
        WriteZW("P", False)
        WriteDownNote("1")
        WriteZW("=2×" & Format(j1, "###0.00"), False)
        WriteZW("×tg(45-" & Format(j5, "###0.00"), False)
        WriteZW("/2)", False)
        WriteZW("=" & Format(C1, "###0.00") & "kPa", False)
        WriteZWL("", True)

        Input(nFileNum, j1)
        Input(nFileNum, j5)
        Input(nFileNum, C1)

        WriteSpace(8)
        WriteZW("P", False)
        WriteDownNote("2")
        WriteZW("=2×" & Format(j1, "###0.00"), False)
        WriteZW("×tg(45+" & Format(j5, "###0.00"), False)
        WriteZW("/2)", False)
        WriteZW("=" & Format(C1, "###0.00") & "kPa", False)
        WriteZWL("", True)

        ' Z0 consumes four values: cohesion, unit weight, angle and the resulting depth in metres.
        Input(nFileNum, j1)
        Input(nFileNum, j5)
        Input(nFileNum, j3)
        Input(nFileNum, j4)

        WriteSpace(8)
        WriteZW("Z", False)
        WriteDownNote("0")

        WriteZW("=2×" & Format(j1, "###0.00"), False)
        WriteZW("/" & Format(j5, "###0.00"), False)
        WriteZW("/tg(45-" & Format(j3, "###0.00"), False)
        WriteZW("/2)", False)
        WriteZW("=" & Format(j4, "###0.00") & "m", False)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("2.墙后主动土压力计算 [6.2.2.1条]", False)
        WriteZWL("", True)
        ' Each section image is placed after the indentation. The image path is built by plain
        ' concatenation onto strPath.
        WriteSpace(16)

        '插入图片
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_12.bmp", 100, 100, True, False)

        '输出F1
        SetDefault()
        ' These four reads feed only the legend lines: the angle, the Ka value, the height and the
        ' surcharge. gaodu and q are read again at the Fa step, so the legend and the formula show
        ' separately stored values.
        Input(nFileNum, njcj)
        Input(nFileNum, niemocaj)
        Input(nFileNum, gaodu)
        Input(nFileNum, q)

        WriteSpace(8)
        WriteZW("其中 q —— 地面超载，取" + Format(q, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 H —— 水泥土围护墙的高度，取" + Format(gaodu, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 K", False)
        WriteDownNote("a")
        WriteZW(" —— 主动土压力系数，K", False)
        WriteDownNote("a")
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45-" + Format(njcj, "###0.00") & "/2)", False)
        WriteZW("=" + Format(niemocaj, "###0.00"), False)

        ' The 0.55 lower limit only adds a note after the printed value. The printed Ka is not
        ' changed, and the Ka used in the Fa line is a separate value read later.
        If niemocaj < 0.55 Then WriteZW("，小于0.55时取0.55", False)

        WriteZWL("", True)

        ' Six values feed the active force line in this order: unit weight, height, surcharge, Ka,
        ' cohesion and result. The line is printed as (γH·H/2+qH)Ka − 2cH·Ka^(1/2) + 2c·c/γ =
        ' result.
        Input(nFileNum, zhongdu)
        Input(nFileNum, gaodu)
        Input(nFileNum, q)
        Input(nFileNum, ka)
        Input(nFileNum, j4)
        Input(nFileNum, j3)
        WriteSpace(8)
        WriteZW("F", False)
        WriteDownNote("a")
        WriteZW("=(" & Format(zhongdu, "###0.00"), False)
        WriteZW("×" & Format(gaodu, "###0.00"), False)
        WriteZW("×" & Format(gaodu, "###0.00"), False)
        WriteZW("/2+" & Format(q, "###0.00"), False)
        WriteZW("×" & Format(gaodu, "###0.00"), False)
        WriteZW(")×" & Format(ka, "###0.00"), False)
        WriteZW("-2×" & Format(j4, "###0.00"), False)
        WriteZW("×" & Format(gaodu, "###0.00"), False)
        WriteZW("×" & Format(ka, "###0.00"), False)
        ' The square root of Ka is shown as a superscript "1/2" placed right after the Ka value.
        WriteUpNote("1/2")
        WriteZW("+2×" & Format(j4, "###0.00"), False)
        WriteZW("×" & Format(j4, "###0.00"), False)
        WriteZW("/" & Format(zhongdu, "###0.00"), False)
        WriteZW("=" & Format(j3, "###0.00") & "kN/m", False)

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("3.墙后被动土压力计算 [6.2.2.2条]", False)
        WriteZWL("", True)
        WriteSpace(16)

        '插入图片
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_13.bmp", 100, 100, True, False)

        '输出F2
        SetDefault()
        ' The passive legend reads three values: the angle, the Kp value and the embedment depth
        ' D. niemocaj is reused here to hold Kp.
        Input(nFileNum, njcj)
        Input(nFileNum, niemocaj)
        Input(nFileNum, D)
        WriteSpace(8)
        WriteZW("其中 D —— 水泥土围护墙插入深度，取" + Format(D, "###0.00") & "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 K", False)
        WriteDownNote("p")
        WriteZW(" —— 被动土压力系数，K", False)
        WriteDownNote("p")
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45+" + Format(njcj, "###0.00") & "/2)", False)
        WriteZW("=" + Format(niemocaj, "###0.00"), False)

        ' Like the Ka limit, the 1.82 upper limit for Kp only adds text. The value printed beside
        ' it stays as read.
        If niemocaj > 1.82 Then WriteZW("，大于1.82时取1.82", False)

        WriteZWL("", True)

        ' Five values feed the passive force line in this order: unit weight, D, Kp, cohesion and
        ' result. niemocaj is overwritten with the Kp used in the formula.
        Input(nFileNum, zhongdu)
        Input(nFileNum, D)
        Input(nFileNum, niemocaj)
        Input(nFileNum, j4)
        Input(nFileNum, j3)

        WriteSpace(8)
        WriteZW("F", False)
        WriteDownNote("p")
        WriteZW("=" & Format(zhongdu, "###0.00"), False)
        WriteZW("×" & Format(D, "###0.00"), False)
        WriteZW("×" & Format(D, "###0.00"), False)
        WriteZW("/2×" & Format(niemocaj, "###0.00"), False)
        WriteZW("+2×" & Format(j4, "###0.00"), False)
        WriteZW("×" & Format(D, "###0.00"), False)
        WriteZW("×" & Format(niemocaj, "###0.00"), False)
        WriteUpNote("1/2")
        WriteZW("=" & Format(j3, "###0.00") & "kN/m", False)

        WriteZWL("", True)
        WriteZWL("", True)

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' 水泥土墙整体抗滑稳定
    Private Sub Write_HuaDong_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        ' The sliding check reads all ten of its values before it writes anything. Keeping this
        ' count and order intact keeps the file position correct for the routines that follow.
        Dim konglongchang, niancj, zhongdu, njcj As Single
        Dim j1, j2, j3, j4, j5, kanghua As Single


        WriteZWL("", True)

        '输出
        Input(nFileNum, konglongchang)
        Input(nFileNum, zhongdu)
        Input(nFileNum, njcj)
        Input(nFileNum, niancj)
        Input(nFileNum, j2)
        Input(nFileNum, kanghua)
        Input(nFileNum, j4)
        Input(nFileNum, j5)
        Input(nFileNum, j3)
        '抗滑力
        Input(nFileNum, j1)

        '插入图片
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_14.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 W —— 水泥土墙自重，取 W=", False)
        WriteZW(Format(konglongchang, "###0.00") & "×", False)
        WriteZW(Format(zhongdu, "###0.00") & "=", False)
        ' W is the only quantity calculated in this file: konglongchang multiplied by the mean
        ' unit weight. For example, 4.50 × 18.00 prints as "4.50×18.00=81.00kN/m".
        WriteZW(Format(konglongchang * zhongdu, "###0.00") & "kN/m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 B", False)
        WriteZW(" —— 墙宽，取 B=", False)
        WriteZW(Format(j2, "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW(" —— 水泥土墙平均重度，取", False)
        WriteZW(Format(zhongdu, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("0")
        WriteZW(" —— 墙底土层内摩擦角，取", False)
        WriteZW(Format(njcj, "###0.00") & "°；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 C", False)
        WriteDownNote("0")
        WriteZW(" —— 墙底土层粘聚力，取", False)
        WriteZW(Format(niancj, "###0.00") & "kPa；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 K", False)
        WriteDownNote("HL")
        WriteZW(" —— 墙底抗滑安全系数。", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("墙体的抗滑力为", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("F=", False)
        ' The resisting force is shown as W·tgφ0 + c0·B + kanghua, using the W product from above.
        ' The total j1 is the value read from the file.
        WriteZW(Format(konglongchang * zhongdu, "###0.00") & "×tg", False)
        WriteZW(Format(njcj, "###0.00"), False)
        WriteUpNote("o")
        WriteZW("+" + Format(niancj, "###0.00") & "×", False)
        WriteZW(Format(j2, "###0.00") + "+", False)
        WriteZW(Format(kanghua, "###0.00") + "=", False)
        WriteZW(Format(j1, "###0.00") & "kN/m", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("抗滑安全系数为", False)
        WriteZWL("", True)
        '输出Khl

        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("HL")
        WriteZW("=", False)
        ' K_HL is shown as the resisting force divided by j5. The quotient is not recalculated;
        ' j3, as read, is printed as the result.
        WriteZW(Format(j1, "###0.00") & "/", False)
        WriteZW(Format(j5, "###0.00") + "=", False)
        WriteZW(Format(j3, "###0.00"), False)
        WriteZWL("", True)

        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(8)
        ' The comparison is strict, so a factor of exactly 1.20 gets the "not satisfied" message,
        ' while 1.25 passes. The verdict is written between SetRed_Color and SetDefault.
        If j3 > 1.2 Then
            WriteZW("抗滑安全系数大于1.2，满足要求！", False)
        Else
            WriteZW("抗滑安全系数小于1.2，不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' 抗倾覆总体计算
    Private Sub Write_QingFu_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        ' The overturning check reads a single value, the overturning safety factor. It is printed
        ' after the formula image.
        Dim j1 As Single

        WriteZWL("", True)
        '输出
        Input(nFileNum, j1)

        WriteSpace(8)
        WriteZW("水泥土围护结构墙体绕前趾A点的抗倾覆安全计算公式：", False)
        WriteZWL("", True)
        WriteSpace(16)

        '插入图片
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_15.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 K", False)
        WriteDownNote("Q")
        WriteZW(" —— 抗倾覆安全系数，计算得到 K", False)
        WriteDownNote("Q")
        WriteZW("=" & Format(j1, "###0.00") + "。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        SetRed_Color()
        WriteSpace(8)
        ' The comparison is strict here too: exactly 1.10 falls into the failing message.
        If j1 > 1.1 Then
            WriteZW("抗倾覆安全系数大于1.1，满足要求！", False)
        Else
            WriteZW("抗倾覆安全系数小于1.1，不满足要求！", False)
        End If

        WriteZWL("", True)
        SetDefault()

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' 固化土截面计算
    Private Sub Write_JieMian_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        ' The grid-section check reads five values in this order: the cell perimeter U, the
        ' cohesion c, the unit weight Y, and the two allowed cell areas.
        Dim j1, j2, j3, j4 As Single

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("水泥土墙截面呈格栅状布置时，每个格内的土体面积应满足下式", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("          K", False)
        WriteDownNote("f")
        WriteZW("×F/U ≤ c/Y", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("其中 F ——  每个格内的土体面积(m", False)
        WriteUpNote("2")
        WriteZW(")；", False)
        WriteZWL("", True)

        '输出
        Input(nFileNum, j4)
        ' j4 first holds U, the perimeter measured d/4 inside the centre lines. It is printed
        ' here, before j4 is reused at the end.
        WriteSpace(8)
        WriteZW("　　 U —— 每个格子周长(m),其平行于格仓内侧搅拌体的连心线，往格仓内各距", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　　　　　连心线桩径d/4围成的格子周长，U=" + Format(j4, "###0.00") + "m；", False)
        WriteZWL("", True)

        '输出
        Input(nFileNum, j1)
        WriteSpace(8)
        WriteZW("　　 c —— 格子内土体直剪固结快剪粘聚力强度指标，取加权平均 c=", False)
        WriteZW(Format(j1, "###0.00") + "kPa；", False)
        WriteZWL("", True)

        '输出
        Input(nFileNum, j2)
        WriteSpace(8)
        WriteZW("　　 Y —— 格子内土体的平均重度，取加权平均 Y=", False)
        WriteZW(Format(j2, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 K", False)
        WriteDownNote("f")
        WriteZW(" —— 安全系数，对砂土和砂质粉土取1.0，粘土取2.0。", False)
        WriteZWL("", True)

        ' The last two values are the allowed cell areas for sand or sandy silt (factor 1.0) and
        ' for clay (factor 2.0). Reading into j4 replaces the perimeter read earlier.
        Input(nFileNum, j3)
        Input(nFileNum, j4)
        WriteZWL("", True)

        ' The two area limits are written between SetRed_Color and SetDefault. A blank line
        ' follows to separate them from the next section.
        SetRed_Color()
        WriteSpace(8)
        WriteZW("经过计算得到,对砂土和砂质粉土 F≤" + Format(j3, "###0.00") + "m", False)
        WriteUpNote("2")
        WriteZW("，对粘土 F≤" + Format(j4, "###0.00") + "m", False)
        WriteUpNote("2")
        WriteZW("。", False)
        WriteZWL("", True)
        SetDefault()
        WriteZWL("", True)

    End Sub

End Class
