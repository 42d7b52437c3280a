' Turns a sequential data file of already-computed results into the load-calculation sections of a
' report, inserting formatted text into the rich-text control reached through
' mdlPublic.frmTestMyControl. Each method first consumes a leading string field, then reads
' numbers with Input in a fixed order and prints them as formulas followed by their stored
' results. The only values worked out here are the beam-end products and the maxima in the pole
' calculation. Flags such as nMark_SB, nMark_nTypeYG, nMark_GuiFan and the nTP_Zhi argument decide
' which blocks are read and written. Callers must therefore hand over a file positioned at the
' record each method expects, laid out exactly as these reads consume it.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK '满堂脚手架

    ''' <summary>
    ''' Writes the load section: static loads, live loads and the axial-force formula for a pole.
    ''' Which values are read, and how many, depends on nMark_SB, nMark_nTypeYG and nMark_GuiFan. If
    ''' the file was written under different flags, every later read shifts.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strFile As String = ""

        ' Consumes the leading string field of the record so that the numeric reads below start at
        ' the first value.
        Input(nFileNum, strFile)
        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            .InsertString("作用于架体的荷载包括静荷载、活荷载和风荷载。", 0)
            .InsertLineString("")

            ' Headings are written between SetBlackBold(0) and SetDefault(0), and body text
            ' follows SetDefault(0).
            SetBlackBold(0)
            '-------------
            .InsertString("1.静荷载标准值包括以下内容：", 0)
            .InsertLineString("")
            .InsertLineString("")

            SetDefault(0)
            Dim fLi As Single, fLj As Single, fLl As Single, fLe As Single, fVal As Single, fVal2 As Single
            '-------------------------------------
            Input(nFileNum, fLi)
            Input(nFileNum, fLj)
            Input(nFileNum, fVal)

            .InsertString("(1)脚手架钢管的自重(kN)：", 0)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("N", 0)
            WriteDownNote("G1")
            .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
            .InsertString(Format(fLj, "###0.000"), 0)
            .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
            .InsertLineString("")


            .InsertString("钢管的自重计算参照《扣件式规范》附录A 满堂架自重标准值，设计人员可根据情况修改。", 0)
            .InsertLineString("")

            '----------1.1
            If nMark_SB = 1 Then
                ' With nMark_SB = 1 the formwork, slab and importance-factor form is written. Any
                ' other value gives the railing, board and stacked-load form further below. The
                ' two forms read different numbers of values.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fLl)
                Input(nFileNum, fVal)

                .InsertString("(2)模板的自重(kN)：", 0)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N", 0)
                WriteDownNote("G2")
                .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                .InsertString(Format(fLj, "###0.000") & "×", 0)
                .InsertString(Format(fLl, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")


                '--------kk(楼板自重)
                If mdlPublic.nMark_nTypeYG = 2 Then
                    ' When nMark_nTypeYG is 2, the slab block's five values are still read to keep
                    ' the stream aligned, but nothing is printed. Its first value is kept in fVal2
                    ' and later added inside the live-load bracket.
                    Input(nFileNum, fLi)
                    Input(nFileNum, fLj)
                    Input(nFileNum, fLl)
                    Input(nFileNum, fLe)
                    Input(nFileNum, fVal)
                    fVal2 = fLi
                Else
                    ' Otherwise the slab weight NG3 is printed as a product of four factors,
                    ' followed by the stored result.
                    Input(nFileNum, fLi)
                    Input(nFileNum, fLj)
                    Input(nFileNum, fLl)
                    Input(nFileNum, fLe)
                    Input(nFileNum, fVal)

                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", 0)
                    .InsertLineString("")
                    WriteSpace(12)
                    .InsertString("N", 0)
                    WriteDownNote("G3")
                    .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                    .InsertString(Format(fLj, "###0.000") & "×", 0)
                    .InsertString(Format(fLl, "###0.000") & "×", 0)
                    .InsertString(Format(fLe, "###0.000"), 0)
                    .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                    .InsertLineString("")
                End If

                .InsertLineString("")
                '----------1.2
                Input(nFileNum, fVal)
                ' nMark_GuiFan chooses the factor printed before the bracket. A value of 3 gives a
                ' fixed 0.9, a value of 5 gives n_fXishu with two decimals, and any other value
                ' gives none. Only the text changes; fVal is the stored total in every case.
                If mdlPublic.nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", 0)
                    WriteDownNote("G")
                    .InsertString(" = 0.9×(N", 0)
                ElseIf mdlPublic.nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，经计算得到静荷载标准值 N", 0)
                    WriteDownNote("G")
                    .InsertString(" = " & Format(n_fXishu, "###0.00") & "×(N", 0)

                Else
                    .InsertString("经计算得到，静荷载标准值 N", 0)
                    WriteDownNote("G")
                    .InsertString(" = (N", 0)
                End If

                WriteDownNote("G1")
                .InsertString("+N", 0)
                WriteDownNote("G2")

                ' NG3 joins the printed sum only when the slab block above was printed, which
                ' keeps the formula consistent with the branch on the same flag.
                If mdlPublic.nMark_nTypeYG <> 2 Then
                    .InsertString("+N", 0)
                    WriteDownNote("G3")
                End If
                .InsertString(") = " & Format(fVal, "###0.000") & "kN。", 0)
                .InsertLineString("")

                '-------2
                SetBlackBold(0)
                ' When nMark_nTypeYG is 2, the live-load heading also names the equipment and
                ' structural-member load whose value was kept in fVal2.
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", 0)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", 0)
                End If
                .InsertLineString("")

                '-----------------------
                SetDefault(0)
                ' Five values for the live load. fLi and fLj go inside the bracket, fLl and fLe
                ' multiply it, and fVal is the stored result.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fLl)
                Input(nFileNum, fLe)
                Input(nFileNum, fVal)

                If mdlPublic.nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", 0)
                    WriteDownNote("Q")
                    .InsertString(" = 0.9×(" & Format(fLi, "###0.000") & "+", 0)
                ElseIf mdlPublic.nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，经计算得到活荷载标准值 N", 0)
                    WriteDownNote("Q")
                    .InsertString(" = " & Format(n_fXishu, "###0.00") & "×(" & Format(fLi, "###0.000") & "+", 0)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", 0)
                    WriteDownNote("Q")
                    .InsertString(" = (" & Format(fLi, "###0.000") & "+", 0)
                End If

                ' Example with nMark_nTypeYG = 2, fLi = 2.5, fLj = 2, fVal2 = 1.5, fLl = 0.9, fLe
                ' = 1.2 and no factor: the line reads (2.500+2.000+1.500)×0.900×1.200= followed by
                ' fVal.
                If mdlPublic.nMark_nTypeYG = 2 Then
                    .InsertString(Format(fLj, "###0.000") & "+" & Format(fVal2, "###0.000") & ")×", 0)
                Else
                    .InsertString(Format(fLj, "###0.000") & ")×", 0)
                End If

                .InsertString(Format(fLl, "###0.000") & "×", 0)
                .InsertString(Format(fLe, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")

            Else
                ' Railing weight NG2 is read and printed like the tube weight: two operands and
                ' their stored product.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fVal)

                .InsertString("(2)栏杆的自重(kN)：", 0)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N", 0)
                WriteDownNote("G2")
                .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                .InsertString(Format(fLj, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")


                ' Scaffold-board weight NG3 uses three factors plus the stored result, so four
                ' values are read.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fLl)
                Input(nFileNum, fVal)

                .InsertString("(3)脚手板自重(kN)：", 0)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N", 0)
                WriteDownNote("G3")
                .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                .InsertString(Format(fLj, "###0.000") & "×", 0)
                .InsertString(Format(fLl, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")

                ' Stacked load NG4 has the same four-value layout as the board weight.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fLl)
                Input(nFileNum, fVal)

                .InsertString("(4)堆放荷载(kN)：", 0)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N", 0)
                WriteDownNote("G4")
                .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                .InsertString(Format(fLj, "###0.000") & "×", 0)
                .InsertString(Format(fLl, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")

                '--------1.3
                Input(nFileNum, fVal)
                ' This form applies no importance factor and always lists all four static parts,
                ' NG1 to NG4.
                .InsertString("经计算得到，静荷载标准值 N", 0)
                WriteDownNote("G")
                .InsertString(" = N", 0)
                WriteDownNote("G1")
                .InsertString("+N", 0)
                WriteDownNote("G2")
                .InsertString("+N", 0)
                WriteDownNote("G3")
                .InsertString("+N", 0)
                WriteDownNote("G4")
                .InsertString(" = " & Format(fVal, "###0.000") & "kN。", 0)
                .InsertLineString("")

                '--------------2.
                .InsertLineString("")

                SetBlackBold(0)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", 0)
                .InsertLineString("")

                '-----------------
                SetDefault(0)
                ' The live load here is a three-factor product, unlike the bracketed five-value
                ' form in the other branch.
                Input(nFileNum, fLi)
                Input(nFileNum, fLj)
                Input(nFileNum, fLl)
                Input(nFileNum, fVal)

                .InsertString("经计算得到，活荷载标准值 N", 0)
                WriteDownNote("Q")
                .InsertString(" = " & Format(fLi, "###0.000") & "×", 0)
                .InsertString(Format(fLj, "###0.000") & "×", 0)
                .InsertString(Format(fLl, "###0.000"), 0)
                .InsertString("=" & Format(fVal, "###0.000") & "kN", 0)
                .InsertLineString("")
            End If

            '----------

            Dim lCounts As Integer
            ' Two integer fields follow the load blocks. Both go into lCounts, the second
            ' replacing the first, and neither is printed.
            Input(nFileNum, lCounts)
            Input(nFileNum, lCounts)

            SetBlackBold(0)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", 0)
            .InsertLineString("")

            SetDefault(0)
            ' The design formula multiplies NG by fDeadL_XiShu and NQ by fLiveL_XiShu, each shown
            ' with two decimals. Neither coefficient is read from this file.
            .InsertString("                 N = ", 0)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", 0)
            WriteDownNote("G")
            .InsertString(" + ", 0)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", 0)
            WriteDownNote("Q")
            .InsertLineString("")

            '----------------------
            .InsertLineString("")
            .InsertLineString("")

        End With
    End Sub

    '-----------(1)
    '----------3.2 （一）梁底龙骨计算
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, _
            ByVal strWork As String, ByVal strPath As String)
        ' Writes the beam-bottom keel section, choosing the layout from nTP_Zhi. A value of 7
        ' writes a keel and then a top-support beam; 3 or less, or 8, writes a single keel; 9
        ' writes upper and lower keels; 6 writes a top-support beam only. Any other value writes
        ' nothing after the string read. Every helper call gets the same nFileNum, so the order of
        ' calls here fixes the order in which they are handed the stream.
        Dim strFile As String = ""

        Input(nFileNum, strFile)
        With mdlPublic.frmTestMyControl.MyRechTxt1

            '---------------
            If nTP_Zhi = 7 Then
                '(一)
                SetBlackBold(0)
                .InsertString("（一）梁底龙骨计算", 0)
                .InsertLineString("")
                SetDefault(0)

                ' Write_MB_ProduceA comes before the mode-3 WriteBookFunction call in both the 7
                ' and 9 layouts, so that pair keeps the same order.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                '(二)托梁
                SetBlackBold(0)
                .InsertString("（二）梁底顶托梁计算", 0)
                .InsertLineString("")
                SetDefault(0)

                ' The first argument of WriteBookFunction selects what it writes. gfImp_XiShu and
                ' bln are passed unchanged to every call in this method.
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(0)
                .InsertString("  梁底龙骨计算", 0)
                .InsertLineString("")
                SetDefault(0)
                ' The single-keel layouts use mode 4, the same mode that writes the lower keel in
                ' the nTP_Zhi = 9 case.
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            ElseIf nTP_Zhi = 9 Then
                SetBlackBold(0)
                .InsertString("（一）上层龙骨计算", 0)
                .InsertLineString("")
                SetDefault(0)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                SetBlackBold(0)
                .InsertString("（二）下层龙骨计算", 0)

                .InsertLineString("")
                SetDefault(0)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(0)
                .InsertString(" 梁底顶托梁计算", 0)
                .InsertLineString("")
                SetDefault(0)
                ' Only nTP_Zhi = 6 uses mode 13, and it writes no keel heading before it.
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End With
    End Sub

    '------------3.3 梁板立杆计算
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '------------
        Dim fN2 As Single
        Dim fR_RZ As Single, fR_RL As Single, fRmax As Single, fLeft_LZU As Single
        Dim fLeft_Mid_LZL As Single, fLeft_LZL As Single, fRight_RZU As Single
        Dim fRight_Mid_RZL As Single, fRight_RZL As Single, fN_M_Pole As Single
        Dim lSum As Single, lHS_LZ_RZ As Single, fFactor As Single, fN1 As Single
        Dim fHeight As Single, fLZ_JJ As Single, fLBD_LZ_Max As Single
        Dim lRows As Integer, lCounts As Integer
        Dim strFile As String = ""

        ' Reports the load on poles shared by beam and slab, followed by the clamp anti-slip
        ' check. The string field is consumed first, as in the other methods.
        Input(nFileNum, strFile)
        With mdlPublic.frmTestMyControl.MyRechTxt1
            ' Twenty-two values are read in this exact order. fHeight is read twice, and the
            ' second value is the one printed. lRows, fRight_RZL and fLBD_LZ_Max are read but not
            ' printed.
            Input(nFileNum, fR_RL)
            Input(nFileNum, fR_RZ)
            Input(nFileNum, fN1)
            Input(nFileNum, fLeft_LZL)
            Input(nFileNum, fLeft_LZU)
            Input(nFileNum, fRight_RZU)
            Input(nFileNum, fLeft_Mid_LZL)
            Input(nFileNum, lSum)
            Input(nFileNum, fRight_Mid_RZL)
            Input(nFileNum, lHS_LZ_RZ)
            Input(nFileNum, fHeight)
            Input(nFileNum, fLZ_JJ)
            Input(nFileNum, fFactor)
            Input(nFileNum, nnTimes)
            Input(nFileNum, fHeight)
            Input(nFileNum, fN2)
            Input(nFileNum, fRmax)
            Input(nFileNum, fRight_RZL)
            Input(nFileNum, lRows)
            Input(nFileNum, lCounts)
            Input(nFileNum, fN_M_Pole)
            Input(nFileNum, fLBD_LZ_Max)

            '------------
            WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True)
            WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True)

            ' Placeholders are filled in argument order, so fLeft_LZL fills {0} and fN1 fills the
            ' result {10}. {n:f} is fixed-point with the culture's default number of decimals,
            ' whereas the other lines use explicit patterns. The &0& style markers are passed to
            ' WriteZWL_U_D as literal text.
            WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", _
            fLeft_LZL, fLeft_LZU, fLeft_Mid_LZL, lSum, lHS_LZ_RZ, fRight_RZU, fRight_Mid_RZL, fHeight, fLZ_JJ, fFactor, fN1), True)

            ' NL is computed here as nnTimes×fR_RL; for example, 2×3.600 prints 7.20. The total N1
            ' printed on the next line is the stored fN2, not a sum formed here.
            WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " & _
                Format(nnTimes, "###0") & "×" & Format(fR_RL, "###0.000") & "=" & _
                Format(nnTimes * fR_RL, "###0.00") & "kN", True)

            WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " & Format(nnTimes * fR_RL, "###0.00") & _
                         "+" & Format(fN1, "###0.00") & "=" & Format(fN2, "###0.00") & "kN", True)
            WriteZWL_U_D("", True)

            WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " & _
            Format(nnTimes, "###0") & "×" & Format(fR_RZ, "###0.000") & "=" & Format(nnTimes * fR_RZ, "###0.00") & "kN", True)

            ' NR is likewise nnTimes×fR_RZ, and the printed total N2 is the stored fRmax.
            WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " & Format(nnTimes * fR_RZ, "###0.00") & _
            "+" & Format(fN1, "###0.00") & "=" & Format(fRmax, "###0.00") & "kN", True)

            Dim fMax2 As Single
            ' With more than two poles counted, the under-beam pole load fN_M_Pole joins the
            ' maximum. For example, fN2 = 10.2, fRmax = 9.8 and fN_M_Pole = 11.0 give 11.00.
            ' Otherwise only the two side poles are compared.
            If lCounts > 2 Then
                fMax2 = Max(Max(fN2, fRmax), fN_M_Pole)
                WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " & Format(fN_M_Pole, "###0.00") & "kN", True)
                WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 " & _
                       "N&max& = max(N&1&,N&m&,N&2&) = " & Format(fMax2, "###0.00") & "kN", True)
            Else
                fMax2 = Max(fN2, fRmax)
                WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " & Format(fMax2, "###0.00") & "kN", True)
            End If

            WriteZWL_U_D("(2)扣件抗滑力计算 ", True)

            .InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:")
            WriteSpace(32)

            WriteZWL_U_D("R ≤ R&c&", True)
            WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True)
            WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True)

            ' fMax2 is reused here. The clamp check looks only at the beam-end loads NL and NR,
            ' not at the totals compared above.
            fMax2 = Max(nnTimes * fR_RL, nnTimes * fR_RZ)
            WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" & Format(nnTimes * fR_RL, "###0.00") & _
                    "," & Format(nnTimes * fR_RZ, "###0.00") & ") = " & Format(fMax2, "###0.00") & "kN", True)
            ' The limits match the printed text, and both bounds are inclusive. A load of 8 kN or
            ' less passes with a single clamp, more than 8 up to 12 with a double clamp, and above
            ' 12 it fails and clears gblnOpt. For example, nnTimes = 2 and fR_RL = 4.5 give R =
            ' 9.00, which selects the double-clamp message.
            If fMax2 <= 8 Then
                WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True)
            ElseIf fMax2 <= 12 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!", True, True)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                ' This method only ever clears gblnOpt; it never sets it back to True.
                gblnOpt = False
            End If
            WriteZWL_U_D("", True)
            ' The style is reset before the closing note on clamp tightening torque, so the note
            ' is not written in the style of the result message.
            SetDefault(0)
            WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:" & _
            "单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.", True)
        End With

    End Sub
End Class
