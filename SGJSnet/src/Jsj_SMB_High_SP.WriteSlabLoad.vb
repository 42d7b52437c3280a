' Reads the results of a formwork-support calculation, one value at a time, from an open file. It
' writes them into the report rich-text control as headings, formulas and pass/fail verdicts. Each
' Input call takes the next value from nFileNum, so the order of reads in every branch must match
' the order the file was written; one read too many or too few shifts every later value.
' WriteSlabLoad prints the load section, and Cal_Beam_Down_WoodTuo_SH prints the beam-bottom
' timber section. WriteWood_DuoKua_SH prints the timber checks under the heading prefix held in
' strNo, and any failed check clears the shared gblnOpt flag.
Imports SGJSnet.ClsPublic
Imports SGJSnet.ClsStruct
Imports SGJSnet.ClsReport
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' Chooses which load set WriteSlabLoad prints: 1 gives formwork, slab and vibration live load;
    ''' any other value gives railing, scaffold board and stacked load, and each set reads a
    ''' different number of values.
    ''' </summary>
    Private nMark_SB As Integer

    ''' <summary>
    ''' Heading prefix for WriteWood_DuoKua_SH, which builds numbers such as "4.1.2." from it; it
    ''' must be set before that call, as Cal_Beam_Down_WoodTuo_SH does.
    ''' </summary>
    Private strNo As String

    ''' <summary>
    ''' 静荷载标准值 G，立杆承受的活荷载标准值 Q
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' a to e are reused for each group of inputs and fSGFH holds each group's result; every
        ' printed value comes from the file as read and is not recomputed here, so the text shows
        ' whatever the file holds.
        Dim a As Single, b As Single, c As Single, d As Single, e As Single, fSGFH As Single
        Dim nN As Integer
        Dim str1 As String = ""
        ' The leading string is read and discarded so that the numeric reads below start at the
        ' right position.
        Input(nFileNum, str1)
        ' All text goes into this control in call order; SetBlackBold and SetDefault switch the
        ' style for the headings between them.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            '钢管的自重(kN)：
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, fSGFH)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            ' "###0.000" gives three decimals and at least one integer digit, so 0.15 prints as
            ' "0.150".
            .InsertString(" = " + Format(a, "###0.000") + "×", False)
            .InsertString(Format(b, "###0.000"), False)
            .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重计算参照《扣件式规范》附录A 满堂架自重标准值，设计人员可根据情况修改。", False)
            .InsertLineString("", False)
            If (nMark_SB = 1) Then
                '模板的自重(kN)
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, fSGFH)
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(c, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)
                If nMark_nTypeYG = 2 Then
                    '钢筋混凝土楼板自重(kN)：
                    Input(nFileNum, a)
                    Input(nFileNum, b)
                    Input(nFileNum, c)
                    Input(nFileNum, d)
                    Input(nFileNum, fSGFH)
                    e = a
                Else
                    '钢筋混凝土楼板自重(kN)：
                    Input(nFileNum, a)
                    Input(nFileNum, b)
                    Input(nFileNum, c)
                    Input(nFileNum, d)
                    Input(nFileNum, fSGFH)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " + Format(a, "###0.000") + "×", False)
                    .InsertString(Format(b, "###0.000") + "×", False)
                    .InsertString(Format(c, "###0.000") + "×", False)
                    .InsertString(Format(d, "###0.000"), False)
                    .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' Only the total dead load is read here; the equation before it is built from
                ' labels, so the total is the only number on that line.
                Input(nFileNum, fSGFH)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                Else
                    If nMark_GuiFan = 5 Then
                        .InsertString("考虑结构重要系数，经计算得到静荷载标准值 N", False)
                        WriteDownNote("G", False)
                        .InsertString(" = " + Format(n_fXishu, "###0.00") + "×(N", False)
                    Else
                        .InsertString("经计算得到，静荷载标准值 N", False)
                        WriteDownNote("G", False)
                        .InsertString(" = (N", False)
                    End If
                End If
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                ' G3 is left out of the label sum in type 2, matching the G3 line skipped above.
                If Not (nMark_nTypeYG = 2) Then
                    .InsertString(
                        "+N", False)
                    WriteDownNote("G3", False)
                End If
                .InsertString(") = " + Format(fSGFH, "###0.000") + "kN。", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If
                .InsertLineString("", False)
                SetDefault(False)
                '施工均布活荷载标准值(kN/m^2)
                '支架振捣混凝土时产生的荷载标准值(kN/m^2)
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, d)
                Input(nFileNum, fSGFH)

                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" + Format(a, "###0.000") + "+", False)
                Else
                    If nMark_GuiFan = 5 Then
                        .InsertString("考虑结构重要系数，经计算得到活荷载标准值 N", False)
                        WriteDownNote("Q", False)
                        .InsertString(" = " + Format(n_fXishu, "###0.00") + "×(" + Format(a, "###0.000") + "+", False)
                    Else
                        .InsertString("经计算得到，活荷载标准值 N", False)
                        WriteDownNote("Q", False)
                        .InsertString(" = (" + Format(a, "###0.000") + "+", False)
                    End If
                End If
                ' In type 2 the value saved from the slab group becomes a third term in the
                ' parentheses.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(b, "###0.000") + "+" + Format(e, "###0.000") + ")×", False)
                Else
                    .InsertString(Format(b, "###0.000") + ")×", False)
                End If
                .InsertString(Format(c, "###0.000") + "×", False)
                .InsertString(Format(d, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)
            Else
                '栏杆的自重(kN)：
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, fSGFH)
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)


                '脚手板自重(kN)：
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, fSGFH)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(c, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)

                '堆放荷载(kN)：
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, fSGFH)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(c, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)
                '静荷载标准值
                Input(nFileNum, fSGFH)
                .InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                .InsertString(" = N", False)
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                .InsertString("+N", False)
                WriteDownNote("G3", False)
                .InsertString("+N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " + Format(fSGFH, "###0.000") + "kN。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)
                '施工均布活荷载标准值(kN/m^2)
                '施工荷载标准值(kN)
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, fSGFH)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(c, "###0.000"), False)
                .InsertString("=" + Format(fSGFH, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            '不考虑风荷载时,立杆的轴向压力设计值计算公式
            Input(nFileNum, nN)
            Input(nFileNum, nN)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)

            .InsertLineString("", False)
            SetDefault(False)
            ' The formula shows only the coefficients, with two decimals; 1.2 and 1.4 would give
            ' "N = 1.20NG + 1.40NQ".
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Dispatches on nTP_Zhi: 7 prints the full beam-bottom timber and top-support beam sections, 3
    ''' or less or 8 prints a short description and hands off to WriteWood_SanKua_SH, and any other
    ''' value only reads the leading string and writes nothing.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo_SH(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, _
        ByVal strWork As String, ByVal strPath As String)
        Dim a As Single, b As Single, c As Single, e As Single, d As Single
        Dim str1 As String
        str1 = ""
        Input(nFileNum, str1)
        With frmTestMyControl.MyRechTxt1
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                WriteT2("4.1 梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
                .InsertLineString("", False)



                WriteT3("4.1.1.荷载的计算：", False)

                ' Beam self-weight: three factors and their product d, printed in kN/m.
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, d)
                .InsertString("4.1.1.1钢筋混凝土梁自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                WriteZWL_U_D("g&m1& = (G&2k&+G&3k&)×D× L&a&= " + Format(a, "###0.000") + "×" + Format(b, "###0.000") + "×" _
                    + Format(c, "###0.000") + "=" + Format(d, "###0.000") + "kN/m", True, False)
                .InsertLineString("", False)


                ' Formwork line load: a is G1k, b is La, c is D and e is B, with e used in the sum
                ' and again as the divisor; 0.500, 1.000, 0.800 and 0.300 give 0.5×1×(1.6+0.3)/0.3
                ' = 3.167.
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, e)
                Input(nFileNum, d)
                .InsertString("4.1.1.2模板的自重线荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                WriteZWL_U_D("g&m2& = G&1k&×L&a&×(2D+B)/B= " + Format(a, "###0.000") + "×" + Format(b, "###0.000") + "×(2×" _
                    + Format(c, "###0.000") + "+" + Format(e, "###0.000") + ")/" + Format(e, "###0.000") + "=" + Format(d, "###0.000") + "kN/m", True, False)
                .InsertLineString("4.1.1.3可变荷载", False)
                ' Five values: a and b are summed, c and e multiply the sum, and d is the stored
                ' result.
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)
                Input(nFileNum, e)
                Input(nFileNum, d)
                WriteSpace(12, False)
                WriteZW_U_D("P&1&=(Q&1k&+Q&3k1&+Q&4k&)×B×L&a&", False, False)
                WriteZWL_U_D(" = (" + Format(a, "###0.000") + "+" + Format(b, "###0.000") + ")×" + Format(c, "###0.000") + "×" + Format(e, "###0.000") + "=" _
                + Format(d, "###0.000") + "kN", True, False)

                ' The two dead line loads, each multiplied by fDeadL_XiShu, and their stored
                ' design total c.
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, c)

                WriteSpace(12, False)
                WriteZW_U_D("q&m& = γ&G&q&1&+γ&G&q&2& = ", False, False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(a, "###0.000") + "+", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(b, "###0.000") + "=", False)
                .InsertString(Format(c, "###0.000") + "kN/m", False)
                .InsertLineString("", False)

                ' The point load and its design value, with fLiveL_XiShu as the factor.
                Input(nFileNum, a)
                Input(nFileNum, b)
                WriteSpace(12, False)
                WriteZW_U_D("P&m& = γ&Q&P&1& = ", False, False)
                .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(a, "###0.000") + "=", False)
                .InsertString(Format(b, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' strNo is set before each helper because the helpers number their headings from
                ' it.
                strNo = "4.1"
                ' The helper keeps reading the same file right after the values above; passing 2
                ' selects the CBEAM image set.
                WriteWood_DuoKua_SH(2, nFileNum, strWork, strPath)

                SetBlackBold(False)
                WriteT2("4.2 梁底顶托梁计算", False)
                strNo = "4.2"
                ' strNo is switched to "4.2" so the top-support beam headings do not reuse the
                ' "4.1" numbers.
                WriteTuoL_DuoKua_SH(1, nFileNum, strWork, strPath)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(False)
                .InsertString("  本例直接支撑模板的木方垂直梁截面，木方下部由平行梁截面的钢管支撑，支撑钢管间距为纵向支架间距。木方承受模板面板传来的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)


                WriteWood_SanKua_SH(1, nFileNum, strWork, strPath)

            End If

        End With


    End Sub

    ''' <summary>
    ''' Prints diagrams, support forces, and the bending, shear and deflection checks for a timber
    ''' member. nMM_WMF 1 selects the *_LBEAM.WMF images and any other value the *_CBEAM.WMF images;
    ''' strWork is joined to the file name with no separator, so it must already end with one.
    ''' </summary>
    Private Sub WriteWood_DuoKua_SH(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, _
    ByVal strWork As String, ByVal strPath As String)
        Dim b As Single, a As Single, c As Single, d As Single, e As Single
        Dim nI As Integer, nJ As Integer, nSign As Integer
        With frmTestMyControl.MyRechTxt1
            WriteT2(strNo + ".2.计算简图及内力图：", False)
            WriteSpace(16, False)
            If nMM_WMF = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork + "CA_LBEAM.WMF", 100.0, 100.0, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork + "CA_CBEAM.WMF", 100.0, 100.0, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("木方计算简图", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            If nMM_WMF = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork + "MM_LBEAM.WMF", 100.0, 100.0, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork + "MM_CBEAM.WMF", 100.0, 100.0, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("木方弯矩图(kN.m)", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            If nMM_WMF = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork + "QQ_LBEAM.WMF", 100.0, 100.0, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork + "QQ_CBEAM.WMF", 100.0, 100.0, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("木方剪力图(kN)", False)
            .InsertLineString("", False)

            WriteT2(strNo + ".3.强度验算", False)
            WriteT3(strNo + ".3.1.经过计算得到从左到右各支座力分别为", False)
            nSign = 0
            ' A count comes first, then that many support forces, labelled N1 to Nn from the loop
            ' index; a count of zero prints no forces.
            Input(nFileNum, nI)
            For nJ = 1 To nI
                Input(nFileNum, a)
                WriteSpace(16, False)
                .InsertString("N", False)
                WriteDownNote(Format(nJ, "###0"), False)
                .InsertString("=" + Format(a, "###0.000") + "kN", False)
                .InsertLineString("", False)
                If a < 0 Then nSign = 1
            Next
            .InsertLineString("", False)
            ' Three values are read; only the first two, the maximum moment and the maximum
            ' support force, are printed.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            .InsertString("最大弯矩 M= ", False)
            .InsertString(Format(a, "###0.000") + "kN.m", False)
            .InsertLineString("", False)
            .InsertString("最大支座力 F= ", False)
            .InsertString(Format(b, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("本例中，木方的截面力学参数为", False)
            .InsertLineString("", False)
            ' WritePlateSect reads from the same file, so every read after it depends on how many
            ' values it takes.
            WritePlateSect(nFileNum)

            WriteT3(strNo + ".3.2.验算结论", False)

            .InsertLineString("(1)木方抗弯强度计算", False)
            ' Reads moment, section modulus, stress and allowable stress; ×10^6 turns kN.m into
            ' N.mm, e.g. 0.500×10^6/83333.3 = 6.00 N/mm², but the stress shown is the value from
            ' the file.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, e)
            Input(nFileNum, c)
            .InsertString("抗弯计算强度 f = M/W ", False)
            .InsertString("=" + Format(a, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(b, "###0.0"), False)
            .InsertString("=" + Format(e, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' A flag of 1 means the check passed; any other value prints the failure text and
            ' clears gblnOpt. The shear and deflection checks follow the same rule.
            Input(nFileNum, nI)
            If nI = 1 Then
                WriteW("木方的抗弯计算强度小于" + Format(c, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("木方的抗弯计算强度大于" + Format(c, "###0.0") + "N/mm#2#,不满足要求!建议增加木方根数或减小立杆纵距！", False, True, True)

                ' gblnOpt is only ever cleared here, never set back to True, so one failure stays
                ' recorded for the caller.
                gblnOpt = False
            End If


            SetDefault(False)
            .InsertLineString("(2)木方抗剪计算", False)
            .InsertLineString("", False)
            .InsertString("截面抗剪强度必须满足:", False)
            .InsertLineString("", False)
            WriteSpace(32, False)
            .InsertString("T = 3Q/2bh < [T]", False)
            .InsertLineString("", False)
            ' Shear force, width, height and stress; width and height are printed with "###0", so
            ' 49.6 shows as "50".
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, d)
            .InsertString("截面抗剪强度计算值 T=3×", False)
            .InsertString(Format(a, "###0.000") + "/(2×", False)
            .InsertString(Format(b, "###0") + "×", False)
            .InsertString(Format(c, "###0") + ")=", False)
            .InsertString(Format(d, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The allowable shear stress is printed with two decimals.
            Input(nFileNum, a)
            .InsertString("截面抗剪强度设计值 [T]=", False)
            .InsertString(Format(a, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nI)
            If nI = 1 Then
                WriteW("木方的抗剪强度计算满足要求!", True, True, False)
            Else
                WriteW("木方的抗剪强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
            WriteT2(strNo + ".4.刚度验算", False)
            WriteT3(strNo + ".4.1.计算简图及内力图", False)
            WriteSpace(16, False)
            If nMM_WMF = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork + "CV_LBEAM.WMF", 100.0, 100.0, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork + "CV_CBEAM.WMF", 100.0, 100.0, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("变形计算受力图", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            If nMM_WMF = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork + "VV_LBEAM.WMF", 100.0, 100.0, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork + "VV_CBEAM.WMF", 100.0, 100.0, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("木方变形图(mm)", False)
            .InsertLineString("", False)


            WriteT3(strNo + ".4.2.验算结论", False)
            ' The maximum deflection is printed first; the next value is printed as the numerator
            ' of the "/250" limit, and a pass flag follows it.
            Input(nFileNum, a)
            .InsertString("最大变形 v =", False)
            .InsertString(Format(a, "###0.000") + "mm", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, nI)
            If nI = 1 Then
                WriteW("木方的最大挠度小于" + Format(a, "###0.0") + "/250,满足要求!", True, True, False)
            Else
                WriteW("木方的最大挠度大于" + Format(a, "###0.0") + "/250,不满足要求!建议增加木方根数或减小立杆纵距！", False, True, True)

                gblnOpt = False
            End If

            SetDefault(False)
        End With
    End Sub
End Class
