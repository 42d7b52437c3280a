' Writes two sections of a formwork-support calculation report into the shared rich-text control
' mdlPublic.frmTestMyControl.MyRechTxt1: an overall anti-overturning check, and a pole stability
' check with and without wind. Neither method calculates anything itself. Each reads already
' computed numbers in a fixed order from the open file nFileNum with Input, then formats them into
' formula lines, bitmaps and pass or fail verdicts. Because Input reads the file sequentially, the
' number and order of reads must match the file exactly, including values that are read only to
' skip them. A failed check sets the class-level flag gblnOpt to False, and neither method ever
' sets it back to True.
Imports DevExpress.XtraTreeList.Nodes
Imports System.Math
Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK

#Region "3《建筑施工模板安全技术规范》" '每步计算的各个调用函数都放在这里

    ''' <summary>
    ''' Reads and discards one leading string token, then branches on blnWind. In either branch it
    ''' reads seven Singles, then two Singles, then one Integer, so the file position after this
    ''' call is the same whether or not the check is printed.
    ''' </summary>
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String) '稳定验算---国标
        Dim strTmp As String = ""
        Input(nFileNum, strTmp)
        With mdlPublic.frmTestMyControl.MyRechTxt1
            If blnWind <> 0 Then
                .InsertLineString("依据规范GB51210-2016,模板支架应进行整体抗倾覆验算。")
                .InsertLineString("支架的抗倾覆验算应满足下式要求：")
                WriteS_U_D("        M" & "&T&" & "<M" & "&R&", True)
                WriteS_U_D("式中： M" & "&T&－支架的倾覆力矩设计值；", True)
                WriteS_U_D("　　　 M" & "&R&－支架的抗倾覆力矩设计值。", True)

                WriteSpace(16)
                ' The path is built by plain concatenation, so strPath must already end with a
                ' path separator for the bitmap to be found.
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100.0#, 100.0#, True)
                SetDefault()
                .InsertLineString("")


                ' The seven values are read in the order they appear in the resisting-moment
                ' formula below. fTmp_7 is the finished result and is printed as read, not
                ' recomputed from the others.
                Dim fTmp_1 As Single, fTmp_2 As Single, fTmp_3 As Single, fTmp_4 As Single, fTmp_5 As Single, fTmp_6 As Single, fTmp_7 As Single
                Dim i As Integer
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fTmp_3)
                Input(nFileNum, fTmp_4)
                Input(nFileNum, fTmp_5)
                Input(nFileNum, fTmp_6)
                Input(nFileNum, fTmp_7)
                WriteZWL_U_D("抗倾覆力矩:", True)
                ' The bracketed term is derived from three of the inputs. For example, fTmp_3=12,
                ' fTmp_2=2 and fTmp_4=3 print as 12/2/3 = 2.000. Single division by a zero fTmp_2
                ' or fTmp_4 gives Infinity or NaN rather than an exception.
                WriteZWL_U_D("M" & "&R&" & "=" + Format(fTmp_1, "###0.000") + "#2#" + "×" + Format(fTmp_2, "###0.000") + "×(" + Format(fTmp_3 / fTmp_2 / fTmp_4, "###0.000") + "+" + Format(fTmp_5, _
                "###0.000") + ")+" + "2×(" + Format(fTmp_6, "###0.000") + "×" + Format(fTmp_1, "###0.000") + "×" + Format(fTmp_2, "###0.000") + ")×" + Format(fTmp_1, "###0.000") + "/2=" + Format(fTmp_7, "###0.000") + "kN.m", True)

                ' fTmp_1 and fTmp_2 are reused for the overturning moment: the factor multiplied
                ' by 3 and gfImp_XiShu, and the result read from the file.
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                WriteZWL_U_D("倾覆力矩:", True)
                WriteZWL_U_D("M" & "&T&" & "=" + "3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(fTmp_1, "###0.000") + " = " + Format(fTmp_2, "###0.000") + "kN.m", True)

                ' Only a value of 1 counts as passing; 0 or any other integer takes the failing
                ' branch and clears gblnOpt.
                Input(nFileNum, i)
                If i = 1 Then
                    SetRed_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M" & "&T&" & " < M" & "&R&" & "，满足整体稳定性要求！", True)
                Else
                    SetGreen_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M" & "&T&" & " > M" & "&R&" & "，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
            Else
                ' These ten reads match the wind branch value for value. The values are discarded,
                ' but the reads keep the next section of the file aligned.
                Dim fTmp_1 As Single, fTmp_2 As Single, fTmp_3 As Single, fTmp_4 As Single, fTmp_5 As Single, fTmp_6 As Single, fTmp_7 As Single
                Dim i As Integer
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fTmp_3)
                Input(nFileNum, fTmp_4)
                Input(nFileNum, fTmp_5)
                Input(nFileNum, fTmp_6)
                Input(nFileNum, fTmp_7)
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, i)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True)
            End If

            SetDefault()
        End With
    End Sub

    ''' <summary>
    ''' Prints the pole stability check twice, first without wind and then with wind. Values
    ''' computed earlier (N, phi, A, W) are reused in the wind part, so the reads must stay in this
    ''' order.
    ''' </summary>
    Public Sub WriteMoBanGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String) '立杆稳定性计算---模板规范
        Dim fTmp_1 As Single, fTmp_2 As Single, fTmp_3 As Single, fTmp As Single
        Dim fArea As Single, fLen_a As Single, fPhi As Single, fStep As Single, fRadius As Single, fL0 As Single
        Dim fLambda As Single, fMw As Single, fN As Single, fNw As Single, fW As Single
        Dim nResult As Integer
        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100.0#, 100.0#, True, False)
            SetDefault(False)
            ' With nType = 1, N is a single value in the file. With any other nType, seven values
            ' follow: the support reaction, the self-weight with its two factors and its result,
            ' then the two addends and their sum.
            If nType = 1 Then
                Input(nFileNum, fN)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " + Format(fN, "###0.00") + "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)
                Input(nFileNum, fTmp)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fTmp, "###0.000") + "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                ' The self-weight line prints 0.9, fDeadL_XiShu and the two factors read here. The
                ' product fTmp is taken from the file, not multiplied out.
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fTmp)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = 0.9×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fTmp_1, "###0.000") + "×", False)
                .InsertString(Format(fTmp_2, "###0.000"), False)
                .InsertString("=" + Format(fTmp, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' N is shown as the sum of the two addends, for example 5.200 + 0.400 = 5.600. fN
                ' keeps this value for the stress formulas further down.
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("N = " + Format(fTmp_1, "###0.000"), False)
                .InsertString("+" + Format(fTmp_2, "###0.000"), False)
                .InsertString("=" + Format(fN, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If
            ' i is in cm, A in cm² and W in cm³. The formulas below scale them by 10, 100 and 1000
            ' to reach millimetres.
            Input(nFileNum, fRadius)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(fRadius, "###0.00") + "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, fArea)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" + Format(fArea, "###0.000") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fW)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" + Format(fW, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fTmp)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + Format(fTmp, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLen_a)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" + Format(fLen_a, "###0.00") + "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fStep)
            .InsertString("     h —— 最大步距，h=" + Format(fStep, "###0.00") + "m；", False)
            .InsertLineString("", False)
            ' l0 is printed as h + 2a, for example 1.50 + 2×0.20 = 1.900 m. The value shown is the
            ' one read from the file, not recalculated.
            Input(nFileNum, fL0)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度，取" + Format(fStep, "###0.000"), False)
            .InsertString("+2×" + Format(fLen_a, "###0.000"), False)
            .InsertString("=" + Format(fL0, "###0.000") + "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLambda)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            ' Slenderness is shown in millimetres on both sides. For example, l0 = 1.9 m and i =
            ' 1.58 cm give 1900/15.8 = 120, which passes.
            .InsertString(Format(fL0 * 1000, "###0") + "/", False)
            .InsertString(Format(fRadius * 10, "###0.0") + "=", False)
            .InsertString(Format(fLambda, "###0"), False)
            ' A slenderness of exactly 150 passes.
            If fLambda <= 150 Then
                .InsertString(" ≤150", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                .InsertString(" >150", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            ' The stability factor phi is read after the slenderness check and reused by both
            ' stress formulas.
            Input(nFileNum, fPhi)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format(fPhi, "###0.000") + "；", False)
            .InsertLineString("", False)
            Input(nFileNum, fTmp)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The printed stress converts kN to N and cm² to mm². For example, N = 10 kN, phi =
            ' 0.500 and A = 4.89 cm² show 10000/(0.500×489) = 40.900.
            .InsertString("=" + Format(fN * 1000, "###0"), False)
            .InsertString("/(" + Format(fPhi, "###0.000"), False)
            .InsertString("×" + Format(fArea * 100, "###0"), False)
            .InsertString(")=" + Format(fTmp, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' As with slenderness, only 1 passes. The stress fTmp itself is never compared with
            ' [f] here.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100.0#, 100.0#, True, False)
            SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("依据模板规范计算公式5.2.5-15:", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            .InsertString("=0.9×0.9×1.4W", False)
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
            ' The result Wk comes first in the file, before its three factors, so it is read into
            ' fTmp ahead of them.
            Input(nFileNum, fTmp)
            Input(nFileNum, fTmp_1)
            Input(nFileNum, fTmp_2)
            Input(nFileNum, fTmp_3)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " + Format(fTmp_1, "###0.000") + "×", False, False)
            .InsertString(Format(fTmp_2, "###0.000") + "×", False)
            .InsertString(Format(fTmp_3, "###0.000"), False)
            .InsertString("=" + Format(fTmp, "###0.000") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The step and the two pole spacings are read here only to be listed. Their values are
            ' not reused in the moment line below.
            Input(nFileNum, fTmp_1)
            Input(nFileNum, fTmp_2)
            Input(nFileNum, fTmp_3)
            .InsertString("      h —— 立杆的步距，" + Format(fTmp_1, "###0.00") + "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" + Format(fTmp_2, "###0.00") + "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(fTmp_3, "###0.00") + "m；", False)
            .InsertLineString("", False)
            ' Mw comes first, then the three factors of its formula. The third factor is printed
            ' twice to show the squared step. For example, 0.3, 1.0 and 1.5 give
            ' 1.134×0.3×1.0×2.25/10 ≈ 0.077.
            Input(nFileNum, fMw)
            Input(nFileNum, fTmp_1)
            Input(nFileNum, fTmp_2)
            Input(nFileNum, fTmp_3)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=0.9×0.9×1.4×" + Format(fTmp_1, "###0.000") + "×", False)
            .InsertString(Format(fTmp_2, "###0.000") + "×", False)
            .InsertString(Format(fTmp_3, "###0.000") + "×", False)
            .InsertString(Format(fTmp_3, "###0.000") + "/10=", False)
            .InsertString(Format(fMw, "###0.000") + "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值，参照模板规范公式5.2.5-14；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' Both branches read the same four values, with the divisor of the moment term third
            ' and Nw last. Only the printed load factors on the first two terms differ between
            ' them.
            If nType = 1 Then
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fTmp_3)
                Input(nFileNum, fNw)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=1.2×" + Format(fTmp_1, "###0.000"), False)
                .InsertString("+0.9×1.4×" + Format(fTmp_2, "###0.000"), False)
                .InsertString("+0.9×0.9×1.4×" + Format(fMw, "###0.000"), False)
                .InsertString("/" + Format(fTmp_3, "###0.000"), False)
                .InsertString("=" + Format(fNw, "###0.000") + "kN", False)
            Else
                Input(nFileNum, fTmp_1)
                Input(nFileNum, fTmp_2)
                Input(nFileNum, fTmp_3)
                Input(nFileNum, fNw)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=" + Format(fTmp_1, "###0.000"), False)
                .InsertString("+0.9×1.2×" + Format(fTmp_2, "###0.000"), False)
                .InsertString("+0.9×0.9×1.4×" + Format(fMw, "###0.000"), False)
                .InsertString("/" + Format(fTmp_3, "###0.000"), False)
                .InsertString("=" + Format(fNw, "###0.000") + "kN", False)
            End If
            .InsertLineString("", False)
            ' The wind stress adds a bending term, converting kN·m to N·mm and cm³ to mm³. For
            ' example, Mw = 0.05 and W = 5.08 give 50000/5080 ≈ 9.843, added to
            ' Nw×1000/(phi×A×100).
            Input(nFileNum, fTmp)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" + Format(fNw * 1000, "###0"), False)
            .InsertString("/(" + Format(fPhi, "###0.000"), False)
            .InsertString("×" + Format(fArea * 100, "###0"), False)
            .InsertString(")+" + Format(fMw * 1000 * 1000, "###0"), False)
            .InsertString("/" + Format(fW * 1000, "###0"), False)
            .InsertString("=" + Format(fTmp, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' The wind verdict follows the same rule as before: 1 passes, anything else clears
            ' gblnOpt. This is the last value this method reads.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

#End Region

End Class
