' Writes the pole-stability section of a calculation report into frmTestMyControl.MyRechTxt1,
' printing figures that were computed earlier and stored in a sequential file.
' WritePoleStability_CECS reads those figures with Input from nFileNum in exactly the order the
' file holds them, so every Input here must stay in step with whatever wrote the file. nType
' chooses how the axial load is described. The class-level nMark_SB chooses between a single
' effective-length check and a top/non-top segment check, and nMark_wind adds wind-load checks to
' the latter. Only the slenderness ratio is computed here; stresses and pass/fail flags come from
' the file, and each reported failure clears gblnOpt.
Partial Public Class Jsj_SMB_High
    Inherits ClsBK
    ''' <summary>
    ''' nFileNum must already be open for sequential input and positioned at this section's record.
    ''' strPath prefixes the BMP folder for the formula images. Values arrive only through Input, so
    ''' reading one field too few or too many shifts every later value into the wrong variable.
    ''' </summary>
    Private Sub WritePoleStability_CECS(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strKey As String = ""

        Dim fNJSL As Single                              ''立杆的轴心压力设计值
        Dim fNJSL_2 As Single                            ''立杆的轴心压力设计值

        Dim fJgLan As Single
        Dim fJgLan_2 As Single
        Dim fHengLanSup As Single                        ''横杆的最大支座反力

        ' Reused for several figures in turn: pipe self-weight, then the design strength [f], then
        ' each stress σ. Each line prints whatever was read into it most recently.
        Dim fGYB_k As Single                             ''钢管立杆抗压强度计算值
        ' Holds several things in turn, whatever its label says. It is the step h, then the
        ' slenderness ratio when nMark_SB = 2, the effective length l0 in the other branch, and
        ' the a value used for interpolation.
        Dim fO_Deapth As Single                          ''计算单元步距
        Dim fK_XiShu As Single                           ''计算长度附加系数


        ' fEye_Deapth is l0 in the nMark_SB = 2 branch but the slenderness ratio elsewhere.
        ' fLBu_JuLi holds a, then la, then other terms shown in the wind formulas.
        Dim fEye_Deapth As Single, fLBu_JuLi As Single
        Dim fLBu_JuLi_2 As Single
        Dim fEye_Width As Single
        Dim fA_JingMj As Single                          ''立杆净截面面积 (cm2)；
        Dim fW_JingMj As Single                          ''立杆净截面抵抗矩(cm3)；
        Dim fPhi As Single                               ''轴心受压立杆的稳定系数
        ' Read once and reused by every later l0/i line, so no later Input may overwrite it.
        Dim fi As Single                                 ''截面回转半径
        Dim u_XiShu As Single
        Dim u_XiShu_2 As Single
        Dim WK_N As Single
        ' fB, fU_z and fU_s are reused: first for the wind pressure factors, then for the moment
        ' factors; fB finally holds the width B.
        Dim fB As Single, fU_z As Single, fU_s As Single, fHm As Single
        Dim fTkm As Single
        Dim fMWk As Single
        ' Span count, read only in the wind block; as an Integer it prints without decimals.
        Dim n_BuShu As Integer

        ' Holds the top-segment total with wind, then the non-top total, then a value read again
        ' for the top-segment stress line.
        Dim fWkAKrl As Single
        Dim n_DoubleType As Integer

        ' Slenderness divided by fK_XiShu; the only value this method computes rather than reads.
        Dim f_0 As Single
        ' Read after each stress line: 1 is reported as a pass and any other value as a failure.
        Dim nMark_Final As Integer

        ' The leading key is read only to advance the file position; its value is not used
        ' afterwards.
        Input(nFileNum, strKey)
        With frmTestMyControl.MyRechTxt1

            ' The heading and the no-wind formula image are written for every nType and nMark_SB.
            WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The path is built by plain concatenation with "BMP\", so strPath must end with a
            ' path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)

            ' nType 1 reads one ready-made axial load. nType 2 reads its components and two
            ' segment totals. Any other value reads nothing here, so the file must then hold no
            ' such fields.
            If nType = 1 Then
                Input(nFileNum, fNJSL_2)
                ' "###0.00" always shows two decimals and at least one integer digit, e.g. 12.5
                ' prints as 12.50 and 0.456 as 0.46.
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fNJSL_2, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)

                Input(nFileNum, n_DoubleType)
                Input(nFileNum, fHengLanSup)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                ' The printed text says the reaction already includes the combination factor, so
                ' no factor is shown next to it.
                .InsertString("=" & Format(fHengLanSup, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' Two pairs follow, one for the general segment and one for the top segment.
                ' fJgLan and fGYB_k are simply overwritten by the second pair because each pair is
                ' printed at once. The multipliers n_fXishu and fDeadL_XiShu come from class
                ' state, not from the file.
                Input(nFileNum, fJgLan)
                Input(nFileNum, fGYB_k)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fJgLan, "###0.000"), False)
                .InsertString("=" & Format(fGYB_k, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fJgLan)
                Input(nFileNum, fGYB_k)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fJgLan, "###0.000"), False)
                .InsertString("=" & Format(fGYB_k, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Each segment total is printed as fJgLan + fJgLan_2 = fNJSL_2, with all three
                ' read rather than added here. After both blocks fNJSL_2 holds the top-segment
                ' total, which the nMark_SB = 2 branch prints in σ without reading it again.
                Input(nFileNum, fJgLan)
                Input(nFileNum, fJgLan_2)
                Input(nFileNum, fNJSL_2)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(fJgLan, "###0.000"), False)
                .InsertString("+" & Format(fJgLan_2, "###0.000"), False)
                .InsertString("=" & Format(fNJSL_2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fJgLan)
                Input(nFileNum, fJgLan_2)
                Input(nFileNum, fNJSL_2)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(fJgLan, "###0.000"), False)
                .InsertString("+" & Format(fJgLan_2, "###0.000"), False)
                .InsertString("=" & Format(fNJSL_2, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' i is in cm. Later lines print fi * 10 to show it in mm, e.g. 1.59 cm becomes 15.9.
            Input(nFileNum, fi)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fi, "###0.00"), False)
            .InsertLineString("", False)

            ' Net area in cm². The stress lines print fA_JingMj * 100 as mm², e.g. 4.24 cm²
            ' becomes 424.
            Input(nFileNum, fA_JingMj)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(fA_JingMj, "###0.00"), False)
            .InsertLineString("", False)

            ' Section modulus in cm³. The wind stress lines print fW_JingMj * 1000 as mm³, but the
            ' wind block reads fW_JingMj again before each use.
            Input(nFileNum, fW_JingMj)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(fW_JingMj, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' Here fGYB_k becomes the design strength [f]; any self-weight figure it held is
            ' discarded.
            Input(nFileNum, fGYB_k)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fGYB_k, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' The l0 definition and the code reference are printed before the branch picks which
            ' formula to show.
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)

            ' nMark_SB is class state set elsewhere. A value of 2 gives a single effective length
            ' l0 = kuh with a limit of 250. Any other value gives the top/non-top segment checks
            ' with a limit of 210, plus the optional wind section.
            If nMark_SB = 2 Then
                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)

                ' The record order in this branch is k, u, a, h, then λ, l0, φ.
                Input(nFileNum, fK_XiShu)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(fK_XiShu, "###0.000") & "；", False)
                .InsertLineString("", False)

                Input(nFileNum, u_XiShu)
                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format(u_XiShu, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, fLBu_JuLi)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLBu_JuLi, "###0.00") & "m；", False)
                .InsertLineString("", False)

                ' h is printed here, and two reads later fO_Deapth is overwritten with the
                ' slenderness ratio.
                Input(nFileNum, fO_Deapth)
                .InsertString("     h —— 脚手架步距；h = " & Format(fO_Deapth, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                ' The order here is slenderness, l0, φ. fO_Deapth takes λ and fEye_Deapth takes
                ' l0, the reverse of the other branch.
                Input(nFileNum, fO_Deapth)
                Input(nFileNum, fEye_Deapth)
                Input(nFileNum, fPhi)
                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" & Format(fEye_Deapth, "###0.000") & "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' Shows λ = l0/i in mm. For example, l0 = 2.400 m and i = 1.59 cm print as
                ' 2400/15.9 = 150.943, with the λ value itself taken from the file.
                .InsertString("=" & Format(fEye_Deapth * 1000, "###0"), False)
                .InsertString("/" & Format(fi * 10, "###0.0"), False)
                .InsertLineString("=" & Format(fO_Deapth, "###0.000"), False)
                ' Dividing by k gives the ratio checked with k = 1, e.g. 150.943 / 1.155 = 130.687
                ' < 250, which passes. A zero k yields Infinity or NaN, and both fail the < test
                ' and take the failure path.
                f_0 = fO_Deapth / fK_XiShu
                If f_0 < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fO_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <250", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fO_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' gblnOpt is only ever cleared in this method, never set back to True. One
                    ' failure anywhere therefore leaves it False for the caller.
                    gblnOpt = False
                End If

                .InsertString("φ=" & Format(fPhi, "###0.000"), False)
                .InsertLineString("", False)

                ' σ is read, not computed. The printed expression is gfImp_XiShu × N / (φ × A),
                ' with N in newtons (kN × 1000) and A in mm².
                Input(nFileNum, fGYB_k)
                .InsertLineString("立杆稳定性验算:", False)
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fNJSL_2 * 1000, "###0"), True, False)
                .InsertString("/(" & Format(fPhi, "###0.000"), False)
                .InsertString("×" & Format(fA_JingMj * 100, "###0"), False)
                .InsertString(")=" & Format(fGYB_k, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)

                ' The verdict comes from the file flag; this code never compares σ with [f]
                ' itself, so the text follows the flag alone.
                Input(nFileNum, nMark_Final)
                If nMark_Final = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)
            Else
                ' Formula (1) is for the top segment and formula (2) for the non-top segment; the
                ' records below follow that order.
                WriteSpace(16, False)
                .InsertString("顶部立杆段：l", False)
                WriteDownNote("0", False)
                .InsertString(" = ku", False)
                WriteDownNote("1", False)
                .InsertString("(h+2a)                    (1)", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                .InsertString("非顶部立杆段：l", False)
                WriteDownNote("0", False)
                .InsertString(" = ku", False)
                WriteDownNote("2", False)
                .InsertString("h                        (2) ", False)
                .InsertLineString("", False)

                ' This single k is used for every slenderness check in the branch, including the
                ' wind checks.
                Input(nFileNum, fK_XiShu)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(fK_XiShu, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)

                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)
                Input(nFileNum, fLBu_JuLi)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLBu_JuLi, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                ' Top-segment record for the a = 0.2 m case: load, u1, l0, λ, φ, σ, in that order.
                Input(nFileNum, fNJSL_2)
                Input(nFileNum, u_XiShu)
                Input(nFileNum, fO_Deapth)
                Input(nFileNum, fEye_Deapth)
                Input(nFileNum, fPhi)
                Input(nFileNum, fGYB_k)
                ' The a = 0.2 m label is fixed text; the u1 and l0 shown are the values read just
                ' above.
                WriteS_U_D("顶部立杆段：a=0.2m时，u" & "&1&" & "=" & Format(u_XiShu, "###0.000") & _
                            ",l" & "&0&" & "=" & Format(fO_Deapth, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                .InsertString("     ", False)
                ' Same k-divided ratio as the other branch, but the limit is 210. For example, λ =
                ' 157.233 with k = 1.155 gives 136.132 < 210.
                f_0 = fEye_Deapth / fK_XiShu
                If f_0 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format(fPhi, "###0.000"), False)
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fNJSL_2 * 1000, "###0") & "/(" & Format(fPhi, "###0.000") _
                           & "×" & fA_JingMj * 100 & ")=" & Format(fGYB_k, "###0.000") & "N/mm#2#", True, False)
                .InsertLineString("", False)

                ' Second top-segment record, for a = 0.5 m. fNJSL_2 is not read again, so the load
                ' from the a = 0.2 m record is printed again.
                Input(nFileNum, u_XiShu)
                Input(nFileNum, fO_Deapth)
                Input(nFileNum, fEye_Deapth)
                Input(nFileNum, fPhi)
                Input(nFileNum, fGYB_k)
                WriteS_U_D("a=0.5m时，u" & "&1&" & "=" & Format(u_XiShu, "###0.000") _
                           & ",l" & "&0&" & "=" & Format(fO_Deapth, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") _
                           & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                .InsertString("     ", False)
                f_0 = fEye_Deapth / fK_XiShu
                If f_0 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format(fPhi, "###0.000"), False)
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fNJSL_2 * 1000, "###0") _
                           & "/(" & Format(fPhi, "###0.000") & "×" & fA_JingMj * 100 & ")=" & Format(fGYB_k, "###0.000") & "N/mm#2#", True, False)
                ' fO_Deapth now takes the actual a, and fGYB_k the stress interpolated between the
                ' two a cases; both come from the file.
                Input(nFileNum, fO_Deapth)
                Input(nFileNum, fGYB_k)
                .InsertString("依据规范做承载力插值计算 a=" & Format(fO_Deapth, "###0.000") & "时，", False)
                WriteS_U_D("σ=" & Format(fGYB_k, "###0.000") & "N/mm#2#,", False, False)

                ' This flag decides the top-segment verdict only; the non-top segment has its own
                ' flag further down.
                Input(nFileNum, nMark_Final)
                If nMark_Final = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' Non-top record: load into fNJSL, then u2, l0, λ, φ and σ.
                Input(nFileNum, fNJSL)
                Input(nFileNum, u_XiShu_2)

                Input(nFileNum, fO_Deapth)
                Input(nFileNum, fEye_Deapth)
                Input(nFileNum, fPhi)

                Input(nFileNum, fGYB_k)
                WriteS_U_D("非顶部立杆段：u" & "&2&" & "=" & Format(u_XiShu_2, "###0.000") & ",l" & "&0&" _
                           & "=" & Format(fO_Deapth, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") _
                           & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                .InsertString("     ", False)
                f_0 = fEye_Deapth / fK_XiShu
                If f_0 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fPhi, "###0.000"), False)
                .InsertLineString("", False)

                ' The non-top σ line uses fNJSL, so the top-segment load in fNJSL_2 is not mixed
                ' in.
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fNJSL * 1000, "###0") _
                           & "/(" & Format(fPhi, "###0.000") & "×" & fA_JingMj * 100 & ")=" & Format(fGYB_k, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, nMark_Final)
                If nMark_Final = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' nMark_wind is class state. The wind checks exist only in this branch, so with
                ' nMark_SB = 2 the file must hold no wind records.
                If nMark_wind = 1 Then
                    .InsertLineString("", False)
                    .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                    SetDefault(False)

                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertString("计算公式", False)
                    .InsertLineString("", False)

                    ' The printed moment formula is fLiveL_XiShu × 0.6 × Wk × la × h² / 10, with
                    ' the factor coming from class state.
                    .InsertString("                 M", False)
                    WriteDownNote("W", False)
                    .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6W", False)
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

                    ' Wk is read first but printed last, as the result of fB × fU_z × fU_s.
                    Input(nFileNum, WK_N)
                    Input(nFileNum, fB)
                    Input(nFileNum, fU_z)
                    Input(nFileNum, fU_s)
                    WriteSpace(16, False)
                    ' Markers such as &k& and &z& sit inside the string where other lines call
                    ' WriteDownNote, and are passed to WriteZW_U_D as part of the text.
                    WriteZW_U_D("W" & "&k&" & "=u" & "&z&" & "×u" & "&s&" & "×w" & "&0&" _
                                   & " = " & Format(fB, "###0.000") & "×", False, False)
                    .InsertString(Format(fU_z, "###0.000") & "×", False)
                    .InsertString(Format(fU_s, "###0.000"), False)
                    .InsertString("=" & Format(WK_N, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertLineString("", False)

                    ' h, la and lb are used only by the explanatory lines below.
                    Input(nFileNum, fO_Deapth)
                    Input(nFileNum, fLBu_JuLi)
                    Input(nFileNum, fLBu_JuLi_2)

                    .InsertString("      h —— 立杆的步距，" & Format(fO_Deapth, "###0.00") & "m；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆纵向间距，" & Format(fLBu_JuLi, "###0.00") & "m；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("b", False)
                    .InsertString(" —— 立杆横向间距，" & Format(fLBu_JuLi_2, "###0.00") & "m；", False)
                    .InsertLineString("", False)

                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)
                    ' fTkm, the wind moment result, is read before the three factors that are
                    ' printed ahead of it.
                    Input(nFileNum, fTkm)

                    Input(nFileNum, fB)
                    Input(nFileNum, fU_z)
                    Input(nFileNum, fU_s)
                    .InsertString("风荷载产生的弯矩 M", False)
                    WriteDownNote("w", False)
                    .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fB, "###0.000") & "×", False)
                    .InsertString(Format(fU_z, "###0.000") & "×", False)
                    .InsertString(Format(fU_s, "###0.000") & "×", False)
                    .InsertString(Format(fU_s, "###0.000") & "/10=", False)
                    .InsertString(Format(fTkm, "###0.000") & "kN.m；", False)
                    .InsertLineString("", False)

                    .InsertString("风荷载设计值产生的立杆段轴力 N", False)
                    WriteDownNote("wk", False)
                    .InsertString("计算公式", False)
                    .InsertLineString("", False)

                    .InsertString("                 N", False)
                    WriteDownNote("wk", False)
                    ' The printed axial formula is 6n/((n+1)(n+2)) × MTk/B. For example, n = 4
                    ' gives 24/30 = 0.8 of MTk/B.
                    .InsertString("=(6n/(n+1)(n+2))*M", False)
                    WriteDownNote("Tk", False)
                    .InsertString("/B", False)
                    .InsertLineString("", False)

                    .InsertString("其中  M", False)
                    WriteDownNote("Tk", False)
                    .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                    WriteZWL_U_D("M" & "&Tk&" & " = 0.5H" & "#2#" & "l" & "&a&" & "w" & "&fk&" _
                                 & " + Hl" & "&a&" & "H" & "&m&" & "w" & "&mk&", True, False)
                    .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                    .InsertLineString("", False)

                    .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                    .InsertLineString("", False)

                    .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                    .InsertLineString("", False)

                    ' The MTk result is read first, then the four terms of its expansion;
                    ' fLBu_JuLi and fLBu_JuLi_2 are reused to hold those terms.
                    Input(nFileNum, fMWk)
                    Input(nFileNum, fB)
                    Input(nFileNum, fLBu_JuLi)
                    Input(nFileNum, fLBu_JuLi_2)
                    Input(nFileNum, fHm)
                    WriteSpace(16, False)
                    WriteZWL_U_D("M" & "&Tk&" & " = " & Format(fB, "###0.000") & "×" & Format(fLBu_JuLi, "###0.0") _
                                 & "×" & Format(fLBu_JuLi_2, "###0.00") & "×(0.5×" & Format(fLBu_JuLi, "###0.0") & _
                                 "+" & Format(fHm, "###0.00") & ")=" & Format(fMWk, "###0.000") & "kN.m", True, False)

                    ' WK_N is the result, fB is now the width B, and fLBu_JuLi holds the MTk
                    ' figure shown over B.
                    Input(nFileNum, WK_N)
                    Input(nFileNum, fB)
                    Input(nFileNum, n_BuShu)
                    Input(nFileNum, fLBu_JuLi)
                    WriteSpace(16, False)
                    WriteZWL_U_D("N" & "&wk&" & " = 6×" & Format(n_BuShu, "###0") & "/(" & Format(n_BuShu, "###0") & "+1)/(" _
                                 & Format(n_BuShu, "###0") & "+2)×(" & Format(fLBu_JuLi, "###0.000") & "/" & Format(fB, "###0.00") _
                                 & ")=" & Format(WK_N, "###0.000") & "kN", True, False)

                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)

                    ' Each Nw record is two load terms, the wind axial term, and the total. With
                    ' nType = 2, fEye_Width is printed as it stands and only fEye_Deapth takes
                    ' fDeadL_XiShu. Otherwise fEye_Width takes fDeadL_XiShu and fEye_Deapth takes
                    ' fLiveL_XiShu.
                    Input(nFileNum, fEye_Width)
                    Input(nFileNum, fEye_Deapth)
                    Input(nFileNum, fLBu_JuLi)
                    Input(nFileNum, fWkAKrl)
                    .InsertString("顶部立杆N", False)
                    WriteDownNote("w", False)
                    If nType = 2 Then
                        .InsertString("=" & Format(fEye_Width, "###0.000") & "+" _
                                           & Format(fDeadL_XiShu, "###0.000") & "×" _
                                           & Format(fEye_Deapth, "###0.000"), False)
                    Else
                        .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fEye_Width, "###0.000"), False)
                        .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fEye_Deapth, "###0.000"), False)
                    End If
                    ' Both variants add fLiveL_XiShu × 0.6 × the wind axial term. The total
                    ' fWkAKrl is read rather than summed.
                    .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fLBu_JuLi, "###0.000") & "=" & Format(fWkAKrl, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    WriteSpace(16, False)
                    Input(nFileNum, fEye_Width)
                    Input(nFileNum, fEye_Deapth)
                    Input(nFileNum, fLBu_JuLi)
                    Input(nFileNum, fWkAKrl)
                    .InsertString("非顶部立杆N", False)
                    WriteDownNote("w", False)
                    If nType = 2 Then
                        .InsertString("=" & Format(fEye_Width, "###0.000") & "+" _
                                           & Format(fDeadL_XiShu, "###0.000") & "×" _
                                           & Format(fEye_Deapth, "###0.000"), False)
                    Else
                        .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fEye_Width, "###0.000"), False)
                        .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fEye_Deapth, "###0.000"), False)
                    End If
                    .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fLBu_JuLi, "###0.000") & "=" & Format(fWkAKrl, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    ' The load for the top-segment wind stress is read again into fWkAKrl,
                    ' followed by u1, l0, λ, φ, the moment, W and σ.
                    Input(nFileNum, fWkAKrl)
                    Input(nFileNum, u_XiShu)
                    Input(nFileNum, fO_Deapth)
                    Input(nFileNum, fEye_Deapth)
                    Input(nFileNum, fPhi)
                    Input(nFileNum, fMWk)
                    Input(nFileNum, fW_JingMj)
                    Input(nFileNum, fGYB_k)
                    WriteS_U_D("顶部立杆段：a=0.2m时，u" & "&1&" & "=" & Format(u_XiShu, "###0.000") & _
                            ",l" & "&0&" & "=" & Format(fO_Deapth, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                    .InsertString("     ", False)
                    f_0 = fEye_Deapth / fK_XiShu
                    If f_0 < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                           & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                               & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fPhi, "###0.000"), False)
                    .InsertLineString("", False)
                    ' Combined stress gfImp_XiShu × N/(φA) + gfImp_XiShu × M/W. kN·m × 10⁶ gives
                    ' N·mm and cm³ × 1000 gives mm³, so 0.150 kN·m and 4.49 cm³ print as
                    ' 150000/4490.
                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fWkAKrl * 1000, "###0") _
                               & "/(" & Format(fPhi, "###0.000") & "×" & fA_JingMj * 100 & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fMWk * 1000 * 1000, "###0") _
                               & "/" & Format(fW_JingMj * 1000, "###0") & "=" & Format(fGYB_k, "###0.000") & "N/mm#2#", True, False)


                    ' Top-segment record for a = 0.5 m. fWkAKrl is kept from the previous record,
                    ' as in the no-wind case.
                    Input(nFileNum, u_XiShu)
                    Input(nFileNum, fO_Deapth)
                    Input(nFileNum, fEye_Deapth)
                    Input(nFileNum, fPhi)
                    Input(nFileNum, fMWk)
                    Input(nFileNum, fW_JingMj)
                    Input(nFileNum, fGYB_k)

                    WriteS_U_D("a=0.5m时，u" & "&1&" & "=" & Format(u_XiShu, "###0.000") _
                               & ",l" & "&0&" & "=" & Format(fO_Deapth, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") _
                               & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                    .InsertString("     ", False)
                    f_0 = fEye_Deapth / fK_XiShu
                    If f_0 < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                          & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                          & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fPhi, "###0.000"), False)
                    .InsertLineString("", False)
                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fWkAKrl * 1000, "###0") _
                               & "/(" & Format(fPhi, "###0.000") & "×" & fA_JingMj * 100 & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fMWk * 1000 * 1000, "###0") _
                               & "/" & Format(fW_JingMj * 1000, "###0") & "=" & Format(fGYB_k, "###0.000") & "N/mm#2#", True, False)
                    ' Interpolated a and σ for the top segment with wind, read the same way as in
                    ' the no-wind case.
                    Input(nFileNum, fO_Deapth)
                    Input(nFileNum, fGYB_k)
                    .InsertString("依据规范做承载力插值计算 a=" & Format(fO_Deapth, "###0.000") & "时，", False)
                    WriteS_U_D("σ=" & Format(fGYB_k, "###0.000") & "N/mm#2#,", False, False)

                    Input(nFileNum, nMark_Final)
                    If nMark_Final = 1 Then
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                    .InsertLineString("", False)

                    ' The non-top wind record takes its load into fNJSL; apart from fi, fA_JingMj
                    ' and fK_XiShu, nothing from the top-segment records reaches this σ line.
                    Input(nFileNum, fNJSL)
                    Input(nFileNum, u_XiShu_2)
                    Input(nFileNum, fO_Deapth)
                    Input(nFileNum, fEye_Deapth)
                    Input(nFileNum, fPhi)
                    Input(nFileNum, fMWk)
                    Input(nFileNum, fW_JingMj)
                    Input(nFileNum, fGYB_k)
                    ' u2 and l0 are converted with CStr, so they show the default Single text
                    ' instead of three fixed decimals.
                    WriteS_U_D("非顶部立杆段：u" & "&2&" & "=" & CStr(u_XiShu_2) & ",l" _
                               & "&0&" & "=" & CStr(fO_Deapth) & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fO_Deapth * 1000, "###0") & "/" & Format(fi * 10, "###0.0") _
                               & "=" & Format(fEye_Deapth, "###0.000"), True, False)
                    .InsertString("     ", False)
                    f_0 = fEye_Deapth / fK_XiShu
                    If f_0 < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                          & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fEye_Deapth, "###0.000") _
                                          & "/" & Format(fK_XiShu, "###0.000") & "=" & Format(f_0, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If

                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fPhi, "###0.000"), False)
                    .InsertLineString("", False)

                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fNJSL * 1000, "###0") _
                               & "/(" & Format(fPhi, "###0.000") & "×" & fA_JingMj * 100 & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fMWk * 1000 * 1000, "###0") _
                               & "/" & Format(fW_JingMj * 1000, "###0") & "=" & Format(fGYB_k, "###0.000") & "N/mm#2#", True, False)

                    ' The last flag in the file for this path; after it the reader must be
                    ' positioned at the next section's data.
                    Input(nFileNum, nMark_Final)
                    If nMark_Final = 1 Then
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                    .InsertLineString("", False)
                End If
                SetDefault(False)
            End If

            ' The closing advice is written on every path, whatever the checks found.
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
