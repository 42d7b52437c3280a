' Writes the pole stability and secondary joist sections of a plate-buckle high formwork
' calculation report into the shared rich-text control MyRechTxt1, using text, formula bitmaps and
' sub/superscripts. Almost every number comes from an already open sequential file, read one field
' at a time with Input; the only value computed here is the joist concentrated force. Each routine
' therefore relies on its Input calls running in exactly the order the file was written, including
' reads whose values are discarded. A failed check sets the shared gblnOpt to False, so that flag
' records whether any check in the report failed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK

    '高支模立杆的稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim IntFlag As Integer
        ' These Single variables are reused across the formula blocks, so a variable's meaning
        ' depends on which Input call last filled it rather than on its name.
        Dim strValue2, strValue3, strValue11, strValue12, strValue13, strValue18 As Single
        Dim strValue5, strValue6, strValue7 As Single
        Dim strValue15, strValue16 As Single
        Dim strValue25 As Single
        Dim strValue17 As Single
        Dim strPart As String = ""
        ' Reads the leading field of this section and discards it, so the numeric reads that
        ' follow line up with the file's layout.
        Input(nFileNum, strPart)
        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' strPath is joined directly to "BMP\", so it must already end with a path separator
            ' or the bitmap path will be malformed.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            ' The axial force N is read here for its definition line, and read again before the
            ' stress formula, because the file stores it twice.
            Input(nFileNum, strValue18)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & VB.Format(strValue18, "###0.00") & "kN", False)

            .InsertLineString("", False)
            .InsertString("     ", False)
            ' The image index matches the label that follows it: 5 comes before the stability
            ' coefficient, 6 before the computed stress and 7 before the slenderness ratio.
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' The radius of gyration i stays in memory in cm and is reused later, multiplied by
            ' 10, as the millimetre denominator of both slenderness lines.
            Input(nFileNum, strValue17)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & VB.Format(strValue17, "###0.00"), False)
            .InsertLineString("", False)
            ' The net area A in cm² is kept for both stress lines, where it is multiplied by 100
            ' to give mm².
            Input(nFileNum, strValue12)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            Call WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & VB.Format(strValue12, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, strValue25)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Call WriteUpNote("3", False)
            .InsertString(")；W = " & VB.Format(strValue25, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            Input(nFileNum, strValue3)

            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & VB.Format(strValue3, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = h", False)
            Call WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            ' The correction factor η is printed with three decimals, unlike the two-decimal
            ' geometry values around it.
            Input(nFileNum, strValue11)
            .InsertString("     η—— 计算长度修正系数，取值为" & VB.Format(strValue11, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)

            Input(nFileNum, strValue13)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & VB.Format(strValue13, "###0.00") & "m；", False)
            .InsertLineString("", False) '2005.07.13 now

            ' Reads the calculation block in file order: N in kN, calculation length l0 in m,
            ' slenderness λ, stability coefficient φ and stress σ, overwriting the earlier values
            ' in these variables.
            Input(nFileNum, strValue18)
            Input(nFileNum, strValue13)
            Input(nFileNum, strValue2)
            Input(nFileNum, strValue5)
            Input(nFileNum, strValue3)


            Call WriteS_U_D("l&0&" & "=" & VB.Format(strValue13, "###0.000") & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            ' Shows λ as l0 in mm over i in mm; for example, l0 = 1.500 m and i = 1.59 cm print as
            ' 1500/15.9 = 94.340, where 94.340 is the value read from the file, not recomputed
            ' here.
            Call WriteS_U_D("=" & VB.Format(strValue13 * 1000, "###0") & "/" & VB.Format(strValue17 * 10, "###0.0") & "=" & VB.Format(strValue2, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & VB.Format(strValue5, "###0.000"), False)
            .InsertLineString("", False)
            ' The 150 limit is applied to the λ read from the file; a larger value is reported as
            ' a failure and clears gblnOpt.
            If strValue2 <= 150 Then
                .InsertString("长细比  λ≤ 150，", False)

                Call WriteW("长细比验算满足要求!", True, True, False)

            Else
                .InsertString("长细比  λ ＞ 150，", False)
                Call WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)

                gblnOpt = False
            End If
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            ' Shows σ = N/(φA) in N/mm², with N converted from kN to N and A from cm² to mm²; for
            ' example, N = 10 kN, φ = 0.500 and A = 4.24 print as 10000/(0.500×424).
            Call WriteS_U_D("=" & VB.Format(strValue18 * 1000, "###0") & "/(" & VB.Format(strValue5, "###0.000") & "×" & (strValue12 * 100) & ")" & _
                                   "=" & VB.Format(strValue3, "###0.000") & "N/mm#2#,", True, False)

            ' The stress comparison is made when the file is produced; a flag of 1 means pass, and
            ' any other value prints the failure text and clears gblnOpt.
            Input(nFileNum, IntFlag)
            If IntFlag = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)

            ' blnWind decides whether the wind block is printed; both branches read the same
            ' fields, so the file stays aligned either way.
            If blnWind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                Call WriteDownNote("W", False)
                .InsertString("依据扣件脚手架规范计算公式5.2.9", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                Call WriteDownNote("W", False)
                ' The moment line uses the class-level factor gfLiveL_XiShu, while the Nw line
                ' further down uses fLiveL_XiShu and fDeadL_XiShu.
                .InsertString("=0.9×" & VB.Format(gfLiveL_XiShu, "###0.00") & "W", False)

                Call WriteDownNote("k", False)
                .InsertString("l", False)

                Call WriteDownNote("a", False)

                .InsertString("h", False)

                Call WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)
                .InsertString("其中  W", False)
                Call WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                ' The file stores the wind standard value Wk first, then its three factors, so
                ' strValue3 is printed last as the product of the other three.
                Input(nFileNum, strValue3)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Call WriteSpace(16, False)
                Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0&" & " = " & VB.Format(strValue13, "###0.000") & "×", False, False)
                .InsertString(VB.Format(strValue2, "###0.000") & "×", False)
                .InsertString(VB.Format(strValue5, "###0.000"), False)
                .InsertString("=" & VB.Format(strValue3, "###0.000") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False) '2005.07.13 na

                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                .InsertString("      h —— 立杆的步距，" & VB.Format(strValue13, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                Call WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & VB.Format(strValue2, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                Call WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & VB.Format(strValue5, "###0.00") & "m；", False)
                .InsertLineString("", False)
                ' The file stores the moment result Mw first, then its factors Wk, la and h.
                Input(nFileNum, strValue6)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                '----------20050702 解决15的b偏下了!!

                .InsertString("风荷载产生的弯矩 M", False)
                Call WriteDownNote("w", False)
                .InsertString("=0.9×" & VB.Format(gfLiveL_XiShu, "###0.00") & "×" & VB.Format(strValue13, "###0.000") & "×", False)
                .InsertString(VB.Format(strValue2, "###0.000") & "×", False)
                .InsertString(VB.Format(strValue5, "###0.000") & "×", False)
                ' strValue5 (h) is printed twice to form the h² term of Mw =
                ' 0.9·factor·Wk·la·h²/10.
                .InsertString(VB.Format(strValue5, "###0.000") & "/10=", False)
                .InsertString(VB.Format(strValue6, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                Call WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                ' Reads the dead load term, the live load term, the divisor and Mw, then the
                ' resulting Nw as the fifth value, in that order.
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue6)
                Input(nFileNum, strValue7)
                .InsertString("立杆N", False)
                Call WriteDownNote("w", False) '2005.07.13 na

                .InsertString("=" & VB.Format(fDeadL_XiShu, "###0.000") & "×" & VB.Format(strValue13, "###0.000"), False)
                .InsertString("+" & VB.Format(fLiveL_XiShu, "###0.000") & "×" & VB.Format(strValue2, "###0.000"), False)
                .InsertString("+0.9×" & VB.Format(fLiveL_XiShu, "###0.000") & "×" & VB.Format(strValue6, "###0.000"), False)
                .InsertString("/" & VB.Format(strValue5, "###0.000"), False)
                .InsertString("=" & VB.Format(strValue7, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Reads N, l0, λ, φ, Mw, the section modulus and the combined stress; these are
                ' the seven values the combined stress line below needs.
                Input(nFileNum, strValue18)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue15)
                Input(nFileNum, strValue16)
                Input(nFileNum, strValue3)
                Call WriteS_U_D("l&0&" & "=" & (strValue13) & "m；", False, False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" & VB.Format(strValue13 * 1000, "###0") & "/" & VB.Format(strValue17 * 10, "###0.0") & "=" & VB.Format(strValue2, "###0.000") & ",    ", False, False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & VB.Format(strValue5, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                ' The bending term converts Mw from kN·m to N·mm (×10⁶) and the modulus from cm³
                ' to mm³ (×1000); for example, Mw = 0.050 and W = 4.49 print as 50000/4490.
                Call WriteS_U_D("=" & VB.Format(strValue18 * 1000, "###0") & "/(" & VB.Format(strValue5, "###0.000") & "×" & (strValue12 * 100) & ")+" & _
                                      VB.Format(strValue15 * 1000 * 1000, "###0") & "/" & VB.Format(strValue16 * 1000, "###0") & _
                                      "=" & VB.Format(strValue3, "###0.000") & "N/mm#2#,", True, False)


                Input(nFileNum, IntFlag)
                If IntFlag = 1 Then
                    Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
                .InsertLineString("", False)
                Call SetDefault(False)
            Else
                ' Reads and discards the same 24 fields the wind branch consumes (4, 3, 4, 5 and 7
                ' values plus the pass flag), so later sections start at the same file position
                ' whether or not wind is included.
                Input(nFileNum, strValue3)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue6)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue6)
                Input(nFileNum, strValue7)
                Input(nFileNum, strValue18)
                Input(nFileNum, strValue13)
                Input(nFileNum, strValue2)
                Input(nFileNum, strValue5)
                Input(nFileNum, strValue15)
                Input(nFileNum, strValue16)
                Input(nFileNum, strValue3)
                Input(nFileNum, IntFlag)
            End If

            Call WriteSpace(8, False)
            ' This construction advice is written after every stability section, whether or not
            ' wind is considered and whether or not the checks pass.
            .InsertLineString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        End With

    End Sub

    '计算次龙骨(木龙骨)强度和挠度
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the uniform load section for the secondary joists from the same sequential file,
        ' then hands the rest of the file to the shared report routine for the joist strength and
        ' deflection checks.
        Dim strValue1, strValue2, strValue4 As Single
        Dim strPart As String = ""
        ' Reads the leading section field and discards it, matching WritePoleStability.
        Input(nFileNum, strPart)
        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("次龙骨按照均布荷载计算。", False)
            .InsertLineString("", False)

            Call SetBlackBold(False)
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianLoad receives the same file number, so any fields it reads come before the
            ' three values read next.
            Call WriteLianLoad(nFileNum, strPath)

            Input(nFileNum, strValue1)
            Input(nFileNum, strValue2)
            Input(nFileNum, strValue4)
            .InsertString("计算单元内的次龙骨集中力为(" & VB.Format(strValue1, "###0.000") & "+", False)
            .InsertString(VB.Format(strValue2, "###0.000") & ")×", False)
            .InsertString(VB.Format(strValue4, "###0.000"), False)
            ' This force is the only value computed here rather than read; for example,
            ' (1.200+0.800)×0.300 prints 0.600 kN.
            .InsertString("=" & VB.Format((strValue1 + strValue2) * strValue4, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
        With mdlPublic.frmTestMyControl.MyRechTxt1
            Call SetBlackBold(False)
            Call WriteT3("2.次龙骨的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' The joist checks are written by the shared routine with selector 4 and the class's
            ' importance factor, continuing to read from the current file position.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)
        End With
    End Sub

End Class
