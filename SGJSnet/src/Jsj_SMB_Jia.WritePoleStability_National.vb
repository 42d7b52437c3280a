' Writes the column-stability section of a calculation report. It reads precomputed values one at
' a time from an open text file and inserts formulas, numbers and verdicts into a rich-text
' control. The section has two parts, each with a no-wind check and an optional wind check that
' runs only when blnWind is nonzero. When wind is off, the wind fields are still read and dropped,
' so later reads stay aligned. Stresses, stability factors, lengths and pass flags all come from
' the file; the only value computed here is the allowable slenderness λ/k in part one. Each failed
' check clears the shared flag gblnOpt, and nothing here sets it back to True.
Option Strict Off
Option Explicit On

Imports System.Math

Imports VB = Microsoft.VisualBasic


Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK

    ''' <summary>
    ''' Reads nFileNum with sequential Input calls, so the file must sit at the start of this
    ''' section, and the data must hold exactly the fields used here, in this order and with these
    ''' types. One missing or extra field shifts every later value. strPath is joined directly to
    ''' "BMP\...", so it needs a trailing path separator. The routine reports results only through
    ''' the inserted text and gblnOpt.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '计算立杆的稳定性(GB50191-2012,2011版JGJ130规范)
        '不同规范计算的是立杆的整体稳定性

        '输入:      nFileNum - 计算文件代号
        '          strPath - 程序所处路径

        Dim fTmp As Single, fL As Single, fLamda As Single, fPhi As Single, fMt As Single, fWn As Single
        Dim fA2 As Single, fLa2 As Single, fPhi2 As Single, fH As Single, fi2 As Single, fL0 As Single
        Dim fOpenLamda As Single, fMw As Single, fN1 As Single, fN1Bar As Single, fWX2 As Single, fP As Single
        Dim fLa As Single, fA As Single, fi As Single, fK As Single, fN1Xes As Single, fN1Top As Single
        Dim fUO As Single, fUO2 As Single, fWX As Single
        Dim iNT As Integer
        Dim iRes As Integer

        Dim tmsStr As String = ""
        Dim mySmallControl As MyRechTxt2
        ' Consumes the leading string field of the section so that the numeric reads below start
        ' at the first number; tmsStr is not printed.
        Input(nFileNum, tmsStr)

        ' mySmallControl is an alias for the form's existing rich-text control, not a new one;
        ' every InsertString and InsertLineString below appends to it in call order.
        mySmallControl = frmTestMyControl.MyRechTxt1
        ' Part one heading. The governing formula is shown as an image, so only the symbols and
        ' their values are written as text.
        WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
        mySmallControl.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        mySmallControl.InsertLineString("", False)
        WriteSpace(16, False)
        ' The image is placed after a 16-unit indent so the formula lines up with the indented
        ' formula lines written later in the section.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)

        '写承载力计算基本数据
        SetDefault(False)

        ' Constants block: non-top force, radius of gyration i (cm), area A (cm²), section modulus
        ' W (cm³), design strength [f], factor k, top extension a and top force. fi, fA and fK are
        ' not reread in part one, so every slenderness and stress line below uses these values.
        Input(nFileNum, fN1Xes)
        Input(nFileNum, fi)
        Input(nFileNum, fA)
        Input(nFileNum, fWX)
        Input(nFileNum, fP)
        Input(nFileNum, fK)
        Input(nFileNum, fLa)
        Input(nFileNum, fN1Top)
        mySmallControl.InsertLineString("其中 N —— 立杆的轴心压力设计值，", False)
        ' The top value drives both a-cases that follow. The non-top value is read again before
        ' the non-top check, and that later value replaces this one.
        mySmallControl.InsertString("           顶部立杆 N = " & VB.Format(fN1Top, "###0.000") & "kN，" & "非顶部立杆 N = " & VB.Format(fN1Xes, "###0.000") & "kN", False)


        mySmallControl.InsertLineString("", False)
        ' InsertLaDing(strPath, n) places an inline symbol ahead of the text that follows. Going
        ' by placement, index 5 comes before the stability factor, 6 before the computed stress
        ' and 7 before the slenderness ratio; keep each index next to its label.
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
        mySmallControl.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : WriteDownNote("0", False)
        mySmallControl.InsertString("/i 查表得到；", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & VB.Format(fi, "###0.00"), False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("      A", False) : mySmallControl.InsertString(" —— 立杆净截面面积 (cm", False) : WriteUpNote("2", False)
        mySmallControl.InsertString(")； A", False) : mySmallControl.InsertString(" = " & VB.Format(fA, "###0.00"), False) : mySmallControl.InsertLineString("", False)

        mySmallControl.InsertString("      W —— 立杆净截面抵抗矩(cm", False) : WriteUpNote("3", False) : mySmallControl.InsertString(")；W = " & VB.Format(fWX, "###0.00"), False)
        mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 6, False)
        mySmallControl.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False) : WriteUpNote("2", False) : mySmallControl.InsertString(")；", False) : mySmallControl.InsertLineString("", False)

        mySmallControl.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : mySmallControl.InsertString("[f] = " & VB.Format(fP, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : mySmallControl.InsertString("；", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("      l", False) : WriteDownNote("0", False) : mySmallControl.InsertString(" —— 计算长度 (m)；", False) : mySmallControl.InsertLineString("", False)
        ' Formulas (1) and (2) are descriptive text only. The l0 values printed later are read
        ' from the file, not computed from these formulas.
        mySmallControl.InsertString("参照《扣件式规范》2011，由公式计算 ", False) : mySmallControl.InsertLineString("", False) : WriteSpace(16, False) : mySmallControl.InsertString("顶部立杆段：l", False) : WriteDownNote("0", False) : mySmallControl.InsertString(" = ku", False) : WriteDownNote("1", False) : mySmallControl.InsertString("(h+2a)                    (1)", False) : mySmallControl.InsertLineString("", False) : WriteSpace(16, False) : mySmallControl.InsertString("非顶部立杆段：l", False) : WriteDownNote("0", False) : mySmallControl.InsertString(" = ku", False) : WriteDownNote("2", False) : mySmallControl.InsertString("h                        (2) ", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("     k", False) : mySmallControl.InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & VB.Format(fK, "###0.000") & ",当允许长细比验算时k取1；", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("     u", False) : WriteDownNote("1", False) : mySmallControl.InsertString("，u", False) : WriteDownNote("2", False) : mySmallControl.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & VB.Format(fLa, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False) : mySmallControl.InsertLineString("", False)

        ' First top-segment case (a = 0.2 m): μ1, l0 in m, slenderness λ, stability factor φ and
        ' stress in N/mm². The stress overwrites [f] in fP, which is safe only because [f] has
        ' already been printed.
        Input(nFileNum, fUO)
        Input(nFileNum, fL)
        Input(nFileNum, fLamda)
        Input(nFileNum, fPhi)
        Input(nFileNum, fP) '强度
        ' In strings passed to WriteS_U_D and WriteZW_U_D, text inside &…& or #…# stands for what
        ' the plain lines emit through WriteDownNote and WriteUpNote. For example, "u&1&" matches
        ' u followed by WriteDownNote("1"), and "mm#2#" matches mm followed by WriteUpNote("2").
        WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & VB.Format(fUO, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)
        ' The ratio is rebuilt in millimetres for display: l0 in m times 1000 over i in cm times
        ' 10. For example, l0 = 1.900 and i = 1.58 print as 1900/15.8. The number after "=" is
        ' fLamda from the file, not the result of this division.
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)
        mySmallControl.InsertString("     ", False)
        ' Allowable slenderness divides out the length factor k. For example, λ = 180.000 and k =
        ' 1.155 give 155.844, which passes. If fK is 0, Single division gives infinity or NaN
        ' instead of an error, and both fall into the failing branch.
        fOpenLamda = fLamda / fK
        ' The comparison is strict, so a value of exactly 210 is reported as failing with the
        ' ">210" text.
        If fOpenLamda < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' Only failures write gblnOpt, so a later passing check never undoes an earlier
            ' failure.
            gblnOpt = False
        End If
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
        mySmallControl.InsertLineString("=" & Format(fPhi, "###0.000"), False)
        ' The stress is shown as γ·N/(φ·A) in N and mm²: N in kN ×1000 and A in cm² ×100. With N =
        ' 10.5, φ = 0.300 and A = 4.24, this prints 10500/(0.300×424). The result after "=" is the
        ' stress read into fP. fA*100 has no format pattern, so it prints in default
        ' Single-to-string form.
        WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Top * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)
        mySmallControl.InsertLineString("", False)
        ' Second top-segment case (a = 0.5 m) reads the same five fields in the same order. This
        ' overwrites the first case, so the a = 0.2 values survive only in the report text.
        Input(nFileNum, fUO)
        Input(nFileNum, fL)
        Input(nFileNum, fLamda)
        Input(nFileNum, fPhi)
        Input(nFileNum, fP)
        WriteS_U_D("a=0.5m时，u&1&=" & VB.Format(fUO, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)
        mySmallControl.InsertString("     ", False)
        fOpenLamda = fLamda / fK
        If fOpenLamda < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
        mySmallControl.InsertLineString("=" & Format(fPhi, "###0.000"), False)
        ' This uses fN1Top from the constants block, the same force as the first case; only μ1,
        ' l0, λ, φ and σ differ between the two cases.
        WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Top * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)

        ' The file supplies the actual a and the stress for it. The report labels this as
        ' interpolation between the two cases above, but the value is printed as read and not
        ' computed here.
        Input(nFileNum, fL)
        Input(nFileNum, fP)
        mySmallControl.InsertString("依据规范做承载力插值计算 a=" & VB.Format(fL, "###0.000") & "时，", False)
        WriteS_U_D("σ=" & VB.Format(fP, "###0.000") & "N/mm#2#,", False, False)

        ' iRes is the pass flag from the file. Only 1 passes; every other value takes the failing
        ' branch and clears gblnOpt.
        Input(nFileNum, iRes)
        If iRes = 1 Then
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        mySmallControl.InsertLineString("", False)
        ' The non-top force is read a second time and replaces the value from the constants block;
        ' the non-top stress line prints this newer value.
        Input(nFileNum, fN1Xes)

        ' The non-top segment uses μ2 and formula (2) with a single case, so it has no
        ' interpolation step, unlike the top segment.
        Input(nFileNum, fUO2)
        Input(nFileNum, fL)
        Input(nFileNum, fLamda)
        Input(nFileNum, fPhi)
        Input(nFileNum, fP)
        WriteS_U_D("非顶部立杆段：u&2&=" & VB.Format(fUO2, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)
        mySmallControl.InsertString("     ", False)
        fOpenLamda = fLamda / fK
        If fOpenLamda < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
        mySmallControl.InsertString("=" & Format(fPhi, "###0.000"), False) : mySmallControl.InsertLineString("", False)
        ' The display conversion matches the top segment but uses the non-top force. The line ends
        ' with a comma and no line break, so the verdict follows on the same line.
        WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Xes * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")=" & VB.Format(fP, "###0.000") & "N/mm#2#,", False, False)
        Input(nFileNum, iRes)
        If iRes = 1 Then
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)
        mySmallControl.InsertLineString("", False)

        ' Wind branch. Its 57 reads and the else branch's 57 reads match field by field, including
        ' the one integer n in iNT. Changing one branch without the other misaligns every value in
        ' part two.
        If blnWind <> 0 Then
            mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            mySmallControl.InsertLineString("", False)
            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)
            mySmallControl.InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : mySmallControl.InsertString("计算公式", False) : mySmallControl.InsertLineString("", False)

            ' These two formula lines are fixed text; the numbers for the moment come from the
            ' block read at fMw below.
            WriteZWL_U_D("                 M&W&=ψ&w&γ&Q&M&wk&", True, False)
            WriteZWL_U_D("                 M&wk&=ξ&2&l&a&W&k&h#2#/10", True, False)
            mySmallControl.InsertString("其中  W", False) : WriteDownNote("k", False) : mySmallControl.InsertString(" ——  风荷载标准值(kN/m", False) : WriteUpNote("2", False) : mySmallControl.InsertString(")；", False) : mySmallControl.InsertLineString("", False)
            ' Wind pressure: fP receives the product, and fL, fLamda and fPhi are the three
            ' factors in the order they are printed.
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)

            WriteSpace(16, False)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & VB.Format(fL, "###0.000") & "×", False, False) : mySmallControl.InsertString(VB.Format(fLamda, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000"), False) : mySmallControl.InsertString("=" & VB.Format(fP, "###0.000") & "kN/m", False) : WriteUpNote("2", False) : mySmallControl.InsertLineString("", False)
            ' Step h, longitudinal spacing la and transverse spacing lb are read only to be
            ' printed; the moment block below reads its own copies.
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            mySmallControl.InsertString("      h —— 立杆的步距，" & VB.Format(fL, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      l", False) : WriteDownNote("a", False) : mySmallControl.InsertString(" —— 立杆纵向间距，" & VB.Format(fLamda, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      l", False) : WriteDownNote("b", False) : mySmallControl.InsertString(" —— 立杆横向间距，" & VB.Format(fPhi, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)

            mySmallControl.InsertString("      N", False) : WriteDownNote("w", False) : mySmallControl.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False) : mySmallControl.InsertLineString("", False)

            ' In the printed moment, fPhi appears twice to stand for h². With a live factor of 1.4
            ' and values 0.350, 1.200 and 1.500, this gives 0.6×1.4×0.350×1.200×1.500×1.500/10 =
            ' 0.079 kN·m. fMw itself is read from the file.
            Input(nFileNum, fMw)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            mySmallControl.InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False) : mySmallControl.InsertString("=0.6×" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fL, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fLamda, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000") & "/10=", False) : mySmallControl.InsertString(VB.Format(fMw, "###0.000") & "kN.m；", False) : mySmallControl.InsertLineString("", False)

            mySmallControl.InsertString("风荷载设计值产生的立杆段轴力 N", False) : WriteDownNote("wk", False) : mySmallControl.InsertString("计算公式", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("                 N", False) : WriteDownNote("wk", False) : mySmallControl.InsertString("=(6n/(n+1)(n+2))*M", False) : WriteDownNote("Tk", False) : mySmallControl.InsertString("/B", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("其中  M", False) : WriteDownNote("Tk", False) : mySmallControl.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False) : WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
            mySmallControl.InsertString("      B —— 模板支撑架横向宽度(m)；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False) : mySmallControl.InsertLineString("", False)
            ' Overturning moment fields: fP is the result. fLamda is printed outside the bracket
            ' and again as 0.5×fLamda inside it, so the printed product expands to
            ' 0.5×fL×fLamda²×fPhi + fL×fLamda×fPhi×fMt.
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)

            WriteSpace(16, False)
            WriteZWL_U_D("M&Tk& = " & VB.Format(fL, "###0.000") & "×" & VB.Format(fLamda, "###0.0") & "×" & VB.Format(fPhi, "###0.00") & "×(0.5×" & VB.Format(fLamda, "###0.0") & "+" & VB.Format(fMt, "###0.00") & ")=" & VB.Format(fP, "###0.000") & "kN.m", True, False)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            ' iNT is the only Integer in this group and must be read into an Integer at this exact
            ' position.
            Input(nFileNum, iNT)
            Input(nFileNum, fLamda)

            WriteSpace(16, False)
            ' The factor 6n/((n+1)(n+2)) is 0.8 for n = 4 (24/5/6). It multiplies fLamda/fL, the
            ' overturning moment over the width as printed here.
            WriteZWL_U_D("N&wk& = 6×" & VB.Format(iNT, "###0") & "/(" & VB.Format(iNT, "###0") & "+1)/(" & VB.Format(iNT, "###0") & "+2)×(" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fL, "###0.00") & ")=" & VB.Format(fP, "###0.000") & "kN", True, False)


            mySmallControl.InsertString("      N", False) : WriteDownNote("w", False) : mySmallControl.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False) : mySmallControl.InsertLineString("", False)
            WriteSpace(16, False)
            ' Top-segment wind axial force: fL and fLamda feed the dead and live terms, fTmp the
            ' wind term, and fN1Bar holds the result. fPhi is read only to keep the position and
            ' is not printed.
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)
            mySmallControl.InsertString("顶部立杆N", False) : WriteDownNote("w", False) : mySmallControl.InsertString("=" & VB.Format(gfDeadL_XiShu, "###0.000") & "×" & VB.Format(fL, "###0.000"), False) : mySmallControl.InsertString("+" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fLamda, "###0.000"), False) : mySmallControl.InsertString("+ 0.6×" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fTmp, "###0.000") & "=" & VB.Format(fN1Bar, "###0.000") & "kN", False) : mySmallControl.InsertLineString("", False)
            WriteSpace(16, False)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)
            ' The non-top variant prints a literal 1.4 in the wind term, where the top variant
            ' prints gfLiveL_XiShu twice. Both results are taken from the file.
            mySmallControl.InsertString("非顶部立杆N", False) : WriteDownNote("w", False) : mySmallControl.InsertString("=" & VB.Format(gfDeadL_XiShu, "###0.000") & "×" & VB.Format(fL, "###0.000"), False) : mySmallControl.InsertString("+" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fLamda, "###0.000"), False) : mySmallControl.InsertString("+ 1.4×0.6×" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fTmp, "###0.000") & "=" & VB.Format(fN1Bar, "###0.000") & "kN", False) : mySmallControl.InsertLineString("", False)
            ' fN1Top is replaced by the wind-case top force. The block also supplies the moment
            ' fMt and net section modulus fWn that the combined stress line needs.
            Input(nFileNum, fN1Top)
            Input(nFileNum, fUO)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP) '强度

            WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & VB.Format(fUO, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)

            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)
            mySmallControl.InsertString("     ", False)
            fOpenLamda = fLamda / fK
            If fOpenLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
            mySmallControl.InsertString("=" & Format(fPhi, "###0.000"), False) : mySmallControl.InsertLineString("", False)
            ' Combined stress adds γ·M/W to the axial term, with M in kN·m ×10⁶ to N·mm and W in
            ' cm³ ×1000 to mm³. For example, M = 0.079 and W = 4.49 print as 79000/4490.
            WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Top * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")+" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fMt * 1000 * 1000, "###0") & "/" & VB.Format(fWn * 1000, "###0") & "=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)

            ' The a = 0.5 m wind case reads the same seven fields as the a = 0.2 m case. It keeps
            ' fN1Top from the previous block because the force is not reread here.
            Input(nFileNum, fUO)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP) '强度
            WriteS_U_D("a=0.5m时，u&1&=" & VB.Format(fUO, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)
            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)
            mySmallControl.InsertString("     ", False)
            fOpenLamda = fLamda / fK
            If fOpenLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
            mySmallControl.InsertString("=" & Format(fPhi, "###0.000"), False) : mySmallControl.InsertLineString("", False)
            WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Top * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")+" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fMt * 1000 * 1000, "###0") & "/" & VB.Format(fWn * 1000, "###0") & "=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)

            ' As in the no-wind path, the actual a and its stress are read and printed unchanged,
            ' and the verdict is left to the next flag.
            Input(nFileNum, fL)
            Input(nFileNum, fP)
            mySmallControl.InsertString("依据规范做承载力插值计算 a=" & VB.Format(fL, "###0.000") & "时，", False)
            WriteS_U_D("σ=" & VB.Format(fP, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, iRes)
            If iRes = 1 Then
                WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            mySmallControl.InsertLineString("", False)

            ' The non-top wind force replaces the no-wind value. The seven fields that follow have
            ' the same layout as the top cases, but use μ2.
            Input(nFileNum, fN1Xes)

            Input(nFileNum, fUO2)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP) '强度
            WriteS_U_D("非顶部立杆段：u&2&=" & VB.Format(fUO2, "###0.000") & ",l&0&=" & VB.Format(fL, "###0.000") & "m；", True, False)
            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & VB.Format(fL * 1000, "###0") & "/" & VB.Format(fi * 10, "###0.0") & "=" & VB.Format(fLamda, "###0.000"), True, False)

            mySmallControl.InsertString("     ", False)
            fOpenLamda = fLamda / fK
            If fOpenLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ&0&=" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fK, "###0.000") & "=" & VB.Format(fOpenLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
            mySmallControl.InsertString("=" & Format(fPhi, "###0.000"), False) : mySmallControl.InsertLineString("", False)

            ' This stress uses the non-top force with the segment's own fMt and fWn; the top
            ' segment's moment values were overwritten by the reads above.
            WriteS_U_D("     σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Xes * 1000, "###0") & "/(" & VB.Format(fPhi, "###0.000") & "×" & fA * 100 & ")+" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fMt * 1000 * 1000, "###0") & "/" & VB.Format(fWn * 1000, "###0") & "=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)

            Input(nFileNum, iRes)
            If iRes = 1 Then
                WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            mySmallControl.InsertLineString("", False)

        Else '不考虑风荷载的情况
            ' No-wind path for part one: it reads and discards the wind fields with no output.
            ' Each Input here pairs in order with one in the wind branch, including iNT at the
            ' same position.
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)

            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMw)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)

            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, iNT)
            Input(nFileNum, fLamda)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)

            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)

            Input(nFileNum, fN1Top)
            Input(nFileNum, fUO)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP)

            Input(nFileNum, fUO)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fP)
            Input(nFileNum, iRes)

            Input(nFileNum, fN1Xes)
            Input(nFileNum, fUO2)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fWn)
            Input(nFileNum, fP)
            Input(nFileNum, iRes)
        End If
        ' Part two, by the formwork code. It uses its own section values (fi2, fA2, fWX2, fPhi2)
        ' and never reads part one's fi, fA or fK.
        SetDefault(False)
        WriteT3("2、按模板规范计算立杆稳定性：", False)
        mySmallControl.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        mySmallControl.InsertLineString("", False)
        WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)
        ' Each part-two constant is read immediately before the line that prints it, so the read
        ' order equals the print order.
        Input(nFileNum, fN1)
        mySmallControl.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & VB.Format(fN1, "###0.00") & "kN", False)

        mySmallControl.InsertLineString("", False)
        Input(nFileNum, fi2)
        mySmallControl.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & VB.Format(fi2, "###0.00") & "cm；", False)
        mySmallControl.InsertLineString("", False)
        Input(nFileNum, fA2)
        mySmallControl.InsertString("　　 A", False) : mySmallControl.InsertString(" —— 立杆净截面面积，A", False) : mySmallControl.InsertString("=" & VB.Format(fA2, "###0.000") & "cm", False) : WriteUpNote("2", False) : mySmallControl.InsertString("；", False)
        mySmallControl.InsertLineString("", False)
        Input(nFileNum, fWX2)
        mySmallControl.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False) : mySmallControl.InsertString("=" & VB.Format(fWX2, "###0.000") & "cm", False) : WriteUpNote("3", False) : mySmallControl.InsertString("；", False) : mySmallControl.InsertLineString("", False)

        Input(nFileNum, fP)
        mySmallControl.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : mySmallControl.InsertString("[f] = " & VB.Format(fP, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : mySmallControl.InsertString("；", False) : mySmallControl.InsertLineString("", False)

        Input(nFileNum, fLa2) : mySmallControl.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & VB.Format(fLa2, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)

        Input(nFileNum, fH) : mySmallControl.InsertString("     h —— 最大步距，h=" & VB.Format(fH, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)

        ' l0 is printed as h + 2a, for example 1.500 + 2×0.200 = 1.900 m, but the value after "="
        ' is read from the file.
        Input(nFileNum, fL0)
        mySmallControl.InsertString("      l", False) : WriteDownNote("0", False) : mySmallControl.InsertString(" —— 计算长度，取" & VB.Format(fH, "###0.000"), False) : mySmallControl.InsertString("+2×" & VB.Format(fLa2, "###0.000"), False) : mySmallControl.InsertString("=" & VB.Format(fL0, "###0.000") & "m；", False) : mySmallControl.InsertLineString("", False)

        ' fOpenLamda is reused but read from the file this time, not computed, and printed as a
        ' whole number. For example, 1900/15.8 prints as 120. The limit here is 150, not part
        ' one's 210.
        Input(nFileNum, fOpenLamda)
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False) : mySmallControl.InsertString(" —— 长细比，为", False) : mySmallControl.InsertString(VB.Format(fL0 * 1000, "###0") & "/", False) : mySmallControl.InsertString(VB.Format(fi2 * 10, "###0.0") & "=", False) : mySmallControl.InsertString(VB.Format(fOpenLamda, "###0"), False)
        ' A value of exactly 150 passes.
        If fOpenLamda <= 150 Then
            mySmallControl.InsertString(" ≤150", False)
            SetRed_Color(False)
            mySmallControl.InsertString("     满足要求!", False)
        Else
            mySmallControl.InsertString(" >150", False)
            SetGreen_Color(False)
            mySmallControl.InsertString("     不满足要求!", False)
            gblnOpt = False
        End If
        mySmallControl.InsertLineString("", False)

        SetDefault(False)
        ' fPhi2 is read once and kept for both the no-wind stress and the wind stress further
        ' down.
        Input(nFileNum, fPhi2)
        mySmallControl.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
        mySmallControl.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : WriteDownNote("0", False)
        mySmallControl.InsertString("/i 查表得到", False) : mySmallControl.InsertString(VB.Format(fPhi2, "###0.000") & "；", False) : mySmallControl.InsertLineString("", False)


        ' This stress is read here as in part one. Its display uses fN1, fPhi2 and fA2 with the
        ' same ×1000 and ×100 unit conversions.
        Input(nFileNum, fP)
        mySmallControl.InsertString("经计算得到", False)
        WriteS_U_D("σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1 * 1000, "###0") & "/(" & VB.Format(fPhi2, "###0.000") & "×" & fA2 * 100 & ")=" & VB.Format(fP, "###0.000") & "N/mm#2#,", False, False)
        Input(nFileNum, iRes)
        If iRes = 1 Then
            WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        mySmallControl.InsertLineString("", False)
        SetDefault(False)
        ' Part two's wind branch reads 26 fields, and the else branch mirrors them in the same
        ' order. The integer n again sits fourth in its group.
        If blnWind <> 0 Then
            mySmallControl.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            mySmallControl.InsertLineString("", False)
            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)
            mySmallControl.InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : mySmallControl.InsertString("计算公式", False) : mySmallControl.InsertLineString("", False)

            ' This code's moment prints a fixed 1.4×0.6 where part one prints 0.6×gfLiveL_XiShu.
            mySmallControl.InsertString("                 M", False) : WriteDownNote("W", False) : mySmallControl.InsertString("=1.4×0.6W", False) : WriteDownNote("k", False) : mySmallControl.InsertString("l", False) : WriteDownNote("a", False) : mySmallControl.InsertString("h", False) : WriteUpNote("2", False) : mySmallControl.InsertString("/10", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("其中  W", False) : WriteDownNote("k", False) : mySmallControl.InsertString(" ——  风荷载标准值(kN/m", False) : WriteUpNote("2", False) : mySmallControl.InsertString(")；", False) : mySmallControl.InsertLineString("", False)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & VB.Format(fL, "###0.000") & "×", False, False) : mySmallControl.InsertString(VB.Format(fLamda, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000"), False) : mySmallControl.InsertString("=" & VB.Format(fP, "###0.000") & "kN/m", False) : WriteUpNote("2", False) : mySmallControl.InsertLineString("", False)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)

            mySmallControl.InsertString("      h —— 立杆的步距，" & VB.Format(fL, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      l", False) : WriteDownNote("a", False) : mySmallControl.InsertString(" —— 立杆纵向间距，" & VB.Format(fLamda, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      l", False) : WriteDownNote("b", False) : mySmallControl.InsertString(" —— 立杆横向间距，" & VB.Format(fPhi, "###0.00") & "m；", False) : mySmallControl.InsertLineString("", False)
            Input(nFileNum, fMw)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            ' As in part one, fPhi is printed twice to stand for h², and fMw holds the moment read
            ' from the file; the stress line below uses it.
            mySmallControl.InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False) : mySmallControl.InsertString("=1.4×0.6×" & VB.Format(fL, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fLamda, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000") & "×", False) : mySmallControl.InsertString(VB.Format(fPhi, "###0.000") & "/10=", False) : mySmallControl.InsertString(VB.Format(fMw, "###0.000") & "kN.m；", False) : mySmallControl.InsertLineString("", False)

            mySmallControl.InsertString("风荷载设计值产生的立杆段轴力 N", False) : WriteDownNote("wk", False) : mySmallControl.InsertString("计算公式", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("                 N", False) : WriteDownNote("wk", False) : mySmallControl.InsertString("=(6n/(n+1)(n+2))*M", False) : WriteDownNote("Tk", False) : mySmallControl.InsertString("/B", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("其中  M", False) : WriteDownNote("Tk", False) : mySmallControl.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False) : WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
            mySmallControl.InsertString("      B —— 模板支撑架横向宽度(m)；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False) : mySmallControl.InsertLineString("", False)
            mySmallControl.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False) : mySmallControl.InsertLineString("", False)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)

            WriteSpace(16, False)
            WriteZWL_U_D("M&Tk& = " & VB.Format(fL, "###0.000") & "×" & VB.Format(fLamda, "###0.0") & "×" & VB.Format(fPhi, "###0.00") & "×(0.5×" & VB.Format(fLamda, "###0.0") & "+" & VB.Format(fMt, "###0.00") & ")=" & VB.Format(fP, "###0.000") & "kN.m", True, False)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, iNT)
            Input(nFileNum, fLamda)

            WriteSpace(16, False)
            WriteZWL_U_D("N&wk& = 6×" & VB.Format(iNT, "###0") & "/(" & VB.Format(iNT, "###0") & "+1)/(" & VB.Format(iNT, "###0") & "+2)×(" & VB.Format(fLamda, "###0.000") & "/" & VB.Format(fL, "###0.00") & ")=" & VB.Format(fP, "###0.000") & "kN", True, False)


            mySmallControl.InsertString("      N", False) : WriteDownNote("w", False) : mySmallControl.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False) : mySmallControl.InsertLineString("", False)
            WriteSpace(16, False)
            ' This axial-force block reads four fields, with no unprinted slot, unlike part one's
            ' five-field blocks; fN1Bar is the wind-case force.
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)
            WriteZWL_U_D("N&w& = " & VB.Format(gfDeadL_XiShu, "###0.000") & "×" & VB.Format(fL, "###0.000") & "+" & VB.Format(gfLiveL_XiShu, "###0.000") & "×" & VB.Format(fLamda, "###0.000") & "+1.4×0.6×" & VB.Format(fTmp, "###0.000") & "=" & VB.Format(fN1Bar, "###0.000") & "kN", True, False)

            mySmallControl.InsertLineString("", False)
            Input(nFileNum, fP)
            mySmallControl.InsertString("经计算得到", False)
            ' The wind stress uses fPhi2, fA2 and fWX2 from the no-wind check, so those reads must
            ' stay ahead of this branch. fN1Bar and fMw come from the blocks just above.
            WriteS_U_D("σ=" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fN1Bar * 1000, "###0") & "/(" & VB.Format(fPhi2, "###0.000") & "×" & fA2 * 100 & ")+" & VB.Format(gfImp_XiShu, "###0.00") & "×" & VB.Format(fMw * 1000 * 1000, "###0") & "/" & VB.Format(fWX2 * 1000, "###0") & "=" & VB.Format(fP, "###0.000") & "N/mm#2#", True, False)
            mySmallControl.InsertLineString("", False)
            Input(nFileNum, iRes)
            If iRes = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If

            mySmallControl.InsertLineString("", False)
        Else
            ' Discards the 26 part-two wind fields in the same order and with the same types as
            ' the wind branch, with no output.
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMw)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fPhi)
            Input(nFileNum, fMt)
            Input(nFileNum, fP)
            Input(nFileNum, fL)
            Input(nFileNum, iNT)
            Input(nFileNum, fLamda)
            Input(nFileNum, fL)
            Input(nFileNum, fLamda)
            Input(nFileNum, fTmp)
            Input(nFileNum, fN1Bar)
            Input(nFileNum, fP)
            Input(nFileNum, iRes)
        End If
        SetDefault(False)
        WriteSpace(8, False)

        ' A fixed closing recommendation, written after both parts whatever the check results.
        mySmallControl.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False) : mySmallControl.InsertLineString("", False)
        mySmallControl.InsertLineString("", False)

        ' Clears only the local alias; the form's control and the report text in it are
        ' unaffected.
        mySmallControl = Nothing


    End Sub

End Class
