' These routines turn one section of a sequential results file into formatted text in the shared
' rich text control frmTestMyControl.MyRechTxt1. They cover pole stability without wind and, when
' blnWind is 1, with wind, then fastener slip resistance, a fixed note for the longitudinal tubes,
' and the wood-member load. Each one reads its values with Input in a fixed order and prints
' numbers that were already computed, so the order of reads must match the writer of the file
' exactly. Any failed check clears the shared gblnOpt flag, and the pole routine raises the shared
' running maximum fPoleForceMax.
Imports System.Data.SQLite
Imports VBPrg_FunLib
Imports SGJScheck

Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK

    '扣件式


    Private Sub WritePoleStability_2021(nFileNum As Integer, nType As Long, strPath As String)

        ' Receives the section tag string that comes ahead of the numeric pole results.
        Dim strValue As String = ""

        Dim nNum As Integer

        ' These single-precision locals are reused for several quantities in turn, so each one
        ' only means what was most recently read into it.
        Dim fA As Single
        Dim fLoad As Single
        Dim fLoad2 As Single
        Dim fB As Single
        Dim FImp As Single
        Dim fLen As Single
        Dim fA0 As Single
        Dim fR As Single
        Dim fArea As Single
        Dim iFlage As Integer
        Dim fBeta_H As Single 
        Dim fGama As Single

        Dim MyRechTxt As MyRechTxt2

        ' Reading the tag moves the file past it, so the numeric reads that follow start at the
        ' first pole value.
        Input(nFileNum, strValue)
        If 0 And (strValue <> "Pole_Result:") Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If

        ' Every write goes to the form's shared control, and this local only refers to it.
        MyRechTxt = frmTestMyControl.MyRechTxt1


        MyRechTxt.InsertLineString("不考虑风荷载时，立杆的稳定性计算公式", False)
        WriteSpace(16, False)
        ' The formula picture is loaded from the BMP folder under strPath.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)

        MyRechTxt.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
        MyRechTxt.InsertLineString("", False)
        '托梁                               
        Input(nFileNum, iFlage)
        ' The flag read just above picks the label for the beam reaction. 9 and 10 are the
        ' channel-steel cases, and any other value gets the top-beam wording. Every branch reads
        ' exactly one value, so the stream stays aligned whichever label is printed.
        If iFlage = 9 Then  '双槽钢
            Input(nFileNum, fLoad)
            WriteSpace(16, False)
            MyRechTxt.InsertString("双槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            MyRechTxt.InsertString("=" & Format(fLoad, "###0.000") & "kN (已经包括组合系数)", False)
            MyRechTxt.InsertLineString("", False)
        ElseIf iFlage = 10 Then  '单槽钢
            Input(nFileNum, fLoad)
            WriteSpace(16, False)
            MyRechTxt.InsertString("单槽钢托梁的最大支座反力 N", False)
            WriteDownNote("1", False)
            MyRechTxt.InsertString("=" & Format(fLoad, "###0.000") & "kN (已经包括组合系数)", False)
            MyRechTxt.InsertLineString("", False)
        Else
            Input(nFileNum, fLoad)
            WriteSpace(16, False)
            MyRechTxt.InsertString("顶托梁的最大支座力 N", False)
            WriteDownNote("1", False)
            MyRechTxt.InsertString("=" & Format(fLoad, "###0.000") & "kN (已经包括组合系数)", False)
            MyRechTxt.InsertLineString("", False)
        End If

        ' fA is the quantity multiplied by fDeadL_XiShu, and fLoad is the product already stored
        ' in the file. The product is printed, not recomputed.
        Input(nFileNum, fA)
        Input(nFileNum, fLoad)
        WriteSpace(16, False)
        MyRechTxt.InsertString("脚手架钢管的自重 N", False)
        WriteDownNote("2", False)
        MyRechTxt.InsertString(" = ", False)
        MyRechTxt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        MyRechTxt.InsertString("" & Format(fA, "###0.000"), False)
        MyRechTxt.InsertString("=" & Format(fLoad, "###0.000") & "kN", False)
        MyRechTxt.InsertLineString("", False)

        ' The total axial force N is printed as fA + fB, with the sum FImp taken from the file.
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, FImp)
        WriteSpace(16, False)
        MyRechTxt.InsertString("N = " & Format(fA, "###0.000"), False)
        MyRechTxt.InsertString("+" & Format(fB, "###0.000"), False)
        MyRechTxt.InsertString("=" & Format(FImp, "###0.000") & "kN", False)
        MyRechTxt.InsertLineString("", False)

        MyRechTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyRechTxt.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MyRechTxt.InsertString("/i 查表得到；", False)
        MyRechTxt.InsertLineString("", False)

        ' fR is the radius of gyration in cm. It stays in use below, where it is converted to mm
        ' for the slenderness line.
        Input(nFileNum, fR)
        MyRechTxt.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fR, "###0.00"), False)
        MyRechTxt.InsertLineString("", False)

        ' fArea is in cm². It must survive until the stress expression below, so nothing reads
        ' into it in between.
        Input(nFileNum, fArea)
        MyRechTxt.InsertString("      A", False)
        MyRechTxt.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        MyRechTxt.InsertString(")； A", False)
        MyRechTxt.InsertString(" = " & Format(fArea, "###0.00"), False)
        MyRechTxt.InsertLineString("", False)

        ' fBeta_H briefly holds the section modulus W for printing only. The height factor
        ' overwrites it further down.
        Input(nFileNum, fBeta_H)
        MyRechTxt.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        MyRechTxt.InsertString(")；W = " & Format(fBeta_H, "###0.00"), False)
        MyRechTxt.InsertLineString("", False)

        MyRechTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        MyRechTxt.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt.InsertString(")；", False)
        MyRechTxt.InsertLineString("", False)

        ' fLoad briefly holds the design strength [f].
        Input(nFileNum, fLoad)
        MyRechTxt.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        MyRechTxt.InsertString("[f] = " & Format(fLoad, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt.InsertString("；", False)
        MyRechTxt.InsertLineString("", False)

        MyRechTxt.InsertString("      l", False)
        WriteDownNote("0", False)
        MyRechTxt.InsertString(" —— 计算长度 (m)；", False)
        MyRechTxt.InsertLineString("", False)
        
        ' The &…& and #…# markers in these strings are handed to WriteZWL_U_D for its own
        ' formatting of the effective-length formulas.
        WriteZWL_U_D("参照《盘扣式规范》2021，由公式计算 ", True, False)
        WriteSpace(16, False)
        WriteZWL_U_D("顶部立杆段：l&0& = β&H&γh’+2ka                    (1)", True, False)
        WriteSpace(16, False)
        WriteZWL_U_D("非顶部立杆段：l&0& = β&H&ηh                        (2)", True, False)

        ' The three coefficients βH, γ and η are read in that order, and η lands in fA0.
        Input(nFileNum, fBeta_H)
        WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(fBeta_H, "###0.000") & "；", True, False)

        Input(nFileNum, fGama)
        WriteZWL_U_D("     γ—— 架体顶层步距修正系数，取值为" & Format(fGama, "###0.000") & "；", True, False)

        Input(nFileNum, fA0)
        WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(fA0, "###0.000") & "；", True, False)
        WriteZWL_U_D("     k —— 计算长度折减系数，可取0.6；", True, False)

        Input(nFileNum, fA)
        WriteZWL_U_D("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fA, "###0.00") & "m；", True, False)
        ' Five values follow: the axial force FImp in kN, the effective length fA in m, the
        ' slenderness fB, the stability coefficient fA0 and the stress fLoad.
        Input(nFileNum, FImp)  ' 立杆的计算长度系数
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fA0)
        Input(nFileNum, fLoad)
        WriteS_U_D("l&0&=" & Format(fA, "###0.000") & "m；", False, False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        ' The ratio is shown in consistent mm units: l0 in m times 1000 and i in cm times 10. For
        ' example, 1.800 m and 1.59 cm print as "1800/15.9". The result fB is the file's value.
        WriteS_U_D("=" & Format(fA * 1000, "###0") & "/" & Format(fR * 10, "###0.0") & "=" & Format(fB, "###0.000") & ",    ", False, False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyRechTxt.InsertString("=" & Format(fA0, "###0.000"), False)
        MyRechTxt.InsertLineString("", False)

        ' The limit of 150 passes inclusively. A failure clears the global gblnOpt as well as
        ' printing the warning.
        If fB <= 150 Then
            MyRechTxt.InsertString("长细比  λ≤ 150，", False)
            WriteW("长细比验算满足要求!", True, True, False)
        Else
            MyRechTxt.InsertString("长细比  λ ＞ 150，", False)
            WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        MyRechTxt.InsertLineString("立杆稳定性验算:", False)
        ' The stress line converts kN to N (FImp×1000) and cm² to mm² (fArea×100). fArea×100 is
        ' joined without a format string, so it prints in default number form.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(FImp * 1000, "###0") & _
                   "/(" & Format(fA0, "###0.000") & "×" & fArea * 100 & ")=" & Format(fLoad, "###0.000") & "N/mm#2#,", True, False)
        ' The pass or fail result comes from the file as a flag, where 1 means pass. No comparison
        ' is made here.
        Input(nFileNum, iFlage)
        If iFlage = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)
        MyRechTxt.InsertLineString("", False)
        '立杆最大轴力
        If fPoleForceMax < FImp Then
            ' fPoleForceMax is a class-level running maximum of the pole axial force across calls.
            ' It is only raised here.
            fPoleForceMax = FImp
        End If


        ' The wind branch and the else branch both consume the same 31 values, so the file
        ' position after this block does not depend on blnWind.
        If blnWind = 1 Then

            MyRechTxt.InsertLineString("", False)
            MyRechTxt.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            MyRechTxt.InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)

            WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True, False)
            WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)
            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)

            ' Wk is read first, followed by the three factors printed as its product.
            Input(nFileNum, fLoad2)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)

            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fA, "###0.000") & "×", False, False)
            MyRechTxt.InsertString(Format(fB, "###0.000") & "×", False)
            MyRechTxt.InsertString(Format(fA0, "###0.000"), False)
            MyRechTxt.InsertString("=" & Format(fLoad2, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt.InsertLineString("", False)

            ' The step h, the longitudinal spacing la and the transverse spacing lb, in that
            ' order.
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            MyRechTxt.InsertString("      h —— 立杆的步距，" & Format(fA, "###0.00") & "m；", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("      l", False)
            WriteDownNote("a", False)
            MyRechTxt.InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fB, "###0.00") & "m；", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("      l", False)
            WriteDownNote("b", False)
            MyRechTxt.InsertString(" —— 立杆横向间距，" & Format(fA0, "###0.00") & "m；", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("      N", False)
            WriteDownNote("w", False)
            MyRechTxt.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            MyRechTxt.InsertLineString("", False)

            ' Mw is read first, then three factors. The last factor is printed twice to form the
            ' squared term in the Wk·la·h²/10 expression.
            Input(nFileNum, fR)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            MyRechTxt.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            MyRechTxt.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fA, "###0.000") & "×", False)
            MyRechTxt.InsertString(Format(fB, "###0.000") & "×", False)
            MyRechTxt.InsertString(Format(fA0, "###0.000") & "×", False)
            MyRechTxt.InsertString(Format(fA0, "###0.000") & "/10=", False)
            MyRechTxt.InsertString(Format(fR, "###0.000") & "kN.m；", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            WriteDownNote("wk", False)
            MyRechTxt.InsertString("计算公式", False)
            MyRechTxt.InsertLineString("", False)
            MyRechTxt.InsertString("                 N", False)
            WriteDownNote("wk", False)
            MyRechTxt.InsertString("=(6n/(n+1)(n+2))*M", False)
            WriteDownNote("Tk", False)
            MyRechTxt.InsertString("/B", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("其中  M", False)
            WriteDownNote("Tk", False)
            WriteZWL_U_D(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", True, False)
            WriteZWL_U_D("              M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

            MyRechTxt.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            MyRechTxt.InsertLineString("", False)
            MyRechTxt.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            MyRechTxt.InsertLineString("", False)

            MyRechTxt.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            MyRechTxt.InsertLineString("", False)

            ' The overturning moment MTk comes first, then four factors printed as
            ' fA×fB×fA0×(0.5×fB+fR).
            Input(nFileNum, fLoad)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fR)

            WriteSpace(16, False)
            WriteZWL_U_D("M&Tk& = " & Format(fA, "###0.000") & "×" & Format(fB, "###0.0") & "×" & Format(fA0, "###0.00") & "×(0.5×" & Format(fB, "###0.0") & "+" & Format(fR, "###0.00") & ")=" & Format(fLoad, "###0.000") & "kN.m", True, False)

            ' The reads are Nwk, then the width B, then the integer span count n, then MTk. The n
            ' read must stay an Integer read. For example, n = 4 gives 6×4/5/6 = 0.8, which is
            ' multiplied by MTk/B.
            Input(nFileNum, fLoad)
            Input(nFileNum, fA)
            Input(nFileNum, nNum)
            Input(nFileNum, fB)

            WriteSpace(16, False)
            WriteZWL_U_D("N&wk& = 6×" & Format(nNum, "###0") & "/(" & Format(nNum, "###0") & "+1)/(" & Format(nNum, "###0") & _
                         "+2)×(" & Format(fB, "###0.000") & "/" & Format(fA, "###0.00") & ")=" & Format(fLoad, "###0.000") & "kN", True, False)

            WriteSpace(16, False)
            ' The wind-case axial force is printed as fA + fDeadL_XiShu×fB +
            ' gfLiveL_XiShu×0.6×fA0, and its result is read into fLen.
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fLen)
            WriteZWL_U_D("立杆N&w& = " & Format(fA, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fB, "###0.000") & _
                         "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fA0, "###0.000") & "=" & Format(fLen, "###0.000") & "kN", True, False)

            ' The reads are N, φ, A, Mw (in fLen), W and σ. The stress line converts Mw from kN·m
            ' to N·mm (×10⁶) and W from cm³ to mm³ (×1000).
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fArea)
            Input(nFileNum, fLen) 'Mw
            Input(nFileNum, fA0)
            Input(nFileNum, fLoad)

            MyRechTxt.InsertLineString("立杆稳定性验算:", False)

            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fA * 1000, "###0") & "/(" & Format(fB, "###0.000") & "×" & fArea * 100 & _
                       ")+" & Format(fLen * 1000 * 1000, "###0") & "/" & Format(fA0 * 1000, "###0") & ")=" & Format(fLoad, "###0.000") & "N/mm#2#,", True, False)
            Input(nFileNum, iFlage)

            If iFlage = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            MyRechTxt.InsertLineString("", False)
            ' With wind, the running maximum is compared against the wind-case axial force held in
            ' fA.
            If fPoleForceMax < fA Then
                fPoleForceMax = fA
            End If


            SetDefault(False)
        Else

            ' With no wind, the 31 values of the wind section are read and discarded. The order
            ' and types match, including the Integer read in the nNum position, so the next
            ' section starts in the right place. Any change to the wind reads needs the same
            ' change here.
            Input(nFileNum, fLoad)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fLen)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fLoad)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fR)
            Input(nFileNum, fLoad)
            Input(nFileNum, fA)
            Input(nFileNum, nNum)
            Input(nFileNum, fB)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fA0)
            Input(nFileNum, fLen)
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fArea)
            Input(nFileNum, fLen) 'Mw
            Input(nFileNum, fA0)
            Input(nFileNum, fLoad)
            Input(nFileNum, iFlage)
        End If

        ' This releases only the local reference, and the control stays on the form.
        MyRechTxt = Nothing

    End Sub

    '******************************************扣件抗滑承载力的计算***********************************************

    Private Sub WriteKouJian_FF(nFileNum As Integer, strPath As String)

        Dim fLoad As Single
        Dim iFlage As Integer

        Dim MyRechTxt As MyRechTxt2

        MyRechTxt = frmTestMyControl.MyRechTxt1


        ' The first flag chooses the formula and whether a check follows: 2 prints the 1.05R form,
        ' and 0 ends the section after the capacity.
        Input(nFileNum, iFlage)
        MyRechTxt.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)


        WriteSpace(32, False)
        If iFlage = 2 Then
            MyRechTxt.InsertString("1.05R ≤ R", False)
        Else
            MyRechTxt.InsertString("R ≤ R", False)
        End If
        WriteDownNote("c", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)

        Input(nFileNum, fLoad)
        MyRechTxt.InsertString("其中 R", False)
        WriteDownNote("c", False)
        ' The double-fastener capacity is derived here as the single value ×12/8, so 8.00 kN
        ' prints as 12.00 kN.
        MyRechTxt.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(fLoad, "###0.00") & "kN,双扣件取" & Format(fLoad * 12.0 / 8, "###0.00") & "kN；", False)
        MyRechTxt.InsertLineString("", False)

        MyRechTxt.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        MyRechTxt.InsertLineString("", False)

        ' In this case the stream holds only the flag and the capacity, so returning here leaves
        ' the file at the next section.
        If iFlage = 0 Then  '无需计算
            MyRechTxt.InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Exit Sub
        End If


        ' The design force R, taken as the largest support reaction.
        Input(nFileNum, fLoad)
        MyRechTxt.InsertString("计算中R取最大支座反力，R=" & Format(fLoad, "###0.00") & "kN", False)

        MyRechTxt.InsertLineString("", False)
        ' The second flag gives the outcome: 1 means the single fastener is enough, 2 means a
        ' double fastener is needed and enough, and any other value is a failure that clears
        ' gblnOpt.
        Input(nFileNum, iFlage)
        If iFlage = 1 Then
            WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        ElseIf iFlage = 2 Then
            WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
        Else
            WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
            gblnOpt = False
        End If
        MyRechTxt.InsertLineString("", False)
        SetDefault(False)

        MyRechTxt = Nothing

    End Sub

    '******************************************小龙骨的计算***********************************************

    Private Sub WriteBeamSmallGan2(nFileNum As Integer, strWork As String, strPath As String)

        Dim MyRechTxt As MyRechTxt2

        MyRechTxt = frmTestMyControl.MyRechTxt1

        ' Writes a fixed note and reads no values, so the file position is left as the caller had
        ' it.
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)

        MyRechTxt = Nothing

    End Sub


    '******************************************木方计算***********************************************
    Private Sub WriteSlabWood(nFileNum As Integer, strWork As String, strPath As String)

        Dim fWoodLoad As Single
        Dim fLoad As Single
        Dim fDistance3 As Single

        Dim strValue As String = ""

        Dim MyRechTxt As MyRechTxt2

        ' Consumes the section header string before any load values.
        Input(nFileNum, strValue)

        MyRechTxt = frmTestMyControl.MyRechTxt1

        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("木方按照均布荷载计算。", False)
        MyRechTxt.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        MyRechTxt.InsertLineString("", False)
        SetDefault(False)

        '计算小楞的均布荷载
        WriteLianLoad(nFileNum, strPath)
        ' WriteLianLoad reads its own values from the same file, so it must run before these three
        ' reads: the wood self-weight, the load and the spacing.
        Input(nFileNum, fWoodLoad)
        Input(nFileNum, fLoad)
        Input(nFileNum, fDistance3)
        MyRechTxt.InsertString("计算单元内的木方集中力为" & "(" & Format(fWoodLoad, "###0.000") & "+", False)     '木方自重
        MyRechTxt.InsertString(Format(fLoad, "###0.000") & ")×", False)
        MyRechTxt.InsertString(Format(fDistance3, "###0.000"), False)
        ' Unlike most printed totals, this one is computed here. For example, (0.050+2.000)×0.300
        ' gives 0.615 kN.
        MyRechTxt.InsertString("=" & Format((fWoodLoad + fLoad) * fDistance3, "###0.000") & "kN", False)
        MyRechTxt.InsertLineString("", False)


        MyRechTxt = Nothing

        Dim MyRechTxt1 As MyRechTxt2

        ' The second local refers to the same shared control as the first.
        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        SetBlackBold(False)
        WriteT3("2.次龙骨的计算", False)
        MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        ' The same file number is passed on, so WriteBookFunction continues reading from where
        ' this method stopped. gfImp_XiShu and bln are passed through unchanged.
        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        MyRechTxt1 = Nothing

    End Sub

End Class
