' Builds sections of a formwork-support calculation report in the rich-text control
' frmTestMyControl.MyRechTxt1. It reads, in strict sequence, values already stored in the open
' file nFileNum and prints them inside formula text. None of these routines computes a result:
' every number after "=" is a value taken from the file, so the report shows whatever the writer
' stored. Each routine first consumes one leading string, and every later Input call must follow
' the writer's field order exactly, because the file position is the only state passed from one
' routine to the next. A failed check clears the shared flag gblnOpt, while a passing check leaves
' it as it was.
Imports System.Math

Imports TXTextControl
Imports TXTextControl.DocumentServer

Imports Xceed.Document.NET
Imports Xceed.Words.NET
Imports System.Drawing

Imports System.Drawing.Drawing2D

Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK

#Region "Write2方木"
    ''' <summary>
    ''' Prints the load section: three dead-load items and their sum, the live-load total, and the
    ''' factored axial-force formula. Each item reads its operands and then its result before
    ''' printing "a×b×...=result". The reads per item are 2+1, 3+1 and 4+1, then 1 for the sum and
    ''' 4+1 for the live load, and this must match the writer's layout.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim gfDead_N2, gfDead_S2, gfDead_T2, gfDead_Rate As Single
        Dim gfLive_N2, gfLive_S2, gfLive_T2, gfLive_Circs2 As Single
        Dim gfG2, gfQ2 As Single
        ' The leading string is read only to move past it in the file; its text is never used.
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            ' Each numbered heading below is wrapped in a SetBlackBold and SetDefault pair, and
            ' the pair is repeated before every later heading.
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' All three dead-load items reuse gfDead_N2, gfDead_S2, gfDead_T2 and gfG2 as scratch
            ' variables, so each value holds only until the next block reads over it.
            Input(nFileNum, gfDead_N2)
            Input(nFileNum, gfDead_S2)
            Input(nFileNum, gfG2)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            ' The format "###0.000" prints three decimals with no grouping: 0.15 becomes "0.150"
            ' and 20 becomes "20.000". So this line reads " = 0.150×20.000=" followed by the
            ' stored gfG2, not a product computed here.
            .InsertString(" = " & Format(gfDead_N2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_S2, "###0.000"), False)
            .InsertString("=" & Format(gfG2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, gfDead_N2)
            Input(nFileNum, gfDead_S2)
            Input(nFileNum, gfDead_T2)
            Input(nFileNum, gfG2)
            .InsertString("(2)模板的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G2", False)
            .InsertString(" = " & Format(gfDead_N2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_S2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_T2, "###0.000"), False)
            .InsertString("=" & Format(gfG2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, gfDead_N2)
            Input(nFileNum, gfDead_S2)
            Input(nFileNum, gfDead_T2)
            Input(nFileNum, gfDead_Rate)
            Input(nFileNum, gfG2)
            .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " & Format(gfDead_N2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_S2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_T2, "###0.000") & "×", False)
            .InsertString(Format(gfDead_Rate, "###0.000"), False)
            .InsertString("=" & Format(gfG2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The total is read as a value of its own rather than added up from the three item
            ' results, which were each overwritten by the next block.
            Input(nFileNum, gfG2)
            .InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            .InsertString(" = (N", False)
            WriteDownNote("G1", False)
            .InsertString("+N", False)
            WriteDownNote("G2", False)
            .InsertString("+N", False)
            WriteDownNote("G3", False)
            .InsertString(") = " & Format(gfG2, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Reads five values: two addends shown inside the parentheses, two multipliers, then
            ' the stored total gfQ2.
            Input(nFileNum, gfLive_N2)
            Input(nFileNum, gfLive_S2)
            Input(nFileNum, gfLive_T2)
            Input(nFileNum, gfLive_Circs2)
            Input(nFileNum, gfQ2)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = (" & Format(gfLive_N2, "###0.000") & "+", False)
            .InsertString(Format(gfLive_S2, "###0.000") & ")×", False)
            .InsertString(Format(gfLive_T2, "###0.000") & "×", False)
            .InsertString(Format(gfLive_Circs2, "###0.000"), False)
            .InsertString("=" & Format(gfQ2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The coefficients fDeadL_XiShu and fLiveL_XiShu are class fields, not file values, so
            ' this formula reads nothing from the file. They print with two decimals, for example
            ' 1.3 as "1.30".
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Chooses from nTP_Zhi which beam-bottom sections to print and passes the body text to
    ''' ComMB_Fun.WriteBookFunction. That routine gets the same file number, so it keeps reading
    ''' where this one stops, and the order of calls inside a branch is the order of the data in the
    ''' file.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        Dim MyRich = frmTestMyControl.MyRechTxt1
        ' Case 7 prints two numbered sections: Write_MB_ProduceA and selector 3 for the first,
        ' then selector 1 for the second.
        If nTP_Zhi = 7 Then
            SetBlackBold(False)
            MyRich.InsertString("（一）梁底木方计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            MyRich.InsertString("（二）梁底顶托梁计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then '匹配8
            SetBlackBold(False)
            MyRich.InsertString("  梁底龙骨计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)
            MyRich.InsertString("（一）上层龙骨计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            MyRich.InsertString("（二）下层龙骨计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)
            MyRich.InsertString(" 梁底顶托梁计算", False)
            MyRich.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If
    End Sub
    ''' <summary>
    ''' Prints the pole stability check without wind, and then the wind case only when blnWind = 1;
    ''' otherwise it reads the wind-case values and throws them away. Most numbers are read just
    ''' before the sentence that shows them. Several locals (gfDead_B2A2, gfDead_Lh2, gfDead_Lzu2,
    ''' gfWind3, gfLive_Circs1) are reused as holders for unrelated quantities from one block to the
    ''' next.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim gfDead_N1, gfDead_S1, gfDead_T1, gfffi As Single
        Dim gfSteelDeadS, gfSteelPmax, gfSteel3, gfSteelBfi, gfSteel_StableK, gfSteel_StableA As Single
        Dim gfOnePoleWM2, gfOnePoleWPmax3, gfOnePoleWM3 As Single
        Dim gfWind3, gfDead_B2A2, gfDead_Lh2, gfDead_Lzu2 As Single
        Dim gfPolediff, gfLive_Circs1, gfPolemax, gfPoleW_W As Single
        Dim nSpan, nResult As Integer
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula image path is joined directly as strPath & "BMP\...", so strPath must
            ' already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            ' This value is printed as N. It is read again further down, and that second value is
            ' the one used in the σ line.
            Input(nFileNum, gfOnePoleWPmax3)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(gfOnePoleWPmax3, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' The section radius i is kept in gfSteel_StableK and is used again in the slenderness
            ' line, converted to millimetres.
            Input(nFileNum, gfSteel_StableK)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(gfSteel_StableK, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, gfSteel_StableA)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(gfSteel_StableA, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, gfPoleW_W)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；" & "W = " & Format(gfPoleW_W, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)

            .InsertLineString("", False)
            ' The design strength [f] is only printed here. The later σ checks do not compare
            ' against it; they take their verdict from the file.
            Input(nFileNum, gfSteelPmax)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(gfSteelPmax, "###0.00") & "N/mm", False)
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
            .InsertString(" = h", False)
            WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            ' η prints with three decimals; k is fixed text (0.7) with no value read for it.
            Input(nFileNum, gfSteel3)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(gfSteel3, "###0.000") & "；", False)

            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            Input(nFileNum, gfffi)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(gfffi, "###0.00") & "m；", False)
            .InsertLineString("", False) 'a——立杆上端伸出顶层横杆中心线至模板支撑点的长度，
            ' Reads five values in a row. They are N again, l0 in metres, the slenderness λ, the
            ' coefficient shown after the same InsertLaDing symbol used above for the stability
            ' coefficient, and σ.
            Input(nFileNum, gfOnePoleWPmax3)
            Input(nFileNum, gfDead_B2A2)
            Input(nFileNum, gfSteelBfi)
            Input(nFileNum, gfSteelDeadS)
            Input(nFileNum, gfPolemax)
            ' WriteS_U_D takes text with &…& and #…# markers, which the same helper handles in the
            ' σ lines below.
            WriteS_U_D("l&0&=" & Format(gfDead_B2A2, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' λ is shown as l0 in millimetres over i in millimetres. For example, l0 = 1.800 m and
            ' i = 1.60 cm print "1800/16.0=", followed by the stored gfSteelBfi (112.500 if the
            ' writer used the same formula).
            WriteS_U_D("=" & Format(gfDead_B2A2 * 1000, "###0") & "/" & Format(gfSteel_StableK * 10, "###0.0") & "=" & Format(gfSteelBfi, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(gfSteelDeadS, "###0.000"), False)
            .InsertLineString("", False)

            ' The slenderness verdict is decided here from the stored λ against the limit 150, and
            ' a value exactly equal to 150 passes. A failure clears gblnOpt, but the rest of the
            ' report is still written.
            If gfSteelBfi <= 150 Then
                .InsertString("长细比  λ≤ 150，", False)
                WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString("长细比  λ ＞ 150，", False)
                WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("立杆稳定性验算:", False)

            ' σ is shown as the importance factor × N in newtons / (coefficient × A in mm²). For
            ' example, N = 10 kN and A = 4.24 cm² print as 10000 and 424, then the stored
            ' gfPolemax follows.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(gfOnePoleWPmax3 * 1000, "###0") & "/(" & Format(gfSteelDeadS, "###0.000") & "×" & gfSteel_StableA * 100 & ")=" & Format(gfPolemax, "###0.000") & "N/mm#2#,", False, False)

            ' σ is not compared in this routine; the pass or fail flag comes from the file, and
            ' only 1 counts as passing.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)


            ' blnWind is a class field. Only the value 1 selects the wind section; every other
            ' value goes to the branch that skips the values.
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
                ' The Wk result is read first, then its three factors, which print after "=" in
                ' the order they were read.
                Input(nFileNum, gfOnePoleWM3)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)
                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(gfDead_B2A2, "###0.000") & "×", False, False)
                .InsertString(Format(gfDead_Lh2, "###0.000") & "×", False)
                .InsertString(Format(gfDead_Lzu2, "###0.000"), False)
                .InsertString("=" & Format(gfOnePoleWM3, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)

                .InsertLineString("", False)
                ' These three reads overwrite the Wk factors with the step h and the two pole
                ' spacings la and lb.
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)
                .InsertString("      h —— 立杆的步距，" & Format(gfDead_B2A2, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(gfDead_Lh2, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 立杆横向间距，" & Format(gfDead_Lzu2, "###0.00") & "m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                ' The result is read first again. Of the three factors that follow, the last is
                ' printed twice, which matches the squared factor in the formula printed above.
                Input(nFileNum, gfWind3)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(gfDead_B2A2, "###0.000") & "×", False)
                .InsertString(Format(gfDead_Lh2, "###0.000") & "×", False)
                .InsertString(Format(gfDead_Lzu2, "###0.000") & "×", False)
                .InsertString(Format(gfDead_Lzu2, "###0.000") & "/10=", False)
                .InsertString(Format(gfWind3, "###0.000") & "kN.m；", False)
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
                ' Reads five values with the result first. They print as a×b×c×(0.5×b+gfPolediff),
                ' where the second value appears twice.
                Input(nFileNum, gfWind3)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfPolediff)  'Hm
                WriteSpace(16, False)
                WriteZWL_U_D("M&Tk& = " & Format(gfDead_B2A2, "###0.000") & "×" & Format(gfDead_Lh2, "###0.0") & "×" & Format(gfLive_Circs1, "###0.00") & "×(0.5×" & Format(gfDead_Lh2, "###0.0") & "+" & Format(gfPolediff, "###0.00") & ")=" & Format(gfWind3, "###0.000") & "kN.m", True, False)

                ' nSpan is read as an Integer. With n = 4 the factor prints as 6×4/(4+1)/(4+2),
                ' which is 0.8, and then MTk/B follows. For example, MTk = 10 and B = 8 give
                ' 0.8×10/8 = 1.000 if the stored result was computed the same way.
                Input(nFileNum, gfWind3)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, nSpan)
                Input(nFileNum, gfDead_Lh2)
                WriteSpace(16, False)
                WriteZWL_U_D("N&wk& = 6×" & Format(nSpan, "###0") & "/(" & Format(nSpan, "###0") & "+1)/(" & Format(nSpan, "###0") & "+2)×(" & Format(gfDead_Lh2, "###0.000") & "/" & Format(gfDead_B2A2, "###0.00") & ")=" & Format(gfWind3, "###0.000") & "kN", True, False)
                WriteSpace(16, False)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfOnePoleWM2)
                ' The axial force with wind combines the class coefficients fDeadL_XiShu,
                ' fLiveL_XiShu and gfLiveL_XiShu with three stored values, then prints the stored
                ' result gfOnePoleWM2.
                WriteZWL_U_D("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(gfDead_B2A2, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(gfDead_Lh2, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(gfLive_Circs1, "###0.000") & "=" & Format(gfOnePoleWM2, "###0.000") & "kN", True, False)

                ' gfSteel_StableA is read again here, replacing the area printed in the no-wind
                ' section.
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfSteel_StableA)
                Input(nFileNum, gfWind3)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfPolemax)
                .InsertLineString("立杆稳定性验算:", False)
                ' Units are converted for display: the moment in kN·m is multiplied by 10^6 to
                ' give N·mm, and W in cm³ by 1000 to give mm³. For example, M = 0.2 and W = 4.49
                ' print "200000/4490".
                WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(gfDead_B2A2 * 1000, "###0") & "/(" & Format(gfDead_Lh2, "###0.000") & "×" & gfSteel_StableA * 100 & ")+" & Format(gfWind3 * 1000 * 1000, "###0") & "/" & Format(gfLive_Circs1 * 1000, "###0") & ")=" & Format(gfPolemax, "###0.000") & "N/mm#2#,", False, False)

                ' As in the no-wind case, only a stored 1 prints the passing text; any other value
                ' clears gblnOpt.
                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)
            Else '两个都读且不写

                ' This branch consumes 31 values, the same count as the wind branch
                ' (4+3+4+5+4+4+6+1). Its Integer reads fall at positions 19 and 31, matching nSpan
                ' and nResult there. Because of this, the file position after the routine is the
                ' same whichever branch ran. Any read added, removed or moved in one branch needs
                ' the same change in the other.
                Input(nFileNum, gfSteel_StableK)
                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)
                Input(nFileNum, gfffi)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfDead_Lzu2)
                Input(nFileNum, gfWind3)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfDead_N1)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, nSpan)
                Input(nFileNum, gfDead_S1)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfDead_T1)

                Input(nFileNum, gfDead_B2A2)
                Input(nFileNum, gfDead_Lh2)
                Input(nFileNum, gfSteel_StableA)

                Input(nFileNum, gfWind3)
                Input(nFileNum, gfLive_Circs1)
                Input(nFileNum, gfPolemax)
                ' The last read is the Integer flag, which matches nResult at the end of the wind
                ' branch.
                Input(nFileNum, nResult)

            End If
        End With
    End Sub
#End Region
End Class
