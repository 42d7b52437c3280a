' Two routines write the small-crossbar (小横杆) check section of a scaffold calculation report into
' frmTestMyControl.MyRechTxt1, using explanatory text, formula lines and diagram bitmaps from
' strPath & "BMP\". Neither routine calculates anything. Every operand and result it prints is
' read in turn from the open file nFileNum, so the order of the Input calls is a fixed record
' layout that must match whatever wrote the file. CalSmallPole2 covers a crossbar under uniform
' load, and CalSmallPole1 covers one carrying point loads from the longitudinal bars, with nKind
' choosing the layout. Both set the shared gblnOpt to False when a pass flag read from the file is
' not 1.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Jsj_SmallLargeKouJianSH
    Inherits ClsBK

    '计算小横杆
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The section record begins with a title string and then nKind. Both must be read so that
        ' the numeric fields that follow line up.
        Dim strTitle As String = ""
        Input(nFileNum, strTitle)
        Dim nKind As Integer
        Input(nFileNum, nKind)

        With frmTestMyControl.MyRechTxt1
            .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("小横杆在大横杆的上面。", False)
            .InsertLineString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)

            ' fSun is reused for every result value. Each block reads its operands first and its
            ' result last, so fSun always holds the value printed after the final "=".
            Dim fSun As Single
            Input(nFileNum, fSun)
            .InsertString("小横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN/m", False)

            ' The scaffold-board line reads three values: the per-area load, the width and the
            ' result. The divisor is not read; it is printed as nKind + 1, so nKind = 2 prints
            ' "/3".
            Dim fp1, fl As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000") & "/", False)
            .InsertString(Format(nKind + 1, "###0"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN/m", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000") & "/", False)
            .InsertString(Format(nKind + 1, "###0"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN/m", False)

            ' The design-value line prints the factored combination 1.2×self-weight + 1.2×board +
            ' 1.4×live. The three operands are read again from the file instead of reusing the
            ' earlier results, so the file must repeat them.
            Dim fp2 As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=1.2×" & Format(fp1, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fl, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fp2, "###0.000"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN/m", False)
            WriteSpace(16, False)
            ' The uniform-load diagram is indented 16 spaces and its caption 24 spaces. SetDefault
            ' is called after each picture before more text is written.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("小横杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The moment follows the simply supported uniform-load form q·l²/8. The 2 passed to
            ' WriteUpNote is the exponent on the span, and the file supplies the finished moment
            ' in kN·m.
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            .InsertString("    M=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN.m", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            ' The stress line prints the moment times 10⁶ over the second value read. The 10⁶
            ' factor turns kN·m into N·mm so the quotient reads in N/mm².
            .InsertString("    σ=" & Format(fp1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fl, "###0.0"), False)
            .InsertString("=" & Format(fSun, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Dim nIsOK As Integer
            ' A pass flag of 1 prints the pass message. Any other value prints the failure advice
            ' and clears gblnOpt. The limit in the text comes from fSteelT_Strength, not from the
            ' file.
            Input(nFileNum, nIsOK)
            If nIsOK = 1 Then
                WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)

            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Deflection uses unfactored loads, so this q is the plain sum of self-weight, board
            ' and live load, without the 1.2/1.4 factors.
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" & Format(fp1, "###0.000") & "+", False)
            .InsertString(Format(fl, "###0.000") & "+", False)
            .InsertString(Format(fp2, "###0.000"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN/m", False)

            ' The deflection follows 5·q·l⁴/(384·E·I). The third value is printed with ×10⁵, fEmm4
            ' is the last factor of the denominator, and the result is in mm.
            Dim fEmm4 As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fEmm4)
            Input(nFileNum, fSun)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fp2, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fEmm4, "###0.0") & ")", False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "mm", False)
            ' The first value read here is the span, which appears in the limit text as span/150.
            ' The flag that follows decides pass or fail in the same way as the strength check.
            Input(nFileNum, fp1)
            Input(nFileNum, nIsOK)
            If nIsOK = 1 Then
                WriteW("小横杆的最大挠度小于" & Format(fp1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & Format(fp1, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub

    '计算小横杆
    Private Sub CalSmallPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' This layout matches CalSmallPole2's record head: a title and then nKind. Here nKind also
        ' selects the point-load arrangement, from 1 to 3.
        Dim strTitle As String = ""
        Input(nFileNum, strTitle)
        Dim nKind As Integer
        Input(nFileNum, nKind)

        With frmTestMyControl.MyRechTxt1
            ' When nKind is 0, only a short note is written. Returning here leaves the file
            ' positioned just after nKind, so the caller's next read starts there.
            If nKind = 0 Then
                .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
                .InsertLineString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)
                Return
            End If

            .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("大横杆在小横杆的上面。", False)
            .InsertString("用大横杆支座的最大反力计算值，", False)
            .InsertLineString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)

            WriteT3("1.荷载值计算", False)
            ' This variant works in concentrated forces (kN). The first block prints the
            ' longitudinal bar's self-weight as unit weight × length.
            Dim fp1, fl, fSun As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            .InsertString("大横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN", False)

            ' The board and live-load lines read four values: three operands and a result. As in
            ' CalSmallPole2, the trailing divisor is printed from nKind + 1 rather than read, so
            ' nKind = 3 prints "/4".
            Dim fp2 As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000") & "×", False)
            .InsertString(Format(fp2, "###0.000") & "/", False)
            .InsertString(Format(nKind + 1, "###0"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.000") & "×", False)
            .InsertString(Format(fp2, "###0.000") & "/", False)
            .InsertString(Format(nKind + 1, "###0"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("P", False)
            .InsertString("=1.2×" & Format(fp1, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fl, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fp2, "###0.000"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN", False)
            WriteSpace(16, False)

            ' nKind picks the load-layout diagram: 1 → CAL_7_0, 2 → CAL_2_0, 3 → CAL_3_0. Any
            ' other value inserts no picture.
            If nKind = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_0.BMP", 100, 100, True, False)
            ElseIf nKind = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_0.BMP", 100, 100, True, False)
            ElseIf nKind = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_0.BMP", 100, 100, True, False)
            End If

            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("小横杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            ' The uniform-load moment formula picture is shared with CalSmallPole2. Only the
            ' concentrated-load picture below changes with nKind.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            If nKind = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_3.BMP", 100, 100, True, False)
            ElseIf nKind = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_3.BMP", 100, 100, True, False)
            ElseIf nKind = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_3.BMP", 100, 100, True, False)
            End If

            SetDefault(False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            ' The moment is printed as (1.2×self-weight)×l²/8 plus the point-load term P×l/k. k is
            ' 4, 3 or 2 for nKind 1, 2 or 3. For example, P = 1.0 and l = 1.05 with nKind = 2
            ' gives a term of 0.350 kN·m. The sum itself is read from the file.
            .InsertString("M=(1.2×" & Format(fp1, "###0.000") & ")×", False)
            .InsertString(Format(fl, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8+" & Format(fp2, "###0.000") & "×", False)
            ' For an nKind outside 1 to 3, the point-load term is left as "P×" with nothing after
            ' it.
            If nKind = 1 Then
                .InsertString(Format(fl, "###0.000") & "/4", False)
            ElseIf nKind = 2 Then
                .InsertString(Format(fl, "###0.000") & "/3", False)
            ElseIf nKind = 3 Then
                .InsertString(Format(fl, "###0.000") & "/2", False)
            End If
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN.m", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            ' Unlike CalSmallPole2, the left side of the stress line comes from
            ' PowerBmp.InsertLaDing rather than typed text. The right side uses the same
            ' moment×10⁶/divisor form.
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(fp1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fl, "###0.0"), False)
            .InsertString("=" & Format(fSun, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Dim nIsOK As Integer
            Input(nFileNum, nIsOK)
            If nIsOK = 1 Then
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
            If nKind = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_4.BMP", 100, 100, True, False)
            ElseIf nKind = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_4.BMP", 100, 100, True, False)
            ElseIf nKind = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_4.BMP", 100, 100, True, False)
            End If
            SetDefault(False)

            Dim fEmm4 As Single
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fEmm4)
            Input(nFileNum, fSun)
            .InsertLineString("小横杆自重均布荷载引起的最大挠度", False)
            .InsertString("    V", False)
            WriteDownNote("1", False)
            .InsertString("=5.0×" & Format(fp1, "###0.000") & "×", False)
            .InsertString(Format(fl, "###0.00"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fp2, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fEmm4, "###0.000") & ")", False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "mm", False)

            ' The point-load standard value is the unfactored sum of the three load parts. It
            ' feeds the V2 deflection below.
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fSun)
            .InsertString("集中荷载标准值", False)
            .InsertString(" P", False)
            .InsertString("=" & Format(fp1, "###0.000") & "+", False)
            .InsertString(Format(fl, "###0.000") & "+", False)
            .InsertString(Format(fp2, "###0.000"), False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "kN", False)

            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fp2)
            Input(nFileNum, fEmm4)
            Input(nFileNum, fSun)
            .InsertLineString("集中荷载标准值最不利分配引起的最大挠度", False)
            .InsertString("    V", False)
            WriteDownNote("2", False)
            ' The V2 text follows the layout. nKind = 1 is P·l³/(48·E·I). nKind = 2 is P·l·(3l² −
            ' 4l²/9)/(72·E·I), which is the third-point form with a = l/3 folded in. nKind = 3 is
            ' 19·P·l³/(384·E·I). All three branches print the span as fl.
            If nKind = 1 Then
                .InsertString("=" & Format(fp1, "###0.000") & "×", False)
                .InsertString(Format(fl, "###0.0") & "×", False)
                .InsertString(Format(fl, "###0.0") & "×", False)
                .InsertString(Format(fl, "###0.0"), False)
                .InsertString("/(48×" & Format(fp2, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(fEmm4, "###0.0") & ")", False)
            ElseIf nKind = 2 Then
                .InsertString("=" & Format(fp1, "###0.000") & "×", False)
                .InsertString(Format(fl, "###0.0") & "×(3×", False)
                .InsertString(Format(fl, "###0.0"), False)
                WriteUpNote("2", False)
                .InsertString("-4×" & Format(fl, "###0.0"), False)
                WriteUpNote("2", False)
                .InsertString("/9)", False)
                .InsertString("/(72×" & Format(fp2, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(fEmm4, "###0.0") & ")", False)
            ElseIf nKind = 3 Then
                .InsertString("=19×" & Format(fp1, "###0.000") & "×", False)
                .InsertString(Format(fl, "###0.0"), False)
                WriteUpNote("3", False)
                .InsertString("/(384×" & Format(fp2, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" & Format(fEmm4, "###0.0") & ")", False)
            End If
            .InsertLineString("=" & Format(fSun, "###0.000") & "mm", False)
            ' fp1 and fl are read here only to advance the file, since only the total is printed.
            ' Dropping these reads would shift every later value.
            Input(nFileNum, fp1)
            Input(nFileNum, fl)
            Input(nFileNum, fSun)
            .InsertLineString("最大挠度和", False)
            ' The total printed is V1 + V2, and its value comes from the file.
            .InsertString("    V=V", False)
            WriteDownNote("1", False)
            .InsertString("+V", False)
            WriteDownNote("2", False)
            .InsertLineString("=" & Format(fSun, "###0.000") & "mm", False)

            ' The span is read before the flag and printed in the span/150 and 10 mm limit text. A
            ' flag other than 1 clears gblnOpt and prints the adjustment advice.
            Input(nFileNum, fp1)
            Input(nFileNum, nIsOK)
            If nIsOK = 1 Then
                SetRed_Color(False)
                WriteW("小横杆的最大挠度小于" & Format(fp1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & Format(fp1, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
