' Writes the small cross bar part of a scaffold calculation report, treating the bar as a simply
' supported beam, into the shared rich-text control on frmTestMyControl. Neither routine computes
' a load, moment, stress or deflection. Each routine only reads values that are already worked out
' from an open sequential file and prints them inside fixed formula text. The Input calls must
' follow the exact field order of that file, and a few Single variables are reused for different
' quantities in every block. Pass/fail flags read from the file choose the verdict text, and a
' failure clears the shared gblnOpt flag. CalSmallPole2 covers the uniformly loaded case, and
' CalSmallPole1 covers point loads from the longitudinal bars, where Minl picks the layout.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.DateAndTime
Imports TXTextControl

Partial Public Class Jsj_KouJianSH
    Inherits ClsBK

#Region "计算书部分"

    ''' <summary>
    ''' Prints the case where the small cross bar sits above the longitudinal bars and carries
    ''' boards and live load as a uniform load per metre. After the leading string and Minl it reads
    ''' exactly 29 fields, so the file must hold them in this order or every later value shifts.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' q1, Lb, p and p1 are scratch slots reused for unrelated quantities in each block, so
        ' only the position in the read sequence tells what a slot holds at a given line.
        Dim q1 As Single, p As Single, p1 As Single, Lb As Single, MyM As Single, deltaM As Single
        Dim Minl As Integer, Jc As Integer

        Dim Str As String = ""

        ' The first field is read into Str and never printed; reading it keeps the file position
        ' aligned so the next Input returns Minl.
        Input(nFileNum, Str)
        Input(nFileNum, Minl)

        ' All text and pictures go to this one control and are appended in call order, so the
        ' order of Insert and Write calls is the order of the report.
        Dim txRichTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        txRichTxt.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
        txRichTxt.InsertLineString("小横杆在大横杆的上面。", False)
        txRichTxt.InsertLineString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)

        '1--------------------------------------------------------
        WriteT3("1.均布荷载值计算", False)

        Input(nFileNum, q1)
        txRichTxt.InsertString("小横杆的自重标准值  ", False)
        txRichTxt.InsertString("P", False)
        WriteDownNote("1", False)
        txRichTxt.InsertLineString("=" & Format(q1, "###0.000") & "kN/m", False)

        ' Each load line reads its operands and its result together. The result p is printed as
        ' read, not recomputed, so the shown arithmetic agrees only if the file writer used the
        ' same operands.
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, p)
        txRichTxt.InsertString("脚手板的荷载标准值  ", False)
        txRichTxt.InsertString("P", False)
        WriteDownNote("2", False)
        txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
        txRichTxt.InsertString(Format(Lb, "###0.000") & "/", False)
        ' Minl+1 is printed as the divisor that shares the board and live load among the cross
        ' bars; for Minl = 2 the text shows "/3".
        txRichTxt.InsertString(Format(Minl + 1, "###0"), False)
        txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN/m", False)

        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, p)
        txRichTxt.InsertString("      活荷载标准值  ", False)
        txRichTxt.InsertString("Q", False)
        txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
        txRichTxt.InsertString(Format(Lb, "###0.000") & "/", False)
        txRichTxt.InsertString(Format(Minl + 1, "###0"), False)
        txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN/m", False)

        ' The design load is printed as 1.2×self weight + 1.2×board + 1.4×live. For 0.038, 0.105
        ' and 0.900 the terms are 0.0456 + 0.126 + 1.26 = 1.4316, which the "###0.000" format
        ' shows as "1.432".
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, p1)
        Input(nFileNum, p)
        txRichTxt.InsertString("      荷载的计算值  ", False)
        txRichTxt.InsertString("q", False)
        txRichTxt.InsertString("=1.2×" & Format(q1, "###0.000") & "+", False)
        txRichTxt.InsertString("1.2×" & Format(Lb, "###0.000") & "+", False)
        txRichTxt.InsertString("1.4×" & Format(p1, "###0.000"), False)
        txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN/m", False)

        Call WriteSpace(16, False)

        ' Bitmaps are loaded from a BMP folder by plain concatenation with strPath, so strPath
        ' must already end with a path separator.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)

        Call SetDefault(False)
        Call WriteSpace(24, False)

        Call txRichTxt.InsertLineString("小横杆计算简图", False)

        '2---------------------------------------------------
        Call WriteT3("2.抗弯强度计算", False)
        txRichTxt.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
        txRichTxt.InsertLineString("计算公式如下:", False)

        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, MyM)
        ' Prints M = q×L with the note "2" and "/8", the qL²/8 moment of a simply supported beam
        ' under uniform load. With q = 1.432 and L = 1.05 this is 1.432×1.1025/8 ≈ 0.197 kN.m, but
        ' the shown value is MyM as read.
        txRichTxt.InsertString("    M=" & Format(q1, "###0.000") & "×", False)
        txRichTxt.InsertString(Format(Lb, "###0.000"), False)
        WriteUpNote("2", False)
        txRichTxt.InsertString("/8", False)
        txRichTxt.InsertLineString("=" & Format(MyM, "###0.000") & "kN.m", False)
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, MyM)
        ' Stress is printed as the moment times 10 with note "6", divided by the value in Lb,
        ' which is formatted to one decimal here. This converts kN.m to N.mm for a result in N/mm.
        txRichTxt.InsertString("    σ=" & Format(q1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        txRichTxt.InsertString("/" & Format(Lb, "###0.0"), False)
        txRichTxt.InsertString("=" & Format(MyM, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        txRichTxt.InsertLineString("", False)
        ' Jc is a flag from the file. A value of 1 prints the pass message, and any other value
        ' prints the fail message and clears gblnOpt. The limit in the message is
        ' fSteelT_Strength, not a file value.
        Input(nFileNum, Jc)

        If Jc = 1 Then
            Call WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            Call WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
            ' These routines only ever clear gblnOpt and never set it back to True, so one failed
            ' check stays recorded after the report is written.
            gblnOpt = False
        End If
        txRichTxt.InsertLineString("", False)

        '3-------------------------------------------------
        Call WriteT3("3.挠度计算", False)
        txRichTxt.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
        txRichTxt.InsertLineString("计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' The deflection load adds the three components without the 1.2 and 1.4 factors used for
        ' strength, giving the characteristic value.
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, p1)
        Input(nFileNum, p)
        txRichTxt.InsertString("荷载标准值", False)
        txRichTxt.InsertString(" q", False)
        txRichTxt.InsertString("=" & Format(q1, "###0.000") & "+", False)
        txRichTxt.InsertString(Format(Lb, "###0.000") & "+", False)
        txRichTxt.InsertString(Format(p1, "###0.000"), False)
        txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN/m", False)
        Input(nFileNum, q1)
        Input(nFileNum, Lb)
        Input(nFileNum, p)
        Input(nFileNum, p1)
        Input(nFileNum, deltaM)
        txRichTxt.InsertLineString("简支梁均布荷载作用下的最大挠度", False)
        ' Printed as 5×q×L with note "4" over 384 times two factors, matching 5qL⁴/(384EI). Here p
        ' and p1 fill the denominator slots, and deltaM is the result in mm as read.
        txRichTxt.InsertString("    V=5.0×", False)
        txRichTxt.InsertString(Format(q1, "###0.000") & "×", False)
        txRichTxt.InsertString(Format(Lb, "###0.0"), False)
        WriteUpNote("4", False)
        txRichTxt.InsertString("/(384×" & Format(p, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        txRichTxt.InsertString("×" & Format(p1, "###0.0") & ")", False)
        txRichTxt.InsertLineString("=" & Format(deltaM, "###0.000") & "mm", False)

        ' q1 is reread here as the length shown in the "/150 and 10mm" limit, but the verdict
        ' itself comes only from Jc.
        Input(nFileNum, q1)
        Input(nFileNum, Jc)

        If Jc = 1 Then
            Call WriteW("小横杆的最大挠度小于" & Format(q1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            Call WriteW("小横杆的最大挠度大于" & Format(q1, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
            gblnOpt = False
        End If

        Call SetDefault(False)
        ' Setting the local to Nothing only drops this reference; the form's control keeps
        ' everything written into it.
        txRichTxt = Nothing
    End Sub

    ''' <summary>
    ''' Prints the case where the longitudinal bars rest on the small cross bar as point forces.
    ''' Minl = 0 prints a short note and reads nothing more. Values 1, 2 and 3 select the diagrams
    ''' and formulas. Any other nonzero value still reads all 42 following fields but inserts no
    ''' layout diagram and no point-load term.
    ''' </summary>
    Private Sub CalSmallPole1(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim q1 As Single, p As Single, p1 As Single, Lb As Single, a As Single, MyM As Single, deltaM As Single
        Dim Minl As Integer, Jc As Integer

        Dim Str As String = ""

        Input(nFileNum, Str)
        Input(nFileNum, Minl)

        Dim txRichTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        'KYKQ=0
        If Minl = 0 Then

            txRichTxt.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            txRichTxt.InsertLineString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)

            'KYKQ<>0
        Else

            txRichTxt.InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            txRichTxt.InsertLineString("大横杆在小横杆的上面。", False)
            txRichTxt.InsertString("用大横杆支座的最大反力计算值，", False)
            txRichTxt.InsertLineString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)

            '1--------------------------------------------------------
            WriteT3("1.荷载值计算", False)

            ' Loads in this routine are forces in kN, not kN/m. Each is a per-metre value times
            ' the longitudinal span, and for board and live load it is also times a and divided by
            ' Minl+1.
            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, p)

            txRichTxt.InsertString("大横杆的自重标准值  ", False)
            txRichTxt.InsertString("P", False)
            WriteDownNote("1", False)
            txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(Lb, "###0.000"), False)
            txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN", False)

            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, a)
            Input(nFileNum, p)

            txRichTxt.InsertString("脚手板的荷载标准值  ", False)
            txRichTxt.InsertString("P", False)
            WriteDownNote("2", False)
            txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(Lb, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(a, "###0.000") & "/", False)
            txRichTxt.InsertString(Format(Minl + 1, "###0"), False)
            txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN", False)

            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, a)
            Input(nFileNum, p)

            txRichTxt.InsertString("      活荷载标准值  ", False)
            txRichTxt.InsertString("Q", False)
            txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(Lb, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(a, "###0.000") & "/", False)
            txRichTxt.InsertString(Format(Minl + 1, "###0"), False)
            txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN", False)

            ' The factored point load follows the same 1.2/1.2/1.4 pattern as the uniform case. It
            ' is printed as P, the force passed on from the longitudinal bar supports.
            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, a)
            Input(nFileNum, p)

            txRichTxt.InsertString("      荷载的计算值  ", False)
            txRichTxt.InsertString("P", False)
            txRichTxt.InsertString("=1.2×" & Format(q1, "###0.000") & "+", False)
            txRichTxt.InsertString("1.2×" & Format(Lb, "###0.000") & "+", False)
            txRichTxt.InsertString("1.4×" & Format(a, "###0.000"), False)
            txRichTxt.InsertLineString("=" & Format(p, "###0.000") & "kN", False)

            Call WriteSpace(16, False)
            'KYKQ=1
            If (Minl = 1) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_0.BMP", 100, 100, True, False)

                'KYKQ=2
            ElseIf (Minl = 2) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_0.BMP", 100, 100, True, False)

                'KYKQ=3
            ElseIf (Minl = 3) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_0.BMP", 100, 100, True, False)

            End If

            Call SetDefault(False)
            Call WriteSpace(24, False)

            txRichTxt.InsertLineString("小横杆计算简图", False)

            '2------------------------------------------------------------
            WriteT3("2.抗弯强度计算", False)
            txRichTxt.InsertLineString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            txRichTxt.InsertLineString("均布荷载最大弯矩计算公式如下:", False)

            Call WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)

            Call SetDefault(False)

            txRichTxt.InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(4, False)

            If (Minl = 1) Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_3.BMP", 100, 100, True, False)
            ElseIf (Minl = 2) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_3.BMP", 100, 100, True, False)

            ElseIf (Minl = 3) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_3.BMP", 100, 100, True, False)

            End If

            Call SetDefault(False)

            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, p)
            Input(nFileNum, MyM)

            ' The moment is printed as the factored self-weight term 1.2q×L²/8 plus a point term
            ' P×L/k, with k = 4, 3, 2 for Minl = 1, 2, 3. For P = 2.0, L = 1.05 and Minl = 1 the
            ' point term is 2.0×1.05/4 = 0.525 kN.m. MyM is printed as read.
            txRichTxt.InsertString("M=(1.2×" & Format(q1, "###0.000") & ")×", False)
            txRichTxt.InsertString(Format(Lb, "###0.000"), False)
            WriteUpNote("2", False)
            txRichTxt.InsertString("/8+" & Format(p, "###0.000") & "×", False)
            'KYKQ=1
            If Minl = 1 Then

                txRichTxt.InsertString(Format(Lb, "###0.000") & "/4", False)
                ' KYKQ=2
            ElseIf Minl = 2 Then

                txRichTxt.InsertString(Format(Lb, "###0.000") & "/3", False)
                ' KYKQ=3
            ElseIf Minl = 3 Then

                txRichTxt.InsertString(Format(Lb, "###0.000") & "/2", False)
            End If
            txRichTxt.InsertLineString("=" & Format(MyM, "###0.000") & "kN.m", False)

            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, MyM)


            ' This inserted picture stands where CalSmallPole2 writes "σ=" before the stress
            ' expression.
            Call PowerBmp.InsertLaDing(strPath, 6, False)

            txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×10", False)

            WriteUpNote("6", False)

            txRichTxt.InsertString("/" & Format(Lb, "###0.0"), False)

            txRichTxt.InsertString("=" & Format(MyM, "###0.000") & "N/mm", False)

            WriteUpNote("2", False)

            txRichTxt.InsertLineString("", False)

            ' The same rule as the uniform case applies: Jc = 1 passes against fSteelT_Strength,
            ' and anything else fails and clears gblnOpt.
            Input(nFileNum, Jc)

            If Jc = 1 Then
                Call WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If

            txRichTxt.InsertLineString("", False)

            Call SetDefault(False)

            '3---------------------------------------------------------
            WriteT3("3.挠度计算", False)
            txRichTxt.InsertLineString("最大挠度考虑为小横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            txRichTxt.InsertLineString("均布荷载最大挠度计算公式如下:", False)

            Call WriteSpace(4, False)

            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)


            Call SetDefault(False)

            txRichTxt.InsertLineString("集中荷载最大挠度计算公式如下:", False)

            Call WriteSpace(4, False)

            If (Minl = 1) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_4.BMP", 100, 100, True, False)

            ElseIf (Minl = 2) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_4.BMP", 100, 100, True, False)

            ElseIf (Minl = 3) Then

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_3_4.BMP", 100, 100, True, False)

            End If

            Call SetDefault(False)

            ' Deflection is split into V1 from the bar's own uniform weight and V2 from the
            ' unfactored point load, and the sum is printed later. Every result is read from the
            ' file, not computed.
            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, p)
            Input(nFileNum, p1)
            Input(nFileNum, deltaM)

            txRichTxt.InsertLineString("小横杆自重均布荷载引起的最大挠度", False)
            txRichTxt.InsertString("    V", False)
            WriteDownNote("1", False)
            txRichTxt.InsertString("=5.0×" & Format(q1, "###0.000") & "×", False)
            txRichTxt.InsertString(Format(Lb, "###0.00"), False)
            WriteUpNote("4", False)
            txRichTxt.InsertString("/(384×" & Format(p, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            txRichTxt.InsertString("×" & Format(p1, "###0.000") & ")", False)
            txRichTxt.InsertLineString("=" & Format(deltaM, "###0.000") & "mm", False)

            ' The characteristic point load sums three components without load factors. The "+"
            ' between formatted strings concatenates them like "&".
            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, p1)
            Input(nFileNum, p)

            txRichTxt.InsertString("集中荷载标准值", False)
            txRichTxt.InsertString(" P", False)
            txRichTxt.InsertString("=" & Format(q1, "###0.000") + "+", False)
            txRichTxt.InsertString(Format(Lb, "###0.000") + "+", False)
            txRichTxt.InsertString(Format(p1, "###0.000"), False)
            txRichTxt.InsertLineString("=" & Format(p, "###0.000") + "kN", False)

            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, p)
            Input(nFileNum, p1)
            Input(nFileNum, deltaM)

            txRichTxt.InsertLineString("集中荷载标准值最不利分配引起的最大挠度", False)
            txRichTxt.InsertString("    V", False)
            WriteDownNote("2", False)
            ' The printed point-load deflection depends on Minl: P×L³/(48·…) for 1,
            ' P×L×(3L²−4L²/9)/(72·…) for 2, and 19×P×L³/(384·…) for 3. For L = 1.05, case 2 gives
            ' 3×1.1025 − 4.41/9 = 3.3075 − 0.49 = 2.8175 inside the brackets.
            If (Minl = 1) Then

                txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0") & "×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0") & "×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0"), False)
                txRichTxt.InsertString("/(48×" & Format(p, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                txRichTxt.InsertString("×" & Format(p1, "###0.0") & ")", False)
            ElseIf Minl = 2 Then

                txRichTxt.InsertString("=" & Format(q1, "###0.000") & "×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0") & "×(3×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0"), False)
                WriteUpNote("2", False)
                txRichTxt.InsertString("-4×" & Format(Lb, "###0.0"), False)
                WriteUpNote("2", False)
                txRichTxt.InsertString("/9)", False)
                txRichTxt.InsertString("/(72×" & Format(p, "###0.00") & "×10", False)
                WriteUpNote("5", False)
                txRichTxt.InsertString("×" & Format(p1, "###0.0") & ")", False)
            ElseIf Minl = 3 Then

                txRichTxt.InsertString("=19×" & Format(q1, "###0.000") & "×", False)
                txRichTxt.InsertString(Format(Lb, "###0.0"), False)
                WriteUpNote("3", False)
                txRichTxt.InsertString("/(384×" & Format(p, "###0.00") + "×10", False)
                WriteUpNote("5", False)
                txRichTxt.InsertString("×" & Format(p1, "###0.0") & ")", False)
            End If
            txRichTxt.InsertLineString("=" & Format(deltaM, "###0.000") & "mm", False)

            ' q1 and Lb are read only to advance past their fields. Only deltaM, the total V1+V2,
            ' appears in the report.
            Input(nFileNum, q1)
            Input(nFileNum, Lb)
            Input(nFileNum, deltaM)

            txRichTxt.InsertLineString("最大挠度和", False)
            txRichTxt.InsertString("    V=V", False)
            WriteDownNote("1", False)
            txRichTxt.InsertString("+V", False)
            WriteDownNote("2", False)
            txRichTxt.InsertLineString("=" & Format(deltaM, "###0.000") & "mm", False)

            ' q1 is the length shown in the "/150 and 10mm" limit, and Jc decides the verdict. On
            ' a pass, SetRed_Color is called before the message in this routine.
            Input(nFileNum, q1)
            Input(nFileNum, Jc)
            If (Jc = 1) Then
                Call SetRed_Color(False)
                Call WriteW("小横杆的最大挠度小于" & Format(q1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("小横杆的最大挠度大于" & Format(q1, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If

            txRichTxt.InsertLineString("", False)
            Call SetDefault(False)

        End If
        ' This only releases the local reference; the report stays in the form's control.
        txRichTxt = Nothing
    End Sub



#End Region

End Class
