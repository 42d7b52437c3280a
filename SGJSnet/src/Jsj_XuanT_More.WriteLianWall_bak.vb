' Writes the wall-tie (连墙件) axial-force section of a scaffold calculation report into the
' rich-text control frmTestMyControl.MyRechTxt1, taking every computed number from a sequential
' file that is already open. Each Input call consumes the next field, so the order of reads here
' must match the order in which the file was written, field for field. Subscripts are added with
' WriteDownNote, superscripts with WriteUpNote, inline symbols with PowerBmp.InsertLaDing, and
' diagrams are loaded from the BMP folder under strPath. Every failed check clears the shared flag
' gblnOpt.
Imports VB = Microsoft.VisualBasic

Partial Public Class Jsj_XuanT_More
    Inherits ClsBK



    ''' <summary>
    ''' nFileNum must be open for sequential input and positioned at the wall-tie block. strPath is
    ''' used both as the base folder for the diagrams and as an argument to InsertLaDing, so it must
    ''' end with a path separator for the "BMP\..." concatenations to resolve.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)


        Dim strLine As String
        ' Despite the lng prefix these are Single, so values read from the file keep their
        ' fractional digits for the Format calls below.
        Dim lngTemp As Single, lngTemp1 As Single, lngTemp2 As Single
        Dim lngTemp3 As Single, lngTemp4 As Single, lngTemp5 As Single, lngTemp6 As Single
        ' intTemp2 is reused in turn as the calculation-mode selector, the two strength and
        ' stability verdict flags, and the connection-method code; each read overwrites the
        ' previous meaning.
        Dim intTemp1 As Integer, intTemp2 As Integer

        strLine = ""
        ' The first field is read into strLine and not used afterwards, but reading it is what
        ' moves the file position onto the fields that follow.
        Input(nFileNum, strLine) '//连墙件扣件连接附加抗滑方式

        ' Inside the With block, every bare .InsertString and .InsertLineString call appends to
        ' MyRechTxt1 in sequence, so the order of the statements is the order of the report text.
        With frmTestMyControl.MyRechTxt1
            ' A value of 0 takes the short path, which reads nothing more from the file. Any other
            ' value takes the full path, which reads the remaining wall-tie fields.
            Input(nFileNum, intTemp2) '//选择扣件类型
            If intTemp2 = 0 Then
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("")
                .InsertString("    N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("")
                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("")
                .InsertString("    N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("")
                .InsertString("    w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                ' In this mode the wind standard value is printed as the fixed text 0.0 and is not
                ' read from the file, matching the closing remark that the wind-load axial force
                ' is not calculated.
                .InsertString(" = 0.0kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")
                .InsertString("        A", False)
                WriteDownNote("w", False)
                .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                .InsertLineString("")
                .InsertString("        N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                .InsertLineString("")
                .InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                .InsertString(" = 0.85", False)
                ' InsertLaDing with code 5 puts the same inline symbol in front of "A[f]" each
                ' time it is used in this method.
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("")
                .InsertString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
                .InsertLineString("")
            Else
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("")
                .InsertString("    N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("")
                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("")
                .InsertString("               N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("")
                ' The first field of the full path is wk, formatted to three decimals, e.g. 0.3456
                ' prints as 0.346.
                Input(nFileNum, lngTemp6) 'wk
                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")
                ' Three fields follow in this order: two factors and then their product, the
                ' windward area. lngTemp6 is reused here because wk has already been printed. For
                ' example, reads of 3.6, 1.5 and 5.4 print "= 3.60×1.50 = 5.400m²".
                Input(nFileNum, lngTemp)
                Input(nFileNum, lngTemp1)
                Input(nFileNum, lngTemp6)
                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                .InsertString("              A", False)
                WriteDownNote("w", False)
                .InsertString(" = " & Format(lngTemp, "###0.00") & "×", False)
                .InsertString(Format(lngTemp1, "###0.00"), False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")
                ' The next three reads give No, Nlw and Nl in that order. Each one overwrites
                ' lngTemp6 right after the previous value is printed.
                Input(nFileNum, lngTemp6)
                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000"), False)
                .InsertLineString("")
                Input(nFileNum, lngTemp6)
                .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "kN，", False)
                Input(nFileNum, lngTemp6)
                .InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "kN", False)
                .InsertLineString("")
                .InsertString("根据连墙件杆件强度要求，轴向力设计值 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = ", False)
                ' The strength formula uses the net area Ac, while the stability and governing
                ' formulas below use the gross area A together with the InsertLaDing symbol.
                .InsertString("0.85Ac[f]", False)
                .InsertLineString("")
                .InsertString("根据连墙件杆件稳定性要求，轴向力设计值 N", False)
                WriteDownNote("f2", False)
                .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("")
                .InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("")
                ' These three fields are printed as the slenderness ratio "first/second" and the
                ' table-lookup result. The code only displays them and does not compute the
                ' quotient or perform the lookup.
                Input(nFileNum, lngTemp) 'Uo
                Input(nFileNum, lngTemp1) 'fo
                Input(nFileNum, lngTemp6) 'mao
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" & Format(lngTemp, "###0.00"), False)
                .InsertString("/" & Format(lngTemp1, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(lngTemp6, "###0.00") & "；", False)
                .InsertLineString("")
                ' The read order is net area, gross area and then [f], so lngTemp6 holds the gross
                ' area and lngTemp1 holds [f], the reverse of the order in which the names are
                ' used in the text below.
                Input(nFileNum, lngTemp) 'Ak
                Input(nFileNum, lngTemp6) 'ma
                Input(nFileNum, lngTemp1) 'fa
                WriteSpace(8)
                .InsertString("     净截面面积Ac = " & Format(lngTemp, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                .InsertString("；毛截面面积 A = " & Format(lngTemp6, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                .InsertString("；[f] = " & Format(lngTemp1, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("")
                ' Nf1 is followed by an integer flag. A value of 1 means the strength check
                ' passed, and any other value is reported as a failure.
                Input(nFileNum, lngTemp6) 'Nf1
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "kN", False)
                .InsertLineString("")
                Input(nFileNum, intTemp2)
                If intTemp2 = 1 Then
                    ' The pass and fail calls to WriteW differ in the second argument, and the
                    ' fail call adds a fourth. The &f1& and &l& markers in the text are passed to
                    ' WriteW unchanged.
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    ' Nothing in this method sets gblnOpt back to True, so one failed check leaves
                    ' it False for the rest of this section.
                    gblnOpt = False
                End If
                .InsertLineString("")
                ' SetDefault is called after each verdict and after each diagram, before plain
                ' text is written again.
                SetDefault()

                ' Nf2 and its flag mirror the strength block above, this time for stability, and
                ' they follow it directly in the file.
                Input(nFileNum, lngTemp6) 'Nf2
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f2", False)
                .InsertString(" = " & Format(lngTemp6, "###0.000") & "kN", False)
                .InsertLineString("")
                Input(nFileNum, intTemp2)
                If intTemp2 = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("")
                SetDefault()

                '连接方式
                Input(nFileNum, intTemp2)
                ' Connection-method codes handled here are 0 (fastener), 1 (weld), 2 (ordinary
                ' bolt), 3 (expansion bolt), 4 to 6 (diagram only) and 7 (double fastener). Any
                ' other code writes nothing more, apart from the closing blank line.
                If intTemp2 = 0 Then
                    .InsertString("连墙件采用扣件与墙体连接。", False)
                    .InsertLineString("")
                    ' For the fastener method the file holds the verdict flag before the Nl value.
                    ' The 8.0 kN anti-slip figure exists only in the text; pass or fail is decided
                    ' solely by the flag.
                    Input(nFileNum, intTemp1)
                    Input(nFileNum, lngTemp6) 'Nl
                    If intTemp1 = 1 Then
                        WriteW("经过计算得到: N&l&=" & Format(lngTemp6, "###0.000") & "kN " & "小于扣件的抗滑力8.0kN，连墙件扣件满足要求!", True, True)
                    Else
                        WriteW("经过计算得到: N&l&=" & Format(lngTemp6, "###0.000") & "kN " & "大于扣件的抗滑力8.0kN，连墙件扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("")
                    WriteSpace(16)
                    ' The diagram is chosen by IndexLian and NumBigPole: IndexLian = 0 gives
                    ' Lian_0_1, otherwise NumBigPole = 1 gives Lian_0_3, and anything else gives
                    ' Lian_0_2. Code 7 below uses the same rule with the Lian_7 images.
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True)
                        End If
                    End If
                    SetDefault()
                    WriteSpace(16)
                    .InsertString("连墙件扣件连接示意图", False)
                    .InsertLineString("")
                Else
                    If intTemp2 = 1 Then
                        '//连墙件焊接连接
                        .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                        .InsertLineString("")
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True)
                        ' Unlike the other branches, the weld branch calls SetDefault with False
                        ' after the formula image.
                        SetDefault(False)
                        ' Six fields are read in this order: N, D, l, t, f and ft. N is stored in
                        ' N and printed divided by 1000 as kN, so a read of 12000 prints
                        ' "N=12.000kN".
                        Input(nFileNum, lngTemp) 'N
                        Input(nFileNum, lngTemp1) 'D
                        Input(nFileNum, lngTemp2) 'l
                        Input(nFileNum, lngTemp3) 't
                        Input(nFileNum, lngTemp4) 'f
                        Input(nFileNum, lngTemp5) 'ft
                        .InsertString("其中 N为连墙件的轴向拉力，N=" & Format(lngTemp / 1000, "###0.000") & "kN；", False)
                        .InsertLineString("")
                        .InsertString("     l", False)
                        WriteDownNote("w", False)
                        ' The perimeter line shows "3.1416×D = l" with l taken from the file
                        ' rather than computed here. For example, D = 48 prints "3.1416×48.0="
                        ' followed by the stored l.
                        .InsertString("为连墙件的周长，取3.1416×" & Format(lngTemp1, "###0.0"), False)
                        .InsertString("=" & Format(lngTemp2, "###0.00") & "mm；", False)
                        .InsertLineString("")
                        .InsertString("     t为焊缝厚度，t=" & Format(lngTemp3, "###0.00") & "mm；", False)
                        .InsertLineString("")
                        .InsertString("     f", False)
                        WriteDownNote("t", False)
                        .InsertString("或f", False)
                        WriteDownNote("c", False)
                        .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(lngTemp5, "###0.0") & "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("；", False)
                        .InsertLineString("")
                        .InsertString("经过焊缝抗拉强度", False)
                        ' The stress line shows N/(l×t) = f using the raw N, not the kN value. For
                        ' example, 12000, 150.80 and 3.50 print "12000.00/(150.80×3.50) = "
                        ' followed by the f read from the file, which the code does not recompute.
                        PowerBmp.InsertLaDing(strPath, 6, False)
                        .InsertString(" = " & Format(lngTemp, "###0.00"), False)
                        .InsertString("/(" & Format(lngTemp2, "###0.00"), False)
                        .InsertString("×" & Format(lngTemp3, "###0.00"), False)
                        .InsertString(") = " & Format(lngTemp4, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("。", False)
                        .InsertLineString("")
                        ' The weld verdict is the last field read for code 1. A value of 1 means
                        ' the joint stress is within ft; any other value marks a failure and
                        ' clears gblnOpt.
                        Input(nFileNum, intTemp1) '//对接焊缝抗拉强度是否小于ft
                        If intTemp1 = 1 Then
                            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True)
                        Else
                            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                            gblnOpt = False
                        End If
                        SetDefault()
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True)
                        SetDefault()
                        WriteSpace(16)
                        .InsertString("连墙件对接焊缝连接示意图", False)
                        .InsertLineString("")
                    Else
                        If intTemp2 = 2 Then
                            ' Codes 2 and 3 write an explanatory sentence and a diagram but read
                            ' no fields, so the file position ends right after the method code.
                            .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                            .InsertLineString("")
                            WriteSpace(16)
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True)
                            SetDefault()
                            WriteSpace(16)
                            .InsertString("连墙件普通螺栓连接示意图", False)
                            .InsertLineString("")
                        Else
                            If intTemp2 = 3 Then
                                .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                                .InsertLineString("")
                                WriteSpace(16)
                                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True)
                                SetDefault()
                                WriteSpace(16)
                                .InsertString("连墙件膨胀螺栓连接示意图", False)
                                .InsertLineString("")
                            Else
                                If intTemp2 = 4 Then
                                    ' Codes 4, 5 and 6 write only a diagram and its caption, with
                                    ' no explanatory text and no file reads.
                                    WriteSpace(16)
                                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True)
                                    SetDefault()
                                    WriteSpace(16)
                                    .InsertString("连墙件连接示意图", False)
                                    .InsertLineString("")
                                Else
                                    If intTemp2 = 5 Then
                                        WriteSpace(16)
                                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True)
                                        SetDefault()
                                        WriteSpace(16)
                                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                                        .InsertLineString("")
                                    Else
                                        If intTemp2 = 6 Then
                                            WriteSpace(16)
                                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True)
                                            SetDefault()
                                            WriteSpace(16)
                                            .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                                            .InsertLineString("")

                                        Else
                                            ' Code 7 adds no verdict of its own. It shows the
                                            ' double-fastener diagram, chosen by the same
                                            ' IndexLian and NumBigPole rule as code 0.
                                            If intTemp2 = 7 Then
                                                WriteSpace(16)
                                                If IndexLian = 0 Then
                                                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True)
                                                Else
                                                    If NumBigPole = 1 Then
                                                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True)
                                                    Else
                                                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True)
                                                    End If
                                                End If
                                                SetDefault()
                                                WriteSpace(16)
                                                .InsertString("连墙件双扣件连接示意图", False)
                                                .InsertLineString("")
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Both the short and the full path end by appending one blank line, separating this
            ' section from whatever the caller writes next.
            .InsertLineString("")
        End With
    End Sub

End Class
