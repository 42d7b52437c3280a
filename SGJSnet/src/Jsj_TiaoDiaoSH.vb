''' <summary>
''' Produces a Chinese-language calculation report for a hanging scaffold and checks its small bars,
''' large bars, suspension poles and fastener slip resistance. WriteJiSuanShu is the entry point: it
''' calls WriteSinglePoleJSJ, which reads the inputs, looks up the chosen tube's section properties,
''' computes every result, and then writes headings, formulas, figures and verdict lines in report
''' order. Each failed check clears the shared gblnOpt flag, and the entry point appends the overall
''' pass sentence only if the flag is still True afterwards. The image inserter field is used for
''' all figures and is released once the report is written.
''' </summary>
Public Class Jsj_TiaoDiaoSH
    Inherits ClsBK

    Dim NGk As Double  'NGk:作用于模板支架的模板与永久荷载标准值(kN)
    Dim NQk As Double

    Dim PowerBmp As InsertBmp = New InsertBmp
    Dim IndexLian As Integer  '跨数
    Dim NumBigPole As Integer  '选择双布几道相同的大横杆
    Dim ff_Xiehe As Single
    Dim ffW_Xiehe As Single
    Dim nMark_Xiehe As Integer
    Dim m_fStre_Des As Single


    ''' <summary>
    ''' Writes the whole report, then the overall verdict. strPath is the folder that holds the bmp
    ''' figures, and strWork is accepted but not used in the shown code.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        WriteSinglePoleJSJ(strPath, strWork)
        ' The code here only ever sets gblnOpt to False, so the caller must set it to True
        ' beforehand for the closing pass line to appear.
        If gblnOpt = True Then
            WriteW("吊架脚手架计算满足要求！", True, True, True)
        End If

        ' Once this runs, the instance's image inserter is gone, so each instance can write the
        ' report only once.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Computes all results first and only then writes them, so every printed figure comes from the
    ''' same inputs. Each of the five checks either writes a pass line or writes a fail line and
    ''' clears gblnOpt.
    ''' </summary>
    Private Sub WriteSinglePoleJSJ(strPath As String, strWork As String)

        Dim N2B, L2B, h2B As Single
        Dim G2B, w2B, fxiuzheng2B As Single
        Dim q2B As Single
        Dim fuzaifengxing, i2B, gk02B As Single
        Dim lugou_w As Single
        Dim nFengZai As Integer

        '小横杆
        Dim P1_X As Single '小横杆自重标准值
        Dim Rvk_Other As Single
        Dim Rvk_NQ As Single
        Dim Rvk_Gk As Single
        Dim Rb As Single
        Dim A_vs As Single
        Dim Rvk_NG As Single
        Dim Wn As Single

        '大横杆
        Dim P1_D As Single '大横杆自重标准值
        Dim Rvk_Other_D As Single
        Dim Rvk_NQ_D As Single
        Dim Rvk_Gk_D As Single
        Dim Mq2B As Single
        Dim Rdj As Single
        Dim Rvk_NG2 As Single
        Dim Wn_q As Single

        '立杆
        Dim G_LiGan As Single
        Dim Q_LiGan As Single
        Dim F0 As Single
        Dim NtLiGan As Single
        Dim stress As Single

        ' Spacings and height are in m, and loads are in kN/m or kN/m2, matching the units printed
        ' in section one. Each value passes through c2dbl and is stored as Single.
        N2B = c2dbl(getdata(FindValue("吊架纵距", "")))
        L2B = c2dbl(getdata(FindValue("吊架横距", "")))
        h2B = c2dbl(getdata(FindValue("吊架步距", "")))
        gk02B = c2dbl(getdata(FindValue("吊架架体高度", ""))) ' kn/mg
        G2B = c2dbl(getdata(FindValue("吊架每米立杆自重", ""))) 'kn/m
        q2B = c2dbl(getdata(FindValue("吊架施工均布荷载", ""))) 'kn/m
        w2B = c2dbl(getdata(FindValue("吊架其他荷载", ""))) 'kn/m
        ' The factor scales the 205 N/mm2 design strength in all three stress checks. For example,
        ' 0.9 gives a limit of 184.5.
        fxiuzheng2B = c2dbl(getdata(FindValue("吊架钢管强度折减系数", ""))) '考虑长期使用引起钢管强度降低的一个影响系数，可取为 0.9+1.1+1.0
        ' One index selects the same position in both arrays below, so it must lie between 0 and
        ' 19. For example, index 4 picks a 51.0 mm tube with a 3.0 mm wall.
        Dim iGuanIndex As Integer = getdata(FindValue("吊架钢管类型", ""))

        Dim strGuanSpec As String = getdata(FindValue("吊架钢管类型s", ""))

        Dim ri As Single
        fuzaifengxing = c2dbl(getdata(FindValue("扣件式基本风压", ""))) 'kn/m2
        i2B = c2dbl(getdata(FindValue("扣件式风荷载高度变化系数", "")))
        lugou_w = c2dbl(getdata(FindValue("扣件式风荷载体型系数", "")))
        nFengZai = getdata(FindValue("扣件式是否计算风载", ""))

        Dim ddd0, n0, A0, b0, fGangGuanShuzhi As Single
        ddd0 = 18.095573
        Dim fGuanJing() As Single = {48.0, 48.0, 48.0, 48.0, 51.0, 48.0, 48.0, 48.3, 48.0, 48.0, 48.0, 48.3, 48.3, 48.3, 48.3, 48.3, 48.3, 48.3, 48.3, 48.3}
        Dim fHoudu() As Single = {3.5, 3.25, 3.2, 3.0, 3.0, 2.9, 2.8, 3.6, 2.7, 2.6, 2.5, 3.5, 3.25, 3.2, 3.0, 2.9, 2.8, 2.7, 2.6, 2.5}
        '          钢管厚度(mm) 3.5，3.25 ，3.2 ，3.0  ，3.0  ，2.9 ，2.8 ，3.6 ，2.7，  2.6，2.5, 3.5, 3.25, 3.2, 3.0,2.9,2.8, 2.7,2.6, 2.5,

        Dim dGuanJing, dHoudu As Single
        Dim dRet(20) As Double
        Dim strGuanName As String = ""
        dGuanJing = fGuanJing(iGuanIndex)
        dHoudu = fHoudu(iGuanIndex)
        ' Fills strGuanName and dRet from the diameter and wall thickness. The report labels
        ' dRet(5) as the radius of gyration in cm, dRet(2) as the area in cm2, dRet(4) as the
        ' section modulus in cm3, dRet(3) as the moment of inertia in cm4, and stores dRet(7) in
        ' ri.
        ParamTable.GetSteelRopeValue(dGuanJing, dHoudu, strGuanName, dRet)
        fGangGuanShuzhi = dRet(5)
        n0 = dRet(2)
        b0 = dRet(4)
        A0 = dRet(3)
        ri = dRet(7)

        '小横杆荷载及内力
        P1_X = 0.04
        Rvk_Other = w2B * N2B
        Rvk_NQ = q2B * N2B
        ' Permanent parts (own weight and board load) take factor 1.3 and the construction load
        ' takes 1.5.
        Rvk_Gk = 1.3 * P1_X + 1.3 * Rvk_Other + 1.5 * Rvk_NQ
        ' Simply supported midspan moment qL²/8 over the transverse spacing. For example, q = 2.0
        ' kN/m and L = 1.0 m give 0.25 kN·m.
        Rb = Rvk_Gk * L2B ^ 2 / 8
        ' The moment in kN·m times 10^6 gives N·mm, and b0 in cm3 times 1000 gives mm3. For
        ' example, 0.25 kN·m with b0 = 4.49 gives 250000/4490 ≈ 55.7 N/mm2.
        A_vs = Rb * 1000 * 1000 / (b0 * 1000)
        ' Deflection uses the unfactored sum of the same three loads.
        Rvk_NG = P1_X + Rvk_Other + Rvk_NQ
        Wn = 5 * Rvk_NG * (L2B * 1000) ^ 4 / (79104000.0 * A0 * 10000)

        '大横杆荷载及内力
        P1_D = 0.04
        ' The large bar uses the same method with the roles swapped: the tributary width is the
        ' transverse spacing L2B and the span is N2B.
        Rvk_Other_D = w2B * L2B
        Rvk_NQ_D = q2B * L2B
        Rvk_Gk_D = 1.3 * P1_D + 1.3 * Rvk_Other_D + 1.5 * Rvk_NQ_D
        Mq2B = Rvk_Gk_D * N2B ^ 2 / 8
        Rdj = Mq2B * 1000 * 1000 / (b0 * 1000)
        Rvk_NG2 = P1_D + Rvk_Other_D + Rvk_NQ_D
        Wn_q = 5 * Rvk_NG2 * (N2B * 1000) ^ 4 / (79104000.0 * A0 * 10000)

        '立杆荷载
        G_LiGan = G2B * gk02B
        ' Each pole takes half of one N2B × L2B bay of construction and board load. For example,
        ' (2+0.3)×1.5×1.0/2 = 1.725 kN.
        Q_LiGan = (q2B + w2B) * N2B * L2B / 2
        F0 = 1.3 * G_LiGan + 1.5 * Q_LiGan
        NtLiGan = F0
        ' Converts kN to N and cm2 to mm2. For example, 5 kN on 4.24 cm2 gives 5000/424 ≈ 11.8
        ' N/mm2.
        stress = NtLiGan * 1000 / (n0 * 100)

        ' From here the method only writes output. The &…& and #…# markers in the strings wrap
        ' subscripts and superscripts for the writer methods.
        WriteT1("吊架脚手架计算书", False)
        SetHead_2(False)

        WriteZWL("依据规范:", True, False)
        SetDefault(False)

        WriteZWL(yGuifan("GB55023", False), True, False)
        WriteZWL(yGuifan("GB55006", False), True, False)
        WriteZWL(yGuifan("GB55005", False), True, False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
        WriteZWL("《混凝土结构设计规范》GB50010-2010", True, False)


        WriteT2("一、 参数信息", False)
        WriteZWL(String.Format("吊架立杆纵距为 {0:f} m，", N2B), True, False)
        WriteZWL(String.Format("吊架立杆横距长为 {0:f} m，", L2B), True, False)
        WriteZWL(String.Format("吊架立杆步距为 {0:f} m，", h2B), True, False)
        WriteZWL(String.Format("吊架架体高度为 {0:f} m，", gk02B), True, False)
        WriteZWL(String.Format("架体每米立杆包含的架体自重为 {0:f} kN/m，", G2B), True, False)
        WriteZWL(String.Format("吊架架体施工均布荷载为 {0:f} kN/m2，", q2B), True, False)
        WriteZWL(String.Format("吊架架体脚手板均布荷载为 {0:f} kN/m2，", w2B), True, False)
        WriteZWL(String.Format("钢管强度折减系数为 {0:f}，", fxiuzheng2B), True, False)
        WriteZWL(String.Format("钢管类型选择为 {0:s}", strGuanName), True, False)
        WriteZWL(String.Format("钢管回转半径为 {0:f} cm", fGangGuanShuzhi), True, False)
        WriteZWL(String.Format("钢管截面积为 {0:f} cm2", n0), True, False)
        WriteZWL(String.Format("钢管截面模量为 {0:f} cm3", b0), True, False)
        WriteZWL(String.Format("钢管惯性矩为 {0:f} cm4", A0), True, False)


        ' The figure paths are appended directly to strPath, so strPath must already end with a
        ' folder separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\16.05.diao-1.bmp", 80, 80, True, False)
        WriteZWL("          吊架示意图", True, False)

        '小横杆计算
        WriteT2("二、吊架小横杆计算", False)
        WriteZWL_U_D(String.Format("小横杆按照简支梁进行强度和挠度计算,"), True, False)
        WriteZWL_U_D(String.Format("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。"), True, False)

        WriteT3("1.均布荷载值计算", False)
        WriteZWL_U_D(String.Format("小横杆的自重标准值  P&1& = 0.04 kN/m"), True, False)
        WriteZWL_U_D(String.Format("脚手板的荷载标准值  P&2& = {0:f}×{1:f} = {2:f} kN/m", w2B, N2B, Rvk_Other), True, False)
        WriteZWL_U_D(String.Format("      活荷载标准值  Q = {0:f}×{1:f} = {2:f} kN/m", q2B, N2B, Rvk_NQ), True, False)
        WriteZWL_U_D(String.Format("      荷载的计算值  q = 1.3×{0:f}+1.3×{1:f}+1.5×{2:f} = {3:f}", P1_X, Rvk_Other, Rvk_NQ, Rvk_Gk), True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(24, False)
        WriteZWL_U_D("小横杆计算简图", True, False)

        WriteT3("2.抗弯强度计算", False)
        WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("    M = {0:f}×{1:f}#2#/8 = {2:f} kN.m", Rvk_Gk, L2B, Rb), True, False)
        WriteZWL_U_D(String.Format("    σ= {0:f}×10#6#/{1:f} = {2:f} N/mm#2#", Rb, b0 * 1000, A_vs), True, False)
        ' The limit is strict, so a stress equal to 205 N/mm2 times the reduction factor fails.
        If A_vs < 205 * fxiuzheng2B Then
            WriteW("小横杆的计算强度小于" & Format(205 * fxiuzheng2B, "###0.##") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("小横杆的计算强度大于" & Format(205 * fxiuzheng2B, "###0.##") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("3.挠度计算", False)
        WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("荷载标准值 q = {0:f}+{1:f}+{2:f} = {3:f} kN/m", P1_X, Rvk_Other, Rvk_NQ, Rvk_NG), True, False)
        WriteZWL_U_D(String.Format("简支梁均布荷载作用下的最大挠度"), True, False)
        WriteZWL_U_D(String.Format("    V=5.0×{0:f}×{1:f}#4#/(384×2.06×10#5#×{2:f}) = {3:f}mm", Rvk_NG, L2B * 1000, A0 * 10000, Wn), True, False)


        ' Both limits must hold strictly. For example, a 1.2 m span gives 1200/150 = 8 mm, so 8 mm
        ' is the governing limit and a deflection of exactly 8 mm fails.
        If Wn < L2B * 1000 / 150 And Wn < 10 Then
            WriteW("小横杆的最大挠度小于" & Format(L2B * 1000, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("小横杆的最大挠度大于" & Format(L2B * 1000, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If


        WriteT2("三、吊架大横杆计算", False)
        WriteZWL_U_D(String.Format("考虑操作脚手架的多样性，大横杆按最不利情况计算，选择简支梁进行强度和挠度计算,"), True, False)
        WriteZWL_U_D(String.Format("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。"), True, False)


        WriteT3("1.大横杆荷载值计算", False)
        WriteZWL_U_D(String.Format("大横杆的自重标准值  P&1& = 0.04 kN/m"), True, False)
        WriteZWL_U_D(String.Format("脚手板的荷载标准值  P&2& = {0:f}×{1:f} = {2:f} kN/m", w2B, L2B, Rvk_Other_D), True, False)
        WriteZWL_U_D(String.Format("      活荷载标准值  Q = {0:f}×{1:f} = {2:f} kN/m", q2B, L2B, Rvk_NQ_D), True, False)
        WriteZWL_U_D(String.Format("      荷载的计算值  q = 1.3×{0:f}+1.3×{1:f}+1.5×{2:f} = {3:f}", P1_D, Rvk_Other_D, Rvk_NQ_D, Rvk_Gk_D), True, False)
        WriteT3("2.抗弯强度计算", False)
        WriteZWL_U_D("最大弯矩考虑为大横杆自重和活荷载作用下的弯矩", True, False)
        WriteZWL_U_D("最大弯矩计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("    M = {0:f}×{1:f}#2#/8 = {2:f} kN.m", Rvk_Gk_D, N2B, Mq2B), True, False)
        WriteZWL_U_D(String.Format("    σ= {0:f}×10#6#/{1:f} = {2:f} N/mm#2#", Mq2B, b0 * 1000, Rdj), True, False)
        ' As with the small bar, the comparison is strict, so a value exactly at the limit is
        ' reported as failing.
        If Rdj < 205 * fxiuzheng2B Then
            WriteW("大横杆的计算强度小于" & Format(205 * fxiuzheng2B, "###0.##") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("大横杆的计算强度大于" & Format(205 * fxiuzheng2B, "###0.##") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("3.大横杆挠度计算", False)
        WriteZWL_U_D("最大挠度考虑为大横杆自重均布荷载和活荷载标准值作用下的挠度", True, False)
        WriteZWL_U_D("最大挠度计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)


        WriteZWL_U_D(String.Format("荷载标准值 q = {0:f}+{1:f}+{2:f} = {3:f} kN/m", P1_D, Rvk_Other_D, Rvk_NQ_D, Rvk_NG2), True, False)
        WriteZWL_U_D(String.Format("简支梁均布荷载作用下的最大挠度"), True, False)
        WriteZWL_U_D(String.Format("    V=5.0×{0:f}×{1:f}#4#/(384×2.06×10#5#×{2:f}) = {3:f}mm", Rvk_NG2, N2B * 1000, A0 * 10000, Wn_q), True, False)


        ' The same two deflection limits apply, now measured on the longitudinal span N2B. For
        ' example, a 1.8 m span gives 12 mm, so 10 mm governs.
        If Wn_q < N2B * 1000 / 150 And Wn_q < 10 Then
            WriteW("小横杆的最大挠度小于" & Format(N2B * 1000, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("小横杆的最大挠度大于" & Format(N2B * 1000, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT2("四、 荷载计算", False)
        WriteZWL_U_D(String.Format("(1)上部立杆自重标准值:"), True, False)
        WriteZWL_U_D(String.Format("      G={0:f}×{1:f} = {2:f} kN", G2B, gk02B, G_LiGan), True, False)
        WriteZWL_U_D(String.Format("(2)上部立杆承受活载标准值:"), True, False)
        WriteZWL_U_D(String.Format("      Q=({0:f}+{1:f})×{2:f}×{3:f}/2 = {4:f} kN", q2B, w2B, N2B, L2B, Q_LiGan), True, False)
        WriteZWL_U_D(String.Format("所以，立杆顶端节点处受拉，荷载设计值为: "), True, False)
        WriteZWL_U_D(String.Format("      F&0&=1.3×{0:f}＋1.5×{1:f} = {2:f} kN", G_LiGan, Q_LiGan, F0), True, False)

        WriteT2("五、 架体立杆的抗拉强度计算", False)
        WriteSpace(4, False)
        WriteZWL_U_D("σ = F/A <[f]", True, False)
        SetDefault(False)

        WriteZWL_U_D(String.Format("其中 F —— 立杆的轴心拉力设计值，F={0:f}kN", NtLiGan), True, False)
        WriteZWL_U_D(String.Format("　　 A —— 立杆净截面面积，A = {0:f}cm#2#", n0), True, False)
        WriteZWL_U_D(String.Format("　　 σ —— 钢管立杆受拉强度计算值 (N/mm#2#)"), True, False)
        WriteZWL_U_D(String.Format("　　[f] —— 钢管立杆抗拉强度设计值，[f]={0}N/mm#2#", Format(205 * fxiuzheng2B, "###0.##")), True, False)
        WriteZWL(String.Format("经计算得到: "), True, False)
        WriteZWL_U_D(String.Format("    σ = {0:f}/{1:f} = {2:f} N/mm#2#", NtLiGan * 1000, n0 * 100, stress), True, False)
        ' Tensile stress from the factored pole force F0 is checked against the same reduced
        ' strength as the bars.
        If stress < 205 * fxiuzheng2B Then
            WriteW(" 架体立杆的抗拉强度计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW(" 架体立杆的抗拉强度计算 σ> [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If


        WriteT2("六、 扣件抗滑力的计算", False)
        WriteZWL(String.Format("杆件连接时，扣件的抗滑承载力按照下式计算:"), True, False) 'false表示取消前面的空格
        WriteZWL(String.Format("        R ≤ Rc"), True, False)
        WriteZWL(String.Format("其中 Rc - 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；"), True, False)
        WriteZWL(String.Format("   R - 杆件传给斜杆的轴向作用力设计值；"), True, False)
        WriteZWL(String.Format("最不利为吊架立杆与主梁节点处，此时扣件抗滑力计算:"), True, False)
        WriteZWL(String.Format("      依据上述计算立杆轴向拉力 R = {0:f} kN", NtLiGan), True, False)
        ' The pole tension is compared with the fastener capacities of 8 kN for a single fastener
        ' and 12 kN for a double one. A value of exactly 8 kN falls into the double-fastener
        ' branch, and exactly 12 kN fails.
        If NtLiGan < 8 Then
            WriteW("R<8kN,吊架立杆承载的单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        ElseIf NtLiGan < 12 Then
            WriteW("8kN<R<12kN,吊架立杆承载的单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
        Else
            WriteW("R>12kN,吊架立杆承载的双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        ' Adds a blank line, then the closing test note about tightening torque, written as two
        ' pieces that form one paragraph.
        WriteZWL("", True, False)
        WriteZW("当扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False, False)
        WriteZWL("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", True, False)

    End Sub


End Class
