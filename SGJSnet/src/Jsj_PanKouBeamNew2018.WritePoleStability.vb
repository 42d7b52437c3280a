' Reads a precomputed pole-stability result from an open file one value at a time and writes it
' into the rich-text report as a formatted section, with formula pictures and a pass/fail verdict.
' Every number shown comes from the file; the method only scales units for display and recomputes
' no result, so the read order must match the order in which the file was written. The wind-load
' part is printed only when blnWind is 1, but its fields are read either way, so the file ends at
' the same position. A failed check clears the shared flag gblnOpt.
Imports GarlaVik

Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

    '建筑脚手架---->插入计算书尾巴文件
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Several locals are reused as scratch slots for unrelated quantities as the file is read,
        ' so a name says nothing about what it holds at a given point; nD is a Single despite its
        ' prefix.
        Dim strBuffer As String, nTmpValue As Integer
        Dim fPN As Single, fPG As Single, fPt As Single
        Dim lt0 As Single
        Dim nD As Single, fd As Single, fM As Single, fW As Single
        Dim lEm As Single, lIm As Single
        Dim fu0 As Single, fp0 As Single
        Dim fk As Single, ft0 As Single

        strBuffer = ""
        ' The first field is read into strBuffer before any output so that the numeric reads below
        ' start at the right place in the file.
        INPUT(nFileNum, strBuffer)
        '---------------------------------------------------
        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call WriteSpace(16, False)
        ' strPath is joined directly to the relative picture path, so it must already end with a
        ' path separator.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
        Call SetDefault(False)

        frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '一：托梁的最大支座反力
        INPUT(nFileNum, nTmpValue)
        '托梁
        If nTmpValue = 9 Then
            ' Codes 9 and 10 print the same double-channel label, and any other code prints the
            ' top-beam label. Each branch reads exactly one value, so the reads after the If stay
            ' aligned whatever the code is.
            INPUT(nFileNum, fPt)
            '双槽钢主梁
            Call WriteSpace(16, False)
            frmTestMyControl.MyRechTxt1.InsertString("双槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPt, "###0.000") & "kN (已经包括组合系数)", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ElseIf nTmpValue = 10 Then
            INPUT(nFileNum, fPt)
            '双槽钢主梁
            Call WriteSpace(16, False)
            frmTestMyControl.MyRechTxt1.InsertString("双槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPt, "###0.000") & "kN (已经包括组合系数)", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Else
            INPUT(nFileNum, fPt)
            Call WriteSpace(16, False)
            frmTestMyControl.MyRechTxt1.InsertString("顶托梁的最大支座力 N", False)
            WriteDownNote("1", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPt, "###0.000") & "kN (已经包括组合系数)", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        End If

        '二：脚手架钢管自重 N2(kN)
        INPUT(nFileNum, lt0)
        ' Only the factor fDeadL_XiShu comes from the class. The product fPt is read, not
        ' computed, so with a factor of 1.35 and lt0 of 2.000 the line shows 1.35×2.000= followed
        ' by whatever fPt the file holds.
        INPUT(nFileNum, fPt)
        Call WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("脚手架钢管的自重 N", False)
        WriteDownNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = ", False)
        ' Format with ###0.00 keeps at least one integer digit and pads to two decimals, so 1.2
        ' prints as 1.20 and 0.5 as 0.50.
        frmTestMyControl.MyRechTxt1.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(lt0, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPt, "###0.000") & "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '三：立杆的轴心压力设计值 N (kN)
        INPUT(nFileNum, lt0)
        ' lt0 and nD are the two addends and fPN is the sum for N. The sum is shown as read and is
        ' not checked against lt0+nD.
        INPUT(nFileNum, nD)
        INPUT(nFileNum, fPN)
        Call WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString(" N = " & Format(lt0, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" & Format(nD, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPN, "###0.000") & "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        ' The picture indices 5 and 6 used in these definition lines are inserted again later
        ' beside the computed values, so both uses must stay in step.
        PowerBmp.InsertLaDing(strPath, 5, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString("/i 查表得到；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' lEm is not overwritten afterwards, because the slenderness lines in both the windless
        ' and the wind sections scale it again. lIm is kept for the same reason.
        INPUT(nFileNum, lEm)

        frmTestMyControl.MyRechTxt1.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(lEm, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        INPUT(nFileNum, lIm)

        frmTestMyControl.MyRechTxt1.InsertString("      A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(")； A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(lIm, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        INPUT(nFileNum, fW)

        frmTestMyControl.MyRechTxt1.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        frmTestMyControl.MyRechTxt1.InsertString(")；W = " & Format(fW, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(")；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' fPt here is the design strength [f]. It is overwritten soon after, so the verdict text
        ' does not depend on it.
        INPUT(nFileNum, fPt)

        frmTestMyControl.MyRechTxt1.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        frmTestMyControl.MyRechTxt1.InsertString("[f] = " & Format(fPt, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("      l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m)；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The two length formulas are fixed text. Of their symbols, only η and a are read from the
        ' file.
        frmTestMyControl.MyRechTxt1.InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("顶部立杆段：l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = h'", False)
        WriteUpNote("'", False)
        frmTestMyControl.MyRechTxt1.InsertString("+2ka                    (1)", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("非顶部立杆段：l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = ηh                        (2) ", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' fk is printed as η. The k value on the next line is fixed text, not a file value.
        INPUT(nFileNum, fk)
        frmTestMyControl.MyRechTxt1.InsertString("     η—— 计算长度修正系数，取值为" & Format(fk, "###0.000") & "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     k —— 计算长度折减系数，可取0.7；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        INPUT(nFileNum, ft0)
        frmTestMyControl.MyRechTxt1.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(ft0, "###0.00") & "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Five windless results are read together before printing: axial force fPN, effective
        ' length lt0, slenderness nD, stability factor fd and stress fPt.
        INPUT(nFileNum, fPN)
        INPUT(nFileNum, lt0)
        INPUT(nFileNum, nD)
        INPUT(nFileNum, fd)
        INPUT(nFileNum, fPt)
        ' The &0& and #2# markers are left for WriteS_U_D to interpret, while the rest of this
        ' method builds the same effect with WriteDownNote and WriteUpNote.
        Call WriteS_U_D("l&0&=" & Format(lt0, "###0.000") & "m；", False, False)

        PowerBmp.InsertLaDing(strPath, 7, False)

        ' Both sides of the ratio are brought to mm: lt0 in m times 1000 and lEm in cm times 10.
        ' So l0 = 1.5 m with i = 1.59 cm prints 1500/15.9= followed by the slenderness nD from the
        ' file.
        Call WriteS_U_D("=" & Format(lt0 * 1000, "###0") & "/" & Format(lEm * 10, "###0.0") & "=" & Format(nD, "###0.000") & ",    ", False, False)

        ' Index 5 is the same picture placed before the stability-factor definition, so fd appears
        ' against that symbol.
        PowerBmp.InsertLaDing(strPath, 5, False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fd, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)

        ' fPN in kN times 1000 gives N, and lIm in cm² times 100 gives mm². So 20 kN with A = 5.00
        ' prints 20000/(fd×500). lIm * 100 is not passed through Format, so it shows as the Single
        ' converts to text.
        Call WriteS_U_D("=" & Format(fPN * 1000, "###0") & "/(" & Format(fd, "###0.000") & "×" & lIm * 100 & ")=" & Format(fPt, "###0.000") & "N/mm#2#,", False, False)

        ' A flag of 1 means the check passed. Any other value prints the failure text and clears
        ' gblnOpt, which this method never sets back to True.
        INPUT(nFileNum, nTmpValue)
        '---------------------------------------------------------------------------------------
        If nTmpValue = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Both branches read the same 24 fields in the same groups. The windless branch reads them
        ' without printing so the file position after the If is identical either way, and any
        ' change to one branch's reads must be mirrored in the other.
        If blnWind = 1 Then
            '不一定
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            frmTestMyControl.MyRechTxt1.InsertString("计算公式", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("                 M", False)
            WriteDownNote("W", False)
            ' This line uses gfLiveL_XiShu, while the Nw line below uses fLiveL_XiShu. They are
            ' separate class fields taken at print time, not file values.
            frmTestMyControl.MyRechTxt1.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False)
            WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString("l", False)
            WriteDownNote("a", False)
            frmTestMyControl.MyRechTxt1.InsertString("h", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("/10", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("其中  W", False)
            WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString(")；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' fPt is the result Wk, and lt0, nD and fd are its three printed factors; all four
            ' come from the file.
            INPUT(nFileNum, fPt)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            Call WriteSpace(16, False)
            frmTestMyControl.MyRechTxt1.InsertString("W", False)
            WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(lt0, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(nD, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fd, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPt, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)

            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' h, la and lb are only printed here. The moment group that follows reads its own
            ' copies of the lengths.
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            frmTestMyControl.MyRechTxt1.InsertString("      h —— 立杆的步距，" & Format(lt0, "###0.00") & "m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("      l", False)
            WriteDownNote("a", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆迎风面的间距，" & Format(nD, "###0.00") & "m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("      l", False)
            WriteDownNote("b", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fd, "###0.00") & "m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            INPUT(nFileNum, fM)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            frmTestMyControl.MyRechTxt1.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' fd is printed twice to form h². With factor 1.4, Wk 0.3, la 1.2 and h 1.5, the
            ' formula gives 1.0206/10 ≈ 0.102, but the value shown is fM as read.
            frmTestMyControl.MyRechTxt1.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(lt0, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(nD, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fd, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fd, "###0.000") & "/10=", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fM, "###0.000") & "kN.m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("      N", False)
            WriteDownNote("w", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(16, False)
            ' This group holds the two load terms lt0 and nD, the moment fM, the divisor fd and
            ' the total fPG, which is shown as read.
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, fM)
            INPUT(nFileNum, fPG)
            frmTestMyControl.MyRechTxt1.InsertString("立杆N", False)
            WriteDownNote("w", False)
            ' With nType 2, the first term is printed without a factor and fDeadL_XiShu goes on
            ' the second term. Otherwise the dead factor multiplies the first term and the live
            ' factor the second.
            If nType = 2 Then
                '2014增加施工
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(lt0, "###0.000"), False)
                frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(nD, "###0.000"), False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(lt0, "###0.000"), False)
                frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(nD, "###0.000"), False)
            End If
            frmTestMyControl.MyRechTxt1.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fd, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPG, "###0.000") & "kN", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The layout matches the windless group, with fu0 and fp0 added for the bending term.
            INPUT(nFileNum, fPN)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, fu0)
            INPUT(nFileNum, fp0)
            INPUT(nFileNum, fPt)

            ' Unlike the windless line, lt0 is joined without Format here, so it shows however
            ' many digits its Single conversion gives.
            Call WriteS_U_D("l&0&=" & lt0 & "m；", False, False)

            PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteS_U_D("=" & Format(lt0 * 1000, "###0") & "/" & Format(lEm * 10, "###0.0") & "=" & Format(nD, "###0.000") & ",    ", False, False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fd, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            frmTestMyControl.MyRechTxt1.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' The bending term scales fu0 from kN·m to N·mm by 1,000,000 and fp0 by 1,000, so
            ' 0.102 prints as 102000 and fp0 = 4.49 prints as 4490. The total fPt is again a file
            ' value.
            Call WriteS_U_D("=" & Format(fPN * 1000, "###0") & "/(" & Format(fd, "###0.000") & "×" & lIm * 100 & ")+" & Format(fu0 * 1000 * 1000, "###0") & "/" & Format(fp0 * 1000, "###0") & "=" & Format(fPt, "###0.000") & "N/mm#2#,", False, False)

            ' The verdict rule is the same as in the windless check: 1 passes, and anything else
            ' fails and clears gblnOpt.
            INPUT(nFileNum, nTmpValue)
            '---------------------------------------------------------------------------------------
            If nTmpValue = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Else
            '不考虑风荷载时
            INPUT(nFileNum, fPt)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, fM)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, fM)
            INPUT(nFileNum, fPG)
            '-----------------
            INPUT(nFileNum, fPN)
            INPUT(nFileNum, lt0)
            INPUT(nFileNum, nD)
            INPUT(nFileNum, fd)
            INPUT(nFileNum, fu0)
            INPUT(nFileNum, fp0)
            INPUT(nFileNum, fPt)
            ' The wind verdict flag is read but not tested, so gblnOpt is left unchanged when wind
            ' is off.
            INPUT(nFileNum, nTmpValue)
        End If
        ' The closing advice is written in every case, after both checks.
        Call SetDefault(False)
        Call WriteSpace(8, False)
        frmTestMyControl.MyRechTxt1.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
    End Sub
End Class
