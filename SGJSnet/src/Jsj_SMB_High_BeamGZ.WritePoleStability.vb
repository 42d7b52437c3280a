' Turns precomputed stability results for scaffold uprights into a formatted check in the shared
' rich-text report, mixing text, subscripts, superscripts and formula pictures. WritePoleStability
' takes every number from an already-open sequential file, one Input per field, so the order and
' count of its reads must match the order in which those results were written. The only value it
' computes itself is the slenderness ratio divided by k. There are two layouts: a single pole
' check, optionally followed by a wind check, when nMark_SB is 2; otherwise, separate top and
' non-top segment checks, with top values at a=0.2m and a=0.5m plus an interpolated result,
' optionally repeated with wind. Any failed check clears the shared flag gblnOpt.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must name a file opened for sequential input and positioned at this section's first
    ''' field. On return it sits just past the last field this method consumed, so later readers
    ''' depend on every branch consuming exactly its own fields. nType selects how the axial force N
    ''' is presented (1: one value, 2: a breakdown). strPath is joined directly to "BMP\...", so it
    ''' has to end with a path separator.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        ' All Single locals start at 0, so a value the chosen branch never reads prints as 0.
        ' Several are reused for different quantities from record to record; for example, fTemp1
        ' holds λ in one block and l0 in another.
        Dim fTemp1, fTemp2, fTemp3, fMoment, fWModulus, fExactLamda, fWindMoment, fNw, fResult, dOutA, fA, fI, dK, fN, fN1, fu, fU2, fW As Single
        Dim nResult As Integer
        Dim sNew As String = ""

        ' The first field is read into sNew only to advance the file position; its content is not
        ' used below.
        Input(nFileNum, sNew)

        Dim nWindBmp As Integer
        ' Every Insert call below writes into this control owned by frmTestMyControl, so the
        ' report builds up there; the local variable is only an alias.
        Dim m_RecTxt2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        m_RecTxt2.InsertLineString("", False)
        m_RecTxt2.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        m_RecTxt2.InsertLineString("", False)
        m_RecTxt2.InsertLineString("", False)
        m_RecTxt2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        m_RecTxt2.InsertLineString("", False)

        ' For nType values other than 1 and 2, no N field is read here, and fN stays 0 until a
        ' later block reads it.
        If nType = 1 Then
            Input(nFileNum, fN)
            ' nType 1 reads a single total N and prints it with two decimals, e.g. 9.11kN.
            m_RecTxt2.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN, "###0.00") & "kN", False)
            m_RecTxt2.InsertLineString("", False)
        ElseIf nType = 2 Then
            m_RecTxt2.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            m_RecTxt2.InsertLineString("", False)
            ' nResult is read here only to keep the reads aligned; it is overwritten by the next
            ' integer read before it is tested.
            Input(nFileNum, nResult)
            Input(nFileNum, fResult)
            WriteSpace(16, False)
            m_RecTxt2.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            m_RecTxt2.InsertString("=" & Format(fResult, "###0.00") & "kN (已经包括组合系数)", False)
            m_RecTxt2.InsertLineString("", False)

            ' Each self-weight line shows the dead-load coefficient fDeadL_XiShu times the raw
            ' weight fTemp1, then the result fResult. The product is taken from the file, not
            ' recomputed here; e.g. 1.20×0.150=0.180kN.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fResult)
            WriteSpace(16, False)
            m_RecTxt2.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            m_RecTxt2.InsertString(" = ", False)
            ' The ###0.00 format always shows at least one integer digit and two decimals, so a
            ' coefficient of 1.2 prints as 1.20.
            m_RecTxt2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            m_RecTxt2.InsertString(Format(fTemp1, "###0.000"), False)
            m_RecTxt2.InsertString("=" & Format(fResult, "###0.000") & "kN", False)
            m_RecTxt2.InsertLineString("", False)

            Input(nFileNum, fTemp1)
            Input(nFileNum, fResult)
            WriteSpace(16, False)
            m_RecTxt2.InsertString("顶部立杆段，脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            m_RecTxt2.InsertString(" = ", False)
            m_RecTxt2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            m_RecTxt2.InsertString(Format(fTemp1, "###0.000"), False)
            m_RecTxt2.InsertString("=" & Format(fResult, "###0.000") & "kN", False)
            m_RecTxt2.InsertLineString("", False)

            ' With nType 2, fN is read here and again for the top segment below. After this block
            ' it therefore holds the top-segment value, which is what the single-pole stress line
            ' later prints.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fN)
            WriteSpace(16, False)
            ' The sum is displayed from three fields, the two parts and their total, e.g.
            ' 8.500+0.612=9.112kN.
            m_RecTxt2.InsertString("非顶部立杆段 N = " & Format(fTemp1, "###0.000"), False)
            m_RecTxt2.InsertString("+" & Format(fTemp2, "###0.000"), False)
            m_RecTxt2.InsertString("=" & Format(fN, "###0.000") & "kN", False)
            m_RecTxt2.InsertLineString("", False)

            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fN)
            WriteSpace(16, False)
            m_RecTxt2.InsertString("顶部立杆段 N = " & Format(fTemp1, "###0.000"), False)
            m_RecTxt2.InsertString("+" & Format(fTemp2, "###0.000"), False)
            m_RecTxt2.InsertString("=" & Format(fN, "###0.000") & "kN", False)
            m_RecTxt2.InsertLineString("", False)
        End If

        m_RecTxt2.InsertString("     ", False)
        ' InsertLaDing places a symbol picture chosen by its integer index, and the caption after
        ' it defines that symbol. The same index-and-caption pairing recurs throughout the method.
        PowerBmp.InsertLaDing(strPath, 5, False)
        m_RecTxt2.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        m_RecTxt2.InsertString("/i 查表得到；", False)
        m_RecTxt2.InsertLineString("", False)

        ' fI is read in cm and kept for every later slenderness line, where it is multiplied by 10
        ' to give mm.
        Input(nFileNum, fI)
        m_RecTxt2.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI, "###0.00"), False)
        m_RecTxt2.InsertLineString("", False)

        ' fA in cm² is kept for the stress lines, which multiply it by 100 to give mm²; e.g. 4.24
        ' prints as 424.
        Input(nFileNum, fA)
        m_RecTxt2.InsertString("      A", False)
        m_RecTxt2.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        m_RecTxt2.InsertString(")； A", False)
        m_RecTxt2.InsertString(" = " & Format(fA, "###0.00"), False)
        m_RecTxt2.InsertLineString("", False)

        ' fW is only displayed here; the wind stress lines use fWModulus, which is read later.
        Input(nFileNum, fW)
        m_RecTxt2.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        m_RecTxt2.InsertString(")；W = " & Format(fW, "###0.00"), False)
        m_RecTxt2.InsertLineString("", False)

        m_RecTxt2.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        m_RecTxt2.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        m_RecTxt2.InsertString(")；", False)
        m_RecTxt2.InsertLineString("", False)

        ' The design strength [f] is only printed. The pass/fail decisions below come from integer
        ' flags in the file, not from a comparison against this value.
        Input(nFileNum, fResult)
        m_RecTxt2.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        m_RecTxt2.InsertString("[f] = " & Format(fResult, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        m_RecTxt2.InsertString("；", False)
        m_RecTxt2.InsertLineString("", False)

        m_RecTxt2.InsertString("      l", False)
        WriteDownNote("0", False)
        m_RecTxt2.InsertString(" —— 计算长度 (m)；", False)
        m_RecTxt2.InsertLineString("", False)
        m_RecTxt2.InsertString("参照《扣件式规范》2011，由公式计算 ", False)
        m_RecTxt2.InsertLineString("", False)

        ' This branch writes one slenderness and stress check for a single pole length; the Else
        ' branch handles the top and non-top segments separately.
        If nMark_SB = 2 Then '扣件式脚手架计算
            WriteSpace(16, False)
            m_RecTxt2.InsertString("l", False)
            WriteDownNote("0", False)
            m_RecTxt2.InsertString(" = kuh", False)
            m_RecTxt2.InsertLineString("", False)

            ' dK is kept for the allowable-slenderness checks, where it divides λ.
            Input(nFileNum, dK)
            m_RecTxt2.InsertString("     k", False)
            m_RecTxt2.InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(dK, "###0.000") & "；", False)
            m_RecTxt2.InsertLineString("", False)

            Input(nFileNum, fu)
            m_RecTxt2.InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            m_RecTxt2.InsertString("u = " & Format(fu, "###0.000"), False)
            m_RecTxt2.InsertLineString("", False)

            ' dOutA is only printed in this branch; the displayed formula l0=kuh does not include
            ' a.
            Input(nFileNum, dOutA)
            m_RecTxt2.InsertString("     a —— 立杆上端伸出顶层横杆中心线部分长度；a = " & Format(dOutA, "###0.00") & "m；", False)
            m_RecTxt2.InsertLineString("", False)

            Input(nFileNum, fTemp1)
            ' fTemp1 here is the step h, printed only; the next read reuses fTemp1 for λ.
            m_RecTxt2.InsertString("     h —— 脚手架步距；h = " & Format(fTemp1, "###0.00") & "m；", False)
            m_RecTxt2.InsertLineString("", False)

            m_RecTxt2.InsertLineString("", False)

            ' In this branch the record arrives as λ, l0 and φ, in that order. fTemp1 is the ratio
            ' and fTemp2 the length, which is the reverse of the segment records further down.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            m_RecTxt2.InsertString("计算结果：l", False)
            WriteDownNote("0", False)
            m_RecTxt2.InsertString("=" & Format(fTemp2, "###0.000") & "m    ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Units are converted for display only: l0 in m is multiplied by 1000, and i in cm by
            ' 10. For example, 1.800m and 1.59cm give 1800/15.9=113.208.
            m_RecTxt2.InsertString("=" & Format(fTemp2 * 1000, "###0"), False)
            m_RecTxt2.InsertString("/" & Format(fI * 10, "###0.0"), False)
            m_RecTxt2.InsertLineString("=" & Format(fTemp1, "###0.000"), False)

            ' Dividing by k removes the factor k from l0=kuh, giving the ratio with k taken as 1
            ' for the allowable-slenderness check. For example, 260.000/1.155=225.108, which
            ' passes against 250. The comparison is strict, so exactly 250 fails. A dK of 0 gives
            ' Infinity, or NaN for 0/0, in Single division; either makes the comparison False, so
            ' the failure text is written.
            fExactLamda = fTemp1 / dK

            '长细比验算: l0/i
            If fExactLamda < 250 Then
                ' The &0& marker stands where other lines call WriteDownNote("0") for the
                ' subscript of λ.
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp1, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <250", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp1, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >250", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                ' gblnOpt is only ever set to False in this method, never back to True, so it
                ' records whether any check in this or earlier sections failed. A caller wanting a
                ' fresh result has to set it True first.
                gblnOpt = False
            End If
            ' The φ shown here is fTemp3 from the λ, l0, φ record read before the slenderness
            ' check.
            PowerBmp.InsertLaDing(strPath, 5, False)
            m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
            m_RecTxt2.InsertLineString("", False)

            ' fResult is σ=N/(φA) as written to the file; e.g. 9112/(0.496×424)=43.328N/mm².
            Input(nFileNum, fResult)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' fN in kN times 1000 gives N, so the numerator and the mm² denominator match the
            ' N/mm² unit.
            m_RecTxt2.InsertString("=" & Format(fN * 1000, "###0"), False)
            m_RecTxt2.InsertString("/(" & Format(fTemp3, "###0.000"), False)
            m_RecTxt2.InsertString("×" & Format(fA * 100, "###0"), False)
            m_RecTxt2.InsertString(")=" & Format(fResult, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            m_RecTxt2.InsertLineString("", False)

            ' The file's flag decides pass or fail: 1 means the check passed, and any other value
            ' means it failed.
            Input(nFileNum, nResult)
            ' A failed check prints its message and clears gblnOpt but does not stop the method;
            ' the remaining fields are still read, so the file stays aligned.
            If nResult = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            ' The wind decision comes from the data store, not the file. Val gives 0 for text that
            ' does not start with a number, which takes the no-wind path. Both paths consume the
            ' same 25 fields, so the file carries the wind record either way; only whether it is
            ' printed differs.
            nWindBmp = CInt(Val(Data.getdata(Data.FindValue("是否计算风载", ""))))
            ' With the flag at 0, the block below discards the wind record field for field, in
            ' groups of 4, 3, 4, 5 and 8 values followed by the flag, mirroring the reads of the
            ' Else part.
            If nWindBmp = 0 Then
                '不考虑风载
                Input(nFileNum, fResult)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fNw)
                Input(nFileNum, fN)
                Input(nFileNum, fU2)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fMoment)
                Input(nFileNum, fWModulus)
                Input(nFileNum, fResult)
                ' This read skips the wind check's flag; the no-wind result already printed is not
                ' affected.
                Input(nFileNum, nResult)
            Else
                m_RecTxt2.InsertLineString("", False)
                ' The wind part is written only when the data store flag is nonzero.
                WriteSpace(8, False)
                m_RecTxt2.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(16, False)
                ' A second formula picture, for the stress check that adds a bending term.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)

                WriteSpace(8, False)
                m_RecTxt2.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                m_RecTxt2.InsertString("计算公式", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("                 M", False)
                WriteDownNote("W", False)
                ' The printed formula is Mw=0.9×coefficient×Wk×la×h²/10, with fLiveL_XiShu shown
                ' as the coefficient.
                m_RecTxt2.InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "W", False)
                WriteDownNote("k", False)
                m_RecTxt2.InsertString("l", False)
                WriteDownNote("a", False)
                m_RecTxt2.InsertString("h", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertString("/10", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("其中  W", False)
                WriteDownNote("k", False)
                m_RecTxt2.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertString(")；", False)
                m_RecTxt2.InsertLineString("", False)

                ' The record starts with the result Wk, followed by its three factors, so fResult
                ' is read before fTemp1 to fTemp3 even though it is printed last.
                Input(nFileNum, fResult)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                WriteSpace(16, False)
                m_RecTxt2.InsertString("W", False)
                WriteDownNote("k", False)
                m_RecTxt2.InsertString("=" & Format(fTemp1, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp2, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertString("=" & Format(fResult, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertLineString("", False)

                ' These three fields are h, la and lb in metres, printed as captions only.
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("      h —— 立杆的步距，" & Format(fTemp1, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("      l", False)
                WriteDownNote("a", False)
                m_RecTxt2.InsertString(" —— 立杆迎风面的间距，" & Format(fTemp2, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("      l", False)
                WriteDownNote("b", False)
                m_RecTxt2.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fTemp3, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)

                ' The moment record is Mw followed by Wk, la and h. h (fTemp3) is printed twice to
                ' show h². For example, 0.9×1.40×0.350×1.200×1.500×1.500/10=0.119kN.m.
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                m_RecTxt2.InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fTemp1, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp2, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000") & "/10=", False)
                m_RecTxt2.InsertString(Format(fWindMoment, "###0.000") & "kN.m；", False)
                m_RecTxt2.InsertLineString("", False)

                WriteSpace(8, False)
                m_RecTxt2.InsertString("      N", False)
                WriteDownNote("w", False)
                m_RecTxt2.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(16, False)
                ' The axial-force record holds a dead part, a live part, a divisor, Mw and the
                ' result Nw. It is printed as dead coefficient×first + live coefficient×second +
                ' 0.9×live coefficient×Mw/divisor, and Nw itself is taken from the file.
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fNw)
                m_RecTxt2.InsertString("立杆N", False)
                WriteDownNote("w", False)
                m_RecTxt2.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTemp1, "###0.000"), False)
                m_RecTxt2.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fTemp2, "###0.000"), False)
                m_RecTxt2.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fWindMoment, "###0.000"), False)
                m_RecTxt2.InsertString("/" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertString("=" & Format(fNw, "###0.000") & "kN", False)
                m_RecTxt2.InsertLineString("", False)

                ' The combined-check record holds N, u2, l0, λ, φ, fMoment, fWModulus and σ. All
                ' of them are display values read from the file.
                Input(nFileNum, fN)
                Input(nFileNum, fU2)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fMoment)
                Input(nFileNum, fWModulus)
                Input(nFileNum, fResult)

                WriteSpace(8, False)
                ' The & markers here, and the #2# marker below, stand where other lines call
                ' WriteDownNote and WriteUpNote.
                WriteS_U_D("立杆：u" & "&2&" & "=" & fU2 & ",l" & "&0&" & "=" & fTemp1 & "m；", False, False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000") & ",    ", False, False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(8, False)
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' σ is shown as N/(φA)+M/W. M in kN.m is multiplied by 10⁶ to give N·mm, and W in
                ' cm³ by 1000 to give mm³; e.g. 0.119kN.m over 4.49cm³ adds
                ' 119000/4490=26.503N/mm².
                WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")+" & Format(fMoment * 1000 * 1000, "###0") & "/" & Format(fWModulus * 1000, "###0") & "=" & Format(fResult, "###0.000") & "N/mm#2#,", True, False)

                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
            End If
            ' This ends the single-pole layout; control then reaches the closing advice text,
            ' which is shared with the segment layout.
            SetDefault(False)
        Else
            ' The segment layout checks the top segment at a=0.2m and a=0.5m, adds an interpolated
            ' value, and then checks the non-top segment. It repeats all of this with wind when
            ' nMark_wind is 1.
            WriteSpace(16, False)
            m_RecTxt2.InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            m_RecTxt2.InsertString(" = ku", False)
            WriteDownNote("1", False)
            ' Formula (1) depends on a, and the top segment is evaluated below at a=0.2m and
            ' a=0.5m; formula (2) uses h alone.
            m_RecTxt2.InsertString("(h+2a)                    (1)", False)
            m_RecTxt2.InsertLineString("", False)
            WriteSpace(16, False)
            m_RecTxt2.InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            m_RecTxt2.InsertString(" = ku", False)
            WriteDownNote("2", False)
            m_RecTxt2.InsertString("h                        (2) ", False)
            m_RecTxt2.InsertLineString("", False)

            ' The caption says k is taken as 1 for the allowable-slenderness check, which the
            ' division by dK below carries out.
            Input(nFileNum, dK)
            m_RecTxt2.InsertString("     k", False)
            m_RecTxt2.InsertString(" —— 计算长度附加系数,按照表5.4.6取值为" & Format(dK, "###0.000") & ",当允许长细比验算时k取1；", False)
            m_RecTxt2.InsertLineString("", False)
            m_RecTxt2.InsertString("     u", False)
            WriteDownNote("1", False)
            m_RecTxt2.InsertString("，u", False)
            WriteDownNote("2", False)
            m_RecTxt2.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            m_RecTxt2.InsertLineString("", False)
            ' dOutA is only printed; the a behind each top-segment result is fixed by that case's
            ' record in the file.
            Input(nFileNum, dOutA)
            m_RecTxt2.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(dOutA, "###0.00") & "m；", False)
            m_RecTxt2.InsertLineString("", False)

            m_RecTxt2.InsertLineString("", False)
            ' The top-segment record at a=0.2m holds N1, u1, l0, λ, φ and σ. fN1 is read only here
            ' and reused for the a=0.5m line, whose record does not repeat it.
            Input(nFileNum, fN1)
            Input(nFileNum, fu)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fResult)
            WriteS_U_D("顶部立杆段：a=0.2m时，u" & "&1&" & "=" & Format(fu, "###0.000") & ",l" & "&0&" & "=" & Format(fTemp1, "###0.000") & "m；", True, False)
            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
            ' In segment records l0 arrives before λ, so the ratio here is fTemp2. The limit is
            ' 210 rather than 250, and the comparison is again strict.
            fExactLamda = fTemp2 / dK
            ' λ/k below 210 passes; e.g. 145.000/1.155=125.541.
            If fExactLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            m_RecTxt2.InsertLineString("=" & Format(fTemp3, "###0.000"), False)

            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' This is the stress without a bending term; e.g. 9112/(0.386×424)=55.675N/mm².
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")=" & Format(fResult, "###0.000") & "N/mm#2#", True, False)
            m_RecTxt2.InsertLineString("", False)

            ' The a=0.5m record omits N, so five fields are read here instead of six.
            Input(nFileNum, fu)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fResult)
            WriteS_U_D("a=0.5m时，u" & "&1&" & "=" & Format(fu, "###0.000") & ",l" & "&0&" & "=" & Format(fTemp1, "###0.000") & "m；", True, False)
            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
            fExactLamda = fTemp2 / dK
            If fExactLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
            m_RecTxt2.InsertLineString("", False)

            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")=" & Format(fResult, "###0.000") & "N/mm#2#", True, False)

            ' The interpolation record gives the actual a and the resulting σ; this method reads
            ' them and does not interpolate itself.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fResult)
            m_RecTxt2.InsertString("依据规范做承载力插值计算 a=" & Format(fTemp1, "###0.000") & "时，", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fResult, "###0.000") & "N/mm#2#,", False, False)

            ' This flag judges the top segment after interpolation; the a=0.2m and a=0.5m cases
            ' above report only their own slenderness results.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            m_RecTxt2.InsertLineString("", False)

            ' The non-top record holds N, u2, l0, λ, φ and σ; fN replaces any value left from the
            ' N breakdown.
            Input(nFileNum, fN)
            Input(nFileNum, fU2)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fResult)

            WriteS_U_D("非顶部立杆段：u" & "&2&" & "=" & Format(fU2, "###0.000") & ",l" & "&0&" & "=" & Format(fTemp1, "###0.000") & "m；", True, False)

            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
            fExactLamda = fTemp2 / dK
            If fExactLamda < 210 Then
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
            m_RecTxt2.InsertLineString("", False)

            m_RecTxt2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")=" & Format(fResult, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            '考虑风载位置
            m_RecTxt2.InsertLineString("", False)
            ' Wind segment checks run only when nMark_wind is 1. Otherwise this layout reads no
            ' wind fields, unlike the single-pole layout, which always consumes them.
            If nMark_wind = 1 Then

                m_RecTxt2.InsertLineString("", False)
                m_RecTxt2.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                m_RecTxt2.InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
                SetDefault(False)
                m_RecTxt2.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                m_RecTxt2.InsertString("依据扣件脚手架规范计算公式5.2.9", False)

                m_RecTxt2.InsertLineString("", False)
                m_RecTxt2.InsertString("                 M", False)
                WriteDownNote("W", False)
                m_RecTxt2.InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "W", False)
                WriteDownNote("k", False)
                m_RecTxt2.InsertString("l", False)
                WriteDownNote("a", False)
                m_RecTxt2.InsertString("h", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertString("/10", False)
                m_RecTxt2.InsertLineString("", False)

                m_RecTxt2.InsertString("其中  W", False)
                WriteDownNote("k", False)
                m_RecTxt2.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertString(")；", False)
                m_RecTxt2.InsertLineString("", False)

                ' The order matches the single-pole wind block: Wk first, then its three factors.
                Input(nFileNum, fResult)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)

                WriteSpace(16, False)
                ' The symbolic form Wk=uz×us×w0 is printed before the numbers.
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fTemp1, "###0.000") & "×", False, False)
                m_RecTxt2.InsertString(Format(fTemp2, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertString("=" & Format(fResult, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                m_RecTxt2.InsertLineString("", False)

                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                m_RecTxt2.InsertString("      h —— 立杆的步距，" & Format(fTemp1, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)

                m_RecTxt2.InsertString("      l", False)
                WriteDownNote("a", False)
                m_RecTxt2.InsertString(" —— 立杆迎风面的间距，" & Format(fTemp2, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)
                m_RecTxt2.InsertString("      l", False)
                WriteDownNote("b", False)
                m_RecTxt2.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fTemp3, "###0.00") & "m；", False)
                m_RecTxt2.InsertLineString("", False)

                ' The Mw record holds Mw, Wk, la and h; h is printed twice to show h².
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)

                m_RecTxt2.InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                m_RecTxt2.InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fTemp1, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp2, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000") & "×", False)
                m_RecTxt2.InsertString(Format(fTemp3, "###0.000") & "/10=", False)
                m_RecTxt2.InsertString(Format(fWindMoment, "###0.000") & "kN.m；", False)
                m_RecTxt2.InsertLineString("", False)
                m_RecTxt2.InsertString("      N", False)
                WriteDownNote("w", False)
                m_RecTxt2.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                m_RecTxt2.InsertLineString("", False)

                WriteSpace(16, False)
                ' Two axial-force records of five fields each follow, top segment first and then
                ' non-top.
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fNw)
                m_RecTxt2.InsertString("顶部立杆N", False)
                WriteDownNote("w", False)
                ' For nType 2 the first field is printed without a coefficient and the second with
                ' the dead-load coefficient; other types show dead and live coefficients. Only the
                ' display differs, because Nw is read from the file.
                If nType = 2 Then
                    m_RecTxt2.InsertString("=" & Format(fTemp1, "###0.000"), False)
                    m_RecTxt2.InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTemp2, "###0.000"), False)
                Else
                    m_RecTxt2.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTemp1, "###0.000"), False)
                    m_RecTxt2.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fTemp2, "###0.000"), False)
                End If
                m_RecTxt2.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fWindMoment, "###0.000"), False)
                m_RecTxt2.InsertString("/" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertString("=" & Format(fNw, "###0.000") & "kN", False)
                m_RecTxt2.InsertLineString("", False)

                WriteSpace(16, False)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fWindMoment)
                Input(nFileNum, fNw)
                m_RecTxt2.InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    m_RecTxt2.InsertString("=" & Format(fTemp1, "###0.000"), False)
                    m_RecTxt2.InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTemp2, "###0.000"), False)
                Else
                    m_RecTxt2.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTemp1, "###0.000"), False)
                    m_RecTxt2.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fTemp2, "###0.000"), False)
                End If
                m_RecTxt2.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fWindMoment, "###0.000"), False)
                m_RecTxt2.InsertString("/" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertString("=" & Format(fNw, "###0.000") & "kN", False)
                m_RecTxt2.InsertLineString("", False)

                ' Wind top-segment records carry eight fields at a=0.2m (N1, u1, l0, λ, φ, moment,
                ' modulus, σ) and seven at a=0.5m, which again reuses fN1.
                Input(nFileNum, fN1)
                Input(nFileNum, fu)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fMoment)
                Input(nFileNum, fWModulus)
                Input(nFileNum, fResult)
                WriteS_U_D("顶部立杆段：a=0.2m时，u" & "&1&" & "=" & Format(fu, "###0.000") & ",l" & "&0&" & "=" & Format(fTemp1, "###0.000") & "m；", True, False)
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
                ' The same k-removal is used as in the checks without wind. A dK of 0 leads to the
                ' failure branch, because a comparison with Infinity or NaN is False.
                fExactLamda = fTemp2 / dK
                If fExactLamda < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertLineString("", False)

                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                ' e.g. 9112/(0.386×424)+119000/4490=55.675+26.503=82.178N/mm².
                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")+" & Format(fMoment * 1000 * 1000, "###0") & "/" & Format(fWModulus * 1000, "###0") & "=" & Format(fResult, "###0.000") & "N/mm#2#", True, False)

                Input(nFileNum, fu)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fMoment)
                Input(nFileNum, fWModulus)
                Input(nFileNum, fResult)
                WriteS_U_D("a=0.5m时，u" & "&1&" & "=" & Format(fu, "###0.000") & ",l" & "&0&" & "=" & Format(fTemp1, "###0.000") & "m；", True, False)
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
                fExactLamda = fTemp2 / dK
                If fExactLamda < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertLineString("", False)

                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                WriteS_U_D("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")+" & Format(fMoment * 1000 * 1000, "###0") & "/" & Format(fWModulus * 1000, "###0") & "=" & Format(fResult, "###0.000") & "N/mm#2#", True, False)

                ' Same record shape as the interpolation without wind: the actual a, then σ.
                Input(nFileNum, fTemp1)
                Input(nFileNum, fResult)
                m_RecTxt2.InsertString("依据规范做承载力插值计算 a=" & Format(fTemp1, "###0.000") & "时，", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fResult, "###0.000") & "N/mm#2#,", False, False)

                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)

                m_RecTxt2.InsertLineString("", False)
                ' The non-top wind record has eight fields, in the same order as the single-pole
                ' wind record.
                Input(nFileNum, fN)
                Input(nFileNum, fU2)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fMoment)
                Input(nFileNum, fWModulus)
                Input(nFileNum, fResult)
                WriteS_U_D("非顶部立杆段：u" & "&2&" & "=" & fU2 & ",l" & "&0&" & "=" & fTemp1 & "m；", True, False)
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                WriteS_U_D("=" & Format(fTemp1 * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fTemp2, "###0.000"), True, False)
                ' Non-top slenderness uses the same strict 210 limit as the top segment.
                fExactLamda = fTemp2 / dK
                If fExactLamda < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ" & "&0&" & "=" & Format(fTemp2, "###0.000") & "/" & Format(dK, "###0.000") & "=" & Format(fExactLamda, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                m_RecTxt2.InsertString("=" & Format(fTemp3, "###0.000"), False)
                m_RecTxt2.InsertLineString("", False)

                m_RecTxt2.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" & Format(fTemp3, "###0.000") & "×" & fA * 100 & ")+" & Format(fMoment * 1000 * 1000, "###0") & "/" & Format(fWModulus * 1000, "###0") & "=" & Format(fResult, "###0.000") & "N/mm#2#,", False, False)
                ' This is the section's final flag; after it the file is positioned past every
                ' field this method reads.
                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            End If
        End If
        WriteSpace(8, False)
        ' The closing advice is written whichever layout ran.
        m_RecTxt2.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        m_RecTxt2.InsertLineString("", False)
        ' This clears only the local alias; the control on frmTestMyControl and its contents
        ' remain.
        m_RecTxt2 = Nothing
    End Sub
End Class
