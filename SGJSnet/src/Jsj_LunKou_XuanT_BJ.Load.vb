' Writes two sections of a scaffold calculation report, the loads and the pole stability check, by
' reading finished values from an open sequential file with Input and writing formatted text,
' formula lines and pictures into frmTestMyControl.MyRechTxt1. Nothing is computed here; every
' printed result comes from the file, so the count, type and order of Input calls must match that
' file exactly, including the flag-gated blocks. Each method first expects its own section marker.
' WriteLoad stores the static and live load totals in NGk and NQk, and WritePoleStability clears
' gblnOpt when a check fails.
Imports DevExpress.Utils
Imports TxTextControl
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK

    '1--写入荷载
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads the load section and prints its formulas; the file must be positioned at the
        ' "LOAD:" marker, and after a normal return it sits just past the last wind value read
        ' here.
        Dim strJcd As String
        ' Values are read into Single despite the dbl prefix, so about seven significant digits
        ' survive before Format rounds them for display.
        Dim dblTmp1 As Single, dblTmp2 As Single, dblTmp3 As Single
        Dim dblTmp4 As Single, dblTmp5 As Single
        Dim iI As Integer, iJ As Integer
        strJcd = ""
        Input(nFileNum, strJcd)
        ' The marker is only checked when omitCalBook is True; otherwise any first token is
        ' accepted and reading continues from there. On a mismatch nothing is written for this
        ' section.
        If omitCalBook = True And strJcd <> "LOAD:" Then
            MsgBox("荷载计算结果参数传输出错！")
            Exit Sub
        End If
        ' Members called with a leading dot go to frmTestMyControl.MyRechTxt1, while the WriteZW…
        ' helpers are called unqualified.
        With frmTestMyControl.MyRechTxt1
            '作用于脚手架的荷载
            '--静荷载标准值 包括以下内容：
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' Five values for the first static load are read up front in a fixed order; dblTmp5 is
            ' the total and is printed as read, not recomputed from the terms.
            Input(nFileNum, dblTmp1) '-需要输出
            Input(nFileNum, dblTmp2) '-需要输出
            Input(nFileNum, dblTmp3)
            Input(nFileNum, dblTmp4)
            Input(nFileNum, dblTmp5)
            '-1)立杆承受结构自重N_G1：
            WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True)
            WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(dblTmp1, "###0.0000") & "kN/m；", True)
            WriteSpace(12)
            WriteZW_U_D("N&G1& = " & Format(dblTmp1, "###0.0000") & "×" & Format(dblTmp2, "###0.000"))
            ' The second product is printed only when its first factor exceeds 0.01, so a
            ' near-zero term drops out of the printed formula while the total from the file still
            ' appears. For example, 0.005 hides the term and 0.02 shows it.
            If dblTmp3 > 0.01 Then
                WriteZW_U_D("+" & Format(dblTmp3, "###0.000") & "×" & Format(dblTmp4, "###0.000"))
            End If
            WriteZWL_U_D("=" & Format(dblTmp5, "###0.000") & "kN", True)
            '-2)脚手板自重 N_G2：
            Input(nFileNum, dblTmp1) '单位面积标准值(kN/m2)
            Input(nFileNum, iI)      '-脚手板类型
            WriteZWL_U_D("(2)脚手板自重N&G2&：", True)
            ' Board type codes 0 to 3 each choose a description; any other code prints no
            ' description line, but the remaining values are still read and the formula is still
            ' written.
            If iI = 0 Then
                WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & Format(dblTmp1, "###0.00") & "kN/m#2#", True)
            ElseIf iI = 1 Then
                WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & Format(dblTmp1, "###0.00") & "kN/m#2#", True)
            ElseIf iI = 2 Then
                WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & Format(dblTmp1, "###0.00") & "kN/m#2#", True)
            ElseIf iI = 3 Then
                WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & Format(dblTmp1, "###0.00") & "kN/m#2#", True)
            End If
            ' The next four reads have no branching, so they must be present in the file whatever
            ' board type was read.
            Input(nFileNum, iJ) '脚手板铺设层数
            Input(nFileNum, dblTmp2) '立杆横向间距(m)
            Input(nFileNum, dblTmp3) '立杆纵向间距(m)
            Input(nFileNum, dblTmp4)
            Input(nFileNum, dblTmp5)
            WriteSpace(12)
            ' The formula is assembled piece by piece. For example, the values 0.300, 2, 1.050,
            ' 1.500 and 0.300 give "N G2 = 0.300×2×1.050×(1.500+0.300)/2", followed by the total
            ' read from the file.
            .InsertString("N", False): WriteDownNote("G2", False)
            .InsertString(" = " & Format(dblTmp1, "###0.000") & "×", False)
            .InsertString(Format(iJ, "###0") & "×", False)
            .InsertString(Format(dblTmp2, "###0.000") & "×(", False)
            .InsertString(Format(dblTmp3, "###0.000") & "+", False)
            .InsertString(Format(dblTmp4, "###0.000") & ")/2", False)
            .InsertString("=" & Format(dblTmp5, "###0.000") & "kN", False)
            ' An empty InsertLineString ends the formula line built by the preceding InsertString
            ' calls; without it the next heading would run on.
            .InsertLineString("", False)
            '-3)栏杆与挡脚手板自重 N_G3：
            Input(nFileNum, dblTmp1) '单位长度的自重标准值(kN/m)
            Input(nFileNum, iI)      '-栏杆类型
            WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True)
            ' The same 0 to 3 code scheme as the board type selects the barrier description; other
            ' codes print none.
            If iI = 0 Then
                WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & Format(dblTmp1, "###0.00") & "kN/m", True)
            ElseIf iI = 1 Then
                WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & Format(dblTmp1, "###0.00") & "kN/m", True)
            ElseIf iI = 2 Then
                WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & Format(dblTmp1, "###0.00") & "kN/m", True)
            ElseIf iI = 3 Then
                WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & Format(dblTmp1, "###0.00") & "kN/m", True)
            End If
            ' iI is reused here as the barrier layer count, which overwrites the barrier type code
            ' that is no longer needed.
            Input(nFileNum, iI)     '-栏杆层数
            Input(nFileNum, dblTmp2)
            Input(nFileNum, dblTmp5)
            WriteSpace(12)
            .InsertString("N", False): WriteDownNote("G3", False)
            .InsertString(" = " & Format(dblTmp1, "###0.000") & "×", False)
            .InsertString(Format(dblTmp2, "###0.000") & "×", False)
            ' Format "###0" prints the integer layer count with no decimals, for example 2 becomes
            ' "2".
            .InsertString(Format(iI, "###0") & "", False)
            .InsertString("=" & Format(dblTmp5, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '-4)吊挂的安全设施荷载 N_G4:
            Input(nFileNum, dblTmp1) '单位面积安全设施荷载标准值(kN/m2)
            WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True)
            WriteZWL_U_D("   单位面积安全设施荷载标准值为" & Format(dblTmp1, "###0.000") & "kN/m#2#；", True)
            ' This count is read into a Single and printed with three decimals, unlike the integer
            ' layer counts elsewhere in this method.
            Input(nFileNum, dblTmp2) '活荷载作业层数
            Input(nFileNum, dblTmp3) '立杆横向间距(m)
            Input(nFileNum, dblTmp5)
            WriteSpace(12)
            .InsertString("N", False): WriteDownNote("G4", False)
            .InsertString(" = " & Format(dblTmp1, "###0.000") & "×", False)
            .InsertString(Format(dblTmp2, "###0.000") & "×", False)
            .InsertString(Format(dblTmp3, "###0.000"), False)
            .InsertString("=" & Format(dblTmp5, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '-)经计算得到，静荷载
            Input(nFileNum, dblTmp5)                      '静荷载标准值(kN)
            .InsertString("经计算得到，静荷载标准值 N", False): WriteDownNote("G", False)
            .InsertString(" = N", False): WriteDownNote("G1", False)
            .InsertString("+N", False): WriteDownNote("G2", False)
            .InsertString("+N", False): WriteDownNote("G3", False)
            .InsertString("+N", False): WriteDownNote("G4", False)
            .InsertString(" = " & Format(dblTmp5, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            '---NGk(静荷载总和)
            NGk = dblTmp5

            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)
            ' The live-load inputs and their total come next; the total is shown after a /2 in the
            ' formula and is then stored in NQk.
            Input(nFileNum, dblTmp1) '活荷载施工均布荷载线荷载(kN/m2)
            Input(nFileNum, iJ)      '活荷载作业层数
            Input(nFileNum, dblTmp2) '立杆横向间距
            Input(nFileNum, dblTmp3) '立杆纵向间距
            Input(nFileNum, dblTmp5) '施工活荷载标准值(kN)
            .InsertString("经计算得到，活荷载标准值 N", False): WriteDownNote("Q", False)
            .InsertString(" = " & Format(dblTmp1, "###0.000") & "×", False)
            .InsertString(Format(iJ, "###0") & "×", False)
            .InsertString(Format(dblTmp2, "###0.000") & "×", False)
            .InsertString(Format(dblTmp3, "###0.000") & "/2", False)
            .InsertString("=" & Format(dblTmp5, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '---NQk(活荷载总和)
            NQk = dblTmp5

            ' The first wind flag gates only the wind-pressure block and the wind-case axial
            ' force; a value other than 1 means none of those values may appear in the file.
            Input(nFileNum, iI)      '考虑风荷载的标识
            If iI = 1 Then
                WriteZWL_U_D("考虑风荷载时:", True)
                WriteZWL_U_D("风荷载标准值应按照以下公式计算", True)
                WriteSpace(4)
                ' strPath is joined directly to "BMP\", so it must already end with a path
                ' separator.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100)
                Call SetDefault(False)

                Input(nFileNum, dblTmp1) '-基本风压(kN/m2)
                Input(nFileNum, dblTmp2) '-风荷载高度变化系数
                Input(nFileNum, dblTmp3) '-风荷载体型系数
                ' The wind load standard value is read from the file, not formed from the three
                ' factors printed above it. For example, 0.450×1.250×0.200 is shown beside
                ' whatever total the file holds.
                Input(nFileNum, dblTmp5) '-风荷载标准值(kN/m2)

                WriteZWL_U_D("其中  W&0& —— 基本风压(kN/m#2#)，W#0# = " & Format(dblTmp1, "###0.000"), True)
                WriteZWL_U_D("      U&z& —— 风荷载高度变化系数，U&z& = " & Format(dblTmp2, "###0.000"), True)
                WriteZWL_U_D("      U&s& —— 风荷载体型系数，U&s& = " & Format(dblTmp3, "###0.000"), True)
                WriteZW_U_D("经计算得到：W&k& = " & Format(dblTmp1, "###0.000") & "×" & Format(dblTmp2, "###0.000") & "×", False)
                WriteZWL_U_D(Format(dblTmp3, "###0.000") & " = " & Format(dblTmp5, "###0.000") & "kN/m#2#。", True)

                WriteZW_U_D("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True)

                ' The static and live totals are read again from the file here; the NGk and NQk
                ' fields set above are not used for this line.
                Input(nFileNum, dblTmp1) 'NGk
                Input(nFileNum, dblTmp2) 'NQk
                Input(nFileNum, dblTmp5) '经计算得到,考虑风荷载时,底部立杆的最大轴向压力(kN)
                WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True)
                ' gfDeadL_XiShu and gfLiveL_XiShu only label the formula; the resulting axial
                ' force is taken from the file, so a mismatch between them and the file total
                ' would go unnoticed.
                WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                WriteZW_U_D(Format(dblTmp1, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                WriteZWL_U_D(Format(dblTmp2, "###0.000") & "=" & Format(dblTmp5, "###0.000") & "kN", True)

            End If

            ' The no-wind case is always printed, so its three values must always be in the file,
            ' whatever the first flag was.
            WriteZWL_U_D("不考虑风荷载时:", True)
            WriteZWL_U_D("立杆轴向压力设计值计算公式", True)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True)

            Input(nFileNum, dblTmp1) 'NGk
            Input(nFileNum, dblTmp2) 'NQk
            Input(nFileNum, dblTmp5) '经计算得到,不考虑风荷载时,底部立杆的最大轴向压力(kN)
            WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True)
            WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            WriteZW_U_D(Format(dblTmp1, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            WriteZWL_U_D(Format(dblTmp2, "###0.000") & "=" & Format(dblTmp5, "###0.000") & "kN", True)

            ' A second wind flag is read separately from the first, and both must be present; this
            ' one gates only the wind moment block.
            Input(nFileNum, iI)      '-考虑风荷载的标识
            If iI = 1 Then
                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w&计算公式", True)
                ' The printed rule gives the design moment as 0.6 times the live-load coefficient
                ' times the standard wind moment.
                WriteZWL_U_D("    M&w& = 0.6×" & Format(gfLiveL_XiShu, "###0.00") & "M&wk&", True)
                WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True)
                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True)
                WriteZWL_U_D("      ξ —— 弯矩折减系数,当连墙件设置为二步距时取0.6,三步距时取0.4；", True)
                WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True)
                WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True)

                ' The resulting moment is read first, before its four inputs, which reflects the
                ' value order in the file rather than the order in which they are printed.
                Input(nFileNum, dblTmp5)
                Input(nFileNum, dblTmp1) 'Wk
                Input(nFileNum, dblTmp2) 'Xi
                Input(nFileNum, dblTmp3) 'la
                Input(nFileNum, dblTmp4) 'Hc

                WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True)
                WriteZW_U_D("    M&w&=0.6×" & Format(gfLiveL_XiShu, "###0.00") & "×0.05×" & Format(dblTmp4, "###0.00") & "×", False)
                WriteZW_U_D(Format(dblTmp1, "###0.000") & "×", False)
                WriteZW_U_D(Format(dblTmp2, "###0.000") & "×" & Format(dblTmp3, "###0.000") & "×" & Format(dblTmp3, "###0.000"), False)
                WriteZWL_U_D("=" & Format(dblTmp5, "###0.000") & "kN.m", True)
            End If
        End With
    End Sub


    '2--立杆稳定
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads the pole result section, which must start with the "Pole_Result:" marker, and
        ' prints the stability check without wind and, when flagged, with wind.
        Dim strJcd As String
        Dim dblTmp1 As Single, dblTmp2 As Single, dblTmp3 As Single
        Dim dblTmp4 As Single, dblTmp5 As Single
        Dim dblTmp6 As Single, dblTmp7 As Single, dblTmp8 As Single
        Dim dblTmp9 As Single, dblTmp10 As Single, dblTmp11 As Single
        Dim iI As Integer, iJ As Integer
        Dim dblA As Double
        strJcd = ""
        Input(nFileNum, strJcd)
        With frmTestMyControl.MyRechTxt1
            ' As in WriteLoad, the marker is only enforced when omitCalBook is True.
            If omitCalBook = True And strJcd <> "Pole_Result:" Then
                MsgBox("立杆计算结果参数传输出错！")
                Exit Sub
            End If
            '2.立杆稳定性验算
            WriteT3("1.不考虑风荷载时,立杆的稳定性计算")
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100)
            Call SetDefault(False)
            ' Nine values come in a fixed order (N, i, u, h, l0, A, W, λ, φ), as the trailing
            ' comments show; the same order repeats in the wind block.
            Input(nFileNum, dblTmp5) 'N
            Input(nFileNum, dblTmp2) 'i
            Input(nFileNum, dblTmp3) 'u
            Input(nFileNum, dblTmp4) 'h
            Input(nFileNum, dblTmp6) 'l0
            Input(nFileNum, dblTmp10) 'A
            Input(nFileNum, dblTmp7) 'W
            Input(nFileNum, dblTmp8) 'λ
            Input(nFileNum, dblTmp9) 'φ
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(dblTmp5, "###0.000") & "kN；", True)
            WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(dblTmp2, "###0.00") & "cm；", True)
            WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True)
            WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(dblTmp3, "###0.000") & "；", True)
            WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False)
            ' The 1.155 factor is fixed text here; l0 itself is read from the file, so changing
            ' the factor would not change the printed result.
            WriteZWL_U_D("1.155×" & Format(dblTmp3, "###0.000") & "×" & Format(dblTmp4, "###0.000") & "=" & Format(dblTmp6, "###0.000") & "m；", True)
            WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(dblTmp10, "###0.000") & "cm#2#；", True)
            WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(dblTmp7, "###0.000") & "cm#3#；", True)
            ' The slenderness line converts l0 from metres to millimetres and i from centimetres
            ' to millimetres. For example, 3.119 m and 1.58 cm print "3119/16", with rounding to
            ' whole numbers, beside λ from the file.
            WriteZWL_U_D("     λ —— 长细比，为" & Format(dblTmp6 * 1000, "###0") & "/" & Format(dblTmp2 * 10, "###0") & "=" & Format(dblTmp8, "###0") & "；", True)
            WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(dblTmp9, "###0.000") & "；", True)
            ' The first value read is the computed stress; it is kept in dblA because dblTmp11 is
            ' reused for the strength [f] next.
            Input(nFileNum, dblTmp11)
            dblA = dblTmp11
            WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True)
            Input(nFileNum, dblTmp11)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(dblTmp11, "###0.00") & "N/mm#2#；", True)
            WriteZWL_U_D("经计算得到: ", True)
            ' Unit conversion for display: N in kN times 1000 gives newtons, and A in cm² times
            ' 100 gives mm². For example, 15.2 kN and 4.89 cm² print 15200 and 489.
            WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(dblTmp5 * 1000, "###0"), False)
            WriteZWL_U_D("/(" & Format(dblTmp9, "###0.00") & "×" & Format(dblTmp10 * 100, "###0") & ")=" & Format(dblA, "###0.000") & "N/mm#2#；", True)
            '-判断
            Input(nFileNum, iI)
            If iI = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                ' gblnOpt is only ever set to False in this code, so one failed check stays
                ' recorded across the later sections.
                gblnOpt = False
            End If
            Call SetDefault(False)
            ' When this wind flag is not 1, none of the wind-case values may follow in the file.
            Input(nFileNum, iJ)
            If iJ = 1 Then
                WriteT3("2.考虑风荷载时,立杆的稳定性计算")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100)
                Input(nFileNum, dblTmp5) 'N
                Input(nFileNum, dblTmp2) 'i
                Input(nFileNum, dblTmp3) 'u
                Input(nFileNum, dblTmp4) 'h
                Input(nFileNum, dblTmp6) 'l0
                Input(nFileNum, dblTmp10) 'A
                Input(nFileNum, dblTmp7) 'W
                Input(nFileNum, dblTmp8) 'λ
                Input(nFileNum, dblTmp9) 'φ
                WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(dblTmp5, "###0.000") & "kN；", True)
                WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(dblTmp2, "###0.00") & "cm；", True)
                WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True)
                WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(dblTmp3, "###0.000") & "；", True)
                WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False)
                WriteZWL_U_D("1.155×" & Format(dblTmp3, "###0.000") & "×" & Format(dblTmp4, "###0.000") & "=" & Format(dblTmp6, "###0.000") & "m；", True)
                WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(dblTmp10, "###0.000") & "cm#2#；", True)
                WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(dblTmp7, "###0.000") & "cm#3#；", True)
                WriteZWL_U_D("     λ —— 长细比，为" & Format(dblTmp6 * 1000, "###0") & "/" & Format(dblTmp2 * 10, "###0") & "=" & Format(dblTmp8, "###0") & "；", True)
                WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(dblTmp9, "###0.000") & "；", True)

                ' The wind moment is read between φ and the stress, which adds one value to the
                ' wind block's sequence compared with the no-wind block.
                Input(nFileNum, dblTmp1) 'Mw
                WriteZWL_U_D("　　 M&w& —— 计算立杆段由风荷载设计值产生的弯矩，M&W&=" & Format(dblTmp1, "###0.000") & "kN.m；", True)
                Input(nFileNum, dblTmp11)
                dblA = dblTmp11
                WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True)
                Input(nFileNum, dblTmp11)    'f
                WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(dblTmp11, "###0.00") & "N/mm#2#；", True)
                WriteZWL_U_D("经计算得到 ", True)
                WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(dblTmp5 * 1000, "###0") & "/(" & Format(dblTmp9, "###0.00"), False)
                ' The bending term converts Mw from kN·m to N·mm by ×10⁶ and W from cm³ to mm³ by
                ' ×1000. For example, 0.150 kN·m over 5.08 cm³ prints 150000/5080.
                WriteZW_U_D("×" & Format(dblTmp10 * 100, "###0") & ")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(dblTmp1 * 1000 * 1000, "###0") & "/" & Format(dblTmp7 * 1000, "###0") & "", False)
                WriteZWL_U_D(" = " & Format(dblA, "###0.000") & "N/mm#2#；", True)
                '-判断
                Input(nFileNum, iI)
                If iI = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If
        End With
    End Sub

End Class
