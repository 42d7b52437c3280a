' Writes the cantilever steel-beam section of a scaffold calculation report into the rich-text
' control frmTestMyControl.MyRechTxt1, taking every number from a file already open under nFileNum
' and read with sequential Input calls. WriteXuanBiLian presents the beam as a single span with an
' overhang and uses formula pictures from the BMP folder under strPath. WriteXuan22Lian presents
' it as a continuous beam and uses diagram files under strWork. Both methods need the file to hold
' its values in exactly the order they read them, so changing a read means changing whatever wrote
' the file. Pass flags read from the file choose the verdict text, and a failing check clears the
' shared gblnOpt flag.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SQLite

Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK

    '0510
    Private Sub WriteXuanBiLian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strPath As String)

        ' fSSSum holds the computed stresses and deflections read from the file. The method does
        ' no calculation of its own except one sum; each number it prints was prepared elsewhere
        ' and is only formatted here.
        Dim fSSSum As Single

        ' sBE, sBL, sM and sN are reused scratch slots, and their meaning changes with each group
        ' of reads below, so each group must be read in the order written.
        Dim sBE As Single
        Dim sBL As Single
        Dim sM As Single
        Dim sN As Single
        Dim sCalstrengthA As Single

        Dim nPass As Integer
        Dim nItem As Integer

        Dim BD As String = ""
        ' Consumes one leading record before any numbers; skipping it would shift every later
        ' Input by one field.
        Input(nFileNum, BD) '空行
        With frmTestMyControl.MyRechTxt1
            nItem = 1

            .InsertString("悬挑脚手架按照带悬臂的单跨梁计算", False)
            .InsertLineString("", False)
            .InsertString("悬出端C受脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16)
            ' The path is plain concatenation, so strPath must end with a separator: for example,
            ' "Root\" gives "Root\BMP\CAL_XT0.BMP".
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT0.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(24)
            .InsertString("悬臂单跨梁计算简图", False)
            .InsertLineString("", False)

            .InsertString("支座反力计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("支座弯矩计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("C点最大挠度计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT4.BMP", 100, 100, True, False)
            Call SetDefault(False)

            If nItem = 0 Then
                .InsertString("其中 k = m/l,k", False)
                WriteDownNote("l", False)

                .InsertString(" = m", False)
                WriteDownNote("l", False)

                .InsertString("/l。", False)
            Else
                ' Builds the definitions k = m/l, k1 = m1/l and k2 = m2/l, with each index written
                ' as a subscript through WriteDownNote.
                .InsertString("其中 k = m/l,k", False)
                WriteDownNote("l", False)

                .InsertString(" = m", False)
                WriteDownNote("l", False)

                .InsertString("/l,k", False)
                WriteDownNote("2", False)

                .InsertString(" = m", False)
                WriteDownNote("2", False)

                .InsertString("/l。", False)
            End If
            .InsertLineString("", False)

            ' Reads the overhang m, span l, and the two load offsets m1 and m2 in that order. The
            ' "###0" format rounds to whole millimetres, so 1250.6 prints as 1251.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sM)
            Input(nFileNum, sN)

            If nItem = 0 Then
                .InsertString("本工程算例中，m = " & Format(sBE, "###0") & "mm，", False)
                .InsertString("l = " & Format(sBL, "###0") & "mm，m", False)
                WriteDownNote("1", False)
                .InsertString(" = " & Format(sN, "###0") & "mm；", False)

            Else
                .InsertString("本工程算例中，m = " & Format(sBE, "###0") & "mm，", False)
                .InsertString("l = " & Format(sBL, "###0") & "mm，m", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(sM, "###0") & "mm，m", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(sN, "###0") & "mm；", False)
            End If
            .InsertLineString("", False)

            ' Reads the section's moment of inertia and then its section modulus. WriteUpNote adds
            ' the unit exponents after "cm".
            Input(nFileNum, sBE)
            Input(nFileNum, sBL) '按照荷载的最大值

            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(sBE, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面模量(抵抗矩) W = ", False)
            .InsertString(Format(sBL, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' Three values are read but only the third is shown. The first two must still be read
            ' to keep the file position aligned.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sN) '按照荷载的最大值

            ' nType_Tiao chooses only the label and symbol: 0 prints N, and any other value prints
            ' P. The number shown is the same.
            If nType_Tiao = 0 Then '连梁
                .InsertString("受脚手架作用集中强度计算荷载 N=", False)
                .InsertString(Format(sN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("受脚手架作用传递集中力 P=", False)
                .InsertString(Format(sN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If

            ' The self-weight line prints sBE as a factor in the expression and sBL as its result.
            ' Both come from the file, so the product is not recomputed here.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            .InsertString("水平钢梁自重强度计算荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(sBE, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(sBL, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            ' Each ratio line prints "a/b=c" with all three numbers read from the file. No
            ' division happens here, so c is shown exactly as stored.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sN)
            .InsertString("    k=", False)
            .InsertString(Format(sBE, "###0.00") & "/", False)
            .InsertString(Format(sBL, "###0.00") & "=", False)
            .InsertString(Format(sN, "###0.00"), False)
            .InsertLineString("", False)

            Call SetDefault(False)
            ' All three values are read before the branch, so the file stays aligned whichever
            ' text is emitted.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sN)

            If nItem = 0 Then

            Else
                .InsertString("    k", False)
                WriteDownNote("l", False)

                .InsertString("=" & Format(sBE, "###0.00") & "/", False)
                .InsertString(Format(sBL, "###0.00") & "=", False)
                .InsertString(Format(sN, "###0.00"), False)
                .InsertLineString("", False)
            End If

            ' The subscript on this last ratio depends on nItem: 1 or 2.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sN)
            .InsertString("    k", False)
            If nItem = 0 Then
                WriteDownNote("1", False)
            Else
                WriteDownNote("2", False)
            End If

            .InsertString("=" & Format(sBE, "###0.00") & "/", False)
            .InsertString(Format(sBL, "###0.00") & "=", False)
            .InsertString(Format(sN, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("代入公式，经过计算得到", False)
            .InsertLineString("", False)

            ' Reads reaction RA, reaction RB and moment MA, all printed to three decimals.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sN)

            .InsertString("支座反力 R", False)
            WriteDownNote("A", False)

            .InsertString("=" & Format(sBE, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("支座反力 R", False)
            WriteDownNote("B", False)

            .InsertString("=" & Format(sBL, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩 M", False)
            WriteDownNote("A", False)

            .InsertString("=" & Format(sN, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Reads the moment, the section modulus, the resulting bending stress and a
            ' coefficient, in that order.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, fSSSum)
            Input(nFileNum, sN)

            .InsertLineString("抗弯计算强度:", False)
            ' When nMark_GuiFan is 0, 2 or 3, the formula includes the factor gfImp_XiShu in front
            ' of M. Any other value prints the formula without it.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then '0是0.89版本，1是0.93版本、2是 JGJ130-2011，3是深基坑
                Call WriteZW_U_D(" f = γ&0&M/γW = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(sBE, "###0.000"), False, False)
            Else
                .InsertString(" f = M/γW = " & Format(sBE, "###0.000"), False)
            End If
            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' When the coefficient read from the file is above 1.0, it appears as the divisor
            ' factor and the limit shown is fixed at 215. For example, 1.07 with W=141.0 gives
            ' "/(1.07×141.0". Otherwise the divisor reads "1.0×" and the limit comes from
            ' fSteelT_Strength.
            If sN > 1.0 Then   '扭矩大于1 时
                sCalstrengthA = 215
                .InsertString("/(" & Format(sN, "###0.00"), False)
                .InsertString("×" & Format(sBL, "###0.0"), False)
            Else
                sCalstrengthA = fSteelT_Strength
                .InsertString("/(1.0×" & Format(sBL, "###0.0"), False)
            End If
            .InsertString(")=" & Format(fSSSum, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Only a flag of 1 counts as passing. Any other value prints the failure advice and
            ' clears gblnOpt for the caller.
            Input(nFileNum, nPass)
            If nPass = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(sCalstrengthA, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(sCalstrengthA, "###0.0") & "N/mm#2#,不满足要求! 建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
            ' This is the only value the method computes. The two load parts are added for
            ' display, so 3.20 and 1.50 print as "3.20+1.50=4.70kN".
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)

            .InsertString("受脚手架作用集中计算荷载 N=", False)
            .InsertString(Format(sBE, "###0.00") & "+", False)
            .InsertString(Format(sBL, "###0.00") & "=", False)
            .InsertString(Format(sBE + sBL, "###0.00") & "kN", False)
            .InsertLineString("", False)

            Call SetDefault(False)
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            .InsertString("水平钢梁自重计算荷载 q=", False)
            .InsertString(Format(sBE, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(sBL, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            ' The maximum deflection is read ready-made and printed in millimetres to three
            ' decimals.
            Input(nFileNum, fSSSum)
            .InsertString("最大挠度 V", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(fSSSum, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' sBE is read before the standard's heading and later printed as the numerator of the
            ' "/250" deflection limit.
            Input(nFileNum, sBE)
            .InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", False)
            .InsertLineString("", False)
            ' The deflection verdict follows the same flag rule: 1 passes, and anything else fails
            ' and clears gblnOpt.
            Input(nFileNum, nPass)
            If nPass = 1 Then
                WriteW("水平支撑梁的最大挠度小于" & Format(sBE, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的最大挠度大于" & Format(sBE, "###0.0") & "/250,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub
    '=========================================================

    Private Sub WriteXuan22Lian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Models the beam as a continuous beam. It reads dimensions, section properties and loads,
        ' inserts five diagram files from strWork, then prints the support reactions, the maximum
        ' moment and the combined bending-plus-axial stress check.
        Dim sBE As Single
        Dim sBL As Single
        Dim sM As Single
        Dim sN As Single
        Dim sGLmax As Single
        Dim sCalstrengthA As Single
        Dim sArea As Single

        Dim nPass As Integer
        Dim nCountZhiChenDian As Integer
        Dim i As Integer

        Dim BD As String = ""
        ' Consumes the leading record so the first numeric read lands on the scaffold row spacing.
        Input(nFileNum, BD) '空行

        With frmTestMyControl.MyRechTxt1

            .InsertString("悬挑脚手架的水平钢梁按照带悬臂的连续梁计算。", False)
            .InsertLineString("", False)
            .InsertString("悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
            ' Reads the row spacing, the inner scaffold's distance to the wall, and the distance
            ' from the brace support point to the wall.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sM)
            .InsertString("本工程中，脚手架排距为", False)
            .InsertString(Format(sBE, "###0") & "mm，", False)
            .InsertString("内侧脚手架距离墙体", False)
            .InsertLineString(Format(sBL, "###0") & "mm，", False)
            .InsertString("支拉斜杆的支点距离墙体", False)
            .InsertString(" = " & Format(sM, "###0") & "mm，", False)
            .InsertLineString("", False)

            ' Reads the moment of inertia, the section modulus and the cross-sectional area, with
            ' unit exponents 4, 3 and 2 added after each "cm".
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sM)
            '20080404
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(sBE, "###0.00") & "cm", False)

            '20110826
            WriteUpNote("4", False)
            .InsertString("，截面抵抗矩W = ", False)
            .InsertString(Format(sBL, "###0.00") & "cm", False)
            '20110826
            WriteUpNote("3", False)
            .InsertString("，截面积A = ", False)
            .InsertString(Format(sM, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' Only the third value is printed as the concentrated load. The first two are read to
            ' keep the sequence aligned.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sM)
            If nType_Tiao = 0 Then '连梁
                .InsertString("受脚手架集中荷载 P=", False)
                .InsertString(Format(sM, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("受脚手架作用的联梁传递集中力 N=", False)
                .InsertString(Format(sM, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If

            ' As in the single-span method, the self-weight result is read, not computed from the
            ' printed factors.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            .InsertString("水平钢梁自重荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(sBE, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(sBL, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            WriteSpace(16)
            ' These diagram files are loaded from strWork rather than strPath, so strWork must end
            ' with a separator and must already contain the files.
            Call PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架示意图", False)
            .InsertLineString("", False)
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架计算简图", False)
            .InsertLineString("", False)

            .InsertString("经过连续梁的计算得到", False)
            .InsertLineString("", False)

            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁剪力图(kN)", False)
            .InsertLineString("", False)

            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁弯矩图(kN.m)", False)
            .InsertLineString("", False)

            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁变形图(mm)", False)
            .InsertLineString("", False)

            ' The reaction count comes from the file and drives how many further values are read.
            ' A count of zero or less prints only the heading and reads nothing.
            Input(nFileNum, nCountZhiChenDian)
            .InsertString("各支座对支撑梁的支撑反力由左至右分别为", False)
            .InsertLineString("", False)
            ' A comma comes before every reaction except the first, so a count of 3 yields
            ' "R1=…,R2=…,R3=…" on one line.
            For i = 1 To nCountZhiChenDian
                If i <> 1 Then
                    .InsertString(",", False)
                End If
                Input(nFileNum, sBE)
                .InsertString("R", False)
                Call WriteDownNote(Format(i, "###0"), False)
                .InsertString("=" & Format(sBE, "###0.000") & "kN", False)
            Next i
            .InsertLineString("", False)


            ' The maximum moment is read after all reactions, so it depends on the count above
            ' being correct.
            Input(nFileNum, sN)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(sN, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Reads six values in order: moment, section modulus, axial force, area, the resulting
            ' stress, and the coefficient that picks the divisor and limit.
            Input(nFileNum, sBE)
            Input(nFileNum, sBL)
            Input(nFileNum, sM)
            Input(nFileNum, sArea)
            Input(nFileNum, sGLmax) '按照荷载的最大值
            Input(nFileNum, sN)

            Call SetDefault(False)
            .InsertLineString("抗弯计算强度:", False)
            ' Under nMark_GuiFan 0, 2 or 3, both the bending and the axial terms carry
            ' gfImp_XiShu. The printed expression repeats the factor before the axial term further
            ' on.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then '0是0.89版本，1是0.93版本、2是 JGJ130-2011，3是深基坑
                Call WriteZW_U_D(" f = γ&0&M/γW + γ&0&N/A = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(sBE, "###0.000"), False, False)
            Else
                Call WriteZW_U_D(" f = M/γW + N/A = " & Format(sBE, "###0.000"), False, False)
            End If


            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' Here the coefficient is not printed. Above 1.0, the text uses a fixed 1.05 and the
            ' limit 215. Otherwise it uses 1.0 and fSteelT_Strength.
            If sN > 1.0 Then   '扭矩大于1 时
                sCalstrengthA = 215
                .InsertString("/(1.05×" & Format(sBL, "###0.0") & ")+", False)
            Else
                sCalstrengthA = fSteelT_Strength
                .InsertString("/(1.0×" & Format(sBL, "###0.0") & ")+", False)
            End If
            '新增
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then '0是0.89版本，1是0.93版本、2是 JGJ130-2011，3是深基坑
                ' Repeats the importance factor before the axial term, matching the form chosen
                ' above.
                Call WriteZW_U_D(Format(gfImp_XiShu, "###0.0") & "×", False, False)
            End If
            ' The axial term prints as force×1000/area. For example, 12.500 and 26.1 show as
            ' "12.500×1000/26.1".
            .InsertString(Format(sM, "###0.000") & "×1000", False)
            .InsertString("/" & Format(sArea, "###0.0"), False)

            ' The stress total is the value read from the file, not the sum of the printed terms.
            .InsertString("=" & Format(sGLmax, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' A flag of 1 passes. Any other value prints the failure advice and clears gblnOpt.
            Input(nFileNum, nPass)
            If nPass = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(sCalstrengthA, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(sCalstrengthA, "###0.0") & "N/mm#2#,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub

End Class
