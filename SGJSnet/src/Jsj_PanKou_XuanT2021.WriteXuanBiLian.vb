' Writes the beam-checking part of a cantilevered scaffold report. It reads numbers from an
' already-open sequential file and inserts formatted text, subscripts and superscripts, and
' diagram images into the control exposed by frmTestMyControl.MyRechTxt1. WriteXuanBiLian covers
' the single span with an overhang, and WriteXuan22Lian covers the continuous beam. Each routine
' first consumes one control line, then reads values strictly in the order the file was written,
' so reordering any Input call shifts every later value. Neither routine computes results:
' stresses, deflections and pass flags all come from the file. Both clear gblnOpt when a check
' flag read from the file is not 1, and otherwise leave it unchanged.
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    Private Sub WriteXuanBiLian(nFileNum As Integer, nType_Tiao As Integer, strPath As String)
        Dim fL As Single, fD As Single, fB As Single, fm As Single, fM1 As Single, fMAX As Single
        Dim nXiaoShu_KSlnk As Integer, nCanShu_k As Integer
        Dim strCtlInf As String = ""

        ' The control line is read only to advance the file position, and strCtlInf is not used
        ' afterwards.
        Input(nFileNum, strCtlInf) '读入一行斜撑杆计算控制数据(换行符)
        ' All Insert calls below target the control exposed by frmTestMyControl.MyRechTxt1,
        ' reached through this local variable.
        Dim MyRechTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        nXiaoShu_KSlnk = 1 '原悬臂梁 nXiaoShu_KSlnk = 0的情况与联梁不符,完全舍弃

        '----一: 悬吊式单跨钢梁计算(悬一联梁计算程序-水平钢梁按悬吊式单跨梁计算)
        With MyRechTxt
            .InsertString("悬挑脚手架按照带悬臂的单跨梁计算", False)
            .InsertLineString("", False)
            .InsertString("悬出端C受脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
        ' Images load from the BMP subfolder of strPath by plain concatenation, so strPath needs a
        ' trailing separator; for example, "root\" yields "root\BMP\CAL_XT0.BMP".
        WriteSpace(16)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT0.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(24)                '插入空格
        With MyRechTxt
            .InsertString("悬臂单跨梁计算简图", False)
            .InsertLineString("", False)

            .InsertString("支座反力计算公式", False)
            .InsertLineString("", False)
        End With
        WriteSpace(4)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT1.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(4)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT2.BMP", 100, 100, True, False)
        SetDefault(False)
        With MyRechTxt
            .InsertString("支座弯矩计算公式", False)
            .InsertLineString("", False)
        End With
        WriteSpace(4)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT3.BMP", 100, 100, True, False)
        SetDefault(False)
        With MyRechTxt
            .InsertString("C点最大挠度计算公式", False)
            .InsertLineString("", False)
        End With
        WriteSpace(4)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT4.BMP", 100, 100, True, False)
        SetDefault(False)
        If nXiaoShu_KSlnk = 0 Then
            With MyRechTxt
                .InsertString("其中 k = m/l,k", False)
                WriteDownNote("l", False)
                .InsertString(" = m", False)
                WriteDownNote("l", False)
                .InsertString("/l。", False)
            End With
        Else
            With MyRechTxt
                .InsertString("其中 k = m/l,k", False)
                WriteDownNote("l", False)
                .InsertString(" = m", False)
                WriteDownNote("l", False)
                .InsertString("/l,k", False)
                WriteDownNote("2", False)
                .InsertString(" = m", False)
                WriteDownNote("2", False)
                .InsertString("/l。", False)
            End With
        End If
        MyRechTxt.InsertLineString("", False)

        ' Four geometry values follow: m, l, then fD and fB, printed as m with subscripts l and 2.
        ' They must be read in exactly this order to match the file.
        Input(nFileNum, fm)
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        If nXiaoShu_KSlnk = 0 Then
            With MyRechTxt
                .InsertString("本工程算例中，m = " & Format(fm, "###0") & "mm，", False)
                .InsertString("l = " & Format(fL, "###0") & "mm，m", False)
                WriteDownNote("1", False)
                .InsertString(" = " & Format(fB, "###0") & "mm；", False)
            End With
        Else
            With MyRechTxt
                .InsertString("本工程算例中，m = " & Format(fm, "###0") & "mm，", False)
                .InsertString("l = " & Format(fL, "###0") & "mm，m", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(fD, "###0") & "mm，m", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(fB, "###0") & "mm；", False)
            End With
        End If
        MyRechTxt.InsertLineString("", False)
        ' fL and fD are reused here for the moment of inertia, shown in cm^4, and the section
        ' modulus, shown in cm^3.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        With MyRechTxt
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(fL, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面模量(抵抗矩) W = ", False)
            .InsertString(Format(fD, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("。", False)
        End With
        MyRechTxt.InsertLineString("", False)
        ' Three values are read, but only the third, the concentrated load, is printed. nType_Tiao
        ' picks the label: 0 prints it as N, and any other value prints it as P.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        If nType_Tiao = 0 Then
            With MyRechTxt
                .InsertString("受脚手架作用集中强度计算荷载 N=", False)
                .InsertString(Format(fB, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End With
        Else
            With MyRechTxt
                .InsertString("受脚手架作用传递集中力 P=", False)
                .InsertString(Format(fB, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End With
        End If
        ' Only the section area fL and the resulting line load fD come from the file. The
        ' multiplier built around gfDeadL_XiShu is printed text and is not evaluated here.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        With MyRechTxt
            .InsertString("水平钢梁自重强度计算荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fL, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fD, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
        End With
        ' Each k line prints numerator/denominator=ratio exactly as read; no division is done in
        ' this routine.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        With MyRechTxt
            .InsertString("    k=", False)
            .InsertString(Format(fL, "###0.00") & "/", False)
            .InsertString(Format(fD, "###0.00") & "=", False)
            .InsertString(Format(fB, "###0.00"), False)
            .InsertLineString("", False)
        End With
        SetDefault(False)
        ' This triple is read to keep later reads aligned and is printed as k with subscript l.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        If nXiaoShu_KSlnk = 0 Then
        Else
            With MyRechTxt
                .InsertString("    k", False)
                WriteDownNote("l", False)
                .InsertString("=" & Format(fL, "###0.00") & "/", False)
                .InsertString(Format(fD, "###0.00") & "=", False)
                .InsertString(Format(fB, "###0.00"), False)
                .InsertLineString("", False)
            End With
        End If
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        With MyRechTxt
            .InsertString("    k", False)
            If nXiaoShu_KSlnk = 0 Then
                WriteDownNote("1", False)
            Else
                WriteDownNote("2", False)
            End If
            .InsertString("=" & Format(fL, "###0.00") & "/", False)
            .InsertString(Format(fD, "###0.00") & "=", False)
            .InsertString(Format(fB, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("代入公式，经过计算得到", False)
            .InsertLineString("", False)
        End With
        ' Reactions at A and B and the support moment are shown to three decimals.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        With MyRechTxt
            .InsertString("支座反力 R", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(fL, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("支座反力 R", False)
            WriteDownNote("B", False)
            .InsertString("=" & Format(fD, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩 M", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(fB, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
        End With
        ' Reads the moment, the section modulus, the resulting stress fMAX and a factor fB. fMAX
        ' is printed as read, not derived from the others.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fMAX)
        Input(nFileNum, fB)
        With MyRechTxt
            .InsertLineString("抗弯计算强度:", False)
            ' For nMark_GuiFan 0, 2 or 3, the formula includes the gfImp_XiShu factor and goes
            ' through WriteZW_U_D, which receives the &0& markup. Any other value prints the plain
            ' M/γW form with InsertString.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(" f = γ&0&M/γW = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(fL, "###0.000"), False, False)
            Else
                .InsertString(" f = M/γW = " & Format(fL, "###0.000"), False)
            End If
            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' fB above 1.0 selects the fixed 215 limit and prints fB as the divisor factor;
            ' otherwise fSteelT_Strength becomes the limit and 1.0 is printed. For example, fB =
            ' 1.05 and fD = 141.0 print /(1.05×141.0) and a limit of 215.0.
            If fB > 1.0 Then
                fM1 = 215
                .InsertString("/(" & Format(fB, "###0.00"), False)
                .InsertString("×" & Format(fD, "###0.0"), False)
            Else
                fM1 = fSteelT_Strength
                .InsertString("/(1.0×" & Format(fD, "###0.0"), False)
            End If 'fB > 1.0
            .InsertString(")=" & Format(fMAX, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
        End With
        ' The verdict comes from the file rather than from comparing fMAX with fM1 here. A flag of
        ' 1 prints the satisfied message; any other value prints the failure text and clears
        ' gblnOpt.
        Input(nFileNum, nCanShu_k)
        If nCanShu_k = 1 Then
            WriteW("水平支撑梁的抗弯计算强度小于" & Format(fM1, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("水平支撑梁的抗弯计算强度大于" & Format(fM1, "###0.0") & "N/mm#2#,不满足要求! 建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
            gblnOpt = False
        End If
        MyRechTxt.InsertLineString("", False)
        SetDefault(False)
        ' These are the values for the deflection check. Two are read, but only the first, the
        ' load N, is printed.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        With MyRechTxt
            .InsertString("受脚手架作用集中计算荷载标准值 N=", False)
            .InsertString(Format(fL, "###0.00") & "kN", False)
            .InsertLineString("", False)
        End With
        SetDefault(False)
        ' Section area and resulting line load again, this time printed without the gfDeadL_XiShu
        ' multiplier.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        With MyRechTxt
            .InsertString("水平钢梁自重计算荷载 q=", False)
            .InsertString(Format(fL, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fD, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
        End With
        ' The maximum deflection is read and printed in mm to three decimals.
        Input(nFileNum, fMAX)
        With MyRechTxt
            .InsertString("最大挠度 V", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(fMAX, "###0.000") & "mm", False)
            .InsertLineString("", False)
        End With
        ' fL is the span shown in the l/250 limit. It is read before the code heading is printed,
        ' but it is used only in the verdict lines.
        Input(nFileNum, fL)
        With MyRechTxt
            .InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", False)
            .InsertLineString("", False)
        End With
        ' The second pass flag belongs to the deflection check and follows the same rule: 1
        ' passes, and anything else prints the failure and clears gblnOpt.
        Input(nFileNum, nCanShu_k)
        If nCanShu_k = 1 Then
            WriteW("水平支撑梁的最大挠度小于" & Format(fL, "###0.0") & "/250,满足要求!", True, True, False)
        Else
            WriteW("水平支撑梁的最大挠度大于" & Format(fL, "###0.0") & "/250,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
            gblnOpt = False
        End If
        MyRechTxt.InsertLineString("", False)
        SetDefault(False)
        ' Only the local reference is released; the form's control and the content inserted into
        ' it remain.
        MyRechTxt = Nothing
    End Sub

    ''' <summary>
    ''' Reads, in order: a control line; row spacing, inner distance to the wall and brace-point
    ''' distance; I, W and A; a load triple; the self-weight pair; a support count followed by that
    ''' many reactions; the maximum moment; six stress values; and a pass flag. Diagrams come from
    ''' strWork rather than from the BMP folder.
    ''' </summary>
    Private Sub WriteXuan22Lian(nFileNum As Integer, nType_Tiao As Integer, strWork As String, strPath As String)
        Dim fL As Single, fD As Single, fM1 As Single, fm As Single, fN As Single
        Dim fA3 As Single
        Dim fMAX As Single
        Dim nMark_AB1A As Integer
        Dim i As Integer, nBaseSp As Integer
        Dim strCtlInf As String = ""

        ' The control line only advances the file position.
        Input(nFileNum, strCtlInf)
        Dim MyRechTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        '------ 二: 水平钢梁按带悬臂的连续梁计算
        With MyRechTxt
            .InsertString("悬挑脚手架的水平钢梁按照带悬臂的连续梁计算。", False)
            .InsertLineString("", False)
            .InsertString("悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
        End With
        ' Three geometry values, each printed in mm with no decimals.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fm)
        With MyRechTxt
            .InsertString("本工程中，脚手架排距为", False)
            .InsertString(Format(fL, "###0") & "mm，", False)
            .InsertString("内侧脚手架距离墙体", False)
            .InsertLineString(Format(fD, "###0") & "mm，", False)
            .InsertString("支拉斜杆的支点距离墙体", False)
            .InsertString(" = " & Format(fm, "###0") & "mm，", False)
            .InsertLineString("", False)
        End With

        ' fm is reused here for the section area, which the combined stress check below also
        ' depends on.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fm)
        With MyRechTxt
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(fL, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面抵抗矩W = ", False)
            .InsertString(Format(fD, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("，截面积A = ", False)
            .InsertString(Format(fm, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
        End With
        ' Only fm, the third value, is printed. nType_Tiao 0 labels it P; any other value labels
        ' it N, the force passed through the connecting beam.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fm)
        If nType_Tiao = 0 Then
            With MyRechTxt
                .InsertString("受脚手架集中荷载 P=", False)
                .InsertString(Format(fm, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End With
        Else
            With MyRechTxt
                .InsertString("受脚手架作用的联梁传递集中力 N=", False)
                .InsertString(Format(fm, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End With
        End If

        Input(nFileNum, fL)
        Input(nFileNum, fD)
        With MyRechTxt
            .InsertString("水平钢梁自重荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fL, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fD, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
        End With
        WriteSpace(16)                '插入空格
        ' The five WMF diagrams are expected in strWork under fixed names, with strWork
        ' concatenated directly in front of each name.
        PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)                '插入空格
        MyRechTxt.InsertString("悬挑脚手架示意图", False)
        MyRechTxt.InsertLineString("", False)
        '-------------------
        '-第一个计算简图
        '-------------------
        WriteSpace(16)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)                '插入空格
        MyRechTxt.InsertString("悬挑脚手架计算简图", False)
        MyRechTxt.InsertLineString("", False)
        '-------------------
        '-计算内力图
        '-------------------
        MyRechTxt.InsertString("经过连续梁的计算得到", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(16)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)                '插入空格
        MyRechTxt.InsertString("悬挑脚手架支撑梁剪力图(kN)", False)
        MyRechTxt.InsertLineString("", False)
        '------------------------
        WriteSpace(16)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)                '插入空格
        MyRechTxt.InsertString("悬挑脚手架支撑梁弯矩图(kN.m)", False)
        MyRechTxt.InsertLineString("", False)
        '------------------------
        WriteSpace(16)                '插入空格
        PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28)                '插入空格
        MyRechTxt.InsertString("悬挑脚手架支撑梁变形图(mm)", False)
        MyRechTxt.InsertLineString("", False)
        '------------------------

        Input(nFileNum, nBaseSp)
        ' nBaseSp sets how many reaction values are consumed. For example, 3 gives R1=…,R2=…,R3=…,
        ' with a comma before every entry after the first. A count of 0 or less reads none and
        ' leaves only the heading and a blank line.
        MyRechTxt.InsertString("各支座对支撑梁的支撑反力由左至右分别为", False)
        MyRechTxt.InsertLineString("", False)
        For i = 1 To nBaseSp
            If i <> 1 Then MyRechTxt.InsertString(",", False)
            Input(nFileNum, fL)
            MyRechTxt.InsertString("R", False)
            WriteDownNote(Format(i, "###0"), False)
            MyRechTxt.InsertString("=" & Format(fL, "###0.000") & "kN", False)
        Next i
        MyRechTxt.InsertLineString("", False)
        ' The maximum moment is read after all reactions; a wrong nBaseSp would misplace this
        ' value too.
        Input(nFileNum, fMAX)
        MyRechTxt.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        MyRechTxt.InsertString("=" & Format(fMAX, "###0.000") & "kN.m", False)
        MyRechTxt.InsertLineString("", False)
        ' Six values are read: M, W, axial force, area, combined stress, and fA3. fA3 only selects
        ' the limit and the divisor.
        Input(nFileNum, fL)
        Input(nFileNum, fD)
        Input(nFileNum, fm)
        Input(nFileNum, fN)
        Input(nFileNum, fMAX)
        Input(nFileNum, fA3)

        SetDefault(False)
        With MyRechTxt
            .InsertLineString("抗弯计算强度:", False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(" f = γ&0&M/γW + γ&0&N/A = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(fL, "###0.000"), False, False)
            Else
                WriteZW_U_D(" f = M/γW + N/A = " & Format(fL, "###0.000"), False, False)
            End If
            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' fA3 above 1.0 picks the fixed 215 limit with a printed 1.05 divisor; otherwise the
            ' limit is fSteelT_Strength and 1.0 is printed. fA3 itself never appears in the text.
            If fA3 > 1.0 Then
                fM1 = 215
                .InsertString("/(1.05×" & Format(fD, "###0.0") & ")+", False)
            Else
                fM1 = fSteelT_Strength
                .InsertString("/(1.0×" & Format(fD, "###0.0") & ")+", False)
            End If
            ' The axial term repeats the gfImp_XiShu factor only under the same nMark_GuiFan
            ' values that put it on the bending term.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(Format(gfImp_XiShu, "###0.0") & "×", False, False)
            End If
            ' ×1000 and /A are printed text only. fMAX, read from the file, is the reported total
            ' stress.
            .InsertString(Format(fm, "###0.000") & "×1000", False)
            .InsertString("/" & Format(fN, "###0.0"), False)
            .InsertString("=" & Format(fMAX, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

        End With
        ' A flag of 1 prints the pass message; anything else prints the failure advice and clears
        ' gblnOpt.
        Input(nFileNum, nMark_AB1A) '控制信息  一级
        If nMark_AB1A = 1 Then
            WriteW("水平支撑梁的抗弯计算强度小于" & Format(fM1, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("水平支撑梁的抗弯计算强度大于" & Format(fM1, "###0.0") & "N/mm#2#,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)

            gblnOpt = False
        End If
        MyRechTxt.InsertLineString("", False)
        SetDefault(False)
        ' Releases only this local reference; the inserted report content stays in the form's
        ' control.
        MyRechTxt = Nothing
    End Sub
End Class
