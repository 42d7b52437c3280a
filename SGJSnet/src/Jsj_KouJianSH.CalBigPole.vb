' Both routines turn a sequential data file of precomputed values into a calculation report for
' the member the text calls 大横杆. The report checks that member as a three-span continuous beam for
' bending strength and deflection. Each routine reads fields from the open file number with Input
' in a fixed order. It writes formula text with those numbers into frmTestMyControl.MyRechTxt1 and
' inserts formula bitmaps from the BMP folder under strPath. No arithmetic happens here: every
' result and every pass/fail flag comes from the file, so the read order must match the file's
' field order exactly. A failed check writes a warning and clears the shared gblnOpt flag, and the
' allowable stress shown comes from fSteelT_Strength, not from the file.
Imports TXTextControl
Imports TxTextControl.Forms
Imports System.Drawing.Printing
Imports UniteText.Core.Word
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports System
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit

Partial Public Class Jsj_KouJianSH
    Inherits ClsBK

    ''' <summary>
    ''' Writes the variant where the text says the transverse bars sit on this member and reach it
    ''' as point loads. mBLx_Num selects the case: 0 writes a short note and stops, while 1 to 3
    ''' select the diagram images, formula images and coefficients. In the nonzero case 44 fields
    ''' are consumed in total, and if the file holds a different sequence every later value lands in
    ''' the wrong place.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim a0 As Single
        Dim lJianju As Single
        Dim LGapLen As Single
        Dim fTotal As Single
        Dim fCal_5 As Single
        Dim mBLx_Num As Integer
        Dim nJudge As Integer
        ' a0, lJianju, LGapLen, fCal_5 and fTotal are reusable slots that are refilled for each
        ' formula line, so their names do not describe what they hold in a given block. For
        ' example, LGapLen is the third factor in the load lines but the point load term in the
        ' moment line.
        Dim ntmp As String = ""

        ' The first field is read into ntmp and then discarded. It must still be consumed so that
        ' mBLx_Num is taken from the second field.
        Input(nFileNum, ntmp)
        Input(nFileNum, mBLx_Num)
        With frmTestMyControl.MyRechTxt1
            ' With mBLx_Num = 0 only the two leading fields are read, so the file position after
            ' this call depends on mBLx_Num.
            If mBLx_Num = 0 Then
                .InsertString("大横杆按照" & "三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("但没有小横杆直接作用在大横杆的上面，无需计算。", False)
            Else
                .InsertString("大横杆按照" & "三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("小横杆在大横杆的上面。", False)
                .InsertString("用小横杆支座的最大反力计算值，", False)
                .InsertLineString("在最不利荷载布置下计算大横杆的最大弯矩和变形。", False)
                ' Each of the four load lines below reads its operands and then its already
                ' computed result. The printed result is whatever the file holds and is not
                ' recomputed from the operands.
                WriteT3("1.荷载值计算", False)
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, fCal_5)
                .InsertString("小横杆的自重标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(a0, "###0.000") & "×", False)
                .InsertString(Format(lJianju, "###0.000"), False)
                .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN", False)
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                .InsertString("脚手板的荷载标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("2", False)
                .InsertString("=" & Format(a0, "###0.000") & "×", False)
                .InsertString(Format(lJianju, "###0.000") & "×", False)
                .InsertString(Format(LGapLen, "###0.000") & "/", False)
                ' The printed divisor is mBLx_Num + 1, so mBLx_Num = 2 prints "/3". The "###0"
                ' format drops decimals, while "###0.000" pads to three places, so 2 prints as
                ' "2.000".
                .InsertString(Format(mBLx_Num + 1, "###0"), False)
                .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN", False)
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                .InsertString("      活荷载标准值  ", False)
                .InsertString("Q", False)
                .InsertString("=" & Format(a0, "###0.000") & "×", False)
                .InsertString(Format(lJianju, "###0.000") & "×", False)
                .InsertString(Format(LGapLen, "###0.000") & "/", False)
                .InsertString(Format(mBLx_Num + 1, "###0"), False)
                .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN", False)
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                .InsertString("      荷载的计算值  ", False)
                .InsertString("P", False)
                ' The factors 1.2, 1.2 and 1.4 and the closing "/2" are fixed text. The value
                ' after "=" is simply the fourth field read above.
                .InsertString("=(1.2×" & Format(a0, "###0.000") & "+", False)
                .InsertString("1.2×" & Format(lJianju, "###0.000") & "+", False)
                .InsertString("1.4×" & Format(LGapLen, "###0.000"), False)
                .InsertLineString(")/2=" & Format(fCal_5, "###0.000") & "kN", False)

                ' WriteSpace comes before every image with a fixed count: 16 here, 4 in the
                ' deflection section and 24 before the caption.
                WriteSpace(16, False)
                ' Images are chosen by mBLx_Num: 1 uses the CAL_7_* files, while 2 and 3 use
                ' CAL_2_* files. For any other nonzero value no image is inserted at this point
                ' and the text continues.
                If mBLx_Num = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP", 100, 100, True, False)
                End If
                ' In both routines, every image insert is followed by SetDefault before more text
                ' is written.
                SetDefault(False)
                WriteSpace(24, False)
                .InsertLineString("大横杆计算简图", False)

                WriteT3("2.抗弯强度计算", False)
                .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
                .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_1.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
                WriteSpace(16, False)
                If mBLx_Num = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                ' The moment line shows a fixed 0.08 term for the uniform self weight plus a point
                ' load term. The point load coefficient depends on mBLx_Num: 0.175 for 1, 0.267
                ' for 2 and 0.417 for 3.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                .InsertString("    M=0.08×(1.2×" & Format(a0, "###0.000") & ")×", False)
                .InsertString(Format(lJianju, "###0.000"), False)
                WriteUpNote("2", False)
                If mBLx_Num = 1 Then
                    .InsertString("+0.175×" & Format(LGapLen, "###0.000") & "×", False)
                ElseIf mBLx_Num = 2 Then
                    .InsertString("+0.267×" & Format(LGapLen, "###0.000") & "×", False)
                ElseIf mBLx_Num = 3 Then
                    .InsertString("+0.417×" & Format(LGapLen, "###0.000") & "×", False)
                End If
                .InsertString(Format(lJianju, "###0.000"), False)
                .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN.m", False)

                ' The stress line prints a0, then "×10" followed by the note mark "6", divided by
                ' lJianju. lJianju is shown to one decimal, so 12.34 prints as 12.3.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, fCal_5)
                .InsertString("σ=" & Format(a0, "###0.000") & "×10", False)
                WriteUpNote("6", False)
                .InsertString("/" & Format(lJianju, "###0.0"), False)
                .InsertString("=" & Format(fCal_5, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' The nJudge value from the file decides the message. A value of 1 means pass, and
                ' any other value, including 0, takes the failure branch.
                Input(nFileNum, nJudge)
                If nJudge = 1 Then
                    WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
                Else
                    WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                    ' gblnOpt is only ever cleared in these routines and never set back to True.
                    ' One failed check therefore leaves it False for everything that follows here.
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                SetDefault(False)
                WriteT3("3.挠度计算", False)
                .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
                .InsertLineString("均布荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                If mBLx_Num = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP", 100, 100, True, False)
                ElseIf mBLx_Num = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                ' Five fields are read here. The first four appear as operands of V1, and the
                ' fifth, fTotal, is its printed result.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                Input(nFileNum, fTotal)
                .InsertLineString("大横杆自重均布荷载引起的最大挠度", False)
                .InsertString("    V", False)
                WriteDownNote("1", False)
                .InsertString("=0.677×" & Format(a0, "###0.000") & "×", False)
                ' The span is shown to two decimals here ("###0.00"), so 1.5 prints "1.50". The
                ' surrounding operands use three decimals.
                .InsertString(Format(lJianju, "###0.00"), False)
                WriteUpNote("4", False)
                .InsertString("/(100×" & Format(LGapLen, "###0.000") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(fCal_5, "###0.000") & ")", False)
                .InsertLineString("=" & Format(fTotal, "###0.000") & "mm", False)

                ' fTotal is reused here for the point load result, so the V1 value written just
                ' above is no longer held.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fTotal)
                .InsertString("集中荷载标准值", False)
                .InsertString(" P", False)
                .InsertString("=(" & Format(a0, "###0.000") & "+", False)
                .InsertString(Format(lJianju, "###0.000") & "+", False)
                .InsertString(Format(LGapLen, "###0.000"), False)
                .InsertLineString(")/2=" & Format(fTotal, "###0.000") & "kN", False)

                ' V2 follows the same pattern as V1: four operands, then the result in fTotal.
                ' Only the leading coefficient changes with mBLx_Num.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, LGapLen)
                Input(nFileNum, fCal_5)
                Input(nFileNum, fTotal)
                .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
                .InsertLineString("", False)
                .InsertString("    V", False)
                WriteDownNote("2", False)
                ' The deflection coefficient depends on the case: 1.146, 1.883 and 3.029 for
                ' mBLx_Num 1, 2 and 3.
                If mBLx_Num = 1 Then
                    .InsertString("=1.146×" & Format(a0, "###0.000") & "×", False)
                ElseIf mBLx_Num = 2 Then
                    .InsertString("=1.883×" & Format(a0, "###0.000") & "×", False)
                ElseIf mBLx_Num = 3 Then
                    .InsertString("=3.029×" & Format(a0, "###0.000") & "×", False)
                End If
                .InsertString(Format(lJianju, "###0.00"), False)
                WriteUpNote("3", False)
                .InsertString("/(100×" & Format(LGapLen, "###0.000") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(fCal_5, "###0.000") & ")", False)
                .InsertLineString("=" & Format(fTotal, "###0.000") & "mm", False)

                ' a0 and lJianju are read only to advance past their fields. Only fTotal, the
                ' summed deflection, is printed.
                Input(nFileNum, a0)
                Input(nFileNum, lJianju)
                Input(nFileNum, fTotal)
                .InsertLineString("最大挠度和", False)
                .InsertString("    V=V", False)
                WriteDownNote("1", False)
                .InsertString("+V", False)
                WriteDownNote("2", False)
                .InsertLineString("=" & Format(fTotal, "###0.000") & "mm", False)
                ' Here a0 is the span printed before "/150" in the limit message. nJudge follows
                ' the same rule as the strength check: 1 means pass.
                Input(nFileNum, a0)
                Input(nFileNum, nJudge)
                If nJudge = 1 Then
                    WriteW("大横杆的最大挠度小于" & Format(a0, "###0.0") & "/150与10mm,满足要求!", True, True, False)
                Else
                    WriteW("大横杆的最大挠度大于" & Format(a0, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Writes the variant where the text says this member rests on the transverse bars and carries
    ''' boards and live load as uniform load. Unlike CalBigPole2, it always writes the full report,
    ''' and mBLx_Num only appears as the "/(n+1)" divisor. It uses the fixed CAL_1_* images and
    ''' consumes 38 fields in total.
    ''' </summary>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim a0 As Single
        Dim lJianju As Single
        Dim LGapLen As Single
        Dim fCal_0 As Single
        Dim fCal_5 As Single
        Dim fDjz_Qz As Single
        Dim mBLx_Num As Integer
        Dim nJudge As Integer
        Dim ntmp As String = ""

        ' The same two leading fields as in CalBigPole2 are read here: a discarded field, then the
        ' count.
        Input(nFileNum, ntmp)
        Input(nFileNum, mBLx_Num)
        With frmTestMyControl.MyRechTxt1
            .InsertString("大横杆按照" & "三跨连续梁进行强度和挠度计算，", False)
            .InsertLineString("大横杆在小横杆的上面。", False)
            .InsertLineString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)

            ' Self weight is read as a single result, with no operands shown.
            Input(nFileNum, fCal_5)
            .InsertString("大横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN/m", False)
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, fCal_5)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(a0, "###0.000") & "×", False)
            .InsertString(Format(lJianju, "###0.000") & "/", False)
            .InsertString(Format(mBLx_Num + 1, "###0"), False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN/m", False)
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, fCal_5)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(a0, "###0.000") & "×", False)
            .InsertString(Format(lJianju, "###0.000") & "/", False)
            .InsertString(Format(mBLx_Num + 1, "###0"), False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN/m", False)

            ' These five fields feed two lines. a0, lJianju and fCal_5 form the factored static
            ' load, then LGapLen and fDjz_Qz form the factored live load. Keep the reads in this
            ' order.
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, LGapLen)
            Input(nFileNum, fCal_5)
            Input(nFileNum, fDjz_Qz)
            .InsertString("    静荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString("=1.2×" & Format(a0, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(lJianju, "###0.000"), False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN/m", False)

            .InsertString("    活荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString("=1.4×" & Format(LGapLen, "###0.000"), False)
            .InsertLineString("=" & Format(fDjz_Qz, "###0.000") & "kN/m", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_0.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(支座最大弯矩)", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            .InsertLineString("跨中最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("跨中最大弯矩为", False)

            ' The span moment M1 applies coefficients 0.08 and 0.101 to the two loads, times the
            ' span with the note mark "2". The support moment M2 below uses 0.10 and 0.117 with a
            ' leading minus sign.
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, LGapLen)
            Input(nFileNum, fCal_5)
            .InsertString("    M", False)
            WriteDownNote("1", False)
            .InsertString("=(0.08×" & Format(a0, "###0.000") & "+", False)
            .InsertString("0.101×" & Format(lJianju, "###0.000") & ")×", False)
            .InsertString(Format(LGapLen, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN.m", False)

            .InsertLineString("支座最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("支座最大弯矩为", False)
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, LGapLen)
            Input(nFileNum, fCal_5)
            .InsertString("    M", False)
            WriteDownNote("2", False)
            .InsertString("=-(0.10×" & Format(a0, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(lJianju, "###0.000") & ")×", False)
            .InsertString(Format(LGapLen, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN.m", False)
            .InsertLineString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
            ' The stress line takes both the moment and the divisor from the file. Which of M1 or
            ' M2 governs is settled by whatever produced the file, not here.
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, fCal_5)
            .InsertString("    σ=" & Format(a0, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(lJianju, "###0.0"), False)
            .InsertString("=" & Format(fCal_5, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' These lines print the unfactored loads. q1 is a0 plus lJianju, with its result in
            ' fCal_5, and q2 is printed as LGapLen alone.
            Input(nFileNum, a0)
            Input(nFileNum, lJianju)
            Input(nFileNum, LGapLen)
            Input(nFileNum, fCal_5)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(a0, "###0.000") & "+", False)
            .InsertString(Format(lJianju, "###0.000"), False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "kN/m", False)

            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("2", False)
            .InsertLineString("=" & Format(LGapLen, "###0.000") & "kN/m", False)

            ' The read order here is a0, fDjz_Qz, lJianju, LGapLen, fCal_0, fCal_5. It matches the
            ' printed order: the 0.677 term, the 0.990 term, the span, the two bracket factors,
            ' then the result. Swapping two Input lines would misplace values without any error.
            Input(nFileNum, a0)
            Input(nFileNum, fDjz_Qz)
            Input(nFileNum, lJianju)
            Input(nFileNum, LGapLen)
            Input(nFileNum, fCal_0)
            Input(nFileNum, fCal_5)
            .InsertLineString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=(0.677×", False)
            .InsertString(Format(a0, "###0.000") & "+0.990×", False)
            .InsertString(Format(fDjz_Qz, "###0.000") & ")×", False)
            .InsertString(Format(lJianju, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(LGapLen, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fCal_0, "###0.0") & ")", False)
            .InsertLineString("=" & Format(fCal_5, "###0.000") & "mm", False)
            ' This uses the same "/150 and 10mm" limit message and the same 1-means-pass rule as
            ' the deflection check in CalBigPole2.
            Input(nFileNum, a0)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("大横杆的最大挠度小于" & Format(a0, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(a0, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
