' Writes the overall overturning check and the pole-foundation bearing check into a calculation
' report, and does no design arithmetic of its own beyond one displayed ratio. Each routine reads
' precomputed numbers in a fixed order from an already-open file number and places them into
' formula lines in frmTestMyControl.MyRechTxt1. Each routine reads the same number of values
' whether or not wind is considered, so the file position stays aligned for whatever section is
' read next. A failed check clears the shared flag gblnOpt. Reading in any other order would shift
' every later value.
Imports System.Math
Imports TXTextControl

Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK

    '计算书生成  WriteFrameStability_new/WriteFrameStability
    '整体抗倾覆验算 2021 规范
    Public Sub WriteFrameStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These Single variables are reused for unrelated quantities from block to block, so the
        ' name says nothing about meaning; only the order of reads does.
        Dim Ma, P21, L1, Mn, Mc, Mw, Msp, ss As Single
        Dim nJudge As Integer
        ' Receives the section marker read first from the stream; the check on it never stops the
        ' routine.
        Dim buf As String = ""

        '1\读取基础判别内容－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        INPUT(nFileNum, buf) '1 读标志字
        If (0 And (buf <> "Stability_Frame:")) Then '先判别标志字
            MsgBox("整体抗倾覆2计算结果参数传输出错！")
            Exit Sub
        End If
        ' Every Insert and Write call below goes to this one rich-text control, in the order it is
        ' made.
        With frmTestMyControl.MyRechTxt1 '输出网格
            ' Both branches read exactly 44 numbers: the wind branch reads 4+5+6+7+7+1+6+8 and the
            ' other branch reads 4+5+6+7+8+6+8. Change both together or the reads will shift.
            If blnWind = 1 Then
                .InsertLineString("依据盘扣式规范JGJ/T231-2021 和混凝土施工规范GB50666-2011：", False)
                .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                ' The &…& and #…# markers are left in the text for WriteS_U_D to turn into
                ' formatting.
                WriteS_U_D("        γ&0&M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                .InsertLineString("", False)

                ' First group of four values: the three operands of the self-weight moment
                ' formula, then its result Mn.
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' "###0.000" always prints at least one integer digit and exactly three decimals,
                ' so 3.14159 prints as "3.142" and 0.5 prints as "0.500".
                Me.WriteS_U_D("     M&G1& = 0.9×" & Format(Ma, "###0.000") & "/" & Format(P21, "###0.000") & "×" & Format(L1, "###0.000") & "×" & Format(L1, "###0.000") & "/2 = " & Format(Mn, "###0.000") & "kN.m", True, False)

                ' Each following group is one value longer than the one before it. The last value
                ' in each group is the printed result, and the values before it are the factors.
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                Me.WriteS_U_D("     M&G2& = 0.9×" & Format(Ma, "###0.000") & "×" & Format(P21, "###0.000") & "×" & Format(L1, "###0.000") & "×" & Format(Mn, "###0.000") & "/2 = " & Format(Mc, "###0.000") & "kN.m", True, False)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                Me.WriteS_U_D("     M&G3& = 0.9×" & Format(Ma, "###0.000") & "×" & Format(P21, "###0.000") & "×" & Format(L1, "###0.000") & "×" & Format(Mn, "###0.000") & "×" & Format(Mc, "###0.000") & "/2 = " & Format(Mw, "###0.000") & "kN.m", True, False)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, Msp)
                .InsertLineString("风荷载产生的倾覆力矩：", False)
                ' Ma is read first in this group but is shown as the product P21×L1×Mn. The stored
                ' value is printed, not recomputed.
                Me.WriteS_U_D("     w&k& = " & Format(P21, "###0.000") & "×" & Format(L1, "###0.000") & "×" & Format(Mn, "###0.000") & " = " & Format(Ma, "###0.000") & "kN/m2", True, False)
                ' The gfLiveL_XiShu factor is shown with only two decimals, while the read values
                ' are shown with three.
                Me.WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Ma, "###0.000") & "×" & Format(Mc, "###0.000") & "×" & Format(Mw, "###0.000") & "#2# / 2  = " & Format(Msp, "###0.000") & "kN.m", True, False)

                ' The text states the 2% rule for the added horizontal load, but Mn is printed as
                ' read from the file and is not computed here.
                INPUT(nFileNum, Ma)  '永久荷载
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, Msp)
                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                Me.WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(Ma, "###0.000") & "kN", True, False)
                Me.WriteS_U_D("     附加水平荷载：F&sp& = " & Format(Ma, "###0.000") & "×2% = " & Format(Mn, "###0.000") & "kN", True, False)
                Me.WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Mn, "###0.000") & "×" & Format(Mw, "###0.000") & " = " & Format(Msp, "###0.000") & "kN.m", True, False)

                ' ss is read but never printed; it only advances the stream.
                INPUT(nFileNum, ss)
                .InsertLineString("工况一：混凝土浇筑前", False)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                ' An nJudge of 1 selects the pass text; any other value, including 0, selects the
                ' fail text.
                INPUT(nFileNum, nJudge)
                Me.WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" & Format(gfImp_XiShu, "###0.000") & "×" & Format(Ma, "###0.000") & "=" & Format(P21, "###0.000") & "kN.m", True, False)
                Me.WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(L1, "###0.000") & "+" & Format(Mn, "###0.000") & "=" & Format(Mc, "###0.000") & "kN.m", True, False)
                If nJudge = 1 Then
                    SetRed_Color(False)
                    Me.WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    Me.WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    Me.WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' gblnOpt is only ever cleared in this file, never set to True, so one failed
                    ' check stays recorded for the rest of the run.
                    gblnOpt = False
                End If
                ' Runs after both outcomes, so the next heading is written with default formatting
                ' whichever colour was chosen.
                SetDefault(False) '-------------------------------

                .InsertLineString("工况二：混凝土浇筑时", False)
                ' In this group Msp is read before Ma, unlike the other groups. The writer must
                ' keep this order.
                INPUT(nFileNum, Msp)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, nJudge)
                ' The product gfImp_XiShu×(Msp+Ma) is printed, not computed; P21 is shown as its
                ' result.
                Me.WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" & Format(gfImp_XiShu, "###0.000") & "×(" & Format(Msp, "###0.000") & "+" & Format(Ma, "###0.000") & ")=" & Format(P21, "###0.000") & "kN.m", True, False)
                Me.WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(L1, "###0.000") & "+" & Format(Mn, "###0.000") & "+" & Format(Mc, "###0.000") & "=" & Format(Mw, "###0.000") & "kN.m", True, False)
                If nJudge = 1 Then
                    SetRed_Color(False)
                    Me.WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    Me.WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    Me.WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False) '-------------------------------
            Else
                ' With wind not considered the same values are read and discarded, and only the
                ' note at the end is written.
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, Msp)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, Msp)
                ' ss here sits between the two groups, matching where the wind branch reads it.
                INPUT(nFileNum, ss)

                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, nJudge)

                INPUT(nFileNum, Msp)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, L1)
                INPUT(nFileNum, Mn)
                INPUT(nFileNum, Mc)
                INPUT(nFileNum, Mw)
                INPUT(nFileNum, nJudge)
                ' This note is the only output of this branch.
                Me.WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False) '-------------------------------
            End If
        End With
    End Sub

    '计算书生成  WriteFrameStability_new/WriteFrameStability
    '整体抗倾覆验算 规范GB51210
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Seven values are read in the wind branch for the resisting moment, then two for the
        ' overturning moment, then the pass flag: ten in all, matching the branch without wind.
        Dim P21, Ma, Wk, L, ss, ss1, Mr As Single
        Dim nJudge As Integer
        Dim buf As String = ""
        ' The leading marker is read and not checked.
        INPUT(nFileNum, buf) '盘扣

        With frmTestMyControl.MyRechTxt1 '输出网格
            If blnWind = 1 Then
                .InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                WriteSpace(16, False)
                ' strPath is joined directly to "BMP\...", so it must already end with a path
                ' separator.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)

                INPUT(nFileNum, P21)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, Wk)
                INPUT(nFileNum, L)
                INPUT(nFileNum, ss)
                INPUT(nFileNum, ss1)
                INPUT(nFileNum, Mr)

                ' Wk/Ma/L is the only value computed in this file; for example Wk=12, Ma=2, L=3
                ' gives 2.000. If Ma or L is 0, Single division gives an infinite or NaN value
                ' rather than an exception.
                Me.WriteS_U_D("抗倾覆力矩 M&R&=" & Format(P21, "###0.000") & "#2#×" & Format(Ma, "###0.000") & "×(" & Format(Wk / Ma / L, "###0.000") & "+" & Format(ss, "###0.000") & ")+2×(" & Format(ss1, "###0.000") & "×" & Format(P21, "###0.000") & "×" & Format(Ma, "###0.000") & ")×" & Format(P21, "###0.000") & "/2=" & Format(Mr, "###0.000") & "kN.m", True, False)

                INPUT(nFileNum, P21)
                INPUT(nFileNum, Ma)
                ' P21 and Ma are reused here for the overturning load term and its moment. The
                ' factor 3 is fixed in the displayed text.
                Me.WriteS_U_D("倾覆力矩 M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(P21, "###0.000") & " = " & Format(Ma, "###0.000") & "kN.m", True, False)
                ' The pass flag is read after both moments have been printed, so the verdict text
                ' comes last.
                INPUT(nFileNum, nJudge)

                If nJudge = 1 Then
                    SetRed_Color(False)
                    Me.WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    Me.WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    Me.WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False) '-------------------------------------------------
            Else
                ' Reads the same ten values as the wind branch and discards them.
                INPUT(nFileNum, P21)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, Wk)
                INPUT(nFileNum, L)
                INPUT(nFileNum, ss) '永久荷载
                INPUT(nFileNum, ss1) '可变荷载
                INPUT(nFileNum, Mr)
                INPUT(nFileNum, P21)
                INPUT(nFileNum, Ma)
                INPUT(nFileNum, nJudge)
                Me.WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False) '-----------------------------------------------------
            End If
        End With
    End Sub

    ''' <summary> 输出立杆基础计算书 </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' ss holds each numeric value in turn; ss1 is the integer pass flag read last.
        Dim ss As Single
        Dim ss1 As Integer
        Dim buf As String = ""

        INPUT(nFileNum, buf) '立杆基础承载力
        With frmTestMyControl.MyRechTxt1 '输出网格
            ' This first value is overwritten before use, so it only advances the stream.
            INPUT(nFileNum, ss)
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            ' The subscript is written through a separate call, so the base letter and its
            ' subscript must be inserted in this order.
            Me.WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            INPUT(nFileNum, ss)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            Me.WriteUpNote("2", False)
            ' The stored p is printed next to the text "p = N/A"; the division is not done here.
            .InsertString(")，p = N/A；p = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            INPUT(nFileNum, ss)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            INPUT(nFileNum, ss)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            Me.WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            INPUT(nFileNum, ss)
            .InsertString("     f", False)
            Me.WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            Me.WriteUpNote("2", False)
            .InsertString(")；f", False)
            Me.WriteDownNote("g", False)
            .InsertString(" = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            Me.WriteDownNote("g", False)
            .InsertString(" = k", False)
            Me.WriteDownNote("c", False)
            .InsertString(" × f", False)
            Me.WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The two values after the f_g line are k_c and f_gk, read in that order.
            INPUT(nFileNum, ss)
            .InsertString("其中  k", False)
            Me.WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            Me.WriteDownNote("c", False)
            .InsertString(" = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            INPUT(nFileNum, ss)
            .InsertString("     f", False)
            Me.WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            Me.WriteDownNote("gk", False)
            .InsertString(" = " & Format(ss, "###0.00"), False)
            .InsertLineString("", False)
            ' An ss1 of 1 means the bearing check passed; any other value is treated as failing.
            INPUT(nFileNum, ss1)
            If ss1 = 1 Then
                Me.WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                ' This WriteW call passes different flags from the pass case, so the failure
                ' message is written with different formatting.
                Me.WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                ' Clears the same shared flag as the overturning checks.
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False) '-------------------------------------------------
        End With
    End Sub

End Class
