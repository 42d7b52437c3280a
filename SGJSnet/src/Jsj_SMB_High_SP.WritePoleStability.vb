' Writes the scaffold upright-pole (立杆) stability section of a calculation report into
' frmTestMyControl.MyRechTxt1. It reads precomputed values one Input at a time from the sequential
' file numbered nFileNum, then inserts them as formatted text, subscripts, superscripts and bitmap
' symbols. The only check result worked out here is the allowed-slenderness ratio. Stresses,
' coefficients, forces and pass flags all come from the file, so the read order must match the
' file's writer field for field. nType chooses how the axial force N is itemised, and the class
' field nMark_SB chooses between one l0 = kuh check and a detailed top/non-top check both without
' and with wind. Every failed check clears gblnOpt.
Imports System.Math
Imports VB = Microsoft.VisualBasic

Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports AxCELL50Lib
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

#Region "显示文件"
    ''' <summary>
    ''' Needs nFileNum already open for sequential input and positioned at this section's first
    ''' field. strPath must end with a path separator, because "BMP\..." is appended to it directly.
    ''' nType 1 prints N as a single value and nType 2 prints its components. For any other nType,
    ''' neither branch reads anything, so fN stays 0 and the N fields are not consumed.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strTmp As String = ""
        ' Scratch values whose meaning changes from block to block. Each one holds only what the
        ' most recent Input put into it, so it is safe to reuse only inside the block that read
        ' it.
        Dim fTmpData As Single, fTmpData1 As Single, fTmpData2 As Single, fTmpData3 As Single, fTmpData4 As Single
        Dim nTmp As Integer
        Dim fS As Single
        '稳定压力设计值
        Dim fN_WD As Single
        ' Axial force in kN. After the nType 2 block it holds the last N read, which is the
        ' top-segment value; the l0 = kuh stress line then displays that value. In the detailed
        ' branch it is read again for the non-top segment.
        Dim fN As Single
        ' Top-segment axial force (kN) in the detailed branch. It is read once per load case and
        ' shown in both the a=0.2m and a=0.5m stress lines of that case.
        Dim fNI1 As Single

        ' Slenderness ratio divided by fK, used only for the allowed-slenderness comparison.
        Dim ni As Single

        '截面面积
        Dim fA As Single
        '截面回转半径
        Dim fI As Single
        '弯矩
        Dim fM_W As Single
        '弯矩设计值
        Dim fM4 As Single
        ' Additional length factor k. It is the divisor in every slenderness check, so a zero
        ' value makes ni infinite (or NaN when λ is also 0). The strict less-than test then fails,
        ' and the check is reported as not met.
        Dim fK As Single
        Dim fUA As Single
        Dim fLa As Single
        ' Holds the u2 value printed for the non-top segment in the detailed branch.
        Dim fLan2 As Single
        ' Consumes the section's first field without using it, so that the following Inputs start
        ' at the first numeric value.
        Input(nFileNum, strTmp)
        ' Every .Insert call inside this block goes to the same rich-text control, so output order
        ' equals call order. Moving a read or an insert changes both the text layout and which
        ' file field lands in which variable.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式" + "", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula bitmap's path is built by plain concatenation, which is why strPath
            ' needs its trailing separator.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' nType 1 reads one field. nType 2 reads twelve fields in the order: unused count,
            ' reaction, self-weight base, self-weight, top base, top self-weight, then two groups
            ' of (part, part, sum).
            If nType = 1 Then
                Input(nFileNum, fN)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " + VB.Format(fN, "###0.00") + "kN" + "", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：" + "", False)
                .InsertLineString("", False)
                Input(nFileNum, nTmp)
                Input(nFileNum, fN_WD)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + VB.Format(fN_WD, "###0.00") + "kN (已经包括组合系数)" + "", False)

                .InsertLineString("", False)
                ' The self-weight line shows fDeadL_XiShu × base = result. The result is read from
                ' the file, not multiplied here, so the printed product reflects whatever the
                ' writer stored. For example, a factor of 1.20 and a base of 0.500 display as
                ' "1.20×0.500=0.600kN" only if the file holds 0.600.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fN_WD)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(VB.Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(VB.Format(fTmpData, "###0.000"), False)
                .InsertString("=" + VB.Format(fN_WD, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fN_WD)
                WriteSpace(16, False)
                .InsertString("顶部立杆段，脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(VB.Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(VB.Format(fTmpData, "###0.000"), False)
                .InsertString("=" + VB.Format(fN_WD, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' Non-top N is displayed as part + part = sum, with all three read from the file.
                ' fN now holds the non-top total.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("非顶部立杆段 N = " + VB.Format(fTmpData, "###0.000"), False)
                .InsertString("+" + VB.Format(fTmpData1, "###0.000"), False)
                .InsertString("=" + VB.Format(fN, "###0.000") + "kN" + "", False)
                .InsertLineString("", False)
                ' Top-segment N. This read overwrites fN, so the stress line in the l0 = kuh
                ' branch uses the top-segment force.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("顶部立杆段 N = " + VB.Format(fTmpData, "###0.000"), False)
                .InsertString("+" + VB.Format(fTmpData1, "###0.000"), False)
                .InsertString("=" + VB.Format(fN, "###0.000") + "kN" + "", False)
                .InsertLineString("", False)

            End If
            .InsertString("     ", False)
            ' The symbol drawn by InsertLaDing with index 5 is the one this legend line describes.
            ' The same call later prints its value in each check.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' Radius of gyration in cm. The slenderness lines multiply it by 10 to show
            ' millimetres, so the displayed division l0(mm)/i(mm) is unit-consistent.
            Input(nFileNum, fI)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + VB.Format(fI, "###0.00") + "" + "", False)
            .InsertLineString("", False)
            ' Net section area in cm². The stress lines multiply it by 100 to show mm², matching N
            ' shown in newtons.
            Input(nFileNum, fA)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)

            .InsertString(" = " + VB.Format(fA, "###0.00") + "" + "", False)
            .InsertLineString("", False)
            ' Section modulus W in cm³. It is printed in the legend. The wind stress lines use
            ' their own per-case value read later.
            Input(nFileNum, fS)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " + VB.Format(fS, "###0.00") + "" + "", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' Design strength [f] in N/mm². fN_WD is reused as scratch right after, so [f] is not
            ' kept. Pass or fail comes from flags in the file, not from a comparison with this
            ' value.
            Input(nFileNum, fN_WD)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + VB.Format(fN_WD, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《扣件式规范》2011，由公式计算 ", False)
            .InsertLineString("", False)
            ' nMark_SB = 2 uses the single formula l0 = kuh with a 250 slenderness limit. Every
            ' other value uses the detailed top/non-top layout with a 210 limit and a wind
            ' section. The two layouts expect different field sequences in the file.
            If nMark_SB = 2 Then
                WriteSpace(16, False)
                .InsertString("l", False)
                WriteDownNote("0", False)
                .InsertString(" = kuh", False)
                .InsertLineString("", False)
                ' Four parameters are read in the order k, u, a, h. In this branch the a and h
                ' values are only printed.
                Input(nFileNum, fK)
                .InsertString("     k", False)
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" + VB.Format(fK, "###0.000") + "；", False)
                .InsertLineString("", False)
                Input(nFileNum, fUA)
                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertString("u = " + VB.Format(fUA, "###0.000") + "", False)
                .InsertLineString("", False)
                Input(nFileNum, fLa)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + VB.Format(fLa, "###0.00") + "m；", False)
                .InsertLineString("", False)
                Input(nFileNum, fTmpData)
                .InsertString("     h —— 脚手架步距；h = " + VB.Format(fTmpData, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The three results arrive in the order λ, l0, φ, which differs from the display
                ' order. This read also overwrites the h value printed just above.
                Input(nFileNum, fTmpData)

                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                .InsertString("计算结果：l", False)
                WriteDownNote("0", False)
                .InsertString("=" + VB.Format(fTmpData1, "###0.000") + "m    ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' The display converts units in the text. For example, l0 = 2.500 m shows as 2500
                ' and i = 1.59 cm shows as 15.9, followed by the λ read from the file, e.g.
                ' 157.233.
                .InsertString("=" + VB.Format(fTmpData1 * 1000, "###0") + "", False)
                .InsertString("/" + VB.Format(fI * 10, "###0.0") + "", False)
                .InsertLineString("=" + VB.Format(fTmpData, "###0.000") + "", False)

                ' Allowed slenderness uses λ divided by k. For example, λ = 200 and k = 1.155 give
                ' ni ≈ 173.160, which is below 250 and passes. The test is strict, so ni exactly
                ' 250 fails.
                ni = fTmpData / fK
                If ni < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " <250", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >250", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    ' A failed check only ever sets gblnOpt to False here. Nothing in this method
                    ' sets it back to True, so the caller must initialise it before the report is
                    ' written.
                    gblnOpt = False
                End If

                ' Prints the stability coefficient φ read as the third result above.
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                ' Compressive stress read from the file. The expression printed before it is only
                ' a display of its inputs.
                Input(nFileNum, fN_WD)
                PowerBmp.InsertLaDing(strPath, 6, False)

                SetRed_Color(False)
                ' The expression shows N in newtons and A in mm². For example, N = 12.35 kN, φ =
                ' 0.300 and A = 4.24 cm² display as 12350/(0.300×424), followed by the stored
                ' stress.
                .InsertString("=" + VB.Format(fN * 1000, "###0") + "", False)
                .InsertString("/(" + VB.Format(fTmpData2, "###0.000"), False)
                .InsertString("×" + VB.Format(fA * 100, "###0") + "", False)
                .InsertString(")=" + VB.Format(fN_WD, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，", False)
                ' Pass flag from the file. The value 1 means the stress check passed, and any
                ' other value is reported as failure and clears gblnOpt.
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    SetRed_Color(False)
                    .InsertString("不考虑风荷载时,立杆的稳定性计算 ", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    SetRed_Color(False)
                    .InsertString(" < [f],满足要求!", False)
                Else
                    SetGreen_Color(False)
                    .InsertString("不考虑风荷载时,立杆的稳定性计算 ", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    SetGreen_Color(False)
                    .InsertString(" > [f],不满足要求!", False)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                ' Resets formatting after the coloured verdict and before the section continues.
                SetDefault(False)
                .InsertLineString("", False)

            Else

                ' Detailed layout: formula (1) for the top segment uses u1 and (h+2a), and formula
                ' (2) for the non-top segment uses u2 and h.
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
                Input(nFileNum, fK)
                .InsertString("     k", False)
                ' The printed text notes that k is taken as 1 for the allowed-slenderness check.
                ' The code still divides λ by the k read here.
                .InsertString(" —— 计算长度附加系数,按照表5.4.6取值为" + VB.Format(fK, "###0.000") + ",当允许长细比验算时k取1；", False)
                .InsertLineString("", False)
                .InsertString("     u", False)
                WriteDownNote("1", False)
                .InsertString("，u", False)
                WriteDownNote("2", False)
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
                .InsertLineString("", False)
                Input(nFileNum, fLa)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + VB.Format(fLa, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' Six fields for the top segment at a=0.2m, in the order: top N, u1, l0, λ, φ,
                ' stress. The a value in the label is fixed text, not the fLa just read.
                Input(nFileNum, fNI1)
                Input(nFileNum, fUA)
                Input(nFileNum, fTmpData)

                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fN_WD)


                WriteS_U_D("顶部立杆段：a=0.2m时，u" + "&1&" + "=" + VB.Format(fUA, "###0.000") + _
                        ",l" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                ' The same mm conversion as in the single-formula branch: l0 is multiplied by 1000
                ' and i by 10.
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ' The same slenderness test as above, with the detailed branch's limit of 210.
                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                             VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertLineString("=" + VB.Format(fTmpData2, "###0.000"), False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The area is printed with CStr instead of a fixed pattern, so its digits follow
                ' the Single value directly.
                WriteS_U_D("=" + VB.Format(fNI1 * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                         "×" + CStr(fA * 100) + ")=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#", True, False)
                .InsertLineString("", False)
                ' The a=0.5m case reads five fields with no new axial force, so the stress line
                ' reuses fNI1 from the a=0.2m case.
                Input(nFileNum, fUA)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fN_WD)

                WriteS_U_D("a=0.5m时，u" + "&1&" + "=" + VB.Format(fUA, "###0.000") + _
                         ",l" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                             VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fNI1 * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                         "×" + CStr(fA * 100) + ")=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#", True, False)
                ' Reads the actual a and the stress interpolated between the a=0.2m and a=0.5m
                ' results, followed by the pass flag that decides the top-segment verdict.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fN_WD)
                .InsertString("依据规范做承载力插值计算 a=" + VB.Format(fTmpData, "###0.000") + "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#,", False, False)
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' Six fields for the non-top segment in the order: N, u2, l0, λ, φ, stress. fN is
                ' overwritten here and no longer holds the value from the nType block.
                Input(nFileNum, fN)
                Input(nFileNum, fLan2)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fN_WD)

                WriteS_U_D("非顶部立杆段：u" + "&2&" + "=" + VB.Format(fLan2, "###0.000") + _
                         ",l" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                             VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fN * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                         "×" + CStr(fA * 100) + ")=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#,", False, False)
                ' The non-top verdict uses its own flag, so top and non-top can pass or fail
                ' independently. Each failure clears gblnOpt.
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The wind section exists only in the detailed branch. Its field sequence
                ' continues directly after the non-top flag.
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("依据扣件脚手架规范计算公式5.2.9", False)
                .InsertLineString("", False)
                ' The argument string carries the markers that WriteZWL_U_D interprets to lay out
                ' the formula.
                WriteZWL_U_D("                 M" + "&W&" + "=0.9γ" + "&Q&" + "W" + "&k&" + "l" + "&a&" + "h#2#/10", True, False)
                .InsertString("其中  W", False)
                WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                ' The wind-pressure result is read before its three factors, unlike the display
                ' order, which shows the factors first.
                Input(nFileNum, fN_WD)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                WriteSpace(16, False)
                WriteZW_U_D("W" + "&k&" + "=u" + "&z&" + "×u" + "&s&" + "×w" + "&0&" + " = " + VB.Format(fTmpData, "###0.000") + "×", False, False)
                .InsertString(VB.Format(fTmpData1, "###0.000") + "×", False)
                .InsertString(VB.Format(fTmpData2, "###0.000"), False)

                .InsertString("=" + VB.Format(fN_WD, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' Reads step h, windward spacing la and perpendicular spacing lb. These are
                ' printed only, and the moment line below uses its own copies.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                .InsertString("      h —— 立杆的步距，" + VB.Format(fTmpData, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆迎风面的间距，" + VB.Format(fTmpData1, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" + VB.Format(fTmpData2, "###0.00") + "m；", False)
                .InsertLineString("", False)
                ' The moment is read first, then Wk, la and h. h is printed twice to show h². For
                ' example, 0.9×1.4×0.300×1.500×1.800×1.800/10 gives about 0.184 kN.m, displayed
                ' only if the file holds that value.
                Input(nFileNum, fM_W)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)

                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                ' The factor 1.4 is literal text. Unlike the axial-force lines below, it is not
                ' taken from fLiveL_XiShu.
                .InsertString("=0.9×1.4×" + VB.Format(fTmpData, "###0.000") + "×", False)
                .InsertString(VB.Format(fTmpData1, "###0.000") + "×", False)
                .InsertString(VB.Format(fTmpData2, "###0.000") + "×", False)
                .InsertString(VB.Format(fTmpData2, "###0.000") + "/10=", False)
                .InsertString(VB.Format(fM_W, "###0.000") + "kN.m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' Five fields for the top-segment Nw, in order: first term, second term, moment,
                ' divisor and result. The result is read, not computed.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fM_W)
                Input(nFileNum, fM4)
                .InsertString("顶部立杆N", False)
                WriteDownNote("w", False)
                ' With nType 2, the first term is the reaction, already factored. Otherwise the
                ' display applies fDeadL_XiShu to the first term and fLiveL_XiShu to the second,
                ' both being class fields not read from the file.
                If nType = 2 Then
                    .InsertString("=" + VB.Format(fTmpData, "###0.000"), False)
                    .InsertString("+" + VB.Format(fDeadL_XiShu, "###0.000") + "×" + VB.Format(fTmpData1, "###0.000"), False)
                Else
                    .InsertString("=" + VB.Format(fDeadL_XiShu, "###0.000") + "×" + VB.Format(fTmpData, "###0.000"), False)
                    .InsertString("+" + VB.Format(fLiveL_XiShu, "###0.000") + "×" + VB.Format(fTmpData1, "###0.000"), False)

                End If
                ' The wind term is shown as 0.9 × live-load factor × moment / divisor and added to
                ' the axial terms.
                .InsertString("+0.9×" + VB.Format(fLiveL_XiShu, "###0.000") + "×" + VB.Format(fM_W, "###0.000"), False)
                .InsertString("/" + VB.Format(fTmpData2, "###0.000"), False)
                .InsertString("=" + VB.Format(fM4, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' The same five-field layout and display, repeated for the non-top segment.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fM_W)
                Input(nFileNum, fM4)
                .InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    .InsertString("=" + VB.Format(fTmpData, "###0.000"), False)
                    .InsertString("+" + VB.Format(fDeadL_XiShu, "###0.000") + "×" + VB.Format(fTmpData1, "###0.000"), False)

                Else
                    .InsertString("=" + VB.Format(fDeadL_XiShu, "###0.000") + "×" + VB.Format(fTmpData, "###0.000"), False)
                    .InsertString("+" + VB.Format(fLiveL_XiShu, "###0.000") + "×" + VB.Format(fTmpData1, "###0.000"), False)

                End If
                .InsertString("+0.9×" + VB.Format(fLiveL_XiShu, "###0.000") + "×" + VB.Format(fM_W, "###0.000"), False)
                .InsertString("/" + VB.Format(fTmpData2, "###0.000"), False)
                .InsertString("=" + VB.Format(fM4, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' Eight fields for the top segment with wind at a=0.2m, in order: N, u1, l0, λ, φ,
                ' moment, section modulus, stress.
                Input(nFileNum, fNI1)
                Input(nFileNum, fUA)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fTmpData3)
                Input(nFileNum, fTmpData4)

                Input(nFileNum, fN_WD)

                WriteS_U_D("顶部立杆段：a=0.2m时，u" + "&1&" + "=" + VB.Format(fUA, "###0.000") + _
                         ",l" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The bending term converts kN.m to N.mm (×10^6) and the modulus by ×1000, so the
                ' quotient reads in N/mm². For example, M = 0.184 and W = 4.49 display as
                ' 184000/4490, which is about 41.0.
                WriteS_U_D("=" + VB.Format(fNI1 * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                "×" + CStr(fA * 100) + ")+" + VB.Format(fTmpData3 * 1000 * 1000, "###0") + _
                "/" + VB.Format(fTmpData4 * 1000, "###0") + "=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#", True, False)

                ' The a=0.5m wind case reads seven fields without a new axial force, so fNI1 from
                ' the a=0.2m case is shown again.
                Input(nFileNum, fUA)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fTmpData3)
                Input(nFileNum, fTmpData4)

                Input(nFileNum, fN_WD)

                WriteS_U_D("a=0.5m时，u" + "&1&" + "=" + VB.Format(fUA, "###0.000") + _
                         ",l" + "&0&" + "=" + VB.Format(fTmpData, "###0.000") + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                             VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fNI1 * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                "×" + CStr(fA * 100) + ")+" + VB.Format(fTmpData3 * 1000 * 1000, "###0") + _
                "/" + VB.Format(fTmpData4 * 1000, "###0") + "=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#", True, False)


                ' Interpolated result for the top segment with wind, followed by its pass flag.
                Input(nFileNum, fTmpData)
                Input(nFileNum, fN_WD)
                .InsertString("依据规范做承载力插值计算 a=" + VB.Format(fTmpData, "###0.000") + "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#,", False, False)
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)

                ' Eight fields for the non-top segment with wind, in the same order as the top
                ' case but starting with the segment's own N.
                Input(nFileNum, fN)
                Input(nFileNum, fLan2)
                Input(nFileNum, fTmpData)
                Input(nFileNum, fTmpData1)
                Input(nFileNum, fTmpData2)
                Input(nFileNum, fTmpData3)
                Input(nFileNum, fTmpData4)

                Input(nFileNum, fN_WD)

                ' u2 and l0 are printed with CStr here, so they show raw Single digits, unlike the
                ' fixed three-decimal format used elsewhere.
                WriteS_U_D("非顶部立杆段：u" + "&2&" + "=" + CStr(fLan2) + _
                       ",l" + "&0&" + "=" + CStr(fTmpData) + "m；", True, False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" + VB.Format(fTmpData * 1000, "###0") + "/" + VB.Format(fI * 10, "###0.0") + "=" + VB.Format(fTmpData1, "###0.000"), True, False)

                ni = fTmpData1 / fK
                If ni < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + VB.Format(fK, "###0.000") + "=" + _
                                   VB.Format(ni, "###0.000") + " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" + "&0&" + "=" + VB.Format(fTmpData1, "###0.000") + "/" + _
                    VB.Format(fK, "###0.000") + "=" + VB.Format(ni, "###0.000") + " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + VB.Format(fTmpData2, "###0.000") + "", False)
                .InsertLineString("", False)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" + VB.Format(fN * 1000, "###0") + "/(" + VB.Format(fTmpData2, "###0.000") + _
                "×" + CStr(fA * 100) + ")+" + VB.Format(fTmpData3 * 1000 * 1000, "###0") + _
                "/" + VB.Format(fTmpData4 * 1000, "###0") + "=" + VB.Format(fN_WD, "###0.000") + "N/mm#2#,", False, False)

                ' The last pass flag of the detailed branch, so this is the branch's final read.
                Input(nFileNum, nTmp)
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

            ' The closing recommendation is written after either branch, whatever the verdicts.
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
#End Region

End Class
