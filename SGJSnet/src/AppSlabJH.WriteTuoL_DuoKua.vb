' Writes the multi-span continuous-beam part of a formwork calculation report into the shared
' rich-text control, for one of five member kinds. It takes every number from a sequential file
' that the caller has already opened. WriteTuoL_DuoKua reads the file's fields in a fixed order.
' First come a leading token, a load-style flag and the two loads. After the diagrams come the
' maximum moment, support force and deflection, then a flag that picks the check layout, then the
' check values. The reads must stay in step with whatever wrote the block. Results also go to
' m_fJointX/m_fJointY and to gblnOpt, which any failed check sets to False.
Partial Public Class AppSlabJH
    Inherits ClsBK

    ''' <summary>
    ''' nMark_Txt picks the member: 1 supporting beam, 2 outer stud, 3 inner stud, 4 B column clamp,
    ''' 5 H column clamp. Any other value writes none of the member-specific text or images, but it
    ''' still reads the same fields, so the file position comes out the same. strWork is prepended
    ''' to every diagram file name.
    ''' </summary>
    Private Sub WriteTuoL_DuoKua(ByVal nMark_Txt As Long, _
                      ByVal nFileNum As Integer, ByVal strWork As String, _
                      ByVal strPath As String)
        Dim fLA As Single, PLW As Single, Tmp As Single
        Dim sLA As Single, sLB As Single, sLW As Single
        Dim nResult As Integer, nTemp As Integer, nRightBian As Integer
        Dim strChar As String = ""
        ' Reads the block's first field so that the reads after it line up.
        Input(nFileNum, strChar)
        With mdlPublic.frmTestMyControl.MyRechTxt1

            ' Opening sentence that names the load model used for the chosen member.
            If nMark_Txt = 1 Then                   '托梁
                .InsertString("托梁按照集中与均布荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 2 Then                 '外龙骨
                .InsertString("外龙骨按照集中多跨连续梁计算。", False)
            ElseIf nMark_Txt = 3 Then              '内龙骨
                .InsertString("内龙骨按照均布荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍按照集中荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍按照集中荷载下多跨连续梁计算。", False)
            End If
            .InsertLineString("", False)

            ' nRightBian decides how the concentrated load is reported. sLA is the concentrated
            ' load P in kN and sLB is the uniform load q in kN/m, as the printed units show.
            Input(nFileNum, nRightBian)
            Input(nFileNum, sLA)
            Input(nFileNum, sLB)
            ' A load of 0.001 or less, including zero or a negative value, counts as absent and
            ' prints no sentence. For example, sLA = 0.0005 skips the P text and its blank line.
            If sLA > 0.001 Then
                ' With flag 1 the load is printed as a number; under the ###0.000 mask, 12.3456
                ' shows as 12.346. Any other flag prints text that points to the figure instead.
                ' Marks 3 to 5 write nothing here, but the trailing blank line is still added.
                If nRightBian = 1 Then
                    If nMark_Txt = 1 Then                   '托梁
                        .InsertString("集中荷载取次龙骨的支座力 P= ", False)
                        .InsertString(Format(sLA, "###0.000") & "kN", False)
                    ElseIf nMark_Txt = 2 Then                           '外龙骨
                        .InsertString("集中荷载面板的支座力 P= ", False)
                        .InsertString(Format(sLA, "###0.000") & "kN", False)
                    ElseIf nMark_Txt = 3 Then

                    ElseIf nMark_Txt = 4 Then

                    ElseIf nMark_Txt = 5 Then
                    End If
                Else
                    If nMark_Txt = 1 Then                   '托梁
                        .InsertString("次龙骨的支座力，如图所示。", False)
                    ElseIf nMark_Txt = 2 Then                                       '外龙骨
                        .InsertString("面板的支座力，如图所示。", False)
                    ElseIf nMark_Txt = 3 Then

                    ElseIf nMark_Txt = 4 Then

                    ElseIf nMark_Txt = 5 Then
                    End If
                End If
                .InsertLineString("", False)
            End If

            ' Mark 2 has no uniform-load sentence. Marks 3 to 5 use the same side-pressure
            ' wording.
            If sLB > 0.001 Then
                If nMark_Txt = 1 Then                   '托梁
                    .InsertString("均布荷载取托梁的自重 q= ", False)
                    .InsertString(Format(sLB, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 2 Then                                       '外龙骨

                ElseIf nMark_Txt = 3 Then               '内龙骨
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sLB, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sLB, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sLB, "###0.000") & "kN/m。", False)
                End If
                .InsertLineString("", False)
            End If
            ' Each diagram is indented, inserted from strWork, and then captioned. Marks 1, 2 and
            ' 5 use the LBEAM image set and marks 3 and 4 use the GBEAM set. By their captions,
            ' the prefixes are CA for the calculation diagram, MM for moment, QQ for shear, CV for
            ' the deflection loads and VV for deflection.
            WriteSpace(16, False)
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
            End If

            ' Resets formatting after the image is inserted, then indents and writes the caption:
            ' the member name followed by the diagram title.
            SetDefault(0)
            WriteSpace(28)
            If nMark_Txt = 1 Then               '托梁
                .InsertString("托梁")
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍")
            End If
            .InsertString("计算简图")
            .InsertLineString("", False)

            ' Moment diagram and its caption follow the same image-then-caption pattern.
            WriteSpace(16)
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
            End If
            SetDefault(0)
            WriteSpace(28)
            If nMark_Txt = 1 Then               '托梁
                .InsertString("托梁")
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍")
            End If
            .InsertString("弯矩图(kN.m)")
            .InsertLineString("", False)

            ' Shear diagram and its caption, in the same pattern.
            WriteSpace(16)
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
            End If
            SetDefault(0)
            WriteSpace(28)
            If nMark_Txt = 1 Then               '托梁
                .InsertString("托梁")
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍")
            End If
            .InsertString("剪力图(kN)")
            .InsertLineString("", False)

            ' The deflection diagrams come after a sentence saying deflection uses standard values
            ' of the static load.
            .InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：", False)
            .InsertLineString("", False)
            WriteSpace(16)
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
            End If

            SetDefault(0)
            WriteSpace(28)
            If nMark_Txt = 1 Then
                .InsertString("托梁")
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍")
            End If
            .InsertString("变形计算受力图")
            .InsertLineString("", False)

            WriteSpace(16)
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
            End If

            SetDefault(0)
            WriteSpace(28)
            If nMark_Txt = 1 Then               '托梁
                .InsertString("托梁")
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍")
            End If
            .InsertString("变形图(mm)")
            .InsertLineString("", False)
            ' Second group of results: sLA is the maximum moment M in kN·m, sLB the maximum
            ' support force F in kN and sLW the maximum deflection V in mm. The variables are
            ' reused, so the loads read earlier are overwritten here.
            Input(nFileNum, sLA)
            Input(nFileNum, sLB)
            Input(nFileNum, sLW)
            ' For column clamps, the maximum support force is stored in m_fJointX (mark 4) or
            ' m_fJointY (mark 5) for use elsewhere in the class. Other marks leave both fields
            ' unchanged.
            If nMark_Txt = 4 Then
                m_fJointX = sLB
            ElseIf nMark_Txt = 5 Then
                m_fJointY = sLB
            End If
            .InsertString("经过计算得到最大弯矩 M= ", False)
            .InsertString(Format(sLA, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            .InsertString("经过计算得到最大支座力 F= ", False)
            .InsertString(Format(sLB, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("经过计算得到最大变形 V= ", False)
            .InsertString(Format(sLW, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' The value 100 selects the full layout: bending, shear, and deflection against /250,
            ' with nResult = 1. Any other value gives only bending and deflection against /400,
            ' with nResult = 0. The two layouts read different numbers of fields, so this flag
            ' must match the contents of the block.
            Input(nFileNum, nTemp) 'bLeft
            If nTemp = 100 Then
                nResult = 1
            Else
                nResult = 0
            End If
            ' Section heading for the member's cross-section properties; mark 1 is named 顶托梁 here.
            If nTemp = 100 Then
                .InsertLineString("", False)
                If nMark_Txt = 1 Then
                    .InsertString("顶托梁")
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨")
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨")
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍")
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍")
                End If

                .InsertString("的截面力学参数为", False)
                .InsertLineString("", False)

                ' WritePlateSect is given the same file number, so anything it reads comes between
                ' the layout flag and the bending values.
                WritePlateSect(nFileNum)

                ' strWord names the member in the check headings and verdicts. For mark 1 it is
                ' 顶托梁 rather than the 托梁 used in the captions.
                Dim strWord As String = ""
                If nMark_Txt = 1 Then                 '托梁
                    strWord = "顶托梁"

                ElseIf nMark_Txt = 2 Then
                    strWord = "外龙骨"

                ElseIf nMark_Txt = 3 Then            '内龙骨
                    strWord = "内龙骨"

                ElseIf nMark_Txt = 4 Then
                    strWord = "B柱箍"

                ElseIf nMark_Txt = 5 Then
                    strWord = "H柱箍"
                End If

                WriteT3("(1)" & strWord & "抗弯强度计算")
                .InsertLineString("", False)
                ' Four bending values, in order: moment M in kN·m, section modulus W, the computed
                ' stress f, and the allowed stress. The stress printed is the stored value; it is
                ' not recalculated here.
                Input(nFileNum, sLA)'抗弯剪     sLA M  弯矩
                Input(nFileNum, sLB)'MPa        sLB W  抵抗距
                Input(nFileNum, PLW)'抗弯剪     PLW f  强度
                Input(nFileNum, Tmp)'MPa        Tmp f  允许强度
                ' When Bln is set, the formula shows a γ0 factor whose value is fXisu, placed
                ' before M.
                If Bln = False Then
                    .InsertString("抗弯计算强度 f = M/W = ", False)
                Else
                    WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×", False, False)
                End If
                ' M is multiplied by 10^6 to go from kN·m to N·mm. The line reads, for example,
                ' 1.234×10^6/5000.0=246.80N/mm², because 1,234,000/5,000 = 246.8. WriteUpNote
                ' supplies the exponents 6 and 2.
                .InsertString(Format(sLA, "###0.000") & "×10", False)
                WriteUpNote("6")
                .InsertString("/" & Format(sLB, "###0.0"), False)
                .InsertString("=" & Format(PLW, "###0.00") & "N/mm", False)
                WriteUpNote("2")
                .InsertLineString("", False)

                Input(nFileNum, nTemp)
                ' Flag 1 means pass. Any other value writes the failure wording with the extra
                ' WriteW arguments and clears gblnOpt; nothing in this method sets it back to
                ' True.
                If nTemp = 1 Then
                    WriteW(strWord & "的抗弯计算强度小于" & Format(Tmp, "###0.0") & "N/mm#2#,满足要求!")
                Else
                    WriteW(strWord & "的抗弯计算强度大于" & Format(Tmp, "###0.0") & "N/mm#2#,不满足要求!建议增加" & strWord & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(0)
                WriteT3("(2)" & strWord & "抗剪计算")
                .InsertLineString("", False)
                .InsertString("截面抗剪强度必须满足:", False)
                .InsertLineString("", False)
                WriteSpace(32)

                ' Shear values: force Q, width b and height h, all printed without decimals, then
                ' the stress T. With Q=6000, b=50 and h=100, the line shows
                ' 3×6000/(2×50×100)=1.800N/mm², since 18,000/10,000 = 1.8.
                Input(nFileNum, sLA)
                Input(nFileNum, sLB)
                Input(nFileNum, sLW)
                Input(nFileNum, fLA)
                ' The Bln switch works as in the bending check: it adds γ0 and the fXisu
                ' multiplier to both the rule and the computed line.
                If Bln = False Then
                    .InsertString("T = 3Q/2bh < [T]", False)
                    .InsertLineString("", False)
                    .InsertString("截面抗剪强度计算值 T=3×", False)
                Else
                    WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)
                    .InsertLineString("", False)
                    .InsertString("截面抗剪强度计算值 T=3×" & Format(fXisu, "###0.00") & "×", False)
                End If

                .InsertString(Format(sLA, "###0") & "/(2×", False)
                .InsertString(Format(sLB, "###0") & "×", False)
                .InsertString(Format(sLW, "###0") & ")=", False)
                .InsertString(Format(fLA, "###0.000") & "N/mm", False)
                WriteUpNote("2")
                .InsertLineString("", False)

                ' Allowed shear strength [T], printed with two decimals.
                Input(nFileNum, sLA)
                .InsertString("截面抗剪强度设计值 [T]=", False)
                .InsertString(Format(sLA, "###0.00") & "N/mm", False)
                WriteUpNote("2")

                .InsertLineString("", False)
                ' Shear verdict; it follows the same pass-flag rule and clears gblnOpt on failure.
                Input(nFileNum, nTemp)
                If nTemp = 1 Then
                    WriteW(strWord & "的抗剪强度计算满足要求!")
                Else
                    WriteW(strWord & "的抗剪强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(0)
                WriteT3("(3)" & strWord & "挠度计算 ")
                .InsertLineString("", False)

                ' The maximum deflection v is printed. The next read is the number shown before
                ' /250 in the verdict, followed by its pass flag.
                Input(nFileNum, sLA)
                .InsertString("最大变形 v =", False)
                .InsertString(Format(sLA, "###0.000") & "mm", False)
                .InsertLineString("", False)

                Input(nFileNum, sLA)
                Input(nFileNum, nTemp)


                ' strWarn holds the same member names as strWord and is used only in the
                ' deflection verdict.
                Dim strWarn As String = ""
                If nMark_Txt = 1 Then                 '托梁
                    strWarn = "顶托梁"

                ElseIf nMark_Txt = 2 Then
                    strWarn = "外龙骨"

                ElseIf nMark_Txt = 3 Then            '内龙骨
                    strWarn = "内龙骨"

                ElseIf nMark_Txt = 4 Then
                    strWarn = "B柱箍"

                ElseIf nMark_Txt = 5 Then
                    strWarn = "H柱箍"
                End If

                ' Pass and failure wording for deflection against /250; a failure also clears
                ' gblnOpt.
                If nTemp = 1 Then
                    WriteW(strWarn & "的最大挠度小于" & Format(sLA, "###0.0") & "/250,满足要求!")

                Else
                    WriteW(strWarn & "的最大挠度大于" & Format(sLA, "###0.0") & "/250,不满足要求!建议增加" & strWarn & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(0)
            Else
                ' Layout for any flag other than 100: the same section and bending output, but no
                ' shear check, and the deflection limit shown is /400.
                Dim strWord As String = ""
                If nMark_Txt = 1 Then                 '托梁
                    strWord = "顶托梁"

                ElseIf nMark_Txt = 2 Then
                    strWord = "外龙骨"

                ElseIf nMark_Txt = 3 Then            '内龙骨
                    strWord = "内龙骨"

                ElseIf nMark_Txt = 4 Then
                    strWord = "B柱箍"

                ElseIf nMark_Txt = 5 Then
                    strWord = "H柱箍"
                End If
                .InsertString(strWord & "的截面力学参数为", False)
                .InsertLineString("", False)
                ' The section properties are read from the same file before the bending values, as
                ' in the full layout.
                WritePlateSect(nFileNum)
                WriteT3("(1)" & strWord & "抗弯强度计算")
                .InsertLineString("", False)
                ' Same four bending fields in the same order as in the full layout: M, W, computed
                ' stress, allowed stress.
                Input(nFileNum, sLA)'抗弯剪     sLA M  弯矩
                Input(nFileNum, sLB)'MPa        sLB W  抵抗距
                Input(nFileNum, PLW)'抗弯剪     PLW f  强度
                Input(nFileNum, Tmp)'MPa        Tmp f  允许强度
                If Bln = False Then
                    .InsertString("抗弯计算强度 f = M/W = ", False)
                Else
                    WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×", False, False)
                End If
                .InsertString(Format(sLA, "###0.000") & "×10", False)
                WriteUpNote("6")
                ' nResult comes from the same flag that chose this layout, so here it is 0 and the
                ' formula shows the divisor 1.05. For example, 1.234×10^6/1.05/5000.0 is about
                ' 235.05.
                If nResult = 0 Then
                    .InsertString("/1.05/" & Format(sLB, "###0.0"), False)
                Else
                    .InsertString("/" & Format(sLB, "###0.0"), False)
                End If

                .InsertString("=" & Format(PLW, "###0.00") & "N/mm", False)
                WriteUpNote("2")
                .InsertLineString("", False)

                ' Bending verdict. Unlike the full layout, no blank line is added before the next
                ' heading.
                Input(nFileNum, nTemp)
                If nTemp = 1 Then
                    WriteW(strWord & "的抗弯计算强度小于" & Format(Tmp, "###0.0") & "N/mm#2#,满足要求!")
                Else
                    WriteW(strWord & "的抗弯计算强度大于" & Format(Tmp, "###0.0") & "N/mm#2#,不满足要求!建议增加" & strWord & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(0)

                WriteT3("(2)" & strWord & "挠度计算")
                .InsertLineString("", False)

                ' Three final reads: the deflection v, the number shown before /400, and the pass
                ' flag.
                Input(nFileNum, sLA)
                .InsertString("最大变形 v = ")
                .InsertString(Format(sLA, "###0.000") & "mm", False)
                .InsertLineString("", False)

                Input(nFileNum, sLA)
                Input(nFileNum, nTemp)
                ' Flag 1 prints the pass text. Anything else prints the failure advice and clears
                ' gblnOpt.
                If nTemp = 1 Then
                    WriteW(strWord & "的最大挠度小于" & Format(sLA, "###0.0") & "/400,满足要求!")
                Else
                    WriteW(strWord & "的最大挠度大于" & Format(sLA, "###0.0") & "/400,不满足要求!建议增加" & strWord & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If

                ' Resets formatting so that text written after this section starts in the default
                ' style.
                SetDefault(0)

            End If
        End With
    End Sub
End Class
