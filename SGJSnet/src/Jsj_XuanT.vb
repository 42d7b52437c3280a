' Writes the big crossbar (大横杆) section of a scaffold calculation report into the rich text
' control frmTestMyControl.MyRechTxt1. It takes values that were already computed from an open
' sequential file and prints them with their formulas, pictures and pass/fail verdicts.
' CalBigPole2 covers the layout where small crossbars rest on the big crossbar and load it with
' point loads. CalBigPole1 covers the layout where the big crossbar sits on top and carries
' uniform loads. Neither routine does arithmetic: each Input call takes the next item from file
' nFileNum, so the number, type and order of reads must match the file exactly, and one missing or
' extra read shifts every later value. Pictures load from the BMP folder under strPath, and a
' failed strength or deflection check clears the shared flag gblnOpt.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System
Imports System.Math
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports VDPROLib5
Imports CELL50Lib
Imports System.Data.SqlClient
Imports TxtlibLib
Imports UniteText
Imports GarlaVik



Partial Public Class Jsj_XuanT : Inherits ClsBK


    ''' <summary>
    ''' Prints the three-span continuous-beam check for the case where small crossbars sit on the
    ''' big crossbar. After the command token and the count n, a non-zero n leads to 42 more numeric
    ''' reads in fixed groups: self-weight 3, plank load 4, live load 4, factored load 4, moment 4,
    ''' stress 3 plus its flag, uniform-load deflection 5, point load 4, point-load deflection 5,
    ''' total deflection 3, then span and flag.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        '大横杆计算
        Dim Ls As Single, Ln As Single, q1k As Single, q2k As Single, Qk As Single
        ' Ls, Ln, q1k, q2k, Qk, Mq1k and Mq2k are scratch slots reused by every read group, so
        ' their names do not fix their meaning. For example, Ls holds a length in the first group,
        ' a moment before the stress line and the span before the deflection verdict.
        Dim Mq1k As Single, Mq2k As Single, n As Integer
        ' nOpt receives the verdict flags read from the file: 1 means the check passed, and any
        ' other value is treated as failure.
        Dim nOpt As Integer

        ' strTemp1 only consumes the command token that opens this block in the file. Its content
        ' is never compared, so the read exists just to keep the file position aligned.
        Dim strTemp1 As String = ""

        '输入命令
        Input(nFileNum, strTemp1)
        '小横杆的根数
        Input(nFileNum, n)


        With frmTestMyControl.MyRechTxt1
            '大横杆按照简支梁/三跨连续梁(根据判断大横杆的位置进行选择)
            '开始输出计算过程
            If n = 0 Then
                ' With no small crossbar bearing on the big one, only an explanatory sentence is
                ' printed.
                .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
                '文字文档，两行文字间不空行
                .InsertString("但没有小横杆直接作用在大横杆的上面，无需计算。", False)
                '文字文档，一行文字后空一行
                .InsertLineString("", False)
                ' Leaving here consumes just the command and n, so for n = 0 the file must hold no
                ' further values for this section, or the next reader would pick them up.
                Exit Sub
            End If


            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            '文字文档，两行文字间不空行
            .InsertString("小横杆在大横杆的上面。", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            .InsertString("用小横杆支座的最大反力计算值，", False)
            '文字文档，两行文字间不空行
            .InsertString("在最不利荷载布置下计算大横杆的最大弯矩和变形。", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '1.荷载值计算
            WriteT3("1.荷载值计算", False)

            ' First group: the two printed factors and their product, shown as Ls×Ln=q2k. The
            ' product is taken from the file and is not recomputed, so the printed equation is
            ' only as consistent as the file.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q2k)

            .InsertString("小横杆的自重标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，文字下标，标准文字结束
            WriteDownNote("1", False)

            ' "###0.000" always shows at least one integer digit and three decimals, so 0.0384
            ' prints as 0.038 and 12 prints as 12.000.
            .InsertString("=" & Format(Ls, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000"), False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '计算计算踏步板传来的最大作用力
            Input(nFileNum, Ls)
            ' Plank-load group: three factors and the result, which overwrites q2k from the
            ' previous group.
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, q2k)

            .InsertString("脚手板的荷载标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，文字下标，标准文字结束
            WriteDownNote("2", False)

            ' The printed divisor is n+1, so with n = 2 the line reads Ls×Ln×q1k/3.
            .InsertString("=" & Format(Ls, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(q1k, "###0.000") & "/", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(n + 1, "###0"), False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '计算活荷载作用的最大值

            Input(nFileNum, Ls)
            ' Live-load group, printed in the same Ls×Ln×q1k/(n+1) pattern, with the result in Qk.
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Qk)

            .InsertString("      活荷载标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("Q", False)
            '文字文档，两行文字间不空行
            .InsertString("=" & Format(Ls, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(q1k, "###0.000") & "/", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(n + 1, "###0"), False)
            .InsertString("=" & Format(Qk, "###0.000") & "kN", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '根据规范，荷载值作用乘以分项系数的集中荷载。

            Input(nFileNum, Ls)
            ' Factored point-load group. The two dead terms use gfDeadL_XiShu, the live term uses
            ' gfLiveL_XiShu, and the "/2" in the text is printed, not applied.
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Qk)

            .InsertString("      荷载的计算值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，两行文字间不空行

            .InsertString("=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Ls, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Ln, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(q1k, "###0.000"), False)
            .InsertString(")" & "/2" & "=" & Format(Qk, "###0.000") & "kN", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(16)
            ' The load diagram depends on n. Only counts 1, 2 and 3 have a picture here, and for
            ' any other n the caption follows with no image.
            If n = 1 Then
                '表示有一根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP", 100, 100, True, False)
            ElseIf n = 2 Then
                '表示有两根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP", 100, 100, True, False)
            ElseIf n = 3 Then
                '表示有三根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP", 100, 100, True, False)
            End If
            ' SetDefault follows each picture insertion before normal text resumes.
            SetDefault(False)

            WriteSpace(24)
            .InsertString("大横杆计算简图", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '2.抗弯强度计算
            WriteT3("2.抗弯强度计算", False)
            '文字文档，两行文字间不空行
            .InsertString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '文字文档，两行文字间不空行
            .InsertString("均布荷载最大弯矩计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            WriteSpace(16)

            ' The &…& and #…# markers in the string are passed to WriteZWL_U_D as-is, in the same
            ' style as the "#2#" used after N/mm in the verdict lines.
            WriteZWL_U_D("M" & "&max&" & " = 0.1ql" & "#2#", True, False)

            SetDefault(False)
            '文字文档，两行文字间不空行
            .InsertString("集中荷载最大弯矩计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(16)
            ' The concentrated-load moment formula picture is chosen by n, following the same
            ' 1/2/3 mapping as the diagram above.
            If n = 1 Then
                '表示有一根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP", 100, 100, True, False)
            ElseIf n = 2 Then
                '表示有两根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP", 100, 100, True, False)
            ElseIf n = 3 Then
                '表示有三根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP", 100, 100, True, False)
            End If

            SetDefault(False)


            ' Moment group: dead load, span, point load and the resulting moment, in that order.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Qk)

            ' Printed as 0.1×(factor×Ls)×Ln² plus a point-load term. The factor is gfDeadL_XiShu
            ' with two decimals.
            .InsertString("M=0.1×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Ls, "###0.000") & ")×", False)
            .InsertString(Format(Ln, "###0.000"), False)
            '上标，标准文字结束
            WriteUpNote("2", False)

            ' The point-load coefficient follows n: 1 gives 0.175, 2 gives 0.267 and 3 gives
            ' 0.417. For example, with n = 2, q1k = 1.200 and Ln = 1.500 the term prints as
            ' +0.267×1.200×1.500.
            If n = 1 Then
                '表示有一根小横杆
                .InsertString("+0.175×" & Format(q1k, "###0.000") & "×", False)
            ElseIf n = 2 Then
                '表示有两根小横杆
                .InsertString("+0.267×" & Format(q1k, "###0.000") & "×", False)
            ElseIf n = 3 Then
                '表示有三根小横杆
                .InsertString("+0.417×" & Format(q1k, "###0.000") & "×", False)
            End If

            .InsertString(Format(Ln, "###0.000"), False)
            ' Qk, read last in the group, is the moment shown in kN.m.
            .InsertString("=" & Format(Qk, "###0.000") & "kN.m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '计算大横杆上面的最大弯曲应力

            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, Qk)

            ' For nMark_GuiFan 0, 2 or 3 the formula carries the γ0 factor gfImp_XiShu, so
            ' gfImp_XiShu = 1.000 and M = 0.500 print as 1.000×0.500×10⁶. Any other value prints
            ' plain M/W.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D("    " & "σ=γ" & "&0&" & "M/W = " & _
                 Format(gfImp_XiShu, "###0.000") & "×" & Format(Ls, "###0.000") & "×10" & "#6#", False, False)
            Else
                WriteZW_U_D("    " & "σ=M" & "/W = " & _
                 Format(Ls, "###0.000") & "×10" & "#6#", False, False)
            End If

            ' The modulus is shown with one decimal, unlike the three-decimal values around it.
            .InsertString("/" & Format(Ln, "###0.0"), False)
            .InsertString("=" & Format(Qk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' The verdict comes from the file rather than from comparing Qk with fSteelT_Strength
            ' here.
            Input(nFileNum, nOpt)
            If nOpt = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & _
                       "N/mm" & "#2#" & ",满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & _
                       "N/mm" & "#2#" & ",不满足要求。建议调整纵向间距！", False, True, True)
                ' These routines only ever set gblnOpt to False, never back to True, so one failed
                ' check stays recorded for the caller.
                gblnOpt = False
            End If

            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            SetDefault(False)

            '3.挠度计算
            WriteT3("3.挠度计算", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '文字文档，两行文字间不空行
            .InsertString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)

            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("均布荷载最大挠度计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            WriteSpace(16)

            ' The uniform-load deflection picture is the same for every n.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP", 100, 100, True, False)

            SetDefault(False)

            .InsertString("集中荷载最大挠度计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(16)
            ' The concentrated-load deflection picture is chosen by n with the same 1/2/3 mapping
            ' as before.
            If n = 1 Then
                '表示有一根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP", 100, 100, True, False)
            ElseIf n = 2 Then
                '表示有两根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP", 100, 100, True, False)
            ElseIf n = 3 Then
                '表示有三根小横杆
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP", 100, 100, True, False)
            End If

            SetDefault(False)

            ' Uniform-load deflection group, five values. They print as
            ' 0.677×Ls×Ln⁴/(100×q1k×10⁵×Mq1k)=Qk.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Mq1k)
            Input(nFileNum, Qk)


            .InsertString("大横杆自重均布荷载引起的最大挠度", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("V", False)

            '下标，标准文字结束
            WriteDownNote("1", False)

            .InsertString("=0.677×" & Format(Ls, "###0.000") & "×", False)
            ' The span here is shown with two decimals before the superscript 4.
            .InsertString(Format(Ln, "###0.00"), False)
            '上标，标准文字结束
            WriteUpNote("4", False)

            .InsertString("/(100×" & Format(q1k, "###0.000") & "×10", False)
            '上标，标准文字结束
            WriteUpNote("5", False)

            .InsertString("×" & Format(Mq1k, "###0.000") & ")", False)
            .InsertString("=" & Format(Qk, "###0.000") & "mm", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Standard point-load group: three terms and their sum. The "/2" is printed only.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Qk)

            .InsertString("集中荷载标准值", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，两行文字间不空行
            .InsertString(" = (" & Format(Ls, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(q1k, "###0.000"), False)
            .InsertString(")/2" & " = " & Format(Qk, "###0.000") & "kN", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Point-load deflection group, five values, printed in the same layout as the uniform
            ' case with Mq2k in the denominator.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q1k)
            Input(nFileNum, Mq2k)
            Input(nFileNum, Qk)
            .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            .InsertString("V", False)
            WriteDownNote("2", False)

            ' The deflection coefficient follows n: 1 gives 1.146, 2 gives 1.883 and 3 gives
            ' 3.029. The superscript after the span is 3 here, not 4.
            If n = 1 Then
                '表示有一根小横杆
                .InsertString("=1.146×" & Format(Ls, "###0.000") & "×", False)
            ElseIf n = 2 Then
                '表示有两根小横杆
                .InsertString("=1.883×" & Format(Ls, "###0.000") & "×", False)
            ElseIf n = 3 Then
                '表示有三根小横杆
                .InsertString("=3.029×" & Format(Ls, "###0.000") & "×", False)
            End If

            .InsertString(Format(Ln, "###0.00"), False)
            '上标，标准文字结束
            WriteUpNote("3", False)

            .InsertString("/(100×" & Format(q1k, "###0.000") & "×10", False)
            '上标，标准文字结束
            WriteUpNote("5", False)

            .InsertString("×" & Format(Mq2k, "###0.000") & ")", False)
            .InsertString("=" & Format(Qk, "###0.000") & "mm", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Total-deflection group. Only Qk is printed, so Ls and Ln are read just to advance
            ' the file.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, Qk)

            .InsertString("最大挠度和", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            ' V, subscript 1, plus V, subscript 2 is built from separate calls because each
            ' subscript needs WriteDownNote.
            .InsertString("V=V", False)
            WriteDownNote("1", False)
            .InsertString("+V", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(Qk, "###0.000") & "mm", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Ls is the span used in the limit text, so 1500.0 prints as "1500.0/150与10mm". nOpt
            ' again carries the verdict.
            Input(nFileNum, Ls)
            Input(nFileNum, nOpt)

            If nOpt = 1 Then
                WriteW("大横杆的最大挠度小于" & Format(Ls, "###0.0") & _
                       "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(Ls, "###0.0") & _
                        "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            '文字文档，设置为默认
            SetDefault(False)
        End With
    End Sub


    ''' <summary>
    ''' Prints the three-span continuous-beam check for the case where the big crossbar sits on the
    ''' small ones and carries uniform loads. After the command and n it makes 36 numeric reads:
    ''' self-weight 1, plank 3, live 3, factored 5, span moment 4, support moment 4, stress 3, flag,
    ''' standard loads 4, deflection 6, then span and flag.
    ''' </summary>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        '大横杆计算
        Dim Ls As Single, Ln As Single, q1k As Single, q2k As Single, Qk As Single, Gk As Single
        Dim Mq1k As Single, n As Integer, nOpt As Integer

        ' strTemp1 is read only to step past the command token; its value is not checked.
        Dim strTemp1 As String = ""

        '输入命令
        Input(nFileNum, strTemp1)
        '小横杆的根数
        Input(nFileNum, n)
        ' Unlike CalBigPole2 there is no early exit for n = 0. Here n only appears as the printed
        ' divisor n+1, so n = 0 prints "/1".
        With frmTestMyControl.MyRechTxt1
            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            '文字文档，两行文字间不空行
            .InsertString("大横杆在小横杆的上面。", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '1.均布荷载值计算
            WriteT3("1.均布荷载值计算", False)

            ' Gk starts as the self-weight per metre, then is overwritten by the plank result, the
            ' live result and later values, so its meaning depends on position.
            Input(nFileNum, Gk)
            .InsertString("大横杆的自重标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，文字下标，标准文字结束
            WriteDownNote("1", False)
            .InsertString("=" & Format(Gk, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '计算计算踏步板传来的最大作用力
            Input(nFileNum, Ls)
            ' Plank group: two factors and the result, printed as Ls×Ln/(n+1)=Gk kN/m.
            Input(nFileNum, Ln)
            Input(nFileNum, Gk)

            .InsertString("脚手板的荷载标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("P", False)
            '文字文档，文字下标，标准文字结束
            WriteDownNote("2", False)

            .InsertString("=" & Format(Ls, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000") & "/", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(n + 1, "###0"), False)
            .InsertString("=" & Format(Gk, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '确定小横杆的基本的有关计算参数，并计算总的作用力

            Input(nFileNum, Ls)
            ' Live group in the same pattern. The result overwrites Gk again.
            Input(nFileNum, Ln)
            Input(nFileNum, Gk)

            .InsertString("      活荷载标准值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("Q", False)
            '文字文档，两行文字间不空行
            .InsertString("=" & Format(Ls, "###0.000") & "×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(Ln, "###0.000") & "/", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(n + 1, "###0"), False)
            .InsertString("=" & Format(Gk, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' This group reads Ln before Ls, and the printed dead-load line uses that order. The
            ' five values are the two dead terms, the live standard value, factored dead q1 and
            ' factored live q2.
            Input(nFileNum, Ln)
            Input(nFileNum, Ls)
            Input(nFileNum, Gk)
            Input(nFileNum, Qk)
            Input(nFileNum, q2k)

            .InsertString("    静荷载的计算值  ", False)
            .InsertString("q", False)
            '下标标文字，默认文字起始
            WriteDownNote("1", False)
            ' Both dead terms use gfDeadL_XiShu, and Qk is shown as their factored sum.
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Ln, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Ls, "###0.000"), False)
            .InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("    活荷载的计算值  ", False)
            '文字文档，两行文字间不空行
            .InsertString("q", False)
            '下标标文字，默认文字起始
            WriteDownNote("2", False)
            '文字文档，两行文字间不空行
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Gk, "###0.000"), False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(16)
            ' Two fixed load-arrangement pictures follow, one for span moment and deflection and
            ' one for support moment, each followed by its caption.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_0.BMP", 100, 100, True, False)

            SetDefault(False)
            '写入文字标题
            WriteSpace(22)
            .InsertString("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)  '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22)
            '写入文字标题
            .InsertString("大横杆计算荷载组合简图(支座最大弯矩)", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '2.抗弯强度计算
            WriteT3("2.抗弯强度计算", False)
            '文字文档，两行文字间不空行
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            '文字文档，两行文字间不空行
            .InsertString("跨中最大弯矩计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("跨中最大弯矩为", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Span-moment group: dead q, live q, span and result. They print as
            ' (0.08×Ls+0.101×Qk)×Ln²=q2k.
            Input(nFileNum, Ls)
            Input(nFileNum, Qk)
            Input(nFileNum, Ln)
            Input(nFileNum, q2k)
            .InsertString("    M", False)
            WriteDownNote("1", False)
            .InsertString("=(0.08×" & Format(Ls, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString("0.101×" & Format(Qk, "###0.000") & ")×", False)
            .InsertString(Format(Ln, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN.m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("支座最大弯矩计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            WriteSpace(4)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertString("支座最大弯矩为", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Support-moment group in the same read order. The print uses 0.10 and 0.117 and a
            ' leading minus sign.
            Input(nFileNum, Ls)
            Input(nFileNum, Qk)
            Input(nFileNum, Ln)
            Input(nFileNum, q2k)

            .InsertString("    M", False)
            WriteDownNote("2", False)
            .InsertString("=-(0.10×" & Format(Ls, "###0.000") & "+", False)
            '文字文档，两行文字间不空行
            .InsertString("0.117×" & Format(Qk, "###0.000") & ")×", False)
            .InsertString(Format(Ln, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN.m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Ls receives whichever moment the file writer chose as governing. This routine does
            ' not compare the two moments itself.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, q2k)


            ' The nMark_GuiFan rule is the same as in CalBigPole2: 0, 2 or 3 print the γ0 factor
            ' gfImp_XiShu, and anything else prints plain M/W.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D("    " & "σ=γ" & "&0&" & "M/W = " & _
                     Format(gfImp_XiShu, "###0.000") & "×" & Format(Ls, "###0.000") & "×10" & "#6#", False, False)
            Else
                WriteZW_U_D("    " & "σ=M" & "/W = " & _
                Format(Ls, "###0.000") & "×10" & "#6#", False, False)
            End If

            .InsertString("/" & Format(Ln, "###0.0"), False)
            .InsertString("=" & Format(q2k, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' nOpt = 1 prints the pass text. Any other value prints the failure text and clears
            ' gblnOpt.
            Input(nFileNum, nOpt)
            If nOpt = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & _
                       "N/mm" & "#2#" & ",满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & _
                       "N/mm" & "#2#" & ",不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If

            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            SetDefault(False)

            '3.挠度计算
            WriteT3("3.挠度计算", False)
            '文字文档，两行文字间不空行
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("计算公式如下:", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)

            SetDefault(False)

            ' Standard-load group: two dead terms, the live standard value and the dead sum,
            ' printed as Ls+Ln=q2k.
            Input(nFileNum, Ls)
            Input(nFileNum, Ln)
            Input(nFileNum, Qk)
            Input(nFileNum, q2k)

            ' This extra empty line puts the load lines below the formula picture.
            .InsertLineString("", False)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            '下标，标准文字开始
            WriteDownNote("1", False)
            .InsertString("=" & Format(Ls, "###0.000") & "+", False)
            .InsertString(Format(Ln, "###0.000"), False)
            .InsertString("=" & Format(q2k, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            '下标，标准文字开始
            WriteDownNote("2", False)
            .InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Deflection group, six values. They print as
            ' (0.677×Ls+0.990×q1k)×Ln⁴/(100×Qk×10⁵×Gk)=Mq1k, so the result is the last read, not
            ' Qk.
            Input(nFileNum, Ls)
            Input(nFileNum, q1k)
            Input(nFileNum, Ln)
            Input(nFileNum, Qk)
            Input(nFileNum, Gk)
            Input(nFileNum, Mq1k)


            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            .InsertString("    V=(0.677×", False)
            .InsertString(Format(Ls, "###0.000") & "+0.990×", False)
            '文字文档，两行文字间不空行
            .InsertString(Format(q1k, "###0.000") & ")×", False)
            ' The span is shown with one decimal, Qk with two and Gk with one, so small values may
            ' round visibly in the report.
            .InsertString(Format(Ln, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(Qk, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(Gk, "###0.0") & ")", False)
            .InsertString("=" & Format(Mq1k, "###0.000") & "mm", False)
            '文字文档，一行文字后空一行
            .InsertLineString("", False)

            ' Ls is the span for the "/150 and 10mm" limit text, and nOpt carries the deflection
            ' verdict.
            Input(nFileNum, Ls)
            Input(nFileNum, nOpt)
            If nOpt = 1 Then
                '设置“背景”红色，不加粗
                SetRed_Color(False)

                WriteW("大横杆的最大挠度小于" & Format(Ls, "###0.0") & _
                              "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(Ls, "###0.0") & _
                        "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                ' A failed deflection check clears gblnOpt, as the strength check does.
                gblnOpt = False
            End If
            '文字文档，一行文字后空一行
            .InsertLineString("", False)
            '文字文档，设置为默认
            SetDefault(False)
        End With
    End Sub


End Class
