' Writes the stability part of a calculation report for a disk-lock formwork support into the
' rich-text control frmTestMyControl.MyRechTxt1, filling printed formulas with numbers read one by
' one from an already open file. Each Write method first consumes a leading text field, then reads
' its values with Input in a fixed order, so it must be called with the file positioned at its own
' record and in the order the file was written. Verdicts come either from a pass flag stored in
' the file or, in the national foundation check, from a comparison made here. Any failure clears
' the shared gblnOpt flag, and no method here sets it back to true.
Imports System.Math
Imports GarlaVik


Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

    '2.稳定性验算 

    '--------------------------整体抗倾覆验算---------

    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the overturning check with two load cases, before and during concrete placement.
        ' No moment is computed here: every value is read from the file already evaluated and only
        ' printed, and each case's verdict comes from an integer flag that follows its values.
        Dim strTemp As String = ""
        ' Consumes the leading text field of this record and discards it, so the next Input
        ' returns the first number.
        Input(nFileNum, strTemp)
        ' Every .Insert call inside the With block appends to this one control, so the text
        ' appears in call order.
        With frmTestMyControl.MyRechTxt1
            ' These Single variables act as positional slots that each group below re-reads, so a
            ' trailing comment fits only some groups; a value's meaning is set by where it is
            ' printed.
            Dim Wn As Single                      '支架自重
            Dim Ld As Single                      '支架长度
            Dim Wd As Single                      '支架宽度
            Dim Hd As Single                      '支架高度
            Dim Mwn As Single                     '支架自重产生的抗倾覆力矩
            Dim Mbl As Single                     '模板自重产生的抗倾覆力矩
            Dim Mk As Single                      '钢筋混凝土自重产生的抗倾覆力矩
            ' Pass flag read after each load case; only the value 1 counts as a pass.
            Dim CanDone As Integer
            ' Read once, before the two load cases, and printed as the leading factor of the
            ' overturning moment in both.
            Dim LRN As Single
            ' Both branches must read the same number of fields (4, 5, 6, 7, 7, then LRN, then 6
            ' and 7) or every later read in the file is shifted; only this branch prints them.
            If blnWind = 1 Then
                .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
                .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
                .InsertLineString("", False)
                ' First group of four fields; the fourth is printed as the result after the equals
                ' sign.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' ###0.000 prints at least one integer digit and three decimals, so 12.3456 shows
                ' as 12.346 and 0.5 as 0.500.
                WriteS_U_D("     M&G1& = 0.9×" + Format$(Wn, "###0.000") + "/" + Format$(Ld, "###0.000") + "×" + Format$(Wd, "###0.000") + "×" + Format$(Wd, "###0.000") + "/2 = " + Format$(Hd, "###0.000") + "kN.m", True)
                ' Each group re-reads the previous group's slots plus one more, giving sizes 4, 5,
                ' 6, 7, while each field in the file is still consumed exactly once.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G2& = 0.9×" + Format$(Wn, "###0.000") + "×" + Format$(Ld, "###0.000") + "×" + Format$(Wd, "###0.000") + "×" + Format$(Hd, "###0.000") + "/2 = " + Format$(Mwn, "###0.000") + "kN.m", True)
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G3& = 0.9×" + Format$(Wn, "###0.000") + "×" + Format$(Ld, "###0.000") + "×" + Format$(Wd, "###0.000") + "×" + Format$(Hd, "###0.000") + "×" + Format$(Mwn, "###0.000") + "/2 = " + Format$(Mbl, "###0.000") + "kN.m", True)
                ' This group prints two lines: a wind pressure with slots 2 to 4 as factors and
                ' slot 1 as the result, then a moment led by gfLiveL_XiShu at two decimals.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)
                .InsertLineString("风荷载产生的倾覆力矩：", False)
                WriteS_U_D("     w&k& = " + Format$(Ld, "###0.000") + "×" + Format$(Wd, "###0.000") + "×" + Format$(Hd, "###0.000") + " = " + Format$(Wn, "###0.000") + "kN/m2", True)
                WriteS_U_D("     M&w& = " + Format$(gfLiveL_XiShu, "###0.00") + "×" + Format$(Wn, "###0.000") + "×" + Format$(Mwn, "###0.000") + "×" + Format$(Mbl, "###0.000") + "#2# / 2  = " + Format$(Mk, "###0.000") + "kN.m", True)
                ' Same seven-field shape as the wind group, but slot 1 is the permanent load, slot
                ' 4 its 2% horizontal load and slot 7 the resulting moment.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)
                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " + Format$(Wn, "###0.000") + "kN", True)
                WriteS_U_D("     附加水平荷载：F&sp& = " + Format$(Wn, "###0.000") + "×2% = " + Format$(Hd, "###0.000") + "kN", True)
                WriteS_U_D("     M&sp& = " + Format$(gfLiveL_XiShu, "###0.00") + "×" + Format$(Hd, "###0.000") + "×" + Format$(Mbl, "###0.000") + " = " + Format$(Mk, "###0.000") + "kN.m", True)
                Input(nFileNum, LRN)
                .InsertLineString("工况一：混凝土浇筑前", False)

                ' Case 1 reads five values and the flag, printed as M_T = LRN × slot 1 = slot 2
                ' and M_R = slot 3 + slot 4 = slot 5.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, CanDone)
                WriteS_U_D("　　　　倾覆力矩   M&T&=" + Format$(LRN, "###0.000") + "×" + Format$(Wn, "###0.000") + "=" + Format$(Ld, "###0.000") + "kN.m")
                WriteS_U_D("　　　　抗倾覆力矩 M&R&=" + Format$(Wd, "###0.000") + "+" + Format$(Hd, "###0.000") + "=" + Format$(Mwn, "###0.000") + "kN.m")


                ' The verdict depends only on the stored flag and the printed moments are not
                ' compared here, so 0 or any value other than 1 takes the failure path.
                If CanDone = 1 Then
                    SetRed_Color(False) '结果标红
                    '红色打印字符
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
                Else
                    SetGreen_Color(False) '结果标绿
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' A pass leaves gblnOpt unchanged, so one failed check anywhere keeps it False
                    ' for later code.
                    gblnOpt = False
                End If
                ' Restoring the default format after either branch keeps the verdict colour out of
                ' the next heading.
                SetDefault(False) '结果恢复默认
                .InsertLineString("工况二：混凝土浇筑时", False)

                ' Case 2 reads one value more than case 1, for a third resisting term, then its
                ' own flag.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, CanDone)
                WriteS_U_D("　　　　倾覆力矩   M&T&=" + Format$(LRN, "###0.000") + "×" + Format$(Wn, "###0.000") + "=" + Format$(Ld, "###0.000") + "kN.m")
                WriteS_U_D("　　　　抗倾覆力矩   M&R&=" + Format$(Wd, "###0.000") + "+" + Format$(Hd, "###0.000") + "+" + Format$(Mwn, "###0.000") + "=" + Format$(Mbl, "###0.000") + "kN.m")


                If CanDone = 1 Then
                    SetRed_Color(False) '结果标红
                    '红色打印字符
                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
                Else
                    SetGreen_Color(False) '结果标绿
                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False) '结果恢复默认
            Else
                '不考虑风荷载
                Input(nFileNum, Wn)
                ' Reads the same fields as the wind branch without printing them, only to move the
                ' file past this record so the next section starts at its own fields.
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)
                ' LRN and both case groups, including both flags, are consumed as well; no verdict
                ' is printed and gblnOpt is not touched.
                Input(nFileNum, LRN)

                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, CanDone)

                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, CanDone)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。")
                SetDefault(False)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Overturning check under GB51210 as a single case: prints the requirement and a figure, then
    ''' M_R from seven fields and M_T from two more, and takes the verdict from the flag that
    ''' follows.
    ''' </summary>
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            Dim Wn As Single                      '支架自重
            Dim Ld As Single                      '支架长度
            Dim Wd As Single                      '支架宽度
            Dim Hd As Single                      '支架高度
            Dim Mwn As Single                     '支架自重产生的抗倾覆力矩
            Dim Mbl As Single                     '模板自重产生的抗倾覆力矩
            Dim Mk As Single                      '钢筋混凝土自重产生的抗倾覆力矩
            Dim CanDone As Integer


            ' Both branches read ten fields in total (seven, two, then the flag), so the file
            ' stays aligned whatever blnWind holds.
            If blnWind = 1 Then
                '-----------------------------------------------
                .InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
                WriteSpace(16, False)
                ' The figure path is strPath joined directly to BMP\WK-Stability.bmp, so strPath
                ' needs a trailing path separator.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
                ' Resets formatting after the picture before the formula lines are written.
                SetDefault(False)
                .InsertLineString("", False)


                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)

                ' One term is derived here rather than read: Wd / Ld / Hd is evaluated left to
                ' right, so 6, 2 and 1.5 print as 2.000. Single division by a zero Ld or Hd yields
                ' Infinity or NaN instead of raising an exception. Wn appears three times and Ld
                ' twice in the printed string.
                WriteS_U_D("抗倾覆力矩 M&R&=" + Format$(Wn, "###0.000") + "#2#×" + Format$(Ld, "###0.000") + "×(" & Format$(Wd / Ld / Hd, "###0.000") & "+" & Format$(Mwn, "###0.000") & ")+" & "2×(" & Format$(Mbl, "###0.000") & "×" + Format$(Wn, "###0.000") + "×" + Format$(Ld, "###0.000") + ")×" + Format$(Wn, "###0.000") + "/2=" + Format$(Mk, "###0.000") + "kN.m")

                ' Wn and Ld are reused for the two overturning fields; M_T is printed as 3 ×
                ' gfImp_XiShu × first field = second field, with gfImp_XiShu taken from the class,
                ' not the file.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                WriteS_U_D("倾覆力矩 M&T&=3×" + Format$(gfImp_XiShu, "###0.000") + "×" & Format$(Wn, "###0.000") & " = " + Format$(Ld, "###0.000") + "kN.m")


                ' The flag is read after both moments; only 1 passes.
                Input(nFileNum, CanDone)
                If CanDone = 1 Then
                    SetRed_Color(False) '结果标红
                    WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
                Else
                    SetGreen_Color(False) '结果标绿
                    WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' A failure clears gblnOpt; a pass leaves it as it was.
                    gblnOpt = False
                End If

                SetDefault(False) '结果恢复默认
                '-----------------------------------------------
            Else
                ' Consumes the same ten fields as the wind branch so the following record is read
                ' from the right place.
                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, Wd)
                Input(nFileNum, Hd)
                Input(nFileNum, Mwn)
                Input(nFileNum, Mbl)
                Input(nFileNum, Mk)

                Input(nFileNum, Wn)
                Input(nFileNum, Ld)
                Input(nFileNum, CanDone)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。")
                SetDefault(False)
            End If
        End With
    End Sub


#Region "模板支架立杆基础底面处的平均压力"
    ''' <summary>
    ''' Prints the foundation bearing check p ≤ f_g with f_g = k_c × f_gk. Seven fields are read in
    ''' order: p, N, A, f_g, k_c, f_gk and the pass flag, and none of them is recomputed here.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim Force As Single       '立杆的轴向力设计值
        Dim Area As Single        '立杆基础面积
        Dim Fg As Single    '地基承载力设计值 
        Dim Fgk As Single  '地基承载力标准值
        Dim Kc As Single   '脚手架地基承载力调整系数
        Dim Para As Integer


        ' Discards the leading text field of this record.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")
            .InsertString("                   p ≤ f")
            ' Each symbol's index is written by a separate WriteDownNote call placed directly
            ' after its letter, and unit exponents use WriteUpNote the same way.
            WriteDownNote("g")
            .InsertLineString("")

            .InsertLineString("")
            ' Force is read twice, first the average pressure p and then the axial force N, so p
            ' is overwritten once it has been printed.
            Input(nFileNum, Force)

            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
            WriteUpNote("2")
            ' ###0.00 gives two decimals, so 85.456 prints as 85.46.
            .InsertString(")，p = N/A；p = " & Format(Force, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, Force)

            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(Force, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, Area)

            .InsertString("      A")
            .InsertString(" —— 基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；A")
            .InsertString(" = " & Format(Area, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, Fg)
            .InsertString("     f")
            WriteDownNote("g")
            .InsertString(" —— 地基承载力设计值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("g")
            .InsertString(" = " & Format(Fg, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("                   f")
            WriteDownNote("g")
            .InsertString(" = k")
            WriteDownNote("c")
            .InsertString(" × f")
            WriteDownNote("gk")
            .InsertLineString("")

            .InsertLineString("")
            ' Adjustment factor k_c, the fifth field.
            Input(nFileNum, Kc)
            .InsertString("其中  k")
            WriteDownNote("c")
            .InsertString(" —— 脚手架地基承载力调整系数；k")
            WriteDownNote("c")
            .InsertString(" = " & Format(Kc, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, Fgk)
            .InsertString("     f")
            WriteDownNote("gk")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("gk")
            .InsertString(" = " & Format(Fgk, "###0.00"))
            .InsertLineString("")
            ' The stored verdict decides the outcome; 1 passes, anything else fails and clears
            ' gblnOpt.
            Input(nFileNum, Para)
            If Para = 1 Then
                WriteW("地基承载力的计算满足要求!")
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault(False)
        End With
    End Sub



    ''' <summary>
    ''' Foundation check written as p_k = N/A_g ≤ γ_u·f_a. Unlike WriteBaseForce, it decides the
    ''' verdict itself and prints f_a by dividing a stored value by γ_u. Field order is γ_u, p_k, N,
    ''' A_g, the γ_u·f_a value, m_f, f_ak, then a flag.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim Force As Single       '立杆的轴向力设计值
        Dim gama_y As Double     '永久荷载和可变荷载分项系数加权平均值
        Dim Area As Double        '立杆基础面积
        Dim Pressure As Double    '立杆基础底面的平均压力
        Dim Fg As Single    '地基承载力设计值 
        Dim Para As Integer

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")

            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&")
            ' These four reads must follow the file order: weighted factor, pressure, axial force,
            ' area.
            Input(nFileNum, gama_y)
            Input(nFileNum, Pressure)
            Input(nFileNum, Force)
            Input(nFileNum, Area)

            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(Pressure, "###0.00") & " (kPa)")
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(Force, "###0.00") & "kN")
            .InsertString("      Ag")
            .InsertString(" —— 基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；Ag")
            .InsertString(" = " & Format(Area, "###0.00"))
            .InsertLineString("")
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(gama_y, "###0.000"))

            ' This field holds the product γ_u·f_a, and the printed f_a divides it back, e.g. 150
            ' / 1.25 = 120.00. A γ_u of 0 gives Infinity or NaN from the Double division rather
            ' than an error.
            Input(nFileNum, Fg)
            .InsertString("     f")
            WriteDownNote("a")
            .InsertString(" —— 地基承载力设计值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("a")
            .InsertString(" = " & Format(Fg / gama_y, "###0.00"))

            .InsertLineString("")
            Dim Force1 As Double
            ' Saves the product before Fg is reused for m_f and f_ak below, because the final
            ' comparison needs it.
            Force1 = Fg
            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")

            .InsertString("                   f")
            WriteDownNote("a")
            .InsertString(" = m")
            WriteDownNote("f")
            .InsertString(" × f")
            WriteDownNote("ak")
            .InsertLineString("")
            ' Fg now holds m_f, and after the next read it holds f_ak.
            Input(nFileNum, Fg)

            .InsertString("其中  m")
            WriteDownNote("f")
            .InsertString(" —— 脚手架地基承载力调整系数；m")
            WriteDownNote("f")
            .InsertString(" = " & Format(Fg, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, Fg)
            .InsertString("     f")
            WriteDownNote("ak")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("ak")
            .InsertString(" = " & Format(Fg, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, Para)

            ' Compares p_k with γ_u·f_a directly: with γ_u = 1.25 and f_a = 120 the limit is 150,
            ' so 140 passes, 150 passes on equality and 151 fails.
            If Pressure <= Force1 Then
                WriteW("地基承载力的计算满足要求!")
            Else
                ' The failure is recorded in gblnOpt before the message is written.
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            ' Restores the default format so the verdict styling does not carry over into later
            ' text.
            SetDefault(False)
        End With
    End Sub

#End Region

End Class
