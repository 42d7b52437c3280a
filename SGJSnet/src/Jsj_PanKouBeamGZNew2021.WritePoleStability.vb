' Writes the pole-stability section of a calculation report into the shared rich-text control,
' taking every number from a file that is already open and read in strict sequence with Input. The
' text, formula bitmaps and symbol glyphs are interleaved with these reads, so the read order must
' match the order in which the file was written. A failed slenderness or stress check clears
' gblnOpt. When blnWind is not 1, the wind values are still read but not shown, so the file
' position stays in step for the caller.
Imports GarlaVikmon.Internal
Imports PKPMCC.Data
Imports PKPMCC
Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK


#Region "模块变量"

#End Region
#Region "验算主执行程序"

    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim sTmp As String = "", nTmp As Integer
        Dim dDeadL_Static As Single, dGangJiaL As Single, dDeadL As Single, dLiveL As Single, dDeadL_N As Single, dTotalL As Single
        Dim dZuHeXiShu As Single, fVal2 As Single, fFv As Single, fVal3 As Single, fVal4 As Single, dTmpN As Single
        ' The first field is read into sTmp and never used, but the read still moves the file past
        ' that field.
        Input(nFileNum, sTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' strPath is joined directly to "BMP\", so it must already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)
            ' A code of 9 changes only the label to the double-channel support beam. Both branches
            ' read the same single reaction value, so the read sequence is the same either way.
            Input(nFileNum, nTmp)
            If nTmp = 9 Then
                '双槽钢托梁的最大支座反力 N1=4.853kN (已经包括组合系数)
                Input(nFileNum, dZuHeXiShu)
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(dZuHeXiShu, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, dZuHeXiShu)
                WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(dZuHeXiShu, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If
            ' Each printed result is read from the file, not computed here. For example, the
            ' factor times fFv is shown with dGangJiaL as its product, so a mismatch in the file
            ' would print as written.
            Input(nFileNum, fFv)
            Input(nFileNum, dGangJiaL)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fFv, "###0.000"), False)
            .InsertString("=" & Format(dGangJiaL, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' The total is printed as fFv + fVal2 = dTotalL. All three are fresh reads, and fFv
            ' reuses the variable that held the self-weight base just above.
            Input(nFileNum, fFv)
            Input(nFileNum, fVal2)
            Input(nFileNum, dTotalL)
            WriteSpace(16, False)
            .InsertString(" N = " & Format(fFv, "###0.000"), False)
            .InsertString("+" & Format(fVal2, "###0.000"), False)
            .InsertString("=" & Format(dTotalL, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            ' Glyph index 5 is placed where the stability coefficient is labelled. The same index
            ' is used again at the later φ values.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' The radius of gyration (cm) stays in fVal4 until the end of the method. The
            ' slenderness lines at 133 and 260 need it, so fVal4 must not be reused before then.
            Input(nFileNum, fVal4)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fVal4, "###0.00"), False)
            .InsertLineString("", False)
            ' The net area (cm²) stays in fVal3 for the stress lines at 148 and 267.
            Input(nFileNum, fVal3)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(fVal3, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, dTmpN)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(dTmpN, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            Input(nFileNum, dZuHeXiShu)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(dZuHeXiShu, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = h'", False)
            WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            Input(nFileNum, dTmpN)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(dTmpN, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            Input(nFileNum, dLiveL)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(dLiveL, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' The following reads give, in order: axial force N in kN (dTotalL), effective length
            ' in m (fFv), slenderness (fVal2), stability coefficient (dDeadL_Static) and stress in
            ' N/mm² (dZuHeXiShu). The earlier meanings of these variables no longer apply.
            Input(nFileNum, dTotalL)
            Input(nFileNum, fFv)
            Input(nFileNum, fVal2)

            Input(nFileNum, dDeadL_Static)
            Input(nFileNum, dZuHeXiShu)
            WriteS_U_D("l&0&=" & Format(fFv, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Both values are converted to mm so that the displayed ratio matches the slenderness.
            ' For example, 1.500 m and i = 1.59 cm print as "1500/15.9=", followed by the fVal2
            ' read from the file.
            WriteS_U_D("=" & Format(fFv * 1000, "###0") & "/" & Format(fVal4 * 10, "###0.0") &
                       "=" & Format(fVal2, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(dDeadL_Static, "###0.000"), False)
            .InsertLineString("", False)
            ' This slenderness check is the only comparison made in the method itself, against the
            ' limit 150. For example, 94.340 passes and 151.2 fails and clears gblnOpt.
            If fVal2 <= 150 Then
                .InsertString("长细比  λ≤ 150，", False)
                WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString("长细比  λ ＞ 150，", False)
                WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' N is converted from kN to N (×1000) and the area from cm² to mm² (×100), so that
            ' N/(φA) is shown in N/mm². For example, 10.000 kN with φ = 0.600 prints as
            ' "10000/(0.600×…)".
            WriteS_U_D("=" & Format(dTotalL * 1000, "###0") & "/(" & Format(dDeadL_Static, "###0.000") _
                       & "×" & CStr(fVal3 * 100) & ")=" & Format(dZuHeXiShu, "###0.000") & "N/mm#2#,", False, False)
            ' Whether the check passes is decided by the stored flag (1 means pass), not by
            ' comparing σ with [f] here.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            ' blnWind is declared outside this method. Only the value 1 shows the wind-load part;
            ' any other value takes the silent-read branch below.
            If blnWind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False)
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
                ' This reads Wk (kN/m²) and then its three factors. The printed line shows the
                ' factors multiplied and then the stored result.
                Input(nFileNum, dZuHeXiShu)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                WriteSpace(16, False)
                .InsertString("W", False)
                WriteDownNote("k", False)
                .InsertString("=" & Format(dLiveL, "###0.000") & "×", False)
                .InsertString(Format(dDeadL, "###0.000") & "×", False)
                .InsertString(Format(dDeadL_N, "###0.000"), False)
                .InsertString("=" & Format(dZuHeXiShu, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' dLiveL, dDeadL and dDeadL_N are reused here as step height h, windward spacing
                ' la and perpendicular spacing lb.
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                .InsertString("      h —— 立杆的步距，" & Format(dLiveL, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(dDeadL, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(dDeadL_N, "###0.00") & "m；", False)
                .InsertLineString("", False)
                ' Read in order: the wind moment Mw (kN·m), then the coefficient and spacing
                ' values for its formula. The last value is printed twice to form the squared
                ' step-height term h².
                Input(nFileNum, fVal2)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(dLiveL, "###0.000") & "×", False)
                .InsertString(Format(dDeadL, "###0.000") & "×", False)
                .InsertString(Format(dDeadL_N, "###0.000") & "×", False)
                .InsertString(Format(dDeadL_N, "###0.000") & "/10=", False)
                .InsertString(Format(fVal2, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' These reads supply the two load terms, the moment, the divisor and the resulting
                ' axial force Nw in kN.
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, fVal2)
                Input(nFileNum, dTotalL)
                .InsertString("立杆N", False)
                WriteDownNote("w", False)
                ' When nType is 2, the first term is printed without a factor and the second is
                ' multiplied by fDeadL_XiShu. For any other type, fDeadL_XiShu and fLiveL_XiShu
                ' are used. This affects only the displayed formula, not the stored total.
                If nType = 2 Then
                    .InsertString("=" & Format(dLiveL, "###0.000"), False)
                    .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(dDeadL, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(dLiveL, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(dDeadL, "###0.000"), False)
                End If
                .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") &
                       "×" & Format(fVal2, "###0.000"), False)
                .InsertString("/" & Format(dDeadL_N, "###0.000"), False)
                .InsertString("=" & Format(dTotalL, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' Read in order: Nw (kN), effective length (m), slenderness, φ, moment (kN·m),
                ' section modulus (cm³) and the combined stress (N/mm²).
                Input(nFileNum, dTmpN)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, fVal2)
                Input(nFileNum, fFv)
                Input(nFileNum, dDeadL_Static)

                WriteS_U_D("l&0&=" & CStr(dLiveL) & "m；", False, False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(dLiveL * 1000, "###0") & "/" & Format(fVal4 * 10, "###0.0") &
                           "=" & Format(dDeadL, "###0.000") & ",    ", False, False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(dDeadL_N, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The moment is converted from kN·m to N·mm (×1,000,000) and the modulus from cm³
                ' to mm³ (×1000). This makes the added M/W term N/mm², the same unit as N/(φA).
                WriteS_U_D("=" & Format(dTmpN * 1000, "###0") & "/(" & Format(dDeadL_N, "###0.000") _
                           & "×" & CStr(fVal3 * 100) & ")+" & Format(fVal2 * 1000 * 1000, "###0") & "/" & Format(fFv * 1000, "###0") &
                           "=" & Format(dDeadL_Static, "###0.000") & "N/mm#2#,", False, False)
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False

                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)
            Else
                ' These 24 reads use the same variables, in the same order and with the same
                ' count, as the wind branch above. Nothing is written. The only purpose is to move
                ' the file position to the same place, so the caller's next read starts at the
                ' right field. If either branch changes, the other must be changed to match.
                Input(nFileNum, dZuHeXiShu)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, fVal2)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, fVal2)
                Input(nFileNum, dTotalL)

                Input(nFileNum, dTmpN)
                Input(nFileNum, dLiveL)
                Input(nFileNum, dDeadL)
                Input(nFileNum, dDeadL_N)
                Input(nFileNum, fVal2)
                Input(nFileNum, fFv)


                Input(nFileNum, dDeadL_Static)
                Input(nFileNum, nTmp)
            End If
            ' This closing advice is written whether or not the wind part was shown.
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With


    End Sub
#End Region

End Class
