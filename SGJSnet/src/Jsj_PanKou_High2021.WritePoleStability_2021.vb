' Writes the pole stability section of a calculation report into frmTestMyControl.MyRechTxt1,
' taking its figures from a file already open as nFileNum instead of computing them. Each Input
' call takes the next field, so the reads must match the order and types in which the file was
' written. The no-wind check is written first. blnWind then decides whether the wind-load check is
' printed or its 31 fields are read and dropped. Failed checks set the shared gblnOpt to False,
' and fPoleForceMax keeps the largest axial force seen across calls.
Imports GarlaVik
Imports ZhongDianUniteBoard
Imports System.Threading.Thread
Imports ZalvaNo.Quiz.Core
Imports MyPublicClass
Partial Public Class Jsj_PanKou_High2021 : Inherits ClsBK


    ''' <summary>
    ''' strPath is joined straight to "BMP\...", so it must already end with a path separator.
    ''' </summary>
    Private Sub WritePoleStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)


        ' f_a, f_B, f_D, fTmp1 and fTmp2 hold different quantities from one group of reads to the
        ' next, so their meaning at any line is set by the most recent Input.
        Dim fPoleForce As Single, fWindForce As Single, fPoleDia As Single
        Dim f_a As Single, f_e As Single, f_D As Single, f_B As Single
        Dim fPoleDepth As Single, fLan As Single, fLan_D As Single
        Dim fPoleArea As Single, fpw As Single, fPoleBpw As Single
        Dim fTmp1 As Single, fTmp2 As Single, fTmp3 As Single, fTmp4 As Single
        Dim nBC As Integer, fBC As Single, fBC_D As Single, fBC_a As Single
        Dim strTmp As String = ""
        ' Reads the leading field as text, so the numeric reads that follow start at the right
        ' field.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
            .InsertLineString("") : .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault()
            .InsertLineString("")
            Input(nFileNum, fPoleForce) : .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fPoleForce, "###0.00") & "kN")
            .InsertLineString("") : .InsertString("     ") : PowerBmp.InsertLaDing(strPath, 5) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l") : WriteDownNote("0") : .InsertString("/i 查表得到；")

            .InsertLineString("") : Input(nFileNum, fPoleDia) : .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fPoleDia, "###0.00"))

            .InsertLineString("") : Input(nFileNum, fPoleArea) : .InsertString("      A") : .InsertString(" —— 立杆净截面面积 (cm") : WriteUpNote("2") : .InsertString(")； A") : .InsertString(" = " & Format(fPoleArea, "###0.00"))

            .InsertLineString("") : Input(nFileNum, fPoleBpw) : .InsertString("      W —— 立杆净截面抵抗矩(cm") : WriteUpNote("3") : .InsertString(")；W = " & Format(fPoleBpw, "###0.00"))

            .InsertLineString("") : .InsertString("     ") : PowerBmp.InsertLaDing(strPath, 6) : .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm") : WriteUpNote("2") : .InsertString(")；")

            .InsertLineString("") : Input(nFileNum, fpw) : .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fpw, "###0.00") & "N/mm") : WriteUpNote("2") : .InsertString("；") : .InsertLineString("") : .InsertString("      l") : WriteDownNote("0") : .InsertString(" —— 计算长度 (m)；")

            .InsertLineString("")
            WriteZWL_U_D("参照盘扣式规范JGJ/T231-2021，由公式计算 ")
            WriteSpace(16)
            ' Pairs of & enclose text that other lines write with WriteDownNote, and pairs of #
            ' enclose text written with WriteUpNote.
            WriteZWL_U_D("顶部立杆段：l&0& = β&H&γh’+2ka                    (1)")
            WriteSpace(16)
            WriteZWL_U_D("非顶部立杆段：l&0& = β&H&ηh                        (2)")
            Input(nFileNum, fBC)
            WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(fBC, "###0.000") & "；")

            Input(nFileNum, fBC_a)
            WriteZWL_U_D("     γ—— 架体顶层步距修正系数，取值为" & Format(fBC_a, "###0.000") & "；")

            Input(nFileNum, fBC_D)
            WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(fBC_D, "###0.000") & "；")


            ' k is fixed text and takes no value from the file.
            WriteZWL_U_D("     k —— 计算长度折减系数，可取0.6；")


            Input(nFileNum, f_D)
            WriteZWL_U_D("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(f_D, "###0.00") & "m；")


            Input(nFileNum, fPoleForce)
            Input(nFileNum, fPoleDepth)
            Input(nFileNum, fLan)
            Input(nFileNum, fLan_D)
            Input(nFileNum, fpw)
            WriteS_U_D("l&0&=" & Format(fPoleDepth, "###0.000") & "m；")

            PowerBmp.InsertLaDing(strPath, 7)

            ' The division is shown in millimetres. For example, l0 = 1.5 m and i = 1.59 cm print
            ' as 1500/15.9.
            WriteS_U_D("=" & Format(fPoleDepth * 1000, "###0") & "/" & Format(fPoleDia * 10, "###0.0") & "=" & Format(fLan, "###0.000") & ",    ")

            PowerBmp.InsertLaDing(strPath, 5) : .InsertString("=" & Format(fLan_D, "###0.000"))
            .InsertLineString("")

            ' 150 is the slenderness limit. Exceeding it is reported as a failure and clears
            ' gblnOpt, but the report continues.
            If fLan <= 150 Then
                .InsertString("长细比  λ≤ 150，") : WriteW("长细比验算满足要求!", True, True)
            Else
                .InsertString("长细比  λ ＞ 150，") : WriteW("长细比验算不满足要求，建议调整步距！", False, True, True) : gblnOpt = False
            End If
            .InsertLineString("立杆稳定性验算:")
            ' Shows σ in N/mm²: N is multiplied by 1000 (kN to N) and A by 100 (cm² to mm²). For
            ' example, 10 kN and 4.24 cm² print as 10000/(φ×424). The area product is concatenated
            ' without Format, so it prints with Single's default digits.
            WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fPoleForce * 1000, "###0") & "/(" & Format(fLan_D, "###0.000") & "×" & fPoleArea * 100 & ")=" & Format(fpw, "###0.000") & "N/mm#2#,", True)
            ' The verdict is not computed here: a file flag of 1 means pass, and any other value
            ' means fail.
            Input(nFileNum, nBC)
            If nBC = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True) : gblnOpt = False
            End If

            SetDefault()

            .InsertLineString("")
            ' fPoleForceMax is class state, so it keeps the maximum across every call of this
            ' method, not only this one.
            If fPoleForceMax < fPoleForce Then
                fPoleForceMax = fPoleForce
            End If

            ' Only blnWind = 1 prints the wind section. Any other value takes the Else branch,
            ' which still reads all of that section's fields.
            If blnWind = 1 Then
                .InsertLineString("")
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：") : .InsertLineString("")

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault() : WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True) : WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True) : WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True)

                Input(nFileNum, fPoleDia)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                ' fPoleDia is reused to hold the W_k result, which is read before its three
                ' factors.
                WriteSpace(16) : WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(f_a, "###0.000") & "×", False) : WriteZW_U_D(Format(f_B, "###0.000") & "×" & Format(f_D, "###0.000"), False) : WriteZWL_U_D("=" & Format(fPoleDia, "###0.000") & "kN/m#2#", True)

                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                .InsertString("      h —— 立杆的步距，" & Format(f_a, "###0.00") & "m；")
                .InsertLineString("") : .InsertString("      l") : WriteDownNote("a") : .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(f_B, "###0.00") & "m；")
                .InsertLineString("") : .InsertString("      l") : WriteDownNote("b") : .InsertString(" —— 立杆横向间距，" & Format(f_D, "###0.00") & "m；")
                .InsertLineString("") : .InsertString("      N") : WriteDownNote("w") : .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；") : .InsertLineString("")
                Input(nFileNum, fWindForce)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                ' The three values are re-read. f_D is printed twice to show the squared step
                ' height in M_w = 0.9×coefficient×W_k×l_a×h²/10.
                .InsertString("风荷载产生的弯矩 M") : WriteDownNote("w") : .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(f_a, "###0.000") & "×") : .InsertString(Format(f_B, "###0.000") & "×") : .InsertString(Format(f_D, "###0.000") & "×") : .InsertString(Format(f_D, "###0.000") & "/10=") : .InsertString(Format(fWindForce, "###0.000") & "kN.m；") : .InsertLineString("")
                .InsertString("风荷载设计值产生的立杆段轴力 N") : WriteDownNote("wk") : .InsertString("计算公式") : .InsertLineString("")
                .InsertString("                 N") : WriteDownNote("wk") : .InsertString("=(6n/(n+1)(n+2))*M") : WriteDownNote("Tk") : .InsertString("/B") : .InsertLineString("")

                .InsertString("其中  M") : WriteDownNote("Tk") : WriteZWL_U_D(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", True)
                WriteZWL_U_D("              M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True)
                .InsertString("      B —— 模板支撑架横向宽度(m)；") : .InsertLineString("")
                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；") : .InsertLineString("")
                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。") : .InsertLineString("")

                Input(nFileNum, fPoleForce)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, f_e)
                WriteSpace(16)
                ' M_Tk is printed in factored form, with f_B both as a factor and inside the
                ' bracket next to f_e. The total comes from the file.
                WriteZWL_U_D("M&Tk& = " & Format(f_a, "###0.000") & "×" & Format(f_B, "###0.0") & "×" & Format(f_D, "###0.00") & "×(0.5×" & Format(f_B, "###0.0") & "+" & Format(f_e, "###0.00") & ")=" & Format(fPoleForce, "###0.000") & "kN.m", True)

                Input(nFileNum, fPoleForce)
                Input(nFileNum, f_a)
                ' n is read as an Integer. For n = 3, the factor 6×3/(4×5) gives 0.9.
                Input(nFileNum, nBC)
                Input(nFileNum, f_B)

                WriteSpace(16)
                WriteZWL_U_D("N&wk& = 6×" & Format(nBC, "###0") & "/(" & Format(nBC, "###0") & "+1)/(" & Format(nBC, "###0") & "+2)×(" & Format(f_B, "###0.000") & "/" & Format(f_a, "###0.00") & ")=" & Format(fPoleForce, "###0.000") & "kN", True)

                WriteSpace(16) : Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp1)
                ' The 0.6 factor on the third term is fixed in the text; the other three figures
                ' come from the file.
                WriteZWL_U_D("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(f_a, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(f_B, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(f_D, "###0.000") & "=" & Format(fTmp1, "###0.000") & "kN", True)

                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, fpw)
                Input(nFileNum, fTmp1)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp2)
                .InsertLineString("立杆稳定性验算:")
                ' σ adds the axial term to the bending term M·10⁶/(W·1000), converting kN·m to
                ' N·mm and cm³ to mm³. For example, 0.1 kN·m over 4.49 cm³ prints as 100000/4490.
                ' In this group fpw holds the area in cm².
                WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(f_a * 1000, "###0") & "/(" & Format(f_B, "###0.000") & "×" & fpw * 100 & ")+" & Format(fTmp1 * 1000 * 1000, "###0") & "/" & Format(f_D * 1000, "###0") & ")=" & Format(fTmp2, "###0.000") & "N/mm#2#,", True)
                Input(nFileNum, nBC)
                If nBC = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True) : gblnOpt = False
                End If

                SetDefault() : .InsertLineString("")
                ' At this point f_a holds the wind-case axial force from read 25 of the group, the
                ' numerator of σ above.
                If fPoleForceMax < f_a Then
                    fPoleForceMax = f_a
                End If
                SetDefault()

            Else
                ' Reads the same 31 fields as the wind branch, in the same order, so the file
                ' position stays aligned for whatever is read next. The Integer reads fall at the
                ' same positions, 19 and 31, in both branches.
                Input(nFileNum, fTmp1)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, fWindForce)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp1)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp2)
                Input(nFileNum, fTmp1)
                Input(nFileNum, f_a)
                Input(nFileNum, nBC)
                Input(nFileNum, f_B)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp3)
                Input(nFileNum, f_a)
                Input(nFileNum, f_B)
                Input(nFileNum, fPoleArea)
                Input(nFileNum, fTmp4)
                Input(nFileNum, f_D)
                Input(nFileNum, fTmp2)
                Input(nFileNum, nBC)
            End If

        End With

    End Sub

End Class
