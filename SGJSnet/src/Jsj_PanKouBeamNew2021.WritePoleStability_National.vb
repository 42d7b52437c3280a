' Turns one pole-stability result block from an open sequential data file into formatted report
' text, so that a maintainer can follow the printed calculation. The values are already computed
' when they arrive. Each Input call consumes the next field in a fixed order, and this code only
' formats the values, lays out the formulas and shows the pass or fail outcome that is also read
' from the file. The output goes into the shared text control from frmTestMyControl, which is
' mixed with formula bitmaps from PowerBmp. The method also updates the shared gblnOpt and
' fPoleForceMax state for later callers.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Imports TXTextControl
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraTabControl

Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK



    ''' <summary>
    ''' Reads fields from nFileNum strictly in the order the producer wrote them, so adding,
    ''' removing or reordering any Input call shifts every later value and misaligns all following
    ''' report sections. strPath is the root folder for the formula bitmaps.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        Dim strText As String = ""
        ' The first field is the section marker, and it must be consumed so that the next Input
        ' lands on the pole-type code.
        Input(nFileNum, strText)
        If False And strText <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
        ' Every string and bitmap below is appended to this shared control, so the calls must run
        ' in the printed order.
        Dim myRecordTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' These locals are scratch slots that are reused for different quantities from block to
        ' block, so their names do not tell what they hold at a given point.
        Dim H0 As Single, H1 As Single, h As Single, la1 As Single, fa As Single, bn As Single
        Dim A As Single, I As Single, S As Single
        Dim xs As Integer, xs1 As Single

        myRecordTxt.InsertLineString("不考虑风荷载时，立杆的稳定性计算公式", False)
        WriteSpace(16, False)
        ' strPath is joined directly to the relative bitmap path, so it has to end with a path
        ' separator.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)


        myRecordTxt.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)

        myRecordTxt.InsertLineString("", False)
        Dim nPoleType As Integer

        ' The pole-type code picks only the label. Codes 9 and 10 both print the double-channel
        ' beam wording, and every other code prints the top-beam wording. Each branch reads
        ' exactly one value, which keeps the file position the same whatever the code is.
        Input(nFileNum, nPoleType)
        If nPoleType = 9 Then
            Input(nFileNum, H1)

            WriteSpace(16, False)
            myRecordTxt.InsertString("双槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            myRecordTxt.InsertString("=" & Format(H1, "###0.000") & "kN (已经包括组合系数)", False)
            myRecordTxt.InsertLineString("", False)

        ElseIf nPoleType = 10 Then
            Input(nFileNum, H1)

            WriteSpace(16, False)
            myRecordTxt.InsertString("双槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            myRecordTxt.InsertString("=" & Format(H1, "###0.000") & "kN (已经包括组合系数)", False)
            myRecordTxt.InsertLineString("", False)

        Else
            Input(nFileNum, H1)

            WriteSpace(16, False)
            myRecordTxt.InsertString("顶托梁的最大支座力 N", False)
            WriteDownNote("1", False)
            myRecordTxt.InsertString("=" & Format(H1, "###0.000") & "kN (已经包括组合系数)", False)
            myRecordTxt.InsertLineString("", False)

        End If

        ' H0 holds the quantity that is multiplied by fDeadL_XiShu, and H1 holds the product
        ' already computed by the producer, so the printed equation is not recalculated here.
        Input(nFileNum, H0)


        Input(nFileNum, H1)

        WriteSpace(16, False)
        myRecordTxt.InsertString("脚手架钢管的自重 N", False)
        WriteDownNote("2", False)
        myRecordTxt.InsertString(" = ", False)
        myRecordTxt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myRecordTxt.InsertString(Format(H0, "###0.000"), False)
        myRecordTxt.InsertString("=" & Format(H1, "###0.000") & "kN", False)
        myRecordTxt.InsertLineString("", False)


        ' These are the two axial components and their sum N. The sum stays in fa because the
        ' stress line further down and the fPoleForceMax update both use it.
        Input(nFileNum, H0)

        Input(nFileNum, H1)
        Input(nFileNum, fa) 'N

        WriteSpace(16, False)
        myRecordTxt.InsertString("N = " & Format(H0, "###0.000"), False)
        myRecordTxt.InsertString("+" & Format(H1, "###0.000"), False)
        myRecordTxt.InsertString("=" & Format(fa, "###0.000") & "kN", False)
        myRecordTxt.InsertLineString("", False)


        myRecordTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRecordTxt.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        myRecordTxt.InsertString("/i 查表得到；", False)
        myRecordTxt.InsertLineString("", False)


        Input(nFileNum, i) 'i
        myRecordTxt.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(i, "###0.00"), False)
        myRecordTxt.InsertLineString("", False)


        ' A is in cm², and the stress line multiplies it by 100 to get mm².
        Input(nFileNum, A) 'A

        myRecordTxt.InsertString("      A", False)
        myRecordTxt.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        myRecordTxt.InsertString(")； A", False)
        myRecordTxt.InsertString(" = " & Format(A, "###0.00"), False)
        myRecordTxt.InsertLineString("", False)

        Input(nFileNum, S) 'S
        myRecordTxt.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        myRecordTxt.InsertString(")；W = " & Format(S, "###0.00"), False)
        myRecordTxt.InsertLineString("", False)


        myRecordTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)

        myRecordTxt.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        myRecordTxt.InsertString(")；", False)
        myRecordTxt.InsertLineString("", False)

        Input(nFileNum, H1)
        myRecordTxt.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        myRecordTxt.InsertString("[f] = " & Format(H1, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRecordTxt.InsertString("；", False)
        myRecordTxt.InsertLineString("", False)

        myRecordTxt.InsertString("      l", False)
        WriteDownNote("0", False)
        myRecordTxt.InsertString(" —— 计算长度 (m)；", False)
        myRecordTxt.InsertLineString("", False)

        myRecordTxt.InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
        myRecordTxt.InsertLineString("", False)


        WriteSpace(16, False)
        myRecordTxt.InsertString("顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRecordTxt.InsertString(" = h'", False)
        WriteUpNote("'", False)
        myRecordTxt.InsertString("+2ka                    (1)", False)
        myRecordTxt.InsertLineString("", False)

        WriteSpace(16, False)
        myRecordTxt.InsertString("非顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRecordTxt.InsertString(" = ηh                        (2) ", False)
        myRecordTxt.InsertLineString("", False)


        ' The correction factor is printed straight from the file value, while k is fixed text in
        ' the report.
        Input(nFileNum, H1)
        myRecordTxt.InsertString("     η—— 计算长度修正系数，取值为" + Format(H1, "###0.000") + "；", False)
        myRecordTxt.InsertLineString("", False)

        myRecordTxt.InsertString("     k —— 计算长度折减系数，可取0.7；", False)
        myRecordTxt.InsertLineString("", False)

        ' h briefly holds the extension length a. It is overwritten two reads later by the
        ' effective length.
        Input(nFileNum, h)
        myRecordTxt.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(h, "###0.00") + "m；", False)
        myRecordTxt.InsertLineString("", False)

        ' The order is axial force N (kN), effective length l0 (m), slenderness λ, stability
        ' factor φ and stress σ. The remaining lines of this block depend on that order.
        Input(nFileNum, fa)
        Input(nFileNum, h)
        Input(nFileNum, la1)
        Input(nFileNum, H0)
        Input(nFileNum, H1)
        WriteS_U_D("l&0&=" & Format(h, "###0.000") & "m；", False, False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        ' Converts units so that the ratio reads in mm: l0 in m times 1000, and i in cm times 10.
        ' For example, l0 = 1.5 m and i = 1.59 cm print as 1500/15.9. The λ shown after it comes
        ' from the file and is not the result of this division.
        WriteS_U_D("=" & Format(h * 1000, "###0") & "/" & Format(I * 10, "###0.0") & "=" & Format(la1, "###0.000") & ",    ", False, False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRecordTxt.InsertString("=" & Format(H0, "###0.000"), False)
        myRecordTxt.InsertLineString("", False)

        ' A slenderness of exactly 150 still passes. A failure clears gblnOpt, and nothing here
        ' sets it back to True, so one failed check stays recorded for the caller.
        If la1 <= 150 Then
            myRecordTxt.InsertString("长细比  λ≤ 150，", False)
            WriteW("长细比验算满足要求!", True, True, False)
        Else
            myRecordTxt.InsertString("长细比  λ ＞ 150，", False)
            WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If


        myRecordTxt.InsertLineString("立杆稳定性验算:", False)
        ' Prints σ = factor × N/(φA) in N/mm², with N converted from kN to N and A from cm² to
        ' mm². For example, 20 kN, φ = 0.6 and A = 4.24 give 20000/(0.6×424). The σ value is the
        ' one read from the file.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fa * 1000, "###0") & "/(" & Format(H0, "###0.000") & "×" & CStr(A * 100) & ")=" & Format(H1, "###0.000") & "N/mm#2#,", True, False)
        ' nPoleType is reused here as a pass flag. The outcome depends only on whether the
        ' producer wrote 1, not on any comparison made in this method.
        Input(nFileNum, nPoleType)
        If nPoleType = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRecordTxt.InsertLineString("", False)

        ' Keeps a running maximum of the wind-free axial force across calls to this method.
        If fPoleForceMax < fa Then fPoleForceMax = fa


        ' Both branches read the same number of wind fields (31), so the file stays aligned for
        ' whatever reads follow, even when the wind section is not printed.
        If blnWind = 1 Then
            myRecordTxt.InsertLineString("", False)
            myRecordTxt.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            myRecordTxt.InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)

            myRecordTxt.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            myRecordTxt.InsertString("计算公式", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("                 M", False)
            WriteDownNote("W", False)
            myRecordTxt.InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6W", False)
            WriteDownNote("k", False)
            myRecordTxt.InsertString("l", False)
            WriteDownNote("a", False)
            myRecordTxt.InsertString("h", False)
            WriteUpNote("2", False)
            myRecordTxt.InsertString("/10", False)
            myRecordTxt.InsertLineString("", False)


            myRecordTxt.InsertString("其中  W", False)
            WriteDownNote("k", False)
            myRecordTxt.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            myRecordTxt.InsertString(")；", False)
            myRecordTxt.InsertLineString("", False)

            ' These are the wind pressure result followed by its three factors, printed in the
            ' form value × value × value = result.
            Input(nFileNum, H1)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(h, "###0.000") + "×", False, False)
            myRecordTxt.InsertString(Format(la1, "###0.000") + "×", False)
            myRecordTxt.InsertString(Format(bn, "###0.000"), False)
            myRecordTxt.InsertString("=" & Format(H1, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            myRecordTxt.InsertLineString("", False)

            ' This triple supplies the step, longitudinal spacing and transverse spacing for the
            ' symbol legend. The moment block reads them again on its own.
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)


            myRecordTxt.InsertString("      h —— 立杆的步距，" + Format(h, "###0.00") + "m；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("      l", False)
            WriteDownNote("a", False)
            myRecordTxt.InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" + Format(la1, "###0.00") + "m；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("      l", False)
            WriteDownNote("b", False)
            myRecordTxt.InsertString(" —— 立杆横向间距，" + Format(bn, "###0.00") + "m；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("      N", False)
            WriteDownNote("w", False)
            myRecordTxt.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            myRecordTxt.InsertLineString("", False)

            Input(nFileNum, H0)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)


            myRecordTxt.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' bn is printed twice so that the squared term of 0.6Wk·la·h²/10 appears as a product.
            ' H0 holds the moment in kN·m.
            myRecordTxt.InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(h, "###0.000") + "×", False)
            myRecordTxt.InsertString(Format(la1, "###0.000") + "×", False)
            myRecordTxt.InsertString(Format(bn, "###0.000") + "×", False)
            myRecordTxt.InsertString(Format(bn, "###0.000") + "/10=", False)
            myRecordTxt.InsertString(Format(H0, "###0.000") + "kN.m；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            WriteDownNote("wk", False)
            myRecordTxt.InsertString("计算公式", False)
            myRecordTxt.InsertLineString("", False)


            myRecordTxt.InsertString("                 N", False)
            WriteDownNote("wk", False)
            myRecordTxt.InsertString("=(6n/(n+1)(n+2))*M", False)
            WriteDownNote("Tk", False)
            myRecordTxt.InsertString("/B", False)
            myRecordTxt.InsertLineString("", False)


            myRecordTxt.InsertString("其中  M", False)
            WriteDownNote("Tk", False)
            myRecordTxt.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
            WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)


            myRecordTxt.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            myRecordTxt.InsertLineString("", False)

            myRecordTxt.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            myRecordTxt.InsertLineString("", False)

            Input(nFileNum, H0)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, xs1)


            WriteSpace(16, False)
            ' Renders the overturning moment in factored form from the five values read above. The
            ' result H0 comes from the file and is not evaluated from this text.
            WriteZWL_U_D("M&Tk& = " + Format(h, "###0.000") + "×" + Format(la1, "###0.0") + "×" + Format(bn, "###0.00") + "×(0.5×" + Format(la1, "###0.0") + "+" + Format(xs1, "###0.00") + ")=" + Format(H0, "###0.000") + "kN.m", True, False)

            Input(nFileNum, H0)
            Input(nFileNum, h)
            ' xs is an Integer because it is the span count n. It fills 6n/((n+1)(n+2)), so n = 4
            ' prints 6×4/(4+1)/(4+2), a factor of 0.8 applied to M_Tk/B.
            Input(nFileNum, xs)
            Input(nFileNum, la1)


            WriteSpace(16, False)
            WriteZWL_U_D("N&wk& = 6×" + Format(xs, "###0") + "/(" + Format(xs, "###0") + "+1)/(" + Format(xs, "###0") + "+2)×(" + Format(la1, "###0.000") + "/" + Format(h, "###0.00") + ")=" + Format(H0, "###0.000") + "kN", True, False)

            WriteSpace(16, False)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, H0)

            ' Prints the wind-case axial force as a sum of the parts read here. Its total H0 is
            ' shown, but the maximum tracking further down uses h, the first term.
            WriteZWL_U_D("立杆N&w& = " + Format(h, "###0.000") + "+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(la1, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(bn, "###0.000") + "=" + Format(H0, "###0.000") + "kN", True, False)

            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, A)
            Input(nFileNum, fa)
            Input(nFileNum, bn)
            Input(nFileNum, H1)

            myRecordTxt.InsertLineString("立杆稳定性验算:", False)
            ' Combines axial stress and bending stress: N goes from kN to N, φA uses A in mm², the
            ' moment goes from kN·m to N·mm (×10⁶) and W goes from cm³ to mm³ (×1000). For
            ' example, M = 0.05 kN·m and W = 4.49 cm³ print as 50000/4490.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(h * 1000, "###0") & "/(" & Format(la1, "###0.000") & "×" & CStr(A * 100) & ")+" & Format(fa * 1000 * 1000, "###0") & "/" & Format(bn * 1000, "###0") & ")=" & Format(H1, "###0.000") & "N/mm#2#,", True, False)

            ' As in the wind-free check, the flag read from the file decides the outcome, and any
            ' value other than 1 counts as a failure.
            Input(nFileNum, nPoleType)
            If nPoleType = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            myRecordTxt.InsertLineString("", False)

            ' Updates the shared maximum with h, which still holds the first field of the stress
            ' group read above.
            If fPoleForceMax < h Then fPoleForceMax = h

            SetDefault(False)
        Else
            ' When the wind section is not printed, the same seven groups are read and discarded,
            ' 31 fields in total, including the trailing pass flag. This must match the wind
            ' branch field for field in count.
            Input(nFileNum, H1)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)

            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, H0)

            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, H1)

            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, xs1)

            Input(nFileNum, H0)
            Input(nFileNum, h)
            Input(nFileNum, xs)
            Input(nFileNum, la1)


            Input(nFileNum, H0)
            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)


            Input(nFileNum, h)
            Input(nFileNum, la1)
            Input(nFileNum, bn)
            Input(nFileNum, A)
            Input(nFileNum, H0)
            Input(nFileNum, H1)
            Input(nFileNum, nPoleType)

        End If

        ' Clears only the local reference. The shared control in frmTestMyControl keeps the text
        ' written here.
        myRecordTxt = Nothing
    End Sub


End Class
