' Reads a block of precomputed pole stability results from an open sequential file and writes them
' out as a formatted calculation report through the class's text-writer helpers. Every Input call
' takes the next field by position, so the read order here must match exactly the order in which
' the values were written. The first flag chooses between an unbraced and a braced frame layout,
' and the same flag later decides which wind-load fields follow. nType decides how the axial force
' N is read and shown. The stability check is then shown twice, without and with wind, and a
' failing result in either clears gblnOpt.
Option Explicit On
Imports System.Math
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

#Region "结果输出"

    ''' <summary>
    ''' nFileNum must be open for input and positioned at the start of this block. strPath is joined
    ''' directly to "BMP\...", so it needs a trailing separator. For an nType other than 1 or 2, no
    ''' N is read and the no-wind stress line prints N as 0.
    ''' </summary>
    Public Sub WritePoleStability_JG(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' nTYpe    1--爬架;   2---支撑架
        Dim Temp As String = ""
        Dim nTemp1 As Integer

        ' Takes the leading field and throws it away, so that the following reads stay aligned.
        Input(nFileNum, Temp)
        Dim mrt As MyRechTxt2
        ' mrt points at the shared rich-text control on the test form. It is only used here to
        ' insert blank lines, and the local reference is cleared at the end.
        mrt = frmTestMyControl.MyRechTxt1       '最重要必有的语句


        ' nTemp1 = 0 selects the unbraced frame; any other value selects the braced frame. The
        ' flag is checked again at the wind section, so both branches must consume fields written
        ' by the same case.
        Input(nFileNum, nTemp1)

        ' Declared outside the branch because the effective length l0 (fjsxsk, in m) and the step
        ' h (fjs_b_MIN) are both printed later in the stability checks.
        Dim fjsxsk As Single
        Dim fjs_b_MIN As Single

        If nTemp1 = 0 Then
            Dim n_zg As Integer

            Dim fxaoxyzh As Single
            Dim fjsxsk1 As Single
            Dim fjs_A_b As Single

            ' Six fields in fixed order: step count, stiffness ratio K, α, μ, l0 and h.
            Input(nFileNum, n_zg)
            Input(nFileNum, fxaoxyzh)
            Input(nFileNum, fjs_A_b)
            Input(nFileNum, fjsxsk1)
            Input(nFileNum, fjsxsk)
            Input(nFileNum, fjs_b_MIN)

            WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)
            WriteZWL_U_D("经计算立杆步数n&z& = " & Format(n_zg, "###0") & "，支撑结构的刚度比 K = " & Format(fxaoxyzh, "###0.00"), True, False)


            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(fjs_A_b, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-1并对K和α做双向插值，可得计算长度系数 μ = " & Format(fjsxsk1, "###0.00"), True, False)

            ' Nothing is recomputed here, and the stored l0 is printed as is. For example, μ=1.50
            ' and h=1.20 produce "1.50×1.20=1.80 m".
            WriteZWL_U_D("所以，立杆计算长度 l&0& = μh = " & Format(fjsxsk1, "###0.00") & "×" & Format(fjs_b_MIN, "###0.00") & "=" & Format(fjsxsk, "###0.00") & " m", True, False)

        Else
            Dim n_zg As Integer

            Dim fxaoxyzh As Single
            Dim fjs_A_b As Single

            Dim fxzb_c As Single
            Dim ndrbc_zg As Integer
            Dim fjs_K, fjs_A, fjs_l, fjs_l1, fjs_l_min, fjsHall, fjsA_l_min As Single

            ' The braced case reads fourteen fields. There are two groups of four, one per
            ' direction (count, K, α, μ), followed by the governing μ, βH, α, βa, l0 and h.
            Input(nFileNum, n_zg)
            Input(nFileNum, fxaoxyzh)
            Input(nFileNum, fjs_A_b)
            Input(nFileNum, fjs_l)

            Input(nFileNum, ndrbc_zg)
            Input(nFileNum, fjs_K)
            Input(nFileNum, fjs_A)
            Input(nFileNum, fjs_l1)

            Input(nFileNum, fjs_l_min)
            Input(nFileNum, fjsHall)
            Input(nFileNum, fjsA_l_min)
            Input(nFileNum, fxzb_c)

            Input(nFileNum, fjsxsk)
            Input(nFileNum, fjs_b_MIN)

            WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算", True, False)

            WriteZWL_U_D("x向取纵向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(n_zg, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 K = " & Format(fxaoxyzh, "###0.00"), True, False)

            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(fjs_A_b, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(fjs_l, "###0.00"), True, False)


            WriteZWL_U_D("x向取横向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(ndrbc_zg, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 K = " & Format(fjs_K, "###0.00"), True, False)

            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(fjs_A, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(fjs_l1, "###0.00"), True, False)

            ' The larger μ is not taken here; fjs_l_min is printed as read. For example,
            ' max(1.20,1.35)=1.35.
            WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数 μ = max(" & Format(fjs_l, "###0.00") & "," & Format(fjs_l1, "###0.00") & ")=" & Format(fjs_l_min, "###0.00"), True, False)

            WriteZWL_U_D("依据规范表4.4.10并做插值可得高度修正系数 β&H& = " & Format(fjsHall, "###0.00"), True, False)

            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(fjsA_l_min, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-5并对α和α&x&做双向插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " & Format(fxzb_c, "###0.00"), True, False)

            ' Worked example: βH=1.05, βa=1.10, μ=1.35 and h=1.20 give about 1.87 m. The printed
            ' result is the stored fjsxsk, not this product.
            WriteZWL_U_D("所以，立杆计算长度 l&0& = β&H&β&a&μh = " & Format(fjsHall, "###0.00") & "×" & Format(fxzb_c, "###0.00") & "×" & Format(fjs_l_min, "###0.00") & "×" & Format(fjs_b_MIN, "###0.00") & "=" & Format(fjsxsk, "###0.00") & " m", True, False)
        End If

        WriteZWL("不考虑风荷载时，立杆的稳定性计算公式", True, False)

        WriteSpace(16, False)
        ' Draws the formula image from the BMP subfolder of strPath at 100×100.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)

        SetDefault(False)
        Dim ftemp4 As Single
        Dim nPD As Integer
        ' nType 1 reads N in one field. nType 2 reads five fields: a flag (overwritten before it
        ' is used), N1, the self-weight base, N2 and then N.
        If nType = 1 Then
            Input(nFileNum, ftemp4)
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N = " & Format(ftemp4, "###0.00") & "kN", True, False)
        ElseIf nType = 2 Then
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，它包括：", True, False)
            Dim fPlgA As Single
            Input(nFileNum, nPD)
            Input(nFileNum, fPlgA)
            WriteSpace(16, False)
            WriteZWL_U_D("横杆的最大支座反力 N&1&=" & Format(fPlgA, "###0.00") & "kN (已经包括组合系数)", True, False)
            Dim fGGZ_N2 As Single
            Input(nFileNum, fGGZ_N2)
            ' fPlgA is reused. It held N1, which has already been printed, and now holds N2.
            ' fDeadL_XiShu is a class-level factor that is not read from the file.
            Input(nFileNum, fPlgA)
            WriteSpace(16, False)
            WriteZWL_U_D("脚手架钢管的自重 N&2&=" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fGGZ_N2, "###0.000") & "=" & Format(fPlgA, "###0.000") & "kN", True, False)

            Input(nFileNum, ftemp4)
            WriteSpace(16, False)
            WriteZWL_U_D("所以立杆轴心压力设计值 N=N&1&+N&2& = " & Format(ftemp4, "###0.000") & "kN", True, False)
        End If


        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)

        Dim fPoll_R As Single
        Input(nFileNum, fPoll_R)
        ' i is in cm, and it is converted to mm when λ is shown below.
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fPoll_R, "###0.00"), True, False)

        mrt.InsertLineString("", False)

        Dim fPoll_ArKN As Single
        Input(nFileNum, fPoll_ArKN)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(fPoll_ArKN, "###0.00"), True, False)

        Dim fPoll_WArKN As Single
        Input(nFileNum, fPoll_WArKN)
        WriteZWL_U_D("      W —— 立杆净截面抵抗矩(cm#3#)；W = " & Format(fPoll_WArKN, "###0.00"), True, False)
        WriteZWL_U_D("      σ —— 钢管立杆抗压强度计算值 (N/mm#2#)；", True, False)
        Dim fJG_T As Single
        Input(nFileNum, fJG_T)
        WriteZWL_U_D("    [f] —— 钢管立杆抗压强度设计值，[f] = " & Format(fJG_T, "###0.00") & "N/mm#2#；", True, False)

        WriteZWL_U_D("      l&0& —— 计算长度 (m)，l&0&=" & Format(fjsxsk, "###0.00") & "；", True, False)
        Dim fJG_lamd As Single
        Dim fJG_js As Single
        Input(nFileNum, fJG_lamd)
        Input(nFileNum, fJG_js)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(fjsxsk, "###0.000") & "m；", True, False)
        ' The display converts units so that λ is unitless: l0 in m ×1000 gives mm, and i in cm
        ' ×10 gives mm. For example, 1.80 m and 1.59 cm give 1800/15.9. λ itself is the stored
        ' value.
        WriteZWL_U_D("     λ=l&0&/i=" & Format(fjsxsk * 1000, "###0") & "/" & Format(fPoll_R * 10, "###0.0") & "=" & Format(fJG_lamd, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" & Format(fJG_js, "###0.000"), True, False)

        Dim fLgA_r As Single
        ' σ and the pass flag are read as results. This code does no comparison with [f].
        Input(nFileNum, fLgA_r)
        Input(nFileNum, nPD)

        ' N in kN ×1000 gives newtons, and A in cm² ×100 gives mm², so σ is in N/mm². A is
        ' concatenated without Format, so it shows the default Single text. False keeps the
        ' verdict on the same line.
        WriteZWL_U_D("     σ=" & Format(ftemp4 * 1000, "###0") & "/(" & Format(fJG_js, "###0.000") & "×" & fPoll_ArKN * 100 & ")=" & Format(fLgA_r, "###0.000") & "N/mm#2#,", False, False)
        ' Only 1 counts as a pass. Any other value writes the warning with different style flags
        ' and clears the shared gblnOpt.
        If nPD = 1 Then
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)

        mrt.InsertLineString("", False)

        WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)


        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL5.BMP", 100, 100, True, False)

        SetDefault(False)

        WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(fPoll_ArKN, "###0.00"), True, False)
        WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(fPoll_WArKN, "###0.00"), True, False)
        WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
        WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；", True, False)
        WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)

        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fPoll_R, "###0.00"), True, False)

        Dim fPoll_FJXFL As Single
        Dim fPoll_fzfhz_C As Single
        Dim fPoll_fzfyh_C As Single
        Dim fPoll_fzfsys As Single
        Dim fPoll_Wk As Single
        Dim fPoll_lalg As Single
        ' The read order differs from the print order. Wk comes first, then μz, μs, w0, la and
        ' finally the line load p_wk.
        Input(nFileNum, fPoll_Wk)
        Input(nFileNum, fPoll_fzfhz_C)
        Input(nFileNum, fPoll_fzfyh_C)
        Input(nFileNum, fPoll_fzfsys)
        Input(nFileNum, fPoll_lalg)
        Input(nFileNum, fPoll_FJXFL)
        WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(fPoll_fzfhz_C, "###0.000") & "×" & Format(fPoll_fzfyh_C, "###0.000") & "×" & Format(fPoll_fzfsys, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(fPoll_Wk, "###0.000") & "kN/m#2#", True, False)

        WriteZW_U_D("风荷载的线荷载标准值：p&wk&=W&k&×l&a& = " & Format(fPoll_Wk, "###0.000") & "×" & Format(fPoll_lalg, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(fPoll_FJXFL, "###0.000") & "kN/m", True, False)

        Dim fjs_WCW As Single
        ' The same frame flag as at the start. The unbraced case reads 3 fields and then 5, while
        ' the braced case reads 4 and then 3.
        If nTemp1 = 0 Then
            Dim fjs_WCH, fjs_H, fjs_B As Single
            Input(nFileNum, fjs_WCH)
            Input(nFileNum, fjs_H)
            Input(nFileNum, fjs_B)
            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            WriteZW_U_D("  N&WK&=p&wk&H#2#/2B = " & Format(fPoll_FJXFL, "###0.000") & "×" & Format(fjs_H, "###0.00") & "#2# / (2×" & Format(fjs_B, "###0.00"), False, False)
            WriteZWL_U_D(") = " & Format(fjs_WCH, "###0.000") & "kN", True, False)

            Dim fjs_WCL_Lb, fjsWwz_a As Single
            Dim nb As Integer
            Input(nFileNum, fjs_WCL_Lb)
            ' The step h is read again and overwrites fjs_b_MIN. From here on, l0 is printed from
            ' fjsxsk, which is unchanged.
            Input(nFileNum, fjs_b_MIN)
            Input(nFileNum, fjsWwz_a)
            Input(nFileNum, nb)
            Input(nFileNum, fjs_WCW)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " & Format(fPoll_FJXFL, "###0.000") & "×" & Format(fjs_b_MIN, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " & Format(fjs_WCL_Lb, "###0.000") & "kN.m", True, False)

            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构引起的立杆弯矩标准值为：", True, False)
            ' M_TK uses nb as the count n_b in the divisor 2(n_b+1). It is printed as an integer
            ' followed by the literal "+1".
            WriteZW_U_D("  M&TK&=p&wk&hH / 2(n&b&+1) = " & Format(fPoll_FJXFL, "###0.000") & "×" & Format(fjs_b_MIN, "###0.00") & "×" & Format(fjs_H, "###0.00") & " / 2 / (", False, False)
            WriteZWL_U_D(Format(nb, "###0") & "+1)= " & Format(fjsWwz_a, "###0.000") & "kN.m", True, False)

            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            WriteZW_U_D("  M&WK&=M&LK&+M&TK& = " & Format(fjs_WCL_Lb, "###0.000") & "+" & Format(fjsWwz_a, "###0.00"), False, False)
            WriteZWL_U_D(" = " & Format(fjs_WCW, "###0.000") & "kN.m", True, False)
        Else

            Dim fjs_WCH, fjs_H, fjs_B As Single
            Input(nFileNum, fjs_WCH)
            Input(nFileNum, fjs_H)
            Input(nFileNum, fjs_B)
            Dim nb As Integer
            Input(nFileNum, nb)
            WriteZWL_U_D("风荷载作用于有剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            ' In the braced layout, nb is read as the multiplier n_wa shown in front of p_wk.
            WriteZW_U_D("  N&WK&=n&wa&p&wk&H#2#/2B = " & Format(nb, "###0.000") & "×" & Format(fPoll_FJXFL, "###0.000") & "×" & Format(fjs_H, "###0.00") & "#2# / (2×" & Format(fjs_B, "###0.00"), False, False)
            WriteZWL_U_D(") = " & Format(fjs_WCH, "###0.000") & "kN", True, False)

            Dim fjs_WCL_Lb As Single
            Input(nFileNum, fjs_WCL_Lb)
            Input(nFileNum, fjs_b_MIN)
            Input(nFileNum, fjs_WCW)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " & Format(fPoll_FJXFL, "###0.000") & "×" & Format(fjs_b_MIN, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " & Format(fjs_WCL_Lb, "###0.000") & "kN.m", True, False)

            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            ' In the braced case the wind moment is only the local term M_LK, so fjs_WCW is
            ' printed alone.
            WriteZWL_U_D("  M&WK&=M&LK& = " & Format(fjs_WCW, "###0.000") & "kN.m", True, False)
        End If


        Dim fPl_WC_DJM As Single
        Input(nFileNum, fPl_WC_DJM)

        ' The design moment is the class-level live-load factor times M_WK. For example,
        ' 1.40×0.120 is shown with the stored result 0.168.
        WriteZWL_U_D("风荷载引起的立杆弯矩设计值为：M=γ&Q&M&WK& = " & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fjs_WCW, "###0.000") & "=" & Format(fPl_WC_DJM, "###0.000") & "kN.m", True, False)

        ' Read order: design N, then the three terms that are shown in the combination formula.
        Dim fJGN_N, fJG_N, fJG_Nq, fPl_NQK As Single
        Input(nFileNum, fJGN_N)
        Input(nFileNum, fJG_N)
        Input(nFileNum, fJG_Nq)
        Input(nFileNum, fPl_NQK)

        WriteZWL_U_D("立杆轴力设计值为：", True, False)
        WriteZW_U_D("  N=γ&G&N&GK&+Ψ&Q&γ&Q&(N&QK&+N&WK&) = ", False, False)

        ' nType 1 prints fixed factors, 1.2 on the dead load and 0.9×γQ on both live terms. The
        ' other case prints fJG_N unfactored and applies fDeadL_XiShu to fJG_Nq.
        If nType = 1 Then
            WriteZW_U_D("1.2×" & Format(fJG_N, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fJG_Nq, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×", False, False)

            WriteZWL_U_D(Format(fPl_NQK, "###0.000") & " = " & Format(fJGN_N, "###0.000") & "kN", True, False)
        Else
            WriteZW_U_D(Format(fJG_N, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fJG_Nq, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×", False, False)

            WriteZWL_U_D(Format(fPl_NQK, "###0.000") & " = " & Format(fJGN_N, "###0.000") & "kN", True, False)
        End If

        ' λ and φ are read again for the wind case and reuse the same variables.
        Input(nFileNum, fJG_lamd)
        Input(nFileNum, fJG_js)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(fjsxsk, "###0.000") & "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" & Format(fjsxsk * 1000, "###0") & "/" & Format(fPoll_R * 10, "###0.0") & "=" & Format(fJG_lamd, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" & Format(fJG_js, "###0.000"), True, False)

        Dim fPl_El As Single
        Input(nFileNum, fPl_El)

        WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " & Format(fPl_El, "###0.000") & "kN", True, False)

        Input(nFileNum, fLgA_r)
        Input(nFileNum, nPD)
        ' Units are converted for display: M in kN·m ×10⁶ gives N·mm, W in cm³ ×1000 gives mm³,
        ' and N and N'E in kN ×1000 give newtons. The amplification term 1−1.1φN/N'E is shown
        ' symbolically, and σ is the stored value.
        WriteZWL_U_D("     σ=" & Format(fJGN_N * 1000, "###0") & "/(" & Format(fJG_js, "###0.000") & "×" & fPoll_ArKN * 100 & ")+" & Format(fPl_WC_DJM * 1000 * 1000, "###0") & "/" & Format(fPoll_WArKN * 1000, "###0") & "/(1-1.1×" & Format(fJG_js, "###0.000") & "×" & Format(fJGN_N * 1000, "###0") & "/" & Format(fPl_El * 1000, "###0") & ")=" & Format(fLgA_r, "###0.000") & "N/mm#2#,", True, False)

        ' The same pass rule as the no-wind check: only 1 passes, and a failure clears gblnOpt.
        If nPD = 1 Then
            WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)

        mrt.InsertLineString("", False)

        ' Releases only the local reference to the form's control.
        mrt = Nothing
    End Sub


#End Region


End Class
