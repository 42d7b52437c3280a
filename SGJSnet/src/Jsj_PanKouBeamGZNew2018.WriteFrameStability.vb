Imports GarlaVik
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK


    ''' <summary>
    ''' Writes the overall anti-overturning check for the beam support frame by reading stored
    ''' results from the open sequential file nFileNum and printing them into
    ''' frmTestMyControl.MyRechTxt1. Every value shown comes from the file; nothing is recalculated
    ''' here. The order and number of Input calls must match the record layout exactly, or every
    ''' later value lands in the wrong variable.
    ''' </summary>
    Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        ' These locals are reused as positional slots from one block to the next, and in most
        ' blocks the name does not describe the value. Find each value's meaning from where it is
        ' printed in the formula.
        Dim fanqingQL As Single, B_height As Single
        Dim B_Length As Single, B_Width As Single
        Dim G1qzl As Single, G2qzl As Single, G3qzl As Single
        Dim G1k As Single
        Dim gblnt As Integer
        Dim strTmp As String = ""

        ' The first record is a text item that is read but never printed. It still has to be
        ' consumed so that the numeric values after it line up.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            ' Both branches read the same 43 numbers in the same order after the text record, so
            ' the file position after this method does not depend on blnWind. Only the wind branch
            ' prints the calculation.
            If blnWind = 1 Then
                .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
                .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                .InsertLineString("", False)

                ' The first block holds four values, and the last one (B_Width) is the result
                ' printed after the "=". Each later block grows by one value, and its last value
                ' is always the printed result.
                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' "###0.000" always shows at least one integer digit and three decimals, so 0.5
                ' prints as "0.500" and 1234.5678 prints as "1234.568".
                WriteS_U_D("     M&G1& = 0.9×" & Format(fanqingQL, "###0.000") & "/" & Format(B_height, "###0.000") & "×" & Format(B_Length, "###0.000") & "×" & Format(B_Length, "###0.000") & "/2 = " & Format(B_Width, "###0.000") & "kN.m", True, False)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G2& = 0.9×" & Format(fanqingQL, "###0.000") & "×" & Format(B_height, "###0.000") & "×" & Format(B_Length, "###0.000") & "×" & Format(B_Width, "###0.000") & "/2 = " & Format(G1qzl, "###0.000") & "kN.m", True, False)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G3& = 0.9×" & Format(fanqingQL, "###0.000") & "×" & Format(B_height, "###0.000") & "×" & Format(B_Length, "###0.000") & "×" & Format(B_Width, "###0.000") & "×" & Format(G1qzl, "###0.000") & "/2 = " & Format(G2qzl, "###0.000") & "kN.m", True, False)

                ' The wind block holds seven values. fanqingQL is printed as the w_k result and
                ' B_height, B_Length and B_Width as its factors. G3qzl is the M_w result.
                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, G3qzl)


                .InsertLineString("风荷载产生的倾覆力矩：", False)
                WriteS_U_D("     w&k& = " & Format(B_height, "###0.000") & "×" & Format(B_Length, "###0.000") & "×" & Format(B_Width, "###0.000") & " = " & Format(fanqingQL, "###0.000") & "kN/m2", True, False)
                ' gfLiveL_XiShu is a class-level coefficient that is not read from the file, and
                ' "###0.00" prints it with two decimals, so 1.4 shows as "1.40".
                WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fanqingQL, "###0.000") & "×" & Format(G1qzl, "###0.000") & "×" & Format(G2qzl, "###0.000") & _
                "#2# / 2  = " & Format(G3qzl, "###0.000") & "kN.m", True, False)


                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, G3qzl)


                ' The 2% is only printed as text and is not computed. With fanqingQL = 50 the line
                ' reads "50.000×2% =" followed by whatever value the file stored in B_Width.
                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(fanqingQL, "###0.000") & "kN", True, False)
                WriteS_U_D("     附加水平荷载：F&sp& = " & Format(fanqingQL, "###0.000") & "×2% = " & Format(B_Width, "###0.000") & "kN", True, False)
                WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(B_Width, "###0.000") & "×" & _
                Format(G2qzl, "###0.000") & " = " & Format(G3qzl, "###0.000") & "kN.m", True, False)

                ' G1k is read once, between the horizontal-load block and case one. It is the
                ' first factor of M_T in both working cases, so case two reuses it without reading
                ' it again.
                Input(nFileNum, G1k)

                .InsertLineString("工况一：混凝土浇筑前", False)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, gblnt)    '用于记录综合验算倾覆满足(1)与否(0)

                WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(G1k, "###0.000") & "×" & Format(fanqingQL, "###0.000") & "=" & Format(B_height, "###0.000") & "kN.m", True, False)
                WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(B_Length, "###0.000") & "+" & Format(B_Width, "###0.000") & "=" & Format(G1qzl, "###0.000") & "kN.m", True, False)
                ' The pass or fail outcome comes only from the stored flag, and the printed M_T
                ' and M_R are not compared here. On failure, gblnOpt is cleared; neither branch
                ' here ever sets it back to True.
                If gblnt = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                ' SetDefault restores the normal text style after the colored result lines,
                ' whichever branch ran.
                SetDefault(False)

                .InsertLineString("工况二：混凝土浇筑时", False)

                ' Case two reads one more value than case one because its M_R has three added
                ' terms instead of two. The flag is again the seventh value of the block.
                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, gblnt)    '用于记录综合验算倾覆满足(1)与否(0)

                WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(G1k, "###0.000") & "×" & Format(fanqingQL, "###0.000") & "=" & Format(B_height, "###0.000") & "kN.m", True, False)
                WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(B_Length, "###0.000") & "+" & Format(B_Width, "###0.000") & "+" & Format(G1qzl, "###0.000") & "=" & Format(G2qzl, "###0.000") & "kN.m", True, False)
                If gblnt = 1 Then
                    SetRed_Color(False)

                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)

                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)

                    gblnOpt = False
                End If
                SetDefault(False)
            Else
                ' Without wind the same records are read and discarded in the same sequence, so
                ' that later readers of nFileNum stay aligned.
                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)


                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, G3qzl)


                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, G3qzl)
                ' G1k is the eighth value of this block, the same file position it takes in the
                ' wind branch, where it is read separately after the seven-value block.
                Input(nFileNum, G1k)

                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, gblnt)    '用于记录综合验算倾覆满足(1)与否(0)


                Input(nFileNum, fanqingQL)
                Input(nFileNum, B_height)
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, G1qzl)
                Input(nFileNum, G2qzl)
                Input(nFileNum, gblnt)    '用于记录综合验算倾覆满足(1)与否(0)


                ' Only this note is printed in place of the whole calculation. The flags read
                ' above have no effect on gblnOpt in this branch.
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the whole-frame overturning check in the national-standard form. The wind branch and
    ''' the no-wind branch each read ten numbers after a leading text record, so the file stays
    ''' aligned whichever path runs.
    ''' </summary>
    Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        Dim B_Length As Single, B_Width As Single
        Dim h As Single, hs As Single
        Dim G1qzl As Single
        Dim Mw As Single, N As Single
        Dim gblnt As Integer
        Dim strTmp As String = ""

        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            ' blnWind = 1 selects the printed calculation. Any other value only consumes the same
            ' records.
            If blnWind = 1 Then
                .InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                WriteSpace(16, False)
                ' strPath is joined directly to "BMP\...", so it must already end with a path
                ' separator for the image path to resolve.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
                SetDefault(False)

                .InsertLineString("", False)

                ' Seven values describe M_R. G1qzl is the printed result, and the others are
                ' printed as factors.
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, h)
                Input(nFileNum, hs)
                Input(nFileNum, Mw)
                Input(nFileNum, N)
                Input(nFileNum, G1qzl)

                ' The one term derived here is h / B_Width / hs. For example, h = 6, B_Width = 2
                ' and hs = 1.5 give 6/2/1.5 = "2.000". Because these are Single values, a zero
                ' B_Width or hs produces infinity or NaN rather than an exception.
                WriteS_U_D("抗倾覆力矩 M&R&=" & Format(B_Length, "###0.000") & "#2#×" & Format(B_Width, "###0.000") & "×(" & Format(h / B_Width / hs, "###0.000") & "+" & Format(Mw, "###0.000") & _
                                    ")+2×(" & Format(N, "###0.000") & "×" & Format(B_Length, "###0.000") & "×" & Format(B_Width, "###0.000") & _
                                    ")×" & Format(B_Length, "###0.000") & "/2=" & Format(G1qzl, "###0.000") & "kN.m", True, False)
                ' B_Length and B_Width are overwritten with the M_T factor and its result. Their
                ' M_R values are no longer needed after the line above.
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)

                ' The 3 is fixed text. gfImp_XiShu is class-level and not read from the file, and
                ' B_Width holds the stored M_T result.
                WriteS_U_D("倾覆力矩 M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(B_Length, "###0.000") & " = " & Format(B_Width, "###0.000") & "kN.m", True, False)

                ' The pass or fail outcome is taken from this stored flag rather than from
                ' comparing the two moments printed above.
                Input(nFileNum, gblnt)
                If gblnt = 1 Then
                    SetRed_Color(False)

                    WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)

                    WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else
                ' Without wind, the same ten values are read in the same order and then discarded.
                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, h)
                Input(nFileNum, hs)
                Input(nFileNum, Mw)
                Input(nFileNum, N)
                Input(nFileNum, G1qzl)

                Input(nFileNum, B_Length)
                Input(nFileNum, B_Width)
                Input(nFileNum, gblnt)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With

    End Sub


    ''' <summary>
    ''' Prints the check of average pressure under a pole base against the ground bearing value. Six
    ''' stored numbers are read in order, followed by a result flag.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String) '立杆地基承载力

        ' A single variable receives each number in turn: p, N, the area, f_g, k_c and f_gk. Each
        ' value is printed before the next Input overwrites it.
        Dim A As Single
        Dim gblnt As Integer
        Dim strTmp As String = ""

        ' The leading text record is consumed but not shown.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)

            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)

            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, A)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            ' The "###0.00" format prints two decimals, so a stored p of 85.5 appears as "85.50".
            .InsertString(")，p = N/A；p = " & Format(A, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, A)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(A, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, A)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(A, "###0.00"), False)

            .InsertLineString("", False)
            Input(nFileNum, A)
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " & Format(A, "###0.00"), False)

            .InsertLineString("", False)

            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("                   f", False)
            WriteDownNote("g", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, A)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(A, "###0.00"), False)

            .InsertLineString("", False)

            Input(nFileNum, A)
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(A, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, gblnt)    ' *立杆地基承载力验算时，第1次输入gblnt为基础 ,第2次输入gblnt为地基承载力
            ' The verdict relies only on the flag. The p and f_g printed above are not compared in
            ' this method.
            If gblnt = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                ' A failed check clears gblnOpt, the same shared flag the frame-stability methods
                ' clear.
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub


    ''' <summary>
    ''' Prints the national-standard form of the pole-base bearing check. Unlike WriteBaseForce, it
    ''' decides the result itself by comparing the stored pressure with a stored capacity value, and
    ''' it ignores the file flag.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String) '立杆地基承载力

        ' gEndStress_Ag holds p_k and is kept until the final comparison. R is reused for N and
        ' then for three later values in turn.
        Dim gEndStress_Ag As Double
        Dim R As Single
        Dim Fd As Double, E As Double
        Dim gblnt As Integer, Fa As Double


        Dim strTmp As String = ""
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)

            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

            ' The record order is γ_u, then p_k, then N, then Ag. The printing order differs, so
            ' it must not be changed to match the print.
            Input(nFileNum, Fd)
            Input(nFileNum, gEndStress_Ag)
            Input(nFileNum, R)
            Input(nFileNum, E)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(gEndStress_Ag, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(R, "###0.00") & "kN", True, False)

            .InsertString("      Ag", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " & Format(E, "###0.00"), False)
            .InsertLineString("", False)

            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(Fd, "###0.000"), True, False)
            ' This value of R is the capacity against which p_k is tested. f_a is printed as R
            ' divided by γ_u.
            Input(nFileNum, R)

            .InsertString("     f", False)
            WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("a", False)
            ' If Fd is zero, the Double division gives infinity or NaN instead of raising an
            ' error.
            .InsertString(" = " & Format(R / Fd, "###0.00"), False)
            .InsertLineString("", False)

            ' Fa has to capture R before R is overwritten with m_f and f_ak. Because the printed
            ' f_a is R/Fd, Fa equals γ_u × f_a. For example, R = 180 and Fd = 1.2 print f_a =
            ' 150.00, and the test limit is 180.
            Fa = R


            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)

            .InsertString("                   f", False)
            WriteDownNote("a", False)
            .InsertString(" = m", False)
            WriteDownNote("f", False)
            .InsertString(" × f", False)
            WriteDownNote("ak", False)
            .InsertLineString("", False)
            ' R now takes m_f and then f_ak. These values are printed only and play no part in the
            ' pass or fail test.
            Input(nFileNum, R)

            .InsertString("其中  m", False)
            WriteDownNote("f", False)
            .InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)
            .InsertString(" = " & Format(R, "###0.00"), False)

            .InsertLineString("", False)

            Input(nFileNum, R)
            .InsertString("     f", False)
            WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            .InsertString(" = " & Format(R, "###0.00"), False)

            .InsertLineString("", False)

            ' The flag is read only to keep the file aligned. The outcome below does not use it.
            Input(nFileNum, gblnt)    ' *立杆地基承载力验算时，第1次输入gblnt为基础 ,第2次输入gblnt为地基承载力

            ' The check passes when p_k ≤ γ_u × f_a, with equality counted as a pass. For example,
            ' p_k = 180 against Fa = 180 passes, and 180.01 fails and clears gblnOpt.
            If gEndStress_Ag <= Fa Then
                WriteW("地基承载力的计算满足要求!", True, True, False)

            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            SetDefault(False)
        End With

    End Sub

End Class
