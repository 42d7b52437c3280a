' Turns a stream of precomputed results into formatted calculation-report text for the slab
' anchorage of a cantilever steel beam, the steel-wire lifting ring, the beam's overall stability
' and the brace butt weld. Each routine reads values in a fixed order with Input from a file
' number opened by its caller, writes prose, formula images and sub/superscripts into the shared
' rich-text control, and compares nothing itself except the ring diameter. Every other pass/fail
' outcome arrives as a flag in the file. Each failed check sets the shared gblnOpt to False, and
' nothing here sets it back to True. The number, order and type of Input reads must stay in step
' with whatever wrote the file, or every later value shifts.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK

    ''' <summary>
    ''' Reports the slab anchorage check for one of two connection styles, then the slab
    ''' negative-moment reinforcement that both styles share. The style comes from the stored
    ''' setting rather than from the file, so that setting must match the branch the file writer
    ''' followed. Otherwise the reads go out of step.
    ''' </summary>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim rtx1 As MyRechTxt2
        Dim ForceR As Single, DiamM As Single, DiamL As Single, Tension As Single, base As Single, base1 As Single
        Dim DiamT As Single
        Dim nLens_A As Single, LenL As Single
        Dim anq1 As Single, anq2 As Single, Fi1 As Single, Areaim1 As Single
        Dim M_Max As Single, lhz As Single
        Dim LJudge As Integer
        ' The report control is taken from the form and reused by every helper call. It is dropped
        ' at the end only as a local reference.
        rtx1 = frmTestMyControl.MyRechTxt1
        Dim LuoSteel As Integer
        Dim LuoConect As Integer
        ' A value of 1 selects the U-shaped steel ring branch. Any other value, including 0 from
        ' an empty setting, selects the bolt branch.
        LuoSteel = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁与楼板连接", "")))  '2.悬挑式水平支撑梁与楼板连接

        ' The chosen ring diameter comes from the input settings, not the file. It is compared
        ' below against the required diameter read from the file.
        DiamT = Val(Data.getdata(Data.FindValue("钢筋拉环直径", "")))  '1.钢筋拉环直径
        If LuoSteel = 1 Then
            WriteT3("1.水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
            rtx1.InsertLineString("", False)
            ' ForceR is in kN here. The diameter formula text below multiplies it by 1000 to show
            ' newtons.
            Input(nFileNum, ForceR)
            rtx1.InsertString("水平钢梁与楼板压点的拉环受力R", False)
            rtx1.InsertString("=" & Format(ForceR, "###0.000") & "kN   ", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
            rtx1.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)
            SetDefault(False)
            rtx1.InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6  [f] = 65N/mm", False)
            WriteUpNote("2", False)
            rtx1.InsertString("；", False)
            rtx1.InsertLineString("", False)
            ' Both the ring count and the tensile strength are read whatever the count is, so the
            ' read order never depends on the branch below.
            Input(nFileNum, LuoConect)
            Input(nFileNum, Tension)
            ' The 0.85 reduction and the strength text are printed only for two or more rings. A
            ' count of 0 or 1 prints just the count.
            If (LuoConect > 1) Then
                rtx1.InsertString("压点处采用" & Format(LuoConect, "###0") & "个 U 形钢筋拉环连接，承载能力乘以0.85的折减系数；钢筋拉环抗拉强度为" & Format(Tension, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                rtx1.InsertLineString("；", False)
            Else
                rtx1.InsertLineString("压点处采用" & Format(LuoConect, "###0") & "个 U 形钢筋拉环连接；", False)
            End If
            SetDefault(False)
            rtx1.InsertLineString("", False)
            SetRed_Color(False)
            ' The required diameter is already computed by the writer. For example, R = 10 kN and
            ' f = 65 gives sqrt(10000×4/(3.1416×65×2)) = sqrt(97.94) ≈ 9.9, shown as 10 mm.
            Input(nFileNum, DiamM)
            rtx1.InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
            rtx1.InsertString(Format(ForceR * 1000, "###0") & "×4/(3.1416×" & Format(Tension, "###0.00") & "×2)]", False)
            WriteUpNote("1/2", False)
            SetRed_Color(False)
            rtx1.InsertString("=" & Format(DiamM, "###0") & "mm", False)
            rtx1.InsertLineString("", False)
            SetDefault(False)
            ' The order of these checks matters. Too small for the load fails first. A ring that
            ' is large enough but under 16 mm fails next. For example, a required 12 mm with a
            ' chosen 14 mm fails on the 16 mm rule, while 18 mm passes.
            If DiamT < DiamM Then
                WriteW("实际选用直径为" & Format(DiamT, "###0") & "mm的拉环，不满足要求!", False, True, True)
                gblnOpt = False
            ElseIf DiamT < 16 Then
                WriteW("实际选用直径为" & Format(DiamT, "###0") & "mm的拉环，规范要求直径不宜小于16mm，不满足要求!", False, True, True)
                gblnOpt = False
            Else
                WriteW("实际选用直径为" & Format(DiamT, "###0") & "mm的拉环，满足要求!", True, True, False)
            End If
            rtx1.InsertLineString("注：依据JGJ130规范，U形钢筋拉环或锚固螺栓直径不宜小于16mm。", False)
            rtx1.InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
            rtx1.InsertLineString("", False)
            ' These ten reads only move the file position past values that this branch does not
            ' print. The moment section after the If expects the position right after them.
            Input(nFileNum, ForceR)
            Input(nFileNum, DiamM)
            Input(nFileNum, DiamL)
            Input(nFileNum, LenL)
            Input(nFileNum, ForceR)
            Input(nFileNum, DiamM)
            Input(nFileNum, DiamL)
            Input(nFileNum, base)
            Input(nFileNum, LenL)
            Input(nFileNum, LJudge)
        Else
            ' The first four values are consumed without being shown, and the bond formula then
            ' rereads its own set. Removing these reads would shift every later value.
            Input(nFileNum, ForceR)
            Input(nFileNum, LuoConect)
            Input(nFileNum, Tension)
            Input(nFileNum, DiamM)
            WriteT3("1.水平钢梁与楼板压点如果采用螺栓，螺栓粘结力锚固强度计算如下：", False)
            rtx1.InsertString("锚固深度计算公式", False)
            rtx1.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_00.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, ForceR)
            Input(nFileNum, DiamM)
            Input(nFileNum, base)
            Input(nFileNum, LenL)
            ' N is read in newtons and shown divided by 1000 as kN.
            rtx1.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
            rtx1.InsertString(Format(ForceR / 1000, "###0.00") & "kN；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("     d —— 楼板螺栓的直径，d = ", False)
            rtx1.InsertString(Format(DiamM, "###0") & "mm；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("  [f", False)
            WriteDownNote("b", False)
            rtx1.InsertString("] —— 楼板螺栓与混凝土的容许粘接强度，计算中取" & Format(base, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            rtx1.InsertString("；", False)
            rtx1.InsertLineString("", False)

            rtx1.InsertLineString("   h —— 楼板螺栓在混凝土楼板内的锚固深度。", False)
            ' The depth is precomputed as h = N/(π·d·fb). For example, N = 20000 N, d = 20 mm and
            ' fb = 1.5 N/mm² give 20000/94.25 ≈ 212.2 mm.
            rtx1.InsertString("经过计算得到 h 要大于", False)
            rtx1.InsertString(Format(ForceR, "###0.00") & "/(3.1416×", False)
            rtx1.InsertString(Format(DiamM, "###0") & "×", False)
            rtx1.InsertString(Format(base, "###0.0") & ")=", False)
            rtx1.InsertString(Format(LenL, "###0.0") & "mm。", False)
            rtx1.InsertLineString("", False)

            WriteT3("水平钢梁与楼板压点如果采用螺栓，混凝土局部承压计算如下：", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("混凝土局部承压的螺栓拉力要满足公式", False)
            rtx1.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_01.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, ForceR)
            Input(nFileNum, DiamM)
            Input(nFileNum, base)
            ' base1 is the concrete compressive strength. Only 0.95 times it is displayed as the
            ' local bearing strength.
            Input(nFileNum, base1)
            Input(nFileNum, LenL)
            rtx1.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
            rtx1.InsertString(Format(ForceR / 1000, "###0.00") & "kN；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("     d —— 楼板螺栓的直径，d = ", False)
            rtx1.InsertString(Format(DiamM, "###0") & "mm；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("     b —— 楼板内的螺栓锚板边长，b=5d=", False)
            rtx1.InsertString(Format(base, "###0") & "mm；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("     f", False)
            WriteDownNote("cc", False)
            rtx1.InsertString(" —— 混凝土的局部挤压强度设计值，计算中取0.95f", False)
            WriteDownNote("c", False)
            rtx1.InsertString("=" & Format(0.95 * base1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            rtx1.InsertString("；", False)
            rtx1.InsertLineString("", False)
            rtx1.InsertString("经过计算得到公式右边等于", False)
            rtx1.InsertString(Format(LenL, "###0.0") & "kN", False)
            rtx1.InsertLineString("", False)
            ' The pass/fail result comes from the file as a flag. Only the value 1 counts as
            ' passing, and any other value fails and clears gblnOpt.
            Input(nFileNum, LJudge)
            If LJudge = 1 Then
                WriteW("楼板混凝土局部承压计算满足要求!", True, True, False)
            Else
                WriteW("楼板混凝土局部承压计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            rtx1.InsertLineString("", False)
            SetDefault(False)
        End If
        rtx1.InsertString("2.水平钢梁与楼板锚固压点部位楼板负弯矩配筋计算如下：", False)
        rtx1.InsertLineString("", False)
        ' M_Max is the precomputed moment. ForceR and DiamM are read only to print the
        ' product-over-two expression that leads to it.
        Input(nFileNum, M_Max)
        Input(nFileNum, ForceR)
        Input(nFileNum, DiamM)
        rtx1.InsertString("锚固压点处楼板负弯矩数值为 M = " & Format(ForceR, "###0.00") & "×" & Format(DiamM, "###0.00") & "/2 = ", False)
        rtx1.InsertString(Format(M_Max, "###0.00") & "kN.m", False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.1.bmp", 100, 100, False, False)
        SetDefault(False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.2.bmp", 100, 100, False, False)
        SetDefault(False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.3.bmp", 100, 100, False, False)
        SetDefault(False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.4.bmp", 100, 100, True, False)
        SetDefault(False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("其中 ", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        rtx1.InsertString("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        rtx1.InsertLineString("取为1.0,当混凝土强度等级为C80时，", False)
        WriteSpace(5)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        rtx1.InsertLineString("取为0.94,期间按线性内插法确定；", False)
        WriteSpace(5)
        rtx1.InsertString(" f", False)
        WriteDownNote("c", False)
        rtx1.InsertLineString("──混凝土抗压强度设计值；", False)
        WriteSpace(5)
        rtx1.InsertString(" h", False)
        WriteDownNote("0", False)
        rtx1.InsertLineString("──截面有效高度；", False)
        WriteSpace(5)
        rtx1.InsertString(" f", False)
        WriteDownNote("y", False)
        rtx1.InsertLineString("──钢筋受拉强度设计值。", False)
        rtx1.InsertLineString("", False)
        ' The effective depth h0 is printed as the difference of the first two values read here.
        ' lhz keeps h0 for the αs and As lines below.
        Input(nFileNum, ForceR)
        Input(nFileNum, DiamM)
        Input(nFileNum, lhz)
        rtx1.InsertString("截面有效高度 h", False)
        WriteDownNote("0", False)
        rtx1.InsertString(" = " & Format(ForceR, "###0") & "-" & Format(DiamM, "###0"), False)
        rtx1.InsertString(" = " & Format(lhz, "###0") & "mm；", False)
        rtx1.InsertLineString("", False)
        ' From here on DiamM holds αs and base holds the steel strength used in As. anq2 is ξ, Fi1
        ' is γs and Areaim1 is the steel area, all precomputed.
        Input(nFileNum, ForceR)
        Input(nFileNum, DiamM)
        Input(nFileNum, base)
        Input(nFileNum, nLens_A)
        Input(nFileNum, anq1)
        Input(nFileNum, anq2)
        Input(nFileNum, Fi1)
        Input(nFileNum, Areaim1)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("s", False)
        rtx1.InsertString(" = " & Format(M_Max, "0.00") & "×10", False)
        WriteUpNote("6", False)
        rtx1.InsertString("/(" & Format(ForceR, "0.000"), False)
        rtx1.InsertString("×" & Format(nLens_A, "0.000"), False)
        rtx1.InsertString("×" & Format(anq1, "0.0") & "×1000", False)
        rtx1.InsertString("×" & Format(lhz, "0.0"), False)
        WriteUpNote("2", False)
        rtx1.InsertLineString(")=" & Format(DiamM, "0.0000"), False)
        ' ξ = 1 − sqrt(1 − 2αs) has a real value only when αs ≤ 0.5. For example, αs = 0.1 gives ξ
        ' = 1 − 0.8944 = 0.1056 and γs = 1 − 0.0528 = 0.9472. A larger αs prints the advice to
        ' anchor into a beam or column and fails the check.
        If DiamM <= 0.5 Then
            PowerBmp.InsertLaDing(strPath, 10, False)
            rtx1.InsertString(" = 1-(1-2×" & Format(DiamM, "0.0000") & ")", False)
            WriteUpNote("1/2", False)
            rtx1.InsertLineString("=" & Format(anq2, "0.0000"), False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("s", False)
            rtx1.InsertString(" = 1-" & Format(anq2, "0.0000"), False)
            rtx1.InsertLineString("/2=" & Format(Fi1, "0.0000"), False)
            rtx1.InsertLineString("楼板压点负弯矩配筋为 ", False)
            rtx1.InsertString("As = " & Format(M_Max, "0.00") & "×10^6", False)
            rtx1.InsertString(" / (" & Format(Fi1, "0.0000"), False)
            rtx1.InsertString("×" & Format(lhz, "0.0"), False)
            rtx1.InsertString("×" & Format(base, "0.0"), False)
            rtx1.InsertString(") = " & Format(Areaim1, "####0.0") & " mm2", False)         ' 单位（mm2）
            rtx1.InsertLineString("", False)
        Else
            WriteW("因架体及悬挑梁参数选择问题，楼板负弯矩过大，无法计算配筋，建议锚固在结构梁或结构柱上。", False, True, True)
            gblnOpt = False
        End If
        rtx1 = Nothing


    End Sub

    ''' <summary>
    ''' Reports the wire-rope lifting ring check. The allowable strength of 65 is fixed in the
    ''' printed text, while the minimum diameter is read precomputed. No pass/fail decision is made
    ''' here, so gblnOpt is left unchanged.
    ''' </summary>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim rtx1 As MyRechTxt2
        Dim ForceR As Single, DiamM As Single
        rtx1 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, ForceR)
        rtx1.SelBold = True
        rtx1.InsertString("钢丝拉绳的吊环强度计算：", False)
        rtx1.InsertLineString("", False)
        SetDefault(False)
        rtx1.InsertString("钢丝拉绳的轴力R", False)
        WriteDownNote("U", False)
        rtx1.InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
        rtx1.InsertLineString("", False)

        rtx1.InsertString("N=R", False)
        WriteDownNote("U", False)
        rtx1.InsertString("=" & Format(ForceR, "###0.000") & "kN   ", False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("钢丝拉绳的吊环强度计算公式为", False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)
        SetDefault(False)
        rtx1.InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
        WriteUpNote("2", False)
        rtx1.InsertString("，每个吊环按照两个截面计算；", False)
        rtx1.InsertLineString("", False)
        SetRed_Color(False)
        ' The diameter follows D = sqrt(N×1000×4/(π×65×2)). For example, N = 20 kN gives
        ' sqrt(80000/408.4) ≈ 14.0, shown as 14 mm.
        Input(nFileNum, DiamM)
        rtx1.InsertString("所需要的钢丝拉绳的吊环最小直径 D=[", False)
        rtx1.InsertString(Format(ForceR * 1000, "###0") & "×4/(3.1416×65×2)]", False)
        WriteUpNote("1/2", False)
        SetRed_Color(False)
        rtx1.InsertString("=" & Format(DiamM, "###0") & "mm", False)
        rtx1.InsertLineString("", False)
        SetDefault(False)
        rtx1 = Nothing
    End Sub

    ''' <summary>
    ''' Reports the overall stability of the horizontal steel beam in three parts. It first gives
    ''' the stability factor, either from a formula or from a table. It then applies an optional
    ''' correction above 0.6, and finally gives the stress with its pass/fail flag. CalTiaOK and
    ''' gfImp1 are reused for different file values in each part.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim rtx1 As MyRechTxt2
        Dim gfType As String = ""
        Dim Fa As Single, WW1 As Single, hb As Single, A As Single, FJudge As Single, gfImp1 As Single, Stab As Integer
        Dim CalTiaOK As Integer
        rtx1 = frmTestMyControl.MyRechTxt1
        ' gfType is a string and is printed as is in the section heading.
        Input(nFileNum, gfType)
        rtx1.InsertString("水平钢梁采用" & gfType & ",计算公式如下", False)
        rtx1.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)
        SetDefault(False)
        Input(nFileNum, CalTiaOK)
        ' Codes 200 to 299 mean the factor was looked up in a table, so only one value follows.
        ' Any other code means six values follow: the five formula inputs and the result.
        If (CalTiaOK < 200) Or (CalTiaOK >= 300) Then
            rtx1.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
            rtx1.InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, Fa)
            Input(nFileNum, WW1)
            Input(nFileNum, hb)
            Input(nFileNum, A)
            Input(nFileNum, FJudge)
            Input(nFileNum, gfImp1)
            rtx1.InsertString("经过计算得到 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString("=570×" & Format(Fa, "###0.0"), False)
            rtx1.InsertString("×" & Format(WW1, "###0.0") & "×235/", False)
            rtx1.InsertString("(" & Format(hb, "###0.0"), False)
            rtx1.InsertString("×" & Format(A, "###0.0"), False)
            rtx1.InsertString("×" & Format(FJudge, "###0.0") & ")=", False)
            rtx1.InsertString(Format(gfImp1, "###0.00"), False)
            rtx1.InsertLineString("", False)
        Else
            rtx1.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
            rtx1.InsertLineString("", False)
            Input(nFileNum, gfImp1)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString("=", False)
            rtx1.InsertString(Format(gfImp1, "###0.00"), False)
            rtx1.InsertLineString("", False)
        End If
        ' CalTiaOK is reused here as a flag. A value of 1 means the factor exceeded 0.6 and the
        ' corrected value that follows should be printed. For example, φb = 0.8 gives 1.07 −
        ' 0.282/0.8 = 0.7175.
        Input(nFileNum, CalTiaOK)
        ' gfImp1 is read whether or not the correction is printed, which keeps the next reads
        ' aligned.
        Input(nFileNum, gfImp1)
        If CalTiaOK = 1 Then
            rtx1.InsertString("由于", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录C其值", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            WriteUpNote("'", False)
            rtx1.InsertString("=1.07-0.282/", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            rtx1.InsertString("=" & Format(gfImp1, "###0.000"), False)
            rtx1.InsertLineString("", False)
        End If
        Input(nFileNum, Fa)
        Input(nFileNum, WW1)
        Input(nFileNum, hb)
        Input(nFileNum, gfImp1)
        rtx1.InsertString("经过计算得到强度 ", False)
        ' For the standard codes 0, 2 and 3, the stress line shows the shared factor gfImp_XiShu
        ' before the moment. That factor and nMark_GuiFan are set outside this routine.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            rtx1.InsertString("σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(Fa, "###0.00"), False)
        Else
            rtx1.InsertString("σ=" & Format(Fa, "###0.00"), False)
        End If
        rtx1.InsertString("×10", False)
        WriteUpNote("6", False)
        rtx1.InsertString("/(" & Format(WW1, "###0.000"), False)
        rtx1.InsertString("×" & Format(hb, "###0.00"), False)
        rtx1.InsertString(")=" & Format(gfImp1, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtx1.InsertString("；", False)
        rtx1.InsertLineString("", False)
        ' Only Stab = 1 passes. Any other value prints the advice to reselect the beam and clears
        ' gblnOpt.
        Input(nFileNum, Stab)
        If Stab = 1 Then
            WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
            gblnOpt = False
        End If
        rtx1.InsertLineString("", False)
        SetDefault(False)
        rtx1 = Nothing
    End Sub

    ''' <summary>
    ''' Reports the butt-weld strength of the diagonal brace connection to the wall embedment. The
    ''' file supplies four numbers and then a pass/fail flag, and the stress is shown as force over
    ''' weld area.
    ''' </summary>
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim rtx1 As MyRechTxt2
        Dim LuoTDa As Single, LFState As Single, ATD As Single, ftd As Single, LJudge As Integer
        rtx1 = frmTestMyControl.MyRechTxt1
        rtx1.SelBold = True
        rtx1.InsertString("斜撑杆的焊缝计算：", False)
        rtx1.InsertLineString("", False)
        SetDefault(False)
        rtx1.InsertString("斜撑杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
        rtx1.InsertLineString("", False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
        SetDefault(False)
        ' LuoTDa is the axial force in newtons, printed divided by 1000 as kN. ATD is the
        ' precomputed stress. For example, 50000 N over 400 mm² gives 125 N/mm².
        Input(nFileNum, LuoTDa)
        Input(nFileNum, LFState)
        Input(nFileNum, ATD)
        Input(nFileNum, ftd)
        rtx1.InsertString("其中 N为斜撑杆的轴向力，N=" & Format(LuoTDa / 1000, "###0.000") & "kN；", False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("     l", False)
        WriteDownNote("w", False)
        rtx1.InsertString("t为焊接面积，取", False)
        rtx1.InsertString(Format(LFState, "###0.00") & "mm", False)
        WriteUpNote("2", False)
        rtx1.InsertString("；", False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("     f", False)
        WriteDownNote("t", False)
        rtx1.InsertString("或f", False)
        WriteDownNote("c", False)
        rtx1.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(ftd, "###0.0") & "N/mm", False)
        WriteUpNote("2", False)
        rtx1.InsertString("；", False)
        rtx1.InsertLineString("", False)
        rtx1.InsertString("经过计算得到焊缝抗拉强度", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        rtx1.InsertString(" = " & Format(LuoTDa, "###0.00"), False)
        rtx1.InsertString("/" & Format(LFState, "###0.00"), False)
        rtx1.InsertString(" = " & Format(ATD, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtx1.InsertString("。", False)
        rtx1.InsertLineString("", False)
        ' Only LJudge = 1 counts as passing. Any other value prints the failure line and clears
        ' gblnOpt.
        Input(nFileNum, LJudge)
        If LJudge = 1 Then
            SetRed_Color(False)
            rtx1.InsertString("斜撑杆对接焊缝的抗拉或抗压强度计算满足要求!", False)
        Else
            SetGreen_Color(False)
            rtx1.InsertString("斜撑杆对接焊缝的抗拉或抗压强度计算不满足要求!", True)
            gblnOpt = False
        End If
        rtx1.InsertLineString("", False)
        SetDefault(False)
        rtx1 = Nothing

    End Sub

End Class
