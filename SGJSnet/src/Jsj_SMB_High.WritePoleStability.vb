' Writes the pole-stability section of a calculation report into the rich-text control
' frmTestMyControl.MyRechTxt1. Every figure comes from an already opened sequential file; the only
' value worked out here is the allowed-slenderness ratio. WritePoleStability pulls values with
' Input in a fixed order and places them between formula text, bitmap images and note helpers of
' the class. nType chooses how the axial force is introduced. nMark_SB chooses between a single
' effective-length scheme and a top/non-top segment scheme. A stored wind setting, or nMark_wind,
' decides whether a wind-load part follows. Each failed check clears the shared flag gblnOpt, and
' nothing here sets it back to True, so the caller must reset it before the report.
Partial Public Class Jsj_SMB_High
    Inherits ClsBK

#Region "WritePoleStability"
    ''' <summary>
    ''' Reads every value from file number nFileNum, which the caller must have opened for
    ''' sequential input and positioned at this section. The order of the Input calls below is the
    ''' file layout, so adding, removing or reordering one shifts every later value. strPath is the
    ''' folder prefix for the BMP images. a_, b, lo and f are reused for different quantities from
    ''' group to group, so each holds only what its latest Input put there.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strkey As String = ""
        ' The first field is read into strkey and not used again; this only moves the read
        ' position past it.
        Input(nFileNum, strkey)

        Dim A As Single
        Dim b As Single
        Dim lo As Single
        Dim lo_i_value As Single
        Dim k As Single
        Dim fai As Single
        Dim A_net As Single
        Dim w_net As Single
        Dim N As Single
        Dim Nw As Single
        Dim Mw As Single
        Dim f As Single
        Dim a_ As Single
        Dim ustatic As Single
        Dim u As Single
        Dim i_ As Single
        Dim M As Single
        Dim Wn As Single
        Dim NMark_Judge As Integer
        ' All text, images and notes are appended to this one control in call order, so the report
        ' layout is exactly the sequence of calls below.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")

            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)

            ' The formula image is found by plain concatenation with the BMP subfolder, so strPath
            ' must already end with a path separator to form a valid file name.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True)
            SetDefault()

            .InsertLineString("")

            ' nType 1 reads a single axial force and nType 2 reads its breakdown. Any other value
            ' reads nothing here and leaves N at 0 until a later group reads it.
            If nType = 1 Then
                ' N stays in kN here; the stress line on the nMark_SB = 2 path multiplies it by
                ' 1000.
                Input(nFileNum, N) '  轴向力
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " + Format(N, "###0.00") + "kN")

                .InsertLineString("")
            ElseIf nType = 2 Then

                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：")

                .InsertLineString("")

                Dim num As Integer
                ' num only consumes its field; it is neither displayed nor used.
                Input(nFileNum, num)

                ' f holds the maximum support reaction for this one line and is overwritten by the
                ' next group.
                Input(nFileNum, f)

                WriteSpace(16)
                .InsertString("横杆的最大支座反力 N")
                WriteDownNote("1")
                .InsertString("=" + Format(f, "###0.00") + "kN (已经包括组合系数)")
                .InsertLineString("")

                ' Each self-weight group is a pair. a_ is the quantity shown after the factor
                ' fDeadL_XiShu, and f is the product read from the file, so the printed equation
                ' is displayed, not recomputed.
                Input(nFileNum, a_)
                Input(nFileNum, f)

                WriteSpace(16)
                .InsertString("脚手架钢管的自重 N")
                WriteDownNote("2")

                .InsertString(" = ")
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
                .InsertString(Format(a_, "###0.000"))
                .InsertString("=" + Format(f, "###0.000") + "kN")

                .InsertLineString("")

                ' The top-segment self weight uses the same two-field layout as the group above.
                Input(nFileNum, a_)
                Input(nFileNum, f)

                WriteSpace(16)
                .InsertString("顶部立杆段，脚手架钢管的自重 N")
                WriteDownNote("2")
                .InsertString(" = ")
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
                .InsertString(Format(a_, "###0.000"))
                .InsertString("=" + Format(f, "###0.000") + "kN")

                .InsertLineString("")


                ' Each segment total is a triple: two addends, a_ and b, then the sum N from the
                ' file. After the second triple, N holds the top-segment total, and the stress
                ' line of the nMark_SB = 2 path uses that value.
                Input(nFileNum, a_) 'N1
                Input(nFileNum, b) 'N2
                Input(nFileNum, N)

                WriteSpace(16)
                .InsertString("非顶部立杆段 N = " + Format(a_, "###0.000"))
                .InsertString("+" + Format(b, "###0.000"))
                .InsertString("=" + Format(N, "###0.000") + "kN")

                .InsertLineString("")

                Input(nFileNum, a_)
                Input(nFileNum, b)
                Input(nFileNum, N)

                WriteSpace(16)
                .InsertString("顶部立杆段 N = " + Format(a_, "###0.000"))
                .InsertString("+" + Format(b, "###0.000"))
                .InsertString("=" + Format(N, "###0.000") + "kN")

                .InsertLineString("")
            End If

            ' The stability-coefficient label starts with symbol image 5 from PowerBmp. The same
            ' index is reused wherever that coefficient's value is printed below.
            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")

            WriteDownNote("0")

            .InsertString("/i 查表得到；")

            .InsertLineString("")

            ' i_ is the radius of gyration in cm. It is read once and reused in every slenderness
            ' line below, multiplied by 10 to give mm; 1.59 cm prints as 15.9.
            Input(nFileNum, i_)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；" + "i = " + Format(i_, "###0.00"))

            .InsertLineString("")

            ' A_net, in cm², is read once and reused in all stress lines as A_net*100 to give mm²;
            ' 4.24 cm² prints as 424.
            Input(nFileNum, A_net)
            .InsertString("      A")
            .InsertString(" —— 立杆净截面面积 (cm")
            WriteUpNote("2")
            .InsertString(")；" + " A")
            .InsertString(" = " + Format(A_net, "###0.00"))

            .InsertLineString("")

            ' w_net is only printed here. The wind stress lines use Wn, which each of their groups
            ' reads separately.
            Input(nFileNum, w_net)
            .InsertString("      W —— 立杆净截面抵抗矩(cm")
            WriteUpNote("3")
            .InsertString(")；" + "W = " + Format(w_net, "###0.00"))

            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            WriteUpNote("2")
            .InsertString(")；")

            .InsertLineString("")

            ' f is the design strength [f] at this point, but the variable is overwritten later.
            ' The strength is never compared here, because every pass or fail verdict comes from a
            ' flag in the file.
            Input(nFileNum, f)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " + Format(f, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("；")

            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度 (m)；")

            .InsertLineString("")

            ' Both effective-length schemes below start from this heading; the next line of code
            ' chooses between them.
            .InsertString("参照《扣件式规范》2011，由公式计算 ")
            .InsertLineString("")
            '''''''''''''''''''''''''''''''''''''''''''''''''''''
            If nMark_SB = 2 Then
                ' This path runs when nMark_SB is 2. It uses one effective length, l0 = k·u·h, and
                ' an allowed-slenderness limit of 250. The other path splits the pole into top and
                ' non-top segments and uses 210.
                WriteSpace(16)
                .InsertString("l")

                WriteDownNote("0")
                .InsertString(" = kuh")
                .InsertLineString("")
                '''''''''''''''''''''''''''''''''''''
                Input(nFileNum, k) '计算长度附加系数，按照表5.3.4取得
                .InsertString("     k")
                .InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" + Format(k, "###0.000") + "；")

                .InsertLineString("")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''
                Input(nFileNum, ustatic)

                .InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；")
                .InsertString("u = " + Format(ustatic, "###0.000"))

                .InsertLineString("")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''
                Input(nFileNum, A)
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线部分长度；" + "a = " + Format(A, "###0.00") + "m；")

                .InsertLineString("")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''
                Input(nFileNum, a_)
                .InsertString("     h —— 脚手架步距；" + "h = " + Format(a_, "###0.00") + "m；")

                .InsertLineString("")

                .InsertLineString("")

                ' Result triple: a_ is the slenderness, b is l0 in m, and lo is the value printed
                ' after symbol 5. The slenderness line shows b*1000 over i_*10, so b = 1.8 and i_
                ' = 1.59 print 1800/15.9. After '=' it shows a_ from the file, not that quotient.
                Input(nFileNum, a_)
                Input(nFileNum, b)
                Input(nFileNum, lo)

                .InsertString("计算结果：l")


                WriteDownNote("0")
                .InsertString("=" + Format(b, "###0.000") + "m" + "    ")


                PowerBmp.InsertLaDing(strPath, 7)
                .InsertString("=" + Format(b * 1000, "###0"))
                .InsertString("/" + Format(i_ * 10, "###0.0"))
                .InsertLineString("=" + Format(a_, "###0.000"))


                ' Dividing by k shows the slenderness with k taken as 1, as the label says;
                ' 150/1.155 gives 129.870. A k of 0 makes this Single division give infinity or
                ' NaN, and both fail the test below, so the failing branch runs.
                lo_i_value = a_ / k

                ' The comparison is strict, so exactly 250 is reported as failing and clears
                ' gblnOpt.
                If lo_i_value < 250 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(a_, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <250")
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(a_, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >250")
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("=" + Format(lo, "###0.000"))

                .InsertLineString("")

                ' f now holds the stress result, read from the file rather than derived.
                Input(nFileNum, f)

                PowerBmp.InsertLaDing(strPath, 6)
                ' Displays N*1000/(lo × A_net*100), turning kN into N and cm² into mm². N = 12.5,
                ' lo = 0.386 and A_net = 4.24 print 12500/(0.386×424), about 76.4, but the figure
                ' after '=' is f as read.
                .InsertString("=" + Format(N * 1000, "###0"))
                .InsertString("/" + "(" + Format(lo, "###0.000"))
                .InsertString("×" + Format(A_net * 100, "###0"))
                .InsertString(")" + "=" + Format(f, "###0.000") + "N/mm")
                WriteUpNote("2")

                .InsertLineString("")
                ''''''''''''''''''''''''''''''''''

                Dim ifNo As Integer
                ' The verdict is a file flag. 1 prints a pass; any other value, 0 included, prints
                ' a failure and clears gblnOpt.
                Input(nFileNum, ifNo)

                If ifNo = 1 Then
                    WriteW("不考虑风荷载时,立杆的稳定性计算 " + "σ" + " < [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,立杆的稳定性计算 " + "σ" + " > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

                SetDefault()

                '通过是否计算风载来判断In这句
                Dim ifcalfz As Integer
                ' On this path the wind decision comes from the stored setting through Val, so any
                ' text Val reads as 0 takes the skip branch. The other path uses nMark_wind
                ' instead.
                ifcalfz = Val(Data.getdata(Data.FindValue("是否计算风载", "")))
                If ifcalfz = 0 Then
                    ' Without wind output, the branch still reads and discards 25 values, the same
                    ' total the wind branch reads, so the file position ends where later readers
                    ' expect it. If the wind branch's Input sequence changes, change this list to
                    ' keep the counts equal; the closing NMark_Judge flag comes last in both.
                    Input(nFileNum, f)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)

                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, Mw)

                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)

                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, Mw)
                    Input(nFileNum, Nw)

                    Input(nFileNum, N)
                    Input(nFileNum, u)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, M)
                    Input(nFileNum, Wn)
                    Input(nFileNum, f)

                    Input(nFileNum, NMark_Judge)
                Else
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    .InsertLineString("")
                    ' Wind path: prints the wind formula, then Wk, the spacings, Mw and Nw, and
                    ' finally the combined axial and bending stress with its verdict.
                    WriteSpace(8)
                    .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")

                    .InsertLineString("")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True)
                    SetDefault()

                    WriteSpace(8)
                    .InsertString("风荷载设计值产生的立杆段弯矩 M")
                    WriteDownNote("W")
                    .InsertString("计算公式")

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("                 M")
                    WriteDownNote("W")
                    .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "W")
                    WriteDownNote("k")
                    .InsertString("l")
                    WriteDownNote("a")
                    .InsertString("h")
                    WriteUpNote("2")
                    .InsertString("/10")

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("其中  W")

                    WriteDownNote("k")
                    .InsertString(" ——  风荷载标准值(kN/m")
                    WriteUpNote("2")
                    .InsertString(")；")

                    .InsertLineString("")

                    ' Wk is read before its three factors, so the file holds the result first and
                    ' then a_, b and lo.
                    Input(nFileNum, f)

                    '''''''''''''''''''''''''''''''''''''''''
                    Input(nFileNum, a_) '   wk=uz*us*w0
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    WriteSpace(16)
                    .InsertString("W")
                    WriteDownNote("k")
                    .InsertString("=" + Format(a_, "###0.000") + "×")
                    .InsertString(Format(b, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000"))
                    .InsertString("=" + Format(f, "###0.000") + "kN/m")
                    WriteUpNote("2")

                    .InsertLineString("")
                    '''''''''''''''''''''''''''''''''''''''''
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    WriteSpace(8)
                    .InsertString("      h —— 立杆的步距，" + Format(a_, "###0.00") + "m；")

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("      l")
                    WriteDownNote("a")
                    .InsertString(" —— 立杆迎风面的间距，" + Format(b, "###0.00") + "m；")

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("      l")
                    WriteDownNote("b")

                    .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(lo, "###0.00") + "m；")

                    .InsertLineString("")
                    '''''''''''''''''''''''''''''''''''''''''
                    Input(nFileNum, Mw)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    WriteSpace(8)
                    .InsertString("风荷载产生的弯矩 M")
                    WriteDownNote("w")

                    .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(a_, "###0.000") + "×")
                    .InsertString(Format(b, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000") + "/10=")
                    .InsertString(Format(Mw, "###0.000") + "kN.m；")

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("      N")
                    WriteDownNote("w")
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
                    .InsertLineString("")
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    WriteSpace(16)
                    ' Nw group of five fields. fDeadL_XiShu multiplies a_, fLiveL_XiShu multiplies
                    ' b, and 0.9×fLiveL_XiShu×Mw is divided by lo. The total Nw is taken from the
                    ' file, not summed here.
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, Mw)
                    Input(nFileNum, Nw)
                    .InsertString("立杆N")
                    WriteDownNote("w")
                    .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(a_, "###0.000"))
                    .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(b, "###0.000"))
                    .InsertString("+0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(Mw, "###0.000"))
                    .InsertString("/" + Format(lo, "###0.000"))
                    .InsertString("=" + Format(Nw, "###0.000") + "kN")

                    .InsertLineString("")

                    ' Final wind group, in file order: N, u, l0 (a_), slenderness (b), lo, M, Wn
                    ' and the stress f.
                    Input(nFileNum, N)
                    Input(nFileNum, u)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, M)
                    Input(nFileNum, Wn)
                    Input(nFileNum, f)

                    WriteSpace(8)
                    ' CStr prints u and a_ without rounding, unlike the Format calls used on other
                    ' lines.
                    WriteS_U_D("立杆：u&2&=" + CStr(u) + ",l&0&=" + CStr(a_) + "m；")


                    PowerBmp.InsertLaDing(strPath, 7)
                    ' a_ is l0 in m, shown in mm over i_ in mm, and b is the slenderness from the
                    ' file. This wind line makes no allowed-slenderness check.
                    WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000") + ",    ")

                    PowerBmp.InsertLaDing(strPath, 5)
                    .InsertString("=" + Format(lo, "###0.000"))

                    .InsertLineString("")

                    WriteSpace(8)
                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 6)
                    ' Combined stress text: N*1000/(lo×A_net*100) plus M*1000*1000/(Wn*1000),
                    ' which converts kN·m to N·mm and cm³ to mm³. M = 0.05 and Wn = 4.49 print
                    ' 50000/4490.
                    WriteS_U_D("=" + Format(N * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")+" + Format(M * 1000 * 1000, "###0") + "/" + Format(Wn * 1000, "###0") + "=" + Format(f, "###0.000") + "N/mm#2#,", True)

                    ''''''''''''''
                    Input(nFileNum, NMark_Judge)
                    ' Same flag rule as the no-wind verdict: only 1 passes.
                    If NMark_Judge = 1 Then
                        WriteW("考虑风荷载时,立杆的稳定性计算 " + "σ" + " < [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,立杆的稳定性计算 " + "σ" + " > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                        gblnOpt = False
                    End If

                End If
                SetDefault()
            Else
                ' Path for any nMark_SB other than 2. The top segment uses l0 = k·u1·(h+2a) and
                ' the non-top segment uses l0 = k·u2·h, each checked against 210. The top segment
                ' is shown for a = 0.2 m and a = 0.5 m, then for an interpolated value at the
                ' actual a, as the printed text says.
                WriteSpace(16)
                .InsertString("顶部立杆段：l")
                WriteDownNote("0")
                .InsertString(" = ku")
                WriteDownNote("1")
                .InsertString("(h+2a)                    (1)")
                .InsertLineString("")

                WriteSpace(16)
                .InsertString("非顶部立杆段：l")
                WriteDownNote("0")
                .InsertString(" = ku")
                WriteDownNote("2")
                .InsertString("h                        (2) ")
                .InsertLineString("")

                ' The printed note says k is taken as 1 for allowed slenderness; the checks below
                ' divide by k to show that case.
                Input(nFileNum, k)
                .InsertString("     k")
                .InsertString(" —— 计算长度附加系数,按照表5.4.6取值为" + Format(k, "###0.000") + ",当允许长细比验算时k取1；")

                .InsertLineString("")
                .InsertString("     u")
                WriteDownNote("1")
                .InsertString("，u")
                WriteDownNote("2")
                .InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；")

                .InsertLineString("")

                Input(nFileNum, A) '立杆上端伸出顶层横杆中心线部分长度
                .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；" + "a = " + Format(A, "###0.00") + "m；")

                .InsertLineString("")

                .InsertLineString("")

                ' fai is read before the case fields. It serves as the top-segment axial force in
                ' both the a = 0.2 m and a = 0.5 m stress lines, shown as fai*1000.
                Input(nFileNum, fai)

                ' a = 0.2 m group, in file order: u1 (ustatic), l0 (a_), slenderness (b), lo and
                ' stress f.
                Input(nFileNum, ustatic)
                Input(nFileNum, a_)

                Input(nFileNum, b)
                Input(nFileNum, lo)
                Input(nFileNum, f)

                WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(ustatic, "###0.000") + ",l&0&=" + Format(a_, "###0.000") + "m；", True)
                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 7)
                WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)
                ' The same k-removed slenderness as before, now against 210; 190/1.155 gives
                ' 164.502, which passes. A k of 0 lands in the failing branch.
                lo_i_value = b / k

                If lo_i_value < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If


                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertLineString("=" + Format(lo, "###0.000"))

                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 6)
                ' Axial stress only: fai*1000/(lo×A_net*100). The a = 0.5 m case below reuses the
                ' same fai.
                WriteS_U_D("=" + Format(fai * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")=" + Format(f, "###0.000") + "N/mm#2#", True)

                .InsertLineString("")
                ''''''''''''''''''''''''''''''
                Input(nFileNum, ustatic)
                Input(nFileNum, a_)
                Input(nFileNum, b)
                Input(nFileNum, lo)
                Input(nFileNum, f) '承载力


                WriteS_U_D("a=0.5m时，u&1&=" + Format(ustatic, "###0.000") + ",l&0&=" + Format(a_, "###0.000") + "m；", True)

                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 7)
                WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)

                lo_i_value = b / k

                If lo_i_value < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If


                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("=" + Format(lo, "###0.000"))
                .InsertLineString("")

                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 6)
                WriteS_U_D("=" + Format(fai * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")=" + Format(f, "###0.000") + "N/mm#2#", True)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Input(nFileNum, a_)
                Input(nFileNum, f)
                .InsertString("依据规范做承载力插值计算 a=" + Format(a_, "###0.000") + "时，")
                PowerBmp.InsertLaDing(strPath, 6)
                WriteS_U_D("=" + Format(f, "###0.000") + "N/mm#2#,")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Dim NifNOfk As Integer
                ' NifNOfk holds the top-segment verdict here and is read again for the non-top
                ' verdict.
                Input(nFileNum, NifNOfk)
                If NifNOfk = 1 Then
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 " + "σ" + "< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,顶部立杆的稳定性计算 " + "σ" + "> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

                SetDefault()
                .InsertLineString("")

                ' Non-top group: N, u2, l0, slenderness, lo and stress. N replaces any top-segment
                ' value read under nType 2.
                Input(nFileNum, N)
                Input(nFileNum, u)
                Input(nFileNum, a_)
                Input(nFileNum, b)
                Input(nFileNum, lo)
                Input(nFileNum, f)

                WriteS_U_D("非顶部立杆段：u&2&=" + Format(u, "###0.000") + ",l&0&=" + Format(a_, "###0.000") + "m；", True)
                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 7)
                WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)

                lo_i_value = b / k

                If lo_i_value < 210 Then
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                    WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                    WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("=" + Format(lo, "###0.000"))
                .InsertLineString("")


                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 6)

                ' The non-top stress uses N, not fai, as the force term.
                WriteS_U_D("=" + Format(N * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")=" + Format(f, "###0.000") + "N/mm#2#,")

                Input(nFileNum, NifNOfk)
                If NifNOfk = 1 Then
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 " + "σ" + "< [f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 " + "σ" + "> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

                SetDefault()
                .InsertLineString("")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If nMark_wind = 1 Then
                    ' Runs only when nMark_wind is 1. Otherwise this path reads nothing more from
                    ' the file in this method.
                    .InsertLineString("")

                    .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
                    .InsertLineString("")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True)
                    SetDefault()

                    .InsertString("风荷载设计值产生的立杆段弯矩 M")
                    WriteDownNote("W")
                    .InsertString("依据扣件脚手架规范计算公式5.2.9")

                    .InsertLineString("")

                    .InsertString("                 M")
                    WriteDownNote("W")
                    .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "W")
                    WriteDownNote("k")
                    .InsertString("l")
                    WriteDownNote("a")
                    .InsertString("h")
                    WriteUpNote("2")
                    .InsertString("/10")

                    .InsertLineString("")

                    .InsertString("其中  W")

                    WriteDownNote("k")
                    .InsertString(" ——  风荷载标准值(kN/m")
                    WriteUpNote("2")
                    .InsertString(")；")

                    .InsertLineString("")

                    ' As on the other path, Wk is read before its factors.
                    Input(nFileNum, f)

                    '''''''''''''''''''''''''''''''''''''''''
                    Input(nFileNum, a_) '   wk=uz*us*w0
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    WriteSpace(16)
                    ' Writes the Wk = uz×us×w0 heading with the & markers through WriteZW_U_D,
                    ' then continues the factors with plain InsertString calls.
                    WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " + Format(a_, "###0.000") + "×")
                    .InsertString(Format(b, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000"))
                    .InsertString("=" + Format(f, "###0.000") + "kN/m")
                    WriteUpNote("2")

                    .InsertLineString("")
                    '''''''''''''''''''''''''''''''''''''''''

                    Input(nFileNum, a_)
                    ' h, la and lb are display-only here as well.
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    .InsertString("      h —— 立杆的步距，" + Format(a_, "###0.00") + "m；")

                    .InsertLineString("")

                    .InsertString("      l")
                    WriteDownNote("a")

                    .InsertString(" —— 立杆迎风面的间距，" + Format(b, "###0.00") + "m；")

                    .InsertLineString("")

                    .InsertString("      l")
                    WriteDownNote("b")

                    .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(lo, "###0.00") + "m；")

                    .InsertLineString("")
                    '''''''''''''''''''''''''''''''''''''''''
                    Input(nFileNum, Mw) '   Mw=0.9*Wk*la*ha^2/10
                    ' Same layout as the moment group on the nMark_SB = 2 path: Mw first, then
                    ' three factors, with lo printed twice.
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    .InsertString("风荷载产生的弯矩 M")
                    WriteDownNote("w")
                    .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(a_, "###0.000") + "×")
                    .InsertString(Format(b, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000") + "×")
                    .InsertString(Format(lo, "###0.000") + "/10=")
                    .InsertString(Format(Mw, "###0.000") + "kN.m；")

                    .InsertLineString("")
                    .InsertString("      N")
                    WriteDownNote("w")
                    .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")

                    .InsertLineString("")

                    WriteSpace(16)
                    ' Top-segment Nw group of five fields: two load terms, the divisor lo, Mw and
                    ' the total Nw.
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, Mw)
                    Input(nFileNum, Nw)
                    .InsertString("顶部立杆N")
                    WriteDownNote("w")
                    ' nType changes only the displayed factors. Under 2, a_ has no factor and
                    ' fDeadL_XiShu multiplies b; otherwise fDeadL_XiShu multiplies a_ and
                    ' fLiveL_XiShu multiplies b. Nw is still the file value.
                    If nType = 2 Then
                        .InsertString("=" + Format(a_, "###0.000"))
                        .InsertString("+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(b, "###0.000"))
                    Else
                        .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(a_, "###0.000"))
                        .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(b, "###0.000"))
                    End If
                    .InsertString("+0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(Mw, "###0.000"))
                    .InsertString("/" + Format(lo, "###0.000"))
                    .InsertString("=" + Format(Nw, "###0.000") + "kN")

                    .InsertLineString("")
                    WriteSpace(16)
                    ' Non-top Nw group, with the same five-field layout as the top one.
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, Mw)
                    Input(nFileNum, Nw)
                    .InsertString("非顶部立杆N")
                    WriteDownNote("w")
                    If nType = 2 Then
                        .InsertString("=" + Format(a_, "###0.000"))
                        .InsertString("+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(b, "###0.000"))
                    Else
                        .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(a_, "###0.000"))
                        .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(b, "###0.000"))
                    End If
                    .InsertString("+0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(Mw, "###0.000"))
                    .InsertString("/" + Format(lo, "###0.000"))
                    .InsertString("=" + Format(Nw, "###0.000") + "kN")

                    .InsertLineString("")
                    ' Top-segment wind group for a = 0.2 m has eight fields: fai, u1, l0,
                    ' slenderness, lo, M, Wn and f. fai is kept for the a = 0.5 m line, whose
                    ' group has no force field.
                    Input(nFileNum, fai)
                    Input(nFileNum, ustatic)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, M)
                    Input(nFileNum, Wn)
                    Input(nFileNum, f)

                    WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(ustatic, "###0.000") + ",l&0&=" + Format(a_, "###0.000") + "m；", True)

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 7)
                    WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)
                    lo_i_value = b / k

                    If lo_i_value < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 5)
                    .InsertString("=" + Format(lo, "###0.000"))
                    .InsertLineString("")

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 6)

                    ' fai*1000 is the force term here; the M and Wn unit scaling matches the
                    ' earlier combined-stress line.
                    WriteS_U_D("=" + Format(fai * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")+" + Format(M * 1000 * 1000, "###0") + "/" + Format(Wn * 1000, "###0") + "=" + Format(f, "###0.000") + "N/mm#2#", True)

                    ''''''''''''
                    Input(nFileNum, ustatic)
                    ' a = 0.5 m wind group of seven fields, starting with u1 instead of a force
                    ' value.
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, M)
                    Input(nFileNum, Wn)
                    Input(nFileNum, f)

                    WriteS_U_D("a=0.5m时，u&1&=" + Format(ustatic, "###0.000") + ",l&0&=" + Format(a_, "###0.000") + "m；", True)
                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 7)
                    WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)
                    lo_i_value = b / k

                    If lo_i_value < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 5)
                    .InsertString("=" + Format(lo, "###0.000"))
                    .InsertLineString("")

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 6)

                    WriteS_U_D("=" + Format(fai * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")+" + Format(M * 1000 * 1000, "###0") + "/" + Format(Wn * 1000, "###0") + "=" + Format(f, "###0.000") + "N/mm#2#", True)

                    '''''''''''''''''''''''''''''''''
                    Input(nFileNum, a_)
                    ' Interpolated stress at the actual a, read as a pair and only displayed.
                    Input(nFileNum, f)
                    .InsertString("依据规范做承载力插值计算 a=" + Format(a_, "###0.000") + "时，")
                    PowerBmp.InsertLaDing(strPath, 6)
                    WriteS_U_D("=" + Format(f, "###0.000") + "N/mm#2#,")
                    '   ***********************
                    Dim nFMark_busan As Integer
                    ' Top-segment wind verdict flag; only 1 passes, and any other value clears
                    ' gblnOpt.
                    Input(nFileNum, nFMark_busan)
                    If nFMark_busan = 1 Then
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 " + "σ" + "< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,顶部立杆的稳定性计算 " + "σ" + "> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault()

                    .InsertLineString("")
                    ' Non-top wind group of eight fields, beginning with its own N.
                    Input(nFileNum, N)
                    Input(nFileNum, u)
                    Input(nFileNum, a_)
                    Input(nFileNum, b)
                    Input(nFileNum, lo)
                    Input(nFileNum, M)
                    Input(nFileNum, Wn)
                    Input(nFileNum, f)

                    ' CStr leaves u and l0 unrounded on this line, unlike the matching line of the
                    ' no-wind non-top case.
                    WriteS_U_D("非顶部立杆段：u&2&=" + CStr(u) + ",l&0&=" + CStr(a_) + "m；", True)
                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 7)
                    WriteS_U_D("=" + Format(a_ * 1000, "###0") + "/" + Format(i_ * 10, "###0.0") + "=" + Format(b, "###0.000"), True)
                    lo_i_value = b / k

                    If lo_i_value < 210 Then
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " <210")
                        WriteW("     长细比验算满足要求!", True, True, False)
                    Else
                        WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(b, "###0.000") + "/" + Format(k, "###0.000") + "=" + Format(lo_i_value, "###0.000") + " >210")
                        WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 5)
                    .InsertString("=" + Format(lo, "###0.000"))
                    .InsertLineString("")

                    .InsertString("     ")
                    PowerBmp.InsertLaDing(strPath, 6)
                    ' Combined stress for the non-top segment uses N, not fai, as the axial term.
                    WriteS_U_D("=" + Format(N * 1000, "###0") + "/" + "(" + Format(lo, "###0.000") + "×" + CStr(A_net * 100) + ")+" + Format(M * 1000 * 1000, "###0") + "/" + Format(Wn * 1000, "###0") + "=" + Format(f, "###0.000") + "N/mm#2#,")

                    Dim ifzyn As Integer
                    ' Last verdict flag of this path; only 1 passes.
                    Input(nFileNum, ifzyn)
                    If ifzyn = 1 Then
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 " + "σ" + "< [f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时,非顶部立杆的稳定性计算 " + "σ" + "> [f],不满足要求，建议减少步距!", False, True, True)
                        gblnOpt = False
                    End If

                    SetDefault()
                End If
            End If
            ' The closing advice is written on every path, after whichever branch ran.
            WriteSpace(8)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。")
            .InsertLineString("")
        End With
    End Sub
#End Region

End Class
