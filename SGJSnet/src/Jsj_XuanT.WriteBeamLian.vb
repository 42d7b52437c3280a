' Turns values read one at a time from an open sequential file into a formatted calculation
' report, written straight into the shared rich text control frmTestMyControl.MyRechTxt1. Each
' routine covers one check: the horizontal support beam's strength, its deflection and the
' fastener slip checks, or the embedded parts and their anchorage. Reads and writes are
' interleaved, so the Input calls must match the order the file was written, and a skipped or
' extra read shifts every later value. A failed check prints a warning and clears the shared flag
' gblnOpt. Diagrams come from strPath & "BMP\...", so strPath is expected to end with a path
' separator.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports System
Imports Microsoft.VisualBasic.FileIO
Imports Scripting

Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class Jsj_XuanT
    Inherits ClsBK
    '水平支撑梁计算书
    Private Sub WriteBeamLian(ByVal nFileNum As Integer,
         ByVal strWork As String,
         ByVal strPath As String)
        ' These locals are reused for different quantities in each section, and every Input
        ' overwrites the value printed before it.
        Dim f_N As Single, f_nH As Single, f_nJianL As Single
        Dim f_nShouL As Single, f_qK As Single, f_mMa As Single
        Dim n_nJian As Integer
        Dim n_MmaxStyle As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("按照集中荷载作用下的简支梁计算", False) : .InsertLineString("", False)
            ' The first value in this section is the concentrated load P. It is printed with two
            ' decimals, so 12.5 appears as "12.50".
            Input(nFileNum, f_N) : .InsertString("集中荷载P传递力，P=" & Format(f_N, "###0.00") & "kN", False) : .InsertLineString("", False)
            .InsertString("计算简图如下", False) : .InsertLineString("", False)
            ' Each picture is indented by WriteSpace(16) and followed by SetDefault(False), which
            ' comes before the next text.
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("支撑按照简支梁的计算公式", False) : .InsertLineString("", False)
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ4.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ5.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' The displayed n = P/spacing = count line uses values read from the file; nothing is
            ' divided here. For example, the values 12, 0.6 and 20 print "其中 n=12.00/0.60=20".
            Input(nFileNum, f_N) : Input(nFileNum, f_nH)
            Input(nFileNum, n_nJian)
            .InsertString("其中 n=" & Format(f_N, "###0.00") & "/", False)
            .InsertString(Format(f_nH, "###0.00") & "=", False)
            .InsertString(Format(n_nJian, "###0"), False) : .InsertLineString("", False)
            .InsertString("经过简支梁的计算得到", False) : .InsertLineString("", False)
            ' The reaction group reads seven values in this fixed order. f_nH is not shown in the
            ' reaction line but is used again in the maximum-force line below, and f_mMa is the
            ' result printed there.
            Input(nFileNum, n_nJian) : Input(nFileNum, f_N)
            Input(nFileNum, f_nH) : Input(nFileNum, f_nJianL)
            Input(nFileNum, f_nShouL) : Input(nFileNum, f_qK)
            Input(nFileNum, f_mMa)
            .InsertString("支座反力(考虑到支撑的自重) R", False)
            Call WriteDownNote("A", False)
            .InsertString(" = R", False)
            Call WriteDownNote("B", False)
            ' The count is formatted with "###0", so a count of 5 prints "=(5-1)/2×".
            .InsertString("=(" & Format(n_nJian, "###0") & "-1)/2×", False)
            .InsertString(Format(f_N, "###0.00") & "+", False)
            .InsertString(Format(f_N, "###0.00") & "+", False)
            .InsertString(Format(f_nJianL, "###0.00") & "×", False)
            .InsertString(Format(f_nShouL, "###0.00") & "/2=", False)
            .InsertString(Format(f_qK, "###0.00") & "kN", False) : .InsertLineString("", False)
            .InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", False)
            .InsertString(Format(f_nH, "###0.00") & "+", False)
            .InsertString(Format(f_N, "###0.00") & "+", False)
            .InsertString(Format(f_nJianL, "###0.00") & "×", False)
            .InsertString(Format(f_nShouL, "###0.00") & "=", False)
            .InsertString(Format(f_mMa, "###0.00") & "kN", False) : .InsertLineString("", False)
            ' A style flag starts the moment group: 1 selects the short formula and any other
            ' value selects the (n×n-1)/(8×n) form. With n=4 that second form prints
            ' "=(4×4-1)/(8×4)×".
            Input(nFileNum, n_MmaxStyle) : Input(nFileNum, n_nJian)
            Input(nFileNum, f_N) : Input(nFileNum, f_nH)
            Input(nFileNum, f_nJianL) : Input(nFileNum, f_mMa)
            .InsertString("最大弯矩(考虑到支撑的自重) M", False)
            Call WriteDownNote("max", False)
            If n_MmaxStyle = 1 Then ''集中
                .InsertString("=" & Format(n_nJian, "###0") & "/8×", False)
                .InsertString(Format(f_N, "###0.00") & "×", False)
                .InsertString(Format(f_nH, "###0.00"), False)
            Else
                .InsertString("=(" & Format(n_nJian, "###0") & "×", False)
                .InsertString(Format(n_nJian, "###0") & "-1)/(8×", False)
                .InsertString(Format(n_nJian, "###0") & ")×", False)
                .InsertString(Format(f_N, "###0.00") & "×", False)
                .InsertString(Format(f_nH, "###0.00"), False)
            End If
            ' Both branches end with the same self-weight term q×L×L/8 and the moment value read
            ' from the file.
            .InsertString("+" & Format(f_nJianL, "###0.00") & "×", False)
            .InsertString(Format(f_nH, "###0.00") & "×", False)
            .InsertString(Format(f_nH, "###0.00") & "/8", False)
            .InsertString("=" & Format(f_mMa, "###0.00") & "kN.m", False)
            .InsertLineString("", False)
            ' The strength group reads the moment, the section value that divides it, and the
            ' resulting stress.
            Input(nFileNum, f_N) : Input(nFileNum, f_nH)
            Input(nFileNum, f_mMa)
            .InsertLineString("抗弯计算强度:", False)
            ' When nMark_GuiFan is 0, 2 or 3, the shown expression is prefixed by gfImp_XiShu with
            ' one decimal. For any other value only the moment appears.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertString(" f = " + Format(gfImp_XiShu, "###0.0") + "×" + Format(f_N, "###0.00") + "×10", False)
            Else
                .InsertString(" f = " + Format(f_N, "###0.00") + "×10", False)
            End If
            ' The "6" note after "×10" and the "2" note after "N/mm" complete the power and unit
            ' forms in the printed line.
            Call WriteUpNote("6", False)
            .InsertString("/" + Format(f_nH, "###0.0"), False)
            .InsertString("=" + Format(f_mMa, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The pass flag is the last value of this routine. Only 1 counts as a pass, and every
            ' other value writes the failure text and sets gblnOpt to False.
            Input(nFileNum, n_MmaxStyle)
            If n_MmaxStyle = 1 Then
                Call WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
                gblnOpt = False
            End If
            ' Closes the section and resets formatting so the next routine starts from default
            ' text.
            .InsertLineString("", False) : Call SetDefault(False)
        End With
    End Sub
    '计算支撑梁的挠度
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer,
        ByVal strPath As String)
        ' Reads in this order: the deflection, the span, its flag, N1, its flag, an N2 output
        ' switch, N2, and then N2's flag only when the switch is 0. f_nDaYu holds the deflection,
        ' N1 and N2 in turn.
        Dim f_nQiBL As Single, n_nPanD As Integer, f_nDaYu As Single
        Dim n_Output As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, f_nDaYu)
            .InsertString("水平支撑钢管计算最大挠度V=" & Format(f_nDaYu, "###0.000") & "mm", False)
            .InsertLineString("", False) : Input(nFileNum, f_nQiBL) : Input(nFileNum, n_nPanD)
            If n_nPanD = 1 Then
                ' The span is printed with one decimal inside the fixed limit text, so 1200
                ' appears as "1200.0/150".
                Call WriteW("水平支撑钢管最大挠度小于" & Format(f_nQiBL, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("水平支撑钢管最大挠度大于" & Format(f_nQiBL, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                ' gblnOpt is only ever cleared here and is never set back to True, so one failure
                ' anywhere stays recorded.
                gblnOpt = False
            End If
            .InsertLineString("", False) : Call SetDefault(False)
            Input(nFileNum, f_nDaYu)
            .InsertString("立杆与下面支杆通过扣件与水平支撑钢管连接,要验算连接处的扣件抗滑力。", False)
            .InsertLineString("", False) : .InsertString("立杆传递给水平支撑钢管最大轴向力 N1=" & Format(f_nDaYu, "###0.000") & "kN", False)
            .InsertLineString("", False) : Input(nFileNum, n_nPanD)
            If n_nPanD = 1 Then
                Call WriteW("立杆传递给水平支撑钢管最大轴向力 N1小于8kN,满足要求!", True, True, False)
            Else
                Call WriteW("立杆传递给水平支撑钢管最大轴向力 N1大于8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False) : Call SetDefault(False)
            ' The N2 flag and the N2 value are always read, as in the other copies of this routine.
            ' The N2 pass flag is present in the file only when the flag is 0.
            Input(nFileNum, n_Output) : Input(nFileNum, f_nDaYu)
            ' For any nonzero switch, nothing about N2 is printed and the N2 value already read is
            ' discarded.
            If n_Output = 0 Then
                .InsertLineString("", False) : .InsertString("水平支撑钢管下面支点最大支撑力 N2=" & Format(f_nDaYu, "###0.000") & "kN", False)
                .InsertLineString("", False) : Input(nFileNum, n_nPanD)
                If n_nPanD = 1 Then
                    Call WriteW("水平支撑钢管下面支点最大支撑力 N2小于8kN,满足要求!", True, True, False)
                Else
                    Call WriteW("水平支撑钢管下面支点最大支撑力 N2大于8kN,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False) : Call SetDefault(False)
            End If
        End With
    End Sub
    '预埋件计算
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer,
                ByVal nMDO_Zhi As Integer,
                ByVal nFileNum As Integer,
                ByVal strPath As String)
        ' Three blocks with the same layout are written in a fixed order: the cantilever end, the
        ' strut lower end, and the tie upper end. Each block consumes MaoBanCalValue's values,
        ' then N, V, M, the curing days and the concrete strength, and then the values read by
        ' MaoBanLength and YuMaiRein.
        Dim f_N As Single, f_nH As Single
        Dim f_qK As Single, n_Output As Integer
        Dim n_Glass As Integer
        With frmTestMyControl.MyRechTxt1
            '悬挑梁端部预埋件
            Input(nFileNum, n_Output)
            If n_Output = 1 Then
                Call SetHead_2(False) : .InsertLineString("悬挑梁端部焊接处预埋件计算", False)
                Call SetDefault(False) : Call MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, f_N) : Input(nFileNum, f_nH)
                Input(nFileNum, f_qK) : .InsertString("悬挑梁端部焊接处的内力设计值分别为", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(f_N, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(f_nH, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(f_qK, "###0.000") & "kN.m", False) : .InsertLineString("", False)
                ' n_Glass is reused here for the day count, and f_N for the strength reached after
                ' those days.
                Input(nFileNum, n_Glass) : Input(nFileNum, f_N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(n_Glass, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(f_N, "###0.000") & "N/mm", False)
                Call WriteUpNote("2", False) : .InsertLineString("", False)
                '计算锚固长度
                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)
            End If
            '支杆下端预埋件
            If nMDO_Zhi = 1 Then
                Call SetHead_2(False) : .InsertLineString("支杆下端处预埋件计算", False)
                Call SetDefault(False) : Call MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, f_N) : Input(nFileNum, f_nH)
                Input(nFileNum, f_qK) : .InsertString("支杆下端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(f_N, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(f_nH, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(f_qK, "###0.000") & "kN.m", False) : .InsertLineString("", False)
                Input(nFileNum, n_Glass) : Input(nFileNum, f_N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(n_Glass, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(f_N, "###0.000") & "N/mm", False)
                Call WriteUpNote("2", False) : .InsertLineString("", False)
                '计算最小锚固长度
                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)
            End If
            '拉杆上端预埋件
            If nMUP_La = 1 Then
                Call SetHead_2(False) : .InsertLineString("拉杆上端处预埋件计算", False)
                Call SetDefault(False) : Call MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, f_N) : Input(nFileNum, f_nH)
                Input(nFileNum, f_qK) : .InsertString("拉杆上端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(f_N, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(f_nH, "###0.000") & "kN", False)
                .InsertLineString("", False) : Call WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(f_qK, "###0.000") & "kN.m", False) : .InsertLineString("", False)
                Input(nFileNum, n_Glass) : Input(nFileNum, f_N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(n_Glass, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(f_N, "###0.000") & "N/mm", False)
                Call WriteUpNote("2", False) : .InsertLineString("", False)
                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)
            End If
        End With
    End Sub
    '写入预埋计算值
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer,
            ByVal strPath As String)
        ' Reads eleven values in order: fc, curing days, the bar grade switch, the bar diameter,
        ' three plate dimensions, the row count, the row spacing, the layer count and the layer
        ' spacing. These are printed as item (1) of a block.
        Dim f_N As Single, f_nH As Single, f_qK As Single
        Dim f_fC As Single, mDays As Integer, n_Glass As Integer, mGlassR As Integer
        Dim nRows As Integer, nLen As Integer, nHight As Integer
        Dim nGangJ As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("(1) 预埋件计算参数", False) : .InsertLineString("", False)
            Input(nFileNum, f_fC) : .InsertString("混凝土轴心抗压强度设计值" & Format(f_fC, "###0.0") & "N/mm", False)
            Call WriteUpNote("2", False) : .InsertLineString("", False) : Input(nFileNum, mDays)
            .InsertString("混凝土养护天数值" & Format(mDays, "###0") & "天", False)
            .InsertLineString("", False) : Input(nFileNum, mGlassR) : Input(nFileNum, n_Glass)
            ' The grade switch 0 or 1 picks the bar grade text. Any other value prints no grade,
            ' but the diameter is still printed.
            If mGlassR = 0 Then
                .InsertString("预埋件钢筋选用二级钢筋，", False)
            ElseIf mGlassR = 1 Then
                .InsertString("预埋件钢筋选用三级钢筋，", False)
            End If
            .InsertString("钢筋直径" + Format(n_Glass, "###0") + "mm", False) : .InsertLineString("", False)
            Input(nFileNum, f_N) : Input(nFileNum, f_nH) : Input(nFileNum, f_qK)
            ' The first two plate dimensions print as whole millimetres and the thickness with one
            ' decimal, for example "300mm×200mm×12.0mm".
            .InsertString("预埋件锚固板的尺寸为" + Format(f_N, "###0") + "mm×", False)
            .InsertString(Format(f_nH, "###0") + "mm×", False)
            .InsertString(Format(f_qK, "###0.0") + "mm", False) : .InsertLineString("", False)
            Input(nFileNum, nRows) : Input(nFileNum, nLen)
            Input(nFileNum, nHight) : Input(nFileNum, nGangJ)
            ' The arrangement prints as rows, row spacing, layers and layer spacing. For example,
            ' 2, 100, 3 and 150 give "2排间距100mm×3层间距150mm".
            .InsertString("预埋件锚固钢筋的布置为" + Format(nRows, "###0") + "排间距", False)
            .InsertString(Format(nLen, "###0") + "mm×", False)
            .InsertString(Format(nHight, "###0") + "层间距", False)
            .InsertString(Format(nGangJ, "###0") + "mm", False) : .InsertLineString("", False)
        End With
    End Sub
    '计算最小锚固长度
    Private Sub MaoBanLength(ByVal nFileNum As Integer,
            ByVal strPath As String)
        ' Reads five values: fy, fc, d, a and the resulting length. It prints item (2) with its
        ' formula image, followed by la = a×fy×d/fc.
        Dim f_N As Single, f_nH As Single, f_nD As Single
        Dim f_fC As Single, mGuGA As Single
        ''最小锚固长度
        With frmTestMyControl.MyRechTxt1
            .InsertString("(2) 最小锚固长度计算", False) : .InsertLineString("", False)
            .InsertString("最小锚固长度计算公式如下", False) : .InsertLineString("", False) : Call WriteSpace(16)
            ' The formula image path is built by plain concatenation, so strPath needs its
            ' trailing separator.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_L.BMP", 100, 100, True, False)
            Call SetDefault(False) : Input(nFileNum, f_N)
            .InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", False)
            .InsertString(Format(f_N, "###0.0") + "N/mm", False) : Call WriteUpNote("2", False) : .InsertString("；", False)
            .InsertLineString("", False) : Input(nFileNum, f_fC)
            .InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", False)
            .InsertString(Format(f_fC, "###0.000") + "N/mm", False) : Call WriteUpNote("2", False) : .InsertString("；", False)
            .InsertLineString("", False) : Input(nFileNum, f_nD)
            .InsertString("　　 d —— 锚固钢筋的直径，d=", False)
            .InsertString(Format(f_nD, "###0") + "mm；", False)
            .InsertLineString("", False) : Input(nFileNum, f_nH)
            .InsertString("　　 a —— 锚固钢筋的外形系数，取a=", False)
            .InsertString(Format(f_nH, "###0.00") + "；", False) : .InsertLineString("", False)
            ' The length is read, not computed. For example, the values a=0.14, fy=300.0, d=20 and
            ' fc=14.300 with a read length of 587.413 print "=0.14×300.0×20/14.300=587.413mm".
            Input(nFileNum, mGuGA) : .InsertString("经过计算得到最小锚固长度l", False)
            Call WriteDownNote("a", False)
            .InsertString("=" + Format(f_nH, "###0.00"), False)
            .InsertString("×" + Format(f_N, "###0.0"), False)
            .InsertString("×" + Format(f_nD, "###0"), False)
            .InsertString("/" + Format(f_fC, "###0.000"), False)
            .InsertString("=" + Format(mGuGA, "###0.000") + "mm", False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
