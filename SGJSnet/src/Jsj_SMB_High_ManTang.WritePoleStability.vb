' Writes the pole stability section of a calculation report into the MyRechTxt1 control of
' frmTestMyControl. It reads precomputed values one after another from an open file and prints
' labelled formulas, substituted numbers and verdicts. The only arithmetic done here is unit
' scaling for display and dividing each slenderness ratio by k. Every stress verdict is taken from
' a flag in the file. nType chooses how the axial force N is shown, and nMark_SB chooses between
' one effective-length formula and separate top and non-top segment checks with wind; any failed
' check clears the shared gblnOpt flag. Because Input reads sequentially, the order of reads below
' defines the file layout and must match whatever wrote the file.
Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must already be open for sequential input and positioned at this section. nType 1
    ''' prints N as one value, nType 2 builds N from its parts, and any other value prints no N
    ''' lines although every later read still happens. strPath is joined directly to "BMP\", so it
    ''' needs its trailing separator.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These Single locals are reused as scratch slots for whatever the next read holds, so a
        ' name says little about the value at a given point. fa, for instance, holds a self-weight
        ' base, then the step h, then a slenderness ratio or an effective length, depending on the
        ' branch.
        Dim fa As Single, fL0 As Single, fLmd As Single
        Dim fb1 As Single, fW2 As Single, fLmd1 As Single
        Dim fM As Single, fNw As Single, fNGD As Single
        Dim fExt As Single, fArea As Single, fi As Single
        Dim fk As Single, fN As Single, fN1 As Single
        Dim fMu2 As Single, fMu1 As Single, fW As Single
        Dim nRtn As Integer
        Dim str1 As String = ""

        ' Consumes the leading text field of this section so that the numeric reads after it line
        ' up; str1 is not used afterwards.
        Input(nFileNum, str1)
        ' Every call below appends to the report in call order, so moving a write call moves its
        ' text in the output; InsertLineString with an empty string is used throughout to end the
        ' current line.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula image for the check without wind is loaded from strPath followed by
            ' BMP\CAL_POL2.BMP at 100 by 100.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            ' Only nType 1 reads N as a single field; nType 2 makes twelve reads in the block
            ' below, and other values read nothing here, which leaves fN at its default of zero.
            If nType = 1 Then
                Input(nFileNum, fN)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                ' This field is read only to move past it in the file; nRtn is overwritten by a
                ' later read before it is ever tested.
                Input(nFileNum, nRtn)
                ' The support reaction is printed as read; its caption states that it already
                ' includes the combination factor, so no factor is applied to it here.
                Input(nFileNum, fNGD)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fNGD, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' Each self-weight line prints the dead-load factor fDeadL_XiShu times the base
                ' value fa, then the product as read from the file rather than computed. For
                ' example, a factor of 1.20 and fa of 0.150 print as 1.20×0.150 followed by
                ' whatever value the file supplies.
                Input(nFileNum, fa)
                Input(nFileNum, fNGD)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fa, "###0.000"), False)
                .InsertString("=" & Format(fNGD, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fa)
                Input(nFileNum, fNGD)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fa, "###0.000"), False)
                .InsertString("=" & Format(fNGD, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' The non-top and top totals print as fa + fL0 = fN, and all three values are read
                ' from the file. Afterwards fN holds the top-segment total from the second read,
                ' and that is the N used by the stress line of the nMark_SB = 2 branch.
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(fa, "###0.000"), False)
                .InsertString("+" & Format(fL0, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(fa, "###0.000"), False)
                .InsertString("+" & Format(fL0, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' Index 5 of InsertLaDing is placed wherever the label text calls for the stability
            ' coefficient symbol, 6 where it calls for the stress symbol and 7 where it calls for
            ' the slenderness symbol.
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' fi, the radius of gyration in cm, is read only here and keeps its value to the end.
            ' Wherever it appears as a divisor it is multiplied by 10 so that it shows in mm.
            Input(nFileNum, fi)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fi, "###0.00"), False)
            .InsertLineString("", False)
            ' fArea, in cm², is read only here and later shown times 100, that is in mm², beside
            ' the stability coefficient; for example, 4.24 cm² prints as 424.
            Input(nFileNum, fArea)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(fArea, "###0.00"), False)
            .InsertLineString("", False)
            ' fW is printed as the section modulus here and not used again; the wind stress lines
            ' use the separately read fW2.
            Input(nFileNum, fW)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(fW, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' The design strength [f] is read into the scratch fNGD and only printed; the
            ' comparison of stress against it is not made in this method.
            Input(nFileNum, fNGD)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fNGD, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)
            ' When nMark_SB is 2, the single formula l0 = kuh is used with a slenderness limit of
            ' 250. Any other value prints the top and non-top formulas (1) and (2), uses a limit
            ' of 210 and adds the wind load checks, which takes far more reads.
            If nMark_SB = 2 Then

                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)
                ' fk is read once per branch and divides every slenderness ratio checked after it.
                Input(nFileNum, fk)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(fk, "###0.000") & "；", False)
                .InsertLineString("", False)
                Input(nFileNum, fMu2)
                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format(fMu2, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fExt)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线的长度；a = " & Format(fExt, "###0.00") & "m；", False)
                .InsertLineString("", False)
                ' fa holds h only long enough to print it; the next read overwrites it.
                Input(nFileNum, fa)
                .InsertString("     h —— 脚手架步距；h = " & Format(fa, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' In this branch fa receives the slenderness ratio, fL0 the effective length in m
                ' and fLmd the stability coefficient. The other branch reads the same kinds of
                ' values in a different role order (there fa is l0 and fL0 is the ratio), so code
                ' cannot be moved between the branches unchanged.
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)

                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" & Format(fL0, "###0.000") & "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' The ratio is shown as l0 in mm over i in mm. For example, fL0 = 1.800 m and fi =
                ' 1.59 cm print 1800/15.9, followed by the read value in fa, which is about
                ' 113.208 for these inputs.
                .InsertString("=" & Format(fL0 * 1000, "###0"), False)
                .InsertString("/" & Format(fi * 10, "###0.0"), False)
                .InsertLineString("=" & Format(fa, "###0.000"), False)

                ' Dividing by k gives the ratio with k taken as 1 for the allowable check; for
                ' example, 230.000/1.155 = 199.134, which is below 250 and passes. The comparison
                ' is strict, so exactly 250 fails. A zero fk gives an infinite or NaN Single, and
                ' either one also lands in the failing branch.
                fLmd1 = fa / fk
                If fLmd1 < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fa, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <250", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fa, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' gblnOpt is only ever cleared in this method and never set, so one failed
                    ' check leaves it False no matter how many later checks pass.
                    gblnOpt = False
                End If

                .InsertString("轴心受压杆件稳定性系数 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)

                ' The stress is read, not derived. The printed expression N×1000/(φ×A×100)
                ' converts kN to N and cm² to mm²; for example, 10 kN, φ = 0.500 and 4.24 cm²
                ' print 10000/(0.500×424) followed by the read value.
                Input(nFileNum, fNGD)
                .InsertString("    ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString("=" & Format(fN * 1000, "###0"), False)
                .InsertString("/(" & Format(fLmd, "###0.000"), False)
                .InsertString("×" & Format(fArea * 100, "###0"), False)
                .InsertString(")=" & Format(fNGD, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' The verdict comes only from this flag: 1 prints the passing message, and any
                ' other value prints the failing message and clears gblnOpt.
                Input(nFileNum, nRtn)
                If nRtn = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else


                ' The segment formulas (1) and (2) are printed before their inputs. The reads then
                ' follow in case blocks: top segment at a = 0.2 m, top segment at 0.5 m, the
                ' interpolated a, the non-top segment, then the wind inputs, followed by the same
                ' four cases again with bending added.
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
                ' This single fk divides the slenderness ratio in every no-wind and wind case
                ' below, matching its caption that k is taken as 1 for the allowable check.
                Input(nFileNum, fk)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数,按照表5.4.6取值为" & Format(fk, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)
                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)
                Input(nFileNum, fExt)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fExt, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' Top segment at a = 0.2 m: fN1 is the top-segment axial force, kept for the 0.5 m
                ' case; fMu2 is u1, fa is l0 in m, fL0 is the slenderness ratio, fLmd is the
                ' stability coefficient and fNGD is the stress.
                Input(nFileNum, fN1)
                Input(nFileNum, fMu2)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fNGD)
                ' WriteS_U_D and WriteZW_U_D receive text with spans marked by & or #. Judging by
                ' the labels, these spans wrap subscripts such as u1 and l0 and the exponent of
                ' N/mm².
                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(fMu2, "###0.000") & _
                ",l&0&=" & Format(fa, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                    "=" & Format(fL0, "###0.000"), True, False)

                ' This is the same allowable check as in the other branch, but against 210 and
                ' using the ratio held in fL0. For example, 180.000/1.155 = 155.844 passes, while
                ' 250.000/1.155 = 216.450 fails.
                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format(fLmd, "###0.000"), False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' fN1 supplies the force for the top-segment stress at both a values; the non-top
                ' case switches to fN after its own read.
                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fLmd, "###0.000") & "×" & _
                CStr(fArea * 100) & ")=" & Format(fNGD, "###0.000") & "N/mm#2#", True, False)

                .InsertLineString("", False)
                ' The a = 0.5 m top case reads five fields, one fewer than the 0.2 m case, because
                ' the axial force is not repeated and fN1 is reused.
                Input(nFileNum, fMu2)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fNGD)

                WriteS_U_D("a=0.5m时，u&1&=" & Format(fMu2, "###0.000") & _
                ",l&0&=" & Format(fa, "###0.000") & "m；", True, False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                    "=" & Format(fL0, "###0.000"), True, False)
                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fLmd, "###0.000") & "×" & _
                CStr(fArea * 100) & ")=" & Format(fNGD, "###0.000") & "N/mm#2#", True, False)

                ' The interpolated case reads the actual a and the stress for it. Both values are
                ' computed elsewhere; this method only shows them after the 0.2 m and 0.5 m
                ' calculations.
                Input(nFileNum, fa)
                Input(nFileNum, fNGD)
                .InsertString("依据规范做承载力插值计算 a=" & Format(fa, "###0.000") & "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fNGD, "###0.000") & "N/mm#2#,", False, False)

                ' The verdict for the top segment without wind comes from this flag alone; the
                ' three stresses printed above are not compared here.
                Input(nFileNum, nRtn)
                If nRtn = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' Non-top segment: fN is now replaced by the non-top axial force, and fMu1 holds
                ' u2. These are followed by l0, the ratio, the coefficient and the stress in the
                ' same order as the top case.
                Input(nFileNum, fN)
                Input(nFileNum, fMu1)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fNGD)

                WriteS_U_D("非顶部立杆段：u&2&=" & Format(fMu1, "###0.000") & _
                    ",l&0&=" & Format(fa, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                          "=" & Format(fL0, "###0.000"), True, False)

                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" & Format(fLmd, "###0.000") & "×" & _
                CStr(fArea * 100) & ")=" & Format(fNGD, "###0.000") & "N/mm#2#,", False, False)

                ' This verdict flag for the non-top segment is the last read of the no-wind part;
                ' the next read starts the wind inputs.
                Input(nFileNum, nRtn)
                If nRtn = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The wind part begins here. It prints the CAL_POL3.BMP formula image and then the
                ' moment formula 0.9×1.4·Wk·la·h²/10 as text.
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("依据扣件脚手架规范计算公式5.2.9", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                .InsertString("=0.9×1.4W", False)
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

                ' The wind pressure product is read first into fNGD, then its three factors into
                ' fa, fL0 and fLmd. These are printed as uz×us×w0 = product, with nothing computed
                ' here.
                Input(nFileNum, fNGD)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)


                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fa, "###0.000") & "×", False, False)
                .InsertString(Format(fL0, "###0.000") & "×", False)
                .InsertString(Format(fLmd, "###0.000"), False)

                .InsertString("=" & Format(fNGD, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' h, la and lb are read in that order and used only for display.
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                .InsertString("      h —— 立杆的步距，" & Format(fa, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(fL0, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fLmd, "###0.00") & "m；", False)
                .InsertLineString("", False)


                ' The moment fM is read first, then the three values placed in the substituted
                ' expression; the result line shows fM in kN·m as read.
                Input(nFileNum, fM)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)

                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×1.4×" & Format(fa, "###0.000") & "×", False)
                .InsertString(Format(fL0, "###0.000") & "×", False)
                .InsertString(Format(fLmd, "###0.000") & "×", False)
                .InsertString(Format(fLmd, "###0.000") & "/10=", False)
                .InsertString(Format(fM, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)


                WriteSpace(16, False)
                ' Each Nw line reads five fields: two load terms, the moment, the divisor and the
                ' result fNw. fNw is printed only and is overwritten by the next line's read.
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fM)
                Input(nFileNum, fNw)

                .InsertString("顶部立杆N", False)
                WriteDownNote("w", False)
                ' For nType 2, the first term is printed without a factor because the support
                ' reaction already includes its factors, and only the self-weight is scaled by
                ' fDeadL_XiShu. Other types scale the first term by the dead-load factor and the
                ' second by the live-load factor.
                If nType = 2 Then
                    .InsertString("=" & Format(fa, "###0.000"), False)
                    .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fL0, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fa, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fL0, "###0.000"), False)
                End If
                ' The wind term is printed as 0.9 × fLiveL_XiShu × fM divided by fLmd. Both load
                ' factors are used here without being declared or assigned in this method.
                .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000"), False)
                .InsertString("/" & Format(fLmd, "###0.000"), False)
                .InsertString("=" & Format(fNw, "###0.000") & "kN", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fM)
                Input(nFileNum, fNw)

                .InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    .InsertString("=" & Format(fa, "###0.000"), False)
                    .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fL0, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fa, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fL0, "###0.000"), False)
                End If
                .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000"), False)
                .InsertString("/" & Format(fLmd, "###0.000"), False)
                .InsertString("=" & Format(fNw, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' The wind top segment at a = 0.2 m reads eight fields. Besides the no-wind fields
                ' it takes fb1 and fW2, which, judging by their scaling below, are the moment in
                ' kN·m and the section modulus in cm³.
                Input(nFileNum, fN1)
                Input(nFileNum, fMu2)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fb1)
                Input(nFileNum, fW2)
                Input(nFileNum, fNGD)
                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(fMu2, "###0.000") & _
                ",l&0&=" & Format(fa, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                "=" & Format(fL0, "###0.000"), True, False)

                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' Stress with wind is shown as N/(φA) + M/W in N and mm. For example, fb1 = 0.100
                ' kN·m prints as 100000 and fW2 = 4.49 cm³ prints as 4490, a bending part of about
                ' 22.27 N/mm²; the total shown is the read fNGD.
                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                    "/(" & Format(fLmd, "###0.000") & "×" & CStr(fArea * 100) & ")+" & _
                Format(fb1 * 1000 * 1000, "###0") & "/" & _
                Format(fW2 * 1000, "###0") & "=" & _
                Format(fNGD, "###0.000") & "N/mm#2#", True, False)

                ' The a = 0.5 m wind case reads seven fields and reuses fN1 from the 0.2 m wind
                ' read, not the value from the no-wind part.
                Input(nFileNum, fMu2)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fb1)
                Input(nFileNum, fW2)
                Input(nFileNum, fNGD)

                WriteS_U_D("a=0.5m时，u&1&=" & Format(fMu2, "###0.000") & _
                    ",l&0&=" & Format(fa, "###0.000") & "m；", True, False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                "=" & Format(fL0, "###0.000"), True, False)

                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                    "/(" & Format(fLmd, "###0.000") & "×" & CStr(fArea * 100) & ")+" & _
                Format(fb1 * 1000 * 1000, "###0") & "/" & _
                Format(fW2 * 1000, "###0") & "=" & _
                Format(fNGD, "###0.000") & "N/mm#2#", True, False)

                ' The interpolated a and its wind stress are read and shown together, in the same
                ' format as the no-wind interpolation.
                Input(nFileNum, fa)
                Input(nFileNum, fNGD)
                .InsertString("依据规范做承载力插值计算 a=" & Format(fa, "###0.000") & "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                WriteS_U_D("=" & Format(fNGD, "###0.000") & "N/mm#2#,", False, False)
                Input(nFileNum, nRtn)

                ' The verdict for the wind top segment again depends only on the read flag; on
                ' failure it prints a step-reduction message and clears gblnOpt.
                If nRtn = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' The non-top wind case reads eight fields with fN first, so after this point fN
                ' holds the non-top force including wind.
                Input(nFileNum, fN)
                Input(nFileNum, fMu1)
                Input(nFileNum, fa)
                Input(nFileNum, fL0)
                Input(nFileNum, fLmd)
                Input(nFileNum, fb1)
                Input(nFileNum, fW2)
                Input(nFileNum, fNGD)

                WriteS_U_D("非顶部立杆段：u&2&=" & fMu1 & _
                    ",l&0&=" & fa & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fa * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & _
                    "=" & Format(fL0, "###0.000"), True, False)

                fLmd1 = fL0 / fk
                If fLmd1 < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fL0, "###0.000") & "/" _
                        & Format(fk, "###0.000") & "=" & Format(fLmd1, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLmd, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fN * 1000, "###0") & _
                    "/(" & Format(fLmd, "###0.000") & "×" & CStr(fArea * 100) & ")+" & _
                Format(fb1 * 1000 * 1000, "###0") & "/" & _
                Format(fW2 * 1000, "###0") & "=" & _
                Format(fNGD, "###0.000") & "N/mm#2#,", False, False)

                ' This is the final read of the section. The file position after it is where the
                ' next section of the report begins, so adding or removing a read anywhere above
                ' shifts every later section.
                Input(nFileNum, nRtn)
                If nRtn = 1 Then
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)
            End If

            ' A closing blank line is written on every path, whatever the values of nType and
            ' nMark_SB, which separates this section from the text that follows.
            .InsertLineString("", False)
        End With
    End Sub

End Class
