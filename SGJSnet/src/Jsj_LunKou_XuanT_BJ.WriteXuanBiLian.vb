' Writes the steel-beam section of a cantilevered-scaffold calculation report into the rich text
' control on mdlPublic.frmTestMyControl. One sub covers a single-span beam with an overhang and
' the other a continuous beam with an overhang. Apart from one sum, neither sub calculates
' anything: each reads finished values in a fixed order from the file opened under nFileNum and
' lays them out as formula text, pictures and pass/fail verdicts. The Input calls must therefore
' match the file's record order exactly, because one missing or extra read shifts every later
' value. Both subs use shared class state: nMark_GuiFan picks the formula form, gfImp_XiShu and
' fSteelT_Strength appear in the text, and any failed check sets gblnOpt to False.
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports TXTextControl
Imports System.Data.SqlClient
Imports coreLib
Imports DevExpress.XtraTreeList
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK


    ''' <summary>
    ''' Reports the horizontal beam as a single span with an overhang. The report shows the diagrams
    ''' and formula pictures, then the geometry and section data, loads, k ratios, reactions, the
    ''' bending-stress check and the deflection check. The scratch variables m, L and P are reused
    ''' for each group of records, so a value is only valid until the next group is read. The
    ''' pictures are taken from strPath followed by "BMP\".
    ''' </summary>
    Private Sub WriteXuanBiLian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strPath As String)
        Dim strTemp As String
        Dim m As Single
        Dim L As Single
        Dim lAB As Single
        Dim m2 As Single
        Dim P As Single
        Dim lBS_м As Single
        Dim fImp As Single
        Dim fw As Single
        Dim nResult As Integer
        Dim i As Integer
        '悬支脚手架的水平钢梁按照悬臂梁计算
        strTemp = ""
        ' Reads the leading record so that the later reads line up with the data records; the
        ' value itself is not written to the report.
        Input(nFileNum, strTemp)

        With mdlPublic.frmTestMyControl.MyRechTxt1
            ' i is fixed at 1, so every If i = 0 test below takes its Else branch.
            i = 1

            .InsertString("悬挑脚手架按照带悬臂的单跨梁计算", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            .InsertString("悬出端C受脚手架荷载N的作用，里端B为与结构主体的锚固点。", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" + "CAL_XT0.BMP", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(24)
            .InsertString("悬臂单跨梁计算简图", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            .InsertString("支座反力计算公式", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" + "CAL_XT1.BMP", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" + "CAL_XT2.BMP", 100, 100, True, False)

            SetDefault(False)

            .InsertString("支座弯矩计算公式", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" + "CAL_XT3.BMP", 100, 100, True, False)

            SetDefault(False)

            .InsertString("C点最大挠度计算公式", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" + "CAL_XT4.BMP", 100, 100, True, False)

            SetDefault(False)

            If i = 0 Then
                .InsertString("其中 k = m/l,k", IsBold:=False)
                WriteDownNote("l", False)
                .InsertString(" = m", IsBold:=False)
                WriteDownNote("l", False)
                .InsertString("/l。", IsBold:=False)
            Else
                ' This branch defines k, the ratio with the "l" note, and the ratio with the "2"
                ' note.
                .InsertString("其中 k = m/l,k", IsBold:=False)
                WriteDownNote("l", False)

                .InsertString(" = m", IsBold:=False)
                WriteDownNote("l", False)
                .InsertString("/l,k", IsBold:=False)
                WriteDownNote("2", False)

                .InsertString(" = m", IsBold:=False)
                WriteDownNote("2", False)
                .InsertString("/l。", IsBold:=False)
            End If

            .InsertLineString("", IsBold:=False)
            Input(nFileNum, m) 'm 脚手架排距
            Input(nFileNum, L) 'L 水平支撑梁的纵距，也就是脚手架的立杆纵距；
            Input(nFileNum, lAB)
            Input(nFileNum, m2)

            If i = 0 Then
                .InsertString("本工程算例中，m = " + VB.Format(m, "###0") + "mm，", IsBold:=False)
                .InsertString("l = " + VB.Format(L, "###0") + "mm，m", IsBold:=False)
                WriteDownNote("1", False)
                .InsertString(" = " + VB.Format(m2, "###0") + "mm；", IsBold:=False)

            Else
                .InsertString("本工程算例中，m = " + VB.Format(m, "###0") + "mm，", IsBold:=False)
                .InsertString("l = " + VB.Format(L, "###0") + "mm，m", IsBold:=False)
                WriteDownNote("l", False)
                .InsertString(" = " + VB.Format(lAB, "###0") + "mm，m", IsBold:=False)
                WriteDownNote("2", False)
                .InsertString(" = " + VB.Format(m2, "###0") + "mm；", IsBold:=False)

            End If
            .InsertLineString("", IsBold:=False)


            ' The same scratch variables now hold the section properties. m is the moment of
            ' inertia and L the section modulus, printed in cm with exponent notes 4 and 3.
            Input(nFileNum, m) ':水平支撑梁的截面惯性矩I = m 
            Input(nFileNum, L) ':截面模量(抵抗矩)W = L 

            .InsertString("水平支撑梁的截面惯性矩I = ", IsBold:=False)
            .InsertString(VB.Format(m, "###0.00") & "cm", IsBold:=False)
            WriteUpNote("4", False)


            .InsertString("，截面模量(抵抗矩) W = ", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "cm", IsBold:=False)
            WriteUpNote("3", False)

            .InsertString("。", IsBold:=False)

            .InsertLineString("", IsBold:=False)

            ' This group has three records. Only the third, P, is printed; m and L are read only
            ' to move the file position past them.
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, P)

            ' nType_Tiao only chooses the label. A value of 0 prints the load as N, and any other
            ' value prints it as the transferred force P; the number is the same record either
            ' way.
            If nType_Tiao = 0 Then
                .InsertString("受脚手架作用集中强度计算荷载 N=", IsBold:=False)
                .InsertString(VB.Format(P, "###0.00") & "kN", IsBold:=False)
                .InsertLineString("", IsBold:=False)

            Else

                .InsertString("受脚手架作用传递集中力 P=", IsBold:=False)
                .InsertString(VB.Format(P, "###0.00") & "kN", IsBold:=False)
                .InsertLineString("", IsBold:=False)
            End If

            Input(nFileNum, m)
            Input(nFileNum, L)
            ' The product is not recomputed here. The factor gfDeadL_XiShu and the record m are
            ' shown as operands, and the result L comes from the file. The text is therefore only
            ' as consistent as the data the file holds.
            .InsertString("水平钢梁自重强度计算荷载 q=" + VB.Format(mdlPublic.gfDeadL_XiShu, "###0.00") + "×", IsBold:=False)
            .InsertString(VB.Format(m, "###0.00") & "×0.0001×7.85×10=", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "kN/m", IsBold:=False)

            .InsertLineString("", IsBold:=False)


            ' Each k line prints numerator, denominator and quotient, all taken from the file. For
            ' example, records 600, 1500 and 0.40 print "k=600.00/1500.00=0.40".
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, P)

            .InsertString("    k=", IsBold:=False)
            .InsertString(VB.Format(m, "###0.00") & "/", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "=", IsBold:=False)
            .InsertString(VB.Format(P, "###0.00"), IsBold:=False)

            .InsertLineString("", IsBold:=False)
            SetDefault(False)

            ' These three records must always be read to keep the file aligned, even in the i = 0
            ' case, which prints nothing from them.
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, P)

            If i = 0 Then
            Else
                .InsertString("    k", IsBold:=False)
                WriteDownNote("l", False)
                .InsertString("=" & VB.Format(m, "###0.00") & "/", IsBold:=False)
                .InsertString(VB.Format(L, "###0.00") & "=", IsBold:=False)
                .InsertString(VB.Format(P, "###0.00"), IsBold:=False)
                .InsertLineString("", IsBold:=False)
            End If

            ' The subscript on this k depends on i: it is "1" when i is 0 and "2" otherwise.
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, P)
            .InsertString("    k", IsBold:=False)

            If i = 0 Then
                WriteDownNote("1", False)
            Else
                WriteDownNote("2", False)
            End If

            .InsertString("=" & VB.Format(m, "###0.00") & "/", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "=", IsBold:=False)
            .InsertString(VB.Format(P, "###0.00"), IsBold:=False)

            .InsertLineString("", IsBold:=False)

            .InsertString("代入公式，经过计算得到", IsBold:=False)
            .InsertLineString("", IsBold:=False)


            ' The three records are the reaction at A, the reaction at B and the moment at A,
            ' printed in that order to three decimals.
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, P)

            .InsertString("支座反力 R", IsBold:=False)
            WriteDownNote("A", False)
            .InsertString("=" & VB.Format(m, "###0.000") & "kN", IsBold:=False)

            .InsertLineString("", IsBold:=False)

            .InsertString("支座反力 R", IsBold:=False)
            WriteDownNote("B", False)
            .InsertString("=" & VB.Format(L, "###0.000") & "kN", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            .InsertString("最大弯矩 M", IsBold:=False)
            WriteDownNote("A", False)
            .InsertString("=" & VB.Format(P, "###0.000") & "kN.m", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' The four records are the moment (m), the section modulus (L), the resulting stress
            ' (lBS_м) and the coefficient printed as γ (P). The printed formula takes the form
            ' m×10^6/(P×L) = lBS_м.
            Input(nFileNum, m)
            Input(nFileNum, L)
            Input(nFileNum, lBS_м)
            Input(nFileNum, P)

            .InsertLineString("抗弯计算强度:", False)

            ' With nMark_GuiFan 0, 2 or 3, the formula text includes gfImp_XiShu as a multiplier
            ' on M. Any other value leaves the factor out.
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                WriteZW_U_D(" f = γ&0&M/γW = " & VB.Format(gfImp_XiShu, "###0.0") & "×" & VB.Format(m, "###0.000"), False, False)
            Else
                .InsertString(" f = M/γW = " + VB.Format(m, "###0.000"), False)
            End If
            .InsertString("×10", IsBold:=False)
            WriteUpNote("6", False)
            ' P also decides the strength shown in the verdict. For example, P = 1.05 (over 1.0)
            ' gives 215 and prints "/(1.05×W". P = 1.0 or less gives fSteelT_Strength and prints a
            ' literal "1.0×".
            If P > 1.0 Then
                fImp = 215
                .InsertString("/(" & VB.Format(P, "###0.00"), IsBold:=False)
                .InsertString("×" & VB.Format(L, "###0.0"), IsBold:=False)
            Else
                fImp = fSteelT_Strength
                .InsertString("/(1.0×" & VB.Format(L, "###0.0"), IsBold:=False)
            End If
            .InsertString(")=" & VB.Format(lBS_м, "###0.000") & "N/mm", IsBold:=False)
            WriteUpNote("2", False)
            .InsertLineString("", IsBold:=False)

            ' The file's pass flag decides the verdict: 1 means pass, and any other value means
            ' fail. fImp only supplies the number quoted in the message.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & VB.Format(fImp, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & VB.Format(fImp, "###0.0") & "N/mm#2#,不满足要求! 建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                ' Clearing gblnOpt records that at least one check in the report failed; nothing
                ' here sets it back to True.
                gblnOpt = False

            End If

            .InsertLineString("", IsBold:=False)
            SetDefault(False)

            ' This sum is the only arithmetic in this sub. Records 3.00 and 2.50 print
            ' "3.00+2.50=5.50kN".
            Input(nFileNum, m)
            Input(nFileNum, L)
            .InsertString("受脚手架作用集中计算荷载 N=", IsBold:=False)
            .InsertString(VB.Format(m, "###0.00") & "+", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "=", IsBold:=False)
            .InsertString(VB.Format(m + L, "###0.00") & "kN", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            SetDefault(False)

            ' The deflection section repeats the self-weight line without the gfDeadL_XiShu factor
            ' that the strength section printed.
            Input(nFileNum, m)
            Input(nFileNum, L)

            .InsertString("水平钢梁自重计算荷载 q=", IsBold:=False)
            .InsertString(VB.Format(m, "###0.00") & "×0.0001×7.85×10=", IsBold:=False)
            .InsertString(VB.Format(L, "###0.00") & "kN/m", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' fw holds the maximum deflection from the file, printed in mm to three decimals.
            Input(nFileNum, fw) ':fw=最大挠度
            .InsertString("最大挠度 V", IsBold:=False)
            WriteDownNote("max", False)
            .InsertString("=" & VB.Format(fw, "###0.000") & "mm", IsBold:=False)
            .InsertLineString("", IsBold:=False)


            ' The record read into m is the span shown as the numerator of the "/250" limit in the
            ' verdict.
            Input(nFileNum, m)
            .InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' A second pass flag follows, with the same meaning as the first: 1 means pass, and
            ' any other value means fail and clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("水平支撑梁的最大挠度小于" & VB.Format(m, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的最大挠度大于" & VB.Format(m, "###0.0") & "/250,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", IsBold:=False)
            SetDefault(False)

        End With
    End Sub
    ''' <summary>
    ''' Reports the horizontal beam as a continuous beam with an overhang. The sub writes the
    ''' geometry, section and loads, then five pictures loaded directly from strWork (not from a
    ''' "BMP\" subfolder), a variable-length list of support reactions, and the combined
    ''' bending-plus-axial stress check. M1, L1 and s are reused as scratch variables for each group
    ''' of records.
    ''' </summary>
    Private Sub WriteXuan22Lian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim M1 As Single
        Dim L1 As Single
        Dim s As Single
        Dim n2 As Integer
        Dim nResult As Integer

        Dim Lx As Single
        Dim n3 As Integer
        Dim M As Single
        Dim lBS_м As Single
        Dim fImp As Single

        strTemp = ""
        ' Reads past the leading record so that the data records below line up.
        Input(nFileNum, strTemp)

        With mdlPublic.frmTestMyControl.MyRechTxt1
            .InsertString("悬挑脚手架的水平钢梁按照带悬臂的连续梁计算。", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            .InsertString("悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' These are three distances in mm: the scaffold row spacing, the inner scaffold's
            ' distance from the wall, and the distance of the tie-rod support point from the wall.
            Input(nFileNum, M1) 'M1 = 脚手架排距
            Input(nFileNum, L1) 'L1 = 内侧脚手架距离墙体
            Input(nFileNum, s) '支拉斜杆的支点距离墙体
            .InsertString("本工程中，脚手架排距为", IsBold:=False)
            .InsertString(VB.Format(M1, "###0") + "mm，", IsBold:=False)

            .InsertString("内侧脚手架距离墙体", IsBold:=False)
            .InsertLineString(VB.Format(L1, "###0") + "mm，", IsBold:=False)

            .InsertString("支拉斜杆的支点距离墙体", IsBold:=False)
            .InsertString(" = " + VB.Format(s, "###0") + "mm，", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' The section group holds the moment of inertia, the section modulus and the area,
            ' printed in cm with exponent notes 4, 3 and 2.
            Input(nFileNum, M1) '水平支撑梁的截面惯性矩I = m 
            Input(nFileNum, L1) '截面模量
            Input(nFileNum, s) '水平支撑梁的截面积

            .InsertString("水平支撑梁的截面惯性矩I = ", IsBold:=False)
            .InsertString(VB.Format(M1, "###0.00") & "cm", IsBold:=False)
            WriteUpNote("4", False)
            .InsertString("，截面抵抗矩W = ", IsBold:=False)
            .InsertString(VB.Format(L1, "###0.00") & "cm", IsBold:=False)
            WriteUpNote("3", False)


            .InsertString("，截面积A = ", IsBold:=False)
            .InsertString(VB.Format(s, "###0.00") & "cm", IsBold:=False)
            WriteUpNote("2", False)
            .InsertString("。", IsBold:=False)
            .InsertLineString("", IsBold:=False)


            ' Only the third record, s, is printed as the load; nType_Tiao only switches its label
            ' between P and N.
            Input(nFileNum, M1)
            Input(nFileNum, L1)
            Input(nFileNum, s)

            If nType_Tiao = 0 Then
                .InsertString("受脚手架集中荷载 P=", IsBold:=False)
                .InsertString(VB.Format(s, "###0.00") & "kN", IsBold:=False)
                .InsertLineString("", IsBold:=False)
            Else
                .InsertString("受脚手架作用的联梁传递集中力 N=", IsBold:=False)
                .InsertString(VB.Format(s, "###0.00") & "kN", IsBold:=False)
                .InsertLineString("", IsBold:=False)
            End If

            ' As in the single-span report, the self-weight result L1 is read from the file and
            ' not computed from M1.
            Input(nFileNum, M1)
            Input(nFileNum, L1)
            .InsertString("水平钢梁自重荷载 q=" + VB.Format(mdlPublic.gfDeadL_XiShu, "###0.00") + "×", IsBold:=False)
            .InsertString(VB.Format(M1, "###0.00") & "×0.0001×7.85×10=", IsBold:=False)
            .InsertString(VB.Format(L1, "###0.00") & "kN/m", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(28)
            .InsertString("悬挑脚手架示意图", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(28)
            .InsertString("悬挑脚手架计算简图", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            .InsertString("经过连续梁的计算得到", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁剪力图(kN)", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁弯矩图(kN.m)", IsBold:=False)
            .InsertLineString("", IsBold:=False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁变形图(mm)", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' n2 is the number of reaction records that follow. If n2 is 0 or less, the loop does
            ' not run and only the heading line is written.
            Input(nFileNum, n2)
            .InsertString("各支座对支撑梁的支撑反力由左至右分别为", IsBold:=False)
            .InsertLineString("", IsBold:=False)

            ' A comma goes before every entry except the first. For example, n2 = 3 prints
            ' R1=…,R2=…,R3=… on one line.
            For n3 = 1 To n2
                If n3 <> 1 Then
                    .InsertString(",", IsBold:=False)
                End If
                Input(nFileNum, M1)
                .InsertString("R", IsBold:=False)
                WriteDownNote(VB.Format(n3, "###0"), False)
                .InsertString("=" & VB.Format(M1, "###0.000") & "kN", IsBold:=False)
            Next n3
            .InsertLineString("", IsBold:=False)

            Input(nFileNum, M) '最大弯矩
            .InsertString("最大弯矩 M", IsBold:=False)
            WriteDownNote("max", False)
            .InsertString("=" & VB.Format(M, "###0.000") & "kN.m", IsBold:=False)
            .InsertLineString("", IsBold:=False)


            ' Six records follow: the moment (M1), the section modulus (L1), the axial force (s),
            ' the area (lBS_м), the resulting stress (M) and the coefficient test value (Lx). The
            ' printed formula is M1×10^6/(γ×L1) + s×1000/lBS_м = M.
            Input(nFileNum, M1)
            Input(nFileNum, L1)
            Input(nFileNum, s)
            Input(nFileNum, lBS_м)
            Input(nFileNum, M)

            Input(nFileNum, Lx)

            SetDefault(False)
            .InsertLineString("抗弯计算强度:", False)

            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                WriteZW_U_D(" f = γ&0&M/γW + γ&0&N/A = " & VB.Format(gfImp_XiShu, "###0.0") & "×" & VB.Format(M1, "###0.000"), False, False)
            Else
                WriteZW_U_D(" f = M/γW + N/A = " & VB.Format(M1, "###0.000"), False, False)
            End If
            .InsertString("×10", IsBold:=False)
            WriteUpNote("6", False)

            ' Unlike the single-span report, this check does not print Lx itself. A value over 1.0
            ' prints a fixed 1.05 and selects 215; otherwise it prints 1.0 and uses
            ' fSteelT_Strength.
            If Lx > 1.0 Then
                fImp = 215
                .InsertString("/(1.05×" & VB.Format(L1, "###0.0") & ")+", IsBold:=False)
            Else
                fImp = fSteelT_Strength
                .InsertString("/(1.0×" & VB.Format(L1, "###0.0") & ")+", IsBold:=False)
            End If

            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                WriteZW_U_D(VB.Format(gfImp_XiShu, "###0.0") & "×", False, False)
            End If

            .InsertString(VB.Format(s, "###0.000") & "×1000", IsBold:=False)

            .InsertString("/" & VB.Format(lBS_м, "###0.0"), IsBold:=False)
            .InsertString("=" & VB.Format(M, "###0.000") & "N/mm", IsBold:=False)
            WriteUpNote("2", False)
            .InsertLineString("", IsBold:=False)

            ' The pass flag from the file decides the verdict. Any value other than 1 reports
            ' failure and clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & VB.Format(fImp, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & VB.Format(fImp, "###0.0") & "N/mm#2#,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", IsBold:=False)
            SetDefault(False)

        End With
    End Sub
End Class
