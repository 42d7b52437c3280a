' Turns a sequential calculation-results file into report text for a disc-buckle formwork support
' design. It covers four things: the pole stability check with and without wind, coupler slip
' resistance, a note on longitudinal tubes, and the timber joist section. Each method reads values
' with Input in a fixed order and writes formatted lines, subscripts, superscripts and formula
' bitmaps into frmTestMyControl.MyRechTxt1. All methods share the load and importance coefficients
' held by the class and clear gblnOpt when a check fails. The reads must follow the order in which
' the file was written, because each Input moves the file position on.
Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK
    '考虑组合系数，恒载为1.35/1.2,活载为1.4/1.2

    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These locals are reused as scratch slots for different quantities as the report goes on,
        ' so a name says little about its current value; only sngI_XJ, sngXJ and sng_W keep one
        ' meaning for the rest of the method.
        Dim sngA As Single, sngB As Single, sngAjH As Single
        Dim sngMk As Single
        Dim sngNWu As Single, sngNW As Single, sngXJ As Single
        Dim lngJxiang As Integer, nHL As Single, sngD As Single, sngI_XJ As Single, sng_W As Single

        Dim strType As String = ""
        ' The span-type string is read only to step past it so the numeric reads that follow line
        ' up.
        Input(nFileNum, strType) ',弯梁边跨非边跨
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            Dim nHJ As Integer
            Input(nFileNum, nHJ)
            ' A code of 9 labels the reaction as coming from a double-channel-steel supporting
            ' beam; any other code uses the top-support-beam label. Both branches read exactly one
            ' value, so the file stays aligned either way.
            If nHJ = 9 Then
                Input(nFileNum, sngNW) 'nNW
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(sngNW, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, sngNW) 'nNW
                WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(sngNW, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If

            '<projectpole>
            '这里顶部立杆段
            Input(nFileNum, sngA) 'nAjG
            ' The self-weight product is read from the file rather than computed here, so the
            ' printed result need not equal the printed fDeadL_XiShu × sngA.
            Input(nFileNum, sngNW) 'nNW
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(sngA, "###0.000"), False)
            .InsertString("=" & Format(sngNW, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The three values are the two force terms and their sum, all precomputed; the line
            ' only shows N = a + b = total.
            Input(nFileNum, sngA) 'nNaT
            Input(nFileNum, sngB) 'nJbw
            Input(nFileNum, sngNWu) 'nNWu
            WriteSpace(16, False)
            .InsertString(" N = " & Format(sngA, "###0.000"), False)
            .InsertString("+" & Format(sngB, "###0.000"), False)
            .InsertString("=" & Format(sngNWu, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '</projectpole>

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' The radius of gyration in cm is kept because the slenderness line converts it to mm
            ' (×10).
            Input(nFileNum, sngI_XJ) '杆件回转半径
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(sngI_XJ, "###0.00"), False)
            .InsertLineString("", False)
            ' The net area in cm² is kept for the no-wind and wind stress lines, which convert it
            ' to mm² with ×100.
            Input(nFileNum, sngXJ) 'nAn
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(sngXJ, "###0.00"), False)
            .InsertLineString("", False)
            ' The section modulus in cm³ is read here but only used if the wind section is
            ' printed.
            Input(nFileNum, sng_W)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(sng_W, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' sngNW now holds the design strength [f] in N/mm², replacing the reaction read
            ' earlier.
            Input(nFileNum, sngNW)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(sngNW, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = h'", False)
            WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            Input(nFileNum, nHL) '计算长度修正系数
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(nHL, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            Input(nFileNum, sngA) '立杆上端伸出顶层横杆中心线至模板支撑点的长度（立杆平台宽度）
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(sngA, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' The order is axial force N (kN), effective length l0 (m), slenderness λ, stability
            ' factor φ, then stress σ; all come from the file.
            Input(nFileNum, sngNW)
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngD)
            Input(nFileNum, sngNWu)
            WriteS_U_D("l&0&=" & Format(sngA, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Slenderness is shown in mm over mm, e.g. l0 = 1.5 m and i = 1.59 cm print as
            ' 1500/15.9 = 94.340. The printed λ itself is the file value.
            WriteS_U_D("=" & Format(sngA * 1000, "###0") & "/" & Format(sngI_XJ * 10, "###0.0") & "=" & Format(sngB, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(sngD, "###0.000"), False)
            .InsertLineString("", False)

            .InsertLineString("立杆稳定性验算:", False)
            ' The expression is σ = γ × N·1000 / (φ × A·100). For example, N = 10 kN, φ = 0.6 and
            ' A = 4.5 cm² give 10000/270 ≈ 37.04 before the factor. sngXJ*100 is concatenated
            ' without Format, so it prints in the default Single text form.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(sngNW * 1000, "###0") & "/(" & Format(sngD, "###0.000") & "×" & sngXJ * 100 & ")=" & Format(sngNWu, "###0.000") & "N/mm#2#,", False, False)

            ' nHJ is reused as the pass flag: 1 means σ is within [f]; any other value prints the
            ' failure text and clears gblnOpt.
            Input(nFileNum, nHJ)
            If nHJ = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False  '设置优化的标志
            End If

            SetDefault(False)
            .InsertLineString("", False)
            ' When wind is off, the Else branch reads the same 31 values in the same order and
            ' types without printing them. This keeps the file positioned for whatever reader runs
            ' next.
            If blnWind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault(False)

                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False)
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

                ' The wind standard value comes first, followed by its three factors μz, μs and
                ' w0.
                Input(nFileNum, sngNW)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(sngA, "###0.000") & "×", False, False)
                .InsertString(Format(sngB, "###0.000") & "×", False)
                .InsertString(Format(sngD, "###0.000"), False)
                .InsertString("=" & Format(sngNW, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' These are the step h, the longitudinal spacing la and the transverse spacing lb,
                ' in metres.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                .InsertString("      h —— 立杆的步距，" & Format(sngA, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(sngB, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 立杆横向间距，" & Format(sngD, "###0.00") & "m；", False)
                .InsertLineString("", False)


                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                ' The moment Mw is read first, then Wk, la and h. h is printed twice because the
                ' formula uses h².
                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)

                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(sngA, "###0.000") & "×", False)
                .InsertString(Format(sngB, "###0.000") & "×", False)
                .InsertString(Format(sngD, "###0.000") & "×", False)
                .InsertString(Format(sngD, "###0.000") & "/10=", False)
                .InsertString(Format(sngNWu, "###0.000") & "kN.m；", False)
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
                .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                .InsertLineString("", False)
                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                .InsertLineString("", False)
                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                .InsertLineString("", False)
                ' These are MTk, then four inputs. The printed form factors as A×B×D×(0.5×B+AjH),
                ' so sngB stands in both places where H appears in the stated formula.
                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                Input(nFileNum, sngAjH)
                WriteSpace(16, False)
                WriteZWL_U_D("M&Tk& = " & Format(sngA, "###0.000") & "×" & Format(sngB, "###0.0") & "×" & Format(sngD, "###0.00") & "×(0.5×" & Format(sngB, "###0.0") & "+" & Format(sngAjH, "###0.00") & ")=" & Format(sngNWu, "###0.000") & "kN.m", True, False)

                ' The read order is Nwk, width B, the integer span count n, then MTk. For example,
                ' n = 4, MTk = 10 and B = 8 give 6×4/(5×6) × 10/8 = 0.8 × 1.25 = 1.0 kN.
                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                ' lngJxiang is read as an Integer because n is a whole number of spans; the
                ' matching discard read in the no-wind branch uses the same variable so the types
                ' line up.
                Input(nFileNum, lngJxiang)
                Input(nFileNum, sngB)
                WriteSpace(16, False)
                WriteZWL_U_D("N&wk& = 6×" & Format(lngJxiang, "###0") & "/(" & Format(lngJxiang, "###0") & "+1)/(" & Format(lngJxiang, "###0") & "+2)×(" & Format(sngB, "###0.000") & "/" & Format(sngA, "###0.00") & ")=" & Format(sngNWu, "###0.000") & "kN", True, False)

                WriteSpace(16, False)
                ' The four values are the dead and live axial parts, the wind axial force and
                ' their factored total Nw. The dead, live and wind coefficients come from class
                ' state and are only displayed.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                Input(nFileNum, sngMk)
                WriteZWL_U_D("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(sngA, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(sngB, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(sngD, "###0.000") & "=" & Format(sngMk, "###0.000") & "kN", True, False)

                ' The order is Nw (kN), φ, A (cm²), Mw (kN·m), W (cm³), then σ. The formula line
                ' converts each to N and mm.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngXJ)
                Input(nFileNum, sngNW)
                Input(nFileNum, sngD)
                Input(nFileNum, sngNWu)
                .InsertLineString("立杆稳定性验算:", False)
                ' σ = γ × (Nw·1000/(φ·A·100) + Mw·10⁶/(W·1000)). For example, Nw = 12, φ = 0.6, A
                ' = 4.5 give 44.44; Mw = 0.1 and W = 4.73 add 21.14, a sum of 65.58 before γ.
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(sngA * 1000, "###0") & "/(" & Format(sngB, "###0.000") & "×" & sngXJ * 100 & ")+" & Format(sngNW * 1000 * 1000, "###0") & "/" & Format(sngD * 1000, "###0") & ")=" & Format(sngNWu, "###0.000") & "N/mm#2#,", False, False)

                ' This is the same pass-flag convention as the no-wind check: 1 passes and
                ' anything else clears gblnOpt.
                Input(nFileNum, nHJ)
                If nHJ = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False  '设置优化的标志
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)
            Else
                Input(nFileNum, sngNW)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)

                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)

                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                Input(nFileNum, sngAjH)
                Input(nFileNum, sngNWu)
                Input(nFileNum, sngA)
                Input(nFileNum, lngJxiang)
                Input(nFileNum, sngB)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                Input(nFileNum, sngMk)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngXJ)
                Input(nFileNum, sngNW)
                Input(nFileNum, sngD)
                Input(nFileNum, sngNWu)

                Input(nFileNum, nHJ)
            End If
        End With
    End Sub

    '构件施工时，用按扣件的抗滑承载力计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' nKJ first holds the single-coupler capacity and is later reused for the reaction R; nKS
        ' is first the load-path code and later the result code.
        Dim nKJ As Single, nKS As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nKS)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            ' A code of 2 shows the 1.05R form of the inequality; 0 and 1 show plain R. A code of
            ' 0 also stops any further reads below.
            If nKS = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, nKJ) '扣件抗滑承载力
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double-coupler capacity is derived as 12/8 = 1.5 times the single value, so 8 kN
            ' prints as 12 kN.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(nKJ, "###0.00") & "kN,双扣件取" & Format(nKJ * 12.0 / 8.0, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)
            ' With code 0, nothing more is read for this section, so the writer must also have
            ' written nothing more for it.
            If nKS = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                Input(nFileNum, nKJ)
                .InsertString("计算中R取最大支座反力，R=" & Format(nKJ, "###0.00") & "kN", False)
                .InsertLineString("", False)

                ' The result code is read as 1 for a single coupler passing and 2 for a switch to
                ' a double coupler that passes. Any other value prints the failure text and clears
                ' gblnOpt.
                Input(nFileNum, nKS)
                If nKS = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nKS = 2 Then
                    WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False  '设置优化的标志
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints only a fixed note and reads nothing, so the file position is unchanged; nFileNum,
    ''' strWork and strPath are accepted but unused here.
    ''' </summary>
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strType As String = ""
        ' The span-type string is consumed only to keep the file aligned for the load section that
        ' follows.
        Input(nFileNum, strType) '边跨非边跨
        Dim sngNL As Single
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)

            Dim sngNW As Single, sng_JuLi As Single

            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad consumes its own share of the file, so the three reads after it depend
            ' on it stopping exactly at the dead-load value.
            WriteLianLoad(nFileNum, strPath) '荷载
            Input(nFileNum, sngNW) 'nNW
            Input(nFileNum, sngNL) 'nNL
            ' These three reads are the dead load, the live load and the span, used in the product
            ' below.
            Input(nFileNum, sng_JuLi) ' 板跨度

            .InsertString("计算单元内的木方集中力为(" & Format(sngNW, "###0.000") & "+", False)
            .InsertString(Format(sngNL, "###0.000") & ")×", False)
            .InsertString(Format(sng_JuLi, "###0.000"), False)
            ' Unlike the pole section, this total is computed here rather than read. For example,
            ' (1.2 + 0.8) × 0.9 = 1.800 kN.
            .InsertString("=" & Format((sngNW + sngNL) * sng_JuLi, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT3("2.次龙骨的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The joist check is delegated to the shared book routine with selector 4. The
            ' importance factor and bln are passed along, and that routine continues reading from
            ' the same file position.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End With
    End Sub

End Class
