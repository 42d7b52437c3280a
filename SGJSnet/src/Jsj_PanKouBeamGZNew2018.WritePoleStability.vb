' Reads precomputed results for the pole stability check from an open sequential file and writes
' them into the shared rich-text report, together with fixed wording, formula bitmaps and symbol
' glyphs. Each value comes from Input in a fixed order, so the reads here must follow the order in
' which the file was written; one extra or missing read shifts every later number. The check is
' printed without wind and, when blnWind is 1, again with wind. A failing verdict clears gblnOpt.
' Without wind, the wind fields are still read and dropped, so the file position ends in the same
' place.
Imports TXTextControl

Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK

    '进行轴心受压立杆的稳定性验算====================
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Borrowed from frmTestMyControl rather than created; the variable only holds a reference.
        Dim myRichText As MyRechTxt2
        ' Reused for two purposes: first as a record kind, where 9 picks the double-channel-beam
        ' wording, and later as a pass flag, where 1 means the check passed.
        Dim nDataType As Integer  '当为大于等于2.6时,为新的按国标规范编写的结果
        Dim fN As Single
        ' s_muA to s_muA5, s_a and s_a1 are scratch slots that each block overwrites; their
        ' meaning changes with each group of reads, so go by the Input order, not the name.
        Dim s_muA As Single   '中间计算数据
        Dim s_muA1 As Single   '中间计算数据
        Dim s_muA2, s_muA3, s_muA4, s_muA5 As Single   '中间计算数据
        Dim s_a, s_a1 As Single     '中间计算数据
        Dim s_i As Single     '截面回转半径(cm)
        Dim s_An As Single      '净截面面积 (cm2)
        Dim s_W As Single      '净截面抵抗矩(cm3)
        Dim s_Ganta As Single  '立杆上端伸出顶层横杆中心线至模板支撑点的长度(m)
        Dim s_Bata As Single   '计算长度修正系数
        Dim sIn As String

        ' The first field is read into sIn and never used; the read only moves past it.
        sIn = ""
        Input(nFileNum, sIn)

        myRichText = frmTestMyControl.MyRechTxt1

        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False) '.IMG/.BMP
        Call SetDefault(False)
        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
        Call myRichText.InsertLineString("", False)


        ' Both branches read exactly one value and differ only in the label.
        Input(nFileNum, nDataType)  '2003年10月7日 当为大于等于2.6时,为新的按国标规范编写的结果
        If (nDataType = 9) Then
            Input(nFileNum, s_muA1)
            Call WriteSpace(16, False)
            Call myRichText.InsertString("双槽钢托梁的最大支座反力 N", False)
            Call WriteDownNote("1", False)
            Call myRichText.InsertString("=" & Format(s_muA1, "###0.000") & "kN (已经包括组合系数)", False)
            Call myRichText.InsertLineString("", False)
        Else
            Input(nFileNum, s_muA1)
            Call WriteSpace(16, False)
            Call myRichText.InsertString("顶托梁的最大支座力 N", False)
            Call WriteDownNote("1", False)
            Call myRichText.InsertString("=" & Format(s_muA1, "###0.000") & "kN (已经包括组合系数)", False)
            Call myRichText.InsertLineString("", False)
        End If
        ''2015年3月13日 修改 加入立杆自重和传下来的作用荷载
        Call Input(nFileNum, s_a)
        Call Input(nFileNum, s_muA1)
        Call WriteSpace(16, False)
        Call myRichText.InsertString("脚手架钢管的自重 N", False)
        Call WriteDownNote("2", False)
        Call myRichText.InsertString(" = ", False)
        Call myRichText.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        Call myRichText.InsertString(Format(s_a, "###0.000"), False)
        Call myRichText.InsertString("=" & Format(s_muA1, "###0.000") & "kN", False)
        Call myRichText.InsertLineString("", False)


        ' Read as addend, addend, total, for example 12.000 + 0.800 = 12.800 kN; the total comes
        ' from the file rather than being added here.
        Call Input(nFileNum, s_a)
        Call Input(nFileNum, s_muA)
        Call Input(nFileNum, fN)
        Call WriteSpace(16, False)
        Call myRichText.InsertString(" N = " & Format(s_a, "###0.000"), False)
        Call myRichText.InsertString("+" & Format(s_muA, "###0.000"), False)
        Call myRichText.InsertString("=" & Format(fN, "###0.000") & "kN", False)
        Call myRichText.InsertLineString("", False)


        Call myRichText.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)  '插入拉丁字母
        Call myRichText.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        Call WriteDownNote("0", False)
        Call myRichText.InsertString("/i 查表得到；", False)
        Call myRichText.InsertLineString("", False)

        ' s_i and s_An stay unchanged to the end, because both stress lines rebuild their
        ' unit-converted divisors from them.
        Call Input(nFileNum, s_i)
        Call myRichText.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(s_i, "###0.00"), False)
        Call myRichText.InsertLineString("", False)

        Call Input(nFileNum, s_An)
        Call myRichText.InsertString("      A", False)
        Call myRichText.InsertString(" —— 立杆净截面面积 (cm", False)
        Call WriteUpNote("2", False)
        Call myRichText.InsertString(")； A", False)
        Call myRichText.InsertString(" = " & Format(s_An, "###0.00"), False)
        Call myRichText.InsertLineString("", False)

        Call Input(nFileNum, s_W)
        Call myRichText.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        Call WriteUpNote("3", False)
        Call myRichText.InsertString(")；W = " & Format(s_W, "###0.00"), False)
        Call myRichText.InsertLineString("", False)

        Call myRichText.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)  '插入拉丁字母
        Call myRichText.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        Call WriteUpNote("2", False)
        Call myRichText.InsertString(")；", False)
        Call myRichText.InsertLineString("", False)

        Call Input(nFileNum, s_muA1)
        Call myRichText.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        Call myRichText.InsertString("[f] = " & Format(s_muA1, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call myRichText.InsertString("；", False)
        Call myRichText.InsertLineString("", False)

        ''----------------------------------
        Call myRichText.InsertString("      l", False)
        Call WriteDownNote("0", False)
        Call myRichText.InsertString(" —— 计算长度 (m)；", False)
        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
        Call myRichText.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call myRichText.InsertString("顶部立杆段：l", False)
        Call WriteDownNote("0", False)
        Call myRichText.InsertString(" = h'", False)
        Call WriteUpNote("'", False)
        Call myRichText.InsertString("+2ka                    (1)", False)

        Call myRichText.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call myRichText.InsertString("非顶部立杆段：l", False)
        Call WriteDownNote("0", False)
        Call myRichText.InsertString(" = ηh                        (2) ", False)
        Call myRichText.InsertLineString("", False)

        ' η and a are only displayed; the l0 printed below is read from the file, not derived from
        ' them.
        Call Input(nFileNum, s_Bata)
        Call myRichText.InsertString("     η—— 计算长度修正系数，取值为" & Format(s_Bata, "###0.000") & "；", False)
        Call myRichText.InsertLineString("", False)


        Call myRichText.InsertString("     k —— 计算长度折减系数，可取0.7；", False)
        Call myRichText.InsertLineString("", False)

        Call Input(nFileNum, s_Ganta)
        Call myRichText.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(s_Ganta, "###0.00") & "m；", False)
        Call myRichText.InsertLineString("", False)


        ' Five reads in order: design axial force, l0 in metres, slenderness, stability
        ' coefficient and stress.
        Call Input(nFileNum, fN)
        Call Input(nFileNum, s_a)
        Call Input(nFileNum, s_muA)
        Call Input(nFileNum, s_a1)
        Call Input(nFileNum, s_muA1)
        Call WriteS_U_D("l&0&=" & Format(s_a, "###0.000") & "m；", False, False)
        Call PowerBmp.InsertLaDing(strPath, 7, False) '根号符号
        ' Converts units for display: l0 ×1000 gives mm and i ×10 gives mm, so l0 = 1.500 m and i
        ' = 1.58 cm print as 1500/15.8 = 94.937, where the last number is the slenderness read
        ' from the file.
        Call WriteS_U_D("=" & Format(s_a * 1000, "###0") & "/" & Format(s_i * 10, "###0.0") _
                        & "=" & Format(s_muA, "###0.000") & ",    ", False, False)
        ' Uses the same glyph index 5 as the line that defined the stability coefficient, so its
        ' value follows.
        Call PowerBmp.InsertLaDing(strPath, 5, False)  '插入拉丁字母
        Call myRichText.InsertString("=" & Format(s_a1, "###0.000"), False)
        Call myRichText.InsertLineString("", False)


        Call myRichText.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)  '插入拉丁字母
        ' fN in kN ×1000 gives N and A in cm² ×100 gives mm², so 20 kN and 4.89 cm² print as
        ' 20000/(coefficient×489); the area product is joined without Format, so it shows the
        ' Single's own digits.
        Call Me.WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" _
                           & Format(s_a1, "###0.000") & "×" & s_An * 100 & ")=" _
                           & Format(s_muA1, "###0.000") & "N/mm#2#,", False, False)

        ' A value of 1 prints the pass line; any other value prints the failure advice and clears
        ' gblnOpt, which this method only ever clears.
        Call Input(nFileNum, nDataType)
        If (nDataType = 1) Then
            Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If

        Call SetDefault(False)
        Call myRichText.InsertLineString("", False)


        ' Only a value of exactly 1 prints the wind check; any other value takes the branch that
        ' reads the same fields silently.
        If (blnWind = 1) Then '考虑风荷载
            Call myRichText.InsertLineString("", False)

            Call myRichText.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            Call myRichText.InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False) ''".IMG/.BMP"
            Call SetDefault(False)
            Call myRichText.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            Call WriteDownNote("W", False)
            Call myRichText.InsertString("计算公式", False)
            Call myRichText.InsertLineString("", False)
            Call myRichText.InsertString("                 M", False)
            Call WriteDownNote("W", False)
            ' This is the wind-moment formula shown as text; the factor 0.9 times gfLiveL_XiShu is
            ' the only number filled in here.
            Call myRichText.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") _
                                         & "W", False)
            Call WriteDownNote("k", False)
            Call myRichText.InsertString("l", False)
            Call WriteDownNote("a", False)
            Call myRichText.InsertString("h", False)
            Call WriteUpNote("2", False)
            Call myRichText.InsertString("/10", False)
            Call myRichText.InsertLineString("", False)
            Call myRichText.InsertString("其中  W", False)
            Call WriteDownNote("k", False)
            Call myRichText.InsertString(" ——  风荷载标准值(kN/m", False)
            Call WriteUpNote("2", False)
            Call myRichText.InsertString(")；", False)
            Call myRichText.InsertLineString("", False)


            ' Wk record: the result first, then its three factors, printed as a×b×c = result.
            Call Input(nFileNum, s_muA1)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call WriteSpace(16, False)
            Call myRichText.InsertString("W", False)
            Call WriteDownNote("k", False)
            Call myRichText.InsertString("=" & Format(s_a, "###0.000") & "×", False)
            Call myRichText.InsertString(Format(s_muA, "###0.000") & "×", False)
            Call myRichText.InsertString(Format(s_a1, "###0.000"), False)

            Call myRichText.InsertString("=" & Format(s_muA1, "###0.000") & "kN/m", False) ''2008-07-18日修改
            Call WriteUpNote("2", False)
            Call myRichText.InsertLineString("", False)


            ' Step h, windward spacing la and perpendicular spacing lb, all in metres.
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call myRichText.InsertString("      h —— 立杆的步距，" & Format(s_a, "###0.00") & "m；", False)
            Call myRichText.InsertLineString("", False)

            Call myRichText.InsertString("      l", False)
            Call WriteDownNote("a", False)
            Call myRichText.InsertString(" —— 立杆迎风面的间距，" & Format(s_muA, "###0.00") & "m；", False)
            Call myRichText.InsertLineString("", False)


            Call myRichText.InsertString("      l", False)
            Call WriteDownNote("b", False)
            Call myRichText.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(s_a1, "###0.00") & "m；", False)
            Call myRichText.InsertLineString("", False)

            ' Moment record: Mw first, then three inputs; Mw is printed as the result of the line.
            Call Input(nFileNum, s_muA2)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call myRichText.InsertString("风荷载产生的弯矩 M", False)
            Call WriteDownNote("w", False)
            Call myRichText.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(s_a, "###0.000") & "×", False)
            Call myRichText.InsertString(Format(s_muA, "###0.000") & "×", False)
            Call myRichText.InsertString(Format(s_a1, "###0.000") & "×", False)
            Call myRichText.InsertString(Format(s_a1, "###0.000") & "/10=", False)
            Call myRichText.InsertString(Format(s_muA2, "###0.000") & "kN.m；", False)   ''bug20080811
            Call myRichText.InsertLineString("", False)

            Call myRichText.InsertString("      N", False)
            Call WriteDownNote("w", False)
            Call myRichText.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            Call myRichText.InsertLineString("", False)


            Call WriteSpace(16, False)
            ' Nw record of five values, with the total last; s_muA2 now holds the term that is
            ' multiplied by 0.9 and the live factor and divided by s_a1.
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call Input(nFileNum, s_muA2)
            Call Input(nFileNum, s_muA3)
            Call myRichText.InsertString("立杆N", False)
            Call WriteDownNote("w", False)
            ' nType 2 labels the support-end case and prints the first term without a factor; any
            ' other value labels the mid-span case, with dead and live factors on the two terms.
            If nType = 2 Then   '向支座端
                Call myRichText.InsertString("=" & Format(s_a, "###0.000"), False)
                Call myRichText.InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(s_muA, "###0.000"), False)
            Else  '向跨中端
                Call myRichText.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(s_a, "###0.000"), False)
                Call myRichText.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(s_muA, "###0.000"), False)
            End If
            Call myRichText.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(s_muA2, "###0.000"), False)
            Call myRichText.InsertString("/" & Format(s_a1, "###0.000"), False)
            Call myRichText.InsertString("=" & Format(s_muA3, "###0.000") & "kN", False)
            Call myRichText.InsertLineString("", False)

            ' Seven reads: force, l0, slenderness, stability coefficient, Mw in kN·m, W in cm³ and
            ' stress.
            Call Input(nFileNum, fN)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call Input(nFileNum, s_muA4)
            Call Input(nFileNum, s_muA5)
            Call Input(nFileNum, s_muA1)

            Call WriteS_U_D("l&0&=" & s_a & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False) '根号符号
            Call WriteS_U_D("=" & Format(s_a * 1000, "###0") & "/" & Format(s_i * 10, "###0.0") _
                            & "=" & Format(s_muA, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)  '插入拉丁字母
            Call myRichText.InsertString("=" & Format(s_a1, "###0.000"), False)
            Call myRichText.InsertLineString("", False)


            Call myRichText.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)  '插入拉丁字母
            ' Adds the bending term: Mw ×10^6 turns kN·m into N·mm and W ×1000 turns cm³ into mm³,
            ' so 0.150 kN·m over 5.08 cm³ prints 150000/5080.
            Call WriteS_U_D("=" & Format(fN * 1000, "###0") & "/(" _
                            & Format(s_a1, "###0.000") & "×" & s_An * 100 & ")+" _
                            & Format(s_muA4 * 1000 * 1000, "###0") & "/" & Format(s_muA5 * 1000, "###0") & "=" _
                            & Format(s_muA1, "###0.000") & "N/mm#2#,", False, False)

            ' Uses the same verdict rule as the no-wind check, but gives step-reduction advice on
            ' failure.
            Call Input(nFileNum, nDataType)
            If (nDataType = 1) Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            Call myRichText.InsertLineString("", False)
            Call SetDefault(False)

        Else  '不考虑风荷载
            ' Without wind, the 24 wind fields are still read in the same groups (4, 3, 4, 5, 7
            ' and the flag) and discarded, so the file position after this branch matches the wind
            ' branch.
            Call Input(nFileNum, s_muA1)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)

            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)

            Call Input(nFileNum, s_muA2)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)

            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call Input(nFileNum, s_muA2)
            Call Input(nFileNum, s_muA3)

            Call Input(nFileNum, fN)
            Call Input(nFileNum, s_a)
            Call Input(nFileNum, s_muA)
            Call Input(nFileNum, s_a1)
            Call Input(nFileNum, s_muA4)
            Call Input(nFileNum, s_muA5)
            Call Input(nFileNum, s_muA1)

            Call Input(nFileNum, nDataType)
        End If



        ' The closing advice is printed in both cases.
        Call WriteSpace(8, False)
        Call myRichText.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        Call myRichText.InsertLineString("", False)
        Call myRichText.InsertLineString("", False)

        ' Clears only the local reference; the form's control is untouched.
        myRichText = Nothing
    End Sub

End Class
