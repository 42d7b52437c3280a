' Writes the pole stability section of a calculation report into a rich-text control, taking every
' number it prints, in a fixed order, from a file already open for sequential input.
' WritePoleStability_SG prints two checks in turn. The first, under a fastener-scaffold rule,
' splits on nMark_SB: one branch uses a single calculated-length formula, and the other gives
' separate top and non-top segment checks at two stub lengths plus an interpolated top result. The
' second, under a formwork rule, prints one check without wind and one with wind. nType decides
' whether the axial force is read as a single value or as its printed components. Slenderness
' limits are tested here, other verdicts come from flags in the file, and every failing branch
' clears the shared gblnOpt flag.
Imports TXTextControl
Imports System.Data.SqlClient
Imports System.Data.SQLite

Imports System



Imports System.Math
Partial Public Class Jsj_SMB_High
    Inherits SGJSnet.ClsBK

    ''' <summary>
    ''' Consumes one record of the file strictly in sequence. Each Input call must match the
    ''' writer's field order and count for the chosen nType and nMark_SB. If one field is skipped or
    ''' added, later values shift under the wrong labels and no error is raised. Text is only ever
    ''' appended, so the order of the Insert calls is the order on the page. strPath is joined
    ''' directly to image file names, so it must end with a path separator.
    ''' </summary>
    Private Sub WritePoleStability_SG(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        ' N, Ni, f2, Nk, wki and Nd act as scratch slots and are overwritten many times with
        ' different quantities. A value held in one of them is meaningful only until the next
        ' Input into that same variable.
        Dim N As Single, f2 As Single, Ni As Single, Nk As Single, qk As Single, lko As Single, lk As Single, lk2 As Single, lk3 As Single, iGjL As Single, fny As Single, rn As Single, wki As Single, wki3 As Single, Mk As Single
        ' qk, iGjL, lk3, k, nkmj3, mki and lkb are read once and reused by several later blocks.
        ' Using any of them as scratch would corrupt the lines printed after that point.
        Dim uk As Single, k As Single, nkxs As Single, nkmj3 As Single, mki As Single, lkb As Single, l1 As Single, la As Single, Nd As Single, Nm As Single, Wn As Single, Flag As Integer, strStand As String = ""
        ' The leading string field is read first so that the numeric reads after it start at the
        ' right position.
        Input(nFileNum, strStand)
        ' Everything is written into this one control. An InsertLineString with empty text serves
        ' as the line break after inline InsertString pieces.
        With frmTestMyControl.MyRechTxt1
            WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False) : WriteSpace(16, False)
            ' The formula image is placed after a 16-unit indent. SetDefault follows each image so
            ' the symbol definitions start in the default style.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' nType 1 reads one design axial force, and nType 2 reads its components. Any other
            ' value reads nothing in this block, which changes how many fields the first check
            ' consumes.
            If nType = 1 Then
                ' Under nType 1, this Nd is the numerator of the stress line in the single-formula
                ' path.
                Input(nFileNum, Nd)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(Nd, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                ' This Flag is read only to keep the file position correct. It is overwritten
                ' before any verdict tests it.
                Input(nFileNum, Flag) : Input(nFileNum, Nk) : WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(Nk, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                ' Each self-weight line reads a base value into N and the finished result into Nk.
                ' n_fXishu and fDeadL_XiShu are printed as factors but not multiplied here, so the
                ' shown product is whatever the file holds.
                Input(nFileNum, N) : Input(nFileNum, Nk) : WriteSpace(16, False)

                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)

                .InsertString(Format(N, "###0.000"), False)
                .InsertString("=" & Format(Nk, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, N) : Input(nFileNum, Nk) : WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(N, "###0.000"), False)
                .InsertString("=" & Format(Nk, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Each total line reads two addends and their sum. The top-segment total is read
                ' last, so after nType 2 Nd holds the top-segment force.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, Nd) : WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(N, "###0.000"), False)
                .InsertString("+" & Format(Ni, "###0.000"), False)
                .InsertString("=" & Format(Nd, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, Nd) : WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(N, "###0.000"), False)
                .InsertString("+" & Format(Ni, "###0.000"), False)
                .InsertString("=" & Format(Nd, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            .InsertString("     ", False)


            ' Symbol index 5 is printed before the stability-coefficient definition, and the same
            ' index comes before every stability-coefficient value further down.
            PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' qk is the radius of gyration in cm and serves every slenderness line of the first
            ' check. Those lines print it ×10 in mm, so 1.59 shows as 15.9.
            Input(nFileNum, qk)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(qk, "###0.00"), False)
            .InsertLineString("", False)

            ' iGjL is the area in cm² and serves every stress line of the first check, printed
            ' ×100 in mm². For example, 4.24 shows as 424.
            Input(nFileNum, iGjL)
            .InsertString("      A", False) : .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False) : .InsertString(" = " & Format(iGjL, "###0.00"), False)
            .InsertLineString("", False)

            ' Wn is only printed here. The wind stress lines read their own section modulus into
            ' rn for each case.
            Input(nFileNum, Wn)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(Wn, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False) : .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False) : .InsertLineString("", False)


            ' Nk briefly holds the design strength [f]. The next read into Nk replaces it.
            Input(nFileNum, Nk)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Nk, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False) : .InsertLineString("", False)


            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)

            ' nMark_SB 2 prints the single formula l0 = kuh with one check without wind and a
            ' slenderness limit of 250. Any other value prints top and non-top segments, with and
            ' without wind, against a limit of 210.
            If nMark_SB = 2 Then
                WriteSpace(16, False) : .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)

                ' lk3 is the additional coefficient k. It is kept so that slenderness can be
                ' divided by it below, giving the allowable-slenderness value with k taken as 1.
                Input(nFileNum, lk3) : .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(lk3, "###0.000") & "；", False)
                .InsertLineString("", False)

                Input(nFileNum, nkxs) : .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format(nkxs, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, la) : .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(la, "###0.00") & "m；", False)
                .InsertLineString("", False)

                ' The step height is only printed. N is replaced by the next read.
                Input(nFileNum, N) : .InsertString("     h —— 脚手架步距；h = " & Format(N, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' In this branch N receives the slenderness, Ni the calculated length in metres
                ' and f2 the stability coefficient.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" & Format(Ni, "###0.000") & "m    ", False)

                PowerBmp.InsertLaDing(strPath, 7, False)
                ' Length and radius are both printed in millimetres, so the ratio has no unit.
                ' With Ni = 1.8 and qk = 1.59 the line shows 1800/15.9, and the slenderness after
                ' the equals sign is the file's value.
                .InsertString("=" & Format(Ni * 1000, "###0"), False) : .InsertString("/" & Format(qk * 10, "###0.0"), False)
                .InsertLineString("=" & Format(N, "###0.000"), False)

                ' Dividing by k strips the additional coefficient: 230/1.155 gives about 199.1. A
                ' zero lk3 with a positive slenderness gives positive infinity, and 0/0 gives NaN.
                ' Both fail the comparison below and take the failing branch.
                lk2 = N / lk3
                ' The test is strictly below 250, so exactly 250 fails.
                If lk2 < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(N, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <250", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(N, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >250", False, False)

                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                ' The finished stress is read here. The numbers printed before it are its inputs,
                ' and the result is not rebuilt from them.
                Input(nFileNum, Nk)

                PowerBmp.InsertLaDing(strPath, 6, False)
                SetRed_Color(False)
                ' Units are converted for display: kN ×1000 gives N, and cm² ×100 gives mm². With
                ' Nd = 12.5, f2 = 0.2 and iGjL = 4.24 the line shows 12500/(0.200×424), about
                ' 147.4, but the value printed after it is Nk from the file.
                .InsertString("=" & Format(Nd * 1000, "###0"), False) : .InsertString("/(" & Format(f2, "###0.000"), False)
                .InsertString("×" & Format(iGjL * 100, "###0"), False) : .InsertString(")=" & Format(Nk, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)

                ' The verdict comes from the file's Flag, where 1 means pass. Any other value
                ' prints the failure text and clears gblnOpt.
                Input(nFileNum, Flag)
                If Flag = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False) : .InsertLineString("", False)

            Else

                ' Prints the two segment formulas as (1) and (2). The data that follow come in
                ' this sequence: top segment at a = 0.2, top segment at a = 0.5, the interpolated
                ' top result, then the non-top segment, first without wind and then with wind.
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

                ' This k is read once and serves every allowable-slenderness test in this branch,
                ' for both segments and both wind cases.
                Input(nFileNum, lk3)

                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(lk3, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)

                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)

                Input(nFileNum, la)

                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(la, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                ' fny is the top-segment axial force and serves both stub-length cases without
                ' wind. The remaining five fields are u1, l0, slenderness, stability coefficient
                ' and stress for a = 0.2.
                Input(nFileNum, fny) : Input(nFileNum, nkxs) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Nk)

                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(nkxs, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)


                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                ' Here Ni holds the slenderness and N the length, the reverse of the
                ' single-formula path, so the limit test divides Ni.
                lk2 = Ni / lk3
                ' The test is strictly below 210, so 210 itself fails.
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False) : .InsertLineString("=" & Format(f2, "###0.000"), False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)

                ' The top-segment stress lines use fny as the numerator, not Nd.
                WriteS_U_D("=" & Format(fny * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")=" & Format(Nk, "###0.000") & "N/mm#2#", True, False)

                .InsertLineString("", False)
                ' The a = 0.5 case reads the same five fields as the a = 0.2 case but no new axial
                ' force, so fny is reused.
                Input(nFileNum, nkxs) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Nk)
                WriteS_U_D("a=0.5m时，u&1&=" & Format(nkxs, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                lk2 = Ni / lk3
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)

                WriteS_U_D("=" & Format(fny * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")=" & Format(Nk, "###0.000") & "N/mm#2#", True, False)

                ' N and Nk take the interpolated stub length and its stress. The top-segment
                ' verdict is printed after this interpolated line.
                Input(nFileNum, N) : Input(nFileNum, Nk)
                .InsertString("依据规范做承载力插值计算 a=" & Format(N, "###0.000") & "时，", False)

                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(Nk, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, Flag)
                If Flag = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False) : .InsertLineString("", False)

                ' The non-top segment reads its own axial force into Nd, replacing the total read
                ' earlier, and u2 into wki3. These come before the usual length, slenderness,
                ' coefficient and stress.
                Input(nFileNum, Nd) : Input(nFileNum, wki3) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Nk)
                WriteS_U_D("非顶部立杆段：u&2&=" & Format(wki3, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)

                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                lk2 = Ni / lk3
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)

                ' Uses the Nd just reread as the numerator.
                WriteS_U_D("=" & Format(Nd * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")=" & Format(Nk, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, Flag)
                If Flag = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False) : .InsertLineString("", False)

                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)

                .InsertLineString("", False)

                WriteSpace(16, False)
                ' The wind part repeats the formula image and then the moment definition.
                ' fLiveL_XiShu appears in it as a printed factor only.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)

                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                .InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "W", False)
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

                ' Reads the characteristic wind load first and its three factors after it. The
                ' product shown after the equals sign is the file's first value, not a product
                ' formed here.
                Input(nFileNum, Nk) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(N, "###0.000") & "×", False, False)
                .InsertString(Format(Ni, "###0.000") & "×", False)
                .InsertString(Format(f2, "###0.000"), False)
                .InsertString("=" & Format(Nk, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)


                ' Step and spacings are printed only. The moment line below reads its own copies
                ' of them.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
                .InsertString("      h —— 立杆的步距，" & Format(N, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(Ni, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(f2, "###0.00") & "m；", False)
                .InsertLineString("", False)


                ' wki receives the wind moment in kN·m. The last of the three factors is printed
                ' twice to square it. With 0.234, 1.2 and 1.5 the line reads
                ' …×0.234×1.200×1.500×1.500/10.
                Input(nFileNum, wki) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(N, "###0.000") & "×", False)
                .InsertString(Format(Ni, "###0.000") & "×", False)
                .InsertString(Format(f2, "###0.000") & "×", False)
                .InsertString(Format(f2, "###0.000") & "/10=", False)
                .InsertString(Format(wki, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                ' Each N_w line reads two load terms, a moment, a divisor length and the result.
                ' The moment read here replaces the one printed above.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, wki) : Input(nFileNum, uk)
                .InsertString("顶部立杆N", False)
                WriteDownNote("w", False)


                ' nType 2 prints the first term as an already-factored force and applies factors
                ' only to the second. Otherwise both terms show dead and live factors. Only the
                ' text differs, and the result is still read into uk.
                If nType = 2 Then
                    .InsertString("=" & Format(N, "###0.000"), False)
                    .InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Ni, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(N, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Ni, "###0.000"), False)
                End If

                ' The moment term is divided by the length read last into f2.
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(wki, "###0.000"), False)
                .InsertString("/" & Format(f2, "###0.000"), False)
                .InsertString("=" & Format(uk, "###0.000") & "kN", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, wki) : Input(nFileNum, uk)
                .InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)

                If nType = 2 Then
                    .InsertString("=" & Format(N, "###0.000"), False)
                    .InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Ni, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(N, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Ni, "###0.000"), False)
                End If

                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(wki, "###0.000"), False)
                .InsertString("/" & Format(f2, "###0.000"), False)
                .InsertString("=" & Format(uk, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' The wind cases add Mk and rn. Mk in kN·m prints ×10^6 as N·mm, and rn in cm³
                ' prints ×1000 as mm³. So Mk = 0.12 and rn = 4.49 appear as 120000/4490.
                Input(nFileNum, fny) : Input(nFileNum, nkxs) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Mk) : Input(nFileNum, rn) : Input(nFileNum, Nk)

                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(nkxs, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)

                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                lk2 = Ni / lk3
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)

                WriteS_U_D("=" & Format(fny * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")+" & Format(Mk * 1000 * 1000, "###0") & "/" & Format(rn * 1000, "###0") & "=" & Format(Nk, "###0.000") & "N/mm#2#", True, False)

                ' The a = 0.5 wind case reads seven fields and again reuses fny.
                Input(nFileNum, nkxs) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Mk) : Input(nFileNum, rn) : Input(nFileNum, Nk)
                WriteS_U_D("a=0.5m时，u&1&=" & Format(nkxs, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)

                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)

                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                lk2 = Ni / lk3
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fny * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")+" & Format(Mk * 1000 * 1000, "###0") & "/" & Format(rn * 1000, "###0") & "=" & Format(Nk, "###0.000") & "N/mm#2#", True, False)
                ' Interpolated stub length and stress with wind. The top-segment wind verdict is
                ' printed after this line.
                Input(nFileNum, N) : Input(nFileNum, Nk)
                .InsertString("依据规范做承载力插值计算 a=" & Format(N, "###0.000") & "时，", False)

                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(Nk, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, Flag)
                If Flag = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False) : .InsertLineString("", False)

                ' The non-top wind case rereads Nd and u2 along with the bending fields.
                Input(nFileNum, Nd) : Input(nFileNum, wki3) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, Mk) : Input(nFileNum, rn) : Input(nFileNum, Nk)
                WriteS_U_D("非顶部立杆段：u&2&=" & Format(wki3, "###0.000") & ",l&0&=" & Format(N, "###0.000") & "m；", True, False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(N * 1000, "###0") & "/" & Format(qk * 10, "###0.0") & "=" & Format(Ni, "###0.000"), True, False)
                .InsertString("     ", False)
                lk2 = Ni / lk3
                If lk2 < 210 Then

                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(Ni, "###0.000") & "/" & Format(lk3, "###0.000") & "=" & Format(lk2, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString("=" & Format(f2, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)

                ' The numerator is the Nd reread in this block.
                WriteS_U_D("=" & Format(Nd * 1000, "###0") & "/(" & Format(f2, "###0.000") & "×" & Format(iGjL * 100, "###0") & ")+" & Format(Mk * 1000 * 1000, "###0") & "/" & Format(rn * 1000, "###0") & "=" & Format(Nk, "###0.000") & "N/mm#2#,", False, False)


                Input(nFileNum, Flag)
                If Flag = 1 Then
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False) : .InsertLineString("", False)
                SetDefault(False)

            End If
            ' The second check is under the formwork rule. It reads its own section properties and
            ' does not reuse qk or iGjL.
            WriteT3("2、按模板规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False) : WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' Here every nType other than 1 takes the component path, including values that read
            ' nothing in the first check.
            If nType = 1 Then
                Input(nFileNum, Nm) : .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(Nm, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False) : .InsertLineString("", False)
                ' Nk holds the support reaction and is only printed.
                Input(nFileNum, Nk) : WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(Nk, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' The self-weight line reads two base values and the result, printed after
                ' n_fXishu and fDeadL_XiShu.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, Nk) : WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(n_fXishu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(N, "###0.000") & "×", False)
                .InsertString(Format(Ni, "###0.000"), False)
                .InsertString("=" & Format(Nk, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Nm receives the summed axial force and is kept for the stress line without wind.
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, Nm) : WriteSpace(16, False)
                .InsertString("N = " & Format(N, "###0.000"), False)
                .InsertString("+" & Format(Ni, "###0.000"), False)
                .InsertString("=" & Format(Nm, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If


            ' k (radius, cm), nkmj3 (area, cm²) and mki (modulus, cm³) stay fixed for both stress
            ' lines of this check.
            Input(nFileNum, k)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(k, "###0.00") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, nkmj3)
            .InsertString("　　 A", False) : .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" & Format(nkmj3, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False) : .InsertLineString("", False)

            Input(nFileNum, mki)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" & Format(mki, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False) : .InsertLineString("", False)

            Input(nFileNum, Nk)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Nk, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' l1 is the stub length a and lko the step h. Both reappear in the printed
            ' calculated-length sum.
            Input(nFileNum, l1)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(l1, "###0.00") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, lko)
            .InsertString("     h —— 最大步距，h=" & Format(lko, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' The calculated length is read, not summed. The h+2a text is printed beside whatever
            ' lk holds, so with 1.5 and 0.3 the file is expected to supply 2.1.
            Input(nFileNum, lk)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度，取" & Format(lko, "###0.000"), False)
            .InsertString("+2×" & Format(l1, "###0.000"), False)
            .InsertString("=" & Format(lk, "###0.000") & "m；", False)
            .InsertLineString("", False)

            ' λ is read, not computed here. It prints as a whole number, so 149.6 shows as "150"
            ' followed by "≤150".
            Input(nFileNum, lk2)
            ' Length ×1000 and radius ×10 print in millimetres. For example, 2.1 m and 1.59 cm
            ' show as 2100/15.9.
            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : .InsertString(" —— 长细比，为", False)
            .InsertString(Format(lk * 1000, "###0") & "/", False)
            .InsertString(Format(k * 10, "###0.0") & "=", False)
            .InsertString(Format(lk2, "###0"), False)
            ' Exactly 150 passes.
            If lk2 <= 150 Then
                .InsertString(" ≤150", False) : SetRed_Color(False) : .InsertString("     满足要求!", False)
            Else
                .InsertString(" >150", False) : SetGreen_Color(False) : .InsertString("     不满足要求!", False)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            ' lkb holds the stability coefficient for both stress lines of this check.
            Input(nFileNum, lkb)
            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False) : .InsertString(Format(lkb, "###0.000") & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, Nk)
            ' The numerator is Nm, read directly under nType 1 or taken from the summed line
            ' otherwise.
            .InsertString("经计算得到", False) : PowerBmp.InsertLaDing(strPath, 6, False) : .InsertString("=" & Format(Nm * 1000, "###0"), False)
            .InsertString("/(" & Format(lkb, "###0.000"), False)
            .InsertString("×" & Format(nkmj3 * 100, "###0"), False) : .InsertString(")=" & Format(Nk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' As above, Flag 1 is a pass, and anything else prints the failure text and clears
            ' gblnOpt.
            Input(nFileNum, Flag)
            If Flag = 1 Then
                WriteW("不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False) : SetDefault(False) : .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False) : .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            .InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("h", False)
            WriteUpNote("2", False)
            .InsertString("/10", False) : .InsertLineString("", False)

            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' Wind load and its three factors are read in the same order as in the first check.
            Input(nFileNum, Nk) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
            WriteSpace(16, False)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(N, "###0.000") & "×", False, False)
            .InsertString(Format(Ni, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000"), False)
            .InsertString("=" & Format(Nk, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
            .InsertString("      h —— 立杆的步距，" & Format(N, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(Ni, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(f2, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' The moment read here is used both in the N_w line and in the stress numerator below.
            ' Unlike the first check, no second moment is read for N_w.
            Input(nFileNum, wki) : Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(N, "###0.000") & "×", False)
            .InsertString(Format(Ni, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000") & "/10=", False)
            .InsertString(Format(wki, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)

            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' nType 1 prints a fixed 1.35 on the first term and the live factor on the second.
            ' Otherwise the first term is shown as given and 1.35 goes on the second. Both paths
            ' read the same four fields, so the file layout does not depend on nType here.
            If nType = 1 Then
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, uk)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=1.35×" & Format(N, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(Ni, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(wki, "###0.000"), False)
                .InsertString("/" & Format(f2, "###0.000"), False)
                .InsertString("=" & Format(uk, "###0.000") & "kN", False)

            Else
                Input(nFileNum, N) : Input(nFileNum, Ni) : Input(nFileNum, f2) : Input(nFileNum, uk)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format(N, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×1.35×" & Format(Ni, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(wki, "###0.000"), False)
                .InsertString("/" & Format(f2, "###0.000"), False)
                .InsertString("=" & Format(uk, "###0.000") & "kN", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, Nk)
            ' The stress combines axial and bending parts in millimetre units: uk ×1000, area
            ' ×100, moment ×10^6 and modulus ×1000. The value after the equals sign is the file's
            ' Nk.
            .InsertString("经计算得到", False) : PowerBmp.InsertLaDing(strPath, 6, False) : .InsertString("=" & Format(uk * 1000, "###0"), False)
            .InsertString("/(" & Format(lkb, "###0.000"), False)
            .InsertString("×" & Format(nkmj3 * 100, "###0"), False) : .InsertString(")+" & Format(wki * 1000 * 1000, "###0"), False)
            .InsertString("/" & Format(mki * 1000, "###0"), False)
            .InsertString("=" & Format(Nk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' This final verdict also comes from the file flag, with 1 meaning pass.
            Input(nFileNum, Flag)
            If Flag = 1 Then
                WriteW("考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False) : SetDefault(False)
            ' The closing advice is printed after both checks whatever their verdicts.
            WriteSpace(8, False) : .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False) : .InsertLineString("", False)
        End With


    End Sub
End Class
