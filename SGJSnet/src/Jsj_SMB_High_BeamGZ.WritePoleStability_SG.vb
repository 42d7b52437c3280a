' Reads a block of precomputed pole-stability results from an open sequential file, one value at a
' time, and lays them out as a calculation report in the rich-text control of frmTestMyControl.
' The single method runs two sections in a fixed order: first the fastener-scaffold code, then the
' formwork code, each with a no-wind check and a with-wind check. nType, nMark_SB and the pass
' flags read from the file decide which values are consumed and which text is written. Apart from
' the slenderness limit tests, every printed result comes from the file and is not recomputed
' here. Any failed check clears the shared gblnOpt flag, and nothing here sets it back to True.
Option Strict Off
Option Explicit On
Imports TXTextControl
Imports System.Data.SQLite

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK


    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at the start of
    ''' this block. nType picks the top-pole (1) or non-top-pole (2) layout for the axial-force
    ''' part. Every Input call below takes the next field in order, so the code that writes the file
    ''' and this reader must follow exactly the same sequence. Adding, dropping or reordering a read
    ''' shifts every later value. Reading past the end of the file makes Input throw.
    ''' </summary>
    Private Sub WritePoleStability_SG(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Every name in each Dim shares the trailing As clause, so all of these are Single, nJb
        ' included. Input therefore parses each field as Single, and Format alone decides how many
        ' decimals are shown. fba, fbj, fn and fHwDbcjFz are scratch slots that hold unrelated
        ' quantities from one group of reads to the next.
        Dim fba, fbj, fn, fMw, fW, fgzMb, fyb, fFai, flaz, fiMb, fl0, nJb As Single
        ' fi, fgz, fKxyz and fNwz keep their values across later groups. fi feeds every
        ' slenderness line of the first section, fgz every stress line there, and fKxyz every
        ' limit division in the branch that reads it.
        Dim fNw, fNwj, fNww, fWMb, fHwDbcjFz, fazxy, fgz, fi, fKxyz, fNwz, f4, fuxy, flb, fStd As Single
        Dim nTmp As Integer
        Dim strTmp As String

        strTmp = ""
        ' The block starts with a string field. It is read only to move past it, so the numeric
        ' reads below begin at the first number.
        Input(nFileNum, strTmp)
        ' The report layout follows the order of the calls below, so moving a statement moves its
        ' text in the report.
        With frmTestMyControl.MyRechTxt1

            WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)

            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' strPath is joined to the bitmap path by plain concatenation, so it must already end
            ' with a path separator.
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)


            ' nType 1 reads a single value, the design axial force. nType 2 reads twelve values
            ' for the force breakdown. Any other nType reads nothing here and leaves fNwz at zero,
            ' so the file must have been written for the same nType passed in.
            If nType = 1 Then  '顶部立杆'


                ' The fNwz read here is the force shown in the full-hall stress line further down.
                Call Input(nFileNum, fNwz)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fNwz, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then  '非顶部立杆'


                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                ' The leading integer of the nType 2 block is read into nTmp only to keep the
                ' stream aligned. nTmp is overwritten later by the pass/fail flags.
                Input(nFileNum, nTmp)
                ' Here fHwDbcjFz holds the support reaction. Each later group overwrites it, so it
                ' has to be printed before the next read into it.
                Call Input(nFileNum, fHwDbcjFz)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fHwDbcjFz)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                ' Only the product and the result come from the file. n_fXishu and fDeadL_XiShu
                ' are class-level values printed as factors, and nothing checks them against the
                ' read result, so a disagreement would appear in the report without any error.
                .InsertString(Format(n_fXishu, "###0.00") + "×" & Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fba, "###0.000"), False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fHwDbcjFz)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(n_fXishu, "###0.00") + "×" & Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fba, "###0.000"), False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' fba and fbj are the two addends and fNwz their sum, all read from the file. For
                ' example, 5.200 + 0.350 shows =5.550 only if the file holds 5.550.
                Call Input(nFileNum, fNwz)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " & Format(fba, "###0.000"), False)
                .InsertString("+" + Format(fbj, "###0.000"), False)
                .InsertString("=" + Format(fNwz, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' This read overwrites fNwz. For nType 2, the value left for the later full-hall
                ' stress line is therefore the top-segment total, not the non-top total read just
                ' above.
                Call Input(nFileNum, fNwz)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " & Format(fba, "###0.000"), False)
                .InsertString("+" + Format(fbj, "###0.000"), False)
                .InsertString("=" + Format(fNwz, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' fi is the radius of gyration in cm. Slenderness lines print it as fi*10, in mm; for
            ' example, 1.59 prints as 15.9.
            Call Input(nFileNum, fi)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fi, "###0.00"), False)
            .InsertLineString("", False)
            ' fgz is the net area in cm². First-section stress lines print it as fgz*100 to give
            ' mm², so 4.24 prints as 424.
            Call Input(nFileNum, fgz)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(fgz, "###0.00"), False)
            .InsertLineString("", False)
            ' fStd is printed here only. The first section's wind stress lines take their section
            ' modulus from the per-segment reads into fW instead.
            Call Input(nFileNum, fStd)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(fStd, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' [f] is printed from the file. No stress is compared against it in this method; the
            ' verdicts below come from the read flags.
            Call Input(nFileNum, fHwDbcjFz)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fHwDbcjFz, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)


            ' nMark_SB = 2 selects the full-hall layout, with one effective-length formula l0 =
            ' kuh and a slenderness limit of 250. Any other value selects the formwork-support
            ' layout, with top and non-top segments and a limit of 210. The two branches read
            ' different numbers of values, so nMark_SB must match how the file was written.
            If nMark_SB = 2 Then '满堂支撑脚手架'

                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)
                ' fKxyz, the factor k, is held for the limit test below. There, the printed
                ' slenderness is divided by k to get the value with k taken as 1.
                Input(nFileNum, fKxyz)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" + Format(fKxyz, "###0.000") + "；", False)

                .InsertLineString("", False)
                Input(nFileNum, fuxy)


                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " + Format(fuxy, "###0.000"), False)
                .InsertLineString("", False)
                Call Input(nFileNum, fazxy)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fazxy, "###0.00") & "m；", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                .InsertString("     h —— 脚手架步距；h = " & Format(fba, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' In this group fba is the slenderness, fbj the effective length in m, and fn the
                ' stability coefficient. The slenderness line prints l0 in mm over i in mm: l0 =
                ' 2.356 m and i = 1.59 cm show as 2356/15.9, followed by the read slenderness.
                Call Input(nFileNum, fn)
                .InsertString("计算结果：l", False)

                WriteDownNote("0", False)
                .InsertString("=" + Format(fbj, "###0.000") & "m    ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                .InsertString("=" + Format(fbj * 1000, "###0"), False)
                .InsertString("/" + Format(fi * 10, "###0.0"), False)
                .InsertLineString("=" + Format(fba, "###0.000"), False)


                ' Dividing by k gives the slenderness with k = 1, as the label says; for example,
                ' 171.143 / 1.155 = 148.176, which is below 250 and passes. If fKxyz is 0, the
                ' Single division yields infinity, or NaN for 0/0. Both fail the test, so the else
                ' branch runs.
                nJb = fba / fKxyz  '长细比'

                ' The bound is strict, so a value of exactly 250.000 takes the failing branch.
                If nJb < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fba, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <250", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fba, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' This method only ever clears gblnOpt and never sets it True. A caller
                    ' needing a fresh verdict must set it before the call; afterwards it shows
                    ' that at least one check in the report failed.
                    gblnOpt = False
                End If

                Call PowerBmp.InsertLaDing(strPath, 5, False)


                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)
                '计算 f'
                Call Input(nFileNum, fHwDbcjFz)


                Call PowerBmp.InsertLaDing(strPath, 6, False)
                SetRed_Color(False)
                ' The stress line prints N in newtons (fNwz*1000), the stability coefficient fn,
                ' and A in mm² (fgz*100). For example, 10.5 kN, 0.326 and 4.24 cm² show as
                ' 10500/(0.326×424). The figure after the equals sign is the read fHwDbcjFz, not a
                ' quotient computed here.
                .InsertString("=" + Format(fNwz * 1000, "###0"), False)
                .InsertString("/(" + Format(fn, "###0.000"), False)
                .InsertString("×" + Format(fgz * 100, "###0"), False)
                .InsertString(")=" + Format(fHwDbcjFz, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)
                ' The pass flag is an integer where 1 means the stress is within [f]. Any other
                ' value, 0 included, takes the failing branch and clears gblnOpt.
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)

            Else '模板支架'

                ' The formwork layout prints both effective-length formulas. It then runs the top
                ' segment for a = 0.2 m and a = 0.5 m, an interpolated top-segment result, and the
                ' non-top segment. The same sequence is repeated with the wind moment added.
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
                ' This single k is reused by all six limit tests in the branch.
                Call Input(nFileNum, fKxyz)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" + Format(fKxyz, "###0.000") + ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)
                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fazxy)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fazxy, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                Call Input(nFileNum, f4)
                Call Input(nFileNum, fuxy)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                ' The a = 0.2 group reads six values in this order: axial force into f4, u1, l0,
                ' slenderness, stability coefficient, and stress. The a = 0.5 group reads no
                ' force, so its stress line reuses this f4.
                Call Input(nFileNum, fHwDbcjFz)
                ' The strings passed to WriteS_U_D and WriteZW_U_D carry embedded &…& and #…#
                ' markers. InsertString text builds the same notation with separate WriteDownNote
                ' and WriteUpNote calls, so the markers must be kept exactly as written.
                Call WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(fuxy, "###0.000") + ",l&0&=" + Format(fba, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)

                .InsertString("     ", False)
                ' This uses the same k removal as the full-hall branch but with a strict limit of
                ' 210. For example, 200.000 / 1.155 = 173.160 passes.
                nJb = fbj / fKxyz '长细比'

                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" + Format(fn, "###0.000"), False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(f4 * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#", True, False)
                .InsertLineString("", False)


                ' fuxy, fba, fbj, fn and fHwDbcjFz are overwritten for a = 0.5. f4 keeps the force
                ' read before the a = 0.2 group.
                Call Input(nFileNum, fuxy)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fHwDbcjFz)
                Call WriteS_U_D("a=0.5m时，u&1&=" + Format(fuxy, "###0.000") + ",l&0&=" + Format(fba, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)

                .InsertString("     ", False)

                nJb = fbj / fKxyz  '长细比'

                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(f4 * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#", True, False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fHwDbcjFz)
                ' No interpolation happens here. The a value and its stress are read and printed,
                ' and then the flag read next alone decides the top-segment verdict, whatever the
                ' two stresses above show.
                .InsertString("依据规范做承载力插值计算 a=" + Format(fba, "###0.000") + "时，", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(fHwDbcjFz, "###0.000") + "N/mm#2#,", False, False)
                Call Input(nFileNum, nTmp)
                If nTmp = 1 Then


                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' The non-top group reads six values: the force into fNwz (replacing the value
                ' from the nType part), u2 into flb, then l0, slenderness, stability coefficient,
                ' and stress.
                Call Input(nFileNum, fNwz)
                Call Input(nFileNum, flb)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fHwDbcjFz)
                Call WriteS_U_D("非顶部立杆段：u&2&=" + Format(flb, "###0.000") + ",l&0&=" + Format(fba, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)

                .InsertString("     ", False)

                nJb = fbj / fKxyz  '长细比'


                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                ' The stress line shows this segment's own fNwz but uses fgz from the shared part,
                ' since no per-segment area is read.
                Call WriteS_U_D("=" + Format(fNwz * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#,", False, False)
                Call Input(nFileNum, nTmp)
                If nTmp = 1 Then


                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' The with-wind part follows and is written only in the formwork layout. The
                ' full-hall branch ends after its single no-wind check.
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)


                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                ' The formula line prints 0.9 × fLiveL_XiShu. The worked moment line below puts
                ' n_fXishu in front as an extra factor, so the two lines show different
                ' expressions whenever n_fXishu is not 1.
                .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "W", False)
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
                Input(nFileNum, fHwDbcjFz)
                Input(nFileNum, fba)
                Input(nFileNum, fbj)
                ' The file gives the Wk result first and then its three factors. The printed line
                ' shows the factors first and the result last.
                Input(nFileNum, fn)
                WriteSpace(16, False)

                WriteZW_U_D("W&k&=u&z&×u&s&×w&0&" + " = " + Format(fba, "###0.000") + "×", False, False)


                .InsertString(Format(fbj, "###0.000") + "×", False)
                .InsertString(Format(fn, "###0.000"), False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' h, la and lb are read in that order, all in metres, and are printed only as
                ' explanation.
                Call Input(nFileNum, fn)
                .InsertString("      h —— 立杆的步距，" + Format(fba, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" + Format(fbj, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(fn, "###0.00") + "m；", False)
                .InsertLineString("", False)


                Call Input(nFileNum, fNw)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' fNw is the wind moment in kN·m. fn is printed twice because h is squared. For
                ' example, 1.00×0.9×1.40×0.300×0.900×1.500×1.500/10 works out to 0.077, and that
                ' figure shows only if the file holds it.
                Call Input(nFileNum, fn)

                .InsertString("风荷载产生的弯矩 M", False)

                WriteDownNote("w", False)
                .InsertString("=" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fba, "###0.000") + "×", False)
                .InsertString(Format(fbj, "###0.000") + "×", False)
                .InsertString(Format(fn, "###0.000") + "×", False)
                .InsertString(Format(fn, "###0.000") + "/10=", False)
                .InsertString(Format(fNw, "###0.000") + "kN.m；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fNw)
                ' This group reads five values: first term, second term, divisor, numerator of the
                ' wind term (overwriting the moment held in fNw), and the total fNww.
                Call Input(nFileNum, fNww)
                .InsertString("顶部立杆N", False)

                WriteDownNote("w", False)

                ' For nType 2 the first term prints unfactored and only the second gets n_fXishu ×
                ' fDeadL_XiShu. For any other nType, fDeadL_XiShu and fLiveL_XiShu go on the two
                ' terms. The same five values are read either way; only the text differs.
                If nType = 2 Then
                    .InsertString("=" + Format(fba, "###0.000"), False)
                    .InsertString("+" + Format(n_fXishu, "###0.00") + "×" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fbj, "###0.000"), False)
                Else
                    .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fba, "###0.000"), False)
                    .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fbj, "###0.000"), False)
                End If

                .InsertString("+" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fNw, "###0.000"), False)
                .InsertString("/" + Format(fn, "###0.000"), False)
                .InsertString("=" + Format(fNww, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fNw)
                ' The non-top line reads a fresh set of five values in the same order as the top
                ' line. None of the top line's figures carry over.
                Call Input(nFileNum, fNww)
                .InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    .InsertString("=" + Format(fba, "###0.000"), False)
                    .InsertString("+" + Format(n_fXishu, "###0.00") + "×" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fbj, "###0.000"), False)
                Else
                    .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fba, "###0.000"), False)
                    .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fbj, "###0.000"), False)
                End If
                .InsertString("+" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fNw, "###0.000"), False)
                .InsertString("/" + Format(fn, "###0.000"), False)
                .InsertString("=" + Format(fNww, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Call Input(nFileNum, f4)
                Call Input(nFileNum, fuxy)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fMw)
                Call Input(nFileNum, fW)
                ' The wind top group for a = 0.2 reads eight values: force f4, u1, l0,
                ' slenderness, stability coefficient, moment fMw in kN·m, section modulus fW in
                ' cm³, and stress.
                Call Input(nFileNum, fHwDbcjFz)
                Call WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(fuxy, "###0.000") + ",l&0&=" + Format(fba, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)
                .InsertString("     ", False)
                nJb = fbj / fKxyz '长细比'


                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                ' The bending term is printed in N·mm over mm³: fMw*1000*1000 converts kN·m and
                ' fW*1000 converts cm³. For example, 0.077 kN·m and 5.08 cm³ show as 77000/5080.
                Call WriteS_U_D("=" + Format(f4 * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")+" & Format(fMw * 1000 * 1000, "###0") & "/" & Format(fW * 1000, "###0") & "=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#", True, False)
                ' The a = 0.5 wind group reads seven values with no force, so f4 from the a = 0.2
                ' group is reused in its stress line.
                Call Input(nFileNum, fuxy)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fMw)
                Call Input(nFileNum, fW)
                Call Input(nFileNum, fHwDbcjFz)
                Call WriteS_U_D("a=0.5m时，u&1&=" + Format(fuxy, "###0.000") + ",l&0&=" + Format(fba, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)
                .InsertString("     ", False)
                nJb = fbj / fKxyz  '长细比'


                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(f4 * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")+" & Format(fMw * 1000 * 1000, "###0") & "/" & Format(fW * 1000, "###0") & "=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#", True, False)

                Call Input(nFileNum, fba)
                Call Input(nFileNum, fHwDbcjFz)
                .InsertString("依据规范做承载力插值计算 a=" + Format(fba, "###0.000") + "时，", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(fHwDbcjFz, "###0.000") + "N/mm#2#,", False, False)
                ' As in the no-wind case, the interpolated stress is read and printed, and this
                ' flag alone decides the wind top-segment verdict.
                Call Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                ' The wind non-top group reads eight values: the force into fNwz, u2 into flb,
                ' then l0, slenderness, stability coefficient, moment, modulus, and stress.
                Call Input(nFileNum, fNwz)
                Call Input(nFileNum, flb)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fn)
                Call Input(nFileNum, fMw)
                Call Input(nFileNum, fW)
                Call Input(nFileNum, fHwDbcjFz)
                ' CStr is used here instead of Format. flb and fba therefore print with as many
                ' digits as CStr produces for the Single, not with three fixed decimals.
                Call WriteS_U_D("非顶部立杆段：u&2&=" + CStr(flb) + ",l&0&=" + CStr(fba) + "m；", True, False)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteS_U_D("=" + Format(fba * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fbj, "###0.000"), True, False)
                .InsertString("     ", False)
                nJb = fbj / fKxyz  '长细比'

                If nJb < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(fbj, "###0.000") + "/" + Format(fKxyz, "###0.000") + "=" & Format(nJb, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fn, "###0.000"), False)
                .InsertLineString("", False)

                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                Call WriteS_U_D("=" + Format(fNwz * 1000, "###0") + "/(" + Format(fn, "###0.000") + "×" & Format(fgz * 100, "###0") & ")+" & Format(fMw * 1000 * 1000, "###0") & "/" & Format(fW * 1000, "###0") & "=" & Format(fHwDbcjFz, "###0.000") + "N/mm#2#,", False, False)

                Call Input(nFileNum, nTmp)
                If nTmp = 1 Then


                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                SetDefault(False)
            End If



            ' The formwork-code section is written for both layouts. It uses its own section
            ' values fiMb, fgzMb and fWMb, read below, not the first section's fi, fgz and fStd.
            WriteT3("2、按模板规范计算立杆稳定性：", False)

            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' Unlike the ElseIf nType = 2 in the first section, every nType other than 1 takes the
            ' non-top path here. That path reads seven values; nType 1 reads one.
            If nType = 1 Then  '顶部立杆'

                Call Input(nFileNum, fNwj)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fNwj, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else '非顶部立杆'

                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fHwDbcjFz)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                Call Input(nFileNum, fHwDbcjFz)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = " + Format(n_fXishu, "###0.00") + "×", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fba, "###0.000") + "×", False)

                .InsertString(Format(fbj, "###0.000"), False)
                .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Call Input(nFileNum, fba)
                Call Input(nFileNum, fbj)
                ' fNwj is the total shown in this section's no-wind stress line. The wind line
                ' uses fNww instead.
                Call Input(nFileNum, fNwj)
                WriteSpace(16, False)
                .InsertString("N = " + Format(fba, "###0.000"), False)
                .InsertString("+" + Format(fbj, "###0.000"), False)
                .InsertString("=" + Format(fNwj, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            ' fiMb is in cm and is printed as fiMb*10 in the slenderness line.
            Input(nFileNum, fiMb)

            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(fiMb, "###0.00") + "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, fgzMb)
            .InsertString("　　 A", False)

            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" + Format(fgzMb, "###0.000") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            ' fWMb is in cm³ and is printed as fWMb*1000, in mm³, in the wind stress line.
            Input(nFileNum, fWMb)

            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" + Format(fWMb, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Call Input(nFileNum, fHwDbcjFz)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + Format(fHwDbcjFz, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            Call Input(nFileNum, fyb)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" + Format(fyb, "###0.00") + "m；", False)
            .InsertLineString("", False)


            Call Input(nFileNum, flaz)
            .InsertString("     h —— 最大步距，h=" + Format(flaz, "###0.00") + "m；", False)
            .InsertLineString("", False)


            ' a, h and l0 are read separately. The l0 line prints h + 2×a next to the read l0
            ' without checking the sum; 1.50 + 2×0.20 shows =1.900 only if the file holds 1.900.
            Call Input(nFileNum, fl0)
            .InsertString("      l", False)

            WriteDownNote("0", False)

            .InsertString(" —— 计算长度，取" + Format(flaz, "###0.000"), False)
            .InsertString("+2×" + Format(fyb, "###0.000"), False)
            .InsertString("=" + Format(fl0, "###0.000") + "m；", False)
            .InsertLineString("", False)


            ' The slenderness itself is read into nJb here, and no k is divided out. For example,
            ' l0 = 1.900 m and i = 1.59 cm print as 1900/15.9 before the read value.
            Call Input(nFileNum, nJb)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            .InsertString(Format(fl0 * 1000, "###0") + "/", False)
            .InsertString(Format(fiMb * 10, "###0.0") + "=", False)
            ' The "###0" format rounds for display only, while the test uses the unrounded value.
            ' For example, 150.4 prints as "150 >150".
            .InsertString(Format(nJb, "###0"), False)
            ' This limit check reads no flag; a failure clears gblnOpt.
            If nJb <= 150 Then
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
            SetDefault(False)
            ' fFai is held for both this section's no-wind and wind stress lines.
            Call Input(nFileNum, fFai)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format(fFai, "###0.000") + "；", False)
            .InsertLineString("", False)


            Call Input(nFileNum, fHwDbcjFz)


            .InsertString("经计算得到", False)


            Call PowerBmp.InsertLaDing(strPath, 6, False)

            ' N is printed in newtons and A in mm², as in the first section. The result after the
            ' equals sign is the read value.
            .InsertString("=" + Format(fNwj * 1000, "###0"), False)
            .InsertString("/(" + Format(fFai, "###0.000"), False)
            .InsertString("×" + Format(fgzMb * 100, "###0"), False)

            .InsertString(")=" + Format(fHwDbcjFz, "###0.000") + "N/mm", False)

            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)


            ' A flag value of 1 passes. Anything else prints the failing text and clears gblnOpt.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then


                WriteW("不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)
            SetDefault(False)


            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "W", False)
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
            Call Input(nFileNum, fHwDbcjFz)
            Call Input(nFileNum, fba)
            Call Input(nFileNum, fbj)
            ' The order matches the first section: the Wk result, then its three factors.
            Call Input(nFileNum, fn)
            WriteSpace(16, False)


            WriteZW_U_D("W&k&=u&z&×u&s&×w&0&" + " = " + Format(fba, "###0.000") + "×", False, False)


            .InsertString(Format(fbj, "###0.000") + "×", False)
            .InsertString(Format(fn, "###0.000"), False)
            .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)


            Call Input(nFileNum, fba)
            Call Input(nFileNum, fbj)
            Call Input(nFileNum, fn)


            .InsertString("      h —— 立杆的步距，" + Format(fba, "###0.00") + "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" + Format(fbj, "###0.00") + "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(fn, "###0.00") + "m；", False)
            .InsertLineString("", False)


            ' Unlike the first section, fNw is not re-read before the axial-force line. The same
            ' moment therefore appears both in that line's wind term and in the bending term of
            ' the stress line.
            Call Input(nFileNum, fNw)
            Call Input(nFileNum, fba)
            Call Input(nFileNum, fbj)
            Call Input(nFileNum, fn)
            .InsertString("风荷载产生的弯矩 M", False)

            WriteDownNote("w", False)
            .InsertString("=" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fba, "###0.000") + "×", False)
            .InsertString(Format(fbj, "###0.000") + "×", False)
            .InsertString(Format(fn, "###0.000") + "×", False)
            .InsertString(Format(fn, "###0.000") + "/10=", False)
            .InsertString(Format(fNw, "###0.000") + "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            WriteDownNote("w", False)

            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)

            .InsertLineString("", False)
            WriteSpace(16, False)


            ' nType 1 prints a fixed 1.35 on the first term. Other nType values print n_fXishu ×
            ' 1.35 on the second term. Both read the same four values: first term, second term,
            ' divisor, and total fNww.
            If nType = 1 Then

                Input(nFileNum, fba)
                Input(nFileNum, fbj)
                Input(nFileNum, fn)
                Input(nFileNum, fNww)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=1.35×" + Format(fba, "###0.000"), False)
                .InsertString("+" + Format(n_fXishu, "###0.00") + "×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fbj, "###0.000"), False)
                .InsertString("+" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fNw, "###0.000"), False)
                .InsertString("/" + Format(fn, "###0.000"), False)
                .InsertString("=" + Format(fNww, "###0.000") + "kN", False)
            Else

                Input(nFileNum, fba)
                Input(nFileNum, fbj)
                Input(nFileNum, fn)
                Input(nFileNum, fNww)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=" + Format(fba, "###0.000"), False)
                .InsertString("+" + Format(n_fXishu, "###0.00") + "×1.35×" + Format(fbj, "###0.000"), False)
                .InsertString("+" + Format(n_fXishu, "###0.00") + "×0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fNw, "###0.000"), False)
                .InsertString("/" + Format(fn, "###0.000"), False)
                .InsertString("=" + Format(fNww, "###0.000") + "kN", False)
            End If

            .InsertLineString("", False)


            Call Input(nFileNum, fHwDbcjFz)
            .InsertString("经计算得到", False)

            Call PowerBmp.InsertLaDing(strPath, 6, False)


            ' The stress line shows fNww in N over φA in mm², plus the moment in N·mm over W in
            ' mm³. For example, 9.8 kN, 0.494, 4.24 cm², 0.077 kN·m and 5.08 cm³ show as
            ' 9800/(0.494×424)+77000/5080.
            .InsertString("=" + Format(fNww * 1000, "###0"), False)
            .InsertString("/(" + Format(fFai, "###0.000"), False)
            .InsertString("×" + Format(fgzMb * 100, "###0"), False)

            .InsertString(")+" + Format(fNw * 1000 * 1000, "###0"), False)
            .InsertString("/" + Format(fWMb * 1000, "###0"), False)
            .InsertString("=" + Format(fHwDbcjFz, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            ' This is the last read of the block. After it, the file position is left at whatever
            ' follows for the caller.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then


                WriteW("考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            WriteSpace(8, False)
            ' This advisory line is always appended, whatever the verdicts above.
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


        End With

    End Sub

End Class
