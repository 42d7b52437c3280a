' Builds the large horizontal bar part of a scaffold calculation report by reading precomputed
' values in sequence from an open file and writing them as formula lines into the rich text
' control frmTestMyControl.MyRechTxt1. CalBigPole2 covers small bars resting on the large bar,
' which gives point loads. CalBigPole1 covers the large bar lying on the small bars, which gives
' uniform loads. Neither method computes anything: each Input call consumes the next field, so the
' reads must match the writer's field order exactly. Both methods show formula images from strPath
' + "BMP\", print pass or fail verdicts using shared flags, and clear the shared gblnOpt whenever
' a check fails.
Imports Microsoft.VisualBasic
Imports System.Math
Imports System
Imports SGJSnet.clsPublicFunc
Imports SGJSnet.MySGJS
Imports SGJSnet.mdlPublic
Imports SGJSnet.mdlWord
Imports SGJSnet.mdlFMfunc
Imports SGJSnet.mdlMath
Imports SGJSnet.clsGBJC
Imports SGJSnet.mdlCommand

Partial Public Class Jsj_SmallLargeKouJianSH
    Inherits ClsBK
    ''' <summary>
    ''' Writes the point-load version of the report: load values, the design sketch, the bending
    ''' stress check and the deflection check for a three-span continuous beam. N1 is the count of
    ''' small bars on the large bar. It picks the sketch images and the bending and deflection
    ''' coefficients, and N1 + 1 appears as the printed divisor for the load share. The variables
    ''' fAk, fBk, fHk, fQk and fGk are reused in every block, so each holds whatever the latest
    ''' Input calls put there.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim fAk As Single, fBk As Single, fHk As Single, fQk As Single, fGk As Single = Nothing
        Dim N1 As Integer = Nothing, nPass As Integer = Nothing
        ' The first field is read into strTemp and never displayed, but reading it moves the file
        ' past that field before N1 is read.
        Input(nFileNum, strTemp)
        Input(nFileNum, N1)
        With frmTestMyControl.MyRechTxt1
            ' With N1 = 0 only strTemp and N1 are consumed and no further Input runs, so the
            ' method leaves the file just past N1.
            If N1 = 0 Then
                .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("但没有小横杆直接作用在大横杆的上面，无需计算。", False)
            Else
                .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("小横杆在大横杆的上面。", False)
                .InsertString("用小横杆支座的最大反力计算值，", False)
                .InsertLineString("在最不利荷载布置下计算大横杆的最大弯矩和变形。", False)

                WriteT3("1.荷载值计算", False)
                ' Each load line reads the numbers to print, ending with the result fGk. The
                ' multiplication is shown as text only; fAk × fBk is never compared with fGk here.
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fGk)

                .InsertString("小横杆的自重标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("1", False)
                .InsertString("=" + Format(fAk, "###0.000") + "×", False)
                .InsertString(Format(fBk, "###0.000"), False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "kN", False)

                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fGk)
                .InsertString("脚手板的荷载标准值  ", False)
                .InsertString("P", False)
                WriteDownNote("2", False)
                .InsertString("=" + Format(fAk, "###0.000") + "×", False)
                .InsertString(Format(fBk, "###0.000") + "×", False)
                .InsertString(Format(fHk, "###0.000") + "/", False)
                ' The divisor is printed as N1 + 1. With N1 = 2 the line reads "fAk×fBk×fHk/3=fGk
                ' kN", which shares the load over three intervals between two small bars.
                .InsertString(Format(N1 + 1, "###0"), False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "kN", False)

                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fGk)
                .InsertString("      活荷载标准值  ", False)
                .InsertString("Q", False)
                .InsertString("=" + Format(fAk, "###0.000") + "×", False)
                .InsertString(Format(fBk, "###0.000") + "×", False)
                .InsertString(Format(fHk, "###0.000") + "/", False)
                .InsertString(Format(N1 + 1, "###0"), False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "kN", False)

                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fGk)
                .InsertString("      荷载的计算值  ", False)
                .InsertString("P", False)
                ' The design point load is printed as (1.2 dead + 1.2 dead + 1.4 live)/2 from the
                ' three standard values just read. The 1.2, 1.4 and /2 are fixed text, and fGk is
                ' the value supplied by the file.
                .InsertString("=(1.2×" + Format(fAk, "###0.000") + "+", False)
                .InsertString("1.2×" + Format(fBk, "###0.000") + "+", False)
                .InsertString("1.4×" + Format(fHk, "###0.000"), False)
                .InsertLineString(")/2=" + Format(fGk, "###0.000") + "kN", False)

                WriteSpace(16, False)
                ' The sketch image depends on N1, and only 1, 2 and 3 have an image. Any other
                ' nonzero N1 inserts no picture but still prints the caption and reads the same
                ' fields.
                If N1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_A.BMP", 100, 100, True, False)
                ElseIf N1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_A.BMP", 100, 100, True, False)
                ElseIf N1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_B.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(24, False)
                .InsertLineString("大横杆计算简图", False)
                WriteT3("2.抗弯强度计算", False)
                .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
                .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_1.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
                WriteSpace(16, False)
                If N1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_5.BMP", 100, 100, True, False)
                ElseIf N1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_5.BMP", 100, 100, True, False)
                ElseIf N1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_7.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                ' The moment line reads, in order, fAk (uniform self-weight term), fBk (span,
                ' printed squared for the uniform term and again for the point term), fHk (point
                ' load) and fGk (resulting moment).
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fGk)
                .InsertString("    M=0.08×(1.2×" + Format(fAk, "###0.000") + ")×", False)
                .InsertString(Format(fBk, "###0.000"), False)
                WriteUpNote("2", False)
                ' The point-load moment coefficient follows N1: 0.175 for one bar, 0.267 for two,
                ' 0.417 for three. For N1 = 2 the line reads
                ' "M=0.08×(1.2×fAk)×fBk²+0.267×fHk×fBk=fGk kN.m". For other values no coefficient
                ' term is written.
                If N1 = 1 Then
                    .InsertString("+0.175×" + Format(fHk, "###0.000") + "×", False)
                ElseIf N1 = 2 Then
                    .InsertString("+0.267×" + Format(fHk, "###0.000") + "×", False)
                ElseIf N1 = 3 Then
                    .InsertString("+0.417×" + Format(fHk, "###0.000") + "×", False)
                End If
                .InsertString(Format(fBk, "###0.000"), False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "kN.m", False)

                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fGk)
                ' The stress line prints moment × 10 with a raised 6, giving the factor that turns
                ' kN.m into N.mm, divided by fBk and equal to fGk in N/mm².
                .InsertString("σ=" + Format(fAk, "###0.000") + "×10", False)
                WriteUpNote("6", False)
                .InsertString("/" + Format(fBk, "###0.0"), False)
                .InsertString("=" + Format(fGk, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' nPass is a verdict stored in the file, and only the value 1 counts as passing.
                ' The limit in the message comes from fSteelT_Strength and is not compared with
                ' fGk here.
                Input(nFileNum, nPass)
                If nPass = 1 Then
                    WriteW("大横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
                Else
                    WriteW("大横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                    ' gblnOpt is only ever set to False in this class, so one failed check stays
                    ' recorded for the caller no matter what later checks print.
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)

                WriteT3("3.挠度计算", False)
                .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
                .InsertLineString("均布荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_2.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("集中荷载最大挠度计算公式如下:", False)
                WriteSpace(4, False)
                If N1 = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_6.BMP", 100, 100, True, False)
                ElseIf N1 = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_6.BMP", 100, 100, True, False)
                ElseIf N1 = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_8.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                ' The uniform-load deflection reads five fields: load fAk, span fBk (printed to
                ' the 4th power), fHk (printed ×10 with a raised 5), fQk and the result fGk in mm.
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fQk)
                Input(nFileNum, fGk)
                .InsertLineString("大横杆自重均布荷载引起的最大挠度", False)
                .InsertString("    V", False)
                WriteDownNote("1", False)
                .InsertString("=0.677×" + Format(fAk, "###0.000") + "×", False)
                .InsertString(Format(fBk, "###0.00"), False)
                WriteUpNote("4", False)
                .InsertString("/(100×" + Format(fHk, "###0.000") + "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" + Format(fQk, "###0.000") + ")", False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "mm", False)
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fGk)
                .InsertString("集中荷载标准值", False)
                .InsertString(" P", False)
                ' The standard point load is printed as (fAk+fBk+fHk)/2 without load factors, and
                ' it is used for deflection rather than strength.
                .InsertString("=(" + Format(fAk, "###0.000") + "+", False)
                .InsertString(Format(fBk, "###0.000") + "+", False)
                .InsertString(Format(fHk, "###0.000"), False)
                .InsertLineString(")/2=" + Format(fGk, "###0.000") + "kN", False)
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fHk)
                Input(nFileNum, fQk)
                Input(nFileNum, fGk)
                .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
                .InsertLineString("", False)
                .InsertString("    V", False)
                WriteDownNote("2", False)
                ' The deflection coefficient follows N1 in the same way as the moment coefficient:
                ' 1.146, 1.883 or 3.029 for one, two or three bars. The span is printed to the 3rd
                ' power here, against the 4th power in the uniform case.
                If N1 = 1 Then
                    .InsertString("=1.146×" + Format(fAk, "###0.000") + "×", False)
                ElseIf N1 = 2 Then
                    .InsertString("=1.883×" + Format(fAk, "###0.000") + "×", False)
                ElseIf N1 = 3 Then
                    .InsertString("=3.029×" + Format(fAk, "###0.000") + "×", False)
                End If
                .InsertString(Format(fBk, "###0.00"), False)
                WriteUpNote("3", False)
                .InsertString("/(100×" + Format(fHk, "###0.000") + "×10", False)
                WriteUpNote("5", False)
                .InsertString("×" + Format(fQk, "###0.000") + ")", False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "mm", False)
                ' fAk and fBk are read but not printed in the total. They must still be consumed
                ' so that fGk, the sum V1 + V2, lands in the right variable.
                Input(nFileNum, fAk)
                Input(nFileNum, fBk)
                Input(nFileNum, fGk)
                .InsertLineString("最大挠度和", False)
                .InsertString("    V=V", False)
                WriteDownNote("1", False)
                .InsertString("+V", False)
                WriteDownNote("2", False)
                .InsertLineString("=" + Format(fGk, "###0.000") + "mm", False)
                ' fAk here is the span, and the message prints it as "span/150 and 10mm". Whether
                ' the deflection passes still comes only from nPass.
                Input(nFileNum, fAk)
                Input(nFileNum, nPass)
                If nPass = 1 Then
                    WriteW("大横杆的最大挠度小于" + Format(fAk, "###0.0") + "/150与10mm,满足要求!", True, True, False)
                Else
                    WriteW("大横杆的最大挠度大于" + Format(fAk, "###0.0") + "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the uniform-load version of the report, where the large bar lies on the small bars.
    ''' Board load and live load are spread as line loads, and the method prints midspan and support
    ''' moments, the stress check and the deflection check. Unlike CalBigPole2 there is no N1 = 0
    ''' branch, so every field below is always read.
    ''' </summary>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim fAk As Single, fBk As Single, fHk As Single, fQk As Single, fGk As Single, fQ As Single, fGq As Single = Nothing
        Dim N1 As Integer = Nothing, nPass As Integer = Nothing
        Input(nFileNum, strTemp)
        ' Here N1 is used only as the printed divisor N1 + 1 in the board and live load lines. For
        ' example, N1 = 1 prints "/2".
        Input(nFileNum, N1)
        With frmTestMyControl.MyRechTxt1
            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertLineString("大横杆在小横杆的上面。", False)
            .InsertLineString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)
            Input(nFileNum, fGk)
            .InsertString("大横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN/m", False)

            Input(nFileNum, fAk)
            Input(nFileNum, fBk)
            Input(nFileNum, fGk)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fAk, "###0.000") + "×", False)
            .InsertString(Format(fBk, "###0.000") + "/", False)
            .InsertString(Format(N1 + 1, "###0"), False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN/m", False)

            Input(nFileNum, fAk)
            Input(nFileNum, fBk)
            Input(nFileNum, fGk)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fAk, "###0.000") + "×", False)
            .InsertString(Format(fBk, "###0.000") + "/", False)
            .InsertString(Format(N1 + 1, "###0"), False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN/m", False)

            ' Five fields are read for the two design line loads: dead parts fAk and fBk with
            ' their factored sum fGk, then live fHk with its factored value fGq. This is why a
            ' separate fGq is needed.
            Input(nFileNum, fAk)
            Input(nFileNum, fBk)
            Input(nFileNum, fHk)
            Input(nFileNum, fGk)
            Input(nFileNum, fGq)
            .InsertString("    静荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString("=1.2×" + Format(fAk, "###0.000") + "+", False)
            .InsertString("1.2×" + Format(fBk, "###0.000"), False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN/m", False)
            .InsertString("    活荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString("=1.4×" + Format(fHk, "###0.000"), False)
            .InsertLineString("=" + Format(fGq, "###0.000") + "kN/m", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_0.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(支座最大弯矩)", False)
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            .InsertLineString("跨中最大弯矩计算公式如下:", False)

            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("跨中最大弯矩为", False)
            ' In this block the file order is dead load, live load, span, then result. This is a
            ' different order from the point-load method, where the span comes second.
            Input(nFileNum, fAk)
            Input(nFileNum, fHk)
            Input(nFileNum, fBk)
            Input(nFileNum, fGk)
            .InsertString("    M", False)
            WriteDownNote("1", False)
            ' The midspan moment is printed as (0.08 dead + 0.101 live) × span², and the support
            ' moment below as −(0.10 dead + 0.117 live) × span².
            .InsertString("=(0.08×" + Format(fAk, "###0.000") + "+", False)
            .InsertString("0.101×" + Format(fHk, "###0.000") + ")×", False)
            .InsertString(Format(fBk, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN.m", False)
            .InsertLineString("支座最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("支座最大弯矩为", False)
            Input(nFileNum, fAk)
            Input(nFileNum, fHk)
            Input(nFileNum, fBk)
            Input(nFileNum, fGk)
            .InsertString("    M", False)
            WriteDownNote("2", False)
            .InsertString("=-(0.10×" + Format(fAk, "###0.000") + "+", False)
            .InsertString("0.117×" + Format(fHk, "###0.000") + ")×", False)
            .InsertString(Format(fBk, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN.m", False)
            .InsertLineString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
            ' Only the governing moment fAk is read for the stress check. The choice between the
            ' support and midspan values was made before the file was written, as the preceding
            ' sentence in the report says.
            Input(nFileNum, fAk)
            Input(nFileNum, fBk)
            Input(nFileNum, fGk)
            .InsertString("    σ=" + Format(fAk, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(fBk, "###0.0"), False)
            .InsertString("=" + Format(fGk, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nPass)
            If nPass = 1 Then
                WriteW("大横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' In this block fHk is the standard live line load, printed on its own line. The dead
            ' standard load is printed as fAk + fBk = fGk.
            Input(nFileNum, fAk)
            Input(nFileNum, fBk)
            Input(nFileNum, fHk)
            Input(nFileNum, fGk)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fAk, "###0.000") + "+", False)
            .InsertString(Format(fBk, "###0.000"), False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "kN/m", False)

            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("2", False)
            .InsertLineString("=" + Format(fHk, "###0.000") + "kN/m", False)

            ' The deflection line reads six fields: dead fAk (coefficient 0.677), live fQk
            ' (coefficient 0.990), span fBk (printed to the 4th power), fHk (printed ×10 with a
            ' raised 5), fQ, and the result fGk in mm.
            Input(nFileNum, fAk)
            Input(nFileNum, fQk)
            Input(nFileNum, fBk)
            Input(nFileNum, fHk)
            Input(nFileNum, fQ)
            Input(nFileNum, fGk)
            .InsertLineString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=(0.677×", False)
            .InsertString(Format(fAk, "###0.000") + "+0.990×", False)
            .InsertString(Format(fQk, "###0.000") + ")×", False)
            .InsertString(Format(fBk, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(fHk, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(fQ, "###0.0") + ")", False)
            .InsertLineString("=" + Format(fGk, "###0.000") + "mm", False)
            ' As in CalBigPole2, fAk is the span printed for the span/150 and 10 mm limit, and
            ' nPass alone decides which message is printed and whether gblnOpt is cleared.
            Input(nFileNum, fAk)
            Input(nFileNum, nPass)
            If nPass = 1 Then
                WriteW("大横杆的最大挠度小于" + Format(fAk, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" + Format(fAk, "###0.0") + "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
