' Builds the small-transverse-bar section of a scaffold calculation report by reading prepared
' values from an open file and writing text, formulas and diagram bitmaps into the rich text
' control on frmTestMyControl. Neither routine does the arithmetic itself: every operand and
' result is read with Input in a fixed order, so the file must list values in exactly the order
' the reads happen. Both routines use the shared factors gfDeadL_XiShu, gfLiveL_XiShu and
' gfImp_XiShu, the shared switch nMark_GuiFan and mdlPublic.fSteelT_Strength. On any failed check
' they clear the shared flag gblnOpt.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.io
Imports TXTextControl
Imports DevExpress

Partial Public Class Jsj_XuanT
  Inherits ClsBK

    ''' <summary>
    ''' Reports the case where the small bar lies on top of the large bars, so only a uniformly
    ''' distributed load is checked. nFileNum must be positioned at this section's label, and
    ''' strPath is prefixed directly to "BMP\..." image names.
    ''' </summary>
    Private Sub CalSmallPole2(nFileNum As Integer, strPath As String)
        '验算小横杆
        Dim strText As String, withVB As MyRechTxt2
        Dim fWk1 As Single, fWk3 As Single, fWk4 As Single
        Dim lfD_Gan_D As Single, lfD_Gan_Jian_D As Single
        Dim nJuli As Single, nJieDian As Integer
        Dim Gan_Ge_Shu As Integer
        '-------------读取文件 
        strText = ""
        ' The section label comes first, then the bar count. Both are read before anything else so
        ' that the later reads line up with the file.
        Input(nFileNum, strText) '小横杆驗算
        Input(nFileNum, Gan_Ge_Shu)

        ' withVB is only a local alias for the form's shared control, so all text lands in the one
        ' document that the other report routines also fill.
        withVB = frmTestMyControl.MyRechTxt1
        withVB.InsertLineString("", False)
        withVB.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
        withVB.InsertString("小横杆在大横杆的上面。", False)
        withVB.InsertLineString("", False)
        withVB.InsertString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)
        withVB.InsertLineString("", False)
        WriteT3("1.均布荷载值计算", False)
        ' The first value is the bar's self-weight, printed on its own. After this, lfD_Gan_D,
        ' nJuli and lfD_Gan_Jian_D are reused as scratch holders whose meaning changes with each
        ' group of reads.
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertString("小横杆的自重标准值  ", False)
        withVB.InsertString("P", False)
        WriteDownNote("1", False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN/m", False)
        withVB.InsertLineString("", False)
        ' Pattern for each load line: two operands, then the already computed result. Only the
        ' printed divisor comes from memory rather than from the file.
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertString("脚手板的荷载标准值  ", False)
        withVB.InsertString("P", False)
        WriteDownNote("2", False)
        withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
        withVB.InsertString(Format(nJuli, "###0.000") & "/", False)
        ' The divisor is the count plus one. With Gan_Ge_Shu = 2, for example, the line reads
        ' "a×b/3", while the result after "=" is still the value from the file.
        withVB.InsertString(Format(Gan_Ge_Shu + 1, "###0"), False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN/m", False)
        withVB.InsertLineString("", False)
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertString("      活荷载标准值  ", False)
        withVB.InsertString("Q", False)
        withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
        withVB.InsertString(Format(nJuli, "###0.000") & "/", False)
        withVB.InsertString(Format(Gan_Ge_Shu + 1, "###0"), False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN/m", False)
        withVB.InsertLineString("", False)
        ' Four reads: three load components and the factored total. The dead-load and live-load
        ' factors printed beside them are shared values, not file data.
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, fWk1)
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertString("      荷载的计算值  ", False)
        withVB.InsertString("q", False)
        withVB.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(lfD_Gan_D, "###0.000") & "+", False)
        withVB.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nJuli, "###0.000") & "+", False)
        withVB.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fWk1, "###0.000"), False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN/m", False)
        withVB.InsertLineString("", False)
        WriteSpace(16)
        ' strPath is joined without a separator, so it must already end with one for
        ' "BMP\CAL_1_A.BMP" to resolve. Each picture is followed by SetDefault, the same call that
        ' follows every verdict.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(24)
        withVB.InsertString("小横杆计算简图", False)
        withVB.InsertLineString("", False)
        WriteT3("2.抗弯强度计算", False)
        withVB.InsertString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
        withVB.InsertLineString("", False)
        withVB.InsertString("计算公式如下:", False)
        withVB.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        'Cal
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, lfD_Gan_Jian_D)
        ' Prints the uniform-load moment in the form q×L²/8. The squared length is shown with
        ' WriteUpNote("2"), and the moment itself is the third read.
        withVB.InsertString("M=" & Format(lfD_Gan_D, "###0.000") & "×", False)
        withVB.InsertString(Format(nJuli, "###0.000"), False)
        WriteUpNote("2", False)
        withVB.InsertString("/8", False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN.m", False)
        withVB.InsertLineString("", False)
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, lfD_Gan_Jian_D)
        ' Codes 0, 2 and 3 show the stress with the γ0 factor (gfImp_XiShu) in front of M. Any
        ' other value of nMark_GuiFan prints plain M/W. In both cases the stress value is read
        ' from the file rather than recomputed.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(lfD_Gan_D, "###0.000") & "×10#6#", False, False)
        Else
            WriteZW_U_D("    σ=M/W = " & Format(lfD_Gan_D, "###0.000") & "×10#6#", False, False)
        End If
        ' The section modulus W is the second value of this group. It is shown with one decimal,
        ' while the stress is shown with three.
        withVB.InsertString("/" & Format(nJuli, "###0.0"), False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        withVB.InsertLineString("", False)
        ' Only a read value of exactly 1 counts as passing. Any other integer, such as 0 or 2,
        ' takes the failing branch and prints the strength limit with the advice text.
        Input(nFileNum, nJieDian)
        If nJieDian = 1 Then
            WriteW("小横杆的计算强度小于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("小横杆的计算强度大于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
            ' The flag is only ever cleared here, never set back. Once any check fails, it stays
            ' False for whatever reads it afterwards.
            gblnOpt = False
        End If
        withVB.InsertLineString("", False)
        SetDefault(False)
        WriteT3("3.挠度计算", False)
        withVB.InsertLineString("", False)
        withVB.InsertString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
        withVB.InsertLineString("", False)
        withVB.InsertString("计算公式如下:", False)
        withVB.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        'Cal
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, fWk3)
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertLineString("", False)
        withVB.InsertString("荷载标准值", False)
        withVB.InsertString("q", False)
        withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "+", False)
        withVB.InsertString(Format(nJuli, "###0.000") & "+", False)
        withVB.InsertString(Format(fWk3, "###0.000"), False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN/m", False)
        withVB.InsertLineString("", False)
        ' Five reads feed the 5×q×L⁴/(384×…×10⁵×…) deflection line. The load, the span, the two
        ' stiffness values shown as fWk3 and fWk4, and the resulting deflection in mm, in that
        ' order.
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJuli)
        Input(nFileNum, fWk3)
        Input(nFileNum, fWk4)
        Input(nFileNum, lfD_Gan_Jian_D)
        withVB.InsertString("简支梁均布荷载作用下的最大挠度", False)
        withVB.InsertLineString("", False)
        withVB.InsertString("V=5.0×", False)
        withVB.InsertString(Format(lfD_Gan_D, "###0.000") & "×", False)
        withVB.InsertString(Format(nJuli, "###0.0"), False)
        WriteUpNote("4", False)
        withVB.InsertString("/(384×" & Format(fWk3, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        withVB.InsertString("×" & Format(fWk4, "###0.0") & ")", False)
        withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "mm", False)

        withVB.InsertLineString("", False)
        ' The span is read again only to print the "L/150 and 10mm" limit. It is followed by the
        ' pass flag, which uses the same rule of exactly 1 for a pass.
        Input(nFileNum, lfD_Gan_D)
        Input(nFileNum, nJieDian)
        If nJieDian = 1 Then
            WriteW("小横杆的最大挠度小于" & Format(lfD_Gan_D, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("小横杆的最大挠度大于" & Format(lfD_Gan_D, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
            gblnOpt = False
        End If
        withVB.InsertLineString("", False)
        SetDefault(False)
        ' Clears only the local reference. The form's control and the text already written to it
        ' stay in place.
        withVB = Nothing
    End Sub

    ''' <summary>
    ''' Reports the case where the large bars rest on the small bar, so their reactions act as point
    ''' loads plus the bar's own weight. The read sequence and the formulas depend on Gan_Ge_Shu.
    ''' </summary>
    Private Sub CalSmallPole1(nFileNum As Integer, strPath As String)
        '验算小横杆
        Dim strText As String, withVB As MyRechTxt2
        Dim fWk2 As Single, fWk1 As Single, fWk3 As Single, fWk4 As Single, fWk5 As Single, fWk6 As Single, fWk7 As Single
        Dim lfD_Gan_D As Single, lfD_Gan_Jian_D As Single
        Dim nJuli As Single, nJieDian As Integer
        Dim Gan_Ge_Shu As Integer
        '-------------读取文件 
        strText = ""
        Input(nFileNum, strText) '小横杆
        Input(nFileNum, Gan_Ge_Shu)

        withVB = frmTestMyControl.MyRechTxt1
        ' With a count of 0, only an explanatory sentence is written and nothing past the count is
        ' read. The file must therefore carry no further values for this section in that case.
        If Gan_Ge_Shu = 0 Then
            withVB.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            withVB.InsertString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)
            withVB.InsertLineString("", False)
        Else
            withVB.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            withVB.InsertString("大横杆在小横杆的上面。", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("用大横杆支座的最大反力计算值，", False)
            withVB.InsertString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)
            withVB.InsertLineString("", False)
            WriteT3("1.荷载值计算", False)
            ' Read order differs from CalSmallPole2. Here the two operands come first and the
            ' result comes third (fWk5, lfD_Gan_D, then lfD_Gan_Jian_D), and the results are
            ' printed in kN as point loads.
            Input(nFileNum, fWk5)
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            withVB.InsertString("大横杆的自重标准值  ", False)
            withVB.InsertString("P", False)
            WriteDownNote("1", False)
            withVB.InsertString("=" & Format(fWk5, "###0.000") & "×", False)
            withVB.InsertString(Format(lfD_Gan_D, "###0.000"), False)
            withVB.InsertString("=" & Format(lfD_Gan_Jian_D, "###0.000") & "kN", False)
            withVB.InsertLineString("", False)
            ' Each of the next load lines reads three operands and then its result. The printed
            ' "/count+1" divisor is the only term taken from memory.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, nJuli)
            Input(nFileNum, fWk6)
            withVB.InsertString("脚手板的荷载标准值  ", False)
            withVB.InsertString("P", False)
            WriteDownNote("2", False)
            withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
            withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "×", False)
            withVB.InsertString(Format(nJuli, "###0.000") & "/", False)
            withVB.InsertString(Format(Gan_Ge_Shu + 1, "###0"), False)
            withVB.InsertString("=" & Format(fWk6, "###0.000") & "kN", False)
            withVB.InsertLineString("", False)
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, nJuli)
            Input(nFileNum, fWk7)
            withVB.InsertString("      活荷载标准值  ", False)
            withVB.InsertString("Q", False)
            withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
            withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "×", False)
            withVB.InsertString(Format(nJuli, "###0.000") & "/", False)
            withVB.InsertString(Format(Gan_Ge_Shu + 1, "###0"), False)
            withVB.InsertString("=" & Format(fWk7, "###0.000") & "kN", False)
            withVB.InsertLineString("", False)
            ' The factored point load P uses the dead-load factor on the first two parts and the
            ' live-load factor on the third. fWk4 holds the file's total.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, nJuli)
            Input(nFileNum, fWk4)
            withVB.InsertString("      荷载的计算值  ", False)
            withVB.InsertString("P", False)
            withVB.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(lfD_Gan_D, "###0.000") & "+", False)
            withVB.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(lfD_Gan_Jian_D, "###0.000") & "+", False)
            withVB.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nJuli, "###0.000"), False)
            withVB.InsertString("=" & Format(fWk4, "###0.000") & "kN", False)
            withVB.InsertLineString("", False)
            WriteSpace(16)
            ' Counts 1, 2 and 3 pick the CAL_7, CAL_2 and CAL_3 diagram families. For any other
            ' positive count no picture is inserted, although every read below still happens.
            If Gan_Ge_Shu = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_0.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_0.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_0.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(24)
            withVB.InsertString("小横杆计算简图", False)
            withVB.InsertLineString("", False)
            WriteT3("2.抗弯强度计算", False)
            withVB.InsertString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("均布荷载最大弯矩计算公式如下:", False)
            withVB.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)
            withVB.InsertString("集中荷载最大弯矩计算公式如下:", False)
            withVB.InsertLineString("", False)
            WriteSpace(4)
            If Gan_Ge_Shu = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_3.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_3.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_3.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            'Cal
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, nJuli)
            Input(nFileNum, fWk4)
            withVB.InsertString("    M=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(lfD_Gan_D, "###0.000") & ")×", False)
            withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000"), False)
            WriteUpNote("2", False)
            withVB.InsertString("/8+" & Format(nJuli, "###0.000") & "×", False)
            ' The point-load divisor depends on the count. With one bar the term prints as P×L/4,
            ' with two as P×L/3, and with three as P×L/2. Any other count prints no divisor, but
            ' the total read next is shown anyway.
            If Gan_Ge_Shu = 1 Then
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "/4", False)
            ElseIf Gan_Ge_Shu = 2 Then
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "/3", False)
            ElseIf Gan_Ge_Shu = 3 Then
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "/2", False)
            End If
            withVB.InsertString("=" & Format(fWk4, "###0.000") & "kN.m", False)
            withVB.InsertLineString("", False)
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, fWk4)
            ' Same code-dependent stress display as in CalSmallPole2. The three reads are the
            ' moment, W and the stress.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(lfD_Gan_D, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(lfD_Gan_D, "###0.000") & "×10#6#", False, False)
            End If
            withVB.InsertString("/" & Format(lfD_Gan_Jian_D, "###0.0"), False)
            withVB.InsertString("=" & Format(fWk4, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            withVB.InsertLineString("", False)
            Input(nFileNum, nJieDian)
            ' Only this passing branch calls SetRed_Color(False) before the verdict. The failing
            ' branch goes straight to WriteW, and both are then followed by SetDefault.
            If nJieDian = 1 Then
                SetRed_Color(False)
                WriteW("小横杆的计算强度小于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("小横杆的计算强度大于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            withVB.InsertLineString("", False)
            SetDefault(False)
            WriteT3("3.挠度计算", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("最大挠度考虑为小横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("均布荷载最大挠度计算公式如下:", False)
            withVB.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)
            withVB.InsertString("集中荷载最大挠度计算公式如下:", False)
            withVB.InsertLineString("", False)
            WriteSpace(4)
            If Gan_Ge_Shu = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_4.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_4.BMP", 100, 100, True, False)
            ElseIf Gan_Ge_Shu = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_4.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            'Cal
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, fWk3)
            Input(nFileNum, fWk4)
            Input(nFileNum, fWk1)
            withVB.InsertString("小横杆自重均布荷载引起的最大挠度", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("    V", False)
            WriteDownNote("1", False)
            withVB.InsertString("=5.0×" & Format(lfD_Gan_D, "###0.000") & "×", False)
            withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.00"), False)
            WriteUpNote("4", False)
            withVB.InsertString("/(384×" & Format(fWk3, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            withVB.InsertString("×" & Format(fWk4, "###0.000") & ")", False)
            withVB.InsertString("=" & Format(fWk1, "###0.000") & "mm", False)
            ' Four reads give the unfactored point load P as three parts and their sum. Unlike the
            ' design P, no load factors are printed here.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, fWk3)
            Input(nFileNum, fWk1)

            withVB.InsertLineString("", False)
            withVB.InsertString("集中荷载标准值", False)
            withVB.InsertString("    P", False)
            withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "+", False)
            withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.000") & "+", False)
            withVB.InsertString(Format(fWk3, "###0.000"), False)
            withVB.InsertString("=" & Format(fWk1, "###0.000") & "kN", False)

            withVB.InsertLineString("", False)
            ' Five reads feed the second deflection, V2, from the point load. Their order is P,
            ' length, the two stiffness values and the result, whatever the count.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, fWk3)
            Input(nFileNum, fWk4)
            Input(nFileNum, fWk2)
            withVB.InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("    V", False)
            WriteDownNote("2", False)
            ' For one bar the length is printed three times, giving P×L×L×L/(48×…×10⁵×…).
            If Gan_Ge_Shu = 1 Then
                withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0") & "×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0") & "×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0"), False)
                withVB.InsertString("/(48×" & Format(fWk3, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                withVB.InsertString("×" & Format(fWk4, "###0.0") & ")", False)
            ElseIf Gan_Ge_Shu = 2 Then
                withVB.InsertString("=" & Format(lfD_Gan_D, "###0.000") & "×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0") & "×(3×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0"), False)
                WriteUpNote("2", False)
                withVB.InsertString("-4×" & Format(lfD_Gan_Jian_D, "###0.0"), False)
                WriteUpNote("2", False)
                withVB.InsertString("/9)", False)
                withVB.InsertString("/(72×" & Format(fWk3, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                withVB.InsertString("×" & Format(fWk4, "###0.0") & ")", False)
            ElseIf Gan_Ge_Shu = 3 Then
                withVB.InsertString("=19×" & Format(lfD_Gan_D, "###0.000") & "×", False)
                withVB.InsertString(Format(lfD_Gan_Jian_D, "###0.0"), False)
                WriteUpNote("3", False)
                withVB.InsertString("/(384×" & Format(fWk3, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                withVB.InsertString("×" & Format(fWk4, "###0.0") & ")", False)
            End If
            withVB.InsertString("=" & Format(fWk2, "###0.000") & "mm", False)
            ' Three values are consumed here to keep the file position. Only the last, the total
            ' deflection V1+V2, is printed.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, lfD_Gan_Jian_D)
            Input(nFileNum, fWk2)
            withVB.InsertLineString("", False)
            withVB.InsertString("最大挠度和", False)
            withVB.InsertLineString("", False)
            withVB.InsertString("    V=V", False)
            WriteDownNote("1", False)
            withVB.InsertString("+V", False)
            WriteDownNote("2", False)
            withVB.InsertString("=" & Format(fWk2, "###0.000") & "mm", False)
            withVB.InsertLineString("", False)
            ' The span is read once more for the "/150 and 10mm" limit text, then the pass flag,
            ' which follows the same rule of exactly 1 for a pass.
            Input(nFileNum, lfD_Gan_D)
            Input(nFileNum, nJieDian)
            If nJieDian = 1 Then
                WriteW("小横杆的最大挠度小于" & Format(lfD_Gan_D, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & Format(lfD_Gan_D, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            withVB.InsertLineString("", False)
            SetDefault(False)
        End If
        ' Reached on both paths, including the count-0 one. It drops only the local alias to the
        ' shared control.
        withVB = Nothing
    End Sub

End Class
