' Writes the vertical-pole stability part of a formwork calculation report into the shared
' rich-text control, pulling each number from an already open sequential file (nFileNum) with
' Input. The code computes none of the results: it prints each value it reads, the pass/fail flags
' included. Output goes in strict order, with no-wind checks (slenderness, then stress) first and
' an optional wind section after, so the sequence of Input calls must match how the file was
' written. A failed check clears the shared gblnOpt flag. nType and the nMark_wind field decide
' which values the file holds.
Imports System.Runtime.InteropServices
Imports System.Data.SQLite
Imports System.Math
Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    ''' <summary>
    ''' The attribute stops the JIT from inlining or optimizing this method.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Public Sub WriteMoBanGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' All quantities are Single and are filled only by Input; their units follow the printed
        ' text: kN for forces, cm, cm² and cm³ for section properties, m for lengths, N/mm² for
        ' stresses and kN.m for moments.
        Dim N As Single, gama_L As Single, A As Single, W As Single
        Dim lo As Single, lamda As Single, f As Single, i As Single
        Dim sigma As Single, l_a As Single, XishuItm As Single
        Dim N1 As Single, H1 As Single, NG As Single, NQ As Single, N2 As Single
        Dim Mw As Single, Wk As Single, Uz As Single, Us As Single, W0 As Single
        Dim h_w As Single, la_w As Single, lb_w As Single
        Dim KaiGuan As Integer
        Dim H As Single
        ' Every string and picture is appended to the same control in call order, so the order of
        ' the Insert calls is the report layout.
        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            ' The picture path is built by plain concatenation, so strPath must already end with a
            ' path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' nType fixes the record layout. With 1 the file holds a single N. Otherwise it holds
            ' seven values: N1, gama_L, H1, NG, then N1, NG and N again. One read too many or too
            ' few shifts every value after it.
            If nType = 1 Then
                '即立杆的轴心压力设计值
                Input(nFileNum, N)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)
                Input(nFileNum, N1)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(N1, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                Input(nFileNum, gama_L)
                Input(nFileNum, H1)
                Input(nFileNum, NG)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = 0.9×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(gama_L, "###0.000") & "×", False)
                .InsertString(Format(H1, "###0.000"), False)
                .InsertString("=" & Format(NG, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' The second N1 and NG overwrite the ones just printed, and N is printed as their
                ' sum's result exactly as read, not added here.
                Input(nFileNum, N1)
                Input(nFileNum, NG)
                Input(nFileNum, N)
                WriteSpace(16, False)
                .InsertString("N = " & Format(N1, "###0.000"), False)
                .InsertString("+" & Format(NG, "###0.000"), False)
                .InsertString("=" & Format(N, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' From here both layouts read the same sequence: i, A, W, f, a, h, lo, lamda and the
            ' stability coefficient.
            Input(nFileNum, i)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(i, "###0.00") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, A)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" & Format(A, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, W)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" & Format(W, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, f)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, l_a)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(l_a, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, H)
            .InsertString("     h —— 最大步距，h=" & Format(H, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' lo comes from the file; the text only presents it as h+2a. For example, h=1.5 and
            ' a=0.2 print as 1.500+2×0.200=1.900.
            Input(nFileNum, lo)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度，取" & Format(H, "###0.000"), False)
            .InsertString("+2×" & Format(l_a, "###0.000"), False)
            .InsertString("=" & Format(lo, "###0.000") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, lamda)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            ' The ratio is shown in millimetres: lo in m ×1000 and i in cm ×10, so lo=1.9 and
            ' i=1.58 print as 1900/15.8. The result shown is the lamda read, not this quotient.
            .InsertString(Format(lo * 1000, "###0") & "/", False)
            .InsertString(Format(i * 10, "###0.0") & "=", False)
            .InsertString(Format(lamda, "###0"), False)

            ' A slenderness of exactly 150 passes.
            If lamda <= 150 Then
                .InsertString(" ≤150", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                .InsertString(" >150", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                ' gblnOpt is only ever cleared here, never set back to True, so the caller must
                ' reset it before a report.
                gblnOpt = False
            End If
            SetDefault(False)

            ' The stability coefficient is read from the file. The "looked up from l0/i" wording
            ' only describes it.
            Input(nFileNum, XishuItm)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format(XishuItm, "###0.000") & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, sigma)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' N is converted from kN to N (×1000) and A from cm² to mm² (×100), so the quotient is
            ' in N/mm². For example, N=10, coefficient 0.5 and A=4.89 print as 10000/(0.500×489).
            .InsertString("=" & Format(N * 1000, "###0"), False)
            .InsertString("/(" & Format(XishuItm, "###0.000"), False)
            .InsertString("×" & Format(A * 100, "###0"), False)
            .InsertString(")=" & Format(sigma, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' KaiGuan is the stored verdict and is not compared with f here. Only 1 counts as a
            ' pass; any other value prints the failure text and clears gblnOpt.
            Input(nFileNum, KaiGuan)
            If KaiGuan = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            ' The wind section and all of its reads happen only when the nMark_wind field is
            ' exactly 1, so the file must hold these values in that case only.
            If nMark_wind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)

                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("依据模板规范计算公式5.2.5-15:", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                ' fLiveL_XiShu is a class field shown with two decimals in the formula text.
                .InsertString("=0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "W", False)
                WriteDownNote("k", False)
                .InsertString("l", False)
                WriteDownNote("a", False)
                .InsertString("h", False)
                WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)
                .InsertString("其中  W", False)
                WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                ' Wk is read before its three factors, and the printed product ends with this
                ' stored Wk rather than a computed one.
                Input(nFileNum, Wk)
                Input(nFileNum, Uz)
                Input(nFileNum, Us)
                Input(nFileNum, W0)
                WriteSpace(16, False)
                ' The ampersand-marked symbol text is passed to WriteZW_U_D, unlike the plain
                ' InsertString calls around it.
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(Uz, "###0.000") & "×", False, False)
                .InsertString(Format(Us, "###0.000") & "×", False)
                .InsertString(Format(W0, "###0.000"), False)
                .InsertString("=" & Format(Wk, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                Input(nFileNum, h_w)
                Input(nFileNum, la_w)
                Input(nFileNum, lb_w)
                .InsertString("      h —— 立杆的步距，" & Format(h_w, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(la_w, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(lb_w, "###0.00") & "m；", False)
                .InsertLineString("", False)

                ' After Mw the file repeats Wk, la_w and h_w, and these overwrite the values read
                ' just above.
                Input(nFileNum, Mw)
                Input(nFileNum, Wk)
                Input(nFileNum, la_w)
                Input(nFileNum, h_w)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(Wk, "###0.000") & "×", False)
                .InsertString(Format(la_w, "###0.000") & "×", False)
                .InsertString(Format(h_w, "###0.000") & "×", False)
                .InsertString(Format(h_w, "###0.000") & "/10=", False)
                .InsertString(Format(Mw, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值，参照模板规范公式5.2.5-14；", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' Both branches read NG, NQ, lb_w and N2 in the same order. They differ only in
                ' the printed coefficients: nType 1 shows 1.2 on NG, and the other layout shows NG
                ' bare and 1.2 on NQ. N2 is printed as read.
                If nType = 1 Then
                    Input(nFileNum, NG)
                    Input(nFileNum, NQ)
                    Input(nFileNum, lb_w)
                    Input(nFileNum, N2)
                    .InsertString("N", False)
                    WriteDownNote("w", False)
                    .InsertString("=1.2×" & Format(NG, "###0.000"), False)
                    .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(NQ, "###0.000"), False)
                    .InsertString("+0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(Mw, "###0.000"), False)
                    .InsertString("/" & Format(lb_w, "###0.000"), False)
                    .InsertString("=" & Format(N2, "###0.000") & "kN", False)
                Else
                    Input(nFileNum, NG)
                    Input(nFileNum, NQ)
                    Input(nFileNum, lb_w)
                    Input(nFileNum, N2)
                    .InsertString("N", False)
                    WriteDownNote("w", False)
                    .InsertString("=" & Format(NG, "###0.000"), False)
                    .InsertString("+0.9×1.2×" & Format(NQ, "###0.000"), False)
                    .InsertString("+0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(Mw, "###0.000"), False)
                    .InsertString("/" & Format(lb_w, "###0.000"), False)
                    .InsertString("=" & Format(N2, "###0.000") & "kN", False)
                End If
                .InsertLineString("", False)

                ' The combined stress reuses the coefficient and A from the no-wind check. Mw goes
                ' from kN.m to N.mm (×1,000,000) and W from cm³ to mm³ (×1000), so Mw=0.1 prints
                ' as 100000.
                Input(nFileNum, sigma)
                .InsertString("经计算得到", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString("=" & Format(N2 * 1000, "###0"), False)
                .InsertString("/(" & Format(XishuItm, "###0.000"), False)
                .InsertString("×" & Format(A * 100, "###0"), False)
                .InsertString(")+" & Format(Mw * 1000 * 1000, "###0"), False)
                .InsertString("/" & Format(W * 1000, "###0"), False)
                .InsertString("=" & Format(sigma, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' The second verdict flag is read the same way as the first. Only 1 is a pass, and
                ' any other value clears gblnOpt.
                Input(nFileNum, KaiGuan)
                If KaiGuan = 1 Then
                    WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub
End Class
