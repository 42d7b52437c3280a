''' <summary>
''' Builds the calculation report for a single-column scaffold with diagonal braces. WriteJiSuanShu
''' runs WriteSinglePoleJSJ, which reads inputs from Data and pipe section properties from
''' ParamTable, works out every result, and then writes the report section by section with the
''' numbers filled into each formula. Each failed check writes a failure line and clears the shared
''' flag gblnOpt. WriteJiSuanShu adds the overall pass line only while gblnOpt is still True, and
''' this code only ever sets it False, so it has to be True before the call. Diagram bitmaps come
''' from a BMP folder under strPath through PowerBmp.
''' </summary>
Public Class Jsj_SinglePoleSH
    Inherits ClsBK
    Dim NGk, NQk As Double
    ''' <summary>
    ''' Helper that inserts the diagram bitmaps into the report; WriteSinglePoleJSJ uses it several
    ''' times.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String) '生成计算书
        WriteSinglePoleJSJ(strPath, strWork)
        ' gblnOpt stays True only if no check in WriteSinglePoleJSJ failed, so this closing line
        ' appears only for a fully passing design.
        If gblnOpt = True Then
            WriteW("单立柱脚手架斜撑计算满足要求！", True, True, True)
        End If
        ' The image helper is released here, so WriteSinglePoleJSJ must finish before this line.
        PowerBmp = Nothing
    End Sub
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    Dim ff_Xiehe As Single
    Dim ffW_Xiehe As Single
    Dim nMark_Xiehe As Integer
    Dim m_fStre_Des As Single

    Private Sub WriteSinglePoleJSJ(ByVal strPath As String, ByVal strWork As String)
        Dim Lian_H, Lian_Ln, Lian_Ln1, Lian_LD, Lian_LR, Lian_La, Lian_L, Lian_P1, Lian_P2 As Single
        Dim Lian_D1, Lian_Φ, ff1, W1, M1, λ, FK As Single
        Dim Pole_H, Pole_R, Pole_N, Pole_G0, Pole_w, Pole_Ln1, Pole_Ln2 As Single
        Dim Pole_D0, Pole_K0, ff2, Npole_jiao, D0 As Single
        Dim CD1, Lb, Ub, C1, C2, Ld, Rb, Nleng, NQ, N0, N1, N1Db, Nib As Single
        Dim D, J1, NPD, Φ1D, Rci, Rc1 As Single
        Dim I1D, I1DD, Λ1, Λ1D As Single
        Dim NEXL1, NEXL2 As Single
        Dim strtemp As String '定义字符串临时变量
        ' Each input is looked up in Data by its Chinese key and converted to a number; the
        ' printed units show that lengths are in m and loads in kN, kN/m or kN/m2.
        Lian_H = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱结构柱高度", ""))) '结构柱高度
        Lian_Ln1 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱结构柱截面长", ""))) '结构柱截面长
        Lian_Ln = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱结构柱截面宽", ""))) '结构柱截面宽
        Lian_D1 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱横杆与结构柱距离", ""))) '横杆与结构柱距离
        Pole_H = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱架体高度", ""))) '架体搭设高度
        D0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱斜撑高度", ""))) '斜撑高度
        Pole_w = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱每米立杆自重", ""))) '立杆沿高每米重
        Lian_Φ = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱施工均布荷载", ""))) '施工均布荷载标准值
        Pole_D0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱钢管强度折减系数", ""))) '钢管强度折减系数
        Pole_K0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱钢梁卸荷折减系数", ""))) '钢梁卸荷折减系数
        Dim tempnum As Integer = CInt(Data.getdata(Data.FindValue("单立柱钢管类型", "")))
        Dim tempstr As String = Data.getdata(Data.FindValue("单立柱钢管类型s", ""))
        Lian_L = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱架体步距", ""))) '架体步距
        Pole_R = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱钢管类型直径", "")))
        Pole_N = mdlPublic.c2dbl(Data.getdata(Data.FindValue("单立柱钢管类型壁厚", "")))

        strtemp = ""
        Npole_jiao = 18.095573
        Dim sTable(20) As Double  '获取钢管参数
        ' The pipe diameter and wall thickness select a row whose section properties land in
        ' sTable; the printed units show Rc1 as the radius of gyration in cm, Rci as the area in
        ' cm2, Pole_Ln1 as the modulus in cm3 and Pole_Ln2 as the moment of inertia in cm4.
        ParamTable.GetSteelRopeValue(Pole_R, Pole_N, strtemp, sTable)
        Rc1 = sTable(5)
        Rci = sTable(2)
        Pole_Ln1 = sTable(4) '截面模量
        Pole_Ln2 = sTable(3)
        ff2 = sTable(7)


        '计算依据：
        '1、《建筑结构荷载规范》GB 50009-2012
        '2、《钢结构设计标准》 GB 50017-2017
        '3、《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011
        '4、《混凝土结构设计规范》GB 50010-2010
        Lian_La = 2 * Lian_D1 + mdlPublic.Max(Lian_Ln1, Lian_Ln) '横杆间距之一
        ' Each crossbar spacing is the column side plus the gap D1 on both sides. For a 0.6×0.4 m
        ' column with D1=0.3, La=1.2 m and LR=1.0 m.
        Lian_LR = 2 * Lian_D1 + mdlPublic.Min(Lian_Ln1, Lian_Ln) '横杆间距之二
        '一、计算参数：
        '二、单独柱脚手架横杆计算
        Lian_P1 = 0.04

        ' Live load on one crossbar is half of the LR strip, for example 3 kN/m2 × 1.0 / 2 = 1.5
        ' kN/m. The design load then factors the 0.04 kN/m self-weight by 1.3 and the live load by
        ' 1.5, giving 0.052 + 2.25 = 2.302 kN/m.
        ff1 = Lian_Φ * Lian_LR / 2
        Lian_LD = 1.3 * Lian_P1 + 1.5 * ff1
        '按简支梁进行强度和挠度计算
        M1 = Lian_LD * Lian_D1 ^ 2 / 8
        ' M in kN·m times 10^6 gives N·mm, and the modulus in cm3 times 1000 gives mm3, so the
        ' stress comes out in N/mm2. For example, 2.302×0.3²/8 = 0.0259 kN·m; over 4.49 cm3 that
        ' is about 5.77 N/mm2.
        W1 = M1 * 1000 * 1000 / (Pole_Ln1 * 1000)
        FK = Lian_P1 + ff1
        λ = 5 * FK * (Lian_D1 * 1000) ^ 4 / (384 * 2.06 * 10 ^ 5 * Pole_Ln2 * 10000)

        '三、荷载计算
        Pole_G0 = Pole_w * Pole_H '架体自重
        ' Pole live load is a quarter of the Φ load on the La×LR area, for example 3×1.0×1.2/4 =
        ' 0.9 kN.
        NQ = Lian_Φ * Lian_LR * Lian_La / 4 '架体脚手板上的施工活载
        ' Edge-brace node load is half the load on a strip along the longer column side plus half
        ' of a D1×D1 square, for example 3×0.6×0.3/2 + 3×0.3×0.3/2 = 0.405 kN.
        Nleng = Lian_Φ * mdlPublic.Max(Lian_Ln1, Lian_Ln) * Lian_D1 / 2 + Lian_Φ * Lian_D1 * Lian_D1 / 2 '钢梁边斜撑的荷载实际值
        ' Both design values are scaled by the steel-beam relief factor Pole_K0. The report
        ' divides them by Pole_K0 again to show the values before reduction.
        N0 = (1.3 * Pole_G0 + 1.5 * NQ) * Pole_K0 '底部立杆的荷载设计值
        N1Db = 1.5 * Nleng * Pole_K0 '钢梁边斜撑的荷载设计值
        '四、钢梁卸荷计算
        N1 = N0
        '五、单立柱脚手架架体立杆的稳定性计算
        J1 = 1.7325 * Lian_L
        ' J1 = 1.155×1.5×step (k·u·h), and Rc1 in cm is divided by 100 to get m, so the
        ' slenderness has no unit. For example, a 1.8 m step and i = 1.59 cm give 3.1185/0.0159 ≈
        ' 196.
        D = J1 / (Rc1 / 100)
        Φ1D = yTable.Getφ3(D, -1)

        '钢管立杆稳定性计算
        NPD = N1 * 1000 / (Φ1D * Rci * 100)
        '六、斜杆压杆稳定性计算
        Pole_G0 = Pole_w * Pole_H
        ' From here NQ and N0 are reused for the corner-brace node, whose live load is the D1×D1
        ' square only. The pole-base N0 was copied to N1 above, so that copy must stay before this
        ' overwrite; the report also recomputes the old NQ inline for the same reason.
        NQ = Lian_Φ * Lian_D1 * Lian_D1 / 2
        N0 = (1.3 * Pole_G0 + 1.5 * NQ) * Pole_K0

        ' The corner brace spans √2·D1 across the corner (1.414 is used for √2), so C1 =
        ' 1/√(1+(1.414·D1/D0)²) is the cosine of its angle to the vertical, about D0/Lb. With
        ' D1=0.3 and D0=1.0, C1 ≈ 0.921 and Lb ≈ 1.086 m. D0 must be positive, because zero makes
        ' C1 zero.
        CD1 = 1.414 * Lian_D1 / D0
        C1 = 1 / (1 + CD1 ^ 2) ^ 0.5
        Lb = (2 * Lian_D1 ^ 2 + D0 ^ 2) ^ 0.5

        ' The edge brace leans across D1 only. With D1=0.3 and D0=1.0, C2 ≈ 0.958 and Rb ≈ 1.044
        ' m.
        Ub = Lian_D1 / D0
        C2 = 1 / (1 + Ub ^ 2) ^ 0.5
        Rb = (Lian_D1 ^ 2 + D0 ^ 2) ^ 0.5

        ' Dividing a vertical node load by the cosine gives the axial force along the brace.
        Ld = N0 / C1
        Nib = N1Db / C2

        ' Brace lengths in m over the radius of gyration converted to m give each slenderness.
        ' yTable.Getφ3 turns each slenderness into the stability factor used below.
        I1D = Lb / (Rc1 / 100)
        I1DD = Rb / (Rc1 / 100)
        Λ1 = yTable.Getφ3(I1D, -1)
        Λ1D = yTable.Getφ3(I1DD, -1)

        ' These use the same kN→N and cm2→mm2 conversion as the pole stress.
        NEXL1 = Ld * 1000 / (Λ1 * Rci * 100)
        NEXL2 = Nib * 1000 / (Λ1D * Rci * 100)

        ' Report output begins here and only prints values that were already worked out above.
        WriteT1("单立柱脚手架斜撑计算书", False)
        SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        ' Some code references are fetched as text through mdlPublic.yGuifan by their identifiers,
        ' not written out directly.
        WriteZWL(mdlPublic.yGuifan("GB55023", False), True, False)
        WriteZWL(mdlPublic.yGuifan("GB55006", False), True, False)
        WriteZWL(mdlPublic.yGuifan("GB55005", False), True, False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
        WriteZWL("《混凝土结构设计规范》GB50010-2010", True, False)
        WriteT2("一、 参数信息", False)
        WriteZWL("", True, False)
        WriteZWL(String.Format("主体结构柱高度为{0:f}m，", Lian_H), True, False)
        WriteZWL(String.Format("架体步距为{0:f}m，", Lian_L), True, False)
        WriteZWL(String.Format("结构柱截面长为{0:f}m，", Lian_Ln1), True, False)
        WriteZWL(String.Format("结构柱截面宽为{0:f}m，", Lian_Ln), True, False)
        WriteZWL(String.Format("单立柱架体横杆与结构柱之间的距离为{0:f}m，", Lian_D1), True, False)
        WriteZWL(String.Format("单立柱架体的搭设高度为{0:f}m，", Pole_H), True, False)
        WriteZWL(String.Format("架体斜撑部分的竖直高度为{0:f}m，", D0), True, False)
        WriteZWL(String.Format("架体每米立杆包含的架体自重为{0:f}kN/m，", Pole_w), True, False)
        WriteZWL(String.Format("单立柱施工均布荷载为{0:f}kN/m2，", Lian_Φ), True, False)
        WriteZWL(String.Format("单立柱钢管强度折减系数为{0:f}，", Pole_D0), True, False)
        WriteZWL(String.Format("钢梁卸荷折减系数为{0:f}，", Pole_K0), True, False)
        WriteZWL(String.Format("钢管类型选择为{0:s}", strtemp), True, False)
        WriteZWL(String.Format("钢管回转半径为{0:f}cm", Rc1), True, False)
        WriteZWL(String.Format("钢管截面积为{0:f}cm2", Rci), True, False)
        WriteZWL(String.Format("钢管截面模量为{0:f}cm3", Pole_Ln1), True, False)
        WriteZWL(String.Format("钢管惯性矩为{0:f}cm4", Pole_Ln2), True, False)
        WriteZWL("", True, False)
        WriteT2("二、单独柱脚手架横杆计算", False)
        WriteZWL_U_D(String.Format("横杆选择跨度较大并按照简支梁进行强度和挠度计算,"), True, False)
        WriteT3("1.均布荷载值计算", False)
        ' In WriteZWL_U_D text, #…# wraps exponents, as in N/mm#2#, and &…& wraps subscripts, as
        ' in L&a&.
        WriteZWL_U_D(String.Format("横杆较大间距方向距离为  L&a& = {0:f}m,　另一方向间距为 L&b& = {1:f}m", Lian_La, Lian_LR), True, False)
        WriteZWL_U_D(String.Format("横杆的自重标准值  P&1& = 0.04 kN/m"), True, False)
        WriteZWL_U_D(String.Format("      活荷载标准值  Q = {0:f}×{1:f}/2 = {2:f} kN/m", Lian_Φ, Lian_LR, ff1), True, False)
        WriteZWL_U_D(String.Format("      荷载的计算值  q = 1.3×{0:f}+1.5×{1:f} = {2:f}", Lian_P1, ff1, Lian_LD), True, False)
        WriteSpace(16, False)
        ' strPath is joined directly to "BMP\", so it must already end with a path separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(24, False)
        WriteZWL_U_D("单独柱脚手架横杆计算简图", True, False)
        WriteT3("2.抗弯强度计算", False)
        WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("    M = {0:f}×{1:f}#2#/8 = {2:f} kN.m", Lian_LD, Lian_D1, M1), True, False)
        WriteZWL_U_D(String.Format("    σ= {0:f}×10#6#/{1:f} = {2:f} N/mm#2#", M1, Pole_Ln1 * 1000, W1), True, False)
        ' The comparison is strict, so a stress of exactly 205 N/mm2 fails and clears gblnOpt.
        If W1 < 205 Then
            WriteW("单独柱脚手架横杆的计算强度小于205N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("单独柱脚手架横杆的计算强度大于205N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("", True, False)
        WriteT3("3.挠度计算", False)
        WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("荷载标准值 q = {0:f}+{1:f}+{2:f} = {3:f} kN/m", Lian_P1, Lian_P2, ff1, FK), True, False)
        WriteZWL_U_D(String.Format("简支梁均布荷载作用下的最大挠度"), True, False)
        WriteZWL_U_D(String.Format("    V=5.0×{0:f}×{1:f}#4#/(384×2.06×10#5#×{2:f}) = {3:f}mm", FK, Lian_D1 * 1000, Pole_Ln2 * 10000, λ), True, False)
        ' Both limits must hold. For a 0.3 m span, span/150 is 2 mm, which is stricter than 10 mm.
        If λ < Lian_D1 * 1000 / 150 And λ < 10 Then
            WriteW("单独柱脚手架横杆的最大挠度小于" & Format(Lian_D1 * 1000, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("单独柱脚手架横杆的最大挠度大于" & Format(Lian_D1 * 1000, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteT2("三、 荷载计算", False)
        WriteZWL_U_D(String.Format("(1)上部立杆自重标准值:"), True, False)
        WriteZWL_U_D(String.Format("      G={0:f}×{1:f} = {2:f} kN", Pole_w, Pole_H, Pole_G0), True, False)
        WriteZWL_U_D(String.Format("(2)上部立杆承受活载标准值:"), True, False)
        WriteZWL_U_D(String.Format("      Q={0:f}×{1:f}×{2:f}/4 = {3:f} kN", Lian_Φ, Lian_LR, Lian_La, Lian_Φ * Lian_LR * Lian_La / 4), True, False)
        WriteZWL_U_D("所以，", True, False)
        WriteZWL_U_D(String.Format("架体底端立杆荷载设计值: "), True, False)
        ' N1 holds the pole-base design value after the Pole_K0 reduction, so dividing by Pole_K0
        ' prints the value before it.
        WriteZWL_U_D(String.Format("      N&0&=1.3×{0:f}＋1.5×{1:f} = {2:f} kN", Pole_G0, Lian_Φ * Lian_LR * Lian_La / 4, N1 / Pole_K0), True, False)
        WriteZWL_U_D(String.Format("边斜杆顶端节点承担活载标准值:"), True, False)
        WriteZWL_U_D(String.Format("      Q2={0:f}×{1:f}×{2:f}/2 + {3:f}×{4:f}×{5:f}/2 = {6:f} kN", Lian_Φ, mdlPublic.Max(Lian_Ln1, Lian_Ln), Lian_D1, Lian_Φ, Lian_D1, Lian_D1, Nleng), True, False)
        WriteZWL_U_D("所以可得，", True, False)
        WriteZWL_U_D(String.Format("角斜杆顶端节点荷载设计值: "), True, False)
        WriteZWL_U_D(String.Format("      N1=1.3×{0:f}＋1.5×{1:f} = {2:f} kN", Pole_G0, NQ, N0 / Pole_K0), True, False)
        WriteZWL_U_D(String.Format("边斜杆顶端节点荷载设计值:"), True, False)
        ' The edge node has no self-weight term, so the report prints 0 in its place and N2 is
        ' 1.5×Q2 alone.
        WriteZWL_U_D(String.Format("      N2=1.3×{0:f}＋1.5×{1:f} = {2:f} kN", 0, Nleng, N1Db / Pole_K0), True, False)
        WriteZWL_U_D("", True, False)
        WriteT2("四、 钢梁卸荷计算", False)
        WriteZWL(String.Format("考虑上部钢梁卸荷影响，底部立杆受力如下"), True, False)
        WriteZWL(String.Format("(1)钢梁卸荷后角斜杆顶端节点荷载:"), True, False)
        ' The unreduced value times Pole_K0 reproduces N0, showing the relief reduction as a
        ' multiplication.
        WriteZWL(String.Format("      N1={0:f}×{1:f} = {2:f} kN", N0 / Pole_K0, Pole_K0, N0), True, False)
        WriteZWL(String.Format("(2)钢梁卸荷后边斜杆顶端节点荷载:"), True, False)
        WriteZWL(String.Format("      N2={0:f}×{1:f} = {2:f} kN", N1Db / Pole_K0, Pole_K0, N1Db), True, False)
        WriteZWL("", True, False)
        WriteT2("五、 单独柱脚手架架体立杆的稳定性计算", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("其中 N —— 立杆的轴心压力设计值，N={0:f}kN", N1), True, False)
        WriteZWL_U_D(String.Format("　　 i —— 计算立杆的截面回转半径，i={0:f}cm", Rc1), True, False)
        WriteZWL_U_D(String.Format("　　 k —— 计算长度附加系数，取1.155；"), True, False)
        WriteZWL_U_D(String.Format("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=1.5"), True, False)
        WriteZWL_U_D(String.Format("　　 l&0& —— 计算长度 (m),由公式 l&0& = kuh 确定，l&0&=1.155×1.5×{0:f} = {1:f}m", Lian_L, J1), True, False)
        WriteZWL_U_D(String.Format("　　 A —— 立杆净截面面积，A = {0:f}cm#2#", Rci), True, False)
        WriteZWL_U_D(String.Format("　　 W —— 立杆净截面模量(抵抗矩),W = {0:f}cm#3#", Pole_Ln1), True, False)
        ' The values are printed in mm over mm, which is the same ratio as D.
        WriteZWL_U_D(String.Format("     λ —— 长细比，为 λ={0:f}/{1:f} = {2:f}", J1 * 1000, Rc1 * 10, D), True, False)
        WriteZWL_U_D(String.Format("     φ —— 轴心受压立杆的稳定系数,由长细比 l&0&/i的结果查表得到{0:f}", Φ1D), True, False)
        WriteZWL_U_D(String.Format("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)"), True, False)
        WriteZWL_U_D(String.Format("　　[f] —— 钢管立杆抗压强度设计值，[f]=205N/mm#2#"), True, False)
        WriteZWL_U_D(String.Format("经计算得到: "), True, False)
        WriteZWL_U_D(String.Format("    σ = {0:f}/({1:f}×{2:f}) = {3:f} N/mm#2#", N1 * 1000, Φ1D, Rci * 100, NPD), True, False)
        If NPD < 205 Then
            WriteW(" 单独柱脚手架架体立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW(" 单独柱脚手架架体立杆的稳定性计算 σ> [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        WriteT2("六、 斜杆压杆稳定性计算", False)
        WriteZWL("(1)单立柱角斜杆计算", True, False)
        WriteZWL_U_D(String.Format("  角斜杆计算长度　Lj = (2×{0:f}#2#+{1:f}#2#)#0.5# = {2:f}m", Lian_D1, D0, Lb), True, False)
        WriteZWL_U_D(String.Format("  角斜杆长细比　λj = ({0:f}×1000)/({1:f}×10) = {2:f}", Lb, Rc1, I1D), True, False)
        WriteZWL_U_D(String.Format("  由长细比可查得压杆稳定系数为　φj = {0:f}", Λ1), True, False)
        WriteZWL("  根据角斜杆顶端节点处受力分析可得:", True, False)
        ' N0 here is the corner-node value from section six, not the pole-base value shown in
        ' section three.
        WriteZWL_U_D(String.Format("    角斜杆轴力　N = N1/cosαj = {0:f}/{1:f} = {2:f}kN", N0, C1, Ld), True, False)
        WriteZWL("  所以压杆稳定性强度验算为：", True, False)
        WriteZWL_U_D(String.Format("      σj = {0:f}×1000 / ({1:f}×{2:f}×100) = {3:f} N/mm#2#", Ld, Λ1, Rci, NEXL1), True, False)
        If NEXL1 < 205 Then
            WriteW("    压杆稳定性强度验算 σj < [f]=205,满足要求!", True, True, True)
        Else
            WriteW("    压杆稳定性强度验算 σj > [f]=205,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL("", True, False)
        WriteZWL("(2)单立柱边斜杆计算", True, False)
        WriteZWL_U_D(String.Format("  边斜杆计算长度　Lb = ({0:f}#2#+{1:f}#2#)#0.5# = {2:f}m", Lian_D1, D0, Rb), True, False)
        WriteZWL_U_D(String.Format("  边斜杆长细比　λb = ({0:f}×1000)/({1:f}×10) = {2:f}", Rb, Rc1, I1DD), True, False)
        WriteZWL_U_D(String.Format("  由长细比可查得压杆稳定系数为　φb = {0:f}", Λ1D), True, False)
        WriteZWL("  根据边斜杆顶端节点处受力分析可得:", True, False)
        WriteZWL_U_D(String.Format("    角斜杆轴力　N = N2/cosαj = {0:f}/{1:f} = {2:f}kN", N1Db, C2, Nib), True, False)
        WriteZWL("  所以压杆稳定性强度验算为：", True, False)
        WriteZWL_U_D(String.Format("      σb = {0:f}×1000 / ({1:f}×{2:f}×100) = {3:f}  N/mm#2#", Nib, Λ1D, Rci, NEXL2), True, False)
        If NEXL2 < 205 Then
            WriteW("    压杆稳定性强度验算 σb < [f]=205,满足要求!", True, True, True)
        Else
            WriteW("    压杆稳定性强度验算 σb > [f]=205,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteT2("七、 扣件抗滑力的计算", False)
        WriteZWL(String.Format("杆件连接时，扣件的抗滑承载力按照下式计算:"), True, False)
        WriteZWL(String.Format("        R ≤ Rc"), True, False)
        WriteZWL(String.Format("其中 Rc - 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；"), True, False)
        WriteZWL(String.Format("   R - 杆件传给斜杆的轴向作用力设计值；"), True, False)
        WriteZWL(String.Format("(1)角斜杆处扣件抗滑力计算:"), True, False)
        WriteZWL(String.Format("      依据上述计算斜杆轴向力 R = {0:f} kN", Ld), True, False)
        ' Below 8 kN one clamp passes. From 8 up to but not including 12 kN the text switches to a
        ' double clamp and still passes. At 12 kN or more the check fails and clears gblnOpt.
        If Ld < 8 Then
            WriteW("R<8kN,角斜杆单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        Else
            If Ld < 12 Then
                WriteW("8kN<R<12kN,角斜杆单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("R>12kN,角斜杆双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        WriteZWL("", True, False)
        WriteZWL(String.Format("(2)边斜杆处扣件抗滑力计算:"), True, False)
        WriteZWL(String.Format("      依据上述计算斜杆轴向力 R = {0:f} kN", Nib), True, False)
        ' The edge brace uses the same 8 kN and 12 kN thresholds with its own axial force Nib.
        If Nib < 8 Then
            WriteW("R<8kN,边斜杆单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        Else
            If Nib < 12 Then
                WriteW("8kN<R<12kN,边斜杆单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("R>12kN,边斜杆双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        WriteZWL("", True, False)
        ' These are fixed explanatory lines on clamp slip capacity that close the report; they
        ' depend on no computed value.
        WriteZWL("当扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", True, False)
        WriteZWL("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", True, False)

    End Sub

End Class
