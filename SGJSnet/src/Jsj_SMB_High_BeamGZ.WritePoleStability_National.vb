' Writes the stability-check section for the vertical poles of a calculation report into the rich
' text control frmTestMyControl.MyRechTxt1. It reads precomputed results one field at a time from
' an already open file handle and places them inside formula text and BMP formula images. The
' report has two parts, one under each region's standard. In each part, nType picks how the axial
' force N is broken down, nMark_SB picks the length formula, and nMark_wind adds a wind case.
' Nearly every printed number comes from the file, so each Input call must match the order in
' which the fields were written for the same flag values. Only the allowed-slenderness ratios are
' computed here, and every failed check clears gblnOpt, which is declared outside this method.
Imports System.Math

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK


#Region "立杆稳定性验算――国家规范"
    ''' <summary>
    ''' nFileNum must be open for sequential input and positioned at the start of this block.
    ''' strPath is joined directly to "BMP\..." and is also passed to PowerBmp, so it has to end
    ''' with a path separator for the image paths to resolve. In part 1, nType 1 and 2 read
    ''' different N breakdowns and any other value reads none. Part 2 tests only for 1, so any other
    ''' value takes its itemised branch.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These locals are scratch slots reused for unrelated fields across the sections, so a
        ' name says little about its content. What a variable holds at any point is whatever the
        ' nearest preceding Input read into it. Values such as i2, A1 and fGuanWei are read once
        ' per part and then reused in later printed formulas.
        Dim fGuanWei As Single
        Dim fTotalN, fDeadL, feN, fsburuN, fsburuN1 As Single
        Dim fDeadL1, fSbuL, fk As Single
        Dim fz, hs, i2, A1, st, qu, lt, As01, As02 As Single
        Dim ls, ys, fy, wn, wN2 As Single
        Dim nN1, nN2 As Integer
        Dim ni As String

        ' Consumes the leading field and keeps it only in ni. Without this read every later field
        ' would shift by one position, and all numbers would land in the wrong variables.
        FileSystem.Input(nFileNum, ni)
        ' Everything below writes into this control in call order. WriteSpace, WriteDownNote and
        ' WriteUpNote are interleaved with InsertString to build each label, so reordering any
        ' call changes the rendered text.
        With frmTestMyControl.MyRechTxt1
#Region "按扣件脚手架规范(JGJ130-2011)计算立杆稳定性"
            ' Part 1 starts here. It prints the formula image and then the N breakdown chosen by
            ' nType.
            WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)
            ' With nType 1 a single combined N is read. With 2, five groups follow: the beam
            ' reaction, two self-weight items, and the non-top and top segment totals. Any other
            ' value reads nothing here and leaves fTotalN at its default of zero. The
            ' single-length branch below would then print 0 for N in its σ line.
            If (nType = 1) Then
                FileSystem.Input(nFileNum, fTotalN)           '设计计算工况的组合轴力值

                ' "###0.00" always shows at least one integer digit and two decimals, so 12.346
                ' prints as "12.35" and 0.5 prints as "0.50".
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fTotalN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf (nType = 2) Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                FileSystem.Input(nFileNum, nN1)
                ' The reaction value is read right after the integer above and is printed as
                ' already including the combination factors.
                FileSystem.Input(nFileNum, fsburuN1)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fsburuN1, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' Reads the length figure and the resulting weight. The line shows n_fXishu ×
                ' fDeadL_XiShu × length = result, but the result is the value taken from the file
                ' and is not recomputed here. With factors 1.00 and 1.30 and a length of 0.150, a
                ' consistent file would give 0.195.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fsburuN1)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL1, "###0.000"), False)
                .InsertString("=" & Format(fsburuN1, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Same layout as the previous item, but for the top pole segment. It reuses
                ' fDeadL1 and fsburuN1, whose earlier contents have already been printed.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fsburuN1)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL1, "###0.000"), False)
                .InsertString("=" & Format(fsburuN1, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Each segment total is read as two addends plus their sum. All three come from
                ' the file, so the printed sum is whatever the file holds.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fDeadL)
                FileSystem.Input(nFileNum, fTotalN)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(fDeadL1, "###0.000"), False)
                .InsertString("+" & Format(fDeadL, "###0.000"), False)
                .InsertString("=" & Format(fTotalN, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' This read of fTotalN overwrites the non-top total. After nType 2, fTotalN
                ' therefore holds the top-segment N, and that is the value the single-length σ
                ' line uses later.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fDeadL)
                FileSystem.Input(nFileNum, fTotalN)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(fDeadL1, "###0.000"), False)
                .InsertString("+" & Format(fDeadL, "###0.000"), False)
                .InsertString("=" & Format(fTotalN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' The symbol is an image picked by index from the strPath folder and is followed by
            ' its caption. It needs the leading spaces written just before it so it lines up with
            ' the other definitions.
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' i2 is read in cm. Later lines print it as i2 × 10 to show mm, so 1.58 becomes "15.8"
            ' in every l0/i ratio of this part.
            FileSystem.Input(nFileNum, i2)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(i2, "###0.00"), False)
            .InsertLineString("", False)

            ' A1 is read in cm². The σ lines print A1 × 100 to show mm², so 4.24 becomes 424. Some
            ' σ lines join it without Format, so it then appears in the default Single text form.
            FileSystem.Input(nFileNum, A1)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(A1, "###0.00"), False)
            .InsertLineString("", False)

            ' wn is read in cm³. The wind σ lines print wn × 1000 to show mm³, so 4.49 becomes
            ' 4490. The part 1 wind blocks re-read it before each use.
            FileSystem.Input(nFileNum, wn)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(wn, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' fsburuN holds the design strength only long enough to print it. Later reads
            ' overwrite it with σ values, and the pass or fail verdicts come from file flags
            ' rather than from comparing against this value.
            FileSystem.Input(nFileNum, fsburuN)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fsburuN, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)

            ' nMark_SB = 2 prints a single length formula, l0 = kuh, with one slenderness check
            ' against 250. Any other value prints separate top and non-top segments checked
            ' against 210, followed by the optional wind case.
            If (nMark_SB = 2) Then
                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)

                ' lt holds k. It is the divisor in this branch's allowed-slenderness check.
                FileSystem.Input(nFileNum, lt)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(lt, "###0.000") & "；", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, As01)
                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format(As01, "###0.000"), False)
                .InsertLineString("", False)


                ' a and h are printed only as definitions. fDeadL1 is reused right after for λ, so
                ' h does not survive past its own line.
                FileSystem.Input(nFileNum, st)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(st, "###0.00") & "m；", False)
                .InsertLineString("", False)


                FileSystem.Input(nFileNum, fDeadL1)
                .InsertString("     h —— 脚手架步距；h = " & Format(fDeadL1, "###0.00") & "m；", False)
                .InsertLineString("", False)


                .InsertLineString("", False)

                ' The three results arrive in this order: slenderness, computed length, stability
                ' factor. Swapping any two would print them under the wrong symbols and corrupt
                ' the check below.
                FileSystem.Input(nFileNum, fDeadL1)     '  λ
                FileSystem.Input(nFileNum, fSbuL)       '  l0
                FileSystem.Input(nFileNum, fGuanWei)      '  φ

                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" & Format(fSbuL, "###0.000") & "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' The ratio is shown in mm over mm. A length of 1.500 m and i of 1.58 cm print as
                ' "1500/15.8". The λ after "=" is the file value, not this quotient.
                .InsertString("=" & Format(fSbuL * 1000, "###0"), False)
                .InsertString("/" & Format(i2 * 10, "###0.0"), False)
                .InsertLineString("=" & Format(fDeadL1, "###0.000"), False)

                ' The allowed-slenderness ratio is λ / k. With λ = 120.0 and k = 1.155 it gives
                ' 103.896, which is below 250 and passes. If lt is zero, the Single division
                ' yields infinity or NaN instead of an error. Both make the < test false, so the
                ' check takes the failing branch.
                fk = fDeadL1 / lt
                If (fk < 250) Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fDeadL1, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <250", False, False)
                    ' Pass and fail messages call WriteW with different first and last flags. The
                    ' same pairing is used for every verdict in this method.
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fDeadL1, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' gblnOpt is only ever set to False in this method and is never restored. The
                    ' caller has to set it before calling and read it afterwards to learn whether
                    ' any check failed.
                    gblnOpt = False
                End If
                .InsertString("φ=" & Format(fGuanWei, "###0.000"), False)
                .InsertLineString("", False)

                ' fsburuN now holds the σ for this branch, read after φ.
                FileSystem.Input(nFileNum, fsburuN)   'fN
                .InsertLineString("立杆稳定性验算:", False)
                ' The σ line combines gfImp_XiShu, N in newtons (kN × 1000), φ and A in mm². With
                ' factor 1.00, N = 10 kN, φ = 0.500 and A1 = 4.24, the text reads
                ' 1.00×10000/(0.500×424), which works out to about 47.17. The number printed after
                ' "=" is still the file value.
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTotalN * 1000, "###0"), True, False)
                .InsertString("/(" & Format(fGuanWei, "###0.000"), False)
                .InsertString("×" & Format(A1 * 100, "###0"), False)
                .InsertString(")=" & Format(fsburuN, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)


                ' The verdict depends only on this file flag. A value of 1 prints the pass text,
                ' and any other value prints the fail text and clears gblnOpt.
                FileSystem.Input(nFileNum, nN1)    ' 1: 满足要求
                If (nN1 = 1) Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)
                .InsertLineString("", False)

            Else
                ' The two formulas are labelled (1) and (2) in the text. All of this branch's
                ' later reads follow the order top segment first, then non-top segment.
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

                ' k is read once here and divides λ in every slenderness check of this branch,
                ' including the wind checks.
                FileSystem.Input(nFileNum, lt)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(lt, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)

                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, st)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(st, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' Six fields for the top segment with a = 0.2 m are read in this order: N (kept in
                ' qu for both a cases), u1, l0, λ, φ and σ.
                FileSystem.Input(nFileNum, qu)
                FileSystem.Input(nFileNum, As01)
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fy)
                FileSystem.Input(nFileNum, fz)
                FileSystem.Input(nFileNum, fsburuN)

                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(As01, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                .InsertString("     ", False)
                ' The limit in this branch is 210. With λ = 230.0 and k = 1.217 the ratio is
                ' 188.99, which passes. With λ = 260.0 it is 213.64, which fails and clears
                ' gblnOpt.
                fk = fy / lt
                If (fk < 210) Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format(fz, "###0.000"), False)
                ' This line uses qu, the top-segment N read above, rather than fTotalN. A1 × 100
                ' is joined here without Format.
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(qu * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)
                .InsertLineString("", False)

                ' The a = 0.5 m case reads five fields and no N, so its σ line reuses qu from the
                ' a = 0.2 m case.
                FileSystem.Input(nFileNum, As01)
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fy)
                FileSystem.Input(nFileNum, fz)
                FileSystem.Input(nFileNum, fsburuN)

                WriteS_U_D("a=0.5m时，u&1&=" & Format(As01, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                .InsertString("     ", False)
                fk = fy / lt
                If (fk < 210) Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)

                .InsertLineString("=" & Format(fz, "###0.000"), False)
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(qu * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)


                ' The interpolated a and σ are printed as read. The top-segment verdict then rests
                ' on the flag that follows, not on either σ shown above.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fsburuN)
                .InsertString("依据规范做承载力插值计算 a=" & Format(fDeadL1, "###0.000") & "时，", False)
                WriteS_U_D("σ=" & Format(fsburuN, "###0.000") & "N/mm#2#,", False, False)
                FileSystem.Input(nFileNum, nN1)    ' 1: 满足要求
                If (nN1 = 1) Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                '------- 下面计算非顶部立杆 l02=kuh 的稳定系数----------
                FileSystem.Input(nFileNum, fTotalN)
                ' fTotalN has just been re-read as the non-top N. The u2, l0, λ, φ and σ for that
                ' segment follow in this order.
                FileSystem.Input(nFileNum, As02)
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fy)
                FileSystem.Input(nFileNum, fz)
                FileSystem.Input(nFileNum, fsburuN)

                WriteS_U_D("非顶部立杆段：u&2&=" & Format(As02, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                .InsertString("     ", False)
                fk = fy / lt
                If (fk < 210) Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fz, "###0.000"), False)
                .InsertLineString("", False)

                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTotalN * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")=" & Format(fsburuN, "###0.000") & "N/mm#2#,", False, False)
                FileSystem.Input(nFileNum, nN1)    ' 1: 满足要求
                If (nN1 = 1) Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' Within part 1, the wind case is reached only on this two-segment branch and only
                ' when nMark_wind is 1. With nMark_SB = 2, no wind fields are read in part 1.
                If (nMark_wind = 1) Then
                    '------------------- 考虑风荷载时的验算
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

                    ' The four fields arrive as Wk, uz, us, w0, and the line prints them as uz ×
                    ' us × w0 = Wk.
                    FileSystem.Input(nFileNum, fsburuN)     '  Wk
                    FileSystem.Input(nFileNum, hs)          '  uz
                    FileSystem.Input(nFileNum, ls)          '  us
                    FileSystem.Input(nFileNum, ys)          '  w0

                    WriteSpace(16, False)
                    WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(hs, "###0.000") & "×", False, False)
                    .InsertString(Format(ls, "###0.000") & "×", False)
                    .InsertString(Format(ys, "###0.000"), False)
                    .InsertString("=" & Format(fsburuN, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertLineString("", False)

                    ' Step, longitudinal spacing and transverse spacing are read only so they can
                    ' be printed as definitions. The next reads reuse the same variables.
                    FileSystem.Input(nFileNum, hs)           ' h
                    FileSystem.Input(nFileNum, ls)           ' la
                    FileSystem.Input(nFileNum, ys)           ' lb

                    .InsertString("      h —— 立杆的步距，" & Format(hs, "###0.00") & "m；", False)
                    .InsertLineString("", False)
                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆纵向间距，" & Format(ls, "###0.00") & "m；", False)
                    .InsertLineString("", False)
                    .InsertString("      l", False)
                    WriteDownNote("b", False)
                    .InsertString(" —— 立杆横向间距，" & Format(ys, "###0.00") & "m；", False)
                    .InsertLineString("", False)
                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)

                    ' feN holds the wind moment Mw, followed by the three printed factors. The
                    ' top-segment wind reads replace feN with per-case values before any σ uses
                    ' it.
                    FileSystem.Input(nFileNum, feN)           '  M
                    FileSystem.Input(nFileNum, hs)            '  hs
                    FileSystem.Input(nFileNum, ls)            '  ls
                    FileSystem.Input(nFileNum, ys)            '  ys

                    .InsertString("风荷载产生的弯矩 M", False)
                    WriteDownNote("w", False)
                    .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(hs, "###0.000") & "×", False)
                    .InsertString(Format(ls, "###0.000") & "×", False)
                    .InsertString(Format(ys, "###0.000") & "×", False)
                    .InsertString(Format(ys, "###0.000") & "/10=", False)
                    .InsertString(Format(feN, "###0.000") & "kN.m；", False)
                    .InsertLineString("", False)

                    .InsertString("风荷载设计值产生的立杆段轴力 N", False)
                    WriteDownNote("wk", False)
                    .InsertString("计算公式", False)
                    .InsertLineString("", False)
                    .InsertString("                 N", False)
                    WriteDownNote("wk", False)
                    .InsertString("=(6n/(n+1)(n+2))*M", False)
                    WriteDownNote("Tk", False)
                    .InsertString("/B", False)
                    .InsertLineString("", False)
                    .InsertString("其中  M", False)
                    WriteDownNote("Tk", False)
                    .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                    WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                    .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                    .InsertLineString("", False)
                    .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                    .InsertLineString("", False)
                    .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                    .InsertLineString("", False)

                    ' Five fields for the overturning moment are read in order: result, then four
                    ' printed factors. Each number is shown exactly as read.
                    FileSystem.Input(nFileNum, fsburuN)       ' Mmax
                    FileSystem.Input(nFileNum, hs)            ' hs
                    FileSystem.Input(nFileNum, ls)            ' ls
                    FileSystem.Input(nFileNum, ys)            ' ys
                    FileSystem.Input(nFileNum, fk)            ' fk
                    WriteSpace(16, False)
                    WriteZWL_U_D("M&Tk& = " & Format(hs, "###0.000") & "×" & Format(ls, "###0.0") & "×" & Format(ys, "###0.00") & "×(0.5×" & Format(ls, "###0.0") & "+" & Format(fk, "###0.00") & ")=" & Format(fsburuN, "###0.000") & "kN.m", True, False)

                    ' The integer n feeds the coefficient 6n/((n+1)(n+2)). For n = 4 this is 24/30
                    ' = 0.8, so an MTk of 12.000 over B = 6.00 gives 0.8 × 2 = 1.6 kN. The printed
                    ' result is the file value.
                    FileSystem.Input(nFileNum, fsburuN)       ' N'wk'
                    FileSystem.Input(nFileNum, hs)            ' B
                    FileSystem.Input(nFileNum, nN2)           ' n
                    FileSystem.Input(nFileNum, ys)            ' MTk
                    WriteSpace(16, False)
                    WriteZWL_U_D("N&wk& = 6×" & Format(nN2, "###0") & "/(" & Format(nN2, "###0") & "+1)/(" & Format(nN2, "###0") & "+2)×(" & Format(ys, "###0.000") & "/" & Format(hs, "###0.00") & ")=" & Format(fsburuN, "###0.000") & "kN", True, False)
                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)

                    WriteSpace(16, False)
                    ' Each segment line reads two load parts, the wind part and the total N_w. The
                    ' total lands in wN2, and the part 1 σ lines below do not use it.
                    FileSystem.Input(nFileNum, fy)
                    FileSystem.Input(nFileNum, fz)
                    FileSystem.Input(nFileNum, fk)
                    FileSystem.Input(nFileNum, wN2)         ' N'w'
                    .InsertString("顶部立杆N", False)
                    WriteDownNote("w", False)
                    ' This section tests for nType = 2, so every other value prints both load
                    ' parts with factors. Part 2 tests for 1 instead, so the two parts can show
                    ' different formula forms for the same nType.
                    If (nType = 2) Then
                        .InsertString("=" & Format(fy, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fz, "###0.000"), False)
                    Else
                        .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fy, "###0.000"), False)
                        .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fz, "###0.000"), False)
                    End If
                    ' The wind term is printed as fLiveL_XiShu × 0.6 × the wind part, and the
                    ' total comes from the file.
                    .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fk, "###0.000") & "=" & Format(wN2, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    WriteSpace(16, False)
                    FileSystem.Input(nFileNum, fy)
                    FileSystem.Input(nFileNum, fz)
                    FileSystem.Input(nFileNum, fk)
                    FileSystem.Input(nFileNum, wN2)         ' N'w'
                    .InsertString("非顶部立杆N", False)
                    WriteDownNote("w", False)
                    If (nType = 2) Then
                        .InsertString("=" & Format(fy, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fz, "###0.000"), False)
                    Else
                        .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fy, "###0.000"), False)
                        .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fz, "###0.000"), False)
                    End If
                    .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fk, "###0.000") & "=" & Format(wN2, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    '------- 下面计算顶部立杆 l01=ku(h+2a) 的稳定系数----------
                    FileSystem.Input(nFileNum, qu)              ' N
                    ' Each top-segment wind case reads its own Mw and W along with u1, l0, λ, φ
                    ' and σ. The a = 0.2 m case also reads N into qu.
                    FileSystem.Input(nFileNum, As01)            ' u1
                    FileSystem.Input(nFileNum, fDeadL1)         ' l01
                    FileSystem.Input(nFileNum, fy)              ' λ
                    FileSystem.Input(nFileNum, fz)              ' φ
                    FileSystem.Input(nFileNum, feN)             ' Mw
                    FileSystem.Input(nFileNum, wn)              ' W
                    FileSystem.Input(nFileNum, fsburuN)         ' σ
                    WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(As01, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                    .InsertString("     ", False)

                    fk = fy / lt
                    If (fk < 210) Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fz, "###0.000"), False)
                    .InsertLineString("", False)

                    ' σ is the axial term plus the bending term, with the moment converted from
                    ' kN·m to N·mm (× 10⁶) and W from cm³ to mm³. With qu = 8, φ = 0.5, A1 = 4.24,
                    ' feN = 0.05 and wn = 4.49, the text shows 8000/(0.5×424) + 50000/4490, about
                    ' 37.74 + 11.14 = 48.87.
                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(qu * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(feN * 1000 * 1000, "###0") & "/" & Format(wn * 1000, "###0") & "=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)

                    ' The a = 0.5 m case reads seven fields and no N, so qu from the a = 0.2 m
                    ' case is reused.
                    FileSystem.Input(nFileNum, As01)            ' u1
                    FileSystem.Input(nFileNum, fDeadL1)         ' l01
                    FileSystem.Input(nFileNum, fy)              ' λ
                    FileSystem.Input(nFileNum, fz)              ' φ
                    FileSystem.Input(nFileNum, feN)             ' Mw
                    FileSystem.Input(nFileNum, wn)              ' W
                    FileSystem.Input(nFileNum, fsburuN)         ' σ

                    WriteS_U_D("a=0.5m时，u&1&=" & Format(As01, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                    .InsertString("     ", False)

                    fk = fy / lt
                    If (fk < 210) Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If

                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fz, "###0.000"), False)
                    .InsertLineString("", False)

                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(qu * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(feN * 1000 * 1000, "###0") & "/" & Format(wn * 1000, "###0") & "=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)

                    ' As in the case without wind, the interpolated a and σ are printed, and the
                    ' flag read next decides the verdict.
                    FileSystem.Input(nFileNum, fDeadL1)
                    FileSystem.Input(nFileNum, fsburuN)
                    .InsertString("依据规范做承载力插值计算 a=" & Format(fDeadL1, "###0.000") & "时，", False)
                    WriteS_U_D("σ=" & Format(fsburuN, "###0.000") & "N/mm#2#,", False, False)

                    FileSystem.Input(nFileNum, nN1)    ' 1: 满足要求
                    If (nN1 = 1) Then
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)

                    .InsertLineString("", False)

                    '------- 下面计算非顶部立杆 l02=kuh 的稳定系数----------
                    FileSystem.Input(nFileNum, fTotalN)         ' N
                    ' The non-top segment's N has just been read into fTotalN. Its own u2, l0, λ,
                    ' φ, Mw, W and σ follow in this order.
                    FileSystem.Input(nFileNum, As02)            ' u2
                    FileSystem.Input(nFileNum, fDeadL1)         ' l02
                    FileSystem.Input(nFileNum, fy)              ' λ
                    FileSystem.Input(nFileNum, fz)              ' φ
                    FileSystem.Input(nFileNum, feN)             ' Mw
                    FileSystem.Input(nFileNum, wn)              ' W
                    FileSystem.Input(nFileNum, fsburuN)         ' σ

                    WriteS_U_D("非顶部立杆段：u&2&=" & Format(As02, "###0.000") & ",l&0&=" & Format(fDeadL1, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format(fDeadL1 * 1000, "###0") & "/" & Format(i2 * 10, "###0.0") & "=" & Format(fy, "###0.000"), True, False)
                    .InsertString("     ", False)

                    fk = fy / lt
                    If (fk < 210) Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fy, "###0.000") & "/" & Format(lt, "###0.000") & "=" & Format(fk, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(fz, "###0.000"), False)
                    .InsertLineString("", False)

                    WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTotalN * 1000, "###0") & "/(" & Format(fz, "###0.000") & "×" & (A1 * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(feN * 1000 * 1000, "###0") & "/" & Format(wn * 1000, "###0") & "=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)

                    FileSystem.Input(nFileNum, nN1)    ' 1: 满足要求
                    If (nN1 = 1) Then
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

                    Else
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If

                    SetDefault(False)
                    .InsertLineString("", False)
                End If
                ' Restores the default style after whichever part 1 branch ran, before part 2
                ' begins.
                SetDefault(False)
            End If

#End Region

#Region "按模板规范(GB50214-2013)计算立杆稳定性"
            ' Part 2 reads a fresh set of fields. i2, A1 and wn are replaced here, so nothing from
            ' part 1 leaks into these formulas except the factors held outside the method.
            WriteT3("2、按模板规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)

            ' Here nType 1 reads one N, and every other value reads three groups. The reaction is
            ' read directly, with no preceding integer as in part 1.
            If (nType = 1) Then
                FileSystem.Input(nFileNum, fTotalN)           '点荷载
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fTotalN, "###0.00") & "kN", False)
                .InsertLineString("", False)

            Else

                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, fsburuN1)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fsburuN1, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' The self-weight is printed as four factors, with the result taken from the file.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fDeadL)
                FileSystem.Input(nFileNum, fsburuN1)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(n_fXishu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL1, "###0.000") & "×", False)
                .InsertString(Format(fDeadL, "###0.000"), False)
                .InsertString("=" & Format(fsburuN1, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' fTotalN ends up holding this part's N, which the σ line without wind uses.
                FileSystem.Input(nFileNum, fDeadL1)
                FileSystem.Input(nFileNum, fDeadL)
                FileSystem.Input(nFileNum, fTotalN)
                WriteSpace(16, False)
                .InsertString("N = " & Format(fDeadL1, "###0.000"), False)
                .InsertString("+" & Format(fDeadL, "###0.000"), False)
                .InsertString("=" & Format(fTotalN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If


            FileSystem.Input(nFileNum, i2)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(i2, "###0.00") & "cm；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, A1)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" & Format(A1, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, wn)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" & Format(wn, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, fsburuN)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fsburuN, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' a, h and l0 are read in that order. l0 is printed as h + 2a, but the value shown
            ' after "=" is the file's. With h = 1.500 and a = 0.200, a consistent file gives
            ' 1.900.
            FileSystem.Input(nFileNum, st)       '  a
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(st, "###0.00") & "m；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, hs)       '  h
            .InsertString("     h —— 最大步距，h=" & Format(hs, "###0.00") & "m；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, ls)       '   l0
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度，取" & Format(hs, "###0.000"), False)
            .InsertString("+2×" & Format(st, "###0.000"), False)
            .InsertString("=" & Format(ls, "###0.000") & "m；", False)
            .InsertLineString("", False)

            ' The ratio again uses mm over mm. Here λ is printed with no decimals, so 1900/15.8 ≈
            ' 120.25 appears as "120".
            FileSystem.Input(nFileNum, fSbuL)     'λ,是长细比
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            .InsertString(Format(ls * 1000, "###0") & "/", False)
            .InsertString(Format(i2 * 10, "###0.0") & "=", False)
            .InsertString(Format(fSbuL, "###0"), False)
            ' Part 2 compares λ itself, not λ / k, and allows equality. The test uses the
            ' unrounded value, so 150.4 prints as "150" yet falls into ">150" and fails.
            If (fSbuL <= 150) Then
                .InsertString(" ≤150", False)
                SetRed_Color(False)
                .InsertString("     满足要求!", False)
            Else
                .InsertString(" >150", False)
                SetGreen_Color(False)
                .InsertString("     不满足要求!", False)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            ' Resets the colour set for the verdict text so later lines use the default style.
            SetDefault(False)

            ' φ is read once for part 2 and kept in fGuanWei. The wind σ line below reuses it
            ' rather than reading a new factor.
            FileSystem.Input(nFileNum, fGuanWei)        ' φ,是查表得到的“稳定系数”
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format(fGuanWei, "###0.000") & "；", False)
            .InsertLineString("", False)

            ' The σ read here is printed after the formula built from fTotalN, φ and A. The pass
            ' flag is the next field.
            FileSystem.Input(nFileNum, fsburuN)       ' 强度计算值“σ=171.356N/mm#2#”
            .InsertString("经计算得到", False)
            WriteS_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTotalN * 1000, "###0") & "/(" & Format(fGuanWei, "###0.000") & "×" & (A1 * 100) & ")=" & Format(fsburuN, "###0.000") & "N/mm#2#,", False, False)
            '--------

            FileSystem.Input(nFileNum, nN1)      ' 1: 满足要求
            If (nN1 = 1) Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)


            SetDefault(False)

#End Region


            ' The wind case here depends only on nMark_wind, not on nMark_SB. Its opening reads
            ' run in the same order as the part 1 wind preamble.
            If (nMark_wind = 1) Then
                '------------------ 下面是考虑风荷载时的验算 -----------------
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

                ' Wk, uz, us and w0 are read in this order, as in part 1.
                FileSystem.Input(nFileNum, fsburuN)     '  Wk
                FileSystem.Input(nFileNum, hs)          '  uz
                FileSystem.Input(nFileNum, ls)          '  us
                FileSystem.Input(nFileNum, ys)          '  w0

                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(hs, "###0.000") & "×", False, False)
                .InsertString(Format(ls, "###0.000") & "×", False)
                .InsertString(Format(ys, "###0.000"), False)
                .InsertString("=" & Format(fsburuN, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, hs)           ' h
                FileSystem.Input(nFileNum, ls)           ' la
                FileSystem.Input(nFileNum, ys)           ' lb

                .InsertString("      h —— 立杆的步距，" & Format(hs, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆纵向间距，" & Format(ls, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 立杆横向间距，" & Format(ys, "###0.00") & "m；", False)
                .InsertLineString("", False)

                ' feN keeps this Mw through to the σ line at the end of the wind case, since part
                ' 2 does not re-read it.
                FileSystem.Input(nFileNum, feN)           '  M
                FileSystem.Input(nFileNum, hs)            '  hs
                FileSystem.Input(nFileNum, ls)            '  ls
                FileSystem.Input(nFileNum, ys)            '  ys

                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(hs, "###0.000") & "×", False)
                .InsertString(Format(ls, "###0.000") & "×", False)
                .InsertString(Format(ys, "###0.000") & "×", False)
                .InsertString(Format(ys, "###0.000") & "/10=", False)
                .InsertString(Format(feN, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("风荷载设计值产生的立杆段轴力 N", False)
                WriteDownNote("wk", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                WriteDownNote("wk", False)
                .InsertString("=(6n/(n+1)(n+2))*M", False)
                WriteDownNote("Tk", False)
                .InsertString("/B", False)
                .InsertLineString("", False)
                .InsertString("其中  M", False)
                WriteDownNote("Tk", False)
                .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                .InsertLineString("", False)
                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                .InsertLineString("", False)
                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                .InsertLineString("", False)

                ' Five reads: the moment result followed by its four printed factors.
                FileSystem.Input(nFileNum, fsburuN)       ' Mmax
                FileSystem.Input(nFileNum, hs)            ' hs
                FileSystem.Input(nFileNum, ls)            ' ls
                FileSystem.Input(nFileNum, ys)            ' ys
                FileSystem.Input(nFileNum, fk)            ' fk
                WriteSpace(16, False)
                WriteZWL_U_D("M&Tk& = " & Format(hs, "###0.000") & "×" & Format(ls, "###0.0") & "×" & Format(ys, "###0.00") & "×(0.5×" & Format(ls, "###0.0") & "+" & Format(fk, "###0.00") & ")=" & Format(fsburuN, "###0.000") & "kN.m", True, False)


                ' Reads N_wk, B, n and MTk for the coefficient line, in the same order as part 1.
                FileSystem.Input(nFileNum, fsburuN)       ' N'wk'
                FileSystem.Input(nFileNum, hs)            ' B
                FileSystem.Input(nFileNum, nN2)           ' n
                FileSystem.Input(nFileNum, ys)            ' MTk
                WriteSpace(16, False)
                WriteZWL_U_D("N&wk& = 6×" & Format(nN2, "###0") & "/(" & Format(nN2, "###0") & "+1)/(" & Format(nN2, "###0") & "+2)×(" & Format(ys, "###0.000") & "/" & Format(hs, "###0.00") & ")=" & Format(fsburuN, "###0.000") & "kN", True, False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                ' Both branches read four fields in the same order and differ only in the printed
                ' formula. With nType 1 the load parts get fDeadL_XiShu and fLiveL_XiShu; otherwise the
                ' first part is printed without a factor.
                If (nType = 1) Then
                    FileSystem.Input(nFileNum, ys)
                    FileSystem.Input(nFileNum, ls)
                    FileSystem.Input(nFileNum, fk)
                    FileSystem.Input(nFileNum, wN2)         ' N'w'

                    WriteZWL_U_D("N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(ys, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(ls, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fk, "###0.000") & "=" & Format(wN2, "###0.000") & "kN", True, False)
                Else
                    FileSystem.Input(nFileNum, ys)
                    FileSystem.Input(nFileNum, ls)
                    FileSystem.Input(nFileNum, fk)
                    FileSystem.Input(nFileNum, wN2)         ' N'w'

                    WriteZWL_U_D("N&w& = " & Format(ys, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(ls, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fk, "###0.000") & "=" & Format(wN2, "###0.000") & "kN", True, False)
                End If
                .InsertLineString("", False)
                ' The wind σ combines wN2 from the branch just read, fGuanWei and A1 from the case
                ' without wind, feN from the moment read above, and wn from the part 2 section
                ' properties.
                FileSystem.Input(nFileNum, fsburuN)     ' 强度计算值“σ=171.356N/mm#2#”
                .InsertString("经计算得到", False)
                WriteS_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(wN2 * 1000, "###0") & "/(" & Format(fGuanWei, "###0.000") & "×" & (A1 * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(feN * 1000 * 1000, "###0") & "/" & Format(wn * 1000, "###0") & "=" & Format(fsburuN, "###0.000") & "N/mm#2#", True, False)
                '--------
                .InsertLineString("", False)

                ' As elsewhere, the file flag alone chooses the message. Any value other than 1
                ' clears gblnOpt.
                FileSystem.Input(nFileNum, nN1)   ' 1: 满足要求
                If (nN1 = 1) Then
                    WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)

                Else
                    WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)


            End If


            ' This closing advice is written every time, whatever the flags and check results.
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
#End Region


End Class
