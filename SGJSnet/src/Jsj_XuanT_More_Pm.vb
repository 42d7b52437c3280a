' Turns precomputed results into a formatted calculation report. The results are read field by
' field from an already open sequential file and written into the shared rich-text control on
' frmTestMyControl, with formula bitmaps taken from a BMP folder under the given path. Each
' routine consumes values with Input in a fixed order, so the writer of the file and these readers
' must agree field for field; one misplaced read shifts every later value. The numbers are only
' formatted and shown, never recomputed here. A failed check clears the shared flag gblnOpt, so
' the caller can tell that the design did not pass.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_XuanT_More

    Inherits ClsBK

    ''' <summary>
    ''' Writes the small cross bar section: load values, a loading sketch, bending stress and
    ''' deflection, with each formula's operands and result taken straight from the file. nW is the
    ''' count read after the header record. When nW is 0 only an explanation is written and no
    ''' further fields are consumed, so the file must then hold nothing more for this section. For
    ''' 1, 2 or 3 the matching bitmaps and divisors are chosen; any other nonzero value still reads
    ''' the same fields but shows no bitmap and no moment divisor.
    ''' </summary>
    Private Sub CalSmallPole1(ByVal nFileNum As Int32, ByVal strPath As String)
        '计算小横杆
        Dim fDeadL As Single, fLen As Single, fDist As Single
        Dim fStan As Single, strLine As String, nW As Integer
        Dim fDeadLZH As Single, nOpt As Integer
        Dim MyRech As MyRechTxt2
        ' The leading record is read only to move the file position onto nW.
        Input(nFileNum, strLine)
        Input(nFileNum, nW)
        ' All text goes into this one control in call order, so the order of the calls below is
        ' the order of the report.
        MyRech = frmTestMyControl.MyRechTxt1
        If nW = 0 Then
            MyRech.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            MyRech.InsertString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)
            MyRech.InsertLineString("", False)
        Else
            MyRech.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            MyRech.InsertString("大横杆在小横杆的上面。", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("用大横杆支座的最大反力计算值，", False)
            MyRech.InsertString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)
            MyRech.InsertLineString("", False)
            ' Section 1 consumes four groups of 3, 4, 4 and 4 fields; in each group the last field
            ' is the result printed after "=".
            WriteT3("1.荷载值计算", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("大横杆的自重标准值  ", False)
            MyRech.InsertString("P", False)
            WriteDownNote("1", False)
            MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fStan, "###0.000"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("脚手板的荷载标准值  ", False)
            MyRech.InsertString("P", False)
            WriteDownNote("2", False)
            MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fStan, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fDist, "###0.000") & "/", False)
            ' The divisor printed is nW+1, so nW=2 prints "/3". It is text only; the result after
            ' "=" comes from the file, not from this division.
            MyRech.InsertString(VB.Format(nW + 1, "###0"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("      活荷载标准值  ", False)
            MyRech.InsertString("Q", False)
            MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fStan, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fDist, "###0.000") & "/", False)
            MyRech.InsertString(VB.Format(nW + 1, "###0"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("      荷载的计算值  ", False)
            MyRech.InsertString("P", False)
            ' The design load is printed as the dead-load factor times each of the first two
            ' fields plus the live-load factor times the third, with both global factors shown to
            ' two decimals.
            MyRech.InsertString("=" & VB.Format(gfDeadL_XiShu, "###0.00") & "×" & _
                               VB.Format(fDeadL, "###0.000") & "+", False)
            MyRech.InsertString("" & VB.Format(gfDeadL_XiShu, "###0.00") & "×" & _
                              VB.Format(fStan, "###0.000") & "+", False)
            MyRech.InsertString("" & VB.Format(gfLiveL_XiShu, "###0.00") & "×" & _
                               VB.Format(fDist, "###0.000"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
            ' The sketch depends on nW: 1 uses the CAL_7 series, 2 the CAL_2 series and 3 the
            ' CAL_3 series. The same mapping picks the concentrated-load moment and deflection
            ' images below.
            WriteSpace(16)
            If nW = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_0.BMP", 100, 100, True, False)
            ElseIf nW = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_0.BMP", 100, 100, True, False)
            ElseIf nW = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_0.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(24)
            MyRech.InsertString("小横杆计算简图", False)
            MyRech.InsertLineString("", False)
            WriteT3("2.抗弯强度计算", False)
            MyRech.InsertString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("均布荷载最大弯矩计算公式如下:", False)
            MyRech.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)
            MyRech.InsertString("集中荷载最大弯矩计算公式如下:", False)
            MyRech.InsertLineString("", False)
            WriteSpace(4)
            If nW = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_3.BMP", 100, 100, True, False)
            ElseIf nW = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_3.BMP", 100, 100, True, False)
            ElseIf nW = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_3.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            ' Moment line: the dead-load factor times the first field, times the second field with
            ' an upper note "2", over 8, plus the third field times the second field over 4, 3 or
            ' 2 for nW 1, 2 or 3. With a second field of 1.05 and nW=1, the tail reads "1.050/4".
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("    M=(" & VB.Format(gfDeadL_XiShu, "###0.00") & "×" & _
                               VB.Format(fDeadL, "###0.000") & ")×", False)
            MyRech.InsertString((VB.Format(fStan, "###0.000")), False)
            WriteUpNote("2", False)
            MyRech.InsertString("/8+" & VB.Format(fDist, "###0.000") & "×", False)
            If nW = 1 Then
                MyRech.InsertString((VB.Format(fStan, "###0.000") & "/4"), False)
            ElseIf nW = 2 Then
                MyRech.InsertString((VB.Format(fStan, "###0.000") & "/3"), False)
            ElseIf nW = 3 Then
                MyRech.InsertString((VB.Format(fStan, "###0.000") & "/2"), False)
            End If
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN.m", False)
            MyRech.InsertLineString("", False)
            ' Stress line: the first field, then "×10" with upper note 6, divided by the second
            ' field shown to one decimal, then the result in N/mm with upper note 2.
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("    σ=" & VB.Format(fDeadL, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            MyRech.InsertString("/" & VB.Format(fStan, "###0.0"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MyRech.InsertLineString("", False)
            ' nOpt is a flag from the file, not a comparison made here. A value of 1 prints the
            ' pass text with fSteelT_Strength as the limit; any other value prints the failure
            ' advice and clears gblnOpt.
            Input(nFileNum, nOpt)
            If nOpt = 1 Then
                SetRed_Color(False)
                WriteW("小横杆的计算强度小于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("小横杆的计算强度大于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                ' Neither routine sets gblnOpt back to True, so one failure stays recorded for the
                ' rest of the report.
                gblnOpt = False
            End If
            MyRech.InsertLineString("", False)
            SetDefault(False)
            WriteT3("3.挠度计算", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("最大挠度考虑为小横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("均布荷载最大挠度计算公式如下:", False)
            MyRech.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)
            MyRech.InsertString("集中荷载最大挠度计算公式如下:", False)
            MyRech.InsertLineString("", False)
            WriteSpace(4)
            If nW = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_4.BMP", 100, 100, True, False)
            ElseIf nW = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_4.BMP", 100, 100, True, False)
            ElseIf nW = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_4.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            ' Self-weight deflection takes five fields: the load, the span (shown to two decimals
            ' with upper note 4), the factor after "384×" with "×10" and note 5, the fourth field,
            ' and the result in mm.
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fLen)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("小横杆自重均布荷载引起的最大挠度", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("    V", False)
            WriteDownNote("1", False)
            MyRech.InsertString("=5.0×" & VB.Format(fDeadL, "###0.000") & "×", False)
            MyRech.InsertString(VB.Format(fStan, "###0.00"), False)
            WriteUpNote("4", False)
            MyRech.InsertString("/(384×" & VB.Format(fDist, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            MyRech.InsertString("×" & VB.Format(fLen, "###0.000") & ")", False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.00") & "mm", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("集中荷载标准值", False)
            MyRech.InsertString("    P", False)
            MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "+", False)
            MyRech.InsertString(VB.Format(fStan, "###0.000") & "+", False)
            MyRech.InsertString(VB.Format(fDist, "###0.000"), False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDist)
            Input(nFileNum, fLen)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("    V", False)
            WriteDownNote("2", False)
            ' The concentrated-load deflection layout follows nW. For 1 it prints the load times
            ' the span three times over 48. For 2 it prints span×(3×span²−4×span²/9) over 72. For
            ' 3 it prints 19×load×span³ over 384. An unmatched nW prints no formula but still
            ' prints the result.
            If nW = 1 Then
                MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0") & "×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0") & "×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0"), False)
                MyRech.InsertString("/(48×" & VB.Format(fDist, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                MyRech.InsertString("×" & VB.Format(fLen, "###0.0") & ")", False)
            ElseIf nW = 2 Then
                MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0") & "×(3×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0"), False)
                WriteUpNote("2", False)
                MyRech.InsertString("-4×" & VB.Format(fStan, "###0.0"), False)
                WriteUpNote("2", False)
                MyRech.InsertString("/9)", False)
                MyRech.InsertString("/(72×" & VB.Format(fDist, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                MyRech.InsertString("×" & VB.Format(fLen, "###0.0") & ")", False)
            ElseIf nW = 3 Then
                MyRech.InsertString("=19×" & VB.Format(fDeadL, "###0.000") & "×", False)
                MyRech.InsertString(VB.Format(fStan, "###0.0"), False)
                WriteUpNote("3", False)
                MyRech.InsertString("/(384×" & VB.Format(fDist, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                MyRech.InsertString("×" & VB.Format(fLen, "###0.0") & ")", False)
            End If
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "mm", False)
            ' Three fields are consumed, but only the third, the sum V1+V2, is printed; the first
            ' two must still be read to keep later reads aligned.
            Input(nFileNum, fDeadL)
            Input(nFileNum, fStan)
            Input(nFileNum, fDeadLZH)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("最大挠度和", False)
            MyRech.InsertLineString("", False)
            MyRech.InsertString("    V=V", False)
            WriteDownNote("1", False)
            MyRech.InsertString("+V", False)
            WriteDownNote("2", False)
            MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "mm", False)
            MyRech.InsertLineString("", False)
            ' The first field is the span used in the limit text. A span of 1050 prints
            ' "1050.0/150与10mm", which is 7 mm against the 10 mm cap; nOpt again decides pass or
            ' fail.
            Input(nFileNum, fDeadL)
            Input(nFileNum, nOpt)
            If nOpt = 1 Then
                WriteW("小横杆的最大挠度小于" & VB.Format(fDeadL, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & VB.Format(fDeadL, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            MyRech.InsertLineString("", False)
            SetDefault(False)
        End If
        ' Clearing the local reference only drops this routine's handle; the control stays on the
        ' form for the next section.
        MyRech = Nothing
    End Sub
    ''' <summary>
    ''' Writes the fastener slip-resistance check: the rule R ≤ Rc, the bar self-weight, the plank
    ''' load, the live load and the design reaction R, then a three-way verdict. Unlike
    ''' CalSmallPole1 it has no nW=0 branch; nW is used only for the nW+1 divisor. The read order
    ''' (header, nW, groups of 3, 4, 4 and 4 fields, then nOpt) must match the file.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim fDeadL As Single, fDist As Single
        Dim fStan As Single, strLine As String, nW As Integer
        Dim fDeadLZH As Single, nOpt As Integer
        Dim MyRech As MyRechTxt2
        ' As in CalSmallPole1, the header record is consumed only to reach nW.
        Input(nFileNum, strLine)
        Input(nFileNum, nW)
        MyRech = frmTestMyControl.MyRechTxt1
        '*******************扣件抗滑承载力
        MyRech.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)
        WriteSpace(4)
        MyRech.InsertString("R ≤ R", False)
        WriteDownNote("c", False)
        MyRech.InsertLineString("", False)
        MyRech.InsertString("其中  R", False)
        WriteDownNote("c", False)
        MyRech.InsertString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
        MyRech.InsertLineString("", False)
        MyRech.InsertString("      R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        MyRech.InsertLineString("", False)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fStan)
        Input(nFileNum, fDeadLZH)
        MyRech.InsertString("横杆的自重标准值  ", False)
        MyRech.InsertString("  P", False)
        WriteDownNote("1", False)
        MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
        MyRech.InsertString(VB.Format(fStan, "###0.000"), False)
        MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fStan)
        Input(nFileNum, fDist)
        Input(nFileNum, fDeadLZH)
        MyRech.InsertString("脚手板的荷载标准值  ", False)
        MyRech.InsertString("P", False)
        WriteDownNote("2", False)
        MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
        MyRech.InsertString(VB.Format(fStan, "###0.000") & "×", False)
        MyRech.InsertString(VB.Format(fDist, "###0.000") & "/", False)
        MyRech.InsertString(VB.Format(nW + 1, "###0"), False)
        MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fStan)
        Input(nFileNum, fDist)
        Input(nFileNum, fDeadLZH)
        MyRech.InsertString("      活荷载标准值  ", False)
        MyRech.InsertString("Q", False)
        MyRech.InsertString("=" & VB.Format(fDeadL, "###0.000") & "×", False)
        MyRech.InsertString(VB.Format(fStan, "###0.000") & "×", False)
        MyRech.InsertString(VB.Format(fDist, "###0.000") & "/", False)
        MyRech.InsertString(VB.Format(nW + 1, "###0"), False)
        MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fStan)
        Input(nFileNum, fDist)
        Input(nFileNum, fDeadLZH)
        ' Same layout as the design load in CalSmallPole1, labelled R because it is the force the
        ' bar passes to the upright.
        MyRech.InsertString("      荷载的计算值  ", False)
        MyRech.InsertString("R", False)
        MyRech.InsertString("=" & VB.Format(gfDeadL_XiShu, "###0.00") & "×" & _
                           VB.Format(fDeadL, "###0.000") & "+", False)
        MyRech.InsertString("" & VB.Format(gfDeadL_XiShu, "###0.00") & "×" & _
                          VB.Format(fStan, "###0.000") & "+", False)
        MyRech.InsertString("" & VB.Format(gfLiveL_XiShu, "###0.00") & "×" & _
                           VB.Format(fDist, "###0.000"), False)
        MyRech.InsertString("=" & VB.Format(fDeadLZH, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        ' A value of 1 means a single fastener suffices. A value of 2 means a single one fails but
        ' a double one passes, which still counts as success and leaves gblnOpt untouched. Any
        ' other value is a failure that clears gblnOpt.
        Input(nFileNum, nOpt)
        If nOpt = 1 Then
            WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        ElseIf nOpt = 2 Then
            WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
        Else
            WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
            gblnOpt = False
        End If
        MyRech.InsertLineString("", False)
        SetDefault(False)
        ' The closing note on test results is written whatever the verdict was.
        MyRech.InsertString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
        MyRech.InsertLineString("", False)
        MyRech.InsertString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN；", False)
        MyRech.InsertLineString("", False)
        MyRech = Nothing
    End Sub
End Class
