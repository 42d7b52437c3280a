' Writes the pole stability section of a formwork support calculation report into the rich-text
' control held by frmTestMyControl. Every number is taken from a sequential file already open as
' nFileNum; none is computed here. WriteMoBanGuiFan reads values with Input in a fixed order and
' prints each one beside its formula text, so the order and count of reads must match whatever
' wrote the file exactly. nType selects which axial-force breakdown is read, and each failed check
' clears the shared gblnOpt flag.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK
    ''' <summary>
    ''' Prints the check without wind, then the check with wind. Several locals are reused for
    ''' unrelated values, so only fN2 (stability coefficient), fA, fW and fN3 carry a value from one
    ''' section to a later one. With nType = 1 the first branch reads one value; any other nType
    ''' reads eight there. strPath must end with a path separator, because the bitmap file names are
    ''' appended to it directly.
    ''' </summary>
    Sub WriteMoBanGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fL0, fI, fA, fa1, fL, fPu, lamda, fN, fW As Single
        Dim nJg As Integer
        Dim fN1, fN2, fN3, fNw As Single
        Dim TXT1 As MyRechTxt2
        ' All text goes to this shared form control; the local only shortens access.
        TXT1 = frmTestMyControl.MyRechTxt1

        TXT1.InsertLineString("", False)
        TXT1.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        TXT1.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        If nType = 1 Then
            ' For this type only the design value is stored in the file, with no component
            ' breakdown.
            Input(nFileNum, fN)
            TXT1.InsertString("其中 N —— 立杆的轴心压力设计值，N = " + VB.Format(fN, "###0.00") + "kN", False)
            TXT1.InsertLineString("", False)
        Else
            TXT1.InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
            TXT1.InsertLineString("", False)
            Input(nFileNum, fPu)

            WriteSpace(16, False)

            TXT1.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            ' fPu is a scratch holder: the self-weight result overwrites it two reads later, and
            ' the strength value overwrites it after that, so each printed value must be used
            ' before the next read.
            TXT1.InsertString("=" & VB.Format(fPu, "###0.000") & "kN" & " (已经包括组合系数)", False)
            TXT1.InsertLineString("", False)
            Input(nFileNum, fN1)
            Input(nFileNum, fN2)
            Input(nFileNum, fPu)

            WriteSpace(16, False)

            TXT1.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            ' fDeadL_XiShu is not read from the file but taken from the instance, so this printed
            ' factor reflects current object state while the other operands and the result come
            ' from the file.
            TXT1.InsertString(" = 0.9×" & VB.Format(fDeadL_XiShu, "###0.00") & "×" & VB.Format(fN1, "###0.000") & "×" & VB.Format(fN2, "###0.000"), False)
            TXT1.InsertString("=" & VB.Format(fPu, "###0.000") & "kN", False)
            TXT1.InsertLineString("", False)
            Input(nFileNum, fN1)
            Input(nFileNum, fN2)
            ' fN, the total axial force, is kept until the stress line divides it by the section;
            ' both branches must leave it set before the common part below.
            Input(nFileNum, fN)

            WriteSpace(16, False)

            TXT1.InsertString("N = " & VB.Format(fN1, "###0.000"), False)
            TXT1.InsertString("+" & VB.Format(fN2, "###0.000"), False)
            TXT1.InsertString("=" & VB.Format(fN, "###0.000") & "kN", False)
            TXT1.InsertLineString("", False)
        End If
        Input(nFileNum, fI)
        TXT1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & VB.Format(fI, "###0.00") & "cm；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fA)
        TXT1.InsertString("　　 A", False)
        TXT1.InsertString(" —— 立杆净截面面积，A", False)
        TXT1.InsertString("=" & VB.Format(fA, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        TXT1.InsertString("；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fW)
        TXT1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        TXT1.InsertString("=" & VB.Format(fW, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        TXT1.InsertString("；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fPu)
        TXT1.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        TXT1.InsertString("[f] = " & VB.Format(fPu, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        TXT1.InsertString("；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fa1)
        TXT1.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & VB.Format(fa1, "###0.00") & "m；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fL)
        TXT1.InsertString("     h —— 最大步距，h=" & VB.Format(fL, "###0.00") & "m；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fL0)
        TXT1.InsertString("      l", False)
        WriteDownNote("0", False)
        ' The length is printed as h + 2a from fL and fa1, but the result shown is the separate
        ' fL0 read from the file. For example, h = 1.500 and a = 0.200 print as 1.500+2×0.200,
        ' followed by whatever fL0 holds.
        TXT1.InsertString(" —— 计算长度，取" + VB.Format(fL, "###0.000"), False)
        TXT1.InsertString("+2×" + VB.Format(fa1, "###0.000"), False)
        TXT1.InsertString("=" + VB.Format(fL0, "###0.000") & "m；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, lamda)
        TXT1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        TXT1.InsertString(" —— 长细比，为", False)
        ' The ratio is shown in millimetres: fL0 (m) × 1000 over fI (cm) × 10. For example, l0 =
        ' 1.9 m and i = 1.58 cm print as 1900/15.8. The value after = is the file's lamda, rounded
        ' to a whole number by the format.
        TXT1.InsertString(VB.Format(fL0 * 1000, "###0") + "/", False)
        TXT1.InsertString(VB.Format(fI * 10, "###0.0") + "=", False)
        TXT1.InsertString(VB.Format(lamda, "###0"), False)
        ' Values up to and including 150 pass.
        If lamda <= 150 Then
            TXT1.InsertString(" ≤150", False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            TXT1.InsertString(" >150", False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' A failure only clears gblnOpt; writing continues, so the rest of the report is still
            ' produced.
            gblnOpt = False
        End If
        SetDefault(False)

        ' fN2 now holds the stability coefficient and must not be read into again before the wind
        ' check reuses it.
        Input(nFileNum, fN2)
        TXT1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        TXT1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        TXT1.InsertString("/i 查表得到", False)
        TXT1.InsertString(VB.Format(fN2, "###0.000") & "；", False)
        TXT1.InsertLineString("", False)

        Input(nFileNum, fPu)
        TXT1.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' Units are converted for N/mm²: kN × 1000 gives N, and cm² × 100 gives mm². For example,
        ' N = 10.5 kN and A = 4.89 cm² print as 10500/(φ×489).
        TXT1.InsertString("=" & VB.Format(fN * 1000, "###0") & "/(" + VB.Format(fN2, "###0.000"), False)
        TXT1.InsertString("×" + VB.Format(fA * 100, "###0") & ")=" + VB.Format(fPu, "###0.000"), False)
        TXT1.InsertString("N/mm", False)
        WriteUpNote("2", False)
        TXT1.InsertString("；", False)
        TXT1.InsertLineString("", False)

        ' The pass/fail result comes from the file as an integer; only 1 counts as a pass, and any
        ' other value is reported as a failure and clears gblnOpt.
        Input(nFileNum, nJg)
        If nJg = 1 Then
            WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        TXT1.InsertLineString("", False)

        SetDefault(False)
        TXT1.InsertLineString("", False)
        TXT1.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
        TXT1.InsertLineString("", False)

        WriteSpace(16, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
        SetDefault(False)
        TXT1.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
        WriteDownNote("W", False)
        TXT1.InsertString("依据模板规范计算公式5.2.5-15:", False)

        TXT1.InsertLineString("", False)

        TXT1.InsertString("                 M", False)
        WriteDownNote("W", False)
        TXT1.InsertString("=0.9×0.9×1.4W", False)
        WriteDownNote("k", False)
        TXT1.InsertString("l", False)
        WriteDownNote("a", False)
        TXT1.InsertString("h", False)
        WriteUpNote("2", False)
        TXT1.InsertString("/10", False)
        TXT1.InsertLineString("", False)

        TXT1.InsertString("其中  W", False)
        WriteDownNote("k", False)
        TXT1.InsertString(" ——  风荷载标准值(kN/m", False)
        WriteUpNote("2", False)
        TXT1.InsertString(")；", False)
        TXT1.InsertLineString("", False)

        ' Four values are read: the result first, then the three factors printed in the product,
        ' so the result precedes its operands in the file.
        Input(nFileNum, fPu)
        Input(nFileNum, fa1)
        Input(nFileNum, fL)
        Input(nFileNum, fI)

        WriteSpace(16, False)

        WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & VB.Format(fa1, "###0.000") & "×", False, False)
        TXT1.InsertString(VB.Format(fL, "###0.000") & "×", False)
        TXT1.InsertString(VB.Format(fI, "###0.000"), False)
        TXT1.InsertString("=" & VB.Format(fPu, "###0.000") + "kN/m", False)
        WriteUpNote("2", False)
        TXT1.InsertLineString("", False)

        ' These reads replace the wind factors printed above; fa1, fL and fI now hold the step,
        ' the windward spacing and the perpendicular spacing.
        Input(nFileNum, fa1)
        Input(nFileNum, fL)
        Input(nFileNum, fI)
        TXT1.InsertString("      h —— 立杆的步距，" + VB.Format(fa1, "###0.00") & "m；", False)

        TXT1.InsertLineString("", False)

        TXT1.InsertString("      l", False)
        WriteDownNote("a", False)
        TXT1.InsertString(" —— 立杆迎风面的间距，" + VB.Format(fL, "###0.00") & "m；", False)
        TXT1.InsertLineString("", False)

        TXT1.InsertString("      l", False)
        WriteDownNote("b", False)
        TXT1.InsertString(" —— 与迎风面垂直方向的立杆间距，" + VB.Format(fI, "###0.00") & "m；", False)

        TXT1.InsertLineString("", False)

        ' fN3, the wind moment, is read ahead of its factors and kept for two later uses: the
        ' axial force with wind and the bending term of the final stress.
        Input(nFileNum, fN3)
        Input(nFileNum, fa1)
        Input(nFileNum, fL)
        Input(nFileNum, fI)
        TXT1.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        TXT1.InsertString("=0.9×0.9×1.4×" & VB.Format(fa1, "###0.000"), False)
        TXT1.InsertString("×" & VB.Format(fL, "###0.000"), False)
        TXT1.InsertString("×" & VB.Format(fI, "###0.000"), False)
        TXT1.InsertString("×" & VB.Format(fI, "###0.000"), False)
        TXT1.InsertString("/10=" & VB.Format(fN3, "###0.000") + "kN.m；", False)

        TXT1.InsertLineString("", False)

        TXT1.InsertString("      N", False)
        WriteDownNote("w", False)
        TXT1.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值，参照模板规范公式5.2.5-14；", False)
        TXT1.InsertLineString("", False)

        WriteSpace(16, False)
        ' Both branches read the same four values in the same order and differ only in the printed
        ' coefficient text, so the file layout of this part does not depend on nType.
        If nType = 1 Then
            Input(nFileNum, fa1)
            Input(nFileNum, fL)
            Input(nFileNum, fI)
            Input(nFileNum, fNw)
            TXT1.InsertString("N", False)
            WriteDownNote("w", False)
            TXT1.InsertString("=1.2×" & VB.Format(fa1, "###0.000"), False)
            TXT1.InsertString("+0.9×1.4×" & VB.Format(fL, "###0.000"), False)
            TXT1.InsertString("+0.9×0.9×1.4×" & VB.Format(fN3, "###0.000"), False)
            TXT1.InsertString("/" + VB.Format(fI, "###0.000"), False)
            TXT1.InsertString("=" & VB.Format(fNw, "###0.000") + "kN", False)
        Else
            Input(nFileNum, fa1)
            Input(nFileNum, fL)
            Input(nFileNum, fI)
            Input(nFileNum, fNw)
            TXT1.InsertString("N", False)
            WriteDownNote("w", False)
            TXT1.InsertString("=" & VB.Format(fa1, "###0.000"), False)
            TXT1.InsertString("+0.9×1.2×" & VB.Format(fL, "###0.000"), False)
            TXT1.InsertString("+0.9×0.9×1.4×" & VB.Format(fN3, "###0.000"), False)
            TXT1.InsertString("/" + VB.Format(fI, "###0.000"), False)
            TXT1.InsertString("=" & VB.Format(fNw, "###0.000") + "kN", False)
        End If

        TXT1.InsertLineString("", False)

        Input(nFileNum, fPu)
        TXT1.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        TXT1.InsertString("=" & VB.Format(fNw * 1000, "###0") & "/(" + VB.Format(fN2, "###0.000"), False)
        ' The bending term converts kN·m to N·mm by 1000 × 1000, and cm³ to mm³ by 1000. For
        ' example, M = 0.120 kN·m and W = 5.08 cm³ print as 120000/5080.
        TXT1.InsertString("×" + VB.Format(fA * 100, "###0") & ")+" + VB.Format(fN3 * 1000 * 1000, "###0"), False)
        TXT1.InsertString("/" + VB.Format(fW * 1000, "###0") & "=" + VB.Format(fPu, "###0.000"), False)
        TXT1.InsertString("N/mm", False)
        WriteUpNote("2", False)
        TXT1.InsertString("；", False)
        TXT1.InsertLineString("", False)

        ' As in the first check, only 1 counts as a pass, and any other value clears gblnOpt.
        Input(nFileNum, nJg)
        If nJg = 1 Then
            WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        TXT1.InsertLineString("", False)

        SetDefault(False)
        ' Only the local reference is released; the control itself stays on the form.
        TXT1 = Nothing
    End Sub

End Class
