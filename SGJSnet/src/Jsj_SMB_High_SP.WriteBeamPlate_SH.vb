' Turns a sequential data file of formwork panel results into a formatted calculation report for
' the panel under a beam, written through the rich-text control on frmTestMyControl. The single
' method reads the first file value as a calculation method and picks one of two report layouts: a
' multi-span layout, or a simply supported/three-span layout. Each layout prints loads, section
' properties, a strength check, a shear check and a deflection check, pulling every number from
' the file in a fixed order. A failed check prints a warning and clears the shared gblnOpt flag.
' Load standards are read from the Data object before any file reads.
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' Reads with Input from file number nFileNum, which must already be open at the start of this
    ''' panel's block, and inserts the results into the report. Every Input takes the next
    ''' comma-delimited value, so the number and order of reads in each branch must match the file
    ''' exactly. One missing or extra read shifts every later value into the wrong variable. strWork
    ''' is prefixed directly to the diagram file names.
    ''' </summary>
    Private Sub WriteBeamPlate_SH(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fLoadAverage As Single
        Dim fLoadDefect As Single
        Dim fLoadPour As Single
        Dim fRebarPlate As Single
        Dim fRebarBeam As Single
        Dim fLoadInner As Single
        Dim iCount_B_PX As Long
        Dim iC_Sd As Long
        Dim fB As Single
        Dim fL As Single
        Dim iWork As Long
        ' fC1 to fC4 and fC_Sd are scratch slots refilled by each group of reads. A value needed
        ' in a later section must first be copied into fX, fB_J, fN1, fN2 or fLoadInner, because
        ' the next group overwrites the slots.
        Dim fC1 As Single
        Dim fC2 As Single
        Dim fC3 As Single
        Dim fC4 As Single
        Dim fC_Sd As Single
        Dim fX As Single
        Dim fN1 As Single
        Dim fN2 As Single
        Dim iCount_NB As Long
        Dim j As Long
        Dim fL_W As Single
        Dim fL_I As Single
        Dim fL_Q As Single
        Dim fG As Single
        Dim fQ As Single
        Dim fB_J As Single

        ' Val returns 0 when the looked-up text does not start with a number, so a missing or
        ' blank entry is printed as 0.000 and does not raise an error.
        fLoadAverage = Val(Data.getdata(Data.FindValue("施工均布荷载标准值2", "")))  '施工均布荷载标准2
        fLoadDefect = Val(Data.getdata(Data.FindValue("倾倒混凝土的荷载标准值", "")))   '倾倒混凝土的荷载
        fLoadPour = Val(Data.getdata(Data.FindValue("振捣混凝土的荷载标准值2", "")))   '振捣混凝土的荷载2
        fRebarPlate = Val(Data.getdata(Data.FindValue("混凝土和钢筋自重2", "")))
        fRebarBeam = Val(Data.getdata(Data.FindValue("钢筋自重", "")))
        ' fL and fB are used only as divisors of fRebarBeam in the permanent-load formula. If
        ' either reads as 0, the Single division gives infinity or NaN in the printed text instead
        ' of throwing.
        fL = Val(Data.getdata(Data.FindValue("梁载面宽度2", ""))) '梁截面宽度
        fB = Val(Data.getdata(Data.FindValue("梁载面高度2", ""))) '梁截面高度
        ' The method code read here decides which branch runs, and so which sequence of later
        ' reads applies.
        Input(nFileNum, iWork) '计算方法
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' Methods 1, 2, 3, 6 and 8 (and any value of 3 or less) take the multi-span layout.
            ' For example, iWork = 5 goes to the simply supported text and iWork = 4 or 7 goes to
            ' the three-span text.
            If iWork <= 3 Or iWork = 6 Or iWork = 8 Then
                WriteZWL("面板直接承受混凝土和模板自重荷载，应按多跨连续梁验算其强度和刚度。", True, False)
                WriteZWL("作用荷载包括梁与模板自重荷载，施工活荷载等。", True, False)
                WriteT2("3.1.荷载的计算：", False)
                WriteT3("3.1.1.永久荷载：", False)
                ' Of these four values only the second, third and fourth are printed. The fourth,
                ' the resulting g m1, is kept in fX for the totals later on.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC4)
                fX = fC4
                WriteZWL_U_D("(1)钢筋、埋件、劲性钢构、混凝土沿单位梁宽自重标准值(kN/m)：", True, False)
                WriteSpace(12, False)
                ' The result shown after the equals sign is the value read from the file. The
                ' expression is printed for the reader but is not recomputed here.
                WriteZWL_U_D("g&m1& = (G&2k&+G&3k&)×D× L&a&= (" & Format(fRebarPlate, "###0.000") & "+" & Format(fRebarBeam / fL / fB, "###0.000") & ")×" & Format(fC2, "###0.000") & "×" & Format(fC3, "###0.000") & "=" & Format(fC4, "###0.000") & "kN/m", True, False)
                ' The fourth value (fC_Sd) is the width B and appears in both the bracket and the
                ' divisor of the printed formula. The fifth, g m2, is kept in fB_J.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC_Sd)
                Input(nFileNum, fC4)
                fB_J = fC4
                WriteZWL_U_D("(2)模板的自重线荷载(kN/m)：", True, False)
                WriteSpace(12, False)
                WriteZWL_U_D("g&m2& = G&1k&×L&a&×(2D+B)/B= " & Format(fC1, "###0.000") & "×" & Format(fC2, "###0.000") & "×(2×" & Format(fC3, "###0.000") & "+" & Format(fC_Sd, "###0.000") & ")/" & Format(fC_Sd, "###0.000") & "=" & Format(fC4, "###0.000") & "kN/m", True, False)
                .InsertLineString("", False)
                WriteZWL_U_D("(3)模板全部永久荷载(kN/m)：", True, False)
                WriteSpace(12, False)
                ' Total permanent load is fX + fB_J, formatted to three decimals. For example, 5.2
                ' + 0.8 prints 6.000 kN/m.
                WriteZWL_U_D("G&mk& = g&m1&+g&m2& = " & Format(fX, "###0.000") & "+" & Format(fB_J, "###0.000") & "=" & Format(fX + fB_J, "###0.000") & "kN/m", True, False)
                .InsertLineString("", False)
                WriteT3("3.1.2.可变荷载", False)
                WriteZWL_U_D("可变荷载为施工荷载标准值与振捣混凝土、倾倒混凝土时产生荷载沿单位梁宽的标准值(kN)：", True, False)
                ' From this group, fN1 keeps the third value, which later divides the stored load
                ' values. The fifth value is kept in fLoadInner and is replaced again in the
                ' combination group.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC_Sd)
                Input(nFileNum, fC4)
                fLoadInner = fC4
                fN1 = fC3
                WriteZW_U_D("活荷载标准值 Q&mk&=(Q&1k&+Q&3k1&+Q&4k&)×L&a&", False, False)
                ' The printed result divides the fifth value by the third. For example, 6 / 2
                ' prints 3.000 kN/m.
                WriteZWL_U_D(" = (" & Format(fLoadAverage, "###0.000") & "+" & Format(fLoadDefect, "###0.000") & "+" & Format(fLoadPour, "###0.000") & ")×" & Format(fC_Sd, "###0.000") & "=" & Format(fC4 / fC3, "###0.000") & "kN/m", True, False)
                WriteT3("3.1.3.荷载组合", False)
                ' fN2 keeps the third value of the combination group. The fifth value replaces
                ' fLoadInner, and this newer value is the one used by the combined totals below.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                fN2 = fC3
                Input(nFileNum, fC_Sd)
                Input(nFileNum, fC4)
                fLoadInner = fC4
                WriteZW_U_D("荷载组合为 Sm=γ&G&(g&m1&+g&m2&)+γ&Q&Q&mk&= ", False, False)
                ' fDeadL_XiShu and fLiveL_XiShu are class-level factors, printed with two
                ' decimals. They are only displayed and are not used in the totals computed here.
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(fC1, "###0.000") & "+" & Format(fC2, "###0.000") & ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(fC_Sd, "###0.000") & "=", False, False)
                ' The combined load is fN2 + fLoadInner / fN1. For example, fN2 = 13.5, fLoadInner
                ' = 14 and fN1 = 2 print 20.500 kN/m.
                WriteZWL_U_D(Format(fN2 + fLoadInner / fN1, "###0.000") & "kN/m", True, False)
                .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                ' A zero flag prints only W and I. Any other value also prints the
                ' width-and-height derivation, which adds two reads (width and height) before W.
                ' The file must agree with the flag.
                Input(nFileNum, iC_Sd) '验算类型
                If iC_Sd = 0 Then
                    Input(nFileNum, fC4) '面板截面抵抗矩
                    ' W is multiplied by 1000 and I (below) by 10000 before printing, followed by
                    ' exponent notes 3 and 4. For example, a stored W of 24 prints 24000.00.
                    WriteZW_U_D("截面抵抗矩 W&m& = " & Format(fC4 * 1000, "###0.00") & "mm", False, False)
                    WriteUpNote("3", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC4) '面板截面惯性矩
                    WriteZW_U_D("截面惯性矩 I&m& = " & Format(fC4 * 10000, "###0.00") & "mm", False, False)
                    WriteUpNote("4", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("本算例中，面板截面力学几何特征值为:", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC1) '面板宽度
                    Input(nFileNum, fC2) '面板截面高度
                    Input(nFileNum, fC4) '面板截面抵抗矩
                    WriteSpace(12, False)
                    WriteZW_U_D("截面抵抗矩 W&m& = b&m&h&m&#2#/6 = " & Format(fC1, "###0.00") & "×", False, False)
                    .InsertString(Format(fC2, "###0.00") & "×", False)
                    .InsertString(Format(fC2, "###0.00"), False)
                    .InsertString("/6 = " & Format(fC4 * 1000, "###0.00") & "mm", False)
                    WriteUpNote("3", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC4) '面板截面惯性矩
                    WriteSpace(12, False)
                    WriteZW_U_D("截面惯性矩 I&m& = b&m&h&m&#3#/12 = " & Format(fC1, "###0.00") & "×", False, False)
                    .InsertString(Format(fC2, "###0.00") & "×", False)
                    .InsertString(Format(fC2, "###0.00") & "×", False)
                    .InsertString(Format(fC2, "###0.00"), False)
                    .InsertString("/12 = " & Format(fC4 * 10000, "###0.00") & "mm", False)
                    WriteUpNote("4", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertLineString("式中：b&m&为板截面宽度，h&m&为板截面高度。", False)
                End If
                WriteT2("3.2.强度验算", False)
                WriteT3("3.2.1.荷载组合值：", False)
                ' The unfactored parts are recovered by dividing the stored totals by 1.35 and
                ' 1.4. For example, fN2 = 13.5 prints 1.35×10.00, and fLoadInner / fN1 = 7 prints
                ' 1.4×5.00.
                WriteZWL_U_D("S&gq&=γ&G&g&m&+γ&Q&q&m&= 1.35×" & Format(fN2 / 1.35, "###0.00") & "+1.4×" & Format(fLoadInner / fN1 / 1.4, "###0.00") & " = " & Format(fN2 + fLoadInner / fN1, "###0.00") & "kN/m", True, False)
                WriteT3("3.2.2.计算简图及内力图", False)
                WriteSpace(16, False)
                ' The diagram path is strWork plus a fixed file name with no separator added, so
                ' strWork must already end with one when it is a folder.
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_CBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(32, False)
                .InsertString("计算简图", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_CBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(32, False)
                .InsertString("弯矩图(kN.m)", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_CBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(32, False)
                .InsertString("剪力图(kN)", False)
                .InsertLineString("", False)
                WriteT3("3.2.3.经过计算得到从左到右各支座力分别为", False)
                iCount_NB = 0
                ' One support reaction is read per support. A count of zero or less skips the
                ' loop, so no reactions are read or printed.
                Input(nFileNum, iCount_B_PX) '支座数
                For j = 1 To iCount_B_PX
                    Input(nFileNum, fC1) '支座力
                    WriteSpace(16, False)
                    .InsertString("N", False) : WriteDownNote(Format(j, "###0"), False)
                    .InsertString("=" & Format(fC1, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    If fC1 < 0 Then
                        iCount_NB = 1
                    End If
                Next j
                Input(nFileNum, fC1) '最大弯矩
                .InsertString("最大弯矩 Mb = ", False)
                .InsertString(Format(fC1, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
                ' This value is not printed. The next read replaces it, so it only moves the file
                ' position forward.
                Input(nFileNum, fC1)
                WriteT3("3.2.4.验算结论", False)
                .InsertString("(1)抗弯强度", False)
                .InsertLineString("", False)
                ' The printed check is f = M×1000×1000/W, which turns kN·m into N·mm. For example,
                ' M = 0.5 and W = 24000 give 20.833, but the f shown is the third value read from
                ' the file.
                Input(nFileNum, fC1) '弯矩得最大值
                Input(nFileNum, fC2) '取W
                Input(nFileNum, fC3) 'f
                WriteZW_U_D("面板抗弯强度计算值 f = M/W&b&= ", False, False)
                .InsertString(Format(fC1, "###0.000") & "×1000×1000/", False)
                .InsertString(Format(fC2, "###0") & "=", False)
                .InsertString(Format(fC3, "###0.000") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("", False)
                .InsertLineString("", False)
                Input(nFileNum, fC4) '抗弯强度设计值[f]
                WriteZW_U_D("面板的抗弯强度设计值 f&b&，取", False, False)
                .InsertString(Format(fC4, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("；", False)
                .InsertLineString("", False)
                ' The stored flag decides the verdict. Exactly 1 prints a pass, and any other
                ' value prints the failure text and clears gblnOpt.
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    WriteW("面板的抗弯强度验算 f < f&b&,满足要求!", True, True, False)
                Else
                    WriteW("面板的抗弯强度验算 f >f&b&,不满足要求!建议增加面板下木方（次龙骨）根数！", False, True, True)
                    ' gblnOpt is only ever set to False in this method and never back to True, so
                    ' one failed check in any section leaves it False.
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                .InsertString("(2)抗剪强度", False)
                .InsertLineString("", False)
                ' T = 3Q/(2bh), with Q scaled from kN to N. For example, Q = 2, b = 1000 and h =
                ' 15 print 3×2000.0/(2×1000.000×15.000). The result shown is the fourth value read
                ' from the file.
                Input(nFileNum, fC1) '剪力的最大值
                Input(nFileNum, fC2) '面板宽度
                Input(nFileNum, fC3) '面板截面高度
                Input(nFileNum, fC4) '抗剪强度计算值T
                WriteZW_U_D("抗剪强度计算值 T=3Q&b&/2l&a&h&b&=3×", False, False)
                .InsertString(Format(fC1 * 1000, "###0.0") & "/(2×", False)
                .InsertString(Format(fC2, "###0.000") & "×", False)
                .InsertString(Format(fC3, "###0.000") & ")=", False)
                .InsertString(Format(fC4, "###0.000") & "N/mm", False) : WriteUpNote("2", False)
                .InsertLineString("", False)
                Input(nFileNum, fC4) '抗剪强度设计值[T]
                WriteZW_U_D("截面抗剪强度设计值 T&b&=", False, False)
                .InsertString(Format(fC4, "###0.00") & "N/mm", False) : WriteUpNote("2", False)
                .InsertLineString("", False)
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    WriteW("面板抗剪强度验算 T < T&b&，满足要求!", True, True, False)
                Else
                    WriteW("面板抗剪强度验算 T > T&b&，不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                WriteT2("3.3.刚度验算", False)
                WriteT3("3.3.1.荷载组合", False)
                ' The stiffness section uses only the unfactored permanent loads kept in fX and
                ' fB_J, with no live load and no factors.
                WriteZWL_U_D("S&g&=G&m&=g&m1&+g&m2& = " & Format(fX, "###0.00") & "+" & Format(fB_J, "###0.00") & " = " & Format(fX + fB_J, "###0.00") & "kN/m", True, False)
                WriteT3("3.3.2.计算简图及内力图", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_CBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(32, False)
                .InsertString("变形计算受力图", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_CBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(32, False)
                .InsertString("变形图(mm)", False)
                .InsertLineString("", False)
                WriteT3("3.3.3.验算结论", False)
                Input(nFileNum, fC1) '最大挠度计算值
                WriteZWL_U_D("面板最大挠度计算值 v&m& = " & Format(fC1, "###0.000") & "mm", True, False)
                ' This value replaces the deflection and is printed as the span in the l/250 limit
                ' text.
                Input(nFileNum, fC1)
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    WriteW("面板的最大挠度小于" & Format(fC1, "###0.0") & "/250,满足要求!", True, True, False)
                Else
                    WriteW("面板的最大挠度大于" & Format(fC1, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            Else
                ' In this branch iWork = 5 selects the simply supported wording. Every other code
                ' that reaches here (4, 7, 9 and above) gets the three-span wording. Both use the
                ' same reads afterwards.
                If iWork = 5 Then
                    .InsertString("面板直接承受混凝土和模板自重荷载，应按简支梁验算其抗弯强度和刚度。", False)
                Else
                    .InsertString("面板直接承受混凝土和模板自重荷载，应按三跨连续梁验算其抗弯强度和刚度。", False)
                End If
                .InsertLineString("", False)
                WriteT2("3.1.荷载的计算：", False)
                WriteT3("3.1.1.永久荷载：", False)
                ' By their places in the printed formula, fC1 is B, fC3 is D and fC_Sd is the
                ' formwork weight G1k. The second value is read but not printed, and fC4 is the
                ' result g m.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC_Sd)
                Input(nFileNum, fC4)
                WriteZW_U_D("　g&m& =  (G&2k&+G&3k&)×D× B + G&1k&×(B+2D) = (" & Format(fRebarPlate, "###0.000") & "+" & Format(fRebarBeam / fL / fB, "###0.000"), False, False)
                .InsertString(")×" & Format(fC3, "###0.000"), False)
                .InsertString("×" & Format(fC1, "###0.000"), False)
                .InsertString("+" & Format(fC_Sd, "###0.000"), False)
                .InsertString("×(" & Format(fC1, "###0.000") & "+2×" & Format(fC3, "###0.000"), False)
                .InsertString(")=" & Format(fC4, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                WriteT3("3.1.2.可变荷载：", False)
                ' fC2 is printed in the Q1k position and fC1 as the width B. The third value is
                ' read but not shown.
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC4)
                WriteZW_U_D("　q&m& =  (Q&1k&+Q&3k1&+Q&4k&)×B = (" & Format(fC2, "###0.000"), False, False)
                .InsertString("+" & Format(fLoadDefect, "###0.000") & "+" & Format(fLoadPour, "###0.000"), False)
                .InsertString(")×" & Format(fC1, "###0.000"), False)
                .InsertString("=" & Format(fC4, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                Input(nFileNum, iC_Sd) '验算类型
                If iC_Sd = 0 Then
                    Input(nFileNum, fC4) '面板截面抵抗矩
                    WriteZW_U_D("截面抵抗矩 W = " & Format(fC4 * 1000, "###0") & "mm", False, False)
                    WriteUpNote("3", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC4) '面板截面惯性矩
                    WriteZW_U_D("截面惯性矩 I = " & Format(fC4 * 10000, "###0") & "mm", False, False)
                    WriteUpNote("4", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("本算例中，面板截面力学几何特征值为:", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC1) '面板宽度
                    Input(nFileNum, fC2) '面板截面高度
                    Input(nFileNum, fC4) '面板截面抵抗矩
                    WriteSpace(12, False)
                    WriteZW_U_D("截面抵抗矩 W = Bh&b&#2#/6 = " & Format(fC1, "###0.0") & "×", False, False)
                    .InsertString(Format(fC2, "###0.0") & "×", False)
                    .InsertString(Format(fC2, "###0.0"), False)
                    .InsertString("/6 = " & Format(fC4 * 1000, "###0") & "mm", False)
                    WriteUpNote("3", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fC4) '面板截面惯性矩
                    WriteSpace(12, False)
                    WriteZW_U_D("截面惯性矩 I = Bh&b&#3#/12 = " & Format(fC1, "###0.0") & "×", False, False)
                    .InsertString(Format(fC2, "###0.0") & "×", False)
                    .InsertString(Format(fC2, "###0.0") & "×", False)
                    .InsertString(Format(fC2, "###0.0"), False)
                    .InsertString("/12 = " & Format(fC4 * 10000, "###0") & "mm", False)
                    WriteUpNote("4", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertLineString("式中：B为板截面宽度，h&b&为板截面高度。", False)
                End If
                WriteT2("3.2.强度验算", False)
                ' Nine values are read in this fixed order before anything is printed. The moment,
                ' shear and deflection coefficients (fL_W, fL_Q, fL_I) and the factors fG and fQ
                ' are then reused by the later subsections.
                Input(nFileNum, fC4) '抗弯强度设计值[f]
                Input(nFileNum, fL_W) '弯矩系数
                Input(nFileNum, fL_Q) '剪力系数
                Input(nFileNum, fL_I) '挠度系数
                Input(nFileNum, fG) 'γG
                Input(nFileNum, fQ) 'γQ
                Input(nFileNum, fC1) 'g&m&
                Input(nFileNum, fC2) 'q&m&
                Input(nFileNum, fC3) 'l&a&
                WriteT3("3.2.1.荷载组合值：", False)
                ' The total is fG×g + fQ×q. For example, 1.35×10 + 1.4×5 gives 20.50, while the
                ' printed multipliers stay 1.35 and 1.4.
                WriteZWL_U_D("S&gq&=γ&G&g&m&+γ&Q&q&m&= 1.35×" & Format(fC1, "###0.00") & "+1.4×" & Format(fC2, "###0.00") & " = " & Format(fG * fC1 + fQ * fC2, "###0.00") & "kN/m", True, False)
                WriteT3("3.2.2.抗弯强度验算", False)
                WriteZWL_U_D("             f = M / W < [f] = f&b&", True, False)
                WriteZWL_U_D("其中 f —— 面板的抗弯强度计算值(N/mm#2#);", True, False)
                WriteZWL_U_D("　　 M —— 面板的最大弯矩(N.mm)；", True, False)
                WriteZWL_U_D("　　 W —— 面板的净截面抵抗矩；", True, False)
                WriteZWL_U_D("   [f] —— 面板的抗弯强度设计值，取 f&b&=" & Format(fC4, "###0.00") & "N/mm#2#;", True, False)
                ' The moment coefficient comes from the file, so the printed M = coefficient·ql²
                ' follows whatever span layout the file was computed for.
                WriteZWL_U_D("            M = " & Format(fL_W, "###0.000") & "ql#2#", True, False)
                WriteZWL_U_D("其中 q —— 荷载设计值(kN/m)，q = S&gq&；", True, False)
                WriteZWL_U_D("   l —— 模板跨度，l = l&a&；", True, False)
                Input(nFileNum, fC4) 'M
                ' Printed as coefficient×(γG·g + γQ·q)×l×l. For example, 0.1×20.5×0.3×0.3 is about
                ' 0.185, but the shown M is the value read just before.
                WriteZW_U_D(" M = " & Format(fL_W, "###0.000") & "×(" & Format(fG, "###0.00") & "×" & Format(fC1, "###0.000") & "+" & Format(fQ, "###0.00"), False, False)
                WriteZWL_U_D("×" & Format(fC2, "###0.000") & ")×" & Format(fC3, "###0.000") & "×" & Format(fC3, "###0.000") & "=" & Format(fC4, "###0.000") & "kN.m", True, False)
                Input(nFileNum, fC1) '弯矩得最大值
                Input(nFileNum, fC2) '取W
                Input(nFileNum, fC3) 'f
                .InsertString("面板抗弯强度计算值 f = M / W = ", False)
                WriteZWL_U_D(Format(fC1, "###0.000") & "×1000×1000/" & Format(fC2, "###0") & "=" & Format(fC3, "###0.000") & "N/mm#2#", True, False)
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
                Else
                    WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                WriteT3("3.2.3.抗剪强度验算", False)
                WriteSpace(32, False)
                WriteZWL_U_D("T = 3Q/2bh < [T] = T&b&", True, False)
                ' g, q, span and Q are read again for the shear section rather than reused from
                ' the strength reads, so the file holds them twice.
                Input(nFileNum, fC1) 'g&m&
                Input(nFileNum, fC2) 'q&m&
                Input(nFileNum, fC3) 'l&a&
                Input(nFileNum, fC_Sd) 'Q
                WriteZWL_U_D("其中最大剪力按均布荷载下多跨连续梁 ", True, False)
                WriteZW_U_D("  Q=0.6ql=0.6S&gq&l&a&=" & Format(fL_Q, "###0.000") & "×(" & Format(fG, "###0.00") & "×" & Format(fC1, "###0.000") & "+" & Format(fQ, "###0.0"), False, False)
                WriteZWL_U_D("×" & Format(fC2, "###0.000") & ")×" & Format(fC3, "###0.000") & "=" & Format(fC_Sd, "###0.000") & "kN", True, False)
                ' The design value [T] comes first here, before Q, width, height and the computed
                ' T. This is the reverse of the multi-span layout, which reads [T] after T.
                Input(nFileNum, fC4) '抗剪强度设计值[T]
                Input(nFileNum, fC1) '剪力的最大值
                Input(nFileNum, fC2) '面板宽度
                Input(nFileNum, fC3) '面板截面高度
                Input(nFileNum, fC_Sd) '抗剪强度计算值T
                WriteZW_U_D("　　抗剪强度计算值 T=3Q/(2Bh&b&) = 3×" & Format(fC1 * 1000, "###0.0") & "/(2×" & Format(fC2, "###0.000") & "×", False, False)
                WriteZWL_U_D(Format(fC3, "###0.000") & ")=" & Format(fC_Sd, "###0.000") & "N/mm#2#", True, False)
                WriteZWL_U_D("　　抗剪强度设计值 [T]= T&b& =" & Format(fC4, "###0.00") & "N/mm#2#", True, False)
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
                Else
                    WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                WriteT2("3.3.刚度验算", False)
                WriteZWL_U_D("按三跨连续梁，最大挠度计算式为：", True, False)
                WriteZWL_U_D("             v = 0.677ql#4#/100EI < [v]", True, False)
                WriteZWL_U_D("式中：q――永久荷载标准值，q=g&m&", True, False)
                WriteZWL_U_D("   l――模板跨度，l=l&a&", True, False)
                WriteZWL_U_D("   [v]――允许挠度，取[v] = l / 250", True, False)
                WriteZWL_U_D("   E――模板弹性模量，取E＝E&b&", True, False)
                Input(nFileNum, fC1)
                Input(nFileNum, fC2)
                Input(nFileNum, fC3)
                Input(nFileNum, fC_Sd)
                Input(nFileNum, fC4)
                WriteZWL_U_D("面板最大挠度计算值 ", True, False)
                WriteZW_U_D(" v = 0.677g&m&l&a&#4#/100E&b&I = " & Format(fL_I, "###0.000"), False, False)
                .InsertString("×" & Format(fC1, "###0.000"), False)
                .InsertString("×" & Format(fC2, "###0"), False) : WriteUpNote("4", False)
                .InsertString("/(100×" & Format(fC3, "###0"), False)
                .InsertString("×" & Format(fC_Sd, "###0"), False)
                .InsertString(")=" & Format(fC4, "###0.000") & "mm", False)
                .InsertLineString("", False)
                Input(nFileNum, fC1)
                Input(nFileNum, iCount_NB) '验算类型
                If iCount_NB = 1 Then
                    ' The limit is span/250. For example, a span of 300 prints 300.0/250=1.20mm.
                    WriteW("面板的最大挠度小于" & Format(fC1, "###0.0") & "/250=" & Format(fC1 / 250, "###0.00") & "mm,满足要求!", True, True, False)
                Else
                    WriteW("面板的最大挠度大于" & Format(fC1, "###0.0") & "/250=" & Format(fC1 / 250, "###0.00") & "mm,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub


End Class
