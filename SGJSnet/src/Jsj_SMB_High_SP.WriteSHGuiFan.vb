' Writes the upright-pole stability check of a calculation report for a high beam formwork
' support. Geometry comes from project data through GetData and FindValue, and every computed
' result comes in order from a sequential file opened elsewhere under nFileNum. WriteSHGuiFan
' reads that file field by field and prints the loads, wind load, wind moment, effective length,
' slenderness, height factor and both stress checks. It also stores the largest pole force in
' f_Njmax. WriteSHStress reads f_Njmax to compute the buckling brace force, so it must run after
' WriteSHGuiFan.
Imports TX.Words
Imports System.Math
Imports SGJSnet.ClsJsjHTGL
Imports SGJSnet.ClsJsjText

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' 三、立杆稳定性验算
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteSHGuiFan(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        '层高
        Dim H2 As Single = Val(GetData(FindValue("脚手架搭设高度2", "")))
        '立杆步距
        Dim fk As Single = Val(GetData(FindValue("脚手架步距2", "")))
        ' Used as l_a (the spacing along the span) in the h/l_a ratio printed in the
        ' effective-length section.
        Dim b1x As Single = Val(GetData(FindValue("立柱梁跨度方向间距2", "")))
        '横向立杆间距
        Dim b2 As Single = Val(GetData(FindValue("梁两侧立杆间距", "")))
        ' Reads the same key as b1x.
        Dim b3 As Single = Val(GetData(FindValue("立柱梁跨度方向间距2", "")))
        Dim hj As Single
        hj = Val(GetData(FindValue("梁跨度", "")))
        ' In the printed formula l0 = h' + 2(a+b), this value is shown as a and the sweep-bar
        ' height a is shown as b.
        Dim a3 As Single = Val(GetData(FindValue("立杆上端伸出至模板支撑点的长度2", "")))
        '扫地杆距地高度
        Dim a As Single = Val(GetData(FindValue("梁模板支架底座至扫地杆间距", "")))
        ' Printed as h' in the first effective-length formula.
        Dim hd As Single = Val(GetData(FindValue("脚手架顶层或底层步距较大者", "")))
        Dim BG_N1 As Integer
        ' Val returns a Double, so the implicit conversion to Integer rounds to the nearest whole
        ' number (ties to even) instead of truncating.
        BG_N1 = Val(GetData(FindValue("梁底增加承重立杆根数", "")))
        '梁宽
        Dim Lz As Integer = Val(GetData(FindValue("梁载面宽度2", "")))
        '梁高
        Dim hc As Integer = Val(GetData(FindValue("梁载面高度2", "")))
        Dim dLs1 As Double
        Dim dLs2 As Double
        ' Direct InsertString calls go into this shared control on frmTestMyControl, interleaved
        ' with the output of the Write helpers.
        Dim MyRTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' BJVx accumulates the per-pole forces and s tracks their maximum. Both start at 0, so
        ' with N = 0 or only negative forces the maximum stays 0.
        Dim BJVx As Single = 0
        Dim s As Single = 0

        Dim N As Integer
        Dim j As Integer
        Dim tmpA As Single
        Dim tmp1 As Single
        Dim tmp2 As Single
        Dim tmp3 As Single
        Dim tmp4 As Single
        Dim tmp5 As Single
        Dim tmp6 As Single
        Dim tmp7 As Single
        Dim Mo_CSz As Single
        Dim Mo_CSd As Single
        Dim W_CSd As Single
        Dim N1 As Single
        Dim N2 As Single
        Dim k As Single
        Dim u As Single
        Dim L0 As Single
        Dim nBJType As Integer
        Dim dBJVal As Double
        '立杆截面回转半径
        Dim i As Single
        '立杆净截面面积
        Dim A_Script As Single
        '立杆净截面模量
        Dim W_Script As Single
        '立杆稳定性系数
        Dim gi_script As Single
        Dim nYJD As Integer
        Dim jgyj As Integer

        ' strNo is the section-number prefix, and it is extended here to subsections .1 through
        ' .7.
        WriteT2(strNo & ".1 荷载", False)

        ' Type 1 reads one list of N forces. Any other type reads two lists of N: the first,
        ' without steel-tube self-weight, is only printed, and only the second counts toward the
        ' maximum.
        If nType_SB = 1 Then
            WriteZWL("选取六排立杆投影面内作为计算的各排立杆，其竖向力为", True, False)
            Input(nFileNum, N)

            WriteSpace(1 * 16, False)

            For j = 1 To N
                Input(nFileNum, tmp1)
                MyRTxt.InsertString("V", False)
                WriteDownNote(Format(j, "#0"), False)
                MyRTxt.InsertString("'=" & Format(tmp1, "###0.000") & "kN  ", False)

                BJVx = BJVx + tmp1
                If s < tmp1 Then
                    s = tmp1
                End If
            Next j
            MyRTxt.InsertLineString("", False)
        Else
            WriteZWL("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆承担的上部竖向力[未计入钢管自重]为", True, False)
            Input(nFileNum, N)

            WriteSpace(1 * 16, False)

            For j = 1 To N
                Input(nFileNum, tmp1)
                MyRTxt.InsertString("V", False)
                WriteDownNote(Format(j, "#0"), False)
                MyRTxt.InsertString("'=" & Format(tmp1, "###0.000") & "kN  ", False)
            Next j
            MyRTxt.InsertLineString("", False)

            WriteZWL("考虑模板支架钢管自重，则各排立杆的竖向力为", True, False)
            WriteSpace(1 * 16, False)
            For j = 1 To N
                Input(nFileNum, tmp1)
                MyRTxt.InsertString("V", False)
                WriteDownNote(Format(j, "#0"), False)
                MyRTxt.InsertString("=" & Format(tmp1, "###0.000") & "kN  ", False)

                BJVx = BJVx + tmp1
                If s < tmp1 Then
                    s = tmp1
                End If
            Next j
            MyRTxt.InsertLineString("", False)
        End If

        ' The maximum force printed here is also kept in f_Njmax for WriteSHStress.
        WriteZWL_U_D("立杆承受最大竖向力为：N&ut& = " & Format(s, "###0.000") & "kN  ", True, False)

        f_Njmax = s
        ' This block starts with the result and then three factors. The print order
        ' 1.0×tmp2×tmp3×tmp1 differs from the read order.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)

        '立杆段承受风荷载标准值计算
        WriteT2(strNo & ".2 立杆段承受风荷载标准值计算", False)
        WriteZWL_U_D("风荷载 W&k&=β&z&μ&z&×μ&s&×w&0& = 1.0×" & Format(tmp2, "###0.000") & _
                                "×" & Format(tmp3, "###0.000") & "×" & Format(tmp1, "###0.000") & _
                                "=" & Format(tmpA, "###0.000") & "kN/m#2#", True, False)
        WriteZWL_U_D("式中：u&z&  -  风压高度变化系数；", True, False)
        WriteZWL_U_D("　　　u&s&  -  模板支架风荷载体形系数;", True, False)
        WriteZWL_U_D("　　　w&0&  -  基本风压，kN/m2;", True, False)
        WriteZWL_U_D("地面粗糙度类型选用:" & PWind.Earth & ";", True, False)
        WriteZWL_U_D("基本风压选用地区：" & PWind.Prov & "-" & PWind.City & "。", True, False)
        WriteZWL_U_D("提醒：上述各系数均应按GB 50009《建筑结构荷载规范》中重现期n=10年和项目所在区域实际情况采用。", True, False)
        ' The result is read first, then W_k, l_a and h. h is printed twice to form h². For
        ' example, 1.4×0.3×0.9×1.5×1.5/10 = 0.085.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)

        '立杆承受风荷载产生的弯距
        WriteT2(strNo & ".3 风荷载产生的立杆段弯矩", False)
        WriteZWL_U_D("M&w& = 1.4M&wk& = 1.4W&k&l&a&h#2# / 10 = 1.4×" & Format(tmp1, "###0.000") & _
            "×" & Format(tmp2, "###0.000") & "×" & Format(tmp3, "###0.000") & "×" & Format(tmp3, "###0.000") & "/10=" & Format(tmpA, "###0.000") & "kN.m", True, False)
        WriteZWL_U_D("式中：M&wk&  -  风荷载标准值产生的弯矩", True, False)
        WriteZWL_U_D("　　　W&k&   -  风荷载标准值", True, False)
        WriteZWL_U_D("　　　l&a&   -  立杆纵距", True, False)
        WriteZWL_U_D("　　　h     -  立杆步距", True, False)
        WriteZWL("风荷载计算示意图如下", True, False)
        WriteSpace(1 * 16, False)
        ' strPath is concatenated directly with "BMP\", so it must already end with a path
        ' separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_ZheW.BMP", 100, 100, True, False)

        ' Twelve fields are read here, but only Mo_CSz, Mo_CSd, W_CSd and the second tmp value are
        ' kept. The others are read only to advance the file position.
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, Mo_CSz)
        Input(nFileNum, Mo_CSd)
        Input(nFileNum, W_CSd)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        ' The frame height from the file replaces the configured height, so the height-factor
        ' section prints the file value.
        H2 = tmp2

        '立杆计算长度
        WriteT2(strNo & ".4 立杆计算长度", False)
        WriteZWL_U_D("立杆计算长度 l&0&应按下述公式计算并取两式计算较大值：", True, False)
        WriteZWL_U_D("      l&0& = h' + 2(a+b)", True, False)
        WriteZWL_U_D("      l&0& = kμh", True, False)
        WriteZWL_U_D("其中：", True, False)
        Input(nFileNum, k)
        ' The step shown here is the configured fk, while k comes from the file.
        WriteZWL_U_D("      计算长度影响附加系数k应按下表取值，本例中步距 h=" & Format(fk, "###0.00") & "m,取 k=" & Format(k, "###0.000"), True, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "SH_fK1.bmp", 100, 100, True, False)
        Input(nFileNum, nBJType)
        Input(nFileNum, dBJVal)
        If nBJType = 0 Then
            dLs1 = Lz / BG_N1
            dLs2 = b2 / 2 - (Lz - Lz / BG_N1) / 2
        End If
        WriteZWL_U_D("", True, False)
        ' The ratios use Single division, and they are printed only to show which table column
        ' applies.
        Input(nFileNum, u)
        WriteZWL_U_D("      单杆等效计算长度系数u应按下表取值，本例中 h/l&b&=" & Format(fk / b2, "###0.0") & _
                                ",h/l&a&=" & Format(fk / b1x, "###0.0") & ",取u=" & Format(u, "###0.000"), True, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "SH_fu.bmp", 100, 100, True, False)
        ' For example, h' = 1.8, a = 0.2 and b = 0.2 give 1.8 + 2(0.2+0.2) = 2.60.
        WriteZWL_U_D(" 所以，l&0& = h'+2(a+b) = " & Format(hd, "###0.00") & "+2(" & Format(a3, "###0.00") & _
                                "+" & Format(a, "###0.00") & ")=" & Format(hd + 2 * (a3 + a), "###0.00"), True, False)
        WriteZWL_U_D("              l&0& = kμh = " & Format(k, "###0.000") & "×" & Format(u, "###0.000") & _
                                "×" & Format(fk, "###0.00") & "=" & Format(k * u * fk, "###0.00"), True, False)
        ' L0 is taken from the file, not computed from the two values printed beside it as the
        ' max.
        Input(nFileNum, L0)
        WriteZWL_U_D(" 本例中取：l&0& =  max{" & Format(hd + 2 * (a3 + a), "###0.00") & "," & Format(k * u * fk, "###0.00") & _
                                "} = " & Format(L0, "###0.00") & "m", True, False)

        '立杆稳定系数
        WriteT2(strNo & ".5 立杆稳定系数", False)
        Input(nFileNum, i)
        Input(nFileNum, A_Script)
        Input(nFileNum, W_Script)
        Input(nFileNum, gi_script)

        ' The scalings convert the file values to millimetres, so i is stored in cm, A in cm² and
        ' W in cm³.
        WriteZWL_U_D("立杆截面回转半径：i = " & Format(i * 10, "###0.0") & "mm", True, False)
        WriteZWL_U_D("立杆净截面面积：A = " & Format(A_Script * 100, "###0.0") & "mm#2#", True, False)
        WriteZWL_U_D("立杆净截面抵抗矩：W = " & Format(W_Script * 1000, "###0.0") & "mm#3#", True, False)
        ' L0 is in metres. For example, L0 = 2.6 m and i = 1.59 cm give λ = 2600/15.9 = 163.5.
        WriteZWL_U_D("所以，λ=l&0&/i = " & Format(L0 * 1000, "###0.0") & _
                                "/" & Format(i * 10, "###0.0") & _
                                " = " & Format(L0 * 1000 / (i * 10), "###0.0"), True, False)
        ' The comparison is strict, so a slenderness of exactly 180 gets the "exceeds" message.
        If L0 * 1000 / (i * 10) < 180 Then
            WriteZWL_U_D("计算长细比小于允许值180", True, False)
        Else
            WriteZWL_U_D("计算长细比大于允许值180，建议调整相关参数", True, False)
        End If

        WriteZWL_U_D("根据长细比查下表得立杆稳定性系数 φ=" & Format(gi_script, "###0.000"), True, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "SH_ffai1.bmp", 60, 60, True, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "SH_ffai2.bmp", 60, 60, True, False)

        WriteT2(strNo & ".6 支架高度影响系数", False)
        WriteZWL_U_D("本例支架，架体高度 H=" & Format(H2, "###0.0") & "m", True, False)
        ' For example, H = 8 gives K_H = 1/(1 + 0.005×4) = 1/1.02 = 0.980. This factor is only
        ' printed here.
        If H2 <= 4 Then
            WriteZWL_U_D("架体高度未超过4m，K&H&=1", True, False)
        Else
            WriteZWL_U_D("高度影响系数K&H& = 1/[1+0.005(H-4)] = 1/[1+0.005(" & Format(H2, "###0.0") & "-4)] = " & _
                                    Format(1 / (1 + 0.005 * (H2 - 4)), "###0.000"), True, False)
        End If
        WriteT2(strNo & ".7 支架稳定验算", False)
        WriteT3(strNo & ".7.1 支架稳定验算公式", False)
        ' 0 marks a single-storey frame. Any other value selects the multi-storey formula images
        ' and adds the 1.05 multiplier to both stress lines below.
        Input(nFileNum, nYJD)

        If nYJD = 0 Then
            WriteZWL_U_D("本例为单层支架，注：此处单双层概念为结构楼层的单层或双层及以上。", True, False)
            WriteZWL_U_D("不考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(1 * 16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Zhe3.BMP", 100, 100, True, False)
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(1 * 16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Zhe4.BMP", 100, 100, True, False)
        Else
            WriteZWL_U_D("本例为双层及以上支架，注：此处单双层概念为结构楼层的单层或双层及以上。", True, False)
            WriteZWL_U_D("不考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(1 * 16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Zhe6.BMP", 100, 100, True, False)
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(1 * 16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Zhe7.BMP", 100, 100, True, False)
        End If

        ' Nine leading fields are skipped. N1 and N2 are read, and the next four values are
        ' overwritten before use.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, tmpA)
        Input(nFileNum, N1)
        Input(nFileNum, N2)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        ' For the no-wind check: the stress result, then N in kN (×1000 prints newtons), φ, A in
        ' cm² (×100 prints mm²), and a final factor shown last in the denominator.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)

        WriteT3(strNo & ".7.2 支架稳定验算结论", False)
        WriteZWL_U_D("不考虑风荷载的计算立杆稳定性结果：", True, False)
        WriteSpace(1 * 16, False)
        PowerBmp.InsertLaDing(strPath, 6, False)

        If nYJD = 0 Then
            WriteZW_U_D("=" & Format(tmp1 * 1000, "###0"), False, False)
        Else
            WriteZW_U_D("=1.05×" & Format(tmp1 * 1000, "###0"), False, False)
        End If
        WriteZW_U_D("/(" & Format(tmp2, "###0.000") & "×" & Format(tmp3 * 100, "###0") & "×" & Format(tmp4, "###0.000"), False, False)
        WriteZWL_U_D(")=" & Format(tmpA, "###0.000") & "N/mm#2#", True, False)
        WriteSpace(1 * 16, False)

        ' Only 1 prints the pass message. Every other value prints the fail message.
        Input(nFileNum, jgyj)
        If jgyj = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f]=205N/mm2,满足要求!", True, True, True)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f]=205N/mm2,不满足要求!", False, True, True)
        End If
        MyRTxt.InsertLineString("", False)

        ' For the wind check: the result, N, φ, A, the wind moment in kN·m (×10⁶ prints N·mm), W
        ' in cm³ (×1000 prints mm³), and the factor. The factor is read last but printed before
        ' the moment term.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        Input(nFileNum, tmp5)
        Input(nFileNum, tmp6)

        WriteZWL_U_D("考虑风荷载的计算立杆稳定性结果：", True, False)
        WriteSpace(1 * 16, False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        If nYJD = 0 Then
            WriteZW_U_D("=" & Format(tmp1 * 1000, "###0"), False, False)
        Else
            WriteZW_U_D("=1.05×" & Format(tmp1 * 1000, "###0"), False, False)
        End If
        WriteZW_U_D("/(" & Format(tmp2, "###0.000") & "×" & Format(tmp3 * 100, "###0") & "×" & Format(tmp6, "###0.000"), False, False)
        WriteZW_U_D(")+" & Format(tmp4 * 1000 * 1000, "###0") & "/" & Format(tmp5 * 1000, "###0"), False, False)
        WriteZWL_U_D("=" & Format(tmpA, "###0.000") & "N/mm#2#", True, False)
        WriteSpace(1 * 16, False)

        Input(nFileNum, jgyj)
        If jgyj = 1 Then
            WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f]=205N/mm2,满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f]=205N/mm2,不满足要求!", False, True, True)
        End If

        MyRTxt.InsertLineString("", False)

        ' These eight fields and the flag are consumed without being printed, which moves the file
        ' position past the end of this section's data.
        Input(nFileNum, tmpA)
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        Input(nFileNum, tmp6)
        Input(nFileNum, tmp7)
        Input(nFileNum, tmp5)

        Input(nFileNum, jgyj)

        MyRTxt.InsertLineString("", False)
        ' Only the local reference is cleared, and the shared control keeps its content.
        MyRTxt = Nothing
    End Sub

    ''' <summary>
    ''' Relies on f_Njmax having been set by WriteSHGuiFan. The pole count and brace force are
    ''' computed here, not read from the file.
    ''' </summary>
    Public Sub WriteSHStress(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)

        Dim Lc As Single = Val(GetData(FindValue("梁跨度", "")))  '梁跨度
        Dim L_Cd_x As Single
        Dim L_fbsp As Single = Val(GetData(FindValue("立柱梁跨度方向间距2", "")))
        Dim jgss_bj_M1x As Integer
        Dim MyRTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteZWL("依据规范，当纵向水平杆长度大于6m需接长、且立杆轴力大于8kN时，立杆屈曲支撑力有可能超过对接扣件的抗滑力，所以应验算立杆屈曲支撑力。", True, False)
        WriteZWL("本例支架，梁跨度为" & Format(Lc, "###0.00") & "m，应按下式验算立杆屈曲支撑力", True, False)
        WriteSpace(1 * 16, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Fbn.BMP", 100, 100, True, False)
        WriteZWL_U_D("上式中N&i& = N&ut& = " & Format(f_Njmax, "###0.00") & "kN", True, False)

        ' Int truncates a positive quotient. For example, span 6.0 with spacing 0.9 gives
        ' Int(6.67) + 1 = 7 poles.
        jgss_bj_M1x = Int(Lc / L_fbsp) + 1

        WriteZWL_U_D("梁跨度方向立杆根数 n = L/l&a&+1 = " & Format(Lc, "###0.00") & "/" & Format(L_fbsp, "###0.00") & " + 1 = " & Format(jgss_bj_M1x, "###0"), True, False)
        ' 2*30 is the 60 in the printed formula. For example, n = 7 and f_Njmax = 10 give
        ' 7×10×(0.6 + 0.4/7)/60 = 0.767 kN.
        L_Cd_x = jgss_bj_M1x * f_Njmax * (0.6 + 0.4 / jgss_bj_M1x) / (2 * 30)
        WriteZWL_U_D("      F&bn& = S&Nj&(0.6+0.4/n)/60 = " & Format(jgss_bj_M1x, "###0") & "×" & Format(f_Njmax, "###0.000") & " × (0.6 + 0.4/" & Format(jgss_bj_M1x, "###0") & ") / 60 = " & Format(L_Cd_x, "###0.000") & "kN", True, False)
        ' The comparison is strict, so exactly 3.2 kN falls to the branch that requires two
        ' rotating couplers.
        If L_Cd_x < 3.2 Then
            WriteZWL_U_D("      计算立杆屈曲支撑力 F&bn& < [F&bn&]=3.2 kN", True, False)
            WriteZWL_U_D("      垂直梁截面方向水平杆接长可采用对接扣件连接。", True, False)
        Else
            WriteZWL_U_D("      计算立杆屈曲支撑力 F&bn& > [F&bn&]=3.2 kN", True, False)
            WriteZWL_U_D("      垂直梁截面方向水平杆接长应采用不少于两个旋转扣件搭接。", True, False)
        End If

        MyRTxt = Nothing
    End Sub


End Class
