' Builds the anti-overturning section of a calculation report for a heavy beam formwork support
' frame. It reads beam, load, wind and frame parameters through FindValue/getdata, and reads
' per-support results and post properties from a sequential file that is already open. From these
' it derives the wind and horizontal loads, the extra axial forces on the outer and beam-side
' posts, the post stresses and the overturning safety factors. All arithmetic is done first in
' locals; the With block afterwards only formats those values into headings, formula lines,
' inserted images and an 11-state table, so any new quantity must be computed before it. The file
' must be positioned exactly where its writer left these fields, in the order they are read here.
Imports VDPRO
Imports TXTextControl
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports System.Data.OleDb
Imports WCFNet
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.DXperience.Demos
Imports SGJSnet.WordTable
Imports DevExpress.Utils

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' strPath is joined directly to the image names below, so it must already end with a path
    ''' separator.
    ''' </summary>
    Sub WriteFrameStability_SH(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strINPUT As String = ""
        ' Selects how the rebar weight G3K is interpreted. When 1 it is already a load per metre
        ' of beam and is added after B*D; otherwise it is a weight per cubic metre and is
        ' multiplied by B*D like the concrete weight. Both Q2k and G_m52 branch on it.
        Dim nCal_kind As Integer = CInt(c2dbl(getdata(FindValue("石化重型梁选择", ""))))
        Dim G1K, G2K, G3K, Q1K, Q3K1, Q4K As Single
        Dim B, D, D_LMBZCK, LXG, h0, d_RNL_F, L_Bd As Single '梁宽、梁高、梁两侧立杆间距、立杆纵距、步距、支架高度、支架宽度
        Dim w0, ALPHA_W, LcLPTuo, d_LF, z1_dan As Single
        Dim GgWj, nSlabCal, nLgAdd, nWindType, nZj, nLgNum, mLg As Integer
        Dim ShaxPos(20), ShaxKI(20), ShaxR1(20) As Single '每个点
        Dim CntrlZW(10), CntrlKDL(10), CntrlK(10) As Single '混凝土达到指定百分比时的混凝土自重、活荷载、安全系数
        Dim XS_TUO1, Fgcn2 As Single
        Dim ZzjNum, ix, xc, J, H_Z1, i As Integer
        Dim ZW, FCm, A_BOTTOM, Mf1, W As Single
        Dim dGg, d_KJ, d_LZXS, MuT, f_FH, fi_BZ, ALPHA_ST, ALPHA_X, w2 As Single
        Dim Nf, FgFB, PdctFgcn, Wako, Nako, Nako_F, Nako_H As Single
        Dim Lfi, LfiG1k, LfiG2k, LfiG3k, Lfi_G5k, LfiQ1k, LfiQ3k, LfiQ4k, Nv As Single
        Dim N1D, N2D, N3D, Nut, Fa2 As Single
        Dim Fut0, Fut1, Fut2, Fut3, Fut_max, Fut_max2 As Single
        Dim G_m12, G_m52, Gm6, Gm, Fmin As Single

        G1K = Val(getdata(FindValue("模板自重2", "")))
        G2K = Val(getdata(FindValue("混凝土和钢筋自重2", "")))
        G3K = Val(getdata(FindValue("钢筋自重", "")))
        Q1K = Val(getdata(FindValue("施工均布荷载标准值2", "")))
        Q3K1 = Val(getdata(FindValue("倾倒混凝土的荷载标准值", "")))
        Q4K = Val(getdata(FindValue("振捣混凝土的荷载标准值2", "")))
        B = Val(getdata(FindValue("梁载面宽度2", "")))
        D = Val(getdata(FindValue("梁载面高度2", "")))
        D_LMBZCK = Val(getdata(FindValue("梁两侧立杆间距", "")))
        LXG = Val(getdata(FindValue("立柱梁跨度方向间距2", "")))
        h0 = Val(getdata(FindValue("脚手架步距2", "")))
        d_RNL_F = Val(getdata(FindValue("脚手架搭设高度2", "")))
        L_Bd = Val(getdata(FindValue("梁模板支架宽度", "")))
        ' Read as an integer selection code rather than a diameter; it is mapped to the outer
        ' diameter dGg in millimetres further down.
        GgWj = CInt(Val(getdata(FindValue("钢管外径2", ""))))
        w0 = Val(getdata(FindValue("基本风压", "")))
        ALPHA_W = Val(getdata(FindValue("风荷载体型系数", "")))
        LcLPTuo = Val(getdata(FindValue("风荷载高度变化系数", "")))
        nSlabCal = CInt(Val(getdata(FindValue("梁模板支架楼板荷载计算方式", ""))))
        d_LF = Val(getdata(FindValue("梁支撑梁两侧的楼板计算长度", "")))
        z1_dan = Val(getdata(FindValue("梁支撑梁两侧的楼板厚度", "")))
        nLgAdd = CInt(Val(getdata(FindValue("梁底增加承重立杆根数", ""))))
        ' Fgcn2 must start at 0 so the scan below finds the largest ShaxKI. If no value exceeds 0,
        ' xc stays 0 and the later ShaxR1(xc) reads slot 0, which is never filled from the file
        ' and holds 0.
        XS_TUO1 = 0
        Fgcn2 = 0
        ' These are class-level fields, not locals, so the dead and live load factors 1.3 and 1.5
        ' set here stay in effect for whatever else in the class reads them after this call.
        gfDeadL_XiShu = 1.3
        gfLiveL_XiShu = 1.5

        ' The first field only advances the file; strINPUT is overwritten before it is used for an
        ' image name. The field order must match the file: label, count, ZzjNum positions, ZzjNum
        ' ShaxKI values, ZzjNum ShaxR1 values, then ZW, FCm, A_BOTTOM, Mf1 and W.
        Input(nFileNum, strINPUT)
        ' The arrays run from 0 To 20 and are filled from index 1, so ZzjNum above 20 overruns
        ' them. A count of zero leaves the loops empty and ShaxKI(1) stays 0.
        Input(nFileNum, ZzjNum)
        For ix = 1 To ZzjNum
            Input(nFileNum, ShaxPos(ix))
        Next

        ' Tracks the maximum ShaxKI and its index xc. The strict < keeps the first index on ties,
        ' so the values 3, 5, 5 give Fgcn2 = 5 and xc = 2. Fgcn2 feeds N3D, and xc selects the
        ' ShaxR1 value used in Nako_H.
        For ix = 1 To ZzjNum
            Input(nFileNum, ShaxKI(ix))
            If Fgcn2 < ShaxKI(ix) Then Fgcn2 = ShaxKI(ix) : xc = ix
        Next
        For ix = 1 To ZzjNum
            Input(nFileNum, ShaxR1(ix))
        Next
        ' The first support value becomes V1, the direct load added to the beam-side posts in N2D.
        XS_TUO1 = ShaxKI(1)
        ' ZW is one post's self-weight over the full height (printed as G5k×H) and FCm the
        ' stability coefficient φ. A_BOTTOM is the post area in cm² (shown ×100 as mm²), Mf1 the
        ' wind moment in kN·m (shown ×1e6) and W the section modulus in cm³ (shown ×1000). The
        ' unit conversions in the stress formulas assume these units.
        Input(nFileNum, ZW)
        Input(nFileNum, FCm)
        Input(nFileNum, A_BOTTOM)
        Input(nFileNum, Mf1)
        Input(nFileNum, W)

        ' Maps the tube selection code to an outer diameter in millimetres; any code other than
        ' the two listed falls back to 48.
        If GgWj = 4 Then
            dGg = 51
        ElseIf GgWj = 7 Then
            dGg = 48.3
        Else
            dGg = 48
        End If
        ' Net windward area of one step by one bay, A_n = d(h + la + 0.325·la·h), with d in
        ' metres. For d = 48, h = 1.5 and la = 0.9 this gives 0.048×(2.4 + 0.43875) ≈ 0.136 m²,
        ' against a gross area h·la = 1.35 m².
        d_KJ = dGg / 1000 * (h0 + LXG + 0.325 * h0 * LXG)
        d_LZXS = h0 * LXG
        MuT = 1.2
        ' The row count n is the added posts plus 4; the same value is computed again as nLgNum
        ' below.
        nZj = nLgAdd + 4
        ' The wind type comes from the selected index of PWind. An index of 0 is turned into type
        ' 1 (open frame), and that value is used for both the load calculation and the report
        ' branch.
        nWindType = PWind.Index
        If nWindType = 0 Then nWindType = 1
        ' Shelter coefficient φ = 1.2·A_n/A_w; with the numbers above, 1.2×0.136/1.35 ≈ 0.121.
        ' Type 3 replaces it with the fixed 0.8 that is printed in the report.
        f_FH = 1.2 * d_KJ / d_LZXS
        If nWindType = 3 Then f_FH = 0.8
        ' η comes from GetYita using la/h and φ; the report describes this as a two-way
        ' interpolation of the code table.
        fi_BZ = GetYita(LXG / h0, f_FH)
        ' Multi-row shape coefficient μ_stw = 1.2φ(1 − η^n)/(1 − η). For φ = 0.121, η = 0.9 and n
        ' = 4 this gives 0.145×0.3439/0.1 ≈ 0.50. An η of exactly 1 would make the denominator
        ' zero.
        ALPHA_ST = 1.2 * f_FH * (1 - fi_BZ ^ nZj) / (1 - fi_BZ)
        ALPHA_X = ALPHA_ST
        ' Type 2 uses a shape coefficient of 1.0; all other types keep μ_stw.
        If nWindType = 2 Then ALPHA_X = 1
        ' wk uses ALPHA_X as the shape coefficient and βz = 1.0.
        w2 = 1.0 * LcLPTuo * ALPHA_X * w0
        ' Frame wind force per bay, taken as acting at the frame top: Wk × la × H.
        Nf = w2 * LXG * d_RNL_F
        ' Formwork wind force per bay over the beam depth D. Its shape coefficient and βz are both
        ' fixed at 1.0, whatever the frame wind type.
        FgFB = 1.0 * LcLPTuo * 1.0 * w0 * LXG * D
        ' Unforeseen horizontal load from pouring: 2% of the beam's concrete plus rebar weight
        ' over one bay, using the two rebar interpretations described at nCal_kind.
        If nCal_kind = 1 Then
            PdctFgcn = 0.02 * (G2K * B * D + G3K) * LXG
        Else
            PdctFgcn = 0.02 * (G2K + G3K) * B * D * LXG
        End If
        ' Total horizontal design load F at the frame top, with the live load factor applied to
        ' all three parts.
        Wako = gfLiveL_XiShu * (Nf + FgFB + PdctFgcn)
        nLgNum = nLgAdd + 4
        ' Integer division tests for an even count. m is the number of posts whose extra axial
        ' force is compressive: n = 4 gives m = 1, n = 5 gives m = 2 and n = 6 gives m = 2.
        If nLgNum = (nLgNum \ 2) * 2 Then
            mLg = CInt(nLgNum / 2 - 1)
        Else
            mLg = CInt((nLgNum - 1) / 2)
        End If
        ' Extra vertical force on the outermost post from overturning, N0 = 3FH/((m+1)·Lb), using
        ' the beam-side post spacing as Lb. For F = 2 kN, H = 8 m, m = 2 and Lb = 1.2 m this gives
        ' 48/3.6 ≈ 13.33 kN. A zero spacing divides by zero.
        Nako = 3 * Wako * d_RNL_F / (mLg + 1) / D_LMBZCK
        ' Spreads N0 linearly across the frame width: a post at distance x from the centre gets
        ' N0·x/(L_Bd/2). For the beam-side posts x = D_LMBZCK/2, so the result equals
        ' N0·D_LMBZCK/L_Bd.
        Nako_F = 2 * Nako / L_Bd * D_LMBZCK / 2
        ' Same linear rule for the outer post under the beam. Its distance from the centre is half
        ' the beam-side spacing minus the ShaxR1 value of the most loaded support xc.
        Nako_H = 2 * Nako / L_Bd * (D_LMBZCK / 2 - ShaxR1(xc))
        ' Slab area carried by a beam-side post (tributary length times bay spacing); every slab
        ' term below is scaled by it.
        Lfi = d_LF * LXG
        LfiG1k = Lfi * G1K
        LfiG2k = Lfi * z1_dan * G2K
        ' The rebar term here uses the fixed factor 1.1 on the area, as printed in the report, not
        ' G3K.
        LfiG3k = Lfi * 1.1
        Lfi_G5k = ZW
        LfiQ1k = Lfi * Q1K
        LfiQ3k = Lfi * Q3K1
        LfiQ4k = Lfi * Q4K
        ' Slab design load Nv = 1.3·(slab dead loads + ZW) + 1.5·(live loads). It is always
        ' computed, then zeroed when no slab is selected, so N2D matches the 10.8 text that
        ' reports Nv = 0.
        Nv = gfDeadL_XiShu * (LfiG1k + LfiG2k + LfiG3k + Lfi_G5k) + gfLiveL_XiShu * (LfiQ1k + LfiQ3k + LfiQ4k)
        If nSlabCal = 0 Then Nv = 0
        ' Three candidate posts: the outermost post (N0 plus self-weight), the beam-side post
        ' (distributed N0 plus V1 plus slab load) and the outer post under the beam (its share
        ' plus the largest support value Fgcn2). Nut is the largest of the three.
        N1D = Nako + ZW
        N2D = Nako_F + XS_TUO1 + Nv
        N3D = Nako_H + Fgcn2
        Nut = Max(N1D, N2D)
        Nut = Max(Nut, N3D)
        ' Height factor K_H is 1 up to 4 m and 1/(1 + 0.005(H − 4)) above that. For H = 10 it is
        ' 1/1.03 ≈ 0.971, which raises the stress because the formulas divide by it.
        If d_RNL_F <= 4 Then
            Fa2 = 1
        Else
            Fa2 = 1 / (1 + 0.005 * (d_RNL_F - 4))
        End If
        ' Stress in N/mm². Dividing kN by φ and by the area in m² (cm² × 0.0001) gives kN/m², and
        ' the final /1000 converts this to N/mm². The bending term converts W from cm³ with ×1e-6
        ' in the same way. Fut0 and Fut1 are the single-layer checks without and with wind; Fut2
        ' and Fut3 repeat them with 1.05 on the axial part only.
        Fut0 = Nut / FCm / (A_BOTTOM * 0.0001) / Fa2 / 1000
        Fut1 = Nut / FCm / (A_BOTTOM * 0.0001) / Fa2 / 1000 + Mf1 / (W * 0.000001) / 1000
        Fut2 = 1.05 * Nut / FCm / (A_BOTTOM * 0.0001) / Fa2 / 1000
        Fut3 = 1.05 * Nut / FCm / (A_BOTTOM * 0.0001) / Fa2 / 1000 + Mf1 / (W * 0.000001) / 1000
        Fut_max = Max(Fut0, Fut1)
        Fut_max2 = Max(Fut2, Fut3)
        ' Formwork load per bay for the overturning check: bottom plus two sides (B + 2D) times
        ' la. For G1K = 0.5, B = 0.4, D = 1.2 and la = 0.9 this gives 0.5×2.8×0.9 = 1.26 kN.
        G_m12 = G1K * (B + D * 2) * LXG
        If nCal_kind = 1 Then
            G_m52 = G3K * LXG
        Else
            G_m52 = G3K * LXG * B * D
        End If
        ' Frame self-weight across the width: one post's ZW scaled by L_Bd over the beam-side
        ' spacing, as printed.
        Gm6 = ZW * L_Bd / D_LMBZCK
        ' Index 0 is the state before pouring, with no concrete weight and a lateral load from
        ' wind only.
        CntrlZW(0) = 0
        CntrlKDL(0) = 1.0 * (FgFB + Nf)
        Gm = G2K * B * D * LXG
        ' Indexes 1 to 10 add the concrete weight in steps of 10% of Gm. The lateral load adds 2%
        ' of the formwork, rebar and poured concrete weights to the wind forces, all with factor
        ' 1.0.
        For ix = 1 To 10
            CntrlZW(ix) = Gm * ix / 10
            CntrlKDL(ix) = 1.0 * (FgFB + Nf) + 1.0 * (G_m52 + G_m12 + Gm * ix / 10) * 0.02
        Next
        ' Fmin starts high so the first K replaces it. After the loop it holds the smallest of the
        ' 11 factors, which is the value checked against 1.4.
        Fmin = 1000
        For ix = 0 To 10
            ' K is the resisting moment about the outer post base (weights × half the width)
            ' divided by the overturning moment (lateral load × H). For weights of 10 kN, L_Bd =
            ' 4, a lateral load of 1 kN and H = 8 this gives 20/8 = 2.5.
            CntrlK(ix) = (G_m12 + G_m52 + Gm6 + CntrlZW(ix)) * L_Bd / 2 / (CntrlKDL(ix) * d_RNL_F)
            If Fmin > CntrlK(ix) Then Fmin = CntrlK(ix)
        Next

        With frmTestMyControl.MyRechTxt1
            WriteZW_U_D("  独立单梁受到水平荷载时将产生整体倾覆风险，因此应进行抗倾覆稳定验算，", False, False)
            WriteZW_U_D("该验算应考虑抗倾覆安全系数和在水平荷载作用下支架立杆轴力产生的附加荷载对承载力的影响。", False, False)
            WriteZW_U_D("本软件对此验算设定如下图所示模型，验算取沿梁纵向一个支架跨距作为隔离体。", False, False)
            WriteZWL_U_D("若实际工程中有与此不同的情况，则请应用者按实际情况另行验算。", True, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_ZheW.BMP", 100, 100, True, False)
            ' The integer setting is converted into strINPUT and joined into the image name, so
            ' every possible value needs a matching SH_Type file under bmp.
            H_Z1 = CInt(Val(getdata(FindValue("梁底是否增加承重立杆2", ""))))
            strINPUT = H_Z1
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Type" + strINPUT + ".WMF", 50, 50, True, False)
            WriteT2("10.1支架风荷载标准值计算:", False)
            WriteZWL_U_D("10.1.1支架体型系数μ&s&", True, False)
            ' Each recognised type prints its line, sets ALPHA_X and jumps to 999; an unmatched
            ' type falls through to the error line. w2 was computed earlier, so these assignments
            ' change only the ALPHA_X printed in 10.1.3, not the load.
            If nWindType = 0 Then
                WriteZWL_U_D("封闭式模板支架类型，依据规范表C.5得 μ&s& = 0", True, False)
                ALPHA_X = 0
                GoTo 999
            End If
            If nWindType = 1 Then
                WriteZWL_U_D("敞开式模板支架类型，依据规范表C.5得 μ&s& = μ&stw&", True, False)
                ALPHA_X = ALPHA_ST
                GoTo 999
            End If

            If nWindType = 2 Then
                WriteZWL_U_D("模板及不透风遮蔽物类型，依据规范表C.5得 μ&s& = 1.0", True, False)
                ALPHA_X = 1
                GoTo 999
            End If
            If nWindType = 3 Then
                WriteZWL_U_D("密目式安全立网封闭模板支架类型，依据规范表C.5得 μ&s& = μ&stw&，其中挡风系数φ取0.8", True, False)
                ALPHA_X = ALPHA_ST
                GoTo 999
            End If
            WriteZWL_U_D("计算数据出错！", True, False)
            ALPHA_X = 0
999:
            ' Only the types that use μ_stw print its derivation: type 1 shows how φ was obtained,
            ' and type 3 states the fixed 0.8.
            If nWindType = 1 Or nWindType = 3 Then
                If nWindType = 1 Then
                    WriteZWL_U_D("一步一纵跨支架挡风面积：A&n&=d(h＋l&a&＋0.325l&a&h)=" + Format((d_KJ), "###0.00") + " m#2#", True, False)
                    WriteZWL_U_D("            =" + Format((dGg / 1000), "###0.0000") + "(" + Format(h0, "###0.00") + " + " + _
                                 Format(LXG, "###0.00") + " + 0.325×" + Format(LXG, "###0.00") + " × " + Format(h0, "###0.00") + ") = " + _
                                 Format(d_KJ, "###0.00") + " m#2#", True, False)
                    WriteZWL_U_D("一步一纵跨支架迎风面积：A&w&= h×l&a& = " + Format((h0), "###0.00") + " × " + Format(LXG, "###0.00") + "=" + Format((d_LZXS), "###0.00") + " m#2#", True, False)
                    WriteZWL_U_D("支架挡风系数：φ=1.2A&n&/A&w& = 1.2×" + Format((d_KJ), "###0.00") + "/" + Format((d_LZXS), "###0.00") + " = " + Format((f_FH), "###0.000"), True, False)
                Else
                    WriteZWL_U_D("支架挡风系数：φ=0.8", True, False)
                End If

                WriteZWL_U_D("单排支架体型系数：μ&st& = φ μ&t& = " + Format((f_FH), "###0.000") + "×1.2 = " + Format((1.2 * f_FH), "###0.000"), True, False)
                WriteZWL_U_D("       式中μ&t&=1.2为支架杆件体型系数", True, False)
                WriteZWL_U_D("n排模板支架的体型系数μ&stw&=μ&st&(1-η#n#)/(1-η)", True, False)
                WriteZWL_U_D("       式中 n=n&zj& =" + Format(nZj, "###0") + "为平行梁截面横向支架排数，η可按规范表C.6取值", True, False)
                WriteSpace(12, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SH_C.6.BMP", 100, 100, True, False)

                WriteZWL_U_D("由l&a&/h =" + Format((LXG / h0), "###0.000") + "和φ＝" + Format((f_FH), "###0.0000") + "，按双向插值法，取η＝" + Format((fi_BZ), "###0.0000"), True, False)
                WriteZWL_U_D("则：μ&stw& = " + Format((1.2 * f_FH), "###0.000") + "×(1-" + Format((fi_BZ), "###0.000") + "^" + Format(nZj, "###0") + ")/(1-" + Format((fi_BZ), "###0.000") + ") = " + Format((ALPHA_ST), "###0.000"), True, False)
            End If
            WriteZWL_U_D("10.1.2支架风荷载计算其他系数，立杆段计算时给出：", True, False)
            WriteZWL_U_D("高度变化系数：μ&z& = " + Format((LcLPTuo), "###0.000") + "；", True, False)
            WriteZWL_U_D("风振系数：β&z& = 1.0；", True, False)
            WriteZWL_U_D("基本风压：w&0& = " + Format((w0), "###0.000") + " kN/m#2#", True, False)
            WriteZWL_U_D("10.1.3支架风荷载标准值：", True, False)
            WriteZWL_U_D("    W&k& = β&z& μ&z& μ&s& w&0& = 1.0×" + Format((LcLPTuo), "###0.000") + "×" + Format((ALPHA_X), "###0.000") + "×" + Format((w0), "###0.000") + _
                         "=" + Format((w2), "###0.000") + "kN/m#2#", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.2作用在计算单元支架顶部的支架风荷载：", False)
            WriteZWL_U_D("   这里偏安全的将支架风荷载直接作用在支架顶部（模板底部）考虑，则： ", True, False)
            WriteZWL_U_D("    N&f& = A&f& W&j& l&a& / L&a& = W&j& l&a& H = " + Format((w2), "###0.000") + "×" + Format((LXG), "###0.00") + "×" + Format((d_RNL_F), "###0.00") + "=" + Format((Nf), "###0.000") + "kN", True, False)
            WriteZWL_U_D("       式中:", True, False)
            WriteZWL_U_D("              A&f&－支架一纵跨横向总面积，m#2#", True, False)
            WriteZWL_U_D("              l&a&－支架一纵跨立杆纵距，m", True, False)
            WriteZWL_U_D("              L&a&－支架纵向总长度，m", True, False)
            WriteZWL_U_D("              h  －支架步距，m", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.3作用在计算单元支架顶部的模板风荷载：", False)
            WriteZWL_U_D("   这里将模板承受的风荷载按作用在模板底部（支架顶部），可能偏于不安全，但与10.2合并考虑，安全性偏差不会很大，但可简化计算。则：", True, False)
            WriteZWL_U_D("    N&m& = W&m&' l&a& D' = β&z& μ&z& μ&s& w&0& l&a& D ", True, False)
            WriteZWL_U_D("             = 1.0×" + Format((LcLPTuo), "###0.000") + "×1.0×" + Format((w0), "###0.000") + _
                         "×" + Format((LXG), "###0.00") + "×" + Format((D), "###0.00") + "=" + Format((FgFB), "###0.000") + "kN", True, False)
            WriteZWL_U_D("       式中: D－模板高度，m", True, False)
            WriteZWL_U_D("            W&m&'－模板风荷载设计值", True, False)
            WriteZWL_U_D("             μ&s& = 1.0－模板挡风系数", True, False)
            WriteZWL_U_D("            其他符号意义同前", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.4计算单元浇筑混凝土未预见因素对模板支架产生的水平荷载", False)
            If nCal_kind = 1 Then
                ' With nCal_kind = 1, G3K is a per-metre value, so it is shown divided by B·D to
                ' fit the per-volume formula printed here. This keeps the displayed product equal
                ' to PdctFgcn.
                WriteZWL_U_D("　　Q&2k& = 2%(G&2k&+G&3k&)BDl&a& = 2%×(" + Format((G2K), "###0.00") + "+" + Format((G3K / B / D), "###0.00") + ")×" + Format((B), "###0.00") + "×" + Format((D), "###0.00") + "×" + Format((LXG), "###0.00") + "=" + Format((PdctFgcn), "###0.000") + "kN", True, False)
            Else
                WriteZWL_U_D("　　Q&2k& = 2%(G&2k&+G&3k&)BDl&a& = 2%×(" + Format((G2K), "###0.00") + "+" + Format((G3K), "###0.00") + ")×" + Format((B), "###0.00") + "×" + Format((D), "###0.00") + "×" + Format((LXG), "###0.00") + "=" + Format((PdctFgcn), "###0.000") + "kN", True, False)
            End If

            WriteZWL_U_D("", True, False)
            WriteT2("10.5作用在模板支架顶部的全部水平荷载设计值：F", False)
            WriteZWL_U_D("　　F = γ&Q&(N&f& + N&m& + Q&2k&) = " + Format((gfLiveL_XiShu), "###0.00") + "×(" + Format((Nf), "###0.000") + "+" + Format((FgFB), "###0.000") + "+" + Format((PdctFgcn), "###0.000") + _
                         ") = " + Format((Wako), "###0.000") + "kN", True, False)
            WriteZWL_U_D("", True, False)
            WriteT2("10.6顶部全部全部水平荷载产生的支架最外排立杆最大附加竖向力：", False)
            WriteZWL_U_D("　　N&0& = 3FH / [(m+1)L&b&] = 3×" + Format((Wako), "###0.00") + "×" + Format((d_RNL_F), "###0.00") + "/[(" + Format((mLg), "###0") _
                     + "+1)×" + Format((D_LMBZCK), "###0.00") + "] = " + Format((Nako), "###0.000") + "kN", True, False)
            WriteZWL_U_D("       式中:", True, False)
            WriteZWL_U_D("              H －模板支架高度，m", True, False)
            WriteZWL_U_D("              L&b&－模板支架横向长度，m", True, False)
            WriteZWL_U_D("              m －计算单元中附加轴向力为压力的立杆数，按下述公式计算：", True, False)
            WriteZWL_U_D("              n为奇数时：m=(n-1)/2", True, False)
            WriteZWL_U_D("              n为偶数时：m=n/2-1", True, False)
            WriteZWL_U_D("              n  －计算单元立杆数", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.7 其他承担较大附加竖向力的立杆计算", False)
            WriteZWL_U_D("       为简化计算，这里仅验算计算梁附加板的梁外立杆和直接承力最大的梁下外排支撑立杆，根据横向所有立杆的附加竖向力线性分布，计算得：", True, False)
            WriteZWL_U_D("　　N&2& = N&0& (l&b&/2) / (L&b&/2) = " + Format((Nako), "###0.00") + "×(" + Format((D_LMBZCK), "###0.00") + "/2) / (" + _
                         Format((L_Bd), "###0.00") + "/2) = " + Format((Nako_F), "###0.00") + "kN", True, False)
            WriteZWL_U_D("　　N&3& = N&0& l&i& / (L&b&/2) = " + Format((Nako), "###0.00") + "×" + Format((D_LMBZCK / 2 - ShaxR1(xc)), "###0.00") + " / (" + _
                        Format((L_Bd), "###0.00") + "/2) = " + Format((Nako_H), "###0.00") + "kN", True, False)
            WriteZWL_U_D(" N2为梁两侧非直接承力立杆荷载，N3则为梁下外排立杆，这里假定梁下外排立杆承受的梁本体竖向荷载最大。", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.8 梁外立杆承担附带板的荷载", False)

            If nSlabCal = 0 Then
                WriteZWL_U_D("本例中未选择梁附带楼板计算，所以N&v& = 0", True, False)
            Else
                WriteZWL_U_D("计算梁附带有板，可简化为该立杆承担面积上的荷载：", True, False)
                WriteZWL_U_D("梁两侧立杆承担楼板荷载面积：A&f& = L&f&×l&a& = " + Format((d_LF), "###0.00") + "×" + Format((LXG), "###0.00") + "= " + Format((Lfi), "###0.00") + "m#2#", True, False)
                WriteZWL_U_D("模板自重：g&1k& = A&f& × G&1k& = " + Format((Lfi), "###0.00") + "×" + Format((G1K), "###0.00") + "= " + Format((LfiG1k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("混凝土自重：g&2k& = A&f&×tt×G&2k& = " + Format((Lfi), "###0.00") + "×" + Format((z1_dan), "###0.00") + "×" + Format((G2K), "###0.00") + "= " + Format((LfiG2k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("钢筋自重：g&3k& = A&f& × 1.1 = " + Format((Lfi), "###0.00") + "×1.1 = " + Format((LfiG3k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("立杆承受支架自重荷载：g&6k& = H×G&6k& + X ", True, False)
                WriteZWL_U_D("  式中:", True, False)
                WriteZWL_U_D("   H －立杆高度，m", True, False)
                WriteZWL_U_D("   X －考虑附加有跳板、安全网时自重，本例中取X=0", True, False)
                ' ZW/d_RNL_F is shown as the per-metre self-weight so that the printed product
                ' gives back ZW; a zero height divides by zero here.
                WriteZWL_U_D("所以：g&6k& = " + Format((ZW / d_RNL_F), "###0.00") + "×" + Format((d_RNL_F), "###0.00") + " = " + Format((Lfi_G5k), "###0.00") + "kN", True, False)

                WriteZWL_U_D("施工设备及人员荷载：q&1k& = A&f& × Q&1k& = " + Format((Lfi), "###0.00") + "×" + Format((Q1K), "###0.00") + "= " + Format((LfiQ1k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("倾倒混凝土荷载：q&3k& = A&f& × Q&3k1& = " + Format((Lfi), "###0.00") + "×" + Format((Q3K1), "###0.00") + "= " + Format((LfiQ3k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("振捣混凝土荷载：q&4k& = A&f& × Q&4k& = " + Format((Lfi), "###0.00") + "×" + Format((Q4K), "###0.00") + "= " + Format((LfiQ4k), "###0.00") + "kN", True, False)
                WriteZWL_U_D("则设计荷载应为：N&v& = γ&G&(g&1k&+g&2k&+g&3k&+g&5k&) + γ&Q&(q&1k&+q&3k&+q&4k&)", True, False)
                WriteZWL_U_D("     =" + Format((gfDeadL_XiShu), "###0.00") + "×(" + Format((LfiG1k), "###0.00") + "+" + Format((LfiG2k), "###0.00") + "+" + Format((LfiG3k), "###0.00") + "+" + Format((Lfi_G5k), "###0.00") + ")+" + Format((gfLiveL_XiShu), "###0.00") + "×(" + Format((LfiQ1k), "###0.00") + "+" + Format((LfiQ3k), "###0.00") + "+" + Format((LfiQ4k), "###0.00") + ") = " + Format((Nv), "###0.00") + "kN", True, False)
            End If
            WriteZWL_U_D("", True, False)
            WriteT2("10.9 判断最大承受竖向力的立杆", False)
            WriteZWL_U_D("外排立杆：N&1&' = N&0&+H G&5k&+Y ，这里的Y是考虑当附有跳板、安全网时自重，本例取Y=0", True, False)
            WriteZWL_U_D("    = " + Format((Nako), "###0.000") + "+" + Format((d_RNL_F), "###0.00") + "×" + Format((ZW / d_RNL_F), "###0.000") + "=" + Format((N1D), "###0.000") + "kN", True, False)
            WriteZWL_U_D("外数第二排(梁两侧立杆)：N&2&' = N&2&+V&1&+N&v&   = " + Format((Nako_F), "###0.000") + "+" + Format((XS_TUO1), "###0.00") + "+" + Format((Nv), "###0.000") + "=" + Format((N2D), "###0.000") + "kN", True, False)
            WriteZWL_U_D("梁下外排立杆：N&3&' = N&3&+V&2&   = " + Format((Nako_H), "###0.000") + "+" + Format((Fgcn2), "###0.00") + "=" + Format((N3D), "###0.000") + "kN", True, False)
            WriteZWL_U_D("则考虑水平附加荷载及梁外附板荷载后支架立杆的最大受力为：", True, False)
            WriteZWL_U_D("N&max& = Max{N&1&',N&2&',N&3&'} = Max{" + Format((N1D), "###0.000") + "," + Format((N2D), "###0.000") + "," + Format((N3D), "###0.000") + "} = " + Format((Nut), "###0.000") + "kN", True, False)
            WriteZWL_U_D("", True, False)

            WriteT2("10.10 复验立杆稳定性", False)
            WriteZWL_U_D("此时N&ut& = N&max&，验算立杆稳定性", True, False)
            WriteZWL_U_D("10.10.1 单层支架稳定验算", True, False)
            WriteZWL_U_D("不考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe3.BMP", 100, 100, True, False)
            WriteZW_U_D("    f&2& = N&ut&/φAK&H&", False, False)
            WriteZW_U_D("  = " + Format((Nut * 1000), "###0") + "/(" + Format((FCm), "###0.000") + "×" + Format((A_BOTTOM * 100), "###0") + "×" + _
                        Format((Fa2), "###0.000"), False, False)
            WriteZWL_U_D(") = " + Format((Fut0), "###0.000") + "N/mm#2#", True, False)

            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe4.BMP", 100, 100, True, False)
            WriteZW_U_D("    f&2& = N&ut&/φAK&H& + M&w&/W", False, False)
            WriteZW_U_D("  = " + Format((Nut * 1000), "###0") + "/(" + Format((FCm), "###0.000") + "×" + Format((A_BOTTOM * 100), "###0") + "×" + _
                        Format((Fa2), "###0.000"), False, False)
            WriteZWL_U_D(")+" + Format((Mf1 * 1000 * 1000), "###0") + "/" + Format((W * 1000), "###0") + "=" + _
                         Format((Fut1), "###0.000") + "N/mm#2#", True, False)
            WriteZWL_U_D("则：立杆应力 σ = Max{f&1&, f&2&} = Max{" + Format((Fut0), "###0.000") + "," + Format((Fut1), "###0.000") + "} = " + Format((Fut_max), "###0.000") + "kN", True, False)
            ' 205 N/mm² is the limit for both stability checks. The comparison uses the unrounded
            ' Single, so a stress printed as 205.000 can still land on either side.
            If Fut_max < 205 Then
                WriteW("所以，σ < 205N/mm2，抗倾覆状态下立杆稳定性满足设计要求!", True, True, True)
            Else
                WriteW("所以，σ > 205N/mm2，抗倾覆状态下立杆稳定性不满足设计要求!", False, True, True)
            End If

            ' Repeats the checks for frames of two or more layers, using Fut2 and Fut3 with the
            ' 1.05 axial factor.
            WriteZWL_U_D("10.10.2 两层或两层以上支架稳定验算", True, False)
            WriteZWL_U_D("不考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe6.BMP", 100, 100, True, False)
            WriteZW_U_D("    f&2& = 1.05N&ut&/φAK&H&", False, False)
            WriteZW_U_D("  =1.05×" + Format((Nut * 1000), "###0") + "/(" + Format((FCm), "###0.000") + "×" + Format((A_BOTTOM * 100), "###0") + "×" + _
                        Format((Fa2), "###0.000"), False, False)
            WriteZWL_U_D(") = " + Format((Fut2), "###0.000") + "N/mm#2#", True, False)
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe7.BMP", 100, 100, True, False)
            WriteZW_U_D("f&2& = 1.05N&ut&/φAK&H& + M&w&/W", False, False)
            WriteZW_U_D("  =1.05×" + Format((Nut * 1000), "###0") + "/(" + Format((FCm), "###0.000") + "×" + _
                        Format((A_BOTTOM * 100), "###0") + "×" + _
                        Format((Fa2), "###0.000"), False, False)
            WriteZWL_U_D(")+" + Format((Mf1 * 1000 * 1000), "###0") + "/" + Format((W * 1000), "###0") + "=" + _
                        Format((Fut3), "###0.000") + "N/mm#2#", True, False)

            WriteZWL_U_D("则：立杆应力 σ = Max{f&1&, f&2&} = Max{" + Format((Fut2), "###0.000") + "," + Format((Fut3), "###0.000") + "} = " + Format((Fut_max2), "###0.000") + "kN", True, False)

            If Fut_max2 < 205 Then
                WriteW("所以，σ < 205N/mm2，抗倾覆状态下立杆稳定性满足设计要求!", True, True, True)
            Else
                WriteW("所以，σ > 205N/mm2，抗倾覆状态下立杆稳定性不满足设计要求!", False, True, True)
            End If

            WriteZWL_U_D("", True, False)

            WriteT2("10.11 抗倾覆安全系数验算", False)
            WriteZW_U_D("抗倾覆验算以支架最外排立杆底座为支点，抗倾覆弯矩与倾覆弯矩的比值作为抗倾覆安全系数，本例中验算浇筑混凝土前、", False, False)
            WriteZWL_U_D("浇筑完混凝土，以及浇筑过程中的模板支架抗倾覆安全系数", True, False)
            WriteZWL_U_D("10.11.1荷载:", True, False)

            WriteZWL_U_D("(1) 模板荷载：G&m1& = G&1k&(B+2D)l&a& = " + Format((G1K), "###0.00") + _
                         "×(" + Format((B), "###0.00") + "+2×" + Format((D), "###0.00") + ")×" + Format((LXG), "###0.00") + "= " + Format((G_m12), "###0.00") + "kN", True, False)

            If nCal_kind = 1 Then
                WriteZWL_U_D("(2) 钢筋荷载：G&m2& = G&3k&*l&a&*B*D = " + Format((G3K / B / D), "###0.00") + "×" + Format((LXG), "###0.00") + "×" + Format((B), "###0.00") + "×" + Format((D), "###0.00") + "= " + Format((G_m52), "###0.00") + "kN", True, False)
            Else
                WriteZWL_U_D("(2) 钢筋荷载：G&m2& = G&3k&*l&a&*B*D = " + Format((G3K), "###0.00") + "×" + Format((LXG), "###0.00") + "×" + Format((B), "###0.00") + "×" + Format((D), "###0.00") + "= " + Format((G_m52), "###0.00") + "kN", True, False)
            End If
            WriteZWL_U_D("(3) 支架自重荷载：G&m6& = G&5k&*H*(Lb/lb) = " + Format((ZW / d_RNL_F), "###0.00") + "×" + Format((d_RNL_F), "###0.00") + "×(" + Format((L_Bd), "###0.00") + "/" + Format((D_LMBZCK), "###0.00") + ") = " + Format((Gm6), "###0.00") + "kN", True, False)
            WriteZWL_U_D("(4) 混凝土梁自重：G&m3&，浇筑混凝土前G&m3&=0，完成浇筑时G&m3&=G&m&，浇筑过程中按10%的间隔计算。", True, False)
            WriteZWL_U_D("  其中 G&m& = G&2k&*l&a&*B*D = " + Format((G2K), "###0.00") + "×" + Format((LXG), "###0.00") + "×" + Format((B), "###0.00") + "×" + Format((D), "###0.00") + "= " + Format((Gm), "###0.00") + "kN", True, False)
            WriteZWL_U_D("(5) 活荷载(侧向荷载)：Q&m& = F'", True, False)
            WriteZWL_U_D("  其中浇筑混凝土前F'= γ&Q&(N&m&+N&f&)，浇筑过程中取F'(z%)=γ&Q&(N&m&+N&f&)+γ&Q&(G&m2&+G&m1&+z%G&m&)2%", True, False)
            WriteZWL_U_D("10.11.2整体抗倾覆安全系数", True, False)
            WriteZWL_U_D("        K=[(G&m1&+G&m2&+G&m6&+G&m3&)B&w&/2] / (Q&m&H)", True, False)

            WriteZWL_U_D("按照浇注过程不同验算点计算结果如下：", True, False)
            setFont(False, Color.Black, 12, False, 3, 0, True, False)
            ' i is the table identifier passed to every table call below. The table has 12 rows
            ' and 4 columns: row 1 holds headings and rows 2 to 12 hold the 0% to 100% states.
            i = 20
            InsertTable(CShort(i), 12, 4, False)
            SetTabPos(CShort(i), 800, False)

            SetTabColWidth(CShort(i), 1, 1600, False)
            SetTabColWidth(CShort(i), 2, 1600, False)
            SetTabColWidth(CShort(i), 3, 1600, False)
            SetTabColWidth(CShort(i), 4, 1600, False)
            ' Row J shows state J − 2, so row 2 is before pouring (index 0) and row 12 is the full
            ' pour (index 10). Str puts a leading space before non-negative numbers.
            For J = 2 To 12
                Call WriteCellS(CShort(i), CShort(J), 1, Str((J - 2) * 10) & "%", False)
                Call WriteCellS(CShort(i), CShort(J), 2, Str(Math.Round(CntrlZW(J - 2), 3)), False)
                Call WriteCellS(CShort(i), CShort(J), 3, Str(Math.Round(CntrlKDL(J - 2), 3)), False)
                Call WriteCellS(CShort(i), CShort(J), 4, Str(Math.Round(CntrlK(J - 2), 3)), False)
            Next
            Call WriteCellS(CShort(i), 1, 1, "混凝土浇筑百分率", False)
            Call WriteCellS(CShort(i), 1, 2, "混凝土自重Gm4", False)
            Call WriteCellS(CShort(i), 1, 3, "活荷载Qm", False)
            Call WriteCellS(CShort(i), 1, 4, "安全系数K", False)
            setFont(True, Color.Black, -1, False, 0, 0, False, False)

            ' A minimum of exactly 1.4 is reported as failing, because the test is strictly
            ' greater than.
            If Fmin > 1.4 Then
                WriteW("浇筑前及浇筑过程中的抗倾覆安全系数最小值：Kmin = " + Format((Fmin), "###0.000") + ">1.4，抗倾覆验算满足要求", True, True, True)
            Else
                WriteW("浇筑前及浇筑过程中的抗倾覆安全系数最小值：Kmin = " + Format((Fmin), "###0.000") + "<1.4，抗倾覆验算不满足要求，建议在外排立杆外再增加一排立杆或增加斜拉风缆绳稳固，再行验算。", False, True, True)
            End If
        End With

    End Sub

End Class
