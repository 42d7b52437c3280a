' Turns a stream of precomputed pole-stability results into a formatted calculation report.
' WritePoleStability_CECS reads values one at a time from an open file number and appends text,
' formula pictures, subscripts and superscripts to the rich text control
' frmTestMyControl.MyRechTxt1. Nearly every number shown comes from the file; the only value
' worked out here is the slenderness divided by fr, which is tested against 250 or 210. The file
' must hold exactly the values this method reads, in this order, because nType, nMark_SB and
' nMark_wind decide how many reads happen. Every failed check clears the shared flag gblnOpt.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

#Region "立杆稳定计算-按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)计算"
    ''' <summary>
    ''' Reads from file nFileNum and writes to the report; nType chooses how N is shown (1 gives one
    ''' value, 2 gives a breakdown), and strPath is the base folder for the pictures. For any other
    ''' nType nothing is read for N, so fa stays 0 until it is read again, and the nMark_SB = 2
    ''' stress line then prints 0 for N.
    ''' </summary>
    Private Sub WritePoleStability_CECS(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Read once for nType 1 or 2 and read again for the non-top segment in the segmented
        ' branch; each read overwrites the one before.
        Dim fa As Single '立杆的轴心压力设计值
        Dim fb As Single '风荷载产生的弯矩
        ' General scratch value reused for many readings (self weight, step h, slenderness,
        ' length, wind factors, a); each value lasts only until the next Input into f.
        Dim f As Single
        ' Third term of the wind-case axial force, printed after a factor of 0.6.
        Dim fg As Single
        Dim fi As Single '立杆计算截面的回转半径
        ' Scratch value like f; which quantity it holds depends on the read sequence of each
        ' block.
        Dim fj As Single
        Dim fk As Single '轴心受压立杆的稳定系数
        ' The only value computed in this method: the slenderness from the file divided by fr.
        Dim fm As Single '允许长细比
        ' Divisor of the bending term in the wind stress lines, printed multiplied by 1000.
        Dim fn As Single
        ' Total axial force with wind; it is read from the file and only printed, never summed
        ' here.
        Dim fo As Single '考虑风荷载时立杆的轴心压力
        ' Axial force of the top segment; it is read once at a = 0.2 m and reused in the a = 0.5 m
        ' stress line.
        Dim fp As Single '顶部立杆段的轴心压力
        ' Scratch for results read back only to be printed, mostly σ, [f], force components and
        ' wind values.
        Dim fq As Single
        Dim fr As Single '计算长度附加系数
        Dim fs As Single '非顶部立杆段的计算长度系数
        Dim ft As Single '计算长度系数
        ' Holds Hm in the overturning moment and then the wind moment M in kN·m for the combined
        ' stress lines.
        Dim fu As Single
        ' Only printed, never used in arithmetic.
        Dim fv As Single '立杆上端伸出顶层横杆中心线至模板支撑点的长度
        Dim fw As Single '立杆净截面面积
        Dim fz As Single '立杆净截面抵抗矩

        ' Read as an Integer and used only in the printed coefficient 6n/((n+1)(n+2)).
        Dim nSpan As Integer '立杆横向跨数
        ' First read as part of the nType 2 breakdown, where it only keeps the read position, then
        ' as the pass flag after each stress check; it is always read again before it is tested.
        Dim nG As Integer

        Dim strtemp As String = ""
        ' Consumes the first record of the file. strtemp is not used afterwards, but without this
        ' read every later Input would be one value out of step.
        Input(nFileNum, strtemp)
        ' All output is appended to this one control in call order, so the order of statements is
        ' the order of the report.
        With frmTestMyControl.MyRechTxt1
            WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' strPath is joined directly to "BMP\", so it must already end with a path separator
            ' for the picture to be found.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)
            If nType = 1 Then
                ' nType 1: the file holds N directly, in kN, shown with two decimals.
                Input(nFileNum, fa)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format$(fa, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                '   nG, N
                Input(nFileNum, nG)
                Input(nFileNum, fq)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format$(fq, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                '   f, N
                Input(nFileNum, f)
                Input(nFileNum, fq)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                ' The two coefficients come from the fields n_fXishu and fDeadL_XiShu at print
                ' time, not from the file; only f and fq are read.
                .InsertString(Format$(n_fXishu, "###0.00") & "×" & Format$(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format$(f, "###0.000"), False)
                .InsertString("=" & Format$(fq, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '   f, N
                Input(nFileNum, f)
                Input(nFileNum, fq)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format$(n_fXishu, "###0.00") & "×" & Format$(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format$(f, "###0.000"), False)
                .InsertString("=" & Format$(fq, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '   f, h, N
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fa)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format$(f, "###0.000"), False)
                .InsertString("+" & Format$(fj, "###0.000"), False)
                .InsertString("=" & Format$(fa, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '   f, h, N
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fa)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format$(f, "###0.000"), False)
                .InsertString("+" & Format$(fj, "###0.000"), False)
                .InsertString("=" & Format$(fa, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            '   计算立杆的截面回转半径（cm） i
            Input(nFileNum, fi)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format$(fi, "###0.00"), False)
            .InsertLineString("", False)

            '   立杆净截面面积(cm2)； A
            Input(nFileNum, fw)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format$(fw, "###0.00"), False)
            .InsertLineString("", False)

            '   立杆净截面抵抗矩（cm3）；W
            Input(nFileNum, fz)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format$(fz, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            '   [f]
            Input(nFileNum, fq)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format$(fq, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            '   l
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)

            ' nMark_SB = 2 uses the single formula l0 = kuh and never reaches the wind block; any
            ' other value gives separate top and non-top segments plus the optional wind check.
            If nMark_SB = 2 Then
                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)

                '   k
                Input(nFileNum, fr)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format$(fr, "###0.000") & "；", False)
                .InsertLineString("", False)

                '   u
                Input(nFileNum, ft)
                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format$(ft, "###0.000"), False)
                .InsertLineString("", False)

                '   a
                Input(nFileNum, fv)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format$(fv, "###0.00") & "m；", False)
                .InsertLineString("", False)

                '   h
                Input(nFileNum, f)
                .InsertString("     h —— 脚手架步距；h = " & Format$(f, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                '   λ, l0, φ
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fk)
                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" & Format$(fj, "###0.000") & "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' Shows λ as l0 in mm over i in mm: for l0 = 1.800 m and i = 1.59 cm this prints
                ' 1800/15.9, and the λ read from the file should be about 113.2.
                .InsertString("=" & Format$(fj * 1000, "###0"), False)
                .InsertString("/" & Format$(fi * 10, "###0.0"), False)
                .InsertLineString("=" & Format$(f, "###0.000"), False)

                ' λ was computed with l0 = kuh, so dividing by k gives the slenderness with k = 1.
                ' For example λ = 130.0 and k = 1.155 give 112.554, under 250. If fr is 0, the
                ' Single division yields infinity or NaN and the test falls to the failing branch.
                fm = f / fr
                ' 250 is the limit in this branch; the segmented branch below uses 210.
                If fm < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & _
                                Format$(f, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <250", False, False)

                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(f, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' gblnOpt is only ever set False in this method, never back to True, so one
                    ' failed check marks the whole result.
                    gblnOpt = False
                End If

                ' φ is printed after the slenderness verdict even though it was read together with
                ' λ.
                .InsertString("φ=" & Format$(fk, "###0.000"), False)
                .InsertLineString("", False)

                '   σ
                Input(nFileNum, fq)
                .InsertLineString("立杆稳定性验算:", False)
                ' Prints σ = gfImp_XiShu × N / (φ × A), with N in newtons (kN×1000) and A in mm²
                ' (cm²×100). The result fq is read from the file, not recomputed.
                WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fa * 1000, "###0"), True, False)
                .InsertString("/(" & Format$(fk, "###0.000"), False)
                .InsertString("×" & Format$(fw * 100, "###0"), False)
                .InsertString(")=" & Format$(fq, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)
                ' A value of 1 prints the pass text; any other value prints the fail text and
                ' clears gblnOpt.
                Input(nFileNum, nG)
                If nG = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)
                .InsertLineString("", False)
            Else
                ' Segmented branch: the top segment is shown at a = 0.2 m and a = 0.5 m and then
                ' at the actual a by interpolation, followed by the non-top segment, each with its
                ' own slenderness and stress lines.
                WriteSpace(16, False)
                .InsertString("顶部立杆段：l", False) : WriteDownNote("0", False)
                .InsertString(" = ku", False) : WriteDownNote("1", False)
                .InsertString("(h+2a)                    (1)", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                .InsertString("非顶部立杆段：l", False)
                WriteDownNote("0", False) : .InsertString(" = ku", False)
                WriteDownNote("2", False)
                .InsertString("h                        (2) ", False)
                .InsertLineString("", False)

                '   k
                Input(nFileNum, fr)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format$(fr, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)

                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)

                '   a
                Input(nFileNum, fv)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format$(fv, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                '   N, u, l0, λ, φ, σ
                Input(nFileNum, fp)
                Input(nFileNum, ft)
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fk)
                Input(nFileNum, fq)
                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format$(ft, "###0.000") & ",l&0&=" & _
                    Format$(f, "###0.000") & "m；", True, False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                .InsertString("     ", False)

                ' Same ratio as above, tested against 210 here; for example λ = 200.0 with k = 1.0
                ' gives 200 < 210 and passes.
                fm = fj / fr
                If fm < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format$(fk, "###0.000"), False)
                ' CStr prints A×100 unrounded, unlike the Format calls around it. The &…& and #…#
                ' markers sit where other lines call WriteDownNote and WriteUpNote.
                WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fp * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")=" & Format$(fq, "###0.000") & "N/mm#2#", True, False)
                .InsertLineString("", False)

                '   u, l0, λ, φ, σ
                Input(nFileNum, ft)
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fk)
                Input(nFileNum, fq)
                WriteS_U_D("a=0.5m时，u&1&=" & Format$(ft, "###0.000") & ",l&0&=" & _
                    Format$(f, "###0.000") & "m；", True, False)
                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                .InsertString("     ", False)

                fm = fj / fr
                If fm < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format$(fk, "###0.000"), False)
                WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fp * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")=" & Format$(fq, "###0.000") & "N/mm#2#", True, False)
                '   a, σ
                Input(nFileNum, f)
                Input(nFileNum, fq)
                .InsertString("依据规范做承载力插值计算 a=" & Format$(f, "###0.000") & "时，", False)
                WriteS_U_D("σ=" & Format$(fq, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, nG)
                If nG = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                '   N, u, l0, λ, φ, σ
                Input(nFileNum, fa)
                Input(nFileNum, fs)
                Input(nFileNum, f)
                Input(nFileNum, fj)
                Input(nFileNum, fk)
                Input(nFileNum, fq)
                WriteS_U_D("非顶部立杆段：u&2&=" & Format$(fs, "###0.000") & ",l&0&=" & _
                    Format$(f, "###0.000") & "m；", True, False)
                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                .InsertString("     ", False)

                fm = fj / fr
                If fm < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format$(fk, "###0.000"), False)
                .InsertLineString("", False)
                WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fa * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")=" & Format$(fq, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, nG)
                If nG = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)


                ' The wind block runs only when nMark_wind = 1 and only in the segmented branch;
                ' the file layout must match, because with wind off no wind values may follow.
                If nMark_wind = 1 Then
                    .InsertLineString("", False)
                    .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "WK-N-2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertString("计算公式", False)
                    .InsertLineString("", False)
                    .InsertString("                 M", False)
                    WriteDownNote("W", False)
                    .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "×0.6W", False)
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

                    '   Wk, uz, us, w0
                    Input(nFileNum, fq)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    WriteSpace(16, False)
                    WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format$(f, "###0.000") & "×", False, False)
                    .InsertString(Format$(fj, "###0.000") & "×", False)
                    .InsertString(Format$(fk, "###0.000"), False)
                    .InsertString("=" & Format$(fq, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertLineString("", False)

                    '   h, la, lb
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    .InsertString("      h —— 立杆的步距，" & Format$(f, "###0.00") & "m；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆纵向间距，" & Format$(fj, "###0.00") & "m；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("b", False)
                    .InsertString(" —— 立杆横向间距，" & Format$(fk, "###0.00") & "m；", False)
                    .InsertLineString("", False)
                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)
                    '   Mw
                    Input(nFileNum, fb)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    .InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False)
                    .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "×0.6×" & Format$(f, "###0.000") & "×", False)
                    .InsertString(Format$(fj, "###0.000") & "×", False)
                    .InsertString(Format$(fk, "###0.000") & "×", False)
                    .InsertString(Format$(fk, "###0.000") & "/10=", False)
                    .InsertString(Format$(fb, "###0.000") & "kN.m；", False)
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

                    '   MTk
                    Input(nFileNum, fq)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    Input(nFileNum, fu)
                    WriteSpace(16, False)
                    WriteZWL_U_D("M&Tk& = " & Format$(f, "###0.000") & "×" & Format$(fj, "###0.0") & "×" & Format$(fk, "###0.00") & "×(0.5×" & Format$(fj, "###0.0") & "+" & Format$(fu, "###0.00") & ")=" & Format$(fq, "###0.000") & "kN.m", True, False)


                    '   Nwk, B, n, MTk
                    Input(nFileNum, fq)
                    Input(nFileNum, f)
                    Input(nFileNum, nSpan)
                    Input(nFileNum, fj)
                    WriteSpace(16, False)
                    WriteZWL_U_D("N&wk& = 6×" & Format$(nSpan, "###0") & "/(" & Format$(nSpan, "###0") & "+1)/(" & Format$(nSpan, "###0") & "+2)×(" & Format$(fj, "###0.000") & "/" & Format$(f, "###0.00") & ")=" & Format$(fq, "###0.000") & "kN", True, False)
                    .InsertString("      N", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                    .InsertLineString("", False)

                    WriteSpace(16, False)
                    ' Top-segment Nw: three terms and the total fo, all read; the sum is not
                    ' computed here.
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fg)
                    Input(nFileNum, fo)

                    .InsertString("顶部立杆N", False) : WriteDownNote("w", False)
                    ' nType 2 prints f as it stands plus fDeadL_XiShu×fj; other types print a
                    ' coefficient before each of f and fj.
                    If nType = 2 Then
                        .InsertString("=" & Format$(f, "###0.000") & "+" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(fj, "###0.000"), False)
                    Else
                        .InsertString("=" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(f, "###0.000"), False)
                        .InsertString("+" & Format$(fLiveL_XiShu, "###0.000") & "×" & Format$(fj, "###0.000"), False)
                    End If
                    ' The wind term is printed as fLiveL_XiShu×0.6×fg, with the total fo taken
                    ' from the file.
                    .InsertString("+ " & Format$(fLiveL_XiShu, "###0.00") & "×0.6×" & Format$(fg, "###0.000") & "=" & Format$(fo, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    WriteSpace(16, False)
                    ' Same layout for the non-top segment; these reads overwrite the top-segment
                    ' values.
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fg)
                    Input(nFileNum, fo)
                    .InsertString("非顶部立杆N", False) : WriteDownNote("w", False)
                    If nType = 2 Then
                        .InsertString("=" & Format$(f, "###0.000") & "+" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(fj, "###0.000"), False)
                    Else
                        .InsertString("=" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(f, "###0.000"), False)
                        .InsertString("+" & Format$(fLiveL_XiShu, "###0.000") & "×" & Format$(fj, "###0.000"), False)
                    End If
                    .InsertString("+ " & Format$(fLiveL_XiShu, "###0.00") & "×0.6×" & Format$(fg, "###0.000") & "=" & Format$(fo, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    '   N, u, l0, λ, φ, M, W, σ
                    Input(nFileNum, fp)
                    Input(nFileNum, ft)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    Input(nFileNum, fu)
                    Input(nFileNum, fn)
                    Input(nFileNum, fq)
                    WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & _
                        Format$(ft, "###0.000") & ",l&0&=" & Format$(f, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                    .InsertString("     ", False)
                    fm = fj / fr
                    If fm < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format$(fk, "###0.000"), False)
                    .InsertLineString("", False)

                    ' Combined stress prints the axial term as before plus gfImp_XiShu×M/W, with
                    ' M×10⁶ for kN·m to N·mm and fn×1000, matching the cm³ unit of W above. For
                    ' example, M = 0.100 kN·m prints 100000.
                    WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fp * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")+" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fu * 1000 * 1000, "###0") & "/" & Format$(fn * 1000, "###0") & "=" & Format$(fq, "###0.000") & "N/mm#2#", True, False)


                    '   u, l0, λ, φ, M, W, σ
                    Input(nFileNum, ft)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    Input(nFileNum, fu)
                    Input(nFileNum, fn)
                    Input(nFileNum, fq)
                    WriteS_U_D("a=0.5m时，u&1&=" & Format$(ft, "###0.000") & ",l&0&=" & _
                        Format$(f, "###0.000") & "m；", True, False)
                    .InsertString("     ", False)


                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                    .InsertString("     ", False)

                    fm = fj / fr
                    If fm < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format$(fk, "###0.000"), False)
                    .InsertLineString("", False)
                    WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fp * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")+" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fu * 1000 * 1000, "###0") & "/" & Format$(fn * 1000, "###0") & "=" & Format$(fq, "###0.000") & "N/mm#2#", True, False)

                    '   a, σ
                    Input(nFileNum, f)
                    Input(nFileNum, fq)
                    .InsertString("依据规范做承载力插值计算 a=" & Format$(f, "###0.000") & "时，", False)
                    WriteS_U_D("σ=" & Format$(fq, "###0.000") & "N/mm#2#,", False, False)
                    Input(nFileNum, nG)
                    If nG = 1 Then
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                    .InsertLineString("", False)


                    '   N, u, l0, λ, φ, M, W, σ
                    Input(nFileNum, fa)
                    Input(nFileNum, fs)
                    Input(nFileNum, f)
                    Input(nFileNum, fj)
                    Input(nFileNum, fk)
                    Input(nFileNum, fu)
                    Input(nFileNum, fn)
                    Input(nFileNum, fq)
                    ' CStr prints u2 and l0 at full Single precision instead of the three decimals
                    ' used elsewhere.
                    WriteS_U_D("非顶部立杆段：u&2&=" & CStr(fs) & ",l&0&=" & _
                        CStr(f) & "m；", True, False)
                    .InsertString("     ", False)

                    PowerBmp.InsertLaDing(strPath, 7, False)
                    WriteS_U_D("=" & Format$(f * 1000, "###0") & "/" & Format$(fi * 10, "###0.0") & "=" & Format$(fj, "###0.000"), True, False)
                    .InsertString("     ", False)

                    fm = fj / fr
                    If fm < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " <210", False, False)
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format$(fj, "###0.000") & "/" & Format$(fr, "###0.000") & "=" & Format$(fm, "###0.000") & " >210", False, False)
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format$(fk, "###0.000"), False)
                    .InsertLineString("", False)

                    WriteS_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fa * 1000, "###0") & "/(" & Format$(fk, "###0.000") & "×" & CStr(fw * 100) & ")+" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fu * 1000 * 1000, "###0") & "/" & Format$(fn * 1000, "###0") & "=" & Format$(fq, "###0.000") & "N/mm#2#", True, False)
                    Input(nFileNum, nG)
                    If nG = 1 Then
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

            ' This closing advice is printed in every case, after whichever branch ran.
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


        End With

    End Sub
#End Region
End Class
