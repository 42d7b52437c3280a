' Turns precomputed values, read one after another from an open file by number, into a formatted
' calculation report written into the rich text control frmTestMyControl.MyRechTxt1. The pole
' stability routine prints the axial force breakdown, the section properties, the effective length
' and the stability stress check, then either prints the wind load check or reads past its values.
' The fastener routine prints the anti-slip check, and the slab routine prints the load and
' secondary joist sections. Almost every number shown is read, not computed, so the order and
' types of the Input calls must match the order in which the file was written. A failed check
' clears the shared flag gblnOpt.
Imports System.Math
Imports DevExpress.XtraEditors.Filtering.Templates
Imports Xceed.Words.NET
Imports UniteText
Imports DevExpress.Charts.Model
Imports SGJSNet.SGJSEng
Imports WCFNet

Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

    '写立杆稳定性计算
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The leading name string is read only to move the file position forward; it never appears
        ' in the report.
        Dim strName As String = ""
        Input(nFileNum, strName)
        With frmTestMyControl.MyRechTxt1
            Dim fGL As Single
            ' These Single variables are reused as scratch holders: the same variable is read
            ' again and again for different quantities, so each value is meaningful only until the
            ' next Input into it.
            Dim fAi As Single, fW As Single, fF As Single, fA As Single                  '计算中用值 
            Dim fG1k As Single               '计算参数 
            Dim fNQ As Single
            Dim fN_xz, fN_dwz, fM_w, fN_wt As Single
            Dim nN As Integer
            Dim nDouCao As Integer

            .InsertLineString("不考虑风荷载时，立杆的稳定性计算公式", False)
            WriteSpace(16, False)
            ' The image path is built by plain concatenation, so strPath must already end with a
            ' path separator for the BMP folder to be found.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100, True, False)


            SetDefault(False)
            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)
            ' A code read from the file chooses the wording of the first force term: 9 and 10 name
            ' a double channel steel support beam reaction, any other value a top support beam
            ' force. Each branch then reads exactly one Single, so the file position is the same
            ' whichever wording is chosen.
            Input(nFileNum, nDouCao)
            If nDouCao = 9 Then
                Dim fNu_DouCao As Single
                Input(nFileNum, fNu_DouCao)
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fNu_DouCao, "###0.000") + "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            ElseIf nDouCao = 10 Then
                Dim fNu_DouCao As Single
                Input(nFileNum, fNu_DouCao)
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fNu_DouCao, "###0.000") + "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            Else
                Dim fNu_DouCao As Single
                Input(nFileNum, fNu_DouCao)
                WriteSpace(16, False)
                .InsertString("顶托梁的最大支座力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fNu_DouCao, "###0.000") + "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
            End If

            ' This first fG1k is printed below as the self-weight multiplied by the dead load
            ' factor, and is then overwritten with the first term of the total.
            Input(nFileNum, fG1k) '脚手架钢管的自重(kN) 


            Input(nFileNum, fN_xz)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            ' fDeadL_XiShu is a field set elsewhere; it is only printed here, and the product
            ' fN_xz is the finished value already stored in the file.
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fG1k, "###0.000"), False)
            .InsertString("=" + Format(fN_xz, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' fG1k is reused for the first addend of the total axial force; fNQ and fN_dwz are the
            ' second addend and the sum, all read as finished values.
            Input(nFileNum, fG1k)
            Input(nFileNum, fNQ)
            Input(nFileNum, fN_dwz)
            WriteSpace(16, False)
            .InsertString("N = " + Format(fG1k, "###0.000"), False)
            .InsertString("+" + Format(fNQ, "###0.000"), False)
            .InsertString("=" + Format(fN_dwz, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)


            '————计算立杆的截面回转半径(cm)；
            'A1 —— 立杆净截面面积(cm2)；
            'W —— 立杆净截面抵抗矩(cm3)；
            'Mw —— 计算立杆段由风荷载设计值产生的弯矩（kN.m）。

            Dim fi As Single, fA1 As Single, fW1 As Single
            ' The radius of gyration is read in cm and kept, because it is later multiplied by 10
            ' to show it in mm in the slenderness ratio.
            Input(nFileNum, fi)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fi, "###0.00"), False)

            .InsertLineString("", False)

            ' The net area is read in cm² and kept for the stress lines, where it is multiplied by
            ' 100 to give mm².
            Input(nFileNum, fA1)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " + Format(fA1, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fW1)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " + Format(fW1, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            Input(nFileNum, fF)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + Format(fF, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            '顶部立杆段：l0 = h'+2ka (1)
            '非顶部立杆段：l0 = ηh     (2) 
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

            Dim fu As Single
            ' fu holds η only for this line; it is overwritten before it is used again.
            Input(nFileNum, fu)
            .InsertString("     η—— 计算长度修正系数，取值为" + Format(fu, "###0.000") + "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            Input(nFileNum, fA)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(fA, "###0.00") + "m；", False)
            .InsertLineString("", False)


            ' This axial force in kN belongs to the no-wind stress line; it is read here, before
            ' the effective length figures, because that is where it sits in the file.
            Input(nFileNum, fN_wt)

            ' fA, fu, fAi and fGL are now reused for the effective length in m, the slenderness,
            ' the stability factor and the resulting stress.
            Input(nFileNum, fA)
            Input(nFileNum, fu)
            Input(nFileNum, fAi)
            Input(nFileNum, fGL)
            WriteS_U_D("l&0&=" + Format(fA, "###0.000") + "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Scaling l0 by 1000 (m to mm) and i by 10 (cm to mm) shows the ratio in one unit: l0
            ' = 1.500 m and i = 1.59 cm print as 1500/15.9, while the slenderness itself is read
            ' from the file.
            WriteS_U_D("=" + Format(fA * 1000, "###0") + "/" + Format(fi * 10, "###0.0") + "=" + Format(fu, "###0.000") + ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" + Format(fAi, "###0.000"), False)

            .InsertLineString("", False)

            .InsertLineString("立杆稳定性验算:", False)
            ' The stress is printed as factor × N/(φ × A), with N turned from kN to N and A from
            ' cm² to mm², so 20 kN and 4.50 cm² appear as 20000 and 450; the σ shown is fGL from
            ' the file, not recomputed.
            WriteS_U_D("     σ=" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fN_wt * 1000, "###0") + "/(" + Format(fAi, "###0.000") + "×" + CStr(fA1 * 100) + ")=" + Format(fGL, "###0.000") + "N/mm#2#,", True, False)
            ' nDouCao is reused as the pass flag. Only 1 counts as satisfied; any other value
            ' prints the failure text and clears gblnOpt, which this code never sets back to True.
            Input(nFileNum, nDouCao)

            If nDouCao = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)


                gblnOpt = False
            End If

            SetDefault(False)

            .InsertLineString("", False)
            ' Only blnWind = 1 prints the wind check. Any other value takes the Else branch, which
            ' reads the same 31 values in the same order and types without printing, so the file
            ' ends at the same position either way.
            If blnWind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                '写现算弯矩
                .InsertString("                 M", False)
                WriteDownNote("W", False)
                .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6W", False)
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
                ' fW is the wind load standard value; it is printed after its three factors, which
                ' are held in fA, fu and fAi.
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fu)
                Input(nFileNum, fAi)
                WriteSpace(16, False)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " + Format(fA, "###0.000") + "×", False, False)
                .InsertString(Format(fu, "###0.000") + "×", False)
                .InsertString(Format(fAi, "###0.000"), False)
                .InsertString("=" + Format(fW, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' These are the step h, the longitudinal spacing la and the transverse spacing lb,
                ' in m, used only in the description lines.
                Input(nFileNum, fu)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                .InsertString("      h —— 立杆的步距，" + Format(fu, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" + Format(fA, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("b", False)
                .InsertString(" —— 立杆横向间距，" + Format(fAi, "###0.00") + "m；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                ' fM_w holds the wind moment result from the file; the printed factors come from
                ' the next three values.
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(fu, "###0.000") + "×", False)
                .InsertString(Format(fA, "###0.000") + "×", False)
                .InsertString(Format(fAi, "###0.000") + "×", False)
                .InsertString(Format(fAi, "###0.000") + "/10=", False)
                .InsertString(Format(fM_w, "###0.000") + "kN.m；", False)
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

                ' The overturning moment is printed as fu × fAi × fA × (0.5 × fAi + fW), with the
                ' result fM_w taken from the file.
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, fAi)
                Input(nFileNum, fA)
                Input(nFileNum, fW)


                WriteSpace(16, False)
                WriteZWL_U_D("M&Tk& = " + Format(fu, "###0.000") + "×" + Format(fAi, "###0.0") + "×" + Format(fA, "###0.00") + "×(0.5×" + Format(fAi, "###0.0") + "+" + Format(fW, "###0.00") + ")=" + Format(fM_w, "###0.000") + "kN.m", True, False)
                ' fM_w now holds the wind axial force and nN the span count. For nN = 4 the
                ' printed coefficient 6×4/(4+1)/(4+2) is 0.8, which multiplies the ratio fAi/fu.
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, nN)
                Input(nFileNum, fAi)
                WriteSpace(16, False)
                WriteZWL_U_D("N&wk& = 6×" + Format(nN, "###0") + "/(" + Format(nN, "###0") + "+1)/(" + Format(nN, "###0") + "+2)×(" + Format(fAi, "###0.000") + "/" + Format(fu, "###0.00") + ")=" + Format(fM_w, "###0.000") + "kN", True, False)

                WriteSpace(16, False)
                ' The pole axial force with wind, fN_xz, is read after its three terms; the last
                ' two terms are printed with the fields fDeadL_XiShu and gfLiveL_XiShu as factors.
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                Input(nFileNum, fN_xz)
                WriteZWL_U_D("立杆N&w& = " + Format(fW, "###0.000") + "+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fA, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(fAi, "###0.000") + "=" + Format(fN_xz, "###0.000") + "kN", True, False)

                ' These inputs feed the combined stress line: the axial force in kN, the value
                ' printed where φ stood in the no-wind line, the area in cm², the moment in kN·m,
                ' the divisor, and finally the resulting stress fF.
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fA1)
                Input(nFileNum, fM_w)

                Input(nFileNum, fN_wt)
                Input(nFileNum, fF)
                .InsertLineString("立杆稳定性验算:", False)
                ' The moment is scaled by 1000 × 1000 (kN·m to N·mm) and the divisor by 1000, so
                ' 0.150 kN·m prints as 150000; these products appear only in the printed text.
                WriteS_U_D("     σ=" + Format(gfImp_XiShu, "###0.00") + "×(" + Format(fW * 1000, "###0") + "/(" + Format(fA, "###0.000") + "×" + CStr(fA1 * 100) + ")+" + Format(fM_w * 1000 * 1000, "###0") + "/" + Format(fN_wt * 1000, "###0") + ")=" + Format(fF, "###0.000") + "N/mm#2#,", True, False)

                ' A second pass flag closes the wind block and follows the same rule: 1 passes,
                ' and anything else fails and clears gblnOpt.
                Input(nFileNum, nDouCao)

                If nDouCao = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If



                SetDefault(False)

                .InsertLineString("", False)


                SetDefault(False)
            Else
                ' These reads discard the wind block values. The sequence matches the printing
                ' branch read for read, including the Integer reads into nN and nDouCao, so adding
                ' or removing an Input in one branch must be mirrored in the other.
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fu)
                Input(nFileNum, fAi)
                Input(nFileNum, fu)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, fAi)
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                Input(nFileNum, fM_w)
                Input(nFileNum, fu)
                Input(nFileNum, nN)
                Input(nFileNum, fAi)
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fAi)
                Input(nFileNum, fN_xz)
                Input(nFileNum, fW)
                Input(nFileNum, fA)
                Input(nFileNum, fA1)
                Input(nFileNum, fM_w)
                Input(nFileNum, fN_wt)
                Input(nFileNum, fF)
                Input(nFileNum, nDouCao)
            End If
        End With
    End Sub
    '单扣件抗滑承载力设计计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            Dim fRDc As Single '抗滑承载力设计值
            ' nKF is read first and used twice: here it chooses whether the left side carries the
            ' 1.05 factor (only for 2), and later 0 means no force reaches the pole.
            Dim nKF As Integer
            Input(nFileNum, nKF)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            If nKF = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            Call WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fRDc)
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double fastener capacity is derived here as fRDc × 12/8, so a single fastener
            ' value of 8.00 kN prints 12.00 kN.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" + Format(fRDc, "###0.00") + "kN,双扣件取" + Format(fRDc * 12.0 / 8, "###0.00") + "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)

            ' With nKF = 0 only this sentence is written and neither the reaction nor the result
            ' code is read, so the file must carry neither in that case.
            If nKF = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                ' fRDc is reused for the maximum support reaction R.
                Input(nFileNum, fRDc)
                .InsertString( _
                    "计算中R取最大支座反力，R=" + Format(fRDc, "###0.00") + "kN", False)


                .InsertLineString("", False)
                ' nKF is read again as the result code: 1 means the single fastener passes, 2
                ' means the double fastener passes, and any other value fails and clears gblnOpt.
                Input(nFileNum, nKF)
                If nKF = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nKF = 2 Then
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

    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Only a fixed note is written here; none of the parameters are used and nothing is read
        ' from the file, so calling this does not move the file position.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With

    End Sub


    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' As in the pole routine, the leading name string is read and not shown.
        Dim strName As String = ""
        Input(nFileNum, strName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' WriteLianLoad receives the same file number before fgk, fqk and fLian are read, so
            ' those three are taken from wherever the file stands once it returns.
            WriteLianLoad(nFileNum, strPath)
            Dim fLian As Single
            Dim fgk, fqk As Single

            Input(nFileNum, fgk)
            Input(nFileNum, fqk)

            Input(nFileNum, fLian)
            .InsertString("计算单元内的木方集中力为(" + Format(fgk, "###0.000") + "+", False)
            .InsertString(Format(fqk, "###0.000") + ")×", False)
            .InsertString(Format(fLian, "###0.000"), False)
            ' This total is computed here rather than read: (fgk + fqk) × fLian, e.g. (1.200 +
            ' 0.800) × 0.300 = 0.600 kN.
            .InsertString("=" + Format((fqk + fgk) * fLian, "###0.000") + "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT3("2.次龙骨的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The second section is handed to ComMB_Fun.WriteBookFunction with selector 4, the
            ' same file number, strWork, strPath, gfImp_XiShu and bln.
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)   '均布荷载打印说明


        End With
    End Sub
End Class
