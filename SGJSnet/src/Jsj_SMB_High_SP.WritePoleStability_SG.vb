' Writes the upright-pole stability section of a high formwork support calculation report into a
' shared rich-text control. Almost every number is read in order from a sequential file the caller
' has already opened; the only value worked out here is each λ divided by k for the
' allowable-slenderness test. Part 1 follows the coupler scaffold code: when nMark_SB is 2 it uses
' a single segment with a limit of 250. Otherwise it checks the top segment at a = 0.2 m, at a =
' 0.5 m and at an interpolated a, then the non-top segment, first without wind and then with wind,
' against a limit of 210. Part 2 repeats the checks under the formwork code with an inclusive
' limit of 150, and every failed check clears the shared gblnOpt flag.
Imports SGJSnet.mdlPublic

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK
#Region "高支撑程序书"
    '立杆验算

    '模板规范
    'Sigema=N/(U*A)<=F  (3.2.1)
    'N—立杆的轴心压力设计值。
    'U —轴心受压立杆的稳定系数,由长细比 l0/i 查表得到。
    'i             计算立杆的截面回转半径(cm):
    'A             立杆净截面面积(cm2):
    'W             立杆净截面抵抗矩(cm3);
    'Sigema         钢管立杆抗压强度计算值(N/mm2);
    'F             钢管立杆抗压强度设计值（N/mm2）
    'L0            计算长度(m)；长度

    '扣直式规范

    'Sigema=N/(U*A)<=F  (5.2.5-2)
    'i             计算立杆的截面回转半径(cm):
    'A             立杆净截面面积(cm2):
    'W             立杆净截面抵抗矩(cm3);
    'Sigema         钢管立杆抗压强度计算值(N/mm2);
    'F             钢管立杆抗压强度设计值（N/mm2）
    'L0            计算长度(m)；长度
    'u             计算长度系数，参照《扣件式规范》附录C表；
    'N—立杆的轴心压力设计值
    '其中 N1—横杆的最大支座反力 (已经包括组合系数)；
    '         NG2 —脚手架钢管的自重（kN）
    'N—因由计算支架立杆段截面N和顶部立杆段N2确定；

    '   λ=l0/i <= [λ](5.2.7)
    'k —计算长度附加系数，按照表5.3.4取值
    'u—计算长度系数，参照《扣件式规范》附录C表规定；
    'a—立杆上端伸出顶层横杆中心线至模板支撑点的长度；
    'h—步距；
    '[λ]—为立杆允许长细比

    '不考虑风荷载时，立杆的稳定性计算公式为
    'f（5.2.8-1 or 5.2.8-2）

    ' 其中 Wk —风荷载标准值（kN/m2）
    'Wk=UZ×US×W0                  (7.2.1)
    ' （参照《建筑结构荷载规范》GB50009-2001）
    'h—立杆的步距；l a—立杆迎风面的间距；

    ' lb—与迎风面垂直方向的立杆间距；

    'Mw —计算立杆段由风荷载设计值产生的弯矩
    'Nw —考虑风荷载时，立杆的轴心压力最大值；

    '建筑结构施工手册
    'l0 = K*u*h; (k=1)

#End Region
    ''' <summary>
    ''' nFileNum must already be open for sequential input, and this method neither opens nor closes
    ''' it. Every Input call takes the next field, so the writer of the file and this reader must
    ''' agree field by field; one read added, dropped or moved shifts every later value. nType
    ''' decides how N is laid out in both parts, and strPath is the folder prefix for the formula
    ''' bitmaps and the symbol images drawn by InsertLaDing.
    ''' </summary>
    Private Sub WritePoleStability_SG(ByVal nFileNum As Integer,
                                                ByVal nType As Long, ByVal strPath As String)

        Dim Str As String = ""

        ' Consumes the leading field of this block so that the numeric reads below start on the
        ' first number.
        Input(nFileNum, Str)

        Dim MyRich2 As MyRechTxt2
        ' All report text is appended to the rich-text control held by frmTestMyControl, so the
        ' order of the calls below is the order of lines in the report.
        MyRich2 = frmTestMyControl.MyRechTxt1                 '创立文字指示
        '扣件式规范计算
        WriteT3("1、按扣件脚手架规范计算立杆稳定性：", False)
        ' Part 1 opens with the no-wind formula heading, then a blank line and a 16-space indent
        ' before the formula image is placed.
        MyRich2.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)

        MyRich2.InsertLineString("", False)

        WriteSpace(16, False)


        '不考虑风荷载时，立杆的稳定性计算公式
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP",
                          100,
                          100, True, False)
        '立杆的稳定性计算  正文
        Dim fN As Single ''相应荷载组合下的立杆轴向力设计值
        Dim fN1 As Single
        Dim fN2 As Single
        Dim fRadius As Single
        Dim fW As Single, fWd As Single, i As Integer
        Dim fS00 As Single, fU1 As Single, fU2 As Single, fK As Single, fLenA As Single
        Dim Uf As Single, fNMax As Single, fM As Single, fW1 As Single, fW2 As Single
        Dim fTmp1 As Single, fTmp2 As Single, fTmp3 As Single

        ' Resets text formatting before the body text. The coloured result lines further down are
        ' each followed by the same call, so their colour does not carry into the next paragraph.
        SetDefault(False)
        ' With nType 1 the file holds N as one value. With nType 2 it holds a reaction, two
        ' self-weights and two sums, one sum for the non-top segment and one for the top segment.
        ' Any other nType reads nothing in this block.
        If nType = 1 Then
            '第一步：立杆的稳定性计算
            Input(nFileNum, fN)

            MyRich2.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN, "###0.00") & "kN", False)
            MyRich2.InsertLineString("", False)

        ElseIf nType = 2 Then

            MyRich2.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            MyRich2.InsertLineString("", False)
            '支撑类型  1--支撑体系立杆方向        2--物垂直支撑立杆方向
            Input(nFileNum, i)
            '1、横杆的最大支座反力
            Input(nFileNum, fS00)
            ' The support-type code read just above moves the file position on; the layout that
            ' follows is the same for either code.
            WriteSpace(16, False)
            MyRich2.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            ' The reaction is only printed. fS00 is a scratch slot that the next read overwrites,
            ' so none of these values carry forward.
            MyRich2.InsertString("=" & Format(fS00, "###0.00") & "kN (已经包括组合系数)", False)
            MyRich2.InsertLineString("", False)
            '脚手架钢管的自重
            Input(nFileNum, fTmp1)
            ' The unfactored self-weight goes into fTmp1 and the factored result into fS00. The
            ' printed product n_fXishu×fDeadL_XiShu×fTmp1 is not recomputed here, so the shown
            ' factors and the result agree only if the file's writer used the same factors.
            Input(nFileNum, fS00)

            WriteSpace(16, False)
            MyRich2.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            MyRich2.InsertString(" = ", False)

            MyRich2.InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
            MyRich2.InsertString(Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)

            '顶部立杆段钢管的自重
            Input(nFileNum, fTmp1)
            ' Same pair of reads for the top segment's self-weight, with the same three-factor
            ' layout.
            Input(nFileNum, fS00)

            WriteSpace(16, False)
            MyRich2.InsertString("顶部立杆段，脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            MyRich2.InsertString(" = ", False)

            MyRich2.InsertString(Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×", False)
            MyRich2.InsertString(Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)

            '计算立杆段
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            ' Non-top segment sum, read as two terms and a total. For example, 8.500 + 0.620 =
            ' 9.120 kN, and all three numbers come from the file.
            Input(nFileNum, fN)


            WriteSpace(16, False)
            MyRich2.InsertString("非顶部立杆段 N = " & Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("+" & Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fN, "###0.000") & "kN", False)

            MyRich2.InsertLineString("", False)

            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            ' This top-segment total overwrites fN. In the nMark_SB = 2 branch the σ line
            ' therefore uses this top-segment N, while the other branch reads fN again before it
            ' uses it.
            Input(nFileNum, fN)


            WriteSpace(16, False)
            MyRich2.InsertString("顶部立杆段 N = " & Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("+" & Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fN, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)
        End If

        MyRich2.InsertString("     ", False)
        ' InsertLaDing draws a symbol image by index. Going by the label printed after each call,
        ' index 5 is the stability coefficient, 6 the compressive stress and 7 the slenderness.
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyRich2.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MyRich2.InsertString("/i 查表得到；", False)
        MyRich2.InsertLineString("", False)

        '回转半径
        Input(nFileNum, fRadius)

        ' fRadius holds the radius of gyration in cm; the slenderness lines print it ×10 so it reads
        ' in mm.
        MyRich2.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fRadius, "###0.00"), False)
        MyRich2.InsertLineString("", False)

        '立杆净截面面积
        Input(nFileNum, fW)
        ' Despite its name, fW holds the net section area in cm². The σ lines print it multiplied
        ' by 100 so that it reads in mm², for example 4.24 cm² → 424.
        MyRich2.InsertString("      A", False)
        MyRich2.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        MyRich2.InsertString(")； A", False)
        MyRich2.InsertString(" = " & Format(fW, "###0.00"), False)
        MyRich2.InsertLineString("", False)

        '抵抗矩
        Input(nFileNum, fWd)


        ' fWd is the section modulus in cm³. Part 1 only displays it, and its wind stress lines
        ' take the modulus from the file instead.
        MyRich2.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)

        MyRich2.InsertString(")；W = " & Format(fWd, "###0.00"), False)
        MyRich2.InsertLineString("", False)

        '钢管立杆抗压强度
        MyRich2.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        MyRich2.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)

        WriteUpNote("2", False)
        MyRich2.InsertString(")；", False)
        MyRich2.InsertLineString("", False)

        '抗压强度设计值
        Input(nFileNum, fS00)
        ' [f] is only printed. fS00 is reused as scratch right after, and each pass or fail comes
        ' from a flag in the file.
        MyRich2.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        MyRich2.InsertString("[f] = " & Format(fS00, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyRich2.InsertString("；", False)
        MyRich2.InsertLineString("", False)

        '计算长度
        MyRich2.InsertString("      l", False)
        WriteDownNote("0", False)
        MyRich2.InsertString(" —— 计算长度 (m)；", False)
        MyRich2.InsertLineString("", False)

        ' Everything from here to the end of part 1 depends on nMark_SB. With 2, a single l0 = kuh
        ' is checked without wind against λ/k < 250. Any other value checks top and non-top
        ' segments, adds the wind checks and uses 210.
        MyRich2.InsertString("参照《扣件式规范》2011，由公式计算 ", False)
        MyRich2.InsertLineString("", False)

        If nMark_SB = 2 Then
            WriteSpace(16, False)

            MyRich2.InsertString("l", False)
            WriteDownNote("0", False)
            MyRich2.InsertString(" = kuh", False)
            MyRich2.InsertLineString("", False)

            ' k is read once into fK and serves as the divisor in every allowable-slenderness test
            ' of whichever branch runs.
            Input(nFileNum, fK)

            MyRich2.InsertString("     k", False)
            MyRich2.InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(fK, "###0.000") & "；", False)
            MyRich2.InsertLineString("", False)

            Input(nFileNum, fU1)
            MyRich2.InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            MyRich2.InsertString("u = " & Format(fU1, "###0.000"), False)
            MyRich2.InsertLineString("", False)

            Input(nFileNum, fLenA)

            MyRich2.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLenA, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)


            Input(nFileNum, fTmp1)

            MyRich2.InsertString("     h —— 脚手架步距；h = " & Format(fTmp1, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)

            MyRich2.InsertLineString("", False)
            ' The file order here is λ, then l0 in m, then φ, followed later by σ and the pass
            ' flag.
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            MyRich2.InsertString("计算结果：l", False)
            WriteDownNote("0", False)
            MyRich2.InsertString("=" & Format(fTmp2, "###0.000") & "m    ", False)

            PowerBmp.InsertLaDing(strPath, 7, False)
            ' l0 is printed in mm and i in mm, so the quotient is dimensionless. For example,
            ' 2.600 m → 2600 and 1.59 cm → 15.9 give 2600/15.9 = 163.522, which should match the λ
            ' read from the file.
            MyRich2.InsertString("=" & Format(fTmp2 * 1000, "###0"), False)
            MyRich2.InsertString("/" & Format(fRadius * 10, "###0.0"), False)
            MyRich2.InsertLineString("=" & Format(fTmp1, "###0.000"), False)

            ' Because l0 = kuh, dividing λ by k gives the slenderness with k taken as 1, as the
            ' label states. For example, 163.522 / 1.155 ≈ 141.58, which is below 250 and passes.
            ' The test is strict, so a value of exactly 250 takes the failing branch.
            Uf = fTmp1 / fK
            If Uf < 250 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp1, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <250", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)

            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp1, "###0.000") & _
                         "/" & Format(fK, "###0.000") & _
                         "=" & Format(Uf, "###0.000") & _
                         " >250", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                ' This method only ever clears gblnOpt and never sets it. The caller must set it
                ' before the call and read it afterwards, and a single failed check anywhere
                ' leaves it False.
                gblnOpt = False
            End If

            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)

            '稳定系数 U
            Input(nFileNum, fS00)

            ' The stress line shows N×1000 (kN to N) over φ×A×100 (cm² to mm²). The result after
            ' the equals sign is σ as read from the file, so rounding in the shown terms can make
            ' the quotient differ slightly.
            PowerBmp.InsertLaDing(strPath, 6, False)

            SetRed_Color(False)

            MyRich2.InsertString("=" & Format(fN * 1000, "###0"), False)
            MyRich2.InsertString("/(" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("×" & Format(fW * 100, "###0"), False)

            MyRich2.InsertString(")=" & Format(fS00, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MyRich2.InsertString("，", False)


            ' Pass or fail comes from the file as an integer: 1 means σ is within [f], and any
            ' other value prints the failing text and clears gblnOpt. σ is never compared with [f]
            ' here.
            Input(nFileNum, i)
            If i = 1 Then
                WriteW("立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If

            MyRich2.InsertLineString("", False)
            SetDefault(False)
            MyRich2.InsertLineString("", False)
        Else

            ' The top segment uses h+2a with u1 and the non-top segment uses h with u2. Both share
            ' the single k read next.
            WriteSpace(16, False)
            MyRich2.InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            MyRich2.InsertString(" = ku", False)
            WriteDownNote("1", False)
            MyRich2.InsertString("(h+2a)                    (1)", False)
            MyRich2.InsertLineString("", False)
            WriteSpace(16, False)
            MyRich2.InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            MyRich2.InsertString(" = ku", False)
            WriteDownNote("2", False)
            MyRich2.InsertString("h                        (2) ", False)
            MyRich2.InsertLineString("", False)
            Input(nFileNum, fK)

            MyRich2.InsertString("     k", False)
            MyRich2.InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(fK, "###0.000") & ",当允许长细比验算时k取1；", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("     u", False)
            WriteDownNote("1", False)
            MyRich2.InsertString("，u", False)
            WriteDownNote("2", False)
            MyRich2.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
            MyRich2.InsertLineString("", False)
            Input(nFileNum, fLenA)

            MyRich2.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLenA, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertLineString("", False)

            ' Top segment at a = 0.2 m, read as six values: N1, u1, l0, λ, φ and σ. The a = 0.5 m
            ' block after it reads only five, because it keeps this fN1.
            Input(nFileNum, fN1)
            Input(nFileNum, fU1)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fS00)
            WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(fU1, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)

            Uf = fTmp2 / fK
            ' This branch's limit is 210 and the test is strict. For example, λ = 240.0 with k =
            ' 1.155 gives 207.8, which passes, while a ratio of exactly 210 fails.
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                         "/" & Format(fK, "###0.000") & _
                         "=" & Format(Uf, "###0.000") & _
                         " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            ' φ is printed on its own line after the symbol, as read from the file in the position
            ' after λ.
            MyRich2.InsertLineString("=" & Format(fTmp3, "###0.000"), False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")=" & Format(fS00, "###0.000") & "N/mm#2#", True, False)


            MyRich2.InsertLineString("", False)

            ' Block for a = 0.5 m: u1, l0, λ, φ and σ. N stays the fN1 read for a = 0.2 m.
            Input(nFileNum, fU1)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fS00)

            WriteS_U_D("a=0.5m时，u&1&=" & Format(fU1, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)
            Uf = fTmp2 / fK
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)

                WriteW("     长细比验算满足要求!", True, True, False)

            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                        "/" & Format(fK, "###0.000") & _
                        "=" & Format(Uf, "###0.000") & _
                        " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)

                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' Sigema=N/(U*A)<=F  (3.2.1)
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")=" & Format(fS00, "###0.000") & "N/mm#2#", True, False)

            '计算结果
            Input(nFileNum, fTmp1)
            ' Next come the actual a and the σ the file gives for it, printed under the
            ' interpolation heading. The flag read after them decides the top segment's no-wind
            ' result. The two fixed-a blocks are display only and have no flag of their own.
            Input(nFileNum, fS00)

            MyRich2.InsertString("依据规范做承载力插值计算" & " a=" & Format(fTmp1, "###0.000") & "时，", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fS00, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, i)
            If i = 1 Then
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

            Else
                WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)

                gblnOpt = False
            End If
            SetDefault(False)

            MyRich2.InsertLineString("", False)

            '计算非顶部立杆稳定性

            Input(nFileNum, fN)
            ' Non-top segment: fN is read again here and replaces the top-segment N, followed by
            ' u2, l0, λ, φ and σ, then a pass flag.
            Input(nFileNum, fU2)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fS00)

            WriteS_U_D("非顶部立杆段：u&2&=" & Format(fU2, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)


            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)

            Uf = fTmp2 / fK
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)

                WriteW("     长细比验算满足要求!", True, True, False)

            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                       "/" & Format(fK, "###0.000") & _
                       "=" & Format(Uf, "###0.000") & _
                       " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' Sigema=N/(U*A)<=F  (3.2.1)
            WriteS_U_D("=" & Format(fN * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")=" & Format(fS00, "###0.000") & "N/mm#2#,", False, False)


            Input(nFileNum, i)
            If i = 1 Then
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

            Else
                WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)

                gblnOpt = False
            End If
            SetDefault(False)
            MyRich2.InsertLineString("", False)

            MyRich2.InsertLineString("", False)

            ' The wind check inserts a second formula image (CAL_POL3), in place of the CAL_POL2
            ' image used for the no-wind case, then writes out the fixed moment formula as text.
            MyRich2.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            MyRich2.InsertLineString("", False)

            WriteSpace(16, False)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP",
                                     100,
                                     100, True, False)
            SetDefault(False)

            MyRich2.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            MyRich2.InsertString("计算公式", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("                 M", False)
            WriteDownNote("W", False)
            MyRich2.InsertString("=0.9×1.4W", False)
            WriteDownNote("k", False)
            MyRich2.InsertString("l", False)
            WriteDownNote("a", False)
            MyRich2.InsertString("h", False)
            WriteUpNote("2", False)
            MyRich2.InsertString("/10", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("其中  W", False)
            WriteDownNote("k", False)
            MyRich2.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            MyRich2.InsertString(")；", False)
            MyRich2.InsertLineString("", False)

            ' The file holds Wk first and then its three factors. For example, uz 1.000 × us 0.800
            ' × w0 0.350 = 0.280 kN/m², and the result is printed from the file's value.
            Input(nFileNum, fS00)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)

            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fTmp1, "###0.000") & "×", False, False)
            MyRich2.InsertString(Format(fTmp2, "###0.000") & "×", False)
            MyRich2.InsertString(Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyRich2.InsertLineString("", False)

            ' h, la and lb are printed as descriptions only. The moment line below reads its own
            ' copies of these values.
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)

            MyRich2.InsertString("      h —— 立杆的步距，" & Format(fTmp1, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("      l", False)
            WriteDownNote("a", False)
            MyRich2.InsertString(" —— 立杆迎风面的间距，" & Format(fTmp2, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("      l", False)
            WriteDownNote("b", False)
            MyRich2.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fTmp3, "###0.00") & "m；", False)
            MyRich2.InsertLineString("", False)

            ' Read order: moment, Wk, la, h. h is printed twice to show h². For example, with
            ' n_fXishu 1.00: 1.00×0.9×1.4×0.280×1.000×1.500×1.500/10 ≈ 0.079 kN·m, and the printed
            ' result is the file's fM.
            Input(nFileNum, fM)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)

            MyRich2.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            MyRich2.InsertString("=" & Format(n_fXishu, "###0.00") & "×" & "0.9×1.4×" & Format(fTmp1, "###0.000") & "×", False)

            MyRich2.InsertString(Format(fTmp2, "###0.000") & "×", False)
            MyRich2.InsertString(Format(fTmp3, "###0.000") & "×", False)
            MyRich2.InsertString(Format(fTmp3, "###0.000") & "/10=", False)
            MyRich2.InsertString(Format(fM, "###0.000") & "kN.m；", False)
            MyRich2.InsertLineString("", False)

            MyRich2.InsertString("      N", False)
            WriteDownNote("w", False)
            MyRich2.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            MyRich2.InsertLineString("", False)

            WriteSpace(16, False)
            ' Five values for the top-segment Nw: two load terms, the divisor, the moment and the
            ' result. fM is overwritten here, so the moment printed above is no longer held.
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fM)
            Input(nFileNum, fNMax)

            MyRich2.InsertString("顶部立杆N", False)
            WriteDownNote("w", False)
            ' With nType 2 the first term is shown as already factored and only the second gets
            ' n_fXishu×fDeadL_XiShu. Any other nType applies fDeadL_XiShu and fLiveL_XiShu to the
            ' two terms.
            If nType = 2 Then
                MyRich2.InsertString("=" & Format(fTmp1, "###0.000"), False)
                MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTmp2, "###0.000"), False)
            Else

                MyRich2.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTmp1, "###0.000"), False)
                MyRich2.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fTmp2, "###0.000"), False)
            End If
            ' The wind part of Nw is n_fXishu×0.9×fLiveL_XiShu×M divided by fTmp3. For example,
            ' 1.00×0.9×1.4×0.079/1.200 ≈ 0.083 kN is added to the axial force.
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000"), False)
            MyRich2.InsertString("/" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fNMax, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)

            '计算非顶部立杆
            WriteSpace(16, False)
            ' The non-top Nw reads the same five fields in the same order and replaces every value
            ' from the top-segment line.
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fM)
            Input(nFileNum, fNMax)
            MyRich2.InsertString("非顶部立杆N", False)
            WriteDownNote("w", False)
            If nType = 2 Then
                MyRich2.InsertString("=" & Format(fTmp1, "###0.000"), False)
                MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTmp2, "###0.000"), False)
            Else

                MyRich2.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fTmp1, "###0.000"), False)
                MyRich2.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fTmp2, "###0.000"), False)
            End If
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000"), False)
            MyRich2.InsertString("/" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fNMax, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)


            ' Wind top segment at a = 0.2 m, read as eight values: N1, u1, l0, λ, φ, the moment
            ' (fW1), the section modulus (fW2) and σ.
            Input(nFileNum, fN1)
            Input(nFileNum, fU1)

            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fS00)

            WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(fU1, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)

            Uf = fTmp2 / fK
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                         "/" & Format(fK, "###0.000") & _
                         "=" & Format(Uf, "###0.000") & _
                         " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' Combined stress N/(φA) + M/W with unit scaling: ×1000 turns kN into N, ×100 turns
            ' cm² into mm², ×10⁶ turns kN·m into N·mm and ×1000 turns cm³ into mm³. For example,
            ' 10000/(0.500×424) = 47.17 plus 79000/4490 = 17.59 gives 64.76 N/mm².
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")+" & Format(fW1 * 1000 * 1000, "###0") & _
                       "/" & Format(fW2 * 1000, "###0") & _
                       "=" & Format(fS00, "###0.000") & "N/mm#2#", True, False)

            ' Block for a = 0.5 m, read as seven values because N1 is kept from the a = 0.2 m
            ' block. The moment and modulus are read again even if they are unchanged.
            Input(nFileNum, fU1)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fS00)

            WriteS_U_D("a=0.5m时，u&1&=" & Format(fU1, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)
            Uf = fTmp2 / fK
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                         "/" & Format(fK, "###0.000") & _
                         "=" & Format(Uf, "###0.000") & _
                         " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fN1 * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")+" & Format(fW1 * 1000 * 1000, "###0") & _
                       "/" & Format(fW2 * 1000, "###0") & _
                       "=" & Format(fS00, "###0.000") & "N/mm#2#", True, False)

            Input(nFileNum, fTmp1)
            ' As in the no-wind case, the interpolated a and its σ are printed, and the following
            ' flag alone decides the wind result for the top segment.
            Input(nFileNum, fS00)

            MyRich2.InsertString("依据规范做承载力插值计算" & " a=" & Format(fTmp1, "###0.000") & "时，", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fS00, "###0.000") & "N/mm#2#,", False, False)


            Input(nFileNum, i)
            If i = 1 Then
                WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

            Else
                WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)

                gblnOpt = False
            End If
            SetDefault(False)
            MyRich2.InsertLineString("", False)
            ' Wind non-top segment: N, u2, l0, λ, φ, moment, modulus and σ, then its own pass flag
            ' read after the stress line.
            Input(nFileNum, fN)
            Input(nFileNum, fU2)
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fS00)
            WriteS_U_D("非顶部立杆段：u&2&=" & Format(fU2, "###0.000") & _
                       ",l&0&=" & Format(fTmp1, "###0.000") & "m；", True, False)

            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fTmp1 * 1000, "###0") & _
                       "/" & Format(fRadius * 10, "###0.0") & _
                       "=" & Format(fTmp2, "###0.000"), True, False)

            Uf = fTmp2 / fK
            If Uf < 210 Then
                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                          "/" & Format(fK, "###0.000") & _
                          "=" & Format(Uf, "###0.000") & _
                          " <210", False, False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else

                WriteZW_U_D("允许长细比(k取1) " & ChrW(955) & "&0&=" & Format(fTmp2, "###0.000") & _
                       "/" & Format(fK, "###0.000") & _
                       "=" & Format(Uf, "###0.000") & _
                       " >210", False, False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRich2.InsertString("=" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertLineString("", False)
            MyRich2.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            WriteS_U_D("=" & Format(fN * 1000, "###0") & _
                       "/(" & Format(fTmp3, "###0.000") & _
                       "×" & Format(fW * 100, "###0") & ")+" & Format(fW1 * 1000 * 1000, "###0") & _
                       "/" & Format(fW2 * 1000, "###0") & _
                       "=" & Format(fS00, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, i)
            If i = 1 Then
                WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

            Else
                WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)

                gblnOpt = False
            End If
            SetDefault(False)
            MyRich2.InsertLineString("", False)
            SetDefault(False)
        End If
        '***********************************************************************


        '二。按模板支架规范计算
        '***********************************************************************
        WriteT3("2、按模板规范计算立杆稳定性：", False)
        ' Part 2 keeps its geometry and section values in separate variables (fN2, fikz, ikzMj,
        ' iWZmDZ, iJgyrQZc, iBj, iPszwGSZj), so the reads for part 1 above stay independent of it.
        MyRich2.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        MyRich2.InsertLineString("", False)

        WriteSpace(16, False)

        '不考虑风荷载时，立杆的稳定性计算公式
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP",
                          100,
                          100, True, False)

        SetDefault(False)
        '立杆的稳定性计算  正文

        If nType = 1 Then
            '第一步：立杆的稳定性计算
            Input(nFileNum, fN2)

            MyRich2.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN2, "###0.00") & "kN", False)
            MyRich2.InsertLineString("", False)

        Else
            ' In part 2, every nType other than 1 uses this breakdown layout, which reads a
            ' reaction, self-weight terms and a total.
            MyRich2.InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
            MyRich2.InsertLineString("", False)
            '1、横杆的最大支座反力

            Input(nFileNum, fS00)
            WriteSpace(16, False)
            MyRich2.InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN (已经包括组合系数)", False)
            MyRich2.InsertLineString("", False)
            '脚手架钢管的自重
            Input(nFileNum, fTmp1)
            ' Part 2 shows self-weight as four factors, n_fXishu×fDeadL_XiShu×fTmp1×fTmp2, so the
            ' file holds two inputs before the result, unlike part 1's single input.
            Input(nFileNum, fTmp2)
            Input(nFileNum, fS00)
            WriteSpace(16, False)
            MyRich2.InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            MyRich2.InsertString(" = " & Format(n_fXishu, "###0.00") & "×", False)

            MyRich2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)

            MyRich2.InsertString(Format(fTmp1, "###0.000") & "×", False)
            MyRich2.InsertString(Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN", False)
            MyRich2.InsertLineString("", False)


            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            ' fN2 = fTmp1 + fTmp2 is the N this part uses for its no-wind σ. The wind check uses
            ' fNMax instead.
            Input(nFileNum, fN2)

            WriteSpace(16, False)

            MyRich2.InsertString("N = " & Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("+" & Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fN2, "###0.000") & "kN", False)

            MyRich2.InsertLineString("", False)
        End If
        Dim fikz As Single

        Input(nFileNum, fikz)
        ' i is read in cm. The slenderness line multiplies it by 10 so that it divides l0 in mm.
        MyRich2.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(fikz, "###0.00") & "cm；", False)
        MyRich2.InsertLineString("", False)


        '立杆净截面面积
        Dim ikzMj As Single
        Input(nFileNum, ikzMj)
        MyRich2.InsertString("　　 A", False)
        MyRich2.InsertString(" —— 立杆净截面面积，A", False)
        MyRich2.InsertString("=" & Format(ikzMj, "###0.000") & "cm", False)
        WriteUpNote("2", False)

        MyRich2.InsertString("；", False)
        MyRich2.InsertLineString("", False)

        Dim iWZmDZ As Single

        ' The modulus in cm³ is held until the final wind stress line, where it is multiplied by
        ' 1000 to give mm³.
        Input(nFileNum, iWZmDZ)
        MyRich2.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        MyRich2.InsertString("=" & Format(iWZmDZ, "###0.000") & "cm", False)

        WriteUpNote("3", False)
        MyRich2.InsertString("；", False)
        MyRich2.InsertLineString("", False)

        Input(nFileNum, fS00)
        MyRich2.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        MyRich2.InsertString("[f] = " & Format(fS00, "###0.00") & "N/mm", False)

        WriteUpNote("2", False)
        MyRich2.InsertString("；", False)
        MyRich2.InsertLineString("", False)

        Dim iJgyrQZc As Single
        Input(nFileNum, iJgyrQZc)

        ' a and h are printed here and reused in the l0 line. For example, h 1.500 and a 0.200 are
        ' shown as 1.500+2×0.200.
        MyRich2.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(iJgyrQZc, "###0.00") & "m；", False)
        MyRich2.InsertLineString("", False)

        Dim iBj As Single

        Input(nFileNum, iBj)

        MyRich2.InsertString("     h —— 最大步距，h=" & Format(iBj, "###0.00") & "m；", False)
        MyRich2.InsertLineString("", False)


        Dim isigema01 As Single
        ' l0 is taken from the file, not computed. It is printed as the result of h + 2a, for
        ' example 1.900 m.
        Input(nFileNum, isigema01)
        MyRich2.InsertString("      l", False)
        WriteDownNote("0", False)
        MyRich2.InsertString(" —— 计算长度，取" & Format(iBj, "###0.000"), False)
        MyRich2.InsertString("+2×" & Format(iJgyrQZc, "###0.000"), False)
        MyRich2.InsertString("=" & Format(isigema01, "###0.000") & "m；", False)
        MyRich2.InsertLineString("", False)
        '长细比
        Input(nFileNum, Uf)
        ' Uf now holds λ read from the file, and the limit here is 150. The ratio prints with no
        ' decimals, so 150.4 shows as "150 >150" while the test uses the unrounded value.
        MyRich2.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        MyRich2.InsertString(" —— 长细比，为", False)

        ' For example, 1.900 m → 1900 over 15.9 mm gives 119.497, which prints as 119.
        MyRich2.InsertString(Format(isigema01 * 1000, "###0") & "/", False)
        MyRich2.InsertString(Format(fikz * 10, "###0.0") & "=", False)
        MyRich2.InsertString(Format(Uf, "###0"), False)
        ' Unlike the strict 250 and 210 tests of part 1, this test is inclusive, so λ = 150
        ' exactly passes.
        If Uf <= 150 Then
            MyRich2.InsertString(" ≤150", False)
            SetRed_Color(False)
            MyRich2.InsertString("     满足要求!", False)
        Else
            MyRich2.InsertString(" >150", False)
            SetGreen_Color(False)
            MyRich2.InsertString("     不满足要求!", False)
            gblnOpt = False
        End If
        MyRich2.InsertLineString("", False)
        SetDefault(False)
        Dim iPszwGSZj As Single


        ' φ for part 2 is stored in iPszwGSZj and used again by the wind stress at the end, so it
        ' has to be read at this point in the file.
        Input(nFileNum, iPszwGSZj)
        MyRich2.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyRich2.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MyRich2.InsertString("/i 查表得到", False)
        MyRich2.InsertString(Format(iPszwGSZj, "###0.000") & "；", False)
        MyRich2.InsertLineString("", False)

        Input(nFileNum, fS00)

        MyRich2.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' Here σ = N/(φA) is shown as fN2×1000 over φ×ikzMj×100. For example, 12500/(0.496×424) ≈
        ' 59.44 N/mm², with the printed result taken from the file.
        MyRich2.InsertString("=" & Format(fN2 * 1000, "###0"), False)
        MyRich2.InsertString("/(" & Format(iPszwGSZj, "###0.000"), False)
        MyRich2.InsertString("×" & Format(ikzMj * 100, "###0"), False)
        MyRich2.InsertString(")=" & Format(fS00, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MyRich2.InsertString("；", False)

        MyRich2.InsertLineString("", False)


        ' As in part 1, the file's flag decides the result: 1 passes, and any other value prints
        ' the failing text and clears gblnOpt.
        Input(nFileNum, i)
        If i = 1 Then
            WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If

        MyRich2.InsertLineString("", False)
        SetDefault(False)
        MyRich2.InsertLineString("", False)

        MyRich2.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
        MyRich2.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP",
                                  100,
                                  100, True, False)
        SetDefault(False)
        MyRich2.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
        WriteDownNote("W", False)
        MyRich2.InsertString("计算公式", False)
        MyRich2.InsertLineString("", False)
        MyRich2.InsertString("                 M", False)
        WriteDownNote("W", False)
        MyRich2.InsertString("=0.9×1.4W", False)
        WriteDownNote("k", False)
        MyRich2.InsertString("l", False)
        WriteDownNote("a", False)
        MyRich2.InsertString("h", False)
        WriteUpNote("2", False)
        MyRich2.InsertString("/10", False)
        MyRich2.InsertLineString("", False)
        MyRich2.InsertString("其中  W", False)
        WriteDownNote("k", False)
        MyRich2.InsertString(" ——  风荷载标准值(kN/m", False)
        WriteUpNote("2", False)
        MyRich2.InsertString(")；", False)
        MyRich2.InsertLineString("", False)

        ' Same Wk layout as in part 1: result first, then uz, us and w0.
        Input(nFileNum, fS00)
        Input(nFileNum, fTmp1)
        Input(nFileNum, fTmp2)
        Input(nFileNum, fTmp3)

        WriteSpace(16, False)
        WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fTmp1, "###0.000") & "×", False, False)
        MyRich2.InsertString(Format(fTmp2, "###0.000") & "×", False)
        MyRich2.InsertString(Format(fTmp3, "###0.000"), False)
        MyRich2.InsertString("=" & Format(fS00, "###0.000") & "kN/m", False)
        WriteUpNote("2", False)
        MyRich2.InsertLineString("", False)

        Input(nFileNum, fTmp1)
        Input(nFileNum, fTmp2)
        Input(nFileNum, fTmp3)


        MyRich2.InsertString("      h —— 立杆的步距，" & Format(fTmp1, "###0.00") & "m；", False)
        MyRich2.InsertLineString("", False)
        MyRich2.InsertString("      l", False)
        WriteDownNote("a", False)
        MyRich2.InsertString(" —— 立杆迎风面的间距，" & Format(fTmp2, "###0.00") & "m；", False)
        MyRich2.InsertLineString("", False)
        MyRich2.InsertString("      l", False)
        WriteDownNote("b", False)
        MyRich2.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fTmp3, "###0.00") & "m；", False)
        MyRich2.InsertLineString("", False)

        ' This fM is the only moment part 2 holds. Neither nType branch below reads a moment, so
        ' both the Nw line and the final stress use this value.
        Input(nFileNum, fM)
        Input(nFileNum, fTmp1)
        Input(nFileNum, fTmp2)
        Input(nFileNum, fTmp3)

        MyRich2.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        MyRich2.InsertString("=" & Format(n_fXishu, "###0.00") & "×" & "0.9×1.4×" & Format(fTmp1, "###0.000") & "×", False)

        MyRich2.InsertString(Format(fTmp2, "###0.000") & "×", False)
        MyRich2.InsertString(Format(fTmp3, "###0.000") & "×", False)
        MyRich2.InsertString(Format(fTmp3, "###0.000") & "/10=", False)
        MyRich2.InsertString(Format(fM, "###0.000") & "kN.m；", False)
        MyRich2.InsertLineString("", False)

        MyRich2.InsertString("      N", False)
        WriteDownNote("w", False)
        MyRich2.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
        MyRich2.InsertLineString("", False)

        WriteSpace(16, False)

        ' With nType 1 the printed factors are fixed at 1.35 on the first term and n_fXishu×1.4 on
        ' the second. Any other nType shows the first term as already factored and n_fXishu×1.35
        ' on the second. Both branches read the same four fields.
        If nType = 1 Then


            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fNMax)

            MyRich2.InsertString("N", False)
            WriteDownNote("w", False)

            MyRich2.InsertString("=1.35×" & Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×1.4×" & Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(fM, "###0.000"), False)
            MyRich2.InsertString("/" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fNMax, "###0.000") & "kN", False)


        Else
            Input(nFileNum, fTmp1)
            Input(nFileNum, fTmp2)
            Input(nFileNum, fTmp3)
            Input(nFileNum, fNMax)

            MyRich2.InsertString("N", False)
            WriteDownNote("w", False)
            MyRich2.InsertString("=" & Format(fTmp1, "###0.000"), False)
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×1.35×" & Format(fTmp2, "###0.000"), False)
            MyRich2.InsertString("+" & Format(n_fXishu, "###0.00") & "×0.9×1.4×" & Format(fM, "###0.000"), False)
            MyRich2.InsertString("/" & Format(fTmp3, "###0.000"), False)
            MyRich2.InsertString("=" & Format(fNMax, "###0.000") & "kN", False)
        End If
        MyRich2.InsertLineString("", False)

        Input(nFileNum, fS00)

        MyRich2.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' The combined stress uses the wind axial force fNMax, the earlier φ, area ikzMj, moment
        ' fM and modulus iWZmDZ, scaled as in part 1. For example, 13.000 kN → 13000, 0.079 kN·m →
        ' 79000 and 4.49 cm³ → 4490.
        MyRich2.InsertString("=" & Format(fNMax * 1000, "###0"), False)
        MyRich2.InsertString("/(" & Format(iPszwGSZj, "###0.000"), False)
        MyRich2.InsertString("×" & Format(ikzMj * 100, "###0"), False)
        MyRich2.InsertString(")+" & Format(fM * 1000 * 1000, "###0"), False)
        MyRich2.InsertString("/" & Format(iWZmDZ * 1000, "###0"), False)
        MyRich2.InsertString("=" & Format(fS00, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MyRich2.InsertString("；", False)
        MyRich2.InsertLineString("", False)


        ' This is the last field this method reads, so the file position after it belongs to
        ' whatever the caller reads next.
        Input(nFileNum, i)
        If i = 1 Then
            WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)

        Else
            WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)

            gblnOpt = False
        End If


        MyRich2.InsertLineString("", False)

        SetDefault(False)
        ' A fixed closing recommendation is indented by eight spaces and followed by two blank
        ' lines.
        WriteSpace(8, False)
        MyRich2.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)

        MyRich2.InsertLineString("", False)
        MyRich2.InsertLineString("", False)

        ' Only the local reference is dropped, and the control on frmTestMyControl keeps the text
        ' written above.
        MyRich2 = Nothing
    End Sub

End Class
