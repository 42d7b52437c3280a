' Writes the steel beam check of a cantilever scaffold into the rich text control
' frmTestMyControl.MyRechTxt1. It reads results that were already worked out, in a fixed order,
' from an open file number, and lays them out as text, formula pictures and pass or fail lines.
' WriteXuanBiLian handles a single-span beam with an overhang, and WriteXuan22Lian handles a
' continuous beam whose diagrams come as WMF files from a work folder. Neither method computes
' anything, so each Input call must match the next value in the file. Every failed check sets
' gblnOpt to False.
Partial Public Class Jsj_XuanT
    Inherits ClsBK


#Region "二、悬挑脚手架体系方案"


    '*****************************************************************
    '说明:以悬挑工字钢的型号,间距及悬挑长度为主要输入参数,计算悬挑工字钢的强度和变形
    '*****************************************************************
    Private Sub WriteXuanBiLian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strPath As String)
        ' The same Single variables are reused as scratch for many file values, so a variable's
        ' name says little about what it holds at a given point; each block below reads into them
        ' just before printing.
        Dim fLi_Pang, fLi_L, fLi_B, fLi_C, fBanBianXi_k, fBanBianXi_Ka As Single
        Dim fMdl_W, fMdl_I, fLi_N, fLi_q, fMat_maxM, fMat_Deta, fSteelStrength As Single
        Dim nTmp, nType_XuanT As Integer
        Dim nType As String = ""
        ' Reads a leading string token only to move past it; its value is not used, but dropping
        ' this read would shift every later value by one.
        Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1

            ' nType_XuanT picks the picture set: 0 uses the CAL_ST*.BMP images and the m1
            ' notation, and any other value uses CAL_XT*.BMP with the extra m_l and m2 terms.
            Input(nFileNum, nType_XuanT)
            .InsertString("悬挑脚手架按照带悬臂的单跨梁计算", False)
            .InsertLineString("", False)
            .InsertString("悬出端C受脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            WriteSpace(16)
            If nType_XuanT = 0 Then
                ' Pictures are loaded from a BMP subfolder under strPath, so strPath must end with
                ' a path separator.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST0.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT0.BMP", 100, 100, True, False)
            End If
            ' SetDefault is called after each picture so that the text that follows goes back to
            ' the normal format.
            SetDefault(False)
            WriteSpace(24)
            .InsertString("悬臂单跨梁计算简图", False)
            .InsertLineString("", False)
            .InsertString("支座反力计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            If nType_XuanT = 0 Then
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
            If nType_XuanT = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST3.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT3.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            .InsertString("C点最大挠度计算公式", False)
            .InsertLineString("", False)
            WriteSpace(4)
            If nType_XuanT = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ST4.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XT4.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            ' The subscripts are drawn by WriteDownNote between plain InsertString pieces, so each
            ' formula such as "k_l = m_l/l" is put together from several calls in sequence.
            If nType_XuanT = 0 Then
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
            ' Four lengths in mm are read every time, whatever the type. Type 0 prints m, l and
            ' the fourth value as m1; other types print all four. The "###0" format rounds to
            ' whole millimetres, so 1049.6 shows as 1050.
            Input(nFileNum, fLi_Pang)
            Input(nFileNum, fLi_L)
            Input(nFileNum, fLi_B)
            Input(nFileNum, fLi_C)
            If nType_XuanT = 0 Then
                .InsertString("本工程算例中，m = " & Format(fLi_Pang, "###0") & "mm，", False)
                .InsertString("l = " & Format(fLi_L, "###0") & "mm，m", False)
                WriteDownNote("1", False)
                .InsertString(" = " & Format(fLi_C, "###0") & "mm；", False)
            Else
                .InsertString("本工程算例中，m = " & Format(fLi_Pang, "###0") & "mm，", False)
                .InsertString("l = " & Format(fLi_L, "###0") & "mm，m", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(fLi_B, "###0") & "mm，m", False)
                WriteDownNote("2", False)
                .InsertString(" = " & Format(fLi_C, "###0") & "mm；", False)
            End If
            .InsertLineString("", False)
            ' The first pair printed is the moment of inertia (cm⁴) and section modulus (cm³).
            ' Later pairs are read into the same two variables with other meanings.
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(fMdl_I, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面模量(抵抗矩) W = ", False)
            .InsertString(Format(fMdl_W, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            ' nType_Tiao only changes the label, N for type 0 and P otherwise; the value read is
            ' the same.
            Input(nFileNum, fLi_N)
            If nType_Tiao = 0 Then
                .InsertString("受脚手架作用集中强度计算荷载 N=", False)
                .InsertString(Format(fLi_N, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("受脚手架作用传递集中力 P=", False)
                .InsertString(Format(fLi_N, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            ' The self-weight line shows a factor times the section area in cm², then ×0.0001 to
            ' get m², ×7.85 for steel density in t/m³ and ×10 to get kN/m. For example 26.1 gives
            ' about 0.205 kN/m. The printed result is read from the file, not worked out here.
            .InsertString("水平钢梁自重强度计算荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fMdl_I, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fMdl_W, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            Input(nFileNum, fLi_N)
            ' The ratio k is printed as numerator/denominator=result, with all three values taken
            ' straight from the file.
            .InsertString("    k=", False)
            .InsertString(Format(fMdl_I, "###0.00") & "/", False)
            .InsertString(Format(fMdl_W, "###0.00") & "=", False)
            .InsertString(Format(fLi_N, "###0.00"), False)
            .InsertLineString("", False)
            SetDefault(False)
            Input(nFileNum, fBanBianXi_k)
            Input(nFileNum, fBanBianXi_Ka)
            Input(nFileNum, fLi_N)
            ' For type 0 the k_l line is not printed, but its three values were still read just
            ' above, so the file stays in step for both types.
            If nType_XuanT = 0 Then
            Else
                .InsertString("    k", False)
                WriteDownNote("l", False)
                .InsertString("=" & Format(fBanBianXi_k, "###0.00") & "/", False)
                .InsertString(Format(fBanBianXi_Ka, "###0.00") & "=", False)
                .InsertString(Format(fLi_N, "###0.00"), False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, fBanBianXi_k)
            Input(nFileNum, fBanBianXi_Ka)
            Input(nFileNum, fLi_N)
            .InsertString("    k", False)
            ' The last k term gets subscript 1 for type 0 and subscript 2 otherwise, which matches
            ' the notation printed earlier.
            If nType_XuanT = 0 Then
                WriteDownNote("1", False)
            Else
                WriteDownNote("2", False)
            End If
            .InsertString("=" & Format(fBanBianXi_k, "###0.00") & "/", False)
            .InsertString(Format(fBanBianXi_Ka, "###0.00") & "=", False)
            .InsertString(Format(fLi_N, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("代入公式，经过计算得到", False)
            .InsertLineString("", False)
            ' These three values are printed as reaction R_A, reaction R_B and moment M_A, each
            ' with three decimals.
            Input(nFileNum, fLi_N)
            Input(nFileNum, fLi_q)
            Input(nFileNum, fMat_maxM)
            .InsertString("支座反力 R", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(fLi_N, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("支座反力 R", False)
            WriteDownNote("B", False)
            .InsertString("=" & Format(fLi_q, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("A", False)
            .InsertString("=" & Format(fMat_maxM, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' In this block fLi_N holds the moment, fLi_q the section modulus, fSteelStrength the
            ' resulting stress, and fMat_maxM the plastic factor shown as γ.
            Input(nFileNum, fLi_N)
            Input(nFileNum, fLi_q)
            Input(nFileNum, fSteelStrength)
            Input(nFileNum, fMat_maxM)
            .InsertLineString("抗弯计算强度:", False)
            ' When nMark_GuiFan is 0, 2 or 3, the formula includes the importance factor
            ' gfImp_XiShu. WriteZW_U_D is used there because its text has the &0& marker for the
            ' subscript of γ0.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(" f = γ&0&M/γW = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(fLi_N, "###0.000"), False, False)
            Else
                .InsertString(" f = M/γW = " & Format(fLi_N, "###0.000"), False)
            End If
            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' A factor above 1 (for example 1.05) prints that factor and sets the stated limit to
            ' 215 N/mm². A factor of exactly 1.0 takes the else branch and uses the global
            ' fSteelT_Strength as the limit.
            If fMat_maxM > 1 Then
                fMat_Deta = 215
                .InsertString("/(" & Format(fMat_maxM, "###0.00"), False)
                .InsertString("×" & Format(fLi_q, "###0.0"), False)
            Else
                fMat_Deta = fSteelT_Strength
                .InsertString("/(1.0×" & Format(fLi_q, "###0.0"), False)
            End If
            .InsertString(")=" & Format(fSteelStrength, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The pass or fail result comes from the file as a flag, and 1 means pass. The limit
            ' in the message is only for display and takes no part in deciding the result.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(fMat_Deta, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(fMat_Deta, "###0.0") & "N/mm#2#,不满足要求! 建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            ' These are the standard (unfactored) loads for the deflection check. The values are
            ' read again instead of reusing the strength-check values above.
            Input(nFileNum, fLi_N)
            Input(nFileNum, fLi_q)
            .InsertString("受脚手架作用集中计算荷载标准值 N=", False)
            .InsertString(Format(fLi_N, "###0.00") & "kN", False)
            .InsertLineString("", False)
            SetDefault(False)
            Input(nFileNum, fLi_N)
            Input(nFileNum, fLi_q)
            .InsertString("水平钢梁自重计算荷载 q=", False)
            .InsertString(Format(fLi_N, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fLi_q, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            ' fMat_Deta is reused here for the maximum deflection in mm, and its previous value
            ' (the stress limit) is no longer needed.
            Input(nFileNum, fMat_Deta)
            .InsertString("最大挠度 V", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(fMat_Deta, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' fLi_q now holds the length that is divided by 250 in the deflection limit message.
            Input(nFileNum, fLi_q)
            .InsertString("按照《建筑施工扣件式钢管脚手架安全技术规范》(JGJ 130-2011)表5.1.8规定：", False)
            .InsertLineString("", False)
            ' Uses the same flag rule as the strength check: 1 prints the pass line, and anything
            ' else prints the fail line and clears gblnOpt.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then
                WriteW("水平支撑梁的最大挠度小于" & Format(fLi_q, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的最大挠度大于" & Format(fLi_q, "###0.0") & "/250,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub


    '以悬挑连梁的型号,间距及悬挑长度为主要输入参数,计算悬挑连梁的强度和变形
    Private Sub WriteXuan22Lian(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)
        ' fLi_I holds the section area A in this method. fSteelAb is used only to choose the
        ' plastic factor and the limit shown.
        Dim fLi_Pang, fLi_L, fLi_B, fLi_I, fLi_C As Single
        Dim fMdl_W, fMdl_I, fLi_N, fLi_q, fMat_maxM, fMat_Deta, fSteelStrength, fSteelAb As Single
        Dim iCount, nP, j As Integer
        Dim nType As String = ""
        ' The leading token is read and not used, which keeps the file position in step as in
        ' WriteXuanBiLian.
        Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1
            .InsertString("悬挑脚手架的水平钢梁按照带悬臂的连续梁计算。", False)
            .InsertLineString("", False)
            .InsertString("悬臂部分脚手架荷载N的作用，里端B为与结构主体的锚固点。", False)
            .InsertLineString("", False)
            ' Reads three distances in mm: the row spacing, the gap from the inner scaffold to the
            ' wall, and the gap from the brace support point to the wall.
            Input(nFileNum, fLi_Pang)
            Input(nFileNum, fLi_L)
            Input(nFileNum, fLi_B)
            .InsertString("本工程中，脚手架排距为", False)
            .InsertString(Format(fLi_Pang, "###0") & "mm，", False)
            .InsertString("内侧脚手架距离墙体", False)
            .InsertLineString(Format(fLi_L, "###0") & "mm，", False)
            .InsertString("支拉斜杆的支点距离墙体", False)
            .InsertString(" = " & Format(fLi_B, "###0") & "mm，", False)
            .InsertLineString("", False)
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            Input(nFileNum, fLi_I)
            .InsertString("水平支撑梁的截面惯性矩I = ", False)
            .InsertString(Format(fMdl_I, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面抵抗矩W = ", False)
            .InsertString(Format(fMdl_W, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("，截面积A = ", False)
            .InsertString(Format(fLi_I, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            Input(nFileNum, fLi_N)
            If nType_Tiao = 0 Then
                .InsertString("受脚手架集中荷载 P=", False)
                .InsertString(Format(fLi_N, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else
                .InsertString("受脚手架作用的联梁传递集中力 N=", False)
                .InsertString(Format(fLi_N, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, fMdl_I)
            Input(nFileNum, fMdl_W)
            .InsertString("水平钢梁自重荷载 q=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fMdl_I, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(fMdl_W, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            WriteSpace(16)
            ' The beam diagrams come from WMF files in strWork, namely the sketch, the calculation
            ' model, and the shear, moment and deflection diagrams. Those files must already exist
            ' there when this runs.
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
            ' iCount gives how many support reactions follow in the file. If it is 0 or less, the
            ' loop reads nothing and only the heading and an empty line are written.
            Input(nFileNum, iCount)
            .InsertString("各支座对支撑梁的支撑反力由左至右分别为", False)
            .InsertLineString("", False)

            For j = 1 To iCount
                ' A comma goes before every reaction except the first, so three supports give
                ' "R1=…,R2=…,R3=…".
                If j <> 1 Then
                    .InsertString(",", False)
                End If
                Input(nFileNum, fLi_N)
                .InsertString("R", False)
                WriteDownNote(Format(j, "###0"), False)
                .InsertString("=" & Format(fLi_N, "###0.000") & "kN", False)
            Next
            .InsertLineString("", False)
            Input(nFileNum, fMat_maxM)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(fMat_maxM, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' The values read here are the moment, section modulus, axial force, area, resulting
            ' stress and the plastic-factor selector, in that order. The stress printed is M/γW
            ' plus N/A.
            Input(nFileNum, fLi_N)
            Input(nFileNum, fLi_q)
            Input(nFileNum, fLi_B)
            Input(nFileNum, fLi_C)
            Input(nFileNum, fSteelStrength)
            Input(nFileNum, fSteelAb)
            SetDefault(False)
            .InsertLineString("抗弯计算强度:", False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(" f = γ&0&M/γW + γ&0&N/A = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(fLi_N, "###0.000"), False, False)
            Else
                WriteZW_U_D(" f = M/γW + N/A = " & Format(fLi_N, "###0.000"), False, False)
            End If

            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' A selector above 1 prints 1.05 as γ with a limit of 215 N/mm². Otherwise 1.0 is
            ' printed and the limit is the global fSteelT_Strength.
            If fSteelAb > 1 Then
                fMat_Deta = 215
                .InsertString("/(1.05×" & Format(fLi_q, "###0.0") & ")" & "+", False)
            Else
                fMat_Deta = fSteelT_Strength
                .InsertString("/(1.0×" & Format(fLi_q, "###0.0") & ")+", False)
            End If
            ' The importance factor is put in front of the N/A term only for the same nMark_GuiFan
            ' values that added it to the bending term, so both terms of the sum match.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZW_U_D(Format(gfImp_XiShu, "###0.0") & "×", False, False)
            End If
            ' The axial force is in kN and is shown ×1000 to give N, then divided by the area as
            ' printed.
            .InsertString(Format(fLi_B, "###0.000") & "×1000", False)
            .InsertString("/" & Format(fLi_C, "###0.0"), False)
            .InsertString("=" & Format(fSteelStrength, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The pass or fail flag is read from the file, and 1 means pass. A failure clears
            ' gblnOpt, and this method has no deflection check.
            Input(nFileNum, nP)
            If nP = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于" & Format(fMat_Deta, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于" & Format(fMat_Deta, "###0.0") & "N/mm#2#,不满足要求,建议减小立杆纵距或重新设置锚固长度等!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub



#End Region


End Class
