' Reads a precomputed pole-stability result record field by field from an open sequential file and
' writes it as a formatted report section into the shared rich-text control. The with-wind and
' without-wind checks are both rendered as formula, substituted values and a pass/fail verdict.
' The file is consumed strictly in order, so every Input call must match the writer's field order
' and type. Any failed check sets the shared gblnOpt flag to False, and otherwise leaves it
' unchanged. The wind part is printed only when blnWind is 1, but its fields are read either way
' so the file position stays aligned.
Imports TxTextControl
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK

    Rem 输出立杆稳定性计算书
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim c, s, A, Bd, L1, U, ZWk, F1, fcm, minR, k, FF, Wmin As Single
        Dim n, nYZ As Integer
        Dim strDwgName As String = ""
        ' The leading name string is consumed only to advance past it; every later Input depends
        ' on this read happening first.
        Input(nFileNum, strDwgName)
        ' All report text goes into frmTestMyControl.MyRechTxt1 through this With block, appended
        ' in the order the statements run.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, nYZ)
            If nYZ = 9 Then '' 顶托是梁时的情况
                Input(nFileNum, F1)
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False) : WriteDownNote("1", False) : .InsertString("=" & VB.Format(F1, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            Else '' 顶托是横杆或其它的情况
                ' Both branches read exactly one value into F1, so only the printed label depends
                ' on nYZ.
                Input(nFileNum, F1)
                WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False) : WriteDownNote("1", False) : .InsertString("=" & VB.Format(F1, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If
            ' c is the steel-tube self-weight before the factor and F1 is the factored result,
            ' printed as fDeadL_XiShu × c = F1.
            Input(nFileNum, c) : Input(nFileNum, F1)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False) : WriteDownNote("2", False)
            .InsertString(" = ", False) : .InsertString("" & VB.Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString("" & VB.Format(c, "###0.000"), False)
            .InsertString("=" & VB.Format(F1, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' 计算总的作用力
            Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, FF) : WriteSpace(16, False)
            .InsertString(" N = " & VB.Format(c, "###0.000"), False)
            .InsertString("+" & VB.Format(s, "###0.000"), False)
            .InsertString("=" & VB.Format(FF, "###0.000") & "kN", False)
            .InsertLineString("", False) : .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False) : Input(nFileNum, k) : .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & VB.Format(k, "###0.00"), False) : .InsertLineString("", False)
            Input(nFileNum, minR) : .InsertString("      A", False) : .InsertString(" —— 立杆净截面面积 (cm", False) : WriteUpNote("2", False) : .InsertString(")； A", False) : .InsertString(" = " & VB.Format(minR, "###0.00"), False) : .InsertLineString("", False)
            Input(nFileNum, Wmin) : .InsertString("      W —— 立杆净截面抵抗矩(cm", False) : WriteUpNote("3", False) : .InsertString(")；W = " & VB.Format(Wmin, "###0.00"), False) : .InsertLineString("", False)
            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False) : WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)
            Input(nFileNum, F1) : .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : .InsertString("[f] = " & VB.Format(F1, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("；", False) : .InsertLineString("", False)
            .InsertString("      l", False) : WriteDownNote("0", False) : .InsertString(" —— 计算长度 (m)；", False) : .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False) : .InsertLineString("", False)
            WriteSpace(16, False) : .InsertString("顶部立杆段：l", False) : WriteDownNote("0", False) : .InsertString(" = h'", False) : WriteUpNote("'", False) : .InsertString("+2ka                    (1)", False) : .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False) : WriteDownNote("0", False) : .InsertString(" = ηh                        (2) ", False) : .InsertLineString("", False)
            ' U is the effective-length correction factor η used in formula (2).
            Input(nFileNum, U)
            .InsertString("     η—— 计算长度修正系数，取值为" & VB.Format(U, "###0.000") & "；", False) : .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False) : .InsertLineString("", False)
            Input(nFileNum, fcm)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & VB.Format(fcm, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' This group gives the axial force FF (kN), the effective length c (m), the
            ' slenderness s, the stability factor A and the stress F1 (N/mm²). Both F1 and the
            ' verdict come from the file and are not computed here.
            Input(nFileNum, FF) : Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : Input(nFileNum, F1)
            WriteS_U_D("l&0&=" & VB.Format(c, "###0.000") & "m；", False, False) : PowerBmp.InsertLaDing(strPath, 7, False)
            ' The expression converts both lengths to mm: l0 in m ×1000 over i in cm ×10. For
            ' example, c = 1.5 and k = 1.58 print as 1500/15.8. The λ shown is the stored s, not
            ' this quotient.
            WriteS_U_D("=" & VB.Format(c * 1000, "###0") & "/" & VB.Format(k * 10, "###0.0") & "=" & VB.Format(s, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & VB.Format(A, "###0.000"), False) : .InsertLineString("", False)

            ' The 150 slenderness limit is tested against the stored s. A failure is shown as a
            ' warning and also clears gblnOpt.
            If s <= 150 Then
                .InsertString("长细比  λ≤ 150，", False) : WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString("长细比  λ ＞ 150，", False) : WriteW("长细比验算不满足要求，建议调整步距！", False, True, True) : gblnOpt = False
            End If
            .InsertLineString("立杆稳定性验算:", False)

            ' The printed σ is gfImp_XiShu × N / (φ × A). N goes from kN to N (×1000) and A from
            ' cm² to mm² (×100, printed unformatted). For example, FF = 10, A = 0.5 and minR =
            ' 5.71 give 10000/(0.5×571) ≈ 35.0 before the factor.
            WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(FF * 1000, "###0") & "/(" & VB.Format(A, "###0.000") & "×" & (minR * 100) & ")=" & VB.Format(F1, "###0.000") & "N/mm#2#,", False, False)

            ' The verdict uses a stored flag (1 = pass). No comparison of F1 with [f] happens
            ' here.
            Input(nFileNum, nYZ)
            If nYZ = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            '-----------------------------------------------------
            .InsertLineString("", False)
            '------------------- 下面是考虑组合风的情况---------------
            If blnWind = 1 Then '==========================
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault(False)
                '-------
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)

                .InsertString("                 M", False) : WriteDownNote("W", False)
                .InsertString("=" & VB.Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False) : WriteDownNote("k", False) : .InsertString("l", False) : WriteDownNote("a", False) : .InsertString("h", False) : WriteUpNote("2", False) : .InsertString("/10", False) : .InsertLineString("", False)
                .InsertString("其中  W", False) : WriteDownNote("k", False) : .InsertString(" ——  风荷载标准值(kN/m", False) : WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)
                ' L1 is the resulting Wk. c, s and A are the three factors μz, μs and w0
                ' multiplied in the printed expression.
                Input(nFileNum, L1) : Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : WriteSpace(16, False) : WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & VB.Format(c, "###0.000") & "×", False, False)
                .InsertString("" & VB.Format(s, "###0.000") & "×", False) : .InsertString("" & VB.Format(A, "###0.000"), False) : .InsertString("=" & VB.Format(L1, "###0.000") & "kN/m", False) : WriteUpNote("2", False) : .InsertLineString("", False)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A)
                .InsertString("      h —— 立杆的步距，" & VB.Format(c, "###0.00") & "m；", False) : .InsertLineString("", False)
                .InsertString("      l", False) : WriteDownNote("a", False) : .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & VB.Format(s, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False) : WriteDownNote("b", False) : .InsertString(" —— 立杆横向间距，" & VB.Format(A, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False) : WriteDownNote("w", False) : .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False) : .InsertLineString("", False)
                ' U is the wind moment Mw (kN·m), c is Wk, s is la and A is the step h. A is
                ' printed twice because the formula uses h².
                Input(nFileNum, U) : Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A)

                .InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False)
                .InsertString("=" & VB.Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & VB.Format(c, "###0.000") & "×", False) : .InsertString("" & VB.Format(s, "###0.000") & "×", False) : .InsertString("" & VB.Format(A, "###0.000") & "×", False) : .InsertString("" & VB.Format(A, "###0.000") & "/10=", False) : .InsertString("" & VB.Format(U, "###0.000") & "kN.m；", False) : .InsertLineString("", False)
                .InsertString("风荷载设计值产生的立杆段轴力 N", False) : WriteDownNote("wk", False) : .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 N", False) : WriteDownNote("wk", False) : .InsertString("=(6n/(n+1)(n+2))*M", False) : WriteDownNote("Tk", False) : .InsertString("/B", False) : .InsertLineString("", False)
                .InsertString("其中  M", False) : WriteDownNote("Tk", False) : .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                .InsertString("      B —— 模板支撑架横向宽度(m)；", False) : .InsertLineString("", False) : .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False) : .InsertLineString("", False)
                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False) : .InsertLineString("", False)
                ' F1 receives the overturning moment M_Tk. c, s, A and Bd are the factors printed
                ' in the substituted expression, with s appearing both outside and inside the
                ' bracket.
                Input(nFileNum, F1) : Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : Input(nFileNum, Bd) : WriteSpace(16, False)
                WriteZWL_U_D("M&Tk& = " & VB.Format(c, "###0.000") & "×" & VB.Format(s, "###0.0") & "×" & VB.Format(A, "###0.00") & "×(0.5×" & VB.Format(s, "###0.0") & "+" & VB.Format(Bd, "###0.00") & ")=" & VB.Format(F1, "###0.000") & "kN.m", True, False)
                Input(nFileNum, F1) : Input(nFileNum, c) : Input(nFileNum, n) : Input(nFileNum, s) : WriteSpace(16, False)
                ' The axial-force factor 6n/((n+1)(n+2)) is printed from the integer n. For
                ' example, n = 4 gives 24/30 = 0.8, which multiplies M_Tk (s) divided by the width
                ' B (c).
                WriteZWL_U_D("N&wk& = 6×" & VB.Format(n, "###0") & "/(" & VB.Format(n, "###0") & "+1)/(" & VB.Format(n, "###0") & "+2)×(" & VB.Format(s, "###0.000") & "/" & VB.Format(c, "###0.00") & ")=" & VB.Format(F1, "###0.000") & "kN", True, False)

                WriteSpace(16, False)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : Input(nFileNum, ZWk)
                ' Nw is shown as c + fDeadL_XiShu × s + gfLiveL_XiShu × 0.6 × A, with the total
                ' ZWk taken from the file.
                WriteZWL_U_D("立杆N&w& = " & VB.Format(c, "###0.000") & "+" & VB.Format(fDeadL_XiShu, "###0.000") & "×" & VB.Format(s, "###0.000") & "+" & VB.Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & VB.Format(A, "###0.000") & "=" & VB.Format(ZWk, "###0.000") & "kN", True, False)
                '========================================
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, minR) : Input(nFileNum, U) : Input(nFileNum, A) : Input(nFileNum, F1)

                .InsertLineString("立杆稳定性验算:", False)
                ' The preceding reads give the axial force c (kN), φ in s, the area minR (cm²),
                ' the moment U (kN·m), the section modulus in A (cm³) and σ in F1. The expression
                ' converts M to N·mm (×10⁶) and the modulus to mm³ (×1000).
                WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×(" & VB.Format(c * 1000, "###0") & "/(" & VB.Format(s, "###0.000") & "×" & (minR * 100) & ")+" & VB.Format(U * 1000 * 1000, "###0") & "/" & VB.Format(A * 1000, "###0") & ")=" & VB.Format(F1, "###0.000") & "N/mm#2#,", False, False)
                ' As in the windless check, a stored flag of 1 means pass, and any other value
                ' clears gblnOpt.
                Input(nFileNum, nYZ)
                If nYZ = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)
            Else '没有组合风的情况
                ' These reads mirror the wind branch field for field: 31 values with the integer n
                ' in the same position. Changing either branch's reads without the other would
                ' desynchronise the file.
                Input(nFileNum, F1)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A)
                Input(nFileNum, U)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A)
                Input(nFileNum, F1)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : Input(nFileNum, Bd)
                Input(nFileNum, F1) : Input(nFileNum, c) : Input(nFileNum, n) : Input(nFileNum, s)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, A) : Input(nFileNum, ZWk)
                Input(nFileNum, c) : Input(nFileNum, s) : Input(nFileNum, minR) : Input(nFileNum, U) : Input(nFileNum, A) : Input(nFileNum, F1)
                Input(nFileNum, nYZ)
            End If '============================================
        End With
    End Sub

End Class
