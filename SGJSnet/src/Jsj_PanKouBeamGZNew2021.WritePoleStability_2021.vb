' Writes the pole-stability, fastener anti-slip, longitudinal-bar and timber-joist sections of a
' formwork-support calculation report into the rich-text control frmTestMyControl.MyRechTxt1.
' Almost every number comes from a sequential data file read with Input in a fixed field order.
' The routines mostly print values that were computed elsewhere, so each routine's reads must
' match the order in which the file was written. Failing checks clear the shared gblnOpt flag, and
' the pole routine raises the shared fPoleForceMax to the largest axial force it prints.
Imports System.Math
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK



    '2021规范
    '立杆稳定性计算 
    Private Sub WritePoleStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The pole report uses these variables as scratch slots; l, lamda, r and fk hold many
        ' unrelated quantities in turn, so read each one by its most recent Input, not by its
        ' name.
        Dim fjk As Single, gjk As Single
        Dim afai As Single, lamda As Single, fi As Single, bita_H As Single
        Dim r As Single, l As Single, fk As Single, s As String
        Dim Nw As Single, fMw As Single, fz As Single, mjk As Single, nZ As Integer
        Dim fWz As Single

        Dim Hm As Single
        Dim Nw1 As Single, ZX As Single
        Dim gamat As Single

        Dim nWindFlag As Integer


        ' The leading string field is read into s and not printed; reading it keeps the numeric
        ' reads below aligned with the file.
        s = ""
        Input(nFileNum, s)


        ' Every write goes to the control at its current insertion point, so the order of calls is
        ' the order of the report text.
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100.0#, 100.0#, True, False)

            SetDefault(False)
            .InsertLineString("", False)

            ' Here the flag only picks the wording for the support reaction: 9 names a
            ' double-channel beam, any other value the top support beam; both branches read one
            ' value.
            Input(nFileNum, nWindFlag)

            If nWindFlag = 9 Then
                Input(nFileNum, fk) '顶托处最大轴力
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fk, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

            Else
                Input(nFileNum, fk) '顶托处最大轴力
                WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fk, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If

            ' The dead-load base value comes first, then the weight already multiplied by
            ' fDeadL_XiShu, which is printed as fDeadL_XiShu × fjk = fk.
            Input(nFileNum, fjk) '恒载
            Input(nFileNum, fk)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fjk, "###0.000"), False)
            .InsertString("=" & Format(fk, "###0.000") & "kN", False)
            .InsertLineString("", False)


            ' Reaction plus frame load gives N = fjk + gjk = Nw1; the sum is read from the file,
            ' not added here.
            Input(nFileNum, fjk) '顶托处最大轴力
            Input(nFileNum, gjk) '支架上的荷载
            Input(nFileNum, Nw1)


            WriteSpace(16, False)
            .InsertString(" N = " & Format(fjk, "###0.000"), False)
            .InsertString("+" & Format(gjk, "###0.000"), False)
            .InsertString("=" & Format(Nw1, "###0.000") & "kN", False)
            .InsertLineString("", False)


            ' ( 4.2.1 )
            .InsertString("     ", False)
            ' Glyph 5 is also placed before the stability coefficient value in the result line
            ' below, so it stands for that coefficient in both places.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' The radius of gyration is in cm; it is printed ×10 as mm in the slenderness line.
            Input(nFileNum, r) '立杆截面参数
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(r, "###0.00"), False)
            .InsertLineString("", False)

            ' The area is in cm²; the stress line prints it ×100 as mm², with no format applied.
            Input(nFileNum, mjk) '截面积

            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(mjk, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fWz) '截面抵抗矩
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(fWz, "###0.00"), False)
            .InsertLineString("", False)


            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' [f] is read into fk here, but fk is overwritten by the computed stress before the
            ' check, so [f] is only printed.
            Input(nFileNum, fk)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fk, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            '  ( 3.4.3 )

            WriteZWL_U_D("参照《盘扣式规范》2021，由公式计算 ", True, False)
            WriteSpace(16, False)

            ' In WriteZWL_U_D strings, &x& pairs mark subscript text and #x# pairs mark
            ' superscript, as in l&0& and h#2#.
            WriteZWL_U_D("顶部立杆段：l&0& = β&H&γh’+2ka                    (1)", True, False)
            WriteSpace(16, False)

            WriteZWL_U_D("非顶部立杆段：l&0& = β&H&ηh                        (2)", True, False)

            ' βH, γ and η are printed as given; the effective length l0 comes precomputed from the
            ' file.
            Input(nFileNum, bita_H)
            WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(bita_H, "###0.000") & "；", True, False)

            Input(nFileNum, gamat)

            WriteZWL_U_D("     γ—— 架体顶层步距修正系数，取值为" & Format(gamat, "###0.000") & "；", True, False)

            Input(nFileNum, afai)
            WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(afai, "###0.000") & "；", True, False)

            WriteZWL_U_D("     k —— 计算长度折减系数，可取0.6；", True, False)


            Input(nFileNum, l)
            WriteZWL_U_D("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(l, "###0.00") & "m；", True, False)


            ' Nw1 is read again and replaces the earlier sum; this second value is the one used in
            ' the stress line.
            Input(nFileNum, Nw1)
            Input(nFileNum, ZX)
            Input(nFileNum, lamda)
            Input(nFileNum, fi)


            Input(nFileNum, fk)
            WriteS_U_D("l&0&=" & Format(ZX, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' λ is shown as l0 in mm over i in mm, for example ZX = 2.1 m and r = 1.59 cm give
            ' 2100/15.9 ≈ 132.1; lamda itself is read, not computed.
            WriteS_U_D("=" & Format(ZX * 1000, "###0") & "/" & Format(r * 10, "###0.0") & "=" & Format(lamda, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(fi, "###0.000"), False)


            .InsertLineString("", False)

            ' The slenderness limit of 150 is checked here; a failure clears gblnOpt. In every
            ' verdict the WriteW arguments are True,True,False on a pass and False,True,True on a
            ' failure.
            If lamda <= 150 Then
                .InsertString("长细比  λ≤ 150，", False)
                WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString("长细比  λ ＞ 150，", False)
                WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("立杆稳定性验算:", False)
            ' The stress is printed as gfImp_XiShu × N(N)/(φ × A(mm²)); for example 1.00 ×
            ' 20000/(0.386 × 571) ≈ 90.7 N/mm², and fk holds the precomputed result.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Nw1 * 1000, "###0") & "/(" & Format(fi, "###0.000") & "×" & mjk * 100 & ")=" & Format(fk, "###0.000") & "N/mm#2#,", False, False)

            ' The file supplies the verdict: 1 means σ < [f], and any other value is a failure; σ
            ' is not compared with [f] here.
            Input(nFileNum, nWindFlag)
            If nWindFlag = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

            .InsertLineString("", False)

            ' fPoleForceMax keeps a running maximum across calls, so it is only ever raised.
            If fPoleForceMax < Nw1 Then fPoleForceMax = Nw1

            ' When wind is off, the Else branch still reads the same 31 fields in the same order
            ' and with the same types, so that later reads stay aligned; change both branches
            ' together.
            If blnWind = 1 Then

                .InsertLineString("", False)

                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100.0#, 100.0#, True, False)

                SetDefault(False)


                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True, False)
                ' The printed M_W formula uses gfLiveL_XiShu as the live-load factor inside 0.9 ×
                ' γ × Wk·la·h²/10.
                WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)


                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                WriteSpace(16, False)

                ' Wk is printed as the product of the three factors just read, with fk as the
                ' precomputed result.
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(l, "###0.000") & "×", False, False)
                .InsertString(Format(lamda, "###0.000") & "×", False)
                .InsertString(Format(r, "###0.000"), False)
                .InsertString("=" & Format(fk, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' These three reads are h, la and lb in that order; the later reads into the same
                ' names are different quantities.
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                .InsertString("      h —— 立杆的步距，" & Format(l, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertString("      l", False)
                WriteDownNote("a", False)

                .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(lamda, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 立杆横向间距，" & Format(r, "###0.00") & "m；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                ' fMw is the wind moment, and r is the step h, which is printed twice as h²; for
                ' example 0.9 × 1.5 × 0.3 × 0.9 × 1.5 × 1.5/10 ≈ 0.082 kN·m.
                Input(nFileNum, fMw)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)

                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "×", False)
                .InsertString(Format(lamda, "###0.000") & "×", False)
                .InsertString(Format(r, "###0.000") & "×", False)
                .InsertString(Format(r, "###0.000") & "/10=", False)
                .InsertString(Format(fMw, "###0.000") & "kN.m；", False)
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
                WriteZWL_U_D(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", True, False)
                WriteZWL_U_D("              M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

                .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                .InsertLineString("", False)

                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                .InsertLineString("", False)

                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                .InsertLineString("", False)


                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)

                Input(nFileNum, Hm)

                WriteSpace(16, False)
                ' M_Tk is printed in factored form l × lamda × r × (0.5 × lamda + Hm), in which
                ' lamda plays the role of H from the formula above.
                WriteZWL_U_D("M&Tk& = " & Format(l, "###0.000") & "×" & Format(lamda, "###0.0") & "×" & Format(r, "###0.00") & "×(0.5×" & Format(lamda, "###0.0") & "+" & Format(Hm, "###0.00") & ")=" & Format(fk, "###0.000") & "kN.m", True, False)

                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, nZ)
                Input(nFileNum, lamda)

                WriteSpace(16, False)
                ' nZ is the span count n, lamda is M_Tk and l is B; for example n = 4 gives
                ' 6·4/(5·6) = 0.8, and with M_Tk = 10 and B = 8 this gives N_wk = 1.0 kN.
                WriteZWL_U_D("N&wk& = 6×" & Format(nZ, "###0") & "/(" & Format(nZ, "###0") & "+1)/(" & Format(nZ, "###0") & "+2)×(" & Format(lamda, "###0.000") & "/" & Format(l, "###0.00") & ")=" & Format(fk, "###0.000") & "kN", True, False)

                WriteSpace(16, False)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, Nw)

                ' The wind-case axial force is printed as l + fDeadL_XiShu × lamda + gfLiveL_XiShu
                ' × 0.6 × r, with Nw read as the result.
                WriteZWL_U_D("立杆N&w& = " & Format(l, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(lamda, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(r, "###0.000") & "=" & Format(Nw, "###0.000") & "kN", True, False)

                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, mjk)
                Input(nFileNum, fz)
                Input(nFileNum, r)
                Input(nFileNum, fk)

                .InsertLineString("立杆稳定性验算:", False)
                ' Units are converted inline: kN ×1000 to N, kN·m ×10⁶ to N·mm, W in cm³ ×1000 to
                ' mm³; for example 20000/(0.386 × 571) + 82000/5940 ≈ 90.7 + 13.8 = 104.5 N/mm².
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(l * 1000, "###0") & "/(" & Format(lamda, "###0.000") & "×" & mjk * 100 & ")+" & Format(fz * 1000 * 1000, "###0") & "/" & Format(r * 1000, "###0") & ")=" & Format(fk, "###0.000") & "N/mm#2#,", False, False)


                Input(nFileNum, nWindFlag)
                If nWindFlag = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False)
                .InsertLineString("", False)

                ' Here l holds the wind-case axial force read for the stress line, so the running
                ' maximum covers both load cases.
                If fPoleForceMax < l Then fPoleForceMax = l

                SetDefault(False)

            Else
                ' These 31 reads follow the wind branch field for field, so nothing is printed
                ' while the file position stays aligned.
                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, fMw)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, Hm)
                Input(nFileNum, fk)
                Input(nFileNum, l)
                Input(nFileNum, nZ)
                Input(nFileNum, lamda)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, r)
                Input(nFileNum, Nw)
                Input(nFileNum, l)
                Input(nFileNum, lamda)
                Input(nFileNum, mjk)
                Input(nFileNum, fz)
                Input(nFileNum, r)
                Input(nFileNum, fk)
                Input(nFileNum, nWindFlag)
            End If
        End With

    End Sub

    '扣件抗滑移的计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim Rc As Single, i As Integer

        With frmTestMyControl.MyRechTxt1
            ' The first flag chooses the layout: 2 prints the 1.05R form, and 0 means no load
            ' reaches the pole through the bars, so no further fields are read.
            Input(nFileNum, i)

            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            If i = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)

            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, Rc)
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double-fastener capacity is derived as Rc × 12/8; for example 8.00 kN gives
            ' 12.00 kN.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(Rc, "###0.00") & "kN,双扣件取" & Format(Rc * 12.0 / 8, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)

            ' When i is 0 the routine stops before the reaction and verdict reads, so the file
            ' must not contain those two fields in that case.
            If i = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                Input(nFileNum, Rc)
                .InsertString("计算中R取最大支座反力，R=" & Format(Rc, "###0.00") & "kN", False)

                .InsertLineString("", False)

                ' i is reused for the verdict: 1 means a single fastener passes, 2 means a double
                ' fastener is needed and passes, and any other value fails and clears gblnOpt.
                Input(nFileNum, i)
                If i = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf i = 2 Then
                    WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)
            End If
        End With


    End Sub

    '纵向水平杆(小横杆)
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Only fixed text is written; nothing is read from nFileNum, so the file position is left
        ' unchanged.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    '木方计算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim s As String
        Dim fGK_Gan As Single, fGK_JBan As Single, fQ1K As Single

        s = ""
        ' The leading string field is read into s and not printed, which aligns the reads that
        ' follow.
        Input(nFileNum, s)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad receives the same open file between the header read and the three load
            ' values below, so its place in the read sequence is fixed.
            WriteLianLoad(nFileNum, strPath)

            Input(nFileNum, fGK_Gan)
            Input(nFileNum, fGK_JBan)
            Input(nFileNum, fQ1K)

            .InsertString("计算单元内的木方集中力为(" & Format(fGK_Gan, "###0.000") & "+", False)
            .InsertString(Format(fGK_JBan, "###0.000") & ")×", False)
            .InsertString(Format(fQ1K, "###0.000"), False)
            ' This is the one value computed here, (fGK_Gan + fGK_JBan) × fQ1K; for example (0.3 +
            ' 0.5) × 1.2 = 0.96 kN.
            .InsertString("=" & Format((fGK_Gan + fGK_JBan) * fQ1K, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT3("2.次龙骨的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The secondary-joist section continues from the same file position, with type code 4
            ' and the shared importance factor gfImp_XiShu.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End With

    End Sub

End Class
