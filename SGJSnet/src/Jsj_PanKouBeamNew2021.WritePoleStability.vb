Imports TxTextControl
Imports System.math
Imports TwinBasic = Microsoft.VisualBasic
Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK


    ''' <summary>
    ''' Prints the pole stability section from the open result file. Values are read strictly in the
    ''' order the file holds them, and several locals are reused for unrelated quantities, so any
    ''' change to a read must match the file layout.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '*************************************
        '函数名:WritePoleStability
        '功能:输出立杆的是否稳定计算
        '输入:nFileNum-文件号
        '     nType-类型
        '     strPath-程序目录路径 
        '输出:***
        '日期:2003-08-15
        '************************************
        Dim strTemp As String
        ' Holds integer codes read from the file: first the code that picks the wording of N, then
        ' the no-wind pass flag, then the wind pass flag.
        Dim nTemp As Integer
        ' The values these locals hold depend on where the read is. For example, sngKz_Mj holds in
        ' turn the support force, the self-weight, [f], the stress, Wk and the wind-case stress,
        ' and each read replaces the one before it.
        Dim sngKz_Mj, sngPoleLen, sngSectR, sngKa_Value, sngBeamAspace, sngNj_Value, sngStabC, sngA_Value, sngBuMi As Single
        ' Holds a, the length above the top ledger. It is read once and only printed.
        Dim sngKa_ValueFirst As Single
        ' sngMw, sngWn and sngNw are filled only by the wind reads. sngWx holds the W printed in
        ' the no-wind part, and the wind stress line divides by the separately read sngWn.
        Dim sngMw, sngWn, sngNw, sngWx As Single
        '
        strTemp = ""
        ' Reads the section header token. Every later read relies on the file position being just
        ' past it.
        Input(nFileNum, strTemp)
        If 0 And strTemp <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
        '
        With frmTestMyControl.MyRechTxt1
            ' Every InsertString appends text to the shared report control at its current
            ' position, and each InsertLineString("") ends the current line, so the order of the
            ' calls is the order in which the text appears.
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            '
            Call WriteSpace(16, False)
            ' The image path is built by joining strPath directly to "BMP\", so strPath must
            ' already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            ' SetDefault is called after each formula image and after each pass or fail line.
            SetDefault(False)
            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, nTemp)
            ' Codes 9 and 10 print the double channel beam reaction, and any other code prints the
            ' top beam support force. Each branch reads exactly one value, so the later reads stay
            ' aligned.
            If nTemp = 9 Then
                '需要考虑覆跨板分析的情况
                Input(nFileNum, sngKz_Mj)
                Call WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                Call WriteDownNote("1", False)
                .InsertString("=" & Format(sngKz_Mj, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            ElseIf nTemp = 10 Then
                Input(nFileNum, sngKz_Mj)
                Call WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                Call WriteDownNote("1", False)
                .InsertString("=" & Format(sngKz_Mj, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, sngKz_Mj)
                Call WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False)
                Call WriteDownNote("1", False)
                .InsertString("=" & Format(sngKz_Mj, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If
            '
            Input(nFileNum, sngKa_Value)
            ' Reads the base value and then the finished self-weight. The printed factor is
            ' fDeadL_XiShu from class state, not from the file, so the printed product only agrees
            ' with the result when the file was written with the same factor.
            Input(nFileNum, sngKz_Mj)
            Call WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            Call WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(sngKa_Value, "###0.000"), False)
            .InsertString("=" & Format(sngKz_Mj, "###0.000") & "kN", False)
            '
            .InsertLineString("", False)
            ' Reads the two parts of N and their sum. The sum is printed as read, not added here.
            Input(nFileNum, sngKa_Value)
            Input(nFileNum, sngBuMi)
            Input(nFileNum, sngNj_Value)
            Call WriteSpace(16, False)
            .InsertString(" N = " & Format(sngKa_Value, "###0.000"), False)
            .InsertString("+" & Format(sngBuMi, "###0.000"), False)
            .InsertString("=" & Format(sngNj_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '
            '#############第二项###############
            .InsertString("     ", False)
            ' InsertLaDing index 5 is placed before the stability-factor text, 6 before the stress
            ' text and 7 before the slenderness ratio. The same indexes are used again in both
            ' load cases.
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngPoleLen)
            ' sngPoleLen holds i in cm. It is read only here, and both slenderness lines later
            ' multiply it by 10.
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(sngPoleLen, "###0.00"), False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngA_Value)
            ' sngA_Value holds A in cm², and both stress lines print it multiplied by 100 as mm².
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            Call WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(sngA_Value, "###0.00"), False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngWx)
            ' W is read and printed here but not used in the no-wind stress line.
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Call WriteUpNote("3", False)
            .InsertString(")；W = " & Format(sngWx, "###0.00"), False)
            .InsertLineString("", False)
            '
            '##############第三项###############
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngKz_Mj)
            ' [f] is only printed, and sngKz_Mj is overwritten later. No comparison against [f]
            ' happens in this method, because the verdicts come from flags in the file.
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(sngKz_Mj, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            '
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = h'", False)
            Call WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            '
            Call WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngStabC)
            ' η is read from the file, while k just below is fixed text at 0.7 and is not read.
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(sngStabC, "###0.000") & "；", False)
            .InsertLineString("", False)
            '
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngKa_ValueFirst)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(sngKa_ValueFirst, "###0.00") & "m；", False)
            .InsertLineString("", False)
            '
            Input(nFileNum, sngNj_Value)
            ' This block reads N, l0 (m), λ, φ and σ, in that order. N replaces the sum read
            ' earlier, and it is later compared with fPoleForceMax.
            Input(nFileNum, sngKa_Value)
            Input(nFileNum, sngBuMi)
            Input(nFileNum, sngBeamAspace)
            Input(nFileNum, sngKz_Mj)
            ' The text l&0& is written through WriteS_U_D, where the other lines use
            ' WriteDownNote("0") after "l".
            Call WriteS_U_D("l&0&=" & Format(sngKa_Value, "###0.000") & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            ' l0 is turned from m to mm and i from cm to mm so the ratio has no unit. For example,
            ' l0 = 1.500 m and i = 1.59 cm print as 1500/15.9 = 94.340.
            Call WriteS_U_D("=" & Format(sngKa_Value * 1000, "###0") & "/" & Format(sngPoleLen * 10, "###0.0") & "=" & Format(sngBuMi, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            ' φ is printed as read, and no table lookup is done here.
            .InsertString("=" & Format(sngBeamAspace, "###0.000"), False)
            .InsertLineString("", False)
            ' The slenderness limit is 150. A failure clears gblnOpt, and nothing here sets it
            ' back, so one failed check marks the whole report.
            If sngBuMi <= 150 Then
                ' The test uses <=, so λ = 150.000 passes and 150.001 fails.
                .InsertString("长细比  λ≤ 150，", False)
                Call WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString("长细比  λ ＞ 150，", False)
                Call WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            '
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            ' N is turned from kN to N and A from cm² to mm², so the stress is in N/mm². For
            ' example, 20 kN, a factor of 0.600 and A = 4.50 print as 20000/(0.600×450) = 74.074.
            Call WriteS_U_D("=" & Format(sngNj_Value * 1000, "###0") & "/(" & Format(sngBeamAspace, "###0.000") & "×" & sngA_Value * 100 & ")=" & Format(sngKz_Mj, "###0.000") & "N/mm#2#,", False, False)
            '###############################################
            Input(nFileNum, nTemp)
            ' Only a flag of exactly 1 prints a pass. Any other value, including 0, takes the
            ' failure wording and clears gblnOpt.
            If nTemp = 1 Then
                '不考虑风荷载时候。
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            '
            Call SetDefault(False)
            ' The blank line closes the no-wind block before the optional wind block.
            .InsertLineString("", False)
            ' Keeps the largest axial force seen so far, across both load cases and repeated
            ' calls.
            If fPoleForceMax < sngNj_Value Then fPoleForceMax = sngNj_Value
            '
            If blnWind = 1 Then
                '需要考虑风荷载的情况，按照盘口式规范(2010年)附录j.j.7
                .InsertLineString("", False)
                ' The branch follows blnWind from class state, not any value in the file. Both
                ' branches read 24 values (4+3+4+5+7, plus the flag), so the position after this
                ' section is the same either way.
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                '
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                Call WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                '
                .InsertString("                 M", False)
                Call WriteDownNote("W", False)
                ' The factor in this formula line is taken from gfLiveL_XiShu, and the Nw line
                ' below prints fLiveL_XiShu.
                .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False)
                Call WriteDownNote("k", False)
                .InsertString("l", False)
                Call WriteDownNote("a", False)
                .InsertString("h", False)
                Call WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)
                '
                .InsertString("其中  W", False)
                Call WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)
                '
                Input(nFileNum, sngKz_Mj)
                ' The result Wk is read first and its three factors after it. The line prints them
                ' as factor×factor×factor=result, and the product is not computed here.
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                Call WriteSpace(16, False)
                .InsertString("W", False)
                Call WriteDownNote("k", False)
                .InsertString("=" & Format(sngKa_Value, "###0.000") & "×", False)
                .InsertString(Format(sngBuMi, "###0.000") & "×", False)
                .InsertString(Format(sngBeamAspace, "###0.000"), False)
                .InsertString("=" & Format(sngKz_Mj, "###0.000") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False)
                '
                Input(nFileNum, sngKa_Value)
                ' These three reads are h, the windward spacing la and the perpendicular spacing
                ' lb. They are printed with two decimals.
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                .InsertString("      h —— 立杆的步距，" & Format(sngKa_Value, "###0.00") & "m；", False)
                .InsertLineString("", False)
                '
                .InsertString("      l", False)
                Call WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(sngBuMi, "###0.00") & "m；", False)
                .InsertLineString("", False)
                '
                .InsertString("      l", False)
                Call WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(sngBeamAspace, "###0.00") & "m；", False)
                .InsertLineString("", False)
                '
                Input(nFileNum, sngSectR)
                ' The moment is read before its factors, as with Wk. The third factor is h, and it
                ' is printed twice to show h², for example 1.500×1.500.
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                .InsertString("风荷载产生的弯矩 M", False)
                Call WriteDownNote("w", False)
                .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(sngKa_Value, "###0.000") & "×", False)
                .InsertString(Format(sngBuMi, "###0.000") & "×", False)
                .InsertString(Format(sngBeamAspace, "###0.000") & "×", False)
                .InsertString(Format(sngBeamAspace, "###0.000") & "/10=", False)
                .InsertString(Format(sngSectR, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                '
                .InsertString("      N", False)
                Call WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                '
                Call WriteSpace(16, False)
                ' Reads five values: the two load terms, the moment, the divisor and the result
                ' Nw.
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                Input(nFileNum, sngSectR)
                Input(nFileNum, sngNw)
                .InsertString("立杆N", False)
                Call WriteDownNote("w", False)
                ' Type 2 prints the first load term without a factor and applies the dead-load
                ' factor to the second. Other types apply the dead-load factor to the first term
                ' and the live-load factor to the second.
                If nType = 2 Then
                    .InsertString("=" & Format(sngKa_Value, "###0.000"), False)
                    .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngBuMi, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngKa_Value, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(sngBuMi, "###0.000"), False)
                End If

                ' The moment and divisor used here are the ones just read, not the moment read in
                ' the block above.
                .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(sngSectR, "###0.000"), False)
                .InsertString("/" & Format(sngBeamAspace, "###0.000"), False)
                .InsertString("=" & Format(sngNw, "###0.000") & "kN", False)
                .InsertLineString("", False)
                '
                Input(nFileNum, sngNj_Value)
                ' This block reads N, l0, λ, φ, Mw (kN·m), W (cm³) and σ for the wind case.
                ' sngNj_Value now holds the wind-case N that is used for the maximum below.
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                Input(nFileNum, sngMw)
                Input(nFileNum, sngWn)
                Input(nFileNum, sngKz_Mj)
                ' Here l0 is joined without Format, so for example 1.5 prints as "1.5", while the
                ' no-wind line prints "1.500".
                Call WriteS_U_D("l&0&=" & sngKa_Value & "m；", False, False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                ' Reuses i from the no-wind part, since it is not read again.
                Call WriteS_U_D("=" & Format(sngKa_Value * 1000, "###0") & "/" & Format(sngPoleLen * 10, "###0.0") & "=" & Format(sngBuMi, "###0.000") & ",    ", False, False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngBeamAspace, "###0.000"), False)
                .InsertLineString("", False)
                '
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                ' Mw is turned from kN·m to N·mm and W from cm³ to mm³, so the bending term is in
                ' N/mm². For example, 0.050 kN·m and W = 4.73 print as 50000/4730.
                Call WriteS_U_D("=" & Format(sngNj_Value * 1000, "###0") & "/(" & Format(sngBeamAspace, "###0.000") & "×" & sngA_Value * 100 & ")+" & Format(sngMw * 1000 * 1000, "###0") & "/" & Format(sngWn * 1000, "###0") & "=" & Format(sngKz_Mj, "###0.000") & "N/mm#2#,", False, False)
                '###############################################
                Input(nFileNum, nTemp)
                ' The wind-case flag is read the same way as the no-wind one. Only 1 prints a
                ' pass.
                If nTemp = 1 Then
                    Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    ' The failure clears the shared flag, just as the no-wind failure does.
                    gblnOpt = False
                End If
                '
                Call SetDefault(False)
                .InsertLineString("", False)
                '
                If fPoleForceMax < sngNj_Value Then fPoleForceMax = sngNj_Value
            Else
                ' These reads mirror the wind branch one for one and only move the file position
                ' forward. Keep both branches in step.
                Input(nFileNum, sngKz_Mj)
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                '
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                '
                Input(nFileNum, sngSectR)
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                '
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                Input(nFileNum, sngSectR)
                Input(nFileNum, sngNw)
                '
                Input(nFileNum, sngNj_Value)
                Input(nFileNum, sngKa_Value)
                Input(nFileNum, sngBuMi)
                Input(nFileNum, sngBeamAspace)
                Input(nFileNum, sngMw)
                Input(nFileNum, sngWn)
                Input(nFileNum, sngKz_Mj)
                ' Discards the wind-case pass flag.
                Input(nFileNum, nTemp)
            End If
            '
            Call SetDefault(False)
            ' The closing advice is printed after both branches, whether or not wind was shown.
            Call WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            ' Two blank lines end the section, so whatever is written next starts after a gap.
            .InsertLineString("", False)
        End With
        '
    End Sub
End Class
