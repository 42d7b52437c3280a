Imports GarlaVik.CalBase
Imports GarlaVik.Data
Imports ZalvaNo.Platform
Imports GarlaVik.PKPMShare
Imports DevExpress.XtraEditors
Imports GarlaVik
Imports System.Windows.Forms
Imports SgModel

Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK


    ''' <summary>
    ''' Writes the pole stability chapter by reading values from the open file nFileNum and echoing
    ''' them into the report. Every Input call must match, one for one, the order in which the file
    ''' was written. Adding, removing or reordering a single read shifts every value after it. Pass
    ''' or fail verdicts for strength come from flags in the file, while the slenderness limits are
    ''' tested here.
    ''' </summary>
    Private Sub WritePoleStability_SG(ByVal nFileNum As Integer, ByVal nType As Long, strPath As String)

        ' Every read in this method lands in a local declared here, and nothing is carried between
        ' calls. The chapter text therefore depends only on the file contents and the class fields
        ' n_fXishu, fDeadL_XiShu, fLiveL_XiShu and nMark_SB.
        Dim strPrnTmp1 As String
        ' sngTmp1 to sngTmp5 are scratch slots that take a new meaning at almost every group of
        ' reads: factors, lengths, slenderness, φ, moments and moduli. To know what one holds at a
        ' given line, look at the Input calls just above it. Never assume a value survives into
        ' the next block.
        Dim sngTmp1 As Single, sngTmp2 As Single, sngTmp3 As Single, sngTmp4 As Single, sngTmp5 As Single
        ' sngRes likewise holds whatever result was read last: a reaction, a self weight, [f], Wk
        ' or σ. Ni is the force used in the first section's σ lines and NiTop the force used for
        ' the top-segment cases. N2 is the force used only by the formwork section.
        Dim sngRes As Single, Ni As Single, NiTop As Single, N2 As Single
        ' These section properties belong to the first section. sngRadius divides every
        ' slenderness line there, and sngArea, times 100 for cm² to mm², divides every σ line
        ' there. In the wind σ lines of that section, the bending divisor comes from the file
        ' through sngTmp5, not from sngModulus.
        Dim sngRadius As Single, sngArea As Single, sngModulus As Single
        ' Xt is printed as k, and every stored slenderness in the first section is divided by it.
        ' sngLamda first holds those quotients and is later overwritten by the formwork
        ' slenderness.
        Dim Xt As Single, u1 As Single, u2 As Single, sngLenA As Single, sngLamda As Single
        ' Both are reread for each segment in the wind part, so they always hold the values of the
        ' segment that was read most recently.
        Dim M_w As Single, N_wi As Single
        ' The formwork section reads its own radius, area, modulus, a, step, l0 and φ into these.
        ' Its printed figures therefore do not depend on the first section's section properties.
        Dim sngRadius2 As Single, sngArea2 As Single, sngModulus2 As Single
        Dim sngLenA2 As Single, sngStep As Single, sngL0 As Single, sngPhi As Single
        ' bt takes each pass/fail flag in turn and is overwritten by the next read. Anywhere in
        ' this method, only the value 1 is treated as a pass.
        Dim bt As Integer

        strPrnTmp1 = ""

        ' The first record is read before anything is written, and every read after it assumes
        ' that record is already consumed.
        Input(nFileNum, strPrnTmp1)

        ' The report is built strictly in call order, so moving a call moves its text in the
        ' chapter.
        With frmTestMyControl.MyRechTxt1

            ' Two numbered parts are written in sequence. This first one follows the fastener
            ' scaffold code, and the second starts at the next WriteT3 call and follows the
            ' formwork code. Both draw from the same file stream, so the second part's first field
            ' sits right after the last field this part reads.
            Me.WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            ' The 16-space indent puts the formula image below the heading line. The same indent
            ' pattern precedes every inserted picture and every breakdown line.
            Me.WriteSpace(16, False)
            ' strPath is joined directly to "BMP\", so it must already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            ' SetDefault follows each picture and each verdict, so the text after it starts from
            ' the default style rather than any colour or format set by the previous call.
            Me.SetDefault(False)

            ' nType = 1 reads one axial force. nType = 2 reads the reaction, the two self weights
            ' and the two totals. Any other value reads nothing here.
            If nType = 1 Then
                ' A single force is printed to two decimals. The nType = 2 breakdown below prints
                ' its forces to three.
                Input(nFileNum, Ni)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(Ni, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)

                ' This read must stay, because the fields that follow are positioned after it. bt
                ' is read again before each verdict.
                Input(nFileNum, bt)

                ' This is the first numeric field of the breakdown, the horizontal bar support
                ' reaction. The text states that the reaction already includes the combination
                ' factors, so no factor is printed in front of it.
                Input(nFileNum, sngRes)

                Me.WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                Me.WriteDownNote("1", False)
                .InsertString("=" & Format(sngRes, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' Each self-weight line reads one multiplicand and then the product. The product
                ' is read, not computed, so what prints after "=" is the file value, whatever the
                ' factors shown beside it.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngRes)

                Me.WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                Me.WriteDownNote("2", False)
                .InsertString(" = ", False)
                ' n_fXishu and fDeadL_XiShu are class fields, not file fields. The factors printed
                ' here are whatever those fields hold when the method runs.
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(sngTmp1, "###0.000"), False)
                .InsertString("=" & Format(sngRes, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' The top segment self weight uses the same two-field layout as the line above,
                ' with its own multiplicand and product.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngRes)

                Me.WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                Me.WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(sngTmp1, "###0.000"), False)
                .InsertString("=" & Format(sngRes, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Each segment total is read as three fields: the two summands and then their sum.
                ' The sum is taken from the file, so 12.345 + 0.678 prints "=13.023" only if the
                ' file holds 13.023.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, Ni)

                Me.WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(sngTmp1, "###0.000"), False)
                .InsertString("+" & Format(sngTmp2, "###0.000"), False)
                .InsertString("=" & Format(Ni, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                ' This read overwrites the non-top total read just above, so Ni leaves this block
                ' holding the top segment force.
                Input(nFileNum, Ni)
                Me.WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(sngTmp1, "###0.000"), False)
                .InsertString("+" & Format(sngTmp2, "###0.000"), False)
                .InsertString("=" & Format(Ni, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' InsertLaDing is passed strPath and an index. Throughout this method, index 5 comes
            ' before every stability-coefficient value, 6 before every stress value and 7 before
            ' every slenderness value.
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Me.WriteDownNote("0", False)
            ' This definition line prints no φ value. Each case prints its own φ later, next to
            ' its slenderness check.
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)


            ' Read once and reused for every slenderness line in the first section. The formwork
            ' section reads its own radius into sngRadius2.
            Input(nFileNum, sngRadius)

            ' The radius is read once here for the whole first section, in cm, and is shown with
            ' two decimals.
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(sngRadius, "###0.00"), False)
            .InsertLineString("", False)

            ' The area is read in cm². Each σ line later multiplies it by 100 to show mm².
            Input(nFileNum, sngArea)

            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            Me.WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(sngArea, "###0.00"), False)
            .InsertLineString("", False)

            ' W is read and printed here, but the wind σ lines in this section print a divisor
            ' read from the file for each case.
            Input(nFileNum, sngModulus)

            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Me.WriteUpNote("3", False)
            .InsertString(")；W = " & Format(sngModulus, "###0.00"), False)
            .InsertLineString("", False)

            ' Only the symbol and unit are shown here. Each stress value is printed later, beside
            ' its case.
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Me.WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' [f] is printed for reference only. No comparison in this method uses it, because
            ' each stress verdict comes from a bt flag.
            Input(nFileNum, sngRes)

            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(sngRes, "###0.00") & "N/mm", False)
            Me.WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            Me.WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)

            ' nMark_SB = 2 uses the single formula l0 = kuh with a limit of 250 and no wind check.
            ' Any other value splits the pole into top and non-top segments, uses a limit of 210,
            ' and adds the wind checks.
            If nMark_SB = 2 Then

                ' This branch shows l0 = kuh with no a term, although a is still read and printed
                ' below.
                Me.WriteSpace(16, False)
                .InsertString("l", False)
                Me.WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)

                ' Xt is read before the other factors because each slenderness check in this
                ' branch divides by it.
                Input(nFileNum, Xt)

                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(Xt, "###0.000") & "；", False)
                .InsertLineString("", False)

                Input(nFileNum, u1)

                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " & Format(u1, "###0.000"), False)
                .InsertLineString("", False)

                ' a is printed even though the formula line above has no a term. It is still a
                ' field in the file and must be consumed here.
                Input(nFileNum, sngLenA)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(sngLenA, "###0.00") & "m；", False)

                .InsertLineString("", False)


                ' h goes into sngTmp1 only long enough to be printed. The next read overwrites it.
                Input(nFileNum, sngTmp1)
                .InsertString("     h —— 脚手架步距；h = " & Format(sngTmp1, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                ' The file stores the slenderness in sngTmp1, then l0 in sngTmp2, then φ in
                ' sngTmp3. The text prints l0 first, so the print order differs from the read
                ' order.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)

                .InsertString("计算结果：l", False)
                Me.WriteDownNote("0", False)
                .InsertString("=" & Format(sngTmp2, "###0.000") & "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' l0 in m times 1000 gives mm and i in cm times 10 gives mm. Example: 1.800 m and
                ' 1.59 cm print as 1800/15.9, about 113.208.
                .InsertString("=" & Format(sngTmp2 * 1000, "###0"), False)
                .InsertString("/" & Format(sngRadius * 10, "###0.0"), False)
                .InsertLineString("=" & Format(sngTmp1, "###0.000"), False)
                ' The stored slenderness already includes the factor k, so dividing by Xt gives
                ' the allowable slenderness with k taken as 1. Example: 231.000 / 1.155 = 200.000,
                ' which passes. The test is strict, so exactly 250 fails. If Xt is zero, the
                ' Single division gives infinity or NaN, both compare false, and the failing
                ' branch runs.
                sngLamda = sngTmp1 / Xt
                If sngLamda < 250 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp1, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <250", False, False)

                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp1, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' This method only ever clears gblnOpt and nothing here sets it back, so one
                    ' failed check anywhere in the chapter leaves it False.
                    gblnOpt = False
                End If

                ' φ from sngTmp3 is printed after the slenderness verdict, on its own line. The σ
                ' line below then uses it as the divisor's first factor.
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)


                ' σ is read ready-made. The printed quotient is shown beside it and is not checked
                ' against it.
                Input(nFileNum, sngRes)


                PowerBmp.InsertLaDing(strPath, 6, False)
                ' Red stays on through the σ line and the verdict until SetDefault below.
                Me.SetRed_Color(False)
                ' Ni in kN times 1000 gives N and A in cm² times 100 gives mm², so the quotient is
                ' in N/mm². Example: 10.000 kN, φ = 0.500 and A = 4.24 cm² print 10000/(0.500×424)
                ' = 47.170. With nType = 2, Ni is the top segment total read last.
                .InsertString("=" & Format(Ni * 1000, "###0"), False)
                .InsertString("/(" & Format(sngTmp3, "###0.000"), False)
                .InsertString("×" & Format(sngArea * 100, "###0"), False)
                .InsertString(")=" & Format(sngRes, "###0.000") & "N/mm", False)
                Me.WriteUpNote("2", False)
                .InsertString("，", False)

                ' This is the only verdict flag in the nMark_SB = 2 branch, so one flag decides
                ' the whole no-wind result for this branch.
                Input(nFileNum, bt)
                ' The verdict is the flag read from the file, not a comparison of sngRes with [f]
                ' made here. 1 means pass, and any other value means fail, whatever numbers were
                ' printed above.
                If bt = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                ' SetDefault here ends the red colouring started before the σ line.
                Me.SetDefault(False)
                .InsertLineString("", False)
            Else

                ' Two formulas are shown, labelled (1) for the top segment with (h+2a) and (2) for
                ' the non-top segment with h alone. The cases below follow that split.
                Me.WriteSpace(16, False)
                .InsertString("顶部立杆段：l", False)
                Me.WriteDownNote("0", False)
                .InsertString(" = ku", False)
                Me.WriteDownNote("1", False)
                .InsertString("(h+2a)                    (1)", False)
                .InsertLineString("", False)
                Me.WriteSpace(16, False)
                .InsertString("非顶部立杆段：l", False)
                Me.WriteDownNote("0", False)
                .InsertString(" = ku", False)
                Me.WriteDownNote("2", False)
                .InsertString("h                        (2) ", False)
                .InsertLineString("", False)

                ' Xt is read once and divides every slenderness in this branch, in both the
                ' no-wind and the wind cases.
                Input(nFileNum, Xt)

                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(Xt, "###0.000") & ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)
                .InsertString("     u", False)
                Me.WriteDownNote("1", False)
                .InsertString("，u", False)
                Me.WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)

                ' a is printed here only. The interpolation lines later print their own a read
                ' from the file.
                Input(nFileNum, sngLenA)

                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(sngLenA, "###0.00") & "m；", False)
                .InsertLineString("", False)


                .InsertLineString("", False)

                ' File order for the top segment at the first a is NiTop, u1, l0, slenderness, φ,
                ' σ. The second case below has no NiTop and prints this one again.
                Input(nFileNum, NiTop)

                ' u1 is the top-segment length coefficient for this case, printed as u₁ in the
                ' case header.
                Input(nFileNum, u1)

                Input(nFileNum, sngTmp1)

                Input(nFileNum, sngTmp2)

                Input(nFileNum, sngTmp3)

                Input(nFileNum, sngRes)

                ' The labels a=0.2m and a=0.5m are fixed text. The numbers printed with them are
                ' whatever the file holds for the two cases.
                Me.WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(u1, "###0.000") & ",l&0&=" & Format(sngTmp1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' Every segment's slenderness line divides by the same sngRadius read near the top
                ' of this section, converted from cm to mm by ×10.
                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)
                .InsertString("     ", False)

                ' Same removal of k as above, but this branch tests against 210, not 250. Example:
                ' 242.550 / 1.155 = 210.000, which is not below 210 and so fails.
                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                ' φ for this case, from sngTmp3, is printed after its slenderness verdict and
                ' reused as the factor in the σ line just below.
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" & Format(sngTmp3, "###0.000"), False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' Unlike the Format calls beside it, CStr prints the area in mm² with no fixed
                ' number of decimals. Both fixed-a cases divide NiTop, the force read once before
                ' the first case.
                Me.WriteS_U_D("=" & Format(NiTop * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")=" & Format(sngRes, "###0.000") & "N/mm#2#", True, False)

                .InsertLineString("", False)


                ' u1 and the four values after it are overwritten with the a = 0.5 m case. Nothing
                ' from the a = 0.2 m case is kept once these reads run.
                Input(nFileNum, u1)

                Input(nFileNum, sngTmp1)

                Input(nFileNum, sngTmp2)

                Input(nFileNum, sngTmp3)

                Input(nFileNum, sngRes)

                ' This label has no segment prefix, so in the report it reads as the continuation
                ' of the top-segment text above.
                Me.WriteS_U_D("a=0.5m时，u&1&=" & Format(u1, "###0.000") & ",l&0&=" & Format(sngTmp1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)

                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)

                .InsertString("     ", False)

                ' This is the same divide-by-Xt test against 210 as the case above, applied to
                ' this case's stored slenderness.
                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' This σ line is built exactly like the one for the first case, using NiTop and
                ' this case's φ.
                Me.WriteS_U_D("=" & Format(NiTop * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")=" & Format(sngRes, "###0.000") & "N/mm#2#", True, False)

                ' After the two fixed-a cases, the file holds the actual a and the σ labelled as
                ' interpolated. The verdict read next is the one for this σ.
                Input(nFileNum, sngTmp1)

                Input(nFileNum, sngRes)

                ' The interpolated a is printed with three decimals, unlike the two fixed labels,
                ' which are plain text.
                .InsertString("依据规范做承载力插值计算 a=" & Format(sngTmp1, "###0.000") & "时，", False)

                PowerBmp.InsertLaDing(strPath, 6, False)

                Me.WriteS_U_D("=" & Format(sngRes, "###0.000") & "N/mm#2#,", False, False)


                ' The two fixed-a cases read no verdict of their own. This flag alone decides the
                ' no-wind top-segment result.
                Input(nFileNum, bt)
                If bt = 1 Then
                    WriteW("立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                Me.SetDefault(False)

                .InsertLineString("", False)


                ' Ni is reloaded here with the non-top segment force before it is printed below.
                Input(nFileNum, Ni)
                ' The non-top segment reads six fields: Ni, u2, l0, slenderness, φ and σ. It has
                ' no a cases and no interpolation.
                Input(nFileNum, u2)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, sngRes)
                Me.WriteS_U_D("非顶部立杆段：u&2&=" & Format(u2, "###0.000") & ",l&0&=" & Format(sngTmp1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)

                ' As for the top cases, l0 in m ×1000 over i in cm ×10 gives the printed mm ratio.
                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)

                .InsertString("     ", False)

                ' The non-top slenderness takes the same divide-by-Xt test against 210.
                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' Ni here is the non-top force reloaded above, not the value left over from the
                ' nType breakdown.
                Me.WriteS_U_D("=" & Format(Ni * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")=" & Format(sngRes, "###0.000") & "N/mm#2#,", False, False)


                ' This flag decides the no-wind non-top segment result. A failure clears gblnOpt
                ' just as the top-segment failure does.
                Input(nFileNum, bt)
                If bt = 1 Then
                    WriteW("立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

                Me.SetDefault(False)

                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The whole wind part of the first section is inside this Else. With nMark_SB = 2
                ' it writes no wind text and reads no wind fields, which changes where the
                ' formwork section's fields start in the file.
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                Me.WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)


                Me.SetDefault(False)

                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                Me.WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                Me.WriteDownNote("W", False)
                ' The formula here is fixed text. The numeric moment line below builds its factors
                ' from n_fXishu and the 0.9 and 1.4 literals.
                .InsertString("=0.9×1.4W", False)
                Me.WriteDownNote("k", False)
                .InsertString("l", False)
                Me.WriteDownNote("a", False)
                .InsertString("h", False)
                Me.WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)
                .InsertString("其中  W", False)
                Me.WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                Me.WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                ' The file stores Wk first and then its three factors, printed as uz, us and w0.
                ' Wk itself is read, not multiplied out here.
                Input(nFileNum, sngRes)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Me.WriteSpace(16, False)
                Me.WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(sngTmp1, "###0.000") & "×", False, False)
                .InsertString(Format(sngTmp2, "###0.000") & "×", False)
                .InsertString(Format(sngTmp3, "###0.000"), False)
                .InsertString("=" & Format(sngRes, "###0.000") & "kN/m", False)
                Me.WriteUpNote("2", False)
                .InsertLineString("", False)

                ' These three are printed as h, la and lb. The moment line below reads its own
                ' copies of the factors, so these values are for display only.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                .InsertString("      h —— 立杆的步距，" & Format(sngTmp1, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                Me.WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" & Format(sngTmp2, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                Me.WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(sngTmp3, "###0.00") & "m；", False)
                .InsertLineString("", False)

                ' M_w comes before its factors, as Wk does above. sngTmp1 and sngTmp2 follow the
                ' formula's Wk and la, and sngTmp3 is h.
                Input(nFileNum, M_w)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                .InsertString("风荷载产生的弯矩 M", False)
                Me.WriteDownNote("w", False)
                ' h is read once into sngTmp3 and printed twice to show h squared. For example, h
                ' = 1.50 prints 1.500×1.500, i.e. 2.25 m². M_w itself is read from the file, not
                ' computed from these factors.
                .InsertString("=" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(sngTmp1, "###0.000") & "×", False)
                .InsertString(Format(sngTmp2, "###0.000") & "×", False)
                .InsertString(Format(sngTmp3, "###0.000") & "×", False)
                .InsertString(Format(sngTmp3, "###0.000") & "/10=", False)
                .InsertString(Format(M_w, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                Me.WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                Me.WriteSpace(16, False)

                ' Each segment's wind force is read as five fields: first term, second term,
                ' divisor, M_w and N_wi. M_w is reread here, so each segment can carry its own
                ' moment.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, M_w)
                Input(nFileNum, N_wi)

                .InsertString("顶部立杆N", False)
                Me.WriteDownNote("w", False)
                ' With nType = 2 the first term is the support reaction that already includes the
                ' combination factors, so only the self weight gets n_fXishu and the dead load
                ' factor. Other types apply the dead and live factors to both terms.
                If nType = 2 Then
                    .InsertString("=" & Format(sngTmp1, "###0.000"), False)
                    .InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngTmp2, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngTmp1, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(sngTmp2, "###0.000"), False)
                End If
                ' The moment term uses n_fXishu, 0.9 and fLiveL_XiShu in both branches. Only the
                ' first two terms differ by nType.
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(M_w, "###0.000"), False)
                .InsertString("/" & Format(sngTmp3, "###0.000"), False)
                .InsertString("=" & Format(N_wi, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Me.WriteSpace(16, False)

                ' The non-top wind force repeats the five-field layout of the top segment and
                ' overwrites every value read for it.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, M_w)
                Input(nFileNum, N_wi)
                .InsertString("非顶部立杆N", False)
                Me.WriteDownNote("w", False)

                If nType = 2 Then
                    .InsertString("=" & Format(sngTmp1, "###0.000"), False)
                    .InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngTmp2, "###0.000"), False)
                Else
                    .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngTmp1, "###0.000"), False)
                    .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(sngTmp2, "###0.000"), False)
                End If
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(M_w, "###0.000"), False)
                .InsertString("/" & Format(sngTmp3, "###0.000"), False)
                .InsertString("=" & Format(N_wi, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' The wind case repeats the top segment layout with two extra fields before σ: the
                ' moment and the modulus used in the bending term.
                Input(nFileNum, NiTop)
                ' Each wind case holds eight fields: NiTop, u1, l0, slenderness, φ, moment,
                ' divisor and σ. The a = 0.5 m case below has the same fields minus NiTop.
                Input(nFileNum, u1)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, sngTmp4)
                Input(nFileNum, sngTmp5)
                Input(nFileNum, sngRes)
                Me.WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(u1, "###0.000") & ",l&0&=" & Format(sngTmp1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)

                .InsertString("     ", False)
                ' The wind cases repeat the divide-by-Xt test against 210, so a pole can fail
                ' slenderness here and in the no-wind part independently, and each failure clears
                ' gblnOpt.
                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The moment is converted from kN·m to N·mm by ×1000×1000, and the divisor by
                ' ×1000, which matches cm³ to mm³. Example: 0.100 kN·m over 4.49 cm³ prints
                ' 100000/4490.
                Me.WriteS_U_D("=" & Format(NiTop * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")+" & Format(sngTmp4 * 1000 * 1000, "###0") & "/" & Format(sngTmp5 * 1000, "###0") & "=" & Format(sngRes, "###0.000") & "N/mm#2#", True, False)


                ' Seven fields are read here, with no NiTop, so the σ line below still divides the
                ' top force read for the a = 0.2 m case.
                Input(nFileNum, u1)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, sngTmp4)
                Input(nFileNum, sngTmp5)
                Input(nFileNum, sngRes)
                Me.WriteS_U_D("a=0.5m时，u&1&=" & Format(u1, "###0.000") & ",l&0&=" & Format(sngTmp1, "###0.000") & "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)
                .InsertString("     ", False)

                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                Me.WriteS_U_D("=" & Format(NiTop * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")+" & Format(sngTmp4 * 1000 * 1000, "###0") & "/" & Format(sngTmp5 * 1000, "###0") & "=" & Format(sngRes, "###0.000") & "N/mm#2#", True, False)


                ' As in the no-wind part, the fixed-a cases end with the interpolated a and its σ,
                ' and the single verdict after them applies to this σ.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngRes)


                .InsertString("依据规范做承载力插值计算 a=" & Format(sngTmp1, "###0.000") & "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                Me.WriteS_U_D("=" & Format(sngRes, "###0.000") & "N/mm#2#,", False, False)
                Input(nFileNum, bt)
                If bt = 1 Then
                    WriteW("立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    ' On a fail in the wind cases, the advice text suggests only reducing the
                    ' step.
                    WriteW("立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If

                Me.SetDefault(False)

                .InsertLineString("", False)
                ' Eight fields for the non-top wind case. Ni is reloaded once more, so the no-wind
                ' non-top value is gone from here.
                Input(nFileNum, Ni)
                Input(nFileNum, u2)
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, sngTmp4)
                Input(nFileNum, sngTmp5)
                Input(nFileNum, sngRes)

                ' u2 and l0 go through CStr here instead of Format, so they print with no fixed
                ' decimals, unlike the matching no-wind line.
                Me.WriteS_U_D("非顶部立杆段：u&2&=" & CStr(u2) & ",l&0&=" & CStr(sngTmp1) & "m；", True, False)
                .InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(sngTmp1 * 1000, "###0") & "/" & Format(sngRadius * 10, "###0.0") & "=" & Format(sngTmp2, "###0.000"), True, False)

                .InsertString("     ", False)

                sngLamda = sngTmp2 / Xt
                If sngLamda < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(sngTmp2, "###0.000") & "/" & Format(Xt, "###0.000") & "=" & Format(sngLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(sngTmp3, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                ' The divisor is the per-case field from sngTmp5 ×1000, not sngModulus. The moment
                ' is this case's field from sngTmp4.
                Me.WriteS_U_D("=" & Format(Ni * 1000, "###0") & "/(" & Format(sngTmp3, "###0.000") & "×" & CStr(sngArea * 100) & ")+" & Format(sngTmp4 * 1000 * 1000, "###0") & "/" & Format(sngTmp5 * 1000, "###0") & "=" & Format(sngRes, "###0.000") & "N/mm#2#,", False, False)

                ' This flag decides the wind result for the non-top segment, the last verdict in
                ' the first section.
                Input(nFileNum, bt)
                If bt = 1 Then
                    WriteW("立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If

                Me.SetDefault(False)
                .InsertLineString("", False)

                ' This second SetDefault is redundant after the one above but harmless. Both
                ' branches reach the formwork section in default style.
                Me.SetDefault(False)
            End If


            ' The formwork section's reads come straight after the last first-section read,
            ' whichever nMark_SB branch ran.
            Me.WriteT3("2、按模板规范计算立杆稳定性：", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            Me.WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Me.SetDefault(False)


            ' Any nType other than 1 takes the breakdown branch here, while the first section
            ' writes a breakdown only for exactly 2. A type outside 1 and 2 therefore reads a
            ' different number of fields in the two sections.
            If nType = 1 Then
                ' nType = 1 reads one force, as in the first section, but into N2, so Ni and NiTop
                ' are left untouched.
                Input(nFileNum, N2)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N2, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else

                ' This breakdown has no leading flag read and no top/non-top split. It reads the
                ' reaction, a self weight with two multiplicands and the three-field sum.
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)

                Input(nFileNum, sngRes)
                Me.WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                Me.WriteDownNote("1", False)
                .InsertString("=" & Format(sngRes, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                ' The self weight here has two multiplicands before the product, one more than in
                ' the first section.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngRes)
                Me.WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                Me.WriteDownNote("2", False)
                .InsertString(" = " & Format(n_fXishu, "###0.00") & "×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(sngTmp1, "###0.000") & "×", False)
                .InsertString(Format(sngTmp2, "###0.000"), False)
                .InsertString("=" & Format(sngRes, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                ' N2 is the sum read from the file, and every later σ line in this section divides
                ' it.
                Input(nFileNum, N2)
                Me.WriteSpace(16, False)

                .InsertString("N = " & Format(sngTmp1, "###0.000"), False)
                .InsertString("+" & Format(sngTmp2, "###0.000"), False)
                .InsertString("=" & Format(N2, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, sngRadius2)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(sngRadius2, "###0.00") & "cm；", False)
            .InsertLineString("", False)

            ' The area is shown with three decimals here, against two in the first section. The σ
            ' lines below still multiply it by 100.
            Input(nFileNum, sngArea2)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" & Format(sngArea2, "###0.000") & "cm", False)
            Me.WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            Input(nFileNum, sngModulus2)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" & Format(sngModulus2, "###0.000") & "cm", False)
            Me.WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' [f] is read a second time, for this section, and again only printed.
            Input(nFileNum, sngRes)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(sngRes, "###0.00") & "N/mm", False)
            Me.WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            ' This section's a and step are read into their own locals. The l0 line below prints
            ' them as the terms of h + 2a.
            Input(nFileNum, sngLenA2)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(sngLenA2, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, sngStep)
            .InsertString("     h —— 最大步距，h=" & Format(sngStep, "###0.00") & "m；", False)
            .InsertLineString("", False)


            ' l0 is read from the file, not computed. The text shows it as h + 2a, e.g. 1.500 +
            ' 2×0.200 = 1.900 m.
            Input(nFileNum, sngL0)
            .InsertString("      l", False)
            Me.WriteDownNote("0", False)
            .InsertString(" —— 计算长度，取" & Format(sngStep, "###0.000"), False)
            .InsertString("+2×" & Format(sngLenA2, "###0.000"), False)
            .InsertString("=" & Format(sngL0, "###0.000") & "m；", False)
            .InsertLineString("", False)
            ' sngLamda now takes the formwork slenderness from the file, replacing the value
            ' divided by Xt above.
            Input(nFileNum, sngLamda)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            .InsertString(Format(sngL0 * 1000, "###0") & "/", False)
            .InsertString(Format(sngRadius2 * 10, "###0.0") & "=", False)
            ' The test below uses the unrounded Single, while "###0" prints a whole number. So
            ' 150.4 prints as 150 yet takes the ">150" branch.
            .InsertString(Format(sngLamda, "###0"), False)
            ' The formwork code slenderness is tested against 150, inclusive. A failure clears
            ' gblnOpt.
            If sngLamda <= 150 Then
                .InsertString(" ≤150", False)
                ' Pass selects SetRed_Color and fail SetGreen_Color. Either colour applies to the
                ' verdict text that follows and stays until the SetDefault after the End If.
                Me.SetRed_Color(False)
                .InsertString("     满足要求!", False)
            Else
                .InsertString(" >150", False)
                Me.SetGreen_Color(False)
                .InsertString("     不满足要求!", False)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Me.SetDefault(False)
            ' φ read here is printed now and reused by the wind check further down.
            Input(nFileNum, sngPhi)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Me.WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format(sngPhi, "###0.000") & "；", False)
            .InsertLineString("", False)


            ' This stress is read, then shown as N2 ×1000 over φ times the area ×100. Example:
            ' 8.500 kN, φ 0.500 and 4.24 cm² print 8500/(0.500×424)=40.094 if the file holds that
            ' value.
            Input(nFileNum, sngRes)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            .InsertString("=" & Format(N2 * 1000, "###0"), False)
            .InsertString("/(" & Format(sngPhi, "###0.000"), False)
            .InsertString("×" & Format(sngArea2 * 100, "###0"), False)
            .InsertString(")=" & Format(sngRes, "###0.000") & "N/mm", False)
            Me.WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' As in the first section, this verdict comes from the file flag, not from comparing
            ' the stress with [f].
            Input(nFileNum, bt)
            If bt = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            Me.SetDefault(False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            Me.WriteSpace(16, False)
            ' The wind formula image is the same one used in the first section's wind part.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)

            Me.SetDefault(False)

            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            Me.WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            Me.WriteDownNote("W", False)
            ' As above, the formula text is fixed. The numeric line below prints n_fXishu in front
            ' of the literal factors.
            .InsertString("=0.9×1.4W", False)
            Me.WriteDownNote("k", False)
            .InsertString("l", False)
            Me.WriteDownNote("a", False)
            .InsertString("h", False)
            Me.WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            Me.WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            Me.WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)


            ' This uses the same Wk-first layout as the first section: the result, then its three
            ' factors.
            Input(nFileNum, sngRes)

            Input(nFileNum, sngTmp1)

            Input(nFileNum, sngTmp2)

            Input(nFileNum, sngTmp3)
            Me.WriteSpace(16, False)
            Me.WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(sngTmp1, "###0.000") & "×", False, False)
            .InsertString(Format(sngTmp2, "###0.000") & "×", False)
            .InsertString(Format(sngTmp3, "###0.000"), False)
            .InsertString("=" & Format(sngRes, "###0.000") & "kN/m", False)
            Me.WriteUpNote("2", False)
            .InsertLineString("", False)

            ' h, la and lb are printed here. The moment line reads its own factor copies next.
            Input(nFileNum, sngTmp1)

            Input(nFileNum, sngTmp2)

            Input(nFileNum, sngTmp3)
            .InsertString("      h —— 立杆的步距，" & Format(sngTmp1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Me.WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(sngTmp2, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Me.WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(sngTmp3, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' M_w is read once for this section and reused by the wind-force line below, which
            ' reads no moment of its own.
            Input(nFileNum, M_w)
            Input(nFileNum, sngTmp1)
            Input(nFileNum, sngTmp2)
            Input(nFileNum, sngTmp3)
            .InsertString("风荷载产生的弯矩 M", False)
            Me.WriteDownNote("w", False)
            .InsertString("=" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(sngTmp1, "###0.000") & "×", False)
            .InsertString(Format(sngTmp2, "###0.000") & "×", False)
            .InsertString(Format(sngTmp3, "###0.000") & "×", False)
            .InsertString(Format(sngTmp3, "###0.000") & "/10=", False)
            .InsertString(Format(M_w, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)


            .InsertString("      N", False)
            Me.WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)

            Me.WriteSpace(16, False)
            ' With nType = 1 the dead and live factors are the literals 1.35 and 1.4, not
            ' fDeadL_XiShu and fLiveL_XiShu.
            If nType = 1 Then
                ' These are four fields, not five, because the moment was read above. The nType =
                ' 1 line prints the literal factors 1.35 and 1.4.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, N_wi)
                .InsertString("N", False)
                Me.WriteDownNote("w", False)
                .InsertString("=1.35×" & Format(sngTmp1, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×1.4×" & Format(sngTmp2, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(M_w, "###0.000"), False)
                .InsertString("/" & Format(sngTmp3, "###0.000"), False)
                .InsertString("=" & Format(N_wi, "###0.000") & "kN", False)
            Else
                ' Other nType values print the first term without a factor, since it is the
                ' reaction that already includes the combination factors, and print n_fXishu×1.35
                ' on the second term.
                Input(nFileNum, sngTmp1)
                Input(nFileNum, sngTmp2)
                Input(nFileNum, sngTmp3)
                Input(nFileNum, N_wi)
                .InsertString("N", False)
                Me.WriteDownNote("w", False)
                .InsertString("=" & Format(sngTmp1, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×1.35×" & Format(sngTmp2, "###0.000"), False)
                .InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(M_w, "###0.000"), False)
                .InsertString("/" & Format(sngTmp3, "###0.000"), False)
                .InsertString("=" & Format(N_wi, "###0.000") & "kN", False)
            End If
            .InsertLineString("", False)

            ' This is the wind stress, read ready-made. The printed terms use N_wi, the no-wind φ,
            ' the area, M_w and this section's modulus.
            Input(nFileNum, sngRes)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(N_wi * 1000, "###0"), False)
            ' sngPhi and sngArea2 are the values read for the no-wind check above. The wind check
            ' reuses them, so they must be read before this point.
            .InsertString("/(" & Format(sngPhi, "###0.000"), False)
            .InsertString("×" & Format(sngArea2 * 100, "###0"), False)
            ' M_w in kN·m times 1000000 gives N·mm and sngModulus2 in cm³ times 1000 gives mm³.
            ' With 0.100 and 4.490 this prints 100000/4490, about 22.272 N/mm².
            .InsertString(")+" & Format(M_w * 1000 * 1000, "###0"), False)
            .InsertString("/" & Format(sngModulus2 * 1000, "###0"), False)
            .InsertString("=" & Format(sngRes, "###0.000") & "N/mm", False)
            Me.WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' This is the last verdict flag in the method. After it the file position sits just
            ' past every field this method consumes.
            Input(nFileNum, bt)
            If bt = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Me.SetDefault(False)
            ' The closing advice line is written unconditionally, whatever the verdicts above,
            ' after SetDefault has reset the style.
            Me.WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With

    End Sub
End Class
