' Prints the calculation report for the small transverse bar into the rich-text control on
' frmTestMyControl, using only values already computed elsewhere and read here from an open
' sequential file. Two variants exist. In CalSmallPole2 the small bar lies above the big bar and
' carries a uniform load. In CalSmallPole1 the big bar lies on top and applies concentrated
' reactions. Both read fields strictly in the order the file was written, so every Input call must
' stay in step with the writer. Both insert formula bitmaps from a BMP folder under strPath, and
' both clear the shared flag gblnOpt when a strength or deflection check fails.
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList.Nodes
Imports TableLayout
Imports System.Drawing.Printing
Partial Public Class Jsj_KouJian
    Inherits ClsBK

    ''' <summary>
    ''' Writes the uniform-load case: load derivation, simply supported bending stress, then
    ''' mid-span deflection. No arithmetic happens here. Every shown result, such as the sng2 after
    ''' "=", comes from the file, so the printed formula and the printed result only agree if the
    ''' file's producer used the same formula.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strS As String = ""
        ' Consumes the record's leading text field so the numeric reads that follow line up with
        ' the file layout.
        Input(nFileNum, strS)
        Dim nCol1 As Integer
        ' nCol1 is printed only as nCol1 + 1, the divisor that shares plank and live load out. For
        ' example, nCol1 = 2 prints "/3".
        Input(nFileNum, nCol1)

        ' Every text call below appends to the same control in sequence, so the report's visual
        ' order is exactly the order of these statements.
        With frmTestMyControl.MyRechTxt1

            .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("小横杆在大横杆的上面。", False)
            .InsertLineString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)

            Dim sng2 As Single
            ' Self-weight per metre, printed with mask "###0.000". The trailing zero placeholder
            ' keeps a leading zero, so 0.038 prints "0.038", not ".038".
            Input(nFileNum, sng2)

            .InsertString("小横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN/m", False)

            Dim sngP, sngB As Single
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            ' sng2 is reused for each line's result. It is overwritten before every print, so no
            ' earlier value carries over.
            Input(nFileNum, sng2)

            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(sngP, "###0.000") & "×", False)
            .InsertString(Format(sngB, "###0.000") & "/", False)
            .InsertString(Format(nCol1 + 1, "###0"), False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN/m", False)

            ' The live-load line reads the same three-field pattern as the plank line: rate,
            ' spacing, result.
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Input(nFileNum, sng2)

            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(sngP, "###0.000") & "×", False)
            .InsertString(Format(sngB, "###0.000") & "/", False)
            .InsertString(Format(nCol1 + 1, "###0"), False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN/m", False)

            ' Four fields: dead component, plank component, live component and the factored total.
            ' The first two are both multiplied by gfDeadL_XiShu in the printed formula, and the
            ' third by gfLiveL_XiShu.
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Dim sngQ As Single
            Input(nFileNum, sngQ)
            Input(nFileNum, sng2)

            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(sngP, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(sngB, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(sngQ, "###0.000"), False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN/m", False)

            WriteSpace(16, False)
            ' The image path is built by plain concatenation, so strPath must already end with a
            ' directory separator or the file name will be joined onto the folder name.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            ' SetDefault is called after each inserted image, before any more text is written.
            SetDefault(False)
            WriteSpace(24, False)

            .InsertLineString("小横杆计算简图", False)
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Moment line: load, span and result. With load 1.200 and span 1.050, the line prints
            ' "M=1.200×1.050", then the note "2", then "/8".
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Input(nFileNum, sng2)

            .InsertString("    M=" & Format(sngP, "###0.000") & "×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN.m", False)

            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Input(nFileNum, sng2)
            ' Codes 0, 2 and 3 show the stress formula with the gfImp_XiShu factor in front. Any
            ' other value of nMark_GuiFan prints the formula without it. Only the displayed
            ' expression changes; the stress value is still read from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(sngP, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(sngP, "###0.000") & "×10#6#", False, False)
            End If

            ' sngB here is the section quantity divided into the moment, shown with one decimal.
            ' The next line's result is shown with three.
            .InsertString("/" & Format(sngB, "###0.0"), False)
            .InsertString("=" & Format(sng2, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Dim iResult As Integer
            ' A flag of 1 means the check passed. Any other value, including 0 or an unexpected
            ' number, is treated as a failure.
            Input(nFileNum, iResult)
            If iResult = 1 Then
                WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                ' Only ever set to False here, never reset to True, so one failing check stays
                ' recorded for the rest of the run.
                gblnOpt = False
            End If

            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Deflection load is the unfactored sum of the three standard loads, unlike the
            ' factored q printed earlier.
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Input(nFileNum, sngQ)
            Input(nFileNum, sng2)

            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" & Format(sngP, "###0.000") & "+", False)
            .InsertString(Format(sngB, "###0.000") & "+", False)
            .InsertString(Format(sngQ, "###0.000"), False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "kN/m", False)

            ' Five fields: load, span, modulus, section value and deflection. The span is printed
            ' with the note "4" and the modulus with "10" followed by the note "5", so the file
            ' must hold the modulus in the unit matching that scale.
            Input(nFileNum, sngP)
            Input(nFileNum, sngB)
            Input(nFileNum, sngQ)
            Dim sng3 As Single
            Input(nFileNum, sng3)
            Input(nFileNum, sng2)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)

            .InsertString("    V=5.0×", False)
            .InsertString(Format(sngP, "###0.000") & "×", False)
            .InsertString(Format(sngB, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(sngQ, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(sng3, "###0.0") & ")", False)
            .InsertLineString("=" & Format(sng2, "###0.000") & "mm", False)

            ' sngP now holds the span. It appears in the pass or fail text as the numerator of
            ' "/150".
            Input(nFileNum, sngP)
            Input(nFileNum, iResult)


            ' As with strength, only a flag of 1 counts as a pass.
            If iResult = 1 Then
                WriteW("小横杆的最大挠度小于" & Format(sngP, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & Format(sngP, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
        End With
    End Sub


    ''' <summary>
    ''' Writes the concentrated-load case, where the big bar sits on top of the small bar. nCol1
    ''' selects the load arrangement and the matching images and formulas; only 1, 2 and 3 have
    ''' arrangements. For any other non-zero value every field is still read, but no
    ''' arrangement-specific image or formula fragment is printed.
    ''' </summary>
    Private Sub CalSmallPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strS As String = ""
        ' Consumes the leading text field so the reads below line up with the file layout.
        Input(nFileNum, strS)
        Dim nCol1 As Integer
        Input(nFileNum, nCol1)
        With frmTestMyControl.MyRechTxt1

            ' When nCol1 is 0 the report says no calculation is needed and reads nothing further,
            ' so the file writer must also stop writing fields for this section in that case.
            If nCol1 = 0 Then
                .InsertLineString("小横杆按照简支梁进行强度和挠度计算，", False)
                .InsertLineString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)
            Else
                .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
                .InsertLineString("大横杆在小横杆的上面。", False)
                .InsertString("用大横杆支座的最大反力计算值，", False)
                .InsertLineString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)

                WriteT3("1.荷载值计算", False)

                ' The first load line gives a force in kN, not kN/m: rate × length, read as three
                ' fields.
                Dim sngP, sngB, sngQ, sng1 As Single
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sng1)

                .InsertString("大横杆的自重标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(sngP, "###0.000") & "×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "kN", False)

                ' The plank and live lines each read four fields and print rate × spacing × length
                ' / (nCol1 + 1). With nCol1 = 3 the divisor printed is 4.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng1)

                .InsertString("脚手板的荷载标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("2", False)
                .InsertString("=" & Format(sngP, "###0.000") & "×", False)
                .InsertString(Format(sngB, "###0.000") & "×", False)
                .InsertString(Format(sngQ, "###0.000") & "/", False)
                .InsertString(Format(nCol1 + 1, "###0"), False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "kN", False)

                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng1)

                .InsertString("      活荷载标准值  ", False)
                .InsertString("Q", False)
                .InsertString("=" & Format(sngP, "###0.000") & "×", False)
                .InsertString(Format(sngB, "###0.000") & "×", False)
                .InsertString(Format(sngQ, "###0.000") & "/", False)
                .InsertString(Format(nCol1 + 1, "###0"), False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "kN", False)

                ' The factored concentrated load uses the same factors as the uniform case. Dead
                ' load is applied to the first two components and live load to the third.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Dim sngQ1 As Single
                Input(nFileNum, sngQ1)
                Input(nFileNum, sng1)

                .InsertString("      荷载的计算值  ", False)
                .InsertString("P", False)
                .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(sngP, "###0.000") & "+", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(sngB, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(sngQ1, "###0.000"), False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "kN", False)


                WriteSpace(16, False)
                ' Image suffix "_0" is the load sketch. The nCol1 values 1, 2 and 3 choose the
                ' CAL_7, CAL_2 and CAL_3 families, and the same mapping repeats for "_3" and "_4"
                ' below.
                If nCol1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_0.BMP", 100, 100, True, False)
                ElseIf nCol1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_0.BMP", 100, 100, True, False)
                ElseIf nCol1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_0.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(24, False)

                .InsertLineString("小横杆计算简图", False)
                WriteT3("2.抗弯强度计算", False)
                .InsertLineString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
                .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
                WriteSpace(4, False)
                ' The uniform-moment image is shared with CalSmallPole2. Only the
                ' concentrated-load image depends on nCol1.
                If nCol1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_3.BMP", 100, 100, True, False)
                ElseIf nCol1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_3.BMP", 100, 100, True, False)
                ElseIf nCol1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_3.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                ' The moment is a uniform term plus a concentrated term. For nCol1 = 2, with
                ' self-weight 0.040, span 1.050 and load 2.000, it prints
                ' "M=(factor×0.040)×1.050", the note "2", "/8+2.000×1.050/3".
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng1)

                .InsertString("M=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(sngP, "###0.000") & ")×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                WriteUpNote("2", False)
                .InsertString("/8+" & Format(sngQ, "###0.000") & "×", False)
                ' The concentrated-term divisor shrinks as nCol1 grows: 1 gives /4, 2 gives /3 and
                ' 3 gives /2.
                If nCol1 = 1 Then
                    .InsertString(Format(sngB, "###0.000") & "/4", False)
                ElseIf nCol1 = 2 Then
                    .InsertString(Format(sngB, "###0.000") & "/3", False)
                ElseIf nCol1 = 3 Then
                    .InsertString(Format(sngB, "###0.000") & "/2", False)
                End If

                .InsertLineString("=" & Format(sng1, "###0.000") & "kN.m", False)

                ' Stress block mirrors CalSmallPole2: same nMark_GuiFan branching and same
                ' three-field layout.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sng1)
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(sngP, "###0.000") & "×10#6#", False, False)
                Else
                    WriteZW_U_D("    σ=M/W = " & Format(sngP, "###0.000") & "×10#6#", False, False)
                End If

                .InsertString("/" & Format(sngB, "###0.0"), False)
                .InsertString("=" & Format(sng1, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                Dim iResult As Integer
                ' Only a flag of 1 counts as a pass. Any other value adds the failure text and
                ' clears gblnOpt.
                Input(nFileNum, iResult)
                If iResult = 1 Then
                    WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
                Else
                    WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)


                WriteT3("3.挠度计算", False)
                .InsertLineString("最大挠度考虑为小横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
                .InsertLineString("均布荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                ' Concentrated-deflection images follow the same nCol1 mapping as the moment
                ' images.
                If nCol1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_4.BMP", 100, 100, True, False)
                ElseIf nCol1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_4.BMP", 100, 100, True, False)
                ElseIf nCol1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_4.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                ' The self-weight deflection V1 reads five fields in the same order as
                ' CalSmallPole2's deflection line, but the span is shown with two decimals instead
                ' of one.
                Dim sng3 As Single
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng3)
                Input(nFileNum, sng1)
                .InsertLineString("小横杆自重均布荷载引起的最大挠度", False)
                .InsertString("    V", False)
                WriteDownNote("1", False)
                .InsertString("=5.0×" & Format(sngP, "###0.000") & "×", False)
                .InsertString(Format(sngB, "###0.00"), False)
                WriteUpNote("4", False)
                .InsertString("/(384×" & Format(sngQ, "###0.000") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(sng3, "###0.0") & ")", False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "mm", False)

                ' The standard concentrated load is the unfactored sum of its three parts. It is
                ' used for deflection and printed in kN.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng1)
                .InsertString("集中荷载标准值", False)
                .InsertString(" P", False)
                .InsertString("=" & Format(sngP, "###0.000") & "+", False)
                .InsertString(Format(sngB, "###0.000") & "+", False)
                .InsertString(Format(sngQ, "###0.000"), False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "kN", False)

                ' Five fields for V2: load, span, modulus, section value and result. Their printed
                ' arrangement depends on nCol1.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sngQ)
                Input(nFileNum, sng3)
                Input(nFileNum, sng1)
                .InsertLineString("集中荷载标准值最不利分配引起的最大挠度", False)
                .InsertString("    V", False)
                WriteDownNote("2", False)
                ' nCol1 = 1 prints P·L·L·L/(48·E·I). nCol1 = 2 prints an expression with /9 and
                ' denominator 72. nCol1 = 3 prints 19·P·L with the note "3", over 384·E·I.
                If nCol1 = 1 Then
                    .InsertString("=" & Format(sngP, "###0.000") & "×", False)
                    .InsertString(Format(sngB, "###0.0") & "×", False)
                    .InsertString(Format(sngB, "###0.0") & "×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    .InsertString("/(48×" & Format(sngQ, "###0.00") & "×10", False)
                    WriteUpNote("5", False)
                    .InsertString("×" & Format(sng3, "###0.0") & ")", False)
                ElseIf nCol1 = 2 Then
                    .InsertString("=" & Format(sngP, "###0.000") & "×", False)
                    .InsertString(Format(sngB, "###0.0") & "×(3×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    WriteUpNote("2", False)
                    .InsertString("-4×" & Format(sngB, "###0.0"), False)
                    WriteUpNote("2", False)
                    .InsertString("/9)", False)
                    .InsertString("/(72×" & Format(sngQ, "###0.00") & "×10", False)
                    WriteUpNote("5", False)
                    .InsertString("×" & Format(sng3, "###0.0") & ")", False)
                ElseIf nCol1 = 3 Then
                    .InsertString("=19×" & Format(sngP, "###0.000") & "×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    WriteUpNote("3", False)
                    .InsertString("/(384×" & Format(sngQ, "###0.00") & "×10", False)
                    WriteUpNote("5", False)
                    .InsertString("×" & Format(sng3, "###0.0") & ")", False)
                End If
                .InsertLineString("=" & Format(sng1, "###0.000") & "mm", False)

                ' Three fields are read, but only the total in sng1 is printed, as V = V1 + V2.
                Input(nFileNum, sngP)
                Input(nFileNum, sngB)
                Input(nFileNum, sng1)
                .InsertLineString("最大挠度和", False)
                .InsertString("    V=V", False)
                WriteDownNote("1", False)
                .InsertString("+V", False)
                WriteDownNote("2", False)
                .InsertLineString("=" & Format(sng1, "###0.000") & "mm", False)

                ' Span for the limit text, then the pass flag. Both must be the last two fields of
                ' this section.
                Input(nFileNum, sngP)
                Input(nFileNum, iResult)


                ' Unlike CalSmallPole2, the pass branch calls SetRed_Color before writing the
                ' success text.
                If iResult = 1 Then
                    SetRed_Color(False)
                    WriteW("小横杆的最大挠度小于" & Format(sngP, "###0.0") & "/150与10mm,满足要求!", True, True, False)
                Else
                    WriteW("小横杆的最大挠度大于" & Format(sngP, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                ' SetDefault runs after the final check, on both the pass and fail branches.
                SetDefault(False)
            End If
        End With
    End Sub


End Class
