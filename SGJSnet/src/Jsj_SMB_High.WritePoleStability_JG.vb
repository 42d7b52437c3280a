' Builds the pole stability section of a calculation report. It reads precomputed values, in a
' fixed order, from the already open sequential file nFileNum and writes them out as formatted
' text lines and formula images. WritePoleStability_JG first reports the effective length l0 for
' either a frame without scissor bracing or a braced frame, then the check without wind, then the
' check with wind loads. No engineering value is computed here apart from unit scaling for
' display. Whatever writes the file must emit every field in exactly the order these Input calls
' consume them.
Imports System
Imports System.Math
Imports System.Environment
Imports TxTextControl
Imports Xceed.Document.NET
Imports Xceed.Words.NET

Partial Public Class Jsj_SMB_High

    Inherits ClsBK


    ''' <summary>
    ''' 立杆稳定性计算书
    ''' </summary>
    ''' <param name="nType">1单立杆 2 双立杆</param>
    Public Sub WritePoleStability_JG(nFileNum As Integer, nType As Long, strPath As String)
        ' These locals are filled only by Input. Several are read again later and overwritten
        ' (fStep, nSpanX, nSpanY, fLoadA, fLoadB, fNwk, fLambda, fPhi, nFlag), so each holds
        ' whatever was read most recently.
        Dim fAlpha As Single
        Dim fAlphaX As Single
        Dim fAlphaY As Single
        Dim fWidth As Single
        Dim fBetaA As Single
        Dim fBetaH As Single
        Dim fPhi As Single
        Dim fStep As Single
        Dim fHeight As Single
        Dim fK As Single
        Dim fKx As Single
        Dim fKy As Single
        Dim fL0 As Single
        Dim fLa As Single
        Dim fLambda As Single
        Dim fMlk As Single
        Dim fMtk As Single
        Dim fMu As Single
        Dim fMuX As Single
        Dim fMuY As Single
        Dim fM As Single
        Dim fMwk As Single
        Dim fNe As Single
        Dim fNWind As Single
        Dim fNwk As Single
        Dim fPwk As Single
        Dim fLoadB As Single
        Dim fLoadA As Single
        Dim fArea As Single
        Dim fRadius As Single
        Dim fN As Single
        Dim fW As Single
        Dim fUs As Single
        Dim fUz As Single
        Dim fW0 As Single
        Dim fWk As Single
        Dim nScissorType As Integer
        Dim nFlag As Integer
        Dim nSpanY As Integer
        Dim nSpanX As Integer
        Dim nSteps As Integer
        Dim strTitle As String = ""

        ' The title is read only to keep the file position aligned; it is not written anywhere in
        ' this method.
        Input(nFileNum, strTitle)

        Dim myrichtxt As MyRechTxt2
        ' Borrows the rich-text control from the form; it is used here only to insert blank
        ' separator lines.
        myrichtxt = frmTestMyControl.MyRechTxt1

        ' nScissorType picks the branch. A value of 0 reads six fields (steps, K, α, μ, l0, h);
        ' any other value reads fourteen. The same test is repeated in the wind section, so both
        ' halves of the file must follow the same case.
        Input(nFileNum, nScissorType)
        If nScissorType = 0 Then
            Input(nFileNum, nSteps)
            Input(nFileNum, fK)
            Input(nFileNum, fAlpha)
            Input(nFileNum, fMu)
            Input(nFileNum, fL0)
            Input(nFileNum, fStep)

            WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)


            ' Text between & pairs and # pairs, such as n&z& and cm#2#, is formula notation handed
            ' to the writer helpers as is.
            WriteZWL_U_D("经计算立杆步数n&z& = " + Format(nSteps, "###0") + "，支撑结构的刚度比 " + "K = " + Format(fK, "###0.00"), True, False)
            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " + Format(fAlpha, "###0.00"), True, False)

            WriteZWL_U_D("依据规范附表B-1并对K和α做双向插值，可得计算长度系数" + " μ = " + Format(fMu, "###0.00"), True, False)

            ' The product μh is printed, not checked, because fL0 comes from the file. For
            ' example, μ=1.25 and h=1.20 print 1.25×1.20=1.50 m.
            WriteZWL_U_D("所以，立杆计算长度 l&0& = μh = " + Format(fMu, "###0.00") & "×" & Format(fStep, "###0.00") + "=" + Format(fL0, "###0.00") + " m", True, False)
        Else

            Input(nFileNum, nSpanX)
            Input(nFileNum, fKx)
            Input(nFileNum, fAlphaX)
            Input(nFileNum, fMuX)
            Input(nFileNum, nSpanY)
            Input(nFileNum, fKy)
            Input(nFileNum, fAlphaY)
            Input(nFileNum, fMuY)

            Input(nFileNum, fMu)
            Input(nFileNum, fBetaH)

            Input(nFileNum, fAlpha)
            Input(nFileNum, fBetaA)
            Input(nFileNum, fL0)
            Input(nFileNum, fStep)


            WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算", True, False)

            WriteZWL_U_D("x向取纵向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " + Format(nSpanX, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 " + "K = " + Format(fKx, "###0.00"), True, False)
            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " + Format(fAlphaX, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数" + " μ = " + Format(fMuX, "###0.00"), True, False)

            WriteZWL_U_D("x向取横向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " + Format(nSpanY, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 " + "K = " + Format(fKy, "###0.00"), True, False)
            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " + Format(fAlphaY, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数" + " μ = " + Format(fMuY, "###0.00"), True, False)

            ' fMu is read from the file rather than taken as Max(fMuX, fMuY), so the printed
            ' maximum relies on the file holding the larger value.
            WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数" + " μ = max(" + Format(fMuX, "###0.00") + "," + Format(fMuY, "###0.00") + ")=" + Format(fMu, "###0.00"), True, False)

            WriteZWL_U_D("依据规范表4.4.10并做插值可得高度修正系数 β&H& = " + Format(fBetaH, "###0.00"), True, False)
            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " + Format(fAlpha, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-5并对α和α&x&做双向插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " + Format(fBetaA, "###0.00"), True, False)

            ' Example: βH=1.00, βa=1.05, μ=1.30 and h=1.50 print a product of 2.05 m, provided the
            ' file's fL0 matches.
            WriteZWL_U_D("所以，立杆计算长度 l&0& = β&H&β&a&μh = " + Format(fBetaH, "###0.00") & "×" & Format(fBetaA, "###0.00") & "×" & Format(fMu, "###0.00") & "×" & Format(fStep, "###0.00") + "=" + Format(fL0, "###0.00") + " m", True, False)
        End If
        WriteZWL("不考虑风荷载时，立杆的稳定性计算公式", True, False)
        WriteSpace(16, False)
        ' The bitmap path is built by plain concatenation, so strPath must end with a path
        ' separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        ' nType 1 reads one field, N. nType 2 reads five: flag, N1, self-weight base, N2 and total
        ' N. Any other nType reads nothing here and leaves fN at zero, so the file must then hold
        ' none of these fields either.
        If nType = 1 Then
            Input(nFileNum, fN)
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N = " + Format(fN, "###0.00") + "kN", True, False)
        ElseIf nType = 2 Then
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，它包括：", True, False)
            ' This nFlag is read only to consume its field; it is overwritten before the first
            ' verdict tests it.
            Input(nFileNum, nFlag)
            Input(nFileNum, fLoadA)
            WriteSpace(16, False)
            WriteZWL_U_D("横杆的最大支座反力 N&1&=" + Format(fLoadA, "###0.00") + "kN (已经包括组合系数)", True, False)
            Input(nFileNum, fLoadB)
            ' fLoadA is read again here, replacing N1 with the steel self weight N2, which is
            ' printed as fDeadL_XiShu×fLoadB.
            Input(nFileNum, fLoadA)
            WriteSpace(16, False)
            WriteZWL_U_D("脚手架钢管的自重 N&2&=" + Format(fDeadL_XiShu, "###0.00") & "×" & Format(fLoadB, "###0.000") + "=" + Format(fLoadA, "###0.000") + "kN", True, False)
            Input(nFileNum, fN)
            WriteSpace(16, False)
            WriteZWL_U_D("所以立杆轴心压力设计值 N=N&1&+N&2& = " + Format(fN, "###0.000") + "kN", True, False)
        End If
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
        Input(nFileNum, fRadius)
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fRadius, "###0.00"), True, False)
        myrichtxt.InsertLineString("", False)
        Input(nFileNum, fArea)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " + Format(fArea, "###0.00"), True, False)
        Input(nFileNum, fW)
        WriteZWL_U_D("      W —— 立杆净截面抵抗矩(cm#3#)；W = " + Format(fW, "###0.00"), True, False)
        WriteZWL_U_D("      σ —— 钢管立杆抗压强度计算值 (N/mm#2#)；", True, False)
        ' From here fLoadA holds the design strength [f].
        Input(nFileNum, fLoadA)
        WriteZWL_U_D("    [f] —— 钢管立杆抗压强度设计值，[f] = " + Format(fLoadA, "###0.00") + "N/mm#2#；", True, False)
        WriteZWL_U_D("      l&0& —— 计算长度 (m)，l&0&=" + Format(fL0, "###0.00") + "；", True, False)
        Input(nFileNum, fLambda)
        Input(nFileNum, fPhi)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fL0, "###0.000") + "m；", True, False)
        ' Units are scaled for display only: l0 in metres ×1000 and i in cm ×10 both give
        ' millimetres. For example, l0=1.50 and i=1.58 print 1500/15.8.
        WriteZWL_U_D("     λ=l&0&/i=" + Format(fL0 * 1000, "###0") + "/" + Format(fRadius * 10, "###0.0") + "=" + Format(fLambda, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" + Format(fPhi, "###0.000"), True, False)
        ' fLoadA now becomes the stress σ and nFlag the pass flag; both values come from the file.
        Input(nFileNum, fLoadA)
        Input(nFileNum, nFlag)
        ' N in kN ×1000 gives newtons (N=12.5 prints 12500). A in cm² ×100 gives mm² and is
        ' concatenated without a format string.
        WriteZWL_U_D("     σ=" + Format(fN * 1000, "###0") + "/(" + Format(fPhi, "###0.000") + "×" & fArea * 100 & ")=" + Format(fLoadA, "###0.000") + "N/mm#2#,", False, False)

        ' Only a flag of exactly 1 counts as passing. Any other value writes the failure text and
        ' clears the global gblnOpt, which this method never sets back to True.
        If nFlag = 1 Then

            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)

            gblnOpt = False
        End If


        SetDefault(False)
        myrichtxt.InsertLineString("", False)

        WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL5.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " + Format(fArea, "###0.00"), True, False)
        WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " + Format(fW, "###0.00"), True, False)
        WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
        WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；", True, False)
        WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fRadius, "###0.00"), True, False)
        ' The wind inputs arrive in the order Wk, μz, μs, w0, la, pwk, which differs from the
        ' order in which they are printed.
        Input(nFileNum, fWk)
        Input(nFileNum, fUz)
        Input(nFileNum, fUs)
        Input(nFileNum, fW0)
        Input(nFileNum, fLa)
        Input(nFileNum, fPwk)
        WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " + Format(fUz, "###0.000") & "×" & Format(fUs, "###0.000") & "×" & Format(fW0, "###0.000"), False, False)
        WriteZWL_U_D("=" + Format(fWk, "###0.000") + "kN/m#2#", True, False)
        WriteZW_U_D("风荷载的线荷载标准值：p&wk&=W&k&×l&a& = " + Format(fWk, "###0.000") & "×" & Format(fLa, "###0.000"), False, False)
        WriteZWL_U_D("=" + Format(fPwk, "###0.000") + "kN/m", True, False)
        ' The unbraced branch reads eight fields (Nwk, H, B, MLK, h, MTK, nb, MWK). The braced
        ' branch reads seven (Nwk, H, B, nwa, MLK, h, MWK) and prints MWK as equal to MLK.
        If nScissorType = 0 Then
            Input(nFileNum, fNwk)
            Input(nFileNum, fHeight)
            Input(nFileNum, fWidth)
            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            WriteZW_U_D("  N&WK&=p&wk&H#2#/2B = " + Format(fPwk, "###0.000") & "×" & Format(fHeight, "###0.00") & "#2# / (2×" & Format(fWidth, "###0.00"), False, False)
            WriteZWL_U_D(") = " + Format(fNwk, "###0.000") + "kN", True, False)


            Input(nFileNum, fMlk)
            ' fStep and nSpanY are overwritten here with the values the file stores for the wind
            ' moment formulas.
            Input(nFileNum, fStep)
            Input(nFileNum, fMtk)
            Input(nFileNum, nSpanY)
            Input(nFileNum, fMwk)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " + Format(fPwk, "###0.000") & "×" & Format(fStep, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " + Format(fMlk, "###0.000") + "kN.m", True, False)



            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构引起的立杆弯矩标准值为：", True, False)
            WriteZW_U_D("  M&TK&=p&wk&hH / 2(n&b&+1) = " + Format(fPwk, "###0.000") & "×" & Format(fStep, "###0.00") & "×" & Format(fHeight, "###0.00") & " / 2 / (", False, False)
            ' Example: pwk=0.2, h=1.5, H=10 and nb=4 give 0.2×1.5×10/2/(4+1) = 0.300 kN.m, though
            ' the printed result is the file's fMtk.
            WriteZWL_U_D(Format(nSpanY, "###0") + "+1)= " + Format(fMtk, "###0.000") + "kN.m", True, False)



            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            WriteZW_U_D("  M&WK&=M&LK&+M&TK& = " + Format(fMlk, "###0.000") & "+" & Format(fMtk, "###0.00"), False, False)

            WriteZWL_U_D(" = " + Format(fMwk, "###0.000") + "kN.m", True, False)
        Else
            Input(nFileNum, fNwk)
            Input(nFileNum, fHeight)
            Input(nFileNum, fWidth)


            ' nSpanX now holds the nwa factor from the file, replacing the x span count printed
            ' earlier.
            Input(nFileNum, nSpanX)
            WriteZWL_U_D("风荷载作用于有剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            WriteZW_U_D("  N&WK&=n&wa&p&wk&H#2#/2B = " + Format(nSpanX, "###0.000") & "×" & Format(fPwk, "###0.000") & "×" & Format(fHeight, "###0.00") & "#2# / (2×" & Format(fWidth, "###0.00"), False, False)
            WriteZWL_U_D(") = " + Format(fNwk, "###0.000") + "kN", True, False)

            Input(nFileNum, fMlk)
            Input(nFileNum, fStep)
            Input(nFileNum, fMwk)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " + Format(fPwk, "###0.000") & "×" & Format(fStep, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " + Format(fMlk, "###0.000") + "kN.m", True, False)
            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            WriteZWL_U_D("  M&WK&=M&LK& = " + Format(fMwk, "###0.000") + "kN.m", True, False)


        End If

        Input(nFileNum, fM)

        ' γQ is printed from the class field fLiveL_XiShu, but fM is the file's value and is not
        ' recomputed.
        WriteZWL_U_D("风荷载引起的立杆弯矩设计值为：M=γ&Q&M&WK& = " + Format(fLiveL_XiShu, "###0.00") & "×" & Format(fMwk, "###0.000") & "=" & Format(fM, "###0.000") + "kN.m", True, False)

        Input(nFileNum, fNWind)
        Input(nFileNum, fLoadA)
        Input(nFileNum, fLoadB)
        ' fLoadA and fLoadB are reused for the two axial load terms, and fNwk is read again, so
        ' the axial formula prints these latest values.
        Input(nFileNum, fNwk)

        WriteZWL_U_D("立杆轴力设计值为：", True, False)
        WriteZW_U_D("  N=γ&G&N&GK&+Ψ&Q&γ&Q&(N&QK&+N&WK&) = ", False, False)
        ' nType 1 prints the fixed factors 1.2 and 0.9 around the file values. Any other type
        ' prints fLoadA with no factor in front, followed by fDeadL_XiShu×fLoadB.
        If nType = 1 Then
            WriteZW_U_D("1.2×" & Format(fLoadA, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fLoadB, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×", False, False)
            WriteZWL_U_D(Format(fNwk, "###0.000") + " = " + Format(fNWind, "###0.000") + "kN", True, False)
        Else
            WriteZW_U_D(Format(fLoadA, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fLoadB, "###0.000") & "+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×", False, False)
            WriteZWL_U_D(Format(fNwk, "###0.000") + " = " + Format(fNWind, "###0.000") + "kN", True, False)
        End If
        ' λ and φ are read again for the wind check, so they may differ from the values shown in
        ' the check without wind.
        Input(nFileNum, fLambda)
        Input(nFileNum, fPhi)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fL0, "###0.000") + "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" + Format(fL0 * 1000, "###0") + "/" + Format(fRadius * 10, "###0.0") + "=" + Format(fLambda, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" + Format(fPhi, "###0.000"), True, False)


        Input(nFileNum, fNe)
        WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " + Format(fNe, "###0.000") + "kN", True, False)


        Input(nFileNum, fLoadA)
        Input(nFileNum, nFlag)
        ' M in kN·m ×10⁶ gives N·mm, W in cm³ ×1000 gives mm³, and N'E in kN ×1000 gives N. For
        ' example, M=0.25 and W=5.08 print 250000/5080. The 1.1 amplification factor is fixed
        ' text.
        WriteZWL_U_D("     σ=" + Format(fNWind * 1000, "###0") + "/(" + Format(fPhi, "###0.000") + "×" & fArea * 100 & ")+" + Format(fM * 1000 * 1000, "###0") + "/" + Format(fW * 1000, "###0") + "/(1-1.1×" + Format(fPhi, "###0.000") + "×" + Format(fNWind * 1000, "###0") + "/" + Format(fNe * 1000, "###0") + ")=" + Format(fLoadA, "###0.000") + "N/mm#2#,", True, False)

        ' Same verdict rule as the check without wind: only a flag of 1 passes, and any other
        ' value clears gblnOpt.
        If nFlag = 1 Then

            WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else

            WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)

            gblnOpt = False

        End If
        SetDefault(False)
        myrichtxt.InsertLineString("", False)

        ' Only the local reference is released; the form still owns its control.
        myrichtxt = Nothing
    End Sub


End Class
