' These three members of Jsj_TiaoDiaoSH_bak read values one by one with Input from a file that is
' already open as nFileNum, and write a beam calculation report into the rich text control
' frmTestMyControl.MyRechTxt1. Formula and diagram pictures are placed through PowerBmp. Each
' method reads fields in a fixed order and count that must match how the record was written, so it
' also reads values it never prints. The pass or fail conclusions come from flags stored in the
' file, not from a check done here, and a failing flag clears the shared gblnOpt.
Imports VB = Microsoft.VisualBasic
Imports stdole
Imports System.Runtime.InteropServices.Marshal
Imports TXTextControl
Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK

    ''' <summary>
    ''' Reads one record and writes nothing to the report. The only effect is to move the read
    ''' position of nFileNum past the record, so the next reader starts right after it.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sTitle As String = ""
        Dim f1, f2, t_wall, hbwe, y_distance, maxwalls_dis, t_print As Single
        Dim JZLB As Integer 'JZLB  1-表示计算   0-表示不计算
        Dim limit_n As Integer
        ' The title field comes first in every record and is read here only to step past it.
        Input(nFileNum, sTitle)
        Dim UsrRtf2 As MyRechTxt2
        UsrRtf2 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, JZLB)
        ' With a flag of 0 the record ends after this field, and nothing more is read.
        If JZLB = 0 Then '表示本层不计算
        Else
            '  挑架脚手架的脚手架荷载是通过附加主梁传递的集中力。
            '  里端支点为于墙体的拉结，里端支点相当於固定铰支座，为了安全，我们可以按简支考虑。
            '  附加主梁不设预应力受力前处於简支状态，所以我们可以按简支梁计算。
            Input(nFileNum, t_print)
            ' t_print, t_wall and hbwe are overwritten again and again. Only the number of reads
            ' and the order of the fields matter here, because each Input takes the next field in
            ' the file.
            Input(nFileNum, t_wall)
            Input(nFileNum, hbwe)
            Input(nFileNum, t_print)
            Input(nFileNum, t_print)
            Input(nFileNum, t_print)
            Input(nFileNum, t_print)
            Input(nFileNum, t_wall)
            Input(nFileNum, hbwe)
            Input(nFileNum, t_print)
            Input(nFileNum, t_wall)
            Input(nFileNum, t_print)
            Input(nFileNum, hbwe)
            Input(nFileNum, t_print)
            ' JZLB is read three times in a row. Only the third value decides how many trailing
            ' fields follow.
            Input(nFileNum, JZLB)
            Input(nFileNum, t_print)
            Input(nFileNum, JZLB)

            Input(nFileNum, JZLB)
            ' A flag of 0 takes two more fields and 1 takes seven. The values 2 to 7, and any
            ' other value, take none, so the record ends here.
            If JZLB = 0 Then
                Input(nFileNum, limit_n)
                Input(nFileNum, t_print)
            ElseIf JZLB = 1 Then
                Input(nFileNum, t_wall)
                Input(nFileNum, hbwe)
                Input(nFileNum, y_distance)
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                Input(nFileNum, maxwalls_dis)
                Input(nFileNum, limit_n)
            ElseIf JZLB = 2 Then
            ElseIf JZLB = 3 Then
            ElseIf JZLB = 4 Then
            ElseIf JZLB = 5 Then
            ElseIf JZLB = 6 Then
            ElseIf JZLB = 7 Then
            End If
        End If

        ' This only clears the local reference. The form's control is not affected.
        UsrRtf2 = Nothing
    End Sub

    '挑架悬臂单跨梁条件
    '挑架脚手架的脚手架荷载是通过附加支撑梁传递的集中力。支撑梁悬挂在墙上，里端支点相当於固定铰支座，所以我们可以按支座简支计算即悬空单跨梁计算。
    '附加支撑不设单向应力受力前处於简支状态，所以我们可以按简支梁计算。我们只要定性分析，意思意思附上荷载部份算是挑架的作用力。定量分析时，我们是算出了挑架的荷载作用效果，依据情况计算出总的(综合)的挑架作用力。余下为脚手架的规定的支撑梁计算公式。
    '较大的挠动变形不但使梁截面成为扭曲面，式平面内曲线的二阶导式之值远大於不可忽略，故我们以二点弯矩曲率公式简化为一阶导式计算。
    '脚手架单纯性水平钢管梁，因此只要按规定工字钢即可。
    Private Sub WriteXuanBiLian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strPath As String)
        Dim sTitle As String = ""
        Dim t_print1, t_print2, t_print3, limit_n, t_limit, t_result As Single
        Dim JZLB As Integer 'JZLB  1-表示计算   0-表示不计算
        Dim GCBS As Integer '工程参数,输入时,可为隐含;0-表示不考虑裙房;1-表示考虑裙房

        Input(nFileNum, sTitle)
        Dim UsrRtf2 As MyRechTxt2
        UsrRtf2 = frmTestMyControl.MyRechTxt1
        ' GCBS is read right after the title. A value of 0 selects the CAL_ST picture set and a
        ' single ratio k1. Any other value selects the CAL_XT set and adds the second ratio k2.
        Input(nFileNum, GCBS)

        UsrRtf2.InsertString("挑架脚手架按照带悬臂的单跨梁计算", False)
        UsrRtf2.InsertLineString("", False)
        UsrRtf2.InsertString("悬出端受脚手架荷载N的作用，里端为与主架体的锚固点，A为支点。", False)
        UsrRtf2.InsertLineString("", False)
        UsrRtf2.InsertLineString("", False)

        WriteSpace(16)
        If GCBS = 0 Then
            ' strPath is joined directly to "BMP\...", so it must end with a path separator, or
            ' the file name runs into the last folder name.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST0.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT0.BMP", 100, 100, True, False)
        End If
        ' SetDefault(False) follows every picture in this method, before text output goes on.
        SetDefault(False)
        WriteSpace(24)
        UsrRtf2.InsertString("挑架悬臂单跨梁计算简图", False)
        UsrRtf2.InsertLineString("", False)

        UsrRtf2.InsertString("支座反力计算公式", False)
        UsrRtf2.InsertLineString("", False)
        WriteSpace(4)
        If GCBS = 0 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST1.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST2.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT1.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT2.BMP", 100, 100, True, False)
        End If
        SetDefault(False)
        UsrRtf2.InsertString("支座弯矩计算公式", False)
        UsrRtf2.InsertLineString("", False)
        WriteSpace(4)
        If GCBS = 0 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST3.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT3.BMP", 100, 100, True, False)
        End If
        SetDefault(False)
        UsrRtf2.InsertString("C点最大挠度计算公式", False)
        UsrRtf2.InsertLineString("", False)
        WriteSpace(4)
        If GCBS = 0 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST4.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT4.BMP", 100, 100, True, False)
        End If
        SetDefault(False)
        If GCBS = 0 Then
            ' Both branches print the k and k1 definitions. The other branch adds k2 = m2/l, which
            ' matches the extra length printed below.
            UsrRtf2.InsertString("其中 k = m/l,k", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString(" = m", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString("/l。", False)
        Else
            UsrRtf2.InsertString("其中 k = m/l,k", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString(" = m", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString("/l,k", False)
            WriteDownNote("2", False)
            UsrRtf2.InsertString(" = m", False)
            WriteDownNote("2", False)
            UsrRtf2.InsertString("/l。", False)
        End If
        UsrRtf2.InsertLineString("", False)

        ' These four fields are m, l, a third length and limit_n. "###0" rounds to whole
        ' millimetres, so 1350.6 prints as 1351.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        Input(nFileNum, limit_n)
        If GCBS = 0 Then
            ' With GCBS = 0 the third field is read but not shown, and limit_n is printed as m1.
            ' The other branch prints the third field as m1 and limit_n as m2.
            UsrRtf2.InsertString("其中，m = " & Format(t_print1, "###0") & "mm，", False)
            UsrRtf2.InsertString("l = " & Format(t_print2, "###0") & "mm，m", False)
            WriteDownNote("1", False)
            UsrRtf2.InsertString(" = " & Format(limit_n, "###0") & "mm；", False)
        Else
            UsrRtf2.InsertString("其中，m = " & Format(t_print1, "###0") & "mm，", False)
            UsrRtf2.InsertString("l = " & Format(t_print2, "###0") & "mm，m", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString(" = " & Format(t_print3, "###0") & "mm，m", False)
            WriteDownNote("2", False)
            UsrRtf2.InsertString(" = " & Format(limit_n, "###0") & "mm；", False)
        End If
        UsrRtf2.InsertLineString("", False)

        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        UsrRtf2.InsertString("水平钢管梁的截面惯性矩I = ", False)
        UsrRtf2.InsertString(Format(t_print1, "###0.00") & "cm", False)
        WriteUpNote("4", False)
        UsrRtf2.InsertString("，截面模量(抵抗矩) W = ", False)
        UsrRtf2.InsertString(Format(t_print2, "###0.00") & "cm", False)
        WriteUpNote("3", False)
        UsrRtf2.InsertString("。", False)
        UsrRtf2.InsertLineString("", False)

        ' Three fields are read and only the third is printed. nType_Tiao = 0 labels it N, and any
        ' other value labels it P.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        If nType_Tiao = 0 Then
            UsrRtf2.InsertString("受脚手架作用集中强度计算荷载 N=", False)
            UsrRtf2.InsertString(Format(t_print3, "###0.00") & "kN", False)
            UsrRtf2.InsertLineString("", False)
        Else
            UsrRtf2.InsertString("受脚手架作用传递集中力 P=", False)
            UsrRtf2.InsertString(Format(t_print3, "###0.00") & "kN", False)
            UsrRtf2.InsertLineString("", False)
        End If

        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        ' The expression is display text only, and the result shown is the next file value. For
        ' example, an area of 4.89 gives 1.2×4.89×0.0001×7.85×10 ≈ 0.046, which prints as 0.05, so
        ' the file value must agree with the formula.
        UsrRtf2.InsertString("水平钢管梁自重强度计算荷载 q=1.2×", False)
        UsrRtf2.InsertString(Format(t_print1, "###0.00") & "×0.0001×7.85×10=", False)
        UsrRtf2.InsertString(Format(t_print2, "###0.00") & "kN/m", False)
        UsrRtf2.InsertLineString("", False)

        ' The numerator, denominator and quotient of k all come from the file. For example, 300,
        ' 1500 and 0.2 print as "k=300.00/1500.00=0.20".
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        UsrRtf2.InsertString("    k=", False)
        UsrRtf2.InsertString(Format(t_print1, "###0.00") & "/", False)
        UsrRtf2.InsertString(Format(t_print2, "###0.00") & "=", False)
        UsrRtf2.InsertString(Format(t_print3, "###0.00"), False)
        UsrRtf2.InsertLineString("", False)

        SetDefault(False)
        ' These three fields are read even when GCBS = 0 and nothing is printed, which keeps later
        ' reads in step.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        If GCBS = 0 Then
        Else
            UsrRtf2.InsertString("    k", False)
            WriteDownNote("l", False)
            UsrRtf2.InsertString("=" & Format(t_print1, "###0.00") & "/", False)
            UsrRtf2.InsertString(Format(t_print2, "###0.00") & "=", False)
            UsrRtf2.InsertString(Format(t_print3, "###0.00"), False)
            UsrRtf2.InsertLineString("", False)
        End If

        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        ' The subscript follows GCBS, giving k1 for the single-length case and k2 otherwise. This
        ' matches the definitions printed earlier.
        UsrRtf2.InsertString("    k", False)
        If GCBS = 0 Then
            WriteDownNote("1", False)
        Else
            WriteDownNote("2", False)
        End If
        UsrRtf2.InsertString("=" & Format(t_print1, "###0.00") & "/", False)
        UsrRtf2.InsertString(Format(t_print2, "###0.00") & "=", False)
        UsrRtf2.InsertString(Format(t_print3, "###0.00"), False)
        UsrRtf2.InsertLineString("", False)

        UsrRtf2.InsertString("代入公式，经过计算得到", False)
        UsrRtf2.InsertLineString("", False)

        ' RA, RB and MA are printed with three decimals, in that file order.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_print3)
        UsrRtf2.InsertString("支座反力 R", False)
        WriteDownNote("A", False) : UsrRtf2.InsertString("=" & Format(t_print1, "###0.000") & "kN", False)
        UsrRtf2.InsertLineString("", False)
        UsrRtf2.InsertString("支座反力 R", False)
        WriteDownNote("B", False) : UsrRtf2.InsertString("=" & Format(t_print2, "###0.000") & "kN", False)
        UsrRtf2.InsertLineString("", False)
        UsrRtf2.InsertString("最大弯矩 M", False)
        WriteDownNote("A", False) : UsrRtf2.InsertString("=" & Format(t_print3, "###0.000") & "kN.m", False)
        UsrRtf2.InsertLineString("", False)

        ' The field order is moment, section modulus, stress result, and then the factor that
        ' picks the branch. The factor comes after the result, so these four reads cannot be
        ' reordered.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        Input(nFileNum, t_result)
        Input(nFileNum, t_print3)

        UsrRtf2.InsertString("抗弯计算强度 f", False)
        UsrRtf2.InsertString("=" & Format(t_print1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        ' A factor above 1 prints the denominator as factor×W and uses 215 as the limit. For
        ' example, 1.05 and 5.08 print "/(1.05×5.1". A factor of 1 or less prints W alone and uses
        ' fSteelT_Strength as the limit.
        If t_print3 > 1 Then
            t_limit = 215
            UsrRtf2.InsertString("/(" & Format(t_print3, "###0.00"), False) : UsrRtf2.InsertString("×" & Format(t_print2, "###0.0"), False)
        Else
            t_limit = fSteelT_Strength
            UsrRtf2.InsertString("/(" & Format(t_print2, "###0.0"), False)
        End If
        UsrRtf2.InsertString(")=" & Format(t_result, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        UsrRtf2.InsertLineString("", False)

        ' Only a flag of 1 gives the pass text. Any other value gives the failure text and sets
        ' gblnOpt to False, which nothing in this file sets back to True.
        Input(nFileNum, JZLB)
        If JZLB = 1 Then
            WriteW("水平钢管梁的抗弯计算强度小于" & Format(t_limit, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("水平钢管梁的抗弯计算强度大于" & Format(t_limit, "###0.0") & "N/mm#2#,不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        UsrRtf2.InsertLineString("", False)

        SetDefault(False)
        ' Two fields are read and only the first, the standard load, is printed.
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        UsrRtf2.InsertString("受脚手架作用集中计算荷载标准值 N=", False)
        UsrRtf2.InsertString(Format(t_print1, "###0.00") & "kN", False)
        UsrRtf2.InsertLineString("", False)

        SetDefault(False)
        Input(nFileNum, t_print1)
        Input(nFileNum, t_print2)
        ' This self-weight line has no 1.2 factor, unlike the strength load above. The printed
        ' result is again taken from the file.
        UsrRtf2.InsertString("水平钢梁自重计算荷载 q=", False)
        UsrRtf2.InsertString(Format(t_print1, "###0.00") & "×0.0001×7.85×10=", False)
        UsrRtf2.InsertString(Format(t_print2, "###0.00") & "kN/m", False)
        UsrRtf2.InsertLineString("", False)

        Input(nFileNum, t_result) '挠度计算
        UsrRtf2.InsertString("最大挠度 V", False)
        WriteDownNote("max", False)
        UsrRtf2.InsertString("=" & Format(t_result, "###0.000") & "mm", False)
        UsrRtf2.InsertLineString("", False)

        ' The span used in the limit text is read before the clause heading is written. It then
        ' appears as span/250 in either conclusion.
        Input(nFileNum, t_print1)
        UsrRtf2.InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", False)
        UsrRtf2.InsertLineString("", False)

        Input(nFileNum, JZLB)
        ' The same flag rule applies: 1 means pass, and anything else means fail and clears
        ' gblnOpt.
        If JZLB = 1 Then
            WriteW("水平支撑梁的最大挠度小于" & Format(t_print1, "###0.0") & "/250,满足要求!", True, True, False)
        Else
            WriteW("水平支撑梁的最大挠度大于" & Format(t_print1, "###0.0") & "/250,不满足要求！", False, True, True)
            gblnOpt = False
        End If
        UsrRtf2.InsertLineString("", False)
        SetDefault(False)

        UsrRtf2 = Nothing
    End Sub

    '挑架悬臂连续梁条件
    '挑架脚手架的脚手架荷载是通过附加主梁传递的集中力。
    '挑架悬臂部份脚手架结构比较高大，支撑梁悬挂在墙上，脚手架自重可以不加考虑
    '附加主梁条件里端B为与结构主体的锚固点，里端支点相当於铰支座，因为里端支点为于墙体的拉结，所以我们可以按悬空连续梁计算。
    Private Sub WriteXuan22Lian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim sTitle As String = ""
        Dim limit_L_I, limit_L_W, limit_L_A, f1, gama, y_max As Single
        Dim t_limit As Single
        Dim JZLB As Integer 'JZLB  1-表示计算   0-表示不计算

        Dim limit_n, limit_i As Integer
        Input(nFileNum, sTitle)
        Dim UsrRtf2 As MyRechTxt2
        UsrRtf2 = frmTestMyControl.MyRechTxt1
        UsrRtf2.InsertString("挑架脚手架的水平钢管梁按照带悬臂的连续梁计算。", False)
        UsrRtf2.InsertLineString("", False)
        UsrRtf2.InsertString("挑架悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
        UsrRtf2.InsertLineString("", False)

        ' The first three fields are overwritten at once by the next three. They are read only to
        ' move past them.
        Input(nFileNum, limit_L_I)
        Input(nFileNum, limit_L_W)
        Input(nFileNum, limit_L_A)

        Input(nFileNum, limit_L_I)
        Input(nFileNum, limit_L_W)
        Input(nFileNum, limit_L_A)
        UsrRtf2.InsertString("水平支撑梁的截面惯性矩I = ", False)
        UsrRtf2.InsertString(Format(limit_L_I, "###0.00") & "cm", False)
        WriteUpNote("4", False)
        UsrRtf2.InsertString("，截面抵抗矩W = ", False)
        UsrRtf2.InsertString(Format(limit_L_W, "###0.00") & "cm", False)
        WriteUpNote("3", False)
        UsrRtf2.InsertString("，截面积A = ", False)
        UsrRtf2.InsertString(Format(limit_L_A, "###0.00") & "cm", False)
        WriteUpNote("2", False)
        UsrRtf2.InsertString("。", False)
        UsrRtf2.InsertLineString("", False)

        ' Of these three fields only the third is printed as the load. nType_Tiao = 0 labels it P
        ' and any other value labels it N.
        Input(nFileNum, limit_L_I)
        Input(nFileNum, limit_L_W)
        Input(nFileNum, limit_L_A)
        If nType_Tiao = 0 Then
            UsrRtf2.InsertString("受脚手架集中荷载 P=", False)
            UsrRtf2.InsertString(Format(limit_L_A, "###0.00") & "kN", False)
            UsrRtf2.InsertLineString("", False)
        Else
            UsrRtf2.InsertString("受脚手架作用的联梁传递集中力 N=", False)
            UsrRtf2.InsertString(Format(limit_L_A, "###0.00") & "kN", False)
            UsrRtf2.InsertLineString("", False)
        End If

        Input(nFileNum, limit_L_I)
        Input(nFileNum, limit_L_W)
        ' As in the single-span report, the formula is text and the q shown is a file value.
        UsrRtf2.InsertString("水平钢梁自重荷载 q=1.2×", False)
        UsrRtf2.InsertString(Format(limit_L_I, "###0.00") & "×0.0001×7.85×10=", False)
        UsrRtf2.InsertString(Format(limit_L_W, "###0.00") & "kN/m", False)
        UsrRtf2.InsertLineString("", False)

        WriteSpace(16)
        ' strWork is joined directly to the file name, so it must end with a path separator. These
        ' pictures come from strWork, not from strPath.
        PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)
        UsrRtf2.InsertString("悬挑脚手架示意图", False)
        UsrRtf2.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)
        UsrRtf2.InsertString("挑架脚手架计算简图", False)
        UsrRtf2.InsertLineString("", False)

        UsrRtf2.InsertString("经过连续梁的计算得到", False)
        UsrRtf2.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)
        UsrRtf2.InsertString("挑架脚手架支撑梁剪力图(kN)", False)
        UsrRtf2.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)
        UsrRtf2.InsertString("挑架脚手架支撑梁弯矩图(kN.m)", False)
        UsrRtf2.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)
        UsrRtf2.InsertString("挑架脚手架支撑梁变形图(mm)", False)
        UsrRtf2.InsertLineString("", False)

        ' limit_n sets how many reaction fields follow. For example, 3 prints "R1=…,R2=…,R3=…" on
        ' one line, with a comma before each entry except the first. A count of 0 or less reads no
        ' fields and leaves the line empty.
        Input(nFileNum, limit_n)
        UsrRtf2.InsertString("各支座对支撑梁的支撑反力由左至右分别为", False)
        UsrRtf2.InsertLineString("", False)

        For limit_i = 1 To limit_n
            If limit_i <> 1 Then
                UsrRtf2.InsertString(",", False)
            End If
            Input(nFileNum, limit_L_I)
            UsrRtf2.InsertString("R", False)
            WriteDownNote(Format(limit_i, "###0"), False)
            UsrRtf2.InsertString("=" & Format(limit_L_I, "###0.000") & "kN", False)
        Next

        UsrRtf2.InsertLineString("", False)

        ' y_max is reused here for the maximum moment and is overwritten again by the stress
        ' result below.
        Input(nFileNum, y_max)
        UsrRtf2.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        UsrRtf2.InsertString("=" & Format(y_max, "###0.000") & "kN.m", False)
        UsrRtf2.InsertLineString("", False)

        ' The field order is moment, modulus, axial force, area, stress result, and then the
        ' factor that picks the branch.
        Input(nFileNum, limit_L_I)
        Input(nFileNum, limit_L_W)
        Input(nFileNum, limit_L_A)
        Input(nFileNum, f1)
        Input(nFileNum, y_max)
        Input(nFileNum, gama)
        SetDefault(False)
        UsrRtf2.InsertString("抗弯计算强度 f", False)
        ' A factor above 1 prints a fixed 1.05 in front of W and uses 215 as the limit. The 1.05
        ' shown is literal text, not the value of gama. A factor of 1 or less prints W alone and
        ' uses fSteelT_Strength.
        If gama > 1 Then
            t_limit = 215
            UsrRtf2.InsertString("=M/1.05W+N/A=" & Format(limit_L_I, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            UsrRtf2.InsertString("/(1.05×" & Format(limit_L_W, "###0.0") & ")+", False)
        Else
            t_limit = fSteelT_Strength
            UsrRtf2.InsertString("=M/W+N/A=" & Format(limit_L_I, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            UsrRtf2.InsertString("/(" & Format(limit_L_W, "###0.0") & ")+", False)
        End If
        ' The axial part is printed as N×1000/A. For example, N = 10.200 and A = 26.1 print
        ' "10.200×1000/26.1".
        UsrRtf2.InsertString(Format(limit_L_A, "###0.000") & "×1000", False)
        UsrRtf2.InsertString("/" & Format(f1, "###0.0"), False)
        UsrRtf2.InsertString("=" & Format(y_max, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        UsrRtf2.InsertLineString("", False)

        Input(nFileNum, JZLB)
        ' A flag of 1 gives the pass text. Any other value gives the failure text and clears
        ' gblnOpt.
        If JZLB = 1 Then
            WriteW("水平支撑梁的抗弯计算强度小于" & Format(t_limit, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("水平支撑梁的抗弯计算强度大于" & Format(t_limit, "###0.0") & "N/mm#2#,不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        UsrRtf2.InsertLineString("", False)

        UsrRtf2 = Nothing
    End Sub

End Class
