' Turns numbers stored in a sequential text file into a written calculation report for the
' horizontal steel beam of a cantilevered scaffold. The report goes into
' frmTestMyControl.MyRechTxt1 as sentences, formula pictures, sub- and superscript marks and
' results. Each of the three routines reads its values with Input from the already open file
' nFileNum in a fixed order, so the file must have been written in exactly that order. The caller
' must also call each routine when the read position is at the start of its block. Pictures come
' from the BMP folder under strPath or, for the continuous-beam diagrams, from WMF files under
' strWork. A failing strength or deflection check clears the shared flag gblnOpt, while the global
' factors gfDeadL_XiShu and fSteelT_Strength are only read here.
Partial Public Class Jsj_XuanT_More
    Inherits ClsBK


    '*******************************************************************
    '函数名称:WriteXuanBiLian
    '功能:根据悬臂单跨梁结构模型写入计算过程及条文等
    '*******************************************************************
    Private Sub WriteXuanBiLian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strPath As String)

        ' Reports the single-span beam with an overhang. Every Input below advances the same file,
        ' so reordering or removing a read shifts every later value. lx picks the ST or XT picture
        ' and symbol set, and nType_Tiao only changes the wording of the scaffold load line.
        Dim strA0 As String = ""

        Dim L0, L1 As Single
        Dim LL As Single
        Dim w0 As Single
        Dim N1 As Single
        Dim M1 As Single
        Dim P As Single
        Dim AA As Single
        Dim WW As Single
        Dim nFlag As Integer
        Dim f, ff As Single
        Dim vv As Single
        Dim lx As Integer

        ' The leading string record is read and not printed, which moves the read position onto
        ' the numeric values that follow.
        Input(nFileNum, strA0)

        With frmTestMyControl.MyRechTxt1
            ' lx is read before any text, so every later branch between the ST pictures (lx = 0)
            ' and the XT pictures (any other value) makes the same choice.
            Input(nFileNum, lx)
            .InsertString("悬挑脚手架按照带悬臂的单跨梁计算", False)
            .InsertLineString("", False)
            .InsertString("悬出端C受脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16)
            If lx = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST0.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT0.BMP", 100, 100, True, False)
            End If
            ' SetDefault is called after each inserted picture and before the next text is
            ' written, a pattern repeated in all three routines.
            SetDefault(False)
            WriteSpace(24)
            .InsertString("悬臂单跨梁计算简图", False)
            .InsertLineString("", False)
            .InsertString("支座反力计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            If lx = 0 Then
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
            .InsertString("支座弯矩计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            If lx = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST3.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT3.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            .InsertString("C点最大挠度计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            If lx = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST4.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT4.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            ' With lx = 0 only one ratio k_l = m_l/l is defined; any other lx adds a second ratio
            ' k_2 = m_2/l, matching the extra length read below.
            If lx = 0 Then
                .InsertString("其中 k = m/l,k", False)
                WriteDownNote("l", False)
                .InsertString(" = m", False)
                WriteDownNote("l", False)
                .InsertString("/l。", False)
            Else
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
            ' Four lengths are read even though lx = 0 prints only three of them, so the file
            ' layout is the same for both models. With lx = 0 the fourth value is printed as m1;
            ' with any other lx the third and fourth become m_l and m_2.
            Input(nFileNum, L0)
            Input(nFileNum, L1)
            Input(nFileNum, N1)
            Input(nFileNum, M1)
            If lx = 0 Then
                ' Format "###0" rounds away the fraction, so L0 = 1350.6 prints as 1351.
                .InsertString("本工程算例中，m = " & Format(L0, "###0") & "mm，", False)
                .InsertString("l = " & Format(L1, "###0") & "mm，m", False)
                WriteDownNote("1", False)
                .InsertString(" = " & Format(M1, "###0") & "mm；", False)
            Else
                .InsertString("本工程算例中，m = " & Format(L0, "###0") & "mm，", False)
                .InsertString("l = " & Format(L1, "###0") & "mm，m", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(N1, "###0") & "mm，m", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(M1, "###0") & "mm；", False)
            End If
            .InsertLineString("", False)
            ' AA and WW are printed with two decimals, followed by cm with up-note 4 and cm with
            ' up-note 3 respectively.
            Input(nFileNum, AA)
            Input(nFileNum, WW)
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(AA, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面模量(抵抗矩) W = ", False)
            .InsertString(Format(WW, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("。", False)

            .InsertLineString("", False)
            ' Three values are read here but only w0 is printed; nType_Tiao = 0 labels it as the
            ' load N, and any other value labels it as the transmitted force P.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, w0)
            If nType_Tiao = 0 Then
                .InsertString("受脚手架作用集中强度计算荷载 N=", False)
                .InsertString(Format(w0, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("受脚手架作用传递集中力 P=", False)
                .InsertString(Format(w0, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If

            ' P and LL are reused as scratch for each group of values. Here they are the operand
            ' and the result of the self-weight line, printed after the global factor
            ' gfDeadL_XiShu, e.g. "1.20×26.10×0.0001×7.85×10=0.25kN/m".
            Input(nFileNum, P)
            Input(nFileNum, LL)
            .InsertString("水平钢梁自重强度计算荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(P, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(LL, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            ' Each k line prints numerator, denominator and the quotient stored in the file, which
            ' is not recomputed here: P = 1350, LL = 1500, w0 = 0.90 prints
            ' "k=1350.00/1500.00=0.90".
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, w0)
            .InsertString("    k=", False)
            .InsertString(Format(P, "###0.00") & "/", False)
            .InsertString(Format(LL, "###0.00") & "=", False)
            .InsertString(Format(w0, "###0.00"), False)
            .InsertLineString("", False)
            SetDefault(False)

            ' These three values are always read, even when lx = 0 skips their line, so the next
            ' block still starts at the right position in the file.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, w0)
            If lx = 0 Then
                ' The jump skips only the k_l text; the reads for it have already happened.
                GoTo Test0
            Else
                .InsertString("    k", False)
                WriteDownNote("l", False)
                .InsertString("=" & Format(P, "###0.00") & "/", False)
                .InsertString(Format(LL, "###0.00") & "=", False)
                .InsertString(Format(w0, "###0.00"), False)
                .InsertLineString("", False)
            End If
Test0:

            ' The last ratio gets subscript 1 for the ST model and 2 for the XT model.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, w0)
            .InsertString("    k", False)
            If lx = 0 Then
                WriteDownNote("1", False)
            Else
                WriteDownNote("2", False)
            End If
            .InsertString("=" & Format(P, "###0.00") & "/", False)
            .InsertString(Format(LL, "###0.00") & "=", False)
            .InsertString(Format(w0, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("代入公式，经过计算得到", False)
            .InsertLineString("", False)

            ' The three values are printed as the support reactions R_A and R_B and the moment
            ' M_A, each with three decimals.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, w0)
            .InsertString("支座反力 R", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(P, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("支座反力 R", False)
            WriteDownNote("B", False)
            .InsertString("=" & Format(LL, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩 M", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(w0, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Read order is moment, section value, stored stress ff, then the factor w0 that
            ' selects the divisor text; ff is what appears after the equals sign.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            Input(nFileNum, ff)
            Input(nFileNum, w0)
            .InsertLineString("抗弯计算强度:", False)


            ' The expression is built in pieces: the moment followed by ×10 with up-note 6, the
            ' divisor chosen below, then the stored stress and N/mm with up-note 2.
            .InsertString(" f=" & Format(P, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            ' A factor above 1 sets the limit printed in the verdict to 215 and puts the factor
            ' into the divisor, e.g. w0 = 1.05 and LL = 141.0 give "/(1.05×141.0)". A factor of 1
            ' or less uses fSteelT_Strength as the limit and prints "/(141.0)" alone.
            If w0 > 1 Then
                f = 215
                .InsertString("/(" & Format(w0, "###0.00"), False)
                .InsertString("×" & Format(LL, "###0.0"), False)
            Else
                f = fSteelT_Strength
                .InsertString("/(" & Format(LL, "###0.0"), False)
            End If
            .InsertString(")=" & Format(ff, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The pass or fail decision comes from the file: 1 passes and any other value fails,
            ' while f only supplies the limit quoted in the sentence.
            Input(nFileNum, nFlag)

            If nFlag = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(f, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(f, "###0.0") & "N/mm#2#,不满足要求! 建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                ' Clearing gblnOpt records that a check in the report failed; nothing in these
                ' routines sets it back to True.
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
            ' The load and self-weight lines below repeat the earlier pattern with their own file
            ' values, and the self-weight line here omits the gfDeadL_XiShu factor.
            Input(nFileNum, P)
            Input(nFileNum, LL)
            .InsertString("受脚手架作用集中计算荷载标准值 N=", False)
            .InsertString(Format(P, "###0.00") & "kN", False)
            .InsertLineString("", False)

            SetDefault(False)
            Input(nFileNum, P)
            Input(nFileNum, LL)
            .InsertString("水平钢梁自重计算荷载 q=", False)
            .InsertString(Format(P, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(LL, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            ' vv is printed as the maximum deflection in mm. P, read next, is printed as the
            ' numerator of the limit, so P = 1500 shows "1500.0/250".
            Input(nFileNum, vv)
            .InsertString("最大挠度 V", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(vv, "###0.000") & "mm", False)
            .InsertLineString("", False)
            Input(nFileNum, P)
            .InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", False)
            .InsertLineString("", False)

            ' As with strength, the deflection verdict is taken from the stored flag rather than
            ' by comparing vv with P/250 here.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                WriteW("水平支撑梁的最大挠度小于" & Format(P, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的最大挠度大于" & Format(P, "###0.0") & "/250,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
        End With

    End Sub

    '*******************************************************************
    '函数名称:WriteXuan22Lian
    '功能:根据悬臂双跨梁结构模型写入计算过程及条文等
    '*******************************************************************
    Private Sub WriteXuan22Lian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Reports the continuous beam with an overhang: the diagrams come as WMF files from
        ' strWork, the reactions form a counted list, and the strength check prints M/W+N/A with a
        ' stored result.
        Dim strA0 As String = ""

        Dim kk, II As Integer
        Dim ff As Single
        Dim f As Single
        Dim nFlag As Integer
        Dim P_max_y As Single
        Dim P_p As Single
        Dim pp As Single
        Dim w2 As Single
        Dim P_W As Single
        Dim q As Single
        Dim N As Single

        ' As in the single-span routine, the leading string record is consumed before the numbers.
        Input(nFileNum, strA0)

        With frmTestMyControl.MyRechTxt1
            .InsertString("悬挑脚手架的水平钢梁按照带悬臂的连续梁计算。", False)
            .InsertLineString("", False)
            .InsertString("悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)

            ' N, the section value pp and the self-weight result P_max_y are read together; only
            ' pp and P_max_y appear on the self-weight line.
            Input(nFileNum, N)
            Input(nFileNum, pp)
            Input(nFileNum, P_max_y)
            .InsertString("水平钢梁自重荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(pp, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(P_max_y, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            ' Five diagrams follow in a fixed order: layout sketch, calculation sketch, shear,
            ' moment and deflection. Each is indented, followed by SetDefault and a caption.
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架示意图", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架计算简图", False)
            .InsertLineString("", False)

            .InsertString("经过连续梁的计算得到", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁剪力图(kN)", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁弯矩图(kN.m)", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28)
            .InsertString("悬挑脚手架支撑梁变形图(mm)", False)
            .InsertLineString("", False)

            ' kk is the number of supports, and its reactions follow immediately in the file, left
            ' to right.
            Input(nFileNum, kk)

            .InsertString("各支座对支撑梁的支撑反力由左至右分别为", False)
            .InsertLineString("", False)

            For II = 1 To kk

                ' A comma is written before every reaction except the first, so kk = 3 gives
                ' "R1=…,R2=…,R3=…" on one line; kk of 0 or less writes only the heading.
                If II <> 1 Then
                    .InsertString(",", False)
                End If
                Input(nFileNum, P_p)

                .InsertString("R", False)
                WriteDownNote(Format(II, "###0"), False)
                .InsertString("=" & Format(P_p, "###0.000") & "kN", False)

            Next II
            .InsertLineString("", False)

            ' P_W first holds the maximum moment for this line and is read again below as the
            ' computed stress.
            Input(nFileNum, P_W)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(P_W, "###0.000") & "kN.m", False)
            .InsertLineString("", False)


            ' Six values come in this order: moment P_p, section value pp, q and w2 for the N/A
            ' term, the resulting stress P_W, and the factor ff. ff is read last but decides the
            ' formula text printed before the numbers.
            Input(nFileNum, P_p)
            Input(nFileNum, pp)
            Input(nFileNum, q)
            Input(nFileNum, w2)
            Input(nFileNum, P_W)
            Input(nFileNum, ff)

            SetDefault(False)
            .InsertLineString("抗弯计算强度:", False)

            .InsertString(" f", False)
            ' ff above 1 prints the literal 1.05 with W and quotes 215 as the limit; otherwise W
            ' stands alone and the limit is fSteelT_Strength. For example, P_p = 20 and pp = 141
            ' print "=M/1.05W+N/A=20.000×10⁶/(1.05×141.0)+".
            If ff > 1 Then
                f = 215
                .InsertString("=M/1.05W+N/A=" & Format(P_p, "###0.000") & "×10", False)
                WriteUpNote("6", False)
                .InsertString("/(1.05×" & Format(pp, "###0.0") & ")+", False)
            Else
                f = fSteelT_Strength
                .InsertString("=M/W+N/A=" & Format(P_p, "###0.000") & "×10", False)
                WriteUpNote("6", False)
                .InsertString("/(" & Format(pp, "###0.0") & ")+", False)
            End If
            ' The axial term is shown as q ×1000 divided by w2, then the stored stress P_W with
            ' N/mm and up-note 2.
            .InsertString(Format(q, "###0.000") & "×1000", False)
            .InsertString("/" & Format(w2, "###0.0"), False)
            .InsertString("=" & Format(P_W, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The verdict works as before: flag 1 passes, and anything else prints the failing
            ' text and clears gblnOpt.
            Input(nFileNum, nFlag)

            If nFlag = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(f, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(f, "###0.0") & "N/mm#2#,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub


    '*******************************************************************
    '函数名称:WriteGan22Lian
    '功能:写入钢丝绳悬吊的连续梁计算过程及条文等
    '*******************************************************************
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reports the axial forces in the horizontal beam, the ropes (U) and the struts (D). I1
        ' and i select which members exist: both 1, ropes only (I1 = 1, i = 0), or struts only (I1
        ' = 0, i = 1). With both 0 no branch runs and no force list is read. InsertLaDing is
        ' called with 4 beside rope terms and with 1 beside strut terms.
        Dim i As Integer
        Dim ff As Single
        Dim II As Integer
        Dim F1 As Integer
        Dim nFlag, I1 As Integer

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, I1)
            Input(nFileNum, i)


            If I1 = 1 And i = 1 Then
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("、支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)

                WriteSpace(4)
                ' The first formula picture follows the "calculated as below" sentence; the two
                ' after "可以得到" follow the component relations written in between.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU51.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)

                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("为钢绳的拉力对水平杆产生的轴压力；", False)
                .InsertLineString("", False)

                .InsertString("    R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
                .InsertLineString("", False)

                ' The sign convention for R_AH is stated in the text: positive means the beam is
                ' in compression, negative in tension, zero no axial force.
                .InsertString("当R", False)
                WriteDownNote("AH", False)
                .InsertString(">0时，水平钢梁受压；当R", False)
                WriteDownNote("AH", False)
                .InsertString("<0时，水平钢梁受拉；当R", False)
                WriteDownNote("AH", False)
                .InsertString("=0时，水平钢梁不受力。", False)
                .InsertLineString("", False)

                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Ui", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("+R", False)
                WriteDownNote("Di", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)

                .InsertString("且有            R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("=R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)

                .InsertString("可以得到", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU52.bmp", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU53.bmp", 100, 100, True, False)
                SetDefault(False)

                .InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
                .InsertLineString("", False)

                ' F1 counts the members. The file always holds F1 rope forces followed by F1 strut
                ' forces, and this branch prints both lists.
                Input(nFileNum, F1)

                For II = 1 To F1
                    Input(nFileNum, ff)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("U" & Format(II, "###0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                Next II

                For II = 1 To F1
                    Input(nFileNum, ff)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("D" & Format(II, "###0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                Next II
            ElseIf I1 = 1 And i = 0 Then
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU54.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)

                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)
                .InsertLineString("", False)

                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Ui", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)

                .InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
                .InsertLineString("", False)

                Input(nFileNum, F1)

                For II = 1 To F1

                    Input(nFileNum, ff)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("U" & Format(II, "###0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                Next II
                ' In the rope-only case the F1 strut values are still read and dropped, so the
                ' read position reaches the flag that follows.
                For II = 1 To F1

                    Input(nFileNum, ff)

                Next II

            ElseIf I1 = 0 And i = 1 Then

                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU55.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)

                .InsertString("其中R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
                .InsertLineString("", False)

                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Di", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)

                .InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
                .InsertLineString("", False)

                Input(nFileNum, F1)

                ' In the strut-only case the F1 rope values come first in the file and are skipped
                ' before the strut forces are printed.
                For II = 1 To F1
                    Input(nFileNum, ff)
                Next II

                For II = 1 To F1
                    Input(nFileNum, ff)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("D" & Format(II, "###0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                Next II
            End If

            ' The flag is read in every case, including I1 = 0 with i = 0, so it always ends this
            ' block.
            Input(nFileNum, nFlag)

            ' SetGreen_Color precedes the warning. The warning appears only when ropes exist (I1 =
            ' 1) and the flag is 1, and it leaves gblnOpt unchanged.
            SetGreen_Color(False)

            If I1 = 1 And nFlag = 1 Then
                WriteW("钢丝绳出现受压力，支点的距离设计不合理!", False, True, False)
            End If

            SetDefault(False)
        End With
    End Sub

End Class
