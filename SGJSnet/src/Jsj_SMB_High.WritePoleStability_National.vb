' Writes the pole stability check section of a calculation report into the shared rich-text
' control frmTestMyControl.MyRechTxt1. Every number comes from a sequential file that is already
' open, read with Input and turned into formula text, formula pictures and verdict lines. The
' section has two parts, one per the fastener scaffolding code and one per the formwork code, and
' each part can add a wind-load check when nMark_wind is 1. Nearly all values were computed by
' whoever wrote the file; this method only divides for slenderness checks and compares against
' fixed limits. Input consumes fields strictly in order, so the sequence and count of Input calls
' on every branch must match the writer exactly, and every failed check clears the shared gblnOpt
' flag.
Imports WCFNet
Imports System.Math
Imports DevExpress.XtraEditors
Imports TXTextControl

Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    ''' <summary>
    ''' The file must be open for Input at nFileNum and positioned on this section's label field.
    ''' strPath is joined directly to "BMP\WK-N-1.bmp", so it needs a trailing separator: "D:\Calc\"
    ''' gives "D:\Calc\BMP\WK-N-1.bmp", while "D:\Calc" would give "D:\CalcBMP\WK-N-1.bmp".
    ''' nMark_SB, nMark_wind and the coefficient fields printed below are class state read here, not
    ''' parameters.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' *************************************************************************************************************
        '函数功能: 写入立杆稳定性验算
        ' 输入参数:
        '           nFileNum--------------读取文件序号
        '                 nType--------------类型 1-----有次梁、横梁  2----仅仅有横梁
        '          strPath-----------------图片路径
        ' *************************************************************************************************************
        Dim sTmp As String = ""

        ' The value read into sTmp is never used. The read only steps past the label field so that
        ' the next Input lands on the first number of the section.
        Input(nFileNum, sTmp)                  '标注为立杆稳定性验算

        ' rec is a local alias of the shared control. Every InsertString and InsertLineString
        ' appends at the control's current position, and the Write* helpers called in between add
        ' to the same text, so the report order is exactly the call order in this method.
        Dim rec As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)

        ' 写入主要公式
        rec.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        rec.InsertLineString("", False)
        ' Sixteen spaces of indent are written before each centred formula or picture line. The
        ' same WriteSpace(16) pattern recurs before every indented formula below.
        WriteSpace(16, False)

        ' Inserts the picture of the stability formula that ignores wind. The formwork-code part
        ' inserts the same file again further down.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        ' 公式
        SetDefault(False)
        ' These Singles are scratch slots reused with different meanings from block to block.
        ' N_HengGan_P holds in turn a reaction, [f], σ, a wind pressure and moments. gfDead_P1 to
        ' gfDead_P4 hold whatever operands the next printed formula needs. Sec_lo holds φ in most
        ' blocks but l0 in the formwork block. Check each block's Input order before reusing a
        ' variable.
        Dim Sec_NNn, gfDead_P1, gfDead_P2, gfDead_P3, gfDead_P4, Sec_i, Sec_lo, t1, N_HengGan_P As Single
        Dim Sec_A, Sec_W, stl, Lan_k, Lan_u1, Lan_u2, Sec_NNn_Top, Sec_NNnW As Single
        Dim Wind_PoleNM_D_Live, gfDeadJia_Live_P, Sec_NNn_M As Single
        ' N_HengGan_flag carries the writer's verdict. A value of 1 selects the satisfied message
        ' and any other value selects the unsatisfied one. nSpanCount is the span count n that
        ' appears in the wind axial-force formula.
        Dim N_HengGan_flag, nSpanCount As Integer
        ' nType 1 reads one total axial force. nType 2 reads twelve values for the itemised
        ' breakdown. Any other nType reads nothing in this block, so the stream then has to
        ' continue directly with the radius of gyration.
        If nType = 1 Then
            Input(nFileNum, Sec_NNn)
            rec.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(Sec_NNn, "###0.00") & "kN", False)
            rec.InsertLineString("", False)
        ElseIf nType = 2 Then
            rec.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            rec.InsertLineString("", False)
            ' The flag read here is not tested. It is read again right before each verdict, so
            ' this read only keeps the stream aligned.
            Input(nFileNum, N_HengGan_flag)
            Input(nFileNum, N_HengGan_P)
            WriteSpace(16, False)
            rec.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.00") & "kN (已经包括组合系数)", False)
            rec.InsertLineString("", False)
            Input(nFileNum, gfDead_P1)
            ' The first Input of each pair is the weight operand and the second is the result
            ' shown after "=". The displayed product of n_fXishu, fDeadL_XiShu and the weight is
            ' never recomputed here. For example, weights printed as 1.00×1.20×0.150 appear next
            ' to whatever result the file holds.
            Input(nFileNum, N_HengGan_P)
            WriteSpace(16, False)
            rec.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            rec.InsertString(" = ", False)
            rec.InsertString(Format(n_fXishu, "###0.00") + "×" & Format(fDeadL_XiShu, "###0.00") + "×", False)
            rec.InsertString(Format(gfDead_P1, "###0.000"), False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN", False)
            rec.InsertLineString("", False)

            ' The top-segment pole self-weight is read in the same operand/result pair layout as
            ' the line above.
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, N_HengGan_P)
            WriteSpace(16, False)
            rec.InsertString("顶部立杆段，脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            rec.InsertString(" = ", False)
            rec.InsertString(Format(n_fXishu, "###0.00") + "×" & Format(fDeadL_XiShu, "###0.00") + "×", False)
            rec.InsertString(Format(gfDead_P1, "###0.000"), False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN", False)
            rec.InsertLineString("", False)

            ' The non-top total is printed as the sum of two read parts. Sec_NNn receives the
            ' writer's total, not a sum calculated here.
            Input(nFileNum, gfDead_P1)                                      ' 非顶部
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_NNn)
            WriteSpace(16, False)
            rec.InsertString("非顶部立杆段 N = " & Format(gfDead_P1, "###0.000"), False)
            rec.InsertString("+" & Format(gfDead_P2, "###0.000"), False)
            rec.InsertString("=" & Format(Sec_NNn, "###0.000") & "kN", False)
            rec.InsertLineString("", False)

            Input(nFileNum, gfDead_P1)                                      ' 顶部
            Input(nFileNum, gfDead_P2)
            ' Sec_NNn is overwritten with the top-segment total. On the nMark_SB = 2 path this
            ' last value is the N used in the σ line, while the other path reads Sec_NNn again
            ' before using it.
            Input(nFileNum, Sec_NNn)
            WriteSpace(16, False)
            rec.InsertString("顶部立杆段 N = " & Format(gfDead_P1, "###0.000"), False)
            rec.InsertString("+" & Format(gfDead_P2, "###0.000"), False)
            rec.InsertString("=" & Format(Sec_NNn, "###0.000") & "kN", False)
            rec.InsertLineString("", False)
        End If
        rec.InsertString("     ", False)
        ' The picture at index 5 stands before the stability-coefficient description. Index 6 is
        ' used before the compressive-stress description and index 7 before the slenderness ratio,
        ' so these indexes must stay paired with their labels.
        PowerBmp.InsertLaDing(strPath, 5, False)
        rec.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        rec.InsertString("/i 查表得到；", False)
        rec.InsertLineString("", False)

        ' 立杆稳定性验算
        Input(nFileNum, Sec_i)                                              ' 回转半径
        ' i is in centimetres. Later lines multiply it by 10 to print millimetres, so 1.59 cm
        ' shows as "15.9".
        rec.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(Sec_i, "###0.00"), False)
        rec.InsertLineString("", False)
        ' A is in square centimetres and is later multiplied by 100 for mm². For example, 4.24 cm²
        ' shows as 424.
        Input(nFileNum, Sec_A)                                              ' 截面积
        rec.InsertString("      A", False)
        rec.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        rec.InsertString(")；" + " A", False)
        rec.InsertString(" = " & Format(Sec_A, "###0.00"), False)
        rec.InsertLineString("", False)
        ' W is in cubic centimetres. In the first part's wind blocks it is read again from the
        ' file, so the value printed here is not necessarily the one used there.
        Input(nFileNum, Sec_W)                                              ' 立杆截面抵抗矩
        rec.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        rec.InsertString(")；" + "W" & " = " & Format(Sec_W, "###0.00"), False)
        rec.InsertLineString("", False)

        rec.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        rec.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        rec.InsertString(")；", False)
        rec.InsertLineString("", False)
        ' [f] is read into N_HengGan_P only to print it. Nothing here compares σ against it,
        ' because the verdicts depend only on the flags from the file.
        Input(nFileNum, N_HengGan_P)                                        ' 抗压强度
        rec.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        rec.InsertString("[f] = " & Format(N_HengGan_P, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        rec.InsertString("；", False)
        rec.InsertLineString("", False)

        rec.InsertString("      l", False)
        WriteDownNote("0", False)
        rec.InsertString(" —— 计算长度 (m)；", False)
        rec.InsertLineString("", False)
        rec.InsertString("参照《扣件式规范》2011，由公式计算 ", False)
        rec.InsertLineString("", False)
        ' nMark_SB = 2 prints the single formula l0 = kuh, uses a slenderness limit of 250 and has
        ' no wind check. Any other value prints the separate top and non-top formulas (1) and (2),
        ' uses a limit of 210 and may add the wind check.
        If nMark_SB = 2 Then
            WriteSpace(16, False)
            rec.InsertString("l", False)
            WriteDownNote("0", False)
            rec.InsertString(" = kuh", False)
            rec.InsertLineString("", False)
            ' Lan_k is the k that later divides the read slenderness in this branch's
            ' allowable-slenderness check.
            Input(nFileNum, Lan_k)
            rec.InsertString("     k", False)
            rec.InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(Lan_k, "###0.000") & "；", False)
            rec.InsertLineString("", False)
            Input(nFileNum, Lan_u1)
            rec.InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            rec.InsertString("u = " & Format(Lan_u1, "###0.000"), False)
            rec.InsertLineString("", False)
            ' The extension length a is read into t1 and only printed. No later line in this
            ' branch uses t1.
            Input(nFileNum, t1)
            rec.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(t1, "###0.00") & "m；", False)
            rec.InsertLineString("", False)
            ' The step h is only displayed here. gfDead_P1 is overwritten two reads later by the
            ' slenderness ratio.
            Input(nFileNum, gfDead_P1)                  ' 立杆步距
            rec.InsertString("     h —— 脚手架步距；h = " & Format(gfDead_P1, "###0.00") & "m；", False)
            rec.InsertLineString("", False)
            rec.InsertLineString("", False)
            ' Reads, in order, the slenderness λ, the computed length l0 in metres, and the
            ' stability coefficient φ, which goes into Sec_lo.
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_lo)
            rec.InsertString("计算结果：l", False)
            WriteDownNote("0", False)
            rec.InsertString("=" & Format(gfDead_P2, "###0.000") & "m    ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Converts to millimetres for the λ = l0/i line. For example, l0 = 1.850 m prints
            ' "1850" and i = 1.59 cm prints "15.9", giving a printed ratio near 116.4 when the
            ' file's λ matches.
            rec.InsertString("=" & Format(gfDead_P2 * 1000!, "###0"), False)
            rec.InsertString("/" & Format(Sec_i * 10!, "###0.0"), False)
            rec.InsertLineString("=" & Format(gfDead_P1, "###0.000"), False)
            ' This is the one value this branch computes itself. For example, λ = 180.000 with k =
            ' 1.155 gives stl ≈ 155.844, which is below 250 and passes. If Lan_k is zero, Single
            ' division yields infinity or NaN, both fail the < test and take the unsatisfied
            ' branch.
            stl = gfDead_P1 / Lan_k                             ' 计算长细比
            If stl < 250 Then
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P1, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <250", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P1, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >250", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                ' gblnOpt is only ever cleared in this method and never set to True. A True value
                ' after the report therefore means no check in this section failed.
                gblnOpt = False
            End If
            rec.InsertString("φ=" & Format(Sec_lo, "###0.000"), False)
            rec.InsertLineString("", False)

            ' σ is read as the writer computed it. The expression printed next to it only shows
            ' the operands.
            Input(nFileNum, N_HengGan_P)
            rec.InsertLineString("立杆稳定性验算:", False)
            ' Converts to newtons and square millimetres for display. For example, N = 12.345 kN
            ' prints "12345", and with A = 4.24 cm² the denominator shows φ×424.
            Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Sec_NNn * 1000, "###0"), True, False)
            rec.InsertString("/(" & Format(Sec_lo, "###0.000"), False)
            rec.InsertString("×" & Format(Sec_A * 100, "###0"), False)
            rec.InsertString(")=" & Format(N_HengGan_P, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            rec.InsertString("，", False)
            ' The verdict comes from this flag alone, independent of the σ and [f] values printed
            ' above.
            Input(nFileNum, N_HengGan_flag)
            If N_HengGan_flag = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ" + "< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ" + "> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            rec.InsertLineString("", False)
            SetDefault(False)
            rec.InsertLineString("", False)
        Else                '满堂脚手架另外计算方法
            WriteSpace(16, False)
            rec.InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            rec.InsertString(" = ku", False)
            WriteDownNote("1", False)
            rec.InsertString("(h+2a)                    (1)", False)
            rec.InsertLineString("", False)
            WriteSpace(16, False)
            rec.InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            rec.InsertString(" = ku", False)
            WriteDownNote("2", False)
            rec.InsertString("h                        (2) ", False)
            rec.InsertLineString("", False)
            ' This single k serves every slenderness check in this branch, including the wind-load
            ' blocks below, because Lan_k is not read again.
            Input(nFileNum, Lan_k)
            rec.InsertString("     k", False)
            rec.InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(Lan_k, "###0.000") & ",当允许长细比验算时k取1；", False)
            rec.InsertLineString("", False)

            rec.InsertString("     u", False)
            WriteDownNote("1", False)
            rec.InsertString("，u", False)
            WriteDownNote("2", False)
            rec.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            rec.InsertLineString("", False)

            Input(nFileNum, t1)
            rec.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(t1, "###0.00") & "m；", False)
            rec.InsertLineString("", False)

            rec.InsertLineString("", False)
            ' The a = 0.2 m top-segment case reads six values: top N, u1, l0, λ, φ and σ.
            ' Sec_NNn_Top stays set for the a = 0.5 m case and the wind checks that follow.
            Input(nFileNum, Sec_NNn_Top)
            Input(nFileNum, Lan_u1)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_lo)
            Input(nFileNum, N_HengGan_P)
            Me.WriteS_U_D("顶部立杆段：a=0.2m时，u" + "&1&=" + Format(Lan_u1, "###0.000") + ",l" + "&0&=" + Format(gfDead_P1, "###0.000") & "m；", True, False)
            rec.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
            rec.InsertString("     ", False)

            ' Example: λ = 230.000 with k = 1.155 gives about 199.134, which is below 210 and
            ' passes. λ = 250.000 gives about 216.450 and fails.
            stl = gfDead_P2 / Lan_k
            If stl < 210 Then
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            rec.InsertString("     ", False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            rec.InsertLineString("=" & Format(Sec_lo, "###0.000"), False)
            ' The displayed stress is gfImp_XiShu×N/(φA), with N in newtons and A in mm². The
            ' result after "=" is the σ read from the file.
            Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn_Top * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)
            rec.InsertLineString("", False)

            ' The a = 0.5 m case reads only five values and reuses the top N from the a = 0.2 m
            ' case, so the writer must not place a second N here.
            Input(nFileNum, Lan_u1)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_lo)
            Input(nFileNum, N_HengGan_P)
            Me.WriteS_U_D("a=0.5m时，u" + "&1&=" + Format(Lan_u1, "###0.000") + ",l" + "&0&=" + Format(gfDead_P1, "###0.000") & "m；", True, False)
            rec.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
            rec.InsertString("     ", False)

            stl = gfDead_P2 / Lan_k
            If stl < 210 Then
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            rec.InsertString("     ", False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            rec.InsertLineString("=" & Format(Sec_lo, "###0.000"), False)
            Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn_Top * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)

            ' The first value is the actual a and the second is the σ interpolated between the two
            ' cases. Only the following flag decides the top-segment verdict.
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, N_HengGan_P)
            rec.InsertString("依据规范做承载力插值计算 a=" + Format(gfDead_P2, "###0.000") + "时，", False)
            Me.WriteS_U_D("σ=" & Format(N_HengGan_P, "###0.000") + "N/mm#2#,", False, False)

            Input(nFileNum, N_HengGan_flag)
            If N_HengGan_flag = 1 Then
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ" + "< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ" + "> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            rec.InsertLineString("", False)

            ' The non-top check reads Sec_NNn again, replacing whatever the nType breakdown left
            ' in it. The second value is u2 rather than u1.
            Input(nFileNum, Sec_NNn)
            Input(nFileNum, Lan_u2)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_lo)
            Input(nFileNum, N_HengGan_P)
            Me.WriteS_U_D("非顶部立杆段：u" + "&2&=" + Format(Lan_u2, "###0.000") + ",l" + "&0&=" + Format(gfDead_P1, "###0.000") & "m；", True, False)
            rec.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
            rec.InsertString("     ", False)

            ' Same λ/k test as the top cases, applied here to the non-top slenderness.
            stl = gfDead_P2 / Lan_k
            If stl < 210 Then
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            rec.InsertString("     ", False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            rec.InsertString("=" & Format(Sec_lo, "###0.000"), False)
            rec.InsertLineString("", False)
            ' The non-top stress line uses Sec_NNn. The top cases above use Sec_NNn_Top.
            Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, N_HengGan_flag)
            If N_HengGan_flag = 1 Then
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ" + "< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ" + "> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            rec.InsertLineString("", False)

            ' 考虑风荷载时
            If nMark_wind = 1 Then
                rec.InsertLineString("", False)

                rec.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                rec.InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault(False)

                rec.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                rec.InsertString("计算公式", False)
                rec.InsertLineString("", False)
                rec.InsertString("                 M", False)
                WriteDownNote("W", False)
                rec.InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6W", False)
                WriteDownNote("k", False)
                rec.InsertString("l", False)
                WriteDownNote("a", False)
                rec.InsertString("h", False)
                WriteUpNote("2", False)
                rec.InsertString("/10", False)
                rec.InsertLineString("", False)

                rec.InsertString("其中  W", False)
                WriteDownNote("k", False)
                rec.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                rec.InsertString(")；", False)
                rec.InsertLineString("", False)
                ' Reads the wind-pressure result first, followed by its three factors μz, μs and
                ' w0, which are printed in that order.
                Input(nFileNum, N_HengGan_P)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, gfDead_P3)

                WriteSpace(16, False)
                WriteZW_U_D("W" + "&k&=" + "u&z&×u&s&×w&0& = " + Format(gfDead_P1, "###0.000") & "×", False, False)
                rec.InsertString(Format(gfDead_P2, "###0.000") & "×", False)
                rec.InsertString(Format(gfDead_P3, "###0.000"), False)
                rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)

                rec.InsertLineString("", False)
                ' Reads h, la and lb in that order. They are only printed as the variable list.
                Input(nFileNum, gfDead_P1)                  ' 立杆步距
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, gfDead_P3)
                rec.InsertString("      h —— 立杆的步距，" & Format(gfDead_P1, "###0.00") & "m；", False)
                rec.InsertLineString("", False)
                rec.InsertString("      l", False)
                WriteDownNote("a", False)
                rec.InsertString(" —— 立杆纵向间距，" + Format(gfDead_P2, "###0.00") & "m；", False)
                rec.InsertLineString("", False)
                rec.InsertString("      l", False)
                WriteDownNote("b", False)
                rec.InsertString(" —— 立杆横向间距，" + Format(gfDead_P3, "###0.00") & "m；", False)
                rec.InsertLineString("", False)
                rec.InsertString("      N", False)
                WriteDownNote("w", False)
                rec.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                rec.InsertLineString("", False)
                ' Reads the moment first, then Wk, la and h. h is printed twice to form h². For
                ' example, 1.40×0.6×0.300×0.900×1.500×1.500/10 represents about 0.051 kN·m, though
                ' the printed result is the file's value.
                Input(nFileNum, Sec_NNnW)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, gfDead_P3)

                rec.InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)
                rec.InsertString("=" & Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(gfDead_P1, "###0.000") + "×", False)
                rec.InsertString(Format(gfDead_P2, "###0.000") + "×", False)
                rec.InsertString(Format(gfDead_P3, "###0.000") + "×", False)
                rec.InsertString(Format(gfDead_P3, "###0.000") + "/10=", False)
                rec.InsertString(Format(Sec_NNnW, "###0.000") & "kN.m；", False)
                rec.InsertLineString("", False)

                rec.InsertString("风荷载设计值产生的立杆段轴力 N", False)
                WriteDownNote("wk", False)
                rec.InsertString("计算公式", False)
                rec.InsertLineString("", False)
                rec.InsertString("                 N", False)
                WriteDownNote("wk", False)
                rec.InsertString("=(6n/(n+1)(n+2))*M", False)
                WriteDownNote("Tk", False)
                rec.InsertString("/B", False)
                rec.InsertLineString("", False)
                rec.InsertString("其中  M", False)
                WriteDownNote("Tk", False)
                rec.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                WriteZWL_U_D("M" + "&Tk&" + " = " + "0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                rec.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                rec.InsertLineString("", False)
                rec.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                rec.InsertLineString("", False)
                rec.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                rec.InsertLineString("", False)
                ' 计算
                Input(nFileNum, N_HengGan_P)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, gfDead_P3)
                Input(nFileNum, gfDead_P4)
                WriteSpace(16, False)
                Me.WriteZWL_U_D("M&Tk&" & " = " & Format(gfDead_P1, "###0.000") & "×" & Format(gfDead_P2, "###0.0") + "×" & Format(gfDead_P3, "###0.00") + "×" & "(" + "0.5×" & Format(gfDead_P2, "###0.0") + "+" & Format(gfDead_P4, "###0.00") + ")=" & Format(N_HengGan_P, "###0.000") + "kN.m", True, False)
                ' Reads the axial-force result, then B, then n, then the overturning moment. For n
                ' = 4 the printed factor is 6×4/5/6 = 0.8, which multiplies the moment divided by
                ' B.
                Input(nFileNum, N_HengGan_P)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, nSpanCount)
                Input(nFileNum, gfDead_P2)
                WriteSpace(16, False)
                Me.WriteZWL_U_D("N&wk& = 6×" & Format(nSpanCount, "###0") + "/(" + Format(nSpanCount, "###0") + "+1)" + "/(" + Format(nSpanCount, "###0") + "+2)" + "×(" + Format(gfDead_P2, "###0.000") + "/" + Format(gfDead_P1, "###0.00") + ")=" & Format(N_HengGan_P, "###0.000") + "kN", True, False)
                rec.InsertString("      N", False)
                WriteDownNote("w", False)
                rec.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                rec.InsertLineString("", False)
                WriteSpace(16, False)
                ' Both nType branches below read the same four fields. Only the printed expression
                ' differs, so the stream layout does not depend on nType.
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Wind_PoleNM_D_Live)
                Input(nFileNum, gfDeadJia_Live_P)
                rec.InsertString("顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    rec.InsertString("=" + Format(gfDead_P1, "###0.000") + "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(gfDead_P2, "###0.000"), False)
                Else
                    rec.InsertString("=" + Format(fDeadL_XiShu, "###0.000") & "×" & Format(gfDead_P1, "###0.000"), False)
                    rec.InsertString("+" & Format(fLiveL_XiShu, "###0.000") + "×" & Format(gfDead_P2, "###0.000"), False)
                End If
                rec.InsertString("+ " + Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(Wind_PoleNM_D_Live, "###0.000") & "=" & Format(gfDeadJia_Live_P, "###0.000") & "kN", False)
                rec.InsertLineString("", False)

                WriteSpace(16, False)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Wind_PoleNM_D_Live)
                Input(nFileNum, gfDeadJia_Live_P)
                rec.InsertString("非顶部立杆N", False)
                WriteDownNote("w", False)
                If nType = 2 Then
                    rec.InsertString("=" + Format(gfDead_P1, "###0.000") + "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(gfDead_P2, "###0.000"), False)
                Else
                    rec.InsertString("=" + Format(fDeadL_XiShu, "###0.000") & "×" & Format(gfDead_P1, "###0.000"), False)
                    rec.InsertString("+" & Format(fLiveL_XiShu, "###0.000") + "×" & Format(gfDead_P2, "###0.000"), False)
                End If
                rec.InsertString("+ " + Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(Wind_PoleNM_D_Live, "###0.000") & "=" & Format(gfDeadJia_Live_P, "###0.000") & "kN", False)
                rec.InsertLineString("", False)

                ' The wind top-segment a = 0.2 m case reads eight values. Sec_NNnW receives this
                ' case's moment and Sec_W is overwritten by the file's section modulus.
                Input(nFileNum, Sec_NNn_Top)
                Input(nFileNum, Lan_u1)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Sec_lo)
                Input(nFileNum, Sec_NNnW)
                Input(nFileNum, Sec_W)
                Input(nFileNum, N_HengGan_P)

                Me.WriteS_U_D("顶部立杆段：a=0.2m时，u" + "&1&=" + Format(Lan_u1, "###0.000") + ",l" + "&0&=" + Format(gfDead_P1, "###0.000") & "m；", True, False)
                rec.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
                rec.InsertString("     ", False)

                stl = gfDead_P2 / Lan_k
                If stl < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                rec.InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                rec.InsertString("=" & Format(Sec_lo, "###0.000"), False)
                rec.InsertLineString("", False)
                ' Adds a bending term to the axial term. Sec_NNnW in kN·m times 1,000,000 gives
                ' N·mm, and Sec_W in cm³ times 1000 gives mm³; for example, 0.051 kN·m prints
                ' "51000" and 4.49 cm³ prints "4490".
                Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn_Top * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")+" + Format(gfImp_XiShu, "###0.00") & "×" & Format(Sec_NNnW * 1000 * 1000, "###0") + "/" & Format(Sec_W * 1000, "###0") & "=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)

                ' The a = 0.5 m wind case reads seven values and reuses the top N from the a = 0.2
                ' m case.
                Input(nFileNum, Lan_u1)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Sec_lo)
                Input(nFileNum, Sec_NNnW)
                Input(nFileNum, Sec_W)
                Input(nFileNum, N_HengGan_P)


                Me.WriteS_U_D("a=0.5m时，u" + "&1&=" + Format(Lan_u1, "###0.000") + ",l" + "&0&=" + Format(gfDead_P1, "###0.000") & "m；", True, False)
                rec.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
                rec.InsertString("     ", False)

                stl = gfDead_P2 / Lan_k
                If stl < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                rec.InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                rec.InsertString("=" & Format(Sec_lo, "###0.000"), False)
                rec.InsertLineString("", False)
                Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn_Top * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")+" + Format(gfImp_XiShu, "###0.00") & "×" & Format(Sec_NNnW * 1000 * 1000, "###0") + "/" & Format(Sec_W * 1000, "###0") & "=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)

                ' Reads the actual a and the interpolated wind σ for the top segment. Only the
                ' flag that follows decides the verdict.
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, N_HengGan_P)

                rec.InsertString("依据规范做承载力插值计算 a=" + Format(gfDead_P2, "###0.000") + "时，", False)
                Me.WriteS_U_D("σ=" & Format(N_HengGan_P, "###0.000") + "N/mm#2#,", False, False)

                Input(nFileNum, N_HengGan_flag)
                If N_HengGan_flag = 1 Then
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ" + "< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ" + "> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                rec.InsertLineString("", False)

                ' The wind non-top case reads eight values, starting with a fresh Sec_NNn,
                ' followed by u2, l0, λ, φ, the moment, W and σ.
                Input(nFileNum, Sec_NNn)
                Input(nFileNum, Lan_u2)
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Sec_lo)
                Input(nFileNum, Sec_NNnW)
                Input(nFileNum, Sec_W)
                Input(nFileNum, N_HengGan_P)


                ' Unlike the other case headers, u2 and l0 are concatenated here without Format,
                ' so they appear in the default string form of a Single.
                Me.WriteS_U_D("非顶部立杆段：u" & "&2&=" & Lan_u2 & ",l" & "&0&=" & gfDead_P1 & "m；", True, False)
                rec.InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Me.WriteS_U_D("=" & Format(gfDead_P1 * 1000, "###0") + "/" & Format(Sec_i * 10, "###0.0") + "=" & Format(gfDead_P2, "###0.000"), True, False)
                rec.InsertString("     ", False)

                stl = gfDead_P2 / Lan_k
                If stl < 210 Then
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " <210", False, False)
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    Me.WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(gfDead_P2, "###0.000") + "/" & Format(Lan_k, "###0.000") & "=" + Format(stl, "###0.000") & " >210", False, False)
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                rec.InsertString("     ", False)

                PowerBmp.InsertLaDing(strPath, 5, False)
                rec.InsertString("=" & Format(Sec_lo, "###0.000"), False)
                rec.InsertLineString("", False)
                Me.WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") + "×" + Format(Sec_NNn * 1000, "###0") + "/(" + Format(Sec_lo, "###0.000") + "×" & Sec_A * 100 & ")+" + Format(gfImp_XiShu, "###0.00") & "×" & Format(Sec_NNnW * 1000 * 1000, "###0") + "/" & Format(Sec_W * 1000, "###0") & "=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)

                Input(nFileNum, N_HengGan_flag)
                If N_HengGan_flag = 1 Then
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ" + "< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ" + "> [f],不满足要求，建议减少步距!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
                rec.InsertLineString("", False)
            End If
            SetDefault(False)

        End If

        ' 模板规范
        WriteT3("2、按模板规范计算立杆稳定性：", False)

        ' 写入主要公式
        rec.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        rec.InsertLineString("", False)
        WriteSpace(16, False)
        ' The formwork-code part continues reading from the same file position where the first
        ' part stopped, so everything read above must be fully consumed first.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        ' 公式
        SetDefault(False)
        ' nType 1 reads one total. Every other nType reads a breakdown of seven values, because
        ' this test uses Else rather than a second comparison.
        If nType = 1 Then
            Input(nFileNum, Sec_NNn_M)
            rec.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(Sec_NNn_M, "###0.00") & "kN", False)
            rec.InsertLineString("", False)
        Else
            rec.InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
            rec.InsertLineString("", False)
            ' The crossbar reaction is read and printed without a separate operand field.
            Input(nFileNum, N_HengGan_P)
            WriteSpace(16, False)
            rec.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN (已经包括组合系数)", False)
            rec.InsertLineString("", False)

            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            ' The self-weight expression shows four factors, and the result after "=" is the third
            ' value read.
            Input(nFileNum, N_HengGan_P)
            WriteSpace(16, False)
            rec.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            rec.InsertString(" = " & Format(n_fXishu, "###0.00") + "×", False)
            rec.InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            rec.InsertString(Format(gfDead_P1, "###0.000") + "×", False)
            rec.InsertString(Format(gfDead_P2, "###0.000"), False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN", False)
            rec.InsertLineString("", False)

            ' The formwork-code axial force is kept in Sec_NNn_M, apart from Sec_NNn, and is the N
            ' used in this part's no-wind stress line.
            Input(nFileNum, gfDead_P1)                                          ' 立杆计算轴向力
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, Sec_NNn_M)
            WriteSpace(16, False)
            rec.InsertString("N = " & Format(gfDead_P1, "###0.000"), False)
            rec.InsertString("+" & Format(gfDead_P2, "###0.000"), False)
            rec.InsertString("=" & Format(Sec_NNn_M, "###0.000") & "kN", False)
            rec.InsertLineString("", False)

        End If

        ' 计算截面回转半径
        Input(nFileNum, Sec_i)
        ' i, A and W are read again for this part and replace the first part's values.
        rec.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(Sec_i, "###0.00") & "cm；", False)
        rec.InsertLineString("", False)
        ' 立杆净截面面积
        Input(nFileNum, Sec_A)
        rec.InsertString("　　 A", False)
        rec.InsertString(" —— 立杆净截面面积，" + "A", False)
        rec.InsertString("=" & Format(Sec_A, "###0.000") + "cm", False)
        WriteUpNote("2", False)
        rec.InsertString("；", False)
        rec.InsertLineString("", False)
        ' 立杆的抵抗矩()
        Input(nFileNum, Sec_W)
        rec.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        rec.InsertString("=" & Format(Sec_W, "###0.000") + "cm", False)
        WriteUpNote("3", False)
        rec.InsertString("；", False)
        rec.InsertLineString("", False)
        Input(nFileNum, N_HengGan_P)
        rec.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        rec.InsertString("[f] = " & Format(N_HengGan_P, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        rec.InsertString("；", False)
        rec.InsertLineString("", False)
        Input(nFileNum, gfDead_P1)
        rec.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" + Format(gfDead_P1, "###0.00") + "m；", False)
        rec.InsertLineString("", False)
        Input(nFileNum, gfDead_P2)
        rec.InsertString("     h —— 最大步距，h=" + Format(gfDead_P2, "###0.00") + "m；", False)
        rec.InsertLineString("", False)
        ' In this block Sec_lo temporarily holds l0 = h + 2a. For example, h = 1.50 m and a = 0.30
        ' m give 2.100 m.
        Input(nFileNum, Sec_lo)
        rec.InsertString("      l", False)
        WriteDownNote("0", False)
        rec.InsertString(" —— 计算长度，取" + Format(gfDead_P2, "###0.000"), False)
        rec.InsertString("+2×" + Format(gfDead_P1, "###0.000"), False)
        rec.InsertString("=" + Format(Sec_lo, "###0.000") + "m；", False)
        rec.InsertLineString("", False)
        ' Unlike the first part, λ is read from the file here rather than divided out. Only the
        ' limit comparison happens locally.
        Input(nFileNum, stl)
        rec.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        rec.InsertString(" —— 长细比，为", False)
        ' Prints the ratio in millimetres. For example, 2.100 m becomes "2100" and 1.59 cm becomes
        ' "15.9", about 132.
        rec.InsertString(Format(Sec_lo * 1000, "###0") + "/", False)
        rec.InsertString(Format(Sec_i * 10, "###0.0") + "=", False)
        rec.InsertString(Format(stl, "###0"), False)

        ' The limit of 150 is inclusive, so exactly 150 passes.
        If stl <= 150 Then
            rec.InsertString(" ≤150", False)
            SetRed_Color(False)
            rec.InsertString("     满足要求!", False)
        Else
            rec.InsertString(" >150", False)
            SetGreen_Color(False)
            rec.InsertString("     不满足要求!", False)
            gblnOpt = False
        End If
        rec.InsertLineString("", False)
        SetDefault(False)

        ' Sec_lo is overwritten with φ, so from here on it no longer holds l0.
        Input(nFileNum, Sec_lo)
        rec.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        rec.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        rec.InsertString("/i 查表得到", False)
        rec.InsertString(Format(Sec_lo, "###0.000") & "；", False)
        rec.InsertLineString("", False)

        Input(nFileNum, N_HengGan_P)
        rec.InsertString("经计算得到", False)
        ' The no-wind stress line uses Sec_NNn_M, with N in newtons and A in mm². σ after "=" is
        ' the value read just before.
        Me.WriteS_U_D("σ=" + Format(gfImp_XiShu, "###0.00") + "×" & Format(Sec_NNn_M * 1000!, "###0") + "/(" & Format(Sec_lo, "###0.000") + "×" & Sec_A * 100! & ")=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#,", False, False)

        Input(nFileNum, N_HengGan_flag)
        If N_HengGan_flag = 1 Then
            WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        rec.InsertLineString("", False)
        SetDefault(False)

        ' 考虑风荷载时
        If nMark_wind = 1 Then
            rec.InsertLineString("", False)

            rec.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            rec.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)

            rec.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            rec.InsertString("计算公式", False)
            rec.InsertLineString("", False)
            rec.InsertString("                 M", False)
            WriteDownNote("W", False)
            rec.InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6W", False)
            WriteDownNote("k", False)
            rec.InsertString("l", False)
            WriteDownNote("a", False)
            rec.InsertString("h", False)
            WriteUpNote("2", False)
            rec.InsertString("/10", False)
            rec.InsertLineString("", False)

            rec.InsertString("其中  W", False)
            WriteDownNote("k", False)
            rec.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            rec.InsertString(")；", False)
            rec.InsertLineString("", False)

            Input(nFileNum, N_HengGan_P)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, gfDead_P3)
            WriteSpace(16, False)
            WriteZW_U_D("W" + "&k&=" + "u&z&×u&s&×w&0& = " + Format(gfDead_P1, "###0.000") & "×", False, False)
            rec.InsertString(Format(gfDead_P2, "###0.000") & "×", False)
            rec.InsertString(Format(gfDead_P3, "###0.000"), False)
            rec.InsertString("=" & Format(N_HengGan_P, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)

            rec.InsertLineString("", False)
            Input(nFileNum, gfDead_P1)                  ' 立杆步距
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, gfDead_P3)
            rec.InsertString("      h —— 立杆的步距，" & Format(gfDead_P1, "###0.00") & "m；", False)
            rec.InsertLineString("", False)
            rec.InsertString("      l", False)
            WriteDownNote("a", False)
            rec.InsertString(" —— 立杆纵向间距，" + Format(gfDead_P2, "###0.00") & "m；", False)
            rec.InsertLineString("", False)
            rec.InsertString("      l", False)
            WriteDownNote("b", False)
            rec.InsertString(" —— 立杆横向间距，" + Format(gfDead_P3, "###0.00") & "m；", False)
            rec.InsertLineString("", False)

            ' Reads the wind moment into Sec_NNnW, followed by its operands Wk, la and h. h is
            ' printed twice for h².
            Input(nFileNum, Sec_NNnW)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, gfDead_P3)

            rec.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            rec.InsertString("=" & Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(gfDead_P1, "###0.000") + "×", False)
            rec.InsertString(Format(gfDead_P2, "###0.000") + "×", False)
            rec.InsertString(Format(gfDead_P3, "###0.000") + "×", False)
            rec.InsertString(Format(gfDead_P3, "###0.000") + "/10=", False)
            rec.InsertString(Format(Sec_NNnW, "###0.000") & "kN.m；", False)
            rec.InsertLineString("", False)

            rec.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            WriteDownNote("wk", False)
            rec.InsertString("计算公式", False)
            rec.InsertLineString("", False)
            rec.InsertString("                 N", False)
            WriteDownNote("wk", False)
            rec.InsertString("=(6n/(n+1)(n+2))*M", False)
            WriteDownNote("Tk", False)
            rec.InsertString("/B", False)
            rec.InsertLineString("", False)
            rec.InsertString("其中  M", False)
            WriteDownNote("Tk", False)
            rec.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
            WriteZWL_U_D("M" + "&Tk&" + " = " + "0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
            rec.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            rec.InsertLineString("", False)
            rec.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            rec.InsertLineString("", False)
            rec.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            rec.InsertLineString("", False)
            ' 计算
            Input(nFileNum, N_HengGan_P)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, gfDead_P2)
            Input(nFileNum, gfDead_P3)
            Input(nFileNum, gfDead_P4)
            WriteSpace(16, False)
            Me.WriteZWL_U_D("M&Tk&" & " = " & Format(gfDead_P1, "###0.000") & "×" & Format(gfDead_P2, "###0.0") + "×" & Format(gfDead_P3, "###0.00") + "×" & "(" + "0.5×" & Format(gfDead_P2, "###0.0") + "+" & Format(gfDead_P4, "###0.00") + ")=" & Format(N_HengGan_P, "###0.000") + "kN.m", True, False)
            Input(nFileNum, N_HengGan_P)
            Input(nFileNum, gfDead_P1)
            Input(nFileNum, nSpanCount)
            Input(nFileNum, gfDead_P2)
            WriteSpace(16, False)
            Me.WriteZWL_U_D("N&wk& = 6×" & Format(nSpanCount, "###0") + "/(" + Format(nSpanCount, "###0") + "+1)" + "/(" + Format(nSpanCount, "###0") + "+2)" + "×(" + Format(gfDead_P2, "###0.000") + "/" + Format(gfDead_P1, "###0.00") + ")=" & Format(N_HengGan_P, "###0.000") + "kN", True, False)
            rec.InsertString("      N", False)
            WriteDownNote("w", False)
            rec.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            rec.InsertLineString("", False)

            WriteSpace(16, False)
            ' Both branches read the same four fields; only the displayed expression changes. This
            ' test uses nType = 1, whereas the first part tested nType = 2, so for values other
            ' than 1 or 2 the two parts print different expressions.
            If nType = 1 Then
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Wind_PoleNM_D_Live)
                Input(nFileNum, gfDeadJia_Live_P)
                Me.WriteZWL_U_D("N" + "&w&" + " = " + Format(fDeadL_XiShu, "###0.000") + "×" + Format(gfDead_P1, "###0.000") + "+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(gfDead_P2, "###0.000") + "+" + Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(Wind_PoleNM_D_Live, "###0.000") & "=" & Format(gfDeadJia_Live_P, "###0.000") & "kN", True, False)
            Else
                Input(nFileNum, gfDead_P1)
                Input(nFileNum, gfDead_P2)
                Input(nFileNum, Wind_PoleNM_D_Live)
                Input(nFileNum, gfDeadJia_Live_P)
                Me.WriteZWL_U_D("N" + "&w&" + " = " + Format(gfDead_P1, "###0.000") + "+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(gfDead_P2, "###0.000") + "+" + Format(fLiveL_XiShu, "###0.00") + "×0.6×" & Format(Wind_PoleNM_D_Live, "###0.000") & "=" & Format(gfDeadJia_Live_P, "###0.000") & "kN", True, False)
            End If
            rec.InsertLineString("", False)

            Input(nFileNum, N_HengGan_P)
            rec.InsertString("经计算得到", False)
            ' The axial term here uses the wind-case Nw (gfDeadJia_Live_P) rather than Sec_NNn_M.
            ' Sec_W is the value read for this part, because this block does not read it again.
            Me.WriteS_U_D("σ=" + Format(gfImp_XiShu, "###0.00") + "×" & Format(gfDeadJia_Live_P * 1000!, "###0") + "/(" & Format(Sec_lo, "###0.000") + "×" & Sec_A * 100! & ")+" + Format(gfImp_XiShu, "###0.00") + "×" & Format(Sec_NNnW * 1000 * 1000, "###0") & "/" & Format(Sec_W * 1000, "###0") & "=" & Format(N_HengGan_P, "###0.000") & "N/mm#2#", True, False)

            rec.InsertLineString("", False)
            ' As elsewhere, the verdict comes from the flag in the file and not from comparing σ
            ' with [f] here.
            Input(nFileNum, N_HengGan_flag)
            If N_HengGan_flag = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            rec.InsertLineString("", False)
            SetDefault(False)
        End If

        WriteSpace(8, False)
        ' This advisory sentence is appended on every path, whatever the outcome of the checks
        ' above.
        rec.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        rec.InsertLineString("", False)
        rec.InsertLineString("", False)
        ' Only clears the local reference. The shared control keeps the text written above.
        rec = Nothing
    End Sub

End Class
