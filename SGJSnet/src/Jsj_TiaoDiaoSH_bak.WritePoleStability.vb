' Writes the pole-stability part of a scaffold calculation report into a shared rich-text control.
' It reads precomputed values one field at a time from an already-open sequential file and turns
' them into text, pictures and formulas. Apart from unit conversions for display and one
' slenderness ratio, every number and every pass/fail verdict comes from the file, so the order
' and count of Input calls must match exactly what the producer wrote. A mode code first picks an
' optional unloading section, then the no-wind stability check follows. A flag decides whether the
' wind check comes after it, and each failed check clears gblnOpt.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Jsj_TiaoDiaoSH_bak
	Inherits SGJSnet.ClsBK
    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at this section's
    ''' first field. strPath is joined directly to "BMP\..." and to InsertLaDing, so it must already
    ''' end with a path separator.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        '计算脚手架立杆的稳定性
        '输入参数：nFileNum  ——文件代号
        Dim msngBeamSigma, K_12_Hg, K_12_Bg, K_12_Dg, K_12_H, K_12_B, K_12_D, K_Fa1, K_Fa2, K_lo, K_l, K_dimen As Single
        Dim ntemp, nJET_Num, nWindQoz_Kn, nXiHe_DianS, nDiaRing As Integer
        Dim nChoice As Integer
        Dim FcSigma_P As Double
        Dim C_POL As Single
        Dim strContent As String = ""
        Dim MR As MyRechTxt2
        ' Reads one leading string field to move the reader onto the mode code. Its value is
        ' overwritten before strContent is next printed.
        Input(nFileNum, strContent)
        MR = mdlPublic.frmTestMyControl.MyRechTxt1
        ' Mode 1 prints a note only, 2 the elastic-support layout with a per-point table, and 3
        ' the full-unloading layout. Any other value writes no unloading text at all.
        Input(nFileNum, nXiHe_DianS) '卸荷吊点排列方式
        ' Read in every mode, even 1 where it is never printed, so the two-field prefix before the
        ' mode-specific data is fixed.
        Input(nFileNum, nJET_Num) '卸荷吊点数
        ' Mode 1 reads nothing beyond the two codes, so the stability data must follow immediately
        ' in the file.
        If nXiHe_DianS = 1 Then
            MR.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            MR.InsertLineString("", False)
        ElseIf nXiHe_DianS = 2 Then
            MR.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MR.InsertLineString("", False)
            MR.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            MR.InsertLineString("", False)
            MR.InsertString("在脚手架全高范围内增加" & VB.Strings.Format(nJET_Num, "###0") & "吊点；", False)
            MR.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MR.InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True, False)
            SetDefault(False)
            MR.InsertLineString("", False)
            MR.InsertString("经过计算得到", False)
            MR.InsertLineString("", False)
            ' Four values for the first angle line: numerator, two denominator terms, and the
            ' result. The arctangent is printed from the file and never computed here.
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_Dg)
            Input(nFileNum, K_12_H)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MR.InsertString("=arctg[" & VB.Strings.Format(K_12_Hg, "###0.00"), False)
            MR.InsertString("/(" & VB.Strings.Format(K_12_Bg, "###0.00"), False)
            MR.InsertString("+" & VB.Strings.Format(K_12_Dg, "###0.00"), False)
            MR.InsertString(")]=" & VB.Strings.Format(K_12_H, "###0.000"), False)
            MR.InsertLineString("", False)
            ' Second angle line takes only three fields, and K_12_Dg now carries the printed
            ' result rather than a denominator term.
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_Dg)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MR.InsertString("=arctg[" & VB.Strings.Format(K_12_Hg, "###0.00"), False)
            MR.InsertString("/" & VB.Strings.Format(K_12_Bg, "###0.00"), False)
            MR.InsertString("]=" & VB.Strings.Format(K_12_Dg, "###0.000"), False)
            MR.InsertLineString("", False)
            MR.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            MR.InsertLineString("", False)
            ' Eight fields per hanging point, top to bottom. With nJET_Num = 3 this consumes 24
            ' fields. A count of 0 or less skips the loop and reads none, so the count must agree
            ' with what the file holds.
            For ntemp = 1 To nJET_Num
                Input(nFileNum, K_12_Hg)
                Input(nFileNum, K_12_Bg)
                Input(nFileNum, K_12_Dg)
                Input(nFileNum, K_12_H)
                Input(nFileNum, K_12_B)
                Input(nFileNum, K_12_D)
                Input(nFileNum, K_Fa1)
                Input(nFileNum, K_Fa2)
                WriteSpace(4)
                MR.InsertString("P1=" & VB.Strings.Format(K_12_Hg, "###0.00") & "  ", False)
                MR.InsertString("P2=" & VB.Strings.Format(K_12_Bg, "###0.00") & "  ", False)
                MR.InsertString("Z1=" & VB.Strings.Format(K_12_Dg, "###0.00") & "  ", False)
                MR.InsertString("Z2=" & VB.Strings.Format(K_12_H, "###0.00") & "  ", False)
                MR.InsertString("T1=" & VB.Strings.Format(K_12_B, "###0.00") & "  ", False)
                MR.InsertString("T2=" & VB.Strings.Format(K_12_D, "###0.00") & "  ", False)
                MR.InsertString("N1=" & VB.Strings.Format(K_Fa1, "###0.00") & "  ", False)
                MR.InsertString("N2=" & VB.Strings.Format(K_Fa2, "###0.00") & "  ", False)
                MR.InsertLineString("", False)
            Next ntemp
            MR.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            MR.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN和", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            MR.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN和", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            ' Four fields: maximum rope tension (K_12_Hg), required breaking force (K_12_Bg),
            ' multiplier (K_12_H) and divisor (K_12_B). They are printed as H×Hg/B = Bg, but the
            ' product is never checked against Bg.
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_H)
            Input(nFileNum, K_12_B)
            MR.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            MR.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MR.InsertString(VB.Strings.Format(K_12_H, "###0.000") & "×", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "/", False)
            MR.InsertString(VB.Strings.Format(K_12_B, "###0.000") & "=", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            '钢丝绳数据
            Input(nFileNum, strContent)
            SetRed_Color(False)
            MR.InsertString(strContent, False)
            MR.InsertLineString("", False)
            SetDefault(False)
            '计算吊环的强度
            MR.InsertString("吊环强度计算公式为    ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MR.InsertString(" = N / A < [f]", False)
            MR.InsertLineString("", False)
            MR.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)
            MR.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MR.InsertLineString("", False)
            SetRed_Color(False)
            ' A force and an integer ring diameter. The formula is shown with exponent 1/2, i.e. a
            ' square root, but the diameter printed is the file's integer, formatted without
            ' decimals.
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, nDiaRing)
            MR.InsertString("经过计算得到，选择吊环的直径要至少", False)
            MR.InsertString("(" & VB.Strings.Format(K_12_Hg, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MR.InsertString("=" & VB.Strings.Format(nDiaRing, "###0") & "mm。", False)
            MR.InsertLineString("", False)
            SetDefault(False)
        ElseIf nXiHe_DianS = 3 Then
            MR.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MR.InsertLineString("", False)
            MR.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            MR.InsertLineString("", False)
            MR.InsertString("在脚手架全高范围内增加" & VB.Strings.Format(nJET_Num, "###0") & "吊点；", False)
            MR.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MR.InsertLineString("", False)
            MR.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            MR.InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True, False)
            SetDefault(False)
            MR.InsertLineString("", False)
            MR.InsertString("经过计算得到", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_Dg)
            Input(nFileNum, K_12_H)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MR.InsertString("=arctg[" & VB.Strings.Format(K_12_Hg, "###0.00"), False)
            MR.InsertString("/(" & VB.Strings.Format(K_12_Bg, "###0.00"), False)
            MR.InsertString("+" & VB.Strings.Format(K_12_Dg, "###0.00"), False)
            MR.InsertString(")]=" & VB.Strings.Format(K_12_H, "###0.000"), False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_Dg)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MR.InsertString("=arctg[" & VB.Strings.Format(K_12_Hg, "###0.00"), False)
            MR.InsertString("/" & VB.Strings.Format(K_12_Bg, "###0.00"), False)
            MR.InsertString("]=" & VB.Strings.Format(K_12_Dg, "###0.000"), False)
            MR.InsertLineString("", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            MR.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN和", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            MR.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN和", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            MR.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            MR.InsertLineString("", False)
            ' One fixed set of four values, T1, T2, F1, F2, independent of nJET_Num.
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_H)
            Input(nFileNum, K_12_B)
            MR.InsertString("T1=" & VB.Strings.Format(K_12_Hg, "###0.00") & "  ", False)
            MR.InsertString("T2=" & VB.Strings.Format(K_12_Bg, "###0.00") & "  ", False)
            MR.InsertString("F1=" & VB.Strings.Format(K_12_H, "###0.00") & "  ", False)
            MR.InsertString("F2=" & VB.Strings.Format(K_12_B, "###0.00") & "  ", False)
            MR.InsertLineString("", False)
            MR.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            MR.InsertLineString("", False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, K_12_Bg)
            Input(nFileNum, K_12_H)
            Input(nFileNum, K_12_B)

            MR.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)

            MR.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MR.InsertString(VB.Strings.Format(K_12_H, "###0.000") & "×", False)
            MR.InsertString(VB.Strings.Format(K_12_Hg, "###0.000") & "/", False)
            MR.InsertString(VB.Strings.Format(K_12_B, "###0.000") & "=", False)
            MR.InsertString(VB.Strings.Format(K_12_Bg, "###0.000") & "kN。", False)
            MR.InsertLineString("", False)
            '钢丝绳数据
            Input(nFileNum, strContent)
            SetRed_Color(False)
            MR.InsertString(strContent, False)
            MR.InsertLineString("", False)
            SetDefault(False)
            '计算吊环的强度
            MR.InsertString("吊环强度计算公式为     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MR.InsertString(" = T / A < [f]", False)
            MR.InsertLineString("", False)
            MR.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)
            MR.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MR.InsertLineString("", False)
            SetRed_Color(False)
            Input(nFileNum, K_12_Hg)
            Input(nFileNum, nDiaRing)
            MR.InsertString("经过计算得到，选择吊环的直径要至少", False)
            MR.InsertString("(" & VB.Strings.Format(K_12_Hg, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MR.InsertString("=" & VB.Strings.Format(nDiaRing, "###0") & "mm。", False)
            MR.InsertLineString("", False)
            SetDefault(False)
        End If
        '计算挑架立杆的稳定性
        WriteT3("1.不考虑风荷载时,挑架立杆的稳定性计算", False)

        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        ' Axial force N in kN, later multiplied by 1000 to show newtons.
        Input(nFileNum, C_POL)
        MR.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & VB.Strings.Format(C_POL, "###0.000") & "kN；", False)
        MR.InsertLineString("", False)

        ' K_lo holds the radius of gyration i in cm, later times 10 to show millimetres.
        Input(nFileNum, K_lo)
        MR.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & VB.Strings.Format(K_lo, "###0.00") & "cm；", False)
        MR.InsertLineString("", False)

        MR.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        MR.InsertLineString("", False)

        Input(nFileNum, K_dimen)
        MR.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & VB.Strings.Format(K_dimen, "###0.000") & "；", False)
        MR.InsertLineString("", False)

        ' K_12_D is the step h in m and K_l the length l0 read from the file. For u = 1.5 and h =
        ' 1.8 the printed product is 1.155×1.5×1.8, which only matches if the file's l0 is about
        ' 3.119.
        Input(nFileNum, K_12_D)
        Input(nFileNum, K_l)
        MR.InsertString("　　 l", False)
        WriteDownNote("0", False)
        MR.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        MR.InsertString(" = kuh 确定，l", False)
        WriteDownNote("0", False)
        MR.InsertString("=1.155×" & VB.Strings.Format(K_dimen, "###0.000"), False)
        MR.InsertString("×" & VB.Strings.Format(K_12_D, "###0.000"), False)
        MR.InsertString("=" & VB.Strings.Format(K_l, "###0.000") & "m；", False)
        MR.InsertLineString("", False)
        ' Net section area in cm², times 100 to show mm² in the stress formula.
        Input(nFileNum, K_12_H)
        MR.InsertString("　　 A", False)
        MR.InsertString(" —— 立杆净截面面积，A", False)
        MR.InsertString("=" & VB.Strings.Format(K_12_H, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        MR.InsertString("；", False)
        MR.InsertLineString("", False)
        ' Section modulus in cm³. In this part it is only printed, and it enters the formula only
        ' in the wind part.
        Input(nFileNum, K_Fa2)
        MR.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        MR.InsertString("=" & VB.Strings.Format(K_Fa2, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        MR.InsertString("；", False)
        MR.InsertLineString("", False)
        ' Slenderness read from the file, shown as l0 in mm over i in mm. i = 1.58 cm prints as 16
        ' because "###0" rounds 15.8.
        Input(nFileNum, K_12_B)
        MR.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        MR.InsertString(" —— 长细比，为", False)
        MR.InsertString(VB.Strings.Format(K_l * 1000, "###0") & "/", False)
        MR.InsertString(VB.Strings.Format(K_lo * 10, "###0") & "=", False)
        MR.InsertLineString(VB.Strings.Format(K_12_B, "###0"), False)
        ' The only value computed here: slenderness with k taken as 1. For l0 = 3.118 m and i =
        ' 1.58 cm, 3.118/1.155×1000/15.8 ≈ 170.9.
        msngBeamSigma = K_l / 1.155 * 1000 / (K_lo * 10)
        MR.InsertString("     ", False)

        PowerBmp.InsertLaDing(strPath, 7, False)
        WriteDownNote("0", False)
        MR.InsertString(" —— 允许长细比(k取1)，为", False)
        MR.InsertString(VB.Strings.Format(K_l / 1.155 * 1000, "###0") & "/", False)
        MR.InsertString(VB.Strings.Format(K_lo * 10, "###0") & "=", False)
        MR.InsertString(VB.Strings.Format(msngBeamSigma, "###0"), False)
        ' Strict comparison: a ratio of exactly 210 falls into the failing branch and prints
        ' ">210". The 170.9 above passes.
        If msngBeamSigma < 210 Then
            MR.InsertString(" <210", False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            MR.InsertString(" >210", False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' gblnOpt is only ever cleared in this method, so one failure here sticks regardless
            ' of later checks.
            gblnOpt = False
        End If

        ' K_12_B is reused, now holding the stability coefficient φ in place of the slenderness
        ' ratio.
        Input(nFileNum, K_12_B)
        MR.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MR.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MR.InsertString("/i 的结果查表得到", False)
        MR.InsertString(VB.Strings.Format(K_12_B, "###0.000") & "；", False)
        MR.InsertLineString("", False)
        ' The computed σ is copied to FcSigma_P because K_12_Bg is overwritten by [f] two reads
        ' later.
        Input(nFileNum, K_12_Bg)
        FcSigma_P = K_12_Bg
        MR.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        MR.InsertLineString(")； ", False)
        SetDefault(False)
        Input(nFileNum, K_12_Bg)
        MR.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        MR.InsertString("[f]=" & VB.Strings.Format(K_12_Bg, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MR.InsertString("；", False)
        MR.InsertLineString("", False)
        MR.InsertLineString("经计算得: ", False)
        ' Shown as N/(φ×A) in N and mm². N = 10.5 kN and A = 4.89 cm² print as 10500/(φ×489). φ is
        ' shown with two decimals though listed above with three, and the result is the file's σ.
        MR.InsertString("    σ=" & VB.Strings.Format(C_POL * 1000, "###0"), False)
        MR.InsertString("/(" & VB.Strings.Format(K_12_B, "###0.00"), False)
        MR.InsertString("×" & VB.Strings.Format(K_12_H * 100, "###0"), False)
        MR.InsertString(")=" & VB.Strings.Format(FcSigma_P, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MR.InsertString("；", False)
        MR.InsertLineString("", False)
        ' The verdict comes from the file: 1 passes, any other value takes the failing branch. σ
        ' and [f] are never compared here.
        Input(nFileNum, nWindQoz_Kn)
        If nWindQoz_Kn = 1 Then
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求! ", True, True, False)
        Else
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距 ", False, True, True)
            gblnOpt = False
        End If
        MR.InsertLineString("", False)
        SetDefault(False)
        ' Any value other than 1 ends the method without reading more, so the file must hold no
        ' wind-section fields in that case.
        Input(nFileNum, nChoice)
        If nChoice = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The wind part re-reads the full parameter set instead of reusing the values above,
            ' so the file must repeat them in the same order.
            Input(nFileNum, C_POL)
            MR.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & VB.Strings.Format(C_POL, "###0.000") & "kN；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_lo)
            MR.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & VB.Strings.Format(K_lo, "###0.00") & "cm；", False)
            MR.InsertLineString("", False)

            MR.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_dimen)
            MR.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & VB.Strings.Format(K_dimen, "###0.000") & "；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_12_D)
            Input(nFileNum, K_l)
            MR.InsertString("　　 l", False)
            WriteDownNote("0", False)
            MR.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            MR.InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            MR.InsertString("=1.155×" & VB.Strings.Format(K_dimen, "###0.000"), False)
            MR.InsertString("×" & VB.Strings.Format(K_12_D, "###0.000"), False)
            MR.InsertString("=" & VB.Strings.Format(K_l, "###0.000") & "m；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_12_H)
            MR.InsertString("　　 A", False)
            MR.InsertString(" —— 立杆净截面面积，A", False)
            MR.InsertString("=" & VB.Strings.Format(K_12_H, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_Fa2)
            MR.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            MR.InsertString("=" & VB.Strings.Format(K_Fa2, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_12_B)
            MR.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            MR.InsertString(" —— 长细比，为", False)
            MR.InsertString(VB.Strings.Format(K_l * 1000, "###0") & "/", False)
            MR.InsertString(VB.Strings.Format(K_lo * 10, "###0") & "=", False)
            MR.InsertLineString(VB.Strings.Format(K_12_B, "###0"), False)
            ' Same slenderness formula and 210 limit as the no-wind part.
            msngBeamSigma = K_l / 1.155 * 1000 / (K_lo * 10)
            MR.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteDownNote("0", False)
            MR.InsertString(" —— 允许长细比(k取1)，为", False)
            MR.InsertString(VB.Strings.Format(K_l / 1.155 * 1000, "###0") & "/", False)
            MR.InsertString(VB.Strings.Format(K_lo * 10, "###0") & "=", False)
            MR.InsertString(VB.Strings.Format(msngBeamSigma, "###0"), False)
            If msngBeamSigma < 210 Then
                MR.InsertString(" <210", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                MR.InsertString(" >210", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            Input(nFileNum, K_12_B)
            MR.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MR.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            MR.InsertString("/i 的结果查表得到", False)
            MR.InsertString(VB.Strings.Format(K_12_B, "###0.000") & "；", False)
            MR.InsertLineString("", False)

            ' msngBeamSigma is reused to hold the wind moment M_W in kN·m, replacing the ratio
            ' checked just above.
            Input(nFileNum, msngBeamSigma)
            MR.InsertString("　　 M", False)
            WriteDownNote("W", False)
            MR.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            MR.InsertString("=" & VB.Strings.Format(msngBeamSigma, "###0.000") & "kN.m；", False)
            MR.InsertLineString("", False)

            Input(nFileNum, K_12_Bg)
            FcSigma_P = K_12_Bg
            MR.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            MR.InsertLineString(")；", False)
            SetDefault(False)
            Input(nFileNum, K_12_Bg)
            MR.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            MR.InsertString("[f]=" & VB.Strings.Format(K_12_Bg, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)
            MR.InsertLineString("经计算得到 ", False)
            ' Shown as N/(φA) + M_W/W. M_W = 0.12 kN·m prints as 120000 (N·mm) and W = 5.08 cm³ as
            ' 5080 (mm³).
            MR.InsertString("    σ=" & VB.Strings.Format(C_POL * 1000, "###0"), False)
            MR.InsertString("/(" & VB.Strings.Format(K_12_B, "###0.00"), False)
            MR.InsertString("×" & VB.Strings.Format(K_12_H * 100, "###0"), False)
            MR.InsertString(")+" & VB.Strings.Format(msngBeamSigma * 1000 * 1000, "###0"), False)
            MR.InsertString("/" & VB.Strings.Format(K_Fa2 * 1000, "###0"), False)
            MR.InsertString("=" & VB.Strings.Format(FcSigma_P, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MR.InsertString("；", False)
            MR.InsertLineString("", False)
            Input(nFileNum, nWindQoz_Kn)
            If nWindQoz_Kn = 1 Then
                WriteW("考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            MR.InsertLineString("", False)
            SetDefault(False)
        End If
        ' Only the local reference is dropped. The control on the form keeps all the text written
        ' above.
        MR = Nothing
    End Sub

End Class
