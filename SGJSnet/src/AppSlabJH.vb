' Builds a slab and formwork calculation report as formatted text in frmTestMyControl.MyRechTxt1,
' taking every number from a file that is already open and reading it in sequence with Input.
' WriteBookFunction stores two settings in the Bln and fXisu fields, then uses nMark to pick one
' writer routine and a variant code for it. y_WriteSlabQiangDu writes the floor-slab strength
' check. It reads a fixed series of header values and then, for each layer, a block whose size
' depends on Index and on the values it reads. Almost every result is read from the file rather
' than computed. So the order and number of Input calls must match exactly how the file was
' written, or every later value shifts.
Partial Public Class AppSlabJH
    Inherits ClsBK
    ''' <summary>
    ''' Holds the helper that inserts bitmap files and the InsertLaDing symbols into the report.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Copy of the Bln_GuiFan argument, overwritten on every WriteBookFunction call.
    ''' </summary>
    Private Bln As Boolean = False
    ''' <summary>
    ''' Copy of the fXisu_New argument, overwritten on every WriteBookFunction call; it defaults to
    ''' 1 when the caller omits it.
    ''' </summary>
    Private fXisu As Single = 1
    'nFileNum 表示文件号
    '写入一个书文件（只要填写好书中内容，就能写入文件）
    'Bln_GuiFan  True 表示是规范模型 False 表示非规范模型
    Public Sub WriteBookFunction(ByVal nMark As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, Optional ByVal fXisu_New As Single = 1, Optional ByVal Bln_GuiFan As Boolean = False)
        ' Both settings are stored before any branch runs, so they hold this call's values even if
        ' no branch matches nMark.
        Bln = Bln_GuiFan
        fXisu = fXisu_New
        '板托处理 nFileNum 表是文件号
        If nMark = 1 Then
            WriteTuoL_DuoKua(1, nFileNum, strWork, strPath)
        End If
        '墙模板检算
        If nMark = 2 Then
            WriteWood_DuoKua(1, nFileNum, strWork, strPath)
        End If
        If nMark = 3 Then
            WriteWood_DuoKua(2, nFileNum, strWork, strPath)
        End If
        If nMark = 4 Then
            WriteWood_SanKua(1, nFileNum, strWork, strPath)
        End If
        '梁闯模（侧模检算）
        If nMark = 5 Then
            WriteMian_DuoKua(1, nFileNum, strWork, strPath)
        End If
        If nMark = 6 Then
            WriteMian_DuoKua(2, nFileNum, strWork, strPath)
        End If
        If nMark = 7 Then
            WriteMian_SanKua(1, nFileNum, strWork, strPath)
        End If
        '主梁强度检算
        If nMark = 8 Then
            WriteGang_MoreKua(1, nFileNum, strWork, strPath)
        End If
        If nMark = 9 Then
            WriteGang_MoreKua(0, nFileNum, strWork, strPath)
        End If
        If nMark = 10 Then
            WriteGang_MoreKua(2, nFileNum, strWork, strPath)
        End If
        If nMark = 11 Then
            WriteGang_MoreKua(3, nFileNum, strWork, strPath)
        End If
        If nMark = 12 Then
            WriteGang_SanKua(nFileNum, strWork, strPath)
        End If
        If nMark = 13 Then
            WriteTuoL_SanKua(nFileNum, strWork, strPath)
        End If
        If nMark = 14 Then
            WriteTuoL_DuoKua(2, nFileNum, strWork, strPath)
        End If
        '柱模板检算
        If nMark = 15 Then
            WriteTuoL_DuoKua(3, nFileNum, strWork, strPath)
        End If
        If nMark = 16 Then
            WriteGang_MoreKua(4, nFileNum, strWork, strPath)
        End If
        If nMark = 17 Then
            WriteGang_MoreKua(5, nFileNum, strWork, strPath)
        End If
        If nMark = 18 Then
            WriteMian_JianZhi(1, nFileNum, strWork, strPath)
        End If
        If nMark = 19 Then
            WriteMian_DuoKua(3, nFileNum, strWork, strPath)
        End If
        If nMark = 20 Then
            WriteTuoL_DuoKua(4, nFileNum, strWork, strPath)
        End If
        If nMark = 21 Then
            WriteTuoL_DuoKua(5, nFileNum, strWork, strPath)
        End If
        If nMark = 22 Then
            WriteGang_MoreKua(6, nFileNum, strWork, strPath)
        End If
        If nMark = 23 Then
            WriteGang_MoreKua(7, nFileNum, strWork, strPath)
        End If
        If nMark = 24 Then
            WriteMian_JZ_SanKua(1, nFileNum, strWork, strPath)
        End If
        If nMark = 25 Then
            WriteMian_JZ_JianZhi(1, nFileNum, strWork, strPath)
        End If
        If nMark = 26 Then
            WriteWood_JZ_SanKua(1, nFileNum, strWork, strPath)
        End If

    End Sub
    '-------------------------------------------------
    '板模板强度检算(一块板为例)
    Public Sub y_WriteSlabQiangDu(ByVal Index As Integer, ByVal nFileNum As Integer, ByVal strPath As String)
        ' The leading field of the file is read into strRead only to move the read position
        ' forward, so the numeric Input calls that follow line up with their fields.
        Dim strRead As String = ""

        Input(nFileNum, strRead)

        ' The report is built by appending pieces in call order, so the order of these calls is
        ' the order of the text on screen, including the helper calls between them.
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)


            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertLineString("", False)
            ' fChang is declared here but is first filled inside the layer loop. There it is
            ' reused for several different quantities.
            Dim fChang, fX As Single
            Input(nFileNum, fX)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(fX, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)

            .InsertLineString("", False)

            Dim YZ As Single
            ' The span fX chooses the required concrete strength percentage YZ: up to 2 gives 50,
            ' up to 8 gives 75, and above 8 gives 100. For example, fX = 6.00 prints 75.0％. YZ is
            ' later compared with each layer's strength percentage.
            If fX <= 2 Then
                YZ = 50
            ElseIf fX <= 8 Then
                YZ = 75
            Else
                YZ = 100
            End If
            WriteZWL_U_D("依据规范《混凝土结构工程施工规范》GB50666,底模拆除时混凝土强度需达到设计混凝土强度等级值的百分率为" & Format(YZ, "###0.0") & "％。", True, False)
            ' This figure is inserted only when the file exists under strPath. The CAL_SLAB.BMP
            ' figure further down is inserted without such a check.
            If System.IO.File.Exists(strPath + "BMP\CAL_SLAB_75.bmp") Then
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB_75.bmp", 75, 75, True, False)
                SetDefault(False)
            End If


            '楼板钢筋信息
            Dim nGridNum As Integer
            Dim fAes, fW, fHgt As Single
            ' nGridNum is read here as a reinforcement grade for the text. It is later overwritten
            ' per layer and used as the pass/fail flag.
            Input(nFileNum, nGridNum)
            Input(nFileNum, fAes)
            Input(nFileNum, fW)

            .InsertString("宽度范围内配筋" & Format(nGridNum, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(fAes, "###0.0") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(fW, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)

            .InsertLineString("", False)
            ' fAes, fW and fHgt are reused here for the section width, height and effective depth.
            ' The earlier reinforcement values are no longer needed once they have been printed.
            Input(nFileNum, fAes)
            Input(nFileNum, fW)
            Input(nFileNum, fHgt)

            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(fAes, "###0") & "mm×", False)
            .InsertString(Format(fW, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fHgt, "###0") & "mm。", False)


            .InsertLineString("", False)


            .InsertLineString("", False)
            Dim nDay As Integer
            Input(nFileNum, nDay)
            ' The listed ages are multiples of nDay. For example, nDay = 7 prints 7天、14天、21天... as
            ' the ages to check.
            .InsertString("按照楼板每" & Format(nDay, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString(Format(nDay, "###0") & "天、", False)
            .InsertString(Format(nDay * 2, "###0") & "天、", False)
            .InsertString(Format(nDay * 3, "###0") & "天...的", False)

            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)

            Dim nCengNum As Integer
            Input(nFileNum, nCengNum)

            Dim fP, fLineL, fa, fb, fTmp, fC, fd As Single

            For I As Integer = 1 To nCengNum
                SetBlackBold(False)

                .InsertString(Format(I + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString(Format(I * nDay, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)

                .InsertLineString("", False)

                Input(nFileNum, fChang)
                Input(nFileNum, fAes)
                Input(nFileNum, fW)
                .InsertString("楼板计算长边" & Format(fChang, "###0.00") & "m，", False)
                .InsertString("短边" & Format(fChang, "###0.00"), False)
                .InsertString("×" & Format(fAes, "###0.00"), False)
                .InsertString("=" & Format(fW, "###0.00") & "m，", False)
                .InsertLineString("", False)
                Dim nNum As Integer
                Dim nCol As Integer

                ' nNum and nCol are the scaffold grid counts. They are kept for the scaffold load
                ' term printed further down in the same layer.
                Input(nFileNum, nNum)
                Input(nFileNum, nCol)

                .InsertString("楼板计算范围内摆放" & Format(nNum, "#0"), False)
                .InsertString("×" & Format(nCol, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)

                .InsertString("第" & Format(I + 1, "###0") & "层楼板所需承受的荷载为", False)


                .InsertLineString("", False)

                ' Index decides how many load values this layer block holds. Index 0 reads five
                ' values (fP, fLineL, fa, fb, fTmp), Index 1 reads four, and any other value reads
                ' only fa and fTmp, with fLineL and fb forced to 0. The leading multiplier 1 is a
                ' literal, not a file value.
                If Index = 0 Then
                    Input(nFileNum, fP)
                    Input(nFileNum, fLineL)
                    Input(nFileNum, fa)
                    Input(nFileNum, fb)
                    Input(nFileNum, fTmp)

                    WriteSpace(12, False)
                    ' Only the formula text is printed; no arithmetic is done here. Every number
                    ' in the expression comes from the file.
                    .InsertString("q=" & Format(fP, "###0.00") & "+" & Format(1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fLineL, "###0.00") & "+", False)
                    .InsertString(Format(fa, "###0.00") & "×", False)
                    .InsertString(Format(fb, "###0.00") & ")+", False)
                    .InsertLineString("", False)

                ElseIf Index = 1 Then
                    Input(nFileNum, fLineL)
                    Input(nFileNum, fa)
                    Input(nFileNum, fb)
                    Input(nFileNum, fTmp)
                    WriteSpace(12, False)
                    .InsertString("q=" & Format(1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fLineL, "###0.00") & "+", False)
                    .InsertString(Format(fa, "###0.00") & "×", False)
                    .InsertString(Format(fb, "###0.00") & ")+", False)
                    .InsertLineString("", False)

                Else
                    Input(nFileNum, fa)
                    fLineL = 0
                    fb = 0
                    Input(nFileNum, fTmp)
                    WriteSpace(12, False)
                    .InsertString("q=" & Format(1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fLineL, "###0.00") & "+", False)
                    .InsertString(Format(fa, "###0.00") & "×", False)
                    .InsertString(Format(fb, "###0.00") & ")+", False)
                    .InsertLineString("", False)

                End If

                ' From the second layer on, one extra term with multiplier I − 1 is printed. It
                ' reuses fLineL and fa from the block above, with fTmp in place of fb.
                If I > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " & Format(I - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fLineL, "###0.00") & "+", False)
                    .InsertString(Format(fa, "###0.00") & "×", False)
                    .InsertString(Format(fTmp, "###0.00") & ")+", False)
                    .InsertLineString("", False)

                End If
                Input(nFileNum, fLineL)
                Input(nFileNum, fa)
                Input(nFileNum, fb)

                WriteSpace(12, False)
                .InsertString("  " & Format(I, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(fLineL, "###0.00") & "×", False)
                .InsertString(Format(nNum, "###0") & "×", False)
                .InsertString(Format(nCol, "###0") & "/", False)
                .InsertString(Format(fa, "###0.00") & "/", False)
                .InsertString(Format(fb, "###0.00") & ")+", False)
                .InsertLineString("", False)

                ' Index 0 or 1 reads three values here, while other Index values read two and set
                ' fLineL to 0. fChang then holds the total area load shown in kN/m².
                If Index = 0 Or Index = 1 Then
                    Input(nFileNum, fLineL)
                    Input(nFileNum, fa)
                    Input(nFileNum, fChang)
                Else
                    fLineL = 0
                    Input(nFileNum, fa)
                    Input(nFileNum, fChang)
                End If

                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fa, "###0.00") & " = ", False)
                .InsertString(Format(fChang, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("", False)

                .InsertLineString("", False)

                ' This is the only computed result in the loop: strip width times area load. For
                ' example, 1.50 × 8.00 prints 12.00 kN/m.
                Input(nFileNum, fLineL)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(fLineL, "###0.00") & "×", False)
                .InsertString(Format(fChang, "###0.00") & "=", False)
                .InsertString(Format(fChang * fLineL, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                ' fW chooses the moment formula. Below 0.5 the one-way form reads three values;
                ' otherwise the two-way form reads four, including the coefficient fd. The file
                ' must hold the count that matches the branch.
                Input(nFileNum, fW)

                If fW < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, fLineL)
                    Input(nFileNum, fa)
                    Input(nFileNum, fChang)

                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fLineL, "###0.00") & "×", False)
                    .InsertString(Format(fa, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fChang, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, fLineL)
                    Input(nFileNum, fa)
                    Input(nFileNum, fd)
                    Input(nFileNum, fChang)

                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fLineL, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fLineL, "###0.0000") & "×", False)
                    .InsertString(Format(fa, "###0.00") & "×", False)
                    .InsertString(Format(fd, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fChang, "###0.00") & "kN.m", False)

                    .InsertLineString("", False)

                End If

                .InsertLineString("", False)
                ' The strength percentage is copied into fFangCha because fa is overwritten a few
                ' reads later. The copy is needed for the code-compliance check at the end of the
                ' layer.
                Dim fFangCha As Single
                Input(nFileNum, fLineL)
                Input(nFileNum, fa)
                fFangCha = fa

                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)

                .InsertString("得到" & Format(I * nDay, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(fa, "###0.00") & "%，C", False)
                Input(nFileNum, fLineL)
                Input(nFileNum, fa)
                .InsertString(Format(fLineL, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(fa, "###0.0") & "。", False)
                .InsertLineString("", False)


                Input(nFileNum, fLineL)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(fLineL, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)


                WriteSpace(12, False)

                ' The symbol is drawn from strPath by PowerBmp, and the formula text follows it on
                ' the same line.
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False)
                WriteDownNote("s", False)
                .InsertString("f", False)
                WriteDownNote("y", False)
                .InsertString("/bh", False)
                WriteDownNote("0", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = ", False)

                ' The numerator and denominator values, and the result fAes, are all read as
                ' stored; none of them is recalculated here.
                Input(nFileNum, fLineL)
                Input(nFileNum, fa)

                .InsertString(Format(fLineL, "###0.00") & "×", False)
                .InsertString(Format(fa, "###0.00") & "/(", False)

                Input(nFileNum, fLineL)
                Input(nFileNum, fa)
                Input(nFileNum, fb)
                Input(nFileNum, fAes)

                .InsertString(Format(fLineL, "###0.00") & "×", False)
                .InsertString(Format(fa, "###0.00") & "×", False)
                .InsertString(Format(fb, "###0.00") & ")=", False)
                .InsertString(Format(fAes, "###0.00"), False)

                .InsertLineString("", False)
                .InsertLineString("", False)


                Input(nFileNum, fLineL)
                ' The strings passed to WriteZWL_U_D and WriteZW_U_D carry &…& markers around some
                ' letters. Those markers are left to those routines to handle.
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(fLineL, "###0.000"), False)
                .InsertLineString("", False)

                ' fLineL, fC and fd are the coefficient, width and depth shown in the capacity
                ' formula. The next two reads give the strength factor and the resulting moment.
                Input(nFileNum, fLineL)
                Input(nFileNum, fC)
                Input(nFileNum, fd)

                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(I, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(fLineL, "###0.000") & "×", False)
                .InsertString(Format(fC, "###0.000") & "×", False)
                .InsertString(Format(fd, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, fLineL)
                Input(nFileNum, fa)
                .InsertString("×" & Format(fLineL, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" & Format(fa, "###0.0") & "kN.m", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                WriteZWL_U_D("结论：", True, False)
                WriteZW_U_D("(1)由于∑M&i&=", False, False)
                ' The conclusion lists one stored moment per layer up to the current one, joined
                ' by "+". For example, I = 3 reads three values and prints a+b+c. The total after
                ' "=" is then read from the file, not summed.
                For j As Integer = 1 To I
                    Input(nFileNum, fLineL)
                    If j <> 1 Then WriteZW_U_D("+", False, False)
                    WriteZW_U_D(Format(fLineL, "###0.00"), False, False)
                Next
                Input(nFileNum, fa)
                WriteZW_U_D("=" & Format(fa, "###0.00"), False, False)

                Input(nFileNum, fLineL)
                ' nGridNum is reused as the comparison flag. A value of 0 prints "<" and the
                ' insufficient-strength sentence; any other value prints ">" and the
                ' sufficient-strength sentence.
                Input(nFileNum, nGridNum)

                If nGridNum = 0 Then
                    WriteZWL_U_D(" < M&max&=" & Format(fLineL, "###0.00"), True, False)

                    WriteZWL_U_D("     第" & Format(I * nDay, "###0") & "天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", True, False)
                Else
                    WriteZWL_U_D(" > M&max& = " & Format(fLineL, "###0.00"), True, False)
                    WriteZWL_U_D("     第" & Format(I * nDay, "###0") & "天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", True, False)
                End If
                ' The strength percentage read earlier is compared with YZ from the span check.
                ' For example, 68.00% against 75.00 prints the non-compliant sentence.
                If fFangCha < YZ Then
                    WriteZWL_U_D("(2)混凝土强度达到" & Format(fFangCha, "###0.00") & "% ＜ " & Format(YZ, "###0.00") & "%,不满足混凝土结构工程施工规范要求。", True, False)
                Else
                    WriteZWL_U_D("(2)混凝土强度达到" & Format(fFangCha, "###0.00") & "% ≥ " & Format(YZ, "###0.00") & "%,满足混凝土结构工程施工规范要求。", True, False)

                End If
                ' Support removal is printed only when the flag is exactly 1 and fFangCha ≥ YZ.
                ' Any other combination, including a nonzero flag other than 1, prints that the
                ' supports must be kept.
                If nGridNum = 1 And fFangCha >= YZ Then
                    WriteZWL_U_D("所以，第" & Format(I + 1, "###0") & "层以下的模板支撑可以拆除。", True, False)
                Else
                    WriteZWL_U_D("所以，第" & Format(I + 1, "###0") & "层以下的模板支撑必须保存。", True, False)

                End If


                ' The blank line separates this layer's block from the next layer's heading.
                .InsertLineString("", False)

            Next
        End With
    End Sub

End Class
