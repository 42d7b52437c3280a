' Produces a structural calculation report for a steel-tube scaffold carried by a diagonal brace.
' It covers two layouts: an irregular-structure scaffold (blnSH = 0) and a cantilevered tube
' support with an optional tie (blnSH = 1). WriteJiSuanShu is the entry point and calls
' WriteSinglePoleJSJ. That method reads every input through FindValue and getdata, gets the tube's
' section properties from ParamTable, and computes all forces and stresses before it writes
' anything. It then writes the numbered sections through the report writers (WriteT1, WriteZWL,
' WriteW and similar), and every failed check clears the shared gblnOpt flag, which WriteJiSuanShu
' reads afterwards to decide on a closing pass line.
Partial Public Class Jsj_TriangleSH
    Inherits ClsBK

    Private NGk As Double
    Private NQk As Double
    ''' <summary>
    ''' Inserts the report's figures from files under strPath. WriteSinglePoleJSJ needs it to be
    ''' set, and only this field initializer sets it, while WriteJiSuanShu sets it to Nothing at the
    ''' end.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private IndexLian As Integer
    Private NumBigPole As Integer


    Private ff_Xiehe As Single
    Private ffW_Xiehe As Single
    Private nMark_Xiehe As Integer
    Private m_fStre_Des As Single '合力对立杆节点的作用点的偏心距离
    ''' <summary>
    ''' Writes the whole report first, then adds a closing pass sentence only if gblnOpt is still
    ''' True. The checks inside WriteSinglePoleJSJ can only clear the flag, so it stays True only
    ''' when the caller's value was True and every check passed. A blnSH other than 0 or 1 adds no
    ''' closing sentence.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)


        WriteSinglePoleJSJ(strPath, strWork)

        If gblnOpt = True Then

            If (blnSH = 0) Then
                WriteW("异形结构脚手架斜撑计算满足要求！", True, True, True)
            ElseIf (blnSH = 1) Then

                WriteW("钢管挑支架斜撑计算满足要求！", True, True, True)
            End If


        End If
        ' After this the PowerBmp field is Nothing, and WriteSinglePoleJSJ calls it
        ' unconditionally.
        PowerBmp = Nothing


    End Sub
    ''' <summary>
    ''' Computes every quantity before writing. It then writes sections one to seven for both
    ''' layouts, and sections eight and nine only for blnSH = 0. The stress checks compare against
    ''' 205 N/mm² times the reduction factor m_fStre. The coupler slip checks use fixed 8 kN and 12
    ''' kN thresholds instead.
    ''' </summary>
    Private Sub WriteSinglePoleJSJ(ByVal strPath As String, ByVal strWork As String)

        Dim m_La As Single '立杆纵距
        Dim m_Lb As Single '立杆横距
        Dim b1 As Single '立杆步距
        Dim m_l_xie As Single '斜撑杆水平投影长度
        Dim H1_Xie As Single '斜撑上部架体高度
        Dim H2_Xie As Single '斜撑竖向高度
        Dim H3_Xie As Single '架体总高度
        Dim H4_Xie As Single '挑支架拉杆的竖向高度
        Dim m_Xamk As Single
        Dim m_Ysamk As Single
        Dim m_Qt1 As Single
        Dim m_fStre As Single
        Dim m_nLian As Integer
        Dim m_nCength As Integer '钢管型号
        Dim m_strType As String
        Dim m_wk As Single
        Dim m_w0 As Single
        Dim m_uz As Single
        Dim m_us As Single
        Dim m_blnWlch_Xie As Integer
        Dim m_blnLa As Integer

        ' Paired lookup tables indexed by the tube-type input. The pair at the chosen index is
        ' what ParamTable.GetSteelRopeValue receives.
        Dim m_Size(19) As Single
        Dim m_SizeH(19) As Single
        Dim m_Param() As Double
        Dim JSJName As String
        Dim m_Size_1 As Single
        Dim m_SizeH_1 As Single

        Dim Rg As Single
        Dim Ag_Xie As Single
        Dim IYg As Single
        Dim WYg As Single
        Dim ig_Xie As Single '斜杆上部回转半径

        Dim m_CKm1 As Single
        Dim m_JShb1 As Single
        Dim m_SBhb1 As Single
        Dim m_Qhb1 As Single
        Dim m_Mhb1 As Single
        Dim m_Mfhb1 As Single
        Dim m_Qhb1_Lhd As Single
        Dim m_hd_Ak As Single

        Dim m_CKm As Single
        Dim m_JShb As Single
        Dim m_SBhb As Single
        Dim m_Qhb As Single
        Dim m_Mhb As Single
        Dim m_Mfhb As Single
        Dim m_Qhb_Lhd As Single
        Dim m_hd_An As Single

        Dim NG2k As Single
        Dim NQ1k As Single
        Dim N As Single
        Dim m_Nxie As Single
        Dim λ As Single
        Dim m_Lxb As Single
        Dim φ As Single
        Dim σ As Single

        Dim m_L_Xie1 As Single
        Dim m_cosα As Single
        Dim m_sinα As Single
        Dim m_x As Single
        Dim m_L_La As Single
        Dim m_cosβ As Single
        Dim m_sinβ As Single
        Dim m_y As Single
        Dim m_sumαα As Single

        Dim m_N_WLcos As Single '斜撑杆轴力
        Dim m_N_WLsin As Single '拉杆轴力
        Dim m_N_La As Single

        Dim m_λ_Xie As Single
        Dim m_φ_Xie As Single
        Dim m_σ_Xie As Single
        Dim m_σ_Xie1 As Single

        Dim m_WL As Single
        Dim N_WLkx As Single
        Dim N_WL As Single

        Dim N2 As Single
        Dim λ_xie As Single
        Dim i_xie As Single
        Dim φ_xie As Single
        Dim σ2 As Single


        ' Every value is fetched by its key and converted by c2dbl. Lengths and heights are in
        ' metres, as the report prints them with m.
        m_La = c2dbl(getdata(FindValue("三角架纵距", "")))
        m_Lb = c2dbl(getdata(FindValue("三角架横距", "")))
        b1 = c2dbl(getdata(FindValue("三角架步距", "")))

        m_l_xie = c2dbl(getdata(FindValue("三角架水平投影长", "")))
        H2_Xie = c2dbl(getdata(FindValue("三角架竖向高度", "")))
        H1_Xie = c2dbl(getdata(FindValue("三角架架体高度", "")))
        m_Xamk = c2dbl(getdata(FindValue("三角架每米立杆自重", "")))
        m_Ysamk = c2dbl(getdata(FindValue("三角架施工均布荷载", "")))
        m_Qt1 = c2dbl(getdata(FindValue("三角架其他荷载", "")))
        m_fStre = c2dbl(getdata(FindValue("三角架钢管强度折减系数", "")))
        H3_Xie = c2dbl(getdata(FindValue("三角架架体总高度", "")))
        ' The c2dbl result is converted implicitly to Integer, so a fractional entry is rounded.
        ' The count is only printed, in the blnSH = 0 parameter list, where {0:f} shows it with
        ' two decimals.
        m_nLian = c2dbl(getdata(FindValue("三角架斜杆与上下立杆连结层数", "")))

        ' CInt works on the raw string here, so text that is not numeric throws
        ' InvalidCastException. The value is the index into the two tables below.
        m_nCength = CInt(getdata(FindValue("三角架钢管类型", "")))
        m_strType = getdata(FindValue("三角架钢管类型s", ""))
        m_wk = c2dbl(getdata(FindValue("三角架单连墙件迎风面积", "")))

        m_w0 = c2dbl(getdata(FindValue("扣件式基本风压", "")))
        m_uz = c2dbl(getdata(FindValue("扣件式风荷载高度变化系数", "")))
        m_us = c2dbl(getdata(FindValue("扣件式风荷载体型系数", "")))
        m_blnWlch_Xie = CInt(getdata(FindValue("扣件式是否计算风载", "")))

        H4_Xie = c2dbl(getdata(FindValue("三角架拉杆竖向高度", "")))
        ' A value of 1 selects the tie-and-brace force split further down, but only when blnSH is
        ' not 0.
        m_blnLa = CInt(getdata(FindValue("三脚架是否设置拉杆", "")))
        m_Size(0) = 48
        m_Size(1) = 48
        m_Size(2) = 48
        m_Size(3) = 48
        m_Size(4) = 51
        m_Size(5) = 48
        m_Size(6) = 48
        m_Size(7) = 48.3
        m_Size(8) = 48
        m_Size(9) = 48
        m_Size(10) = 48
        m_Size(11) = 48.3
        m_Size(12) = 48.3
        m_Size(13) = 48.3
        m_Size(14) = 48.3
        m_Size(15) = 48.3
        m_Size(16) = 48.3
        m_Size(17) = 48.3
        m_Size(18) = 48.3
        m_Size(19) = 48.3
        m_SizeH(0) = 3.5
        m_SizeH(1) = 3.25
        m_SizeH(2) = 3.2
        m_SizeH(3) = 3
        m_SizeH(4) = 3
        m_SizeH(5) = 2.9
        m_SizeH(6) = 2.8
        m_SizeH(7) = 3.6
        m_SizeH(8) = 2.7
        m_SizeH(9) = 2.6
        m_SizeH(10) = 2.5
        m_SizeH(11) = 3.5
        m_SizeH(12) = 3.25
        m_SizeH(13) = 3.2
        m_SizeH(14) = 3
        m_SizeH(15) = 2.9
        m_SizeH(16) = 2.8
        m_SizeH(17) = 2.7
        m_SizeH(18) = 2.6
        m_SizeH(19) = 2.5
        ' GetSteelRopeValue fills this 21-slot array and JSJName from the chosen pair. The code
        ' reads slot 2 (area, cm²), 3 (moment of inertia, cm⁴), 4 (section modulus, cm³), 5
        ' (radius of gyration, cm) and 7, with units as the report prints them.
        m_Param = New Double(20) {}
        JSJName = ""
        ' An m_nCength outside 0 to 19 throws IndexOutOfRangeException at these two lookups.
        m_Size_1 = m_Size(m_nCength)
        m_SizeH_1 = m_SizeH(m_nCength)
        ParamTable.GetSteelRopeValue(m_Size_1, m_SizeH_1, JSJName, m_Param)
        Rg = m_Param(5)
        Ag_Xie = m_Param(2)
        WYg = m_Param(4)
        IYg = m_Param(3)
        ig_Xie = m_Param(7)
        '理论计算法计算横杆的强度和挠度
        m_CKm1 = 0.04!
        ' The small bar spans Lb and collects load from a strip La wide. Each area load in kN/m²
        ' times La therefore gives a line load in kN/m.
        m_JShb1 = m_Qt1 * m_La
        m_SBhb1 = m_Ysamk * m_La
        m_Qhb1 = 1.3 * m_CKm1 + 1.3 * m_JShb1 + 1.5 * m_SBhb1    '考虑永久荷载的分项系数1.3已经可变荷载的分项系数1.5
        ' Uniform-load moment qL²/8 over span Lb. Example: q = 3 kN/m and Lb = 1.0 m give M =
        ' 0.375 kN·m.
        m_Mhb1 = m_Qhb1 * m_Lb ^ 2 / 8
        ' Converts the moment to a stress. kN·m times 10⁶ is N·mm, and W in cm³ times 1000 is mm³,
        ' so the result is in N/mm². Continuing the example with W = 5 cm³: 375000 / 5000 = 75
        ' N/mm².
        m_Mfhb1 = m_Mhb1 * 1000 * 1000 / (WYg * 1000)

        ' Deflection uses the unfactored load sum, not the factored q used for strength.
        m_Qhb1_Lhd = m_CKm1 + m_JShb1 + m_SBhb1
        m_hd_Ak = 5 * m_Qhb1_Lhd * (m_Lb * 1000) ^ 4 / (384 * 2.06 * 10 ^ 5 * IYg * 10000)

        ' The large longitudinal bar repeats the small-bar calculation with the roles swapped:
        ' tributary width Lb and span La.
        m_CKm = 0.04!
        m_JShb = m_Qt1 * m_Lb
        m_SBhb = m_Ysamk * m_Lb

        m_Qhb = 1.3 * m_CKm + 1.3 * m_JShb + 1.5 * m_SBhb   '考虑永久荷载的分项系数1.3已经可变荷载的分项系数1.5
        m_Mhb = m_Qhb * m_La ^ 2 / 8
        m_Mfhb = m_Mhb * 1000 * 1000 / (WYg * 1000)

        m_Qhb_Lhd = m_CKm + m_JShb + m_SBhb
        m_hd_An = 5 * m_Qhb_Lhd * (m_La * 1000) ^ 4 / (384 * 2.06 * 10 ^ 5 * IYg * 10000)

        ' Characteristic loads at the brace's top node. The first is the pole self-weight over the
        ' frame height H1 above the brace. The second is live plus slab load over half of an La by
        ' Lb bay. Example: 3 and 0.35 kN/m² with La = 1.5 m and Lb = 1.0 m give NQ1k = 3.35 × 1.5
        ' / 2 ≈ 2.51 kN.
        NG2k = m_Xamk * H1_Xie
        NQ1k = (m_Ysamk + m_Qt1) * m_La * m_Lb / 2
        ' Factored node force N₀. The upper-pole check, the brace and tie forces, the lower-pole
        ' load and the wall-tie force all start from this value.
        N = 1.3 * NG2k + 1.5 * NQ1k
        m_Nxie = N
        λ = 1.7325 * b1
        ' Rg is in cm, so dividing by 100 gives metres and the ratio is the slenderness. With Rg =
        ' 1.58 cm, the 3.1185 m example gives about 197.
        m_Lxb = λ / (Rg / 100)
        φ = yTable.Getφ3(m_Lxb, -1.0!)
        σ = m_Nxie * 1000 / (φ * Ag_Xie * 100)

        '斜杆的计算
        If H2_Xie = 0 Then
            ' A zero vertical height would cause a division by zero below. The tiny substitute
            ' instead makes the brace nearly horizontal, so cosα approaches 0 and the brace force
            ' grows huge and fails its checks. The report then prints this height as 0.00.
            H2_Xie = 0.00001
        End If
        ' Ratio of horizontal to vertical projection, which is tanα with α measured from the
        ' vertical. cos and sin follow from 1/√(1+tan²). Example: 1.2 m over 1.6 m gives tanα =
        ' 0.75, cosα = 0.8, sinα = 0.6 and a brace length of 2.0 m.
        m_L_Xie1 = m_l_xie / H2_Xie
        m_cosα = 1 / ((1 + m_L_Xie1 ^ 2) ^ 0.5)
        m_sinα = m_L_Xie1 * m_cosα
        m_x = (m_l_xie ^ 2 + H2_Xie ^ 2) ^ 0.5
        ' The tie angle β is derived the same way from the tie's vertical height, with the same
        ' guard against zero.
        If H4_Xie = 0 Then
            H4_Xie = 0.00001
        End If
        m_L_La = m_l_xie / H4_Xie
        m_cosβ = 1 / ((1 + m_L_La ^ 2) ^ 0.5)
        m_sinβ = m_L_La * m_cosβ
        m_y = (m_l_xie ^ 2 + H4_Xie ^ 2) ^ 0.5

        ' sinα·cosβ + cosα·sinβ is sin(α+β), the denominator of the two-member node equilibrium.
        ' With both angles from the 0.8/0.6 example it is 0.96.
        m_sumαα = m_sinα * m_cosβ + m_cosα * m_sinβ
        ' Selects how the node load is carried. For blnSH = 0, or a layout without a tie, the
        ' brace takes all of it as N/cosα; with a tie, brace and tie share it. Example with N = 10
        ' kN and both angles as above: the brace alone carries 12.5 kN, while with a tie each
        ' member carries 6.25 kN. Without a tie, m_N_WLsin keeps its default of 0.
        If blnSH = 0 Then
            m_N_WLcos = N / m_cosα
            m_N_La = 0
        ElseIf m_blnLa = 1 Then
            m_N_WLcos = N * m_sinβ / m_sumαα
            m_N_WLsin = N * m_sinα / m_sumαα
        Else
            m_N_WLcos = N / m_cosα
            m_N_La = 0
        End If

        ' The brace slenderness uses the full brace length m_x as the effective length, converted
        ' to metres over Rg.
        m_λ_Xie = m_x / (Rg / 100)
        m_φ_Xie = yTable.Getφ3(m_λ_Xie, -1.0!)
        ' Above a slenderness of 250, the table value is replaced by 7320/λ². For example, λ = 300
        ' gives about 0.081.
        If (m_λ_Xie > 250) Then
            m_φ_Xie = 7320 / m_λ_Xie / m_λ_Xie
        End If
        m_σ_Xie = m_N_WLcos * 1000 / (m_φ_Xie * Ag_Xie * 100)
        ' The tie works in tension, so its stress has no stability factor. It is 0 when there is
        ' no tie.
        m_σ_Xie1 = m_N_WLsin * 1000 / (Ag_Xie * 100)


        ' Wind standard value w0·μs·μz in kN/m².
        m_WL = m_w0 * m_us * m_uz

        ' Horizontal thrust of the brace at the node, N·tanα.
        N_WLkx = N * m_L_Xie1
        ' Wall-tie force: factored wind on the tributary area, plus a fixed 3 kN that the report
        ' calls the out-of-plane restraint force N0, plus the brace thrust. Example: wk = 0.5
        ' kN/m², Aw = 10 m² and a thrust of 7.5 kN give 7 + 3 + 7.5 = 17.5 kN.
        N_WL = 1.4 * m_WL * m_wk + 3 + N_WLkx
        ' Lower-pole load: N, plus the factored self-weight of the frame between H1 and H3, plus
        ' the brace's vertical component. In the brace-only case that component is (N/cosα)·cosα =
        ' N, so N2 = 2N + 1.3·m_Xamk·(H3 − H1).
        N2 = N + 1.3 * m_Xamk * (H3_Xie - H1_Xie) + m_N_WLcos * m_cosα '增加斜杆传递的压力
        λ_xie = 1.7325 * b1
        i_xie = λ_xie / (Rg / 100)
        φ_xie = yTable.Getφ3(i_xie, -1.0!)
        σ2 = N2 * 1000 / (φ_xie * Ag_Xie * 100)

        ' From here the report is written in order, using only values computed above; blnSH picks
        ' the titles, texts and sections.
        If (blnSH = 0) Then
            WriteT1("异形结构脚手架斜撑形式计算书", False)
        ElseIf (blnSH = 1) Then
            WriteT1("钢管挑支架斜撑计算书", False)
        End If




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
        ' The parameter lists differ by layout. blnSH = 0 prints JSJName from the table lookup
        ' plus the heights and wind data. blnSH = 1 prints the raw m_strType input and, only with
        ' a tie, the tie height.
        If (blnSH = 0) Then
            WriteZWL(String.Format("上部脚手架立杆纵距为{0:f}m，", m_La), True, False)
            WriteZWL(String.Format("上部脚手架立杆横距长为{0:f}m，", m_Lb), True, False)
            WriteZWL(String.Format("上部脚手架立杆步距为{0:f}m，", b1), True, False)
            WriteZWL(String.Format("脚手架斜撑杆的水平投影长度为{0:f}m，", m_l_xie), True, False)
            WriteZWL(String.Format("斜撑杆的竖向高度为{0:f}m，", H2_Xie), True, False)
            WriteZWL(String.Format("斜撑上部架体高度为{0:f}m，", H1_Xie), True, False)
            WriteZWL(String.Format("架体总高度为{0:f}m，", H3_Xie), True, False)
            WriteZWL(String.Format("斜杆与上下立杆连结层数为{0:f}层，", m_nLian), True, False)
            WriteZWL(String.Format("架体每米立杆包含的架体自重为{0:f}kN/m，", m_Xamk), True, False)
            WriteZWL(String.Format("上部架体施工均布荷载为{0:f}kN/m2，", m_Ysamk), True, False)
            WriteZWL(String.Format("上部架体脚手板均布荷载为{0:f}kN/m2，", m_Qt1), True, False)
            WriteZWL(String.Format("钢管强度折减系数为{0:f}，", m_fStre), True, False)
            WriteZWL(String.Format("钢管类型选择为{0:s}", JSJName), True, False)
            WriteZWL(String.Format("钢管回转半径为{0:f}cm", Rg), True, False)
            WriteZWL(String.Format("钢管截面积为{0:f}cm2", Ag_Xie), True, False)
            WriteZWL(String.Format("钢管截面模量为{0:f}cm3", WYg), True, False)
            WriteZWL(String.Format("钢管惯性矩为{0:f}cm4", IYg), True, False)
            WriteZWL(String.Format("基本风压{0:f}kPa", m_w0), True, False)
            WriteZWL(String.Format("风荷载高度变化系数{0:f}", m_uz), True, False)
            WriteZWL(String.Format("风荷载体型系数为{0:f}", m_us), True, False)
            WriteZWL("", True, False)
        ElseIf (blnSH = 1) Then

            WriteZWL(String.Format("挑支架立杆纵距为{0:f}m，", m_La), True, False)
            WriteZWL(String.Format("挑支架立杆横距长为{0:f}m，", m_Lb), True, False)
            WriteZWL(String.Format("挑支架立杆步距为{0:f}m，", b1), True, False)
            WriteZWL(String.Format("挑支架斜撑杆的水平投影长度为{0:f}m，", m_l_xie), True, False)
            WriteZWL(String.Format("挑支架斜撑杆的竖向高度为{0:f}m，", H2_Xie), True, False)
            WriteZWL(String.Format("挑支架架体高度为{0:f}m，", H1_Xie), True, False)
            WriteZWL(String.Format("架体每米立杆包含的架体自重为{0:f}kN/m，", m_Xamk), True, False)
            WriteZWL(String.Format("挑支架架体施工均布荷载为{0:f}kN/m2，", m_Ysamk), True, False)
            WriteZWL(String.Format("挑支架架体脚手板均布荷载为{0:f}kN/m2，", m_Qt1), True, False)
            WriteZWL(String.Format("钢管强度折减系数为{0:f}，", m_fStre), True, False)
            WriteZWL(String.Format("钢管类型选择为{0:s}", m_strType), True, False)
            WriteZWL(String.Format("钢管回转半径为{0:f}cm", Rg), True, False)
            WriteZWL(String.Format("钢管截面积为{0:f}cm2", Ag_Xie), True, False)
            WriteZWL(String.Format("钢管截面模量为{0:f}cm3", WYg), True, False)
            WriteZWL(String.Format("钢管惯性矩为{0:f}cm4", IYg), True, False)
            If (m_blnLa = 1) Then


                WriteZWL(String.Format("挑支架拉杆的竖向高度为{0:f}m，", H4_Xie), True, False)

            End If
            ' Image paths are built by appending to strPath, so strPath must end with a path
            ' separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\16.01.tiaodiao-1.bmp", 60, 60, True, False)
            WriteZWL("          挑支架示意图", True, False)

        End If


        WriteT2("二、小横杆计算", False)

        WriteZWL_U_D(String.Format("小横杆按照简支梁进行强度和挠度计算,"), True, False)
        WriteZWL_U_D(String.Format("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。"), True, False)
        WriteT3("1.均布荷载值计算", False)
        WriteZWL_U_D(String.Format("小横杆的自重标准值  P&1& = 0.04 kN/m"), True, False)
        WriteZWL_U_D(String.Format("脚手板的荷载标准值  P&2& = {0:f}×{1:f} = {2:f} kN/m", m_Qt1, m_La, m_JShb1), True, False)
        WriteZWL_U_D(String.Format("      活荷载标准值  Q = {0:f}×{1:f} = {2:f} kN/m", m_Ysamk, m_La, m_SBhb1), True, False)
        WriteZWL_U_D(String.Format("      荷载的计算值  q = 1.3×{0:f}+1.3×{1:f}+1.5×{2:f} = {3:f}", m_CKm1, m_JShb1, m_SBhb1, m_Qhb1), True, False)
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

        WriteZWL_U_D(String.Format("    M = {0:f}×{1:f}#2#/8 = {2:f} kN.m", m_Qhb1, m_Lb, m_Mhb1), True, False)
        WriteZWL_U_D(String.Format("    σ= {0:f}×10#6#/{1:f} = {2:f} N/mm#2#", m_Mhb1, WYg * 1000, m_Mfhb1), True, False)
        ' The limit is strict, so exactly 205 N/mm² times the strength reduction factor fails. A
        ' failed check clears gblnOpt, and nothing here sets it back.
        If m_Mfhb1 < 205 * m_fStre Then
            ' The ###0.## format prints the limit with at most two decimals; for example, 205 ×
            ' 0.9 prints as 184.5.
            WriteW("小横杆的计算强度小于" & Format(205 * m_fStre, "###0.##") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("小横杆的计算强度大于" & Format(205 * m_fStre, "###0.##") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False


        End If
        WriteZWL_U_D("", True, False)
        '2.挠度计算
        WriteT3("3.挠度计算", False)
        WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("荷载标准值 q = {0:f}+{1:f}+{2:f} = {3:f} kN/m", m_CKm1, m_JShb1, m_SBhb1, m_Qhb1_Lhd), True, False)
        WriteZWL_U_D(String.Format("简支梁均布荷载作用下的最大挠度"), True, False)
        WriteZWL_U_D(String.Format("    V=5.0×{0:f}×{1:f}#4#/(384×2.06×10#5#×{2:f}) = {3:f}mm", m_Qhb1_Lhd, m_Lb * 1000, IYg * 10000, m_hd_Ak), True, False)
        ' Passes only when the deflection is below both span/150 and 10 mm. For Lb = 1.05 m the 7
        ' mm limit governs; for a 1.8 m span, span/150 is 12 mm, so the 10 mm limit governs.
        If m_hd_Ak < (m_Lb * 1000) / 150 And m_hd_Ak < 10 Then
            WriteW("小横杆的最大挠度小于" & Format(m_Lb * 1000, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("小横杆的最大挠度大于" & Format(m_Lb * 1000, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False

        End If


        '小横杆强度和挠度计算结束
        WriteT2("三、大横杆计算", False)
        ' Same three steps as the small bar, using the large-bar values computed earlier, with La
        ' as the span.
        WriteZWL_U_D(String.Format("考虑操作脚手架的多样性，大横杆按最不利情况计算，选择简支梁进行强度和挠度计算,"), True, False)
        WriteZWL_U_D(String.Format("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。"), True, False)
        WriteT3("1.大横杆荷载值计算", False)
        WriteZWL_U_D(String.Format("大横杆的自重标准值  P&1& = 0.04 kN/m"), True, False)
        WriteZWL_U_D(String.Format("脚手板的荷载标准值  P&2& = {0:f}×{1:f} = {2:f} kN/m", m_Qt1, m_Lb, m_JShb), True, False)
        WriteZWL_U_D(String.Format("      活荷载标准值  Q = {0:f}×{1:f} = {2:f} kN/m", m_Ysamk, m_Lb, m_SBhb), True, False)
        WriteZWL_U_D(String.Format("      荷载的计算值  q = 1.3×{0:f}+1.3×{1:f}+1.5×{2:f} = {3:f}", m_CKm, m_JShb, m_SBhb, m_Qhb), True, False)
        WriteT3("2.抗弯强度计算", False)
        WriteZWL_U_D("最大弯矩考虑为大横杆自重和活荷载作用下的弯矩", True, False)
        WriteZWL_U_D("最大弯矩计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("    M = {0:f}×{1:f}#2#/8 = {2:f} kN.m", m_Qhb, m_La, m_Mhb), True, False)
        WriteZWL_U_D(String.Format("    σ= {0:f}×10#6#/{1:f} = {2:f} N/mm#2#", m_Mhb, WYg * 1000, m_Mfhb), True, False)
        If m_Mfhb < 205 * m_fStre Then
            WriteW("大横杆的计算强度小于" & Format(205 * m_fStre, "###0.##") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("大横杆的计算强度大于" & Format(205 * m_fStre, "###0.##") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("", True, False)
        WriteT3("3.大横杆挠度计算", False)
        WriteZWL_U_D("最大挠度考虑为大横杆自重均布荷载和活荷载标准值作用下的挠度", True, False)
        WriteZWL_U_D("最大挠度计算公式如下:", True, False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("荷载标准值 q = {0:f}+{1:f}+{2:f} = {3:f} kN/m", m_CKm, m_JShb, m_SBhb, m_Qhb_Lhd), True, False)
        WriteZWL_U_D(String.Format("简支梁均布荷载作用下的最大挠度"), True, False)
        WriteZWL_U_D(String.Format("    V=5.0×{0:f}×{1:f}#4#/(384×2.06×10#5#×{2:f}) = {3:f}mm", m_Qhb_Lhd, m_La * 1000, IYg * 10000, m_hd_An), True, False)
        If m_hd_An < (m_La * 1000) / 150 And m_hd_An < 10 Then
            WriteW("大横杆的最大挠度小于" & Format(m_La * 1000, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("大横杆的最大挠度大于" & Format(m_La * 1000, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False

        End If

        ' Prints the same NG2k, NQ1k and N the checks use, so the arithmetic shown matches the
        ' results.
        WriteT2("四、 荷载计算", False)
        WriteZWL_U_D(String.Format("(1)上部立杆自重标准值:"), True, False)
        WriteZWL_U_D(String.Format("      G={0:f}×{1:f} = {2:f} kN", m_Xamk, H1_Xie, NG2k), True, False)
        WriteZWL_U_D(String.Format("(2)上部立杆承受活载标准值:"), True, False)
        WriteZWL_U_D(String.Format("      Q=({0:f}+{1:f})×{2:f}×{3:f}/2 = {4:f} kN", m_Ysamk, m_Qt1, m_La, m_Lb, NQ1k), True, False)
        WriteZWL_U_D("所以，", True, False)
        WriteZWL_U_D(String.Format("斜撑杆顶端节点处立杆荷载设计值: "), True, False)
        WriteZWL_U_D(String.Format("      N&0&=1.3×{0:f}＋1.5×{1:f} = {2:f} kN", NG2k, NQ1k, N), True, False)
        WriteZWL("", True, False)

        WriteT2("五、 斜撑杆上部架体立杆的稳定性计算", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D(String.Format("其中 N —— 立杆的轴心压力设计值，N={0:f}kN", m_Nxie), True, False)
        WriteZWL_U_D(String.Format("　　 i —— 计算立杆的截面回转半径，i={0:f}cm", Rg), True, False)
        WriteZWL_U_D(String.Format("　　 k —— 计算长度附加系数，取1.155；"), True, False)
        WriteZWL_U_D(String.Format("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=1.5"), True, False)
        WriteZWL_U_D(String.Format("　　 l&0& —— 计算长度 (m),由公式 l&0& = kuh 确定，l&0&=1.155×1.5×{0:f} = {1:f}m", b1, λ), True, False)
        WriteZWL_U_D(String.Format("　　 A —— 立杆净截面面积，A = {0:f}cm#2#", Ag_Xie), True, False)
        WriteZWL_U_D(String.Format("　　 W —— 立杆净截面模量(抵抗矩),W = {0:f}cm#3#", WYg), True, False)
        WriteZWL_U_D(String.Format("     λ —— 长细比，为 {0:f}/{1:f} = {2:f}", λ * 1000, Rg * 10, m_Lxb), True, False)
        WriteZWL_U_D(String.Format("     φ —— 轴心受压立杆的稳定系数,由长细比 l&0&/i的结果查表得到{0:f}", φ), True, False)
        WriteZWL_U_D(String.Format("　　 σ —— 钢管立杆受压强度计算值 (N/mm"), True, False)
        WriteZWL_U_D(String.Format("　　[f] —— 钢管立杆抗压强度设计值，[f]={0}N/mm#2#", Format(205 * m_fStre, "###0.##")), True, False)
        WriteZWL_U_D(String.Format("经计算得到: "), True, False)
        WriteZWL_U_D(String.Format("    σ = {0:f}/({1:f}×{2:f}) = {3:f} N/mm#2#", m_Nxie * 1000, φ, Ag_Xie * 100, σ), True, False)
        ' Upper-pole stability check, using the effective length and the table φ from the
        ' calculation above.
        If σ < 205 * m_fStre Then
            WriteW(" 斜撑杆上部架体立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW(" 斜撑杆上部架体立杆的稳定性计算 σ> [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        ' The heading and force derivation of section six follow the case split of the force
        ' calculation.
        If blnSH = 0 Then

            WriteT2("六、 斜撑杆压杆稳定性计算", False)

            WriteZWL("  根据斜撑杆节点受力分析可得:", True, False)
            WriteZWL_U_D(String.Format("    斜撑杆轴力　N = N&0&/cosαj = {0:f}/{1:f} = {2:f}kN", N, m_cosα, m_N_WLcos), True, False)
        ElseIf blnSH = 1 Then
            If m_blnLa = 0 Then '并不受拉，只受压
                WriteT2("六、 斜撑杆压杆稳定性计算", False)

                WriteZWL("  根据斜撑支杆节点受力分析可得:", True, False)
                WriteZWL_U_D(String.Format("    斜撑杆轴力　N = N&0&/cosαj = {0:f}/{1:f} = {2:f}kN", N, m_cosα, m_N_WLcos), True, False)
            Else '拉杆和斜撑
                WriteT2("六、 拉杆强度和压杆稳定性计算", False)
                WriteZWL("  根据拉杆和斜撑支杆节点受力分析可得:", True, False)
                WriteZWL_U_D(String.Format("    拉杆轴力　F = N&0&sinαj/sin(αj+αk) = {0:f}×{1:f}/{2:f} = {3:f}kN", N, m_sinα, m_sumαα, m_N_WLsin), True, False)
                WriteZWL_U_D(String.Format("    斜撑杆轴力　N = N&0&sinαk/sin(αj+αk) = {0:f}×{1:f}/{2:f} = {3:f}kN", N, m_sinβ, m_sumαα, m_N_WLcos), True, False)
                WriteZWL("  　其中αj，αk分别为支杆、拉杆与竖向方向夹角。", True, False)
                WriteZWL("  拉杆强度验算为：", True, False)
                WriteZWL_U_D(String.Format("      σ = F/A = {0:f}×1000 / ({1:f}×100) = {2:f} N/mm#2#", m_N_WLsin, Ag_Xie, m_σ_Xie1), True, False)
                ' The tie check compares plain tensile stress against the same 205 × m_fStre
                ' limit.
                If m_σ_Xie1 < 205 * m_fStre Then
                    WriteW("    拉杆强度验算 σ < [f]=" & Format(205 * m_fStre, "###0.##") & ",满足要求!", True, True, True)
                Else
                    WriteW("    拉杆强度验算 σ > [f]=" & Format(205 * m_fStre, "###0.##") & ",不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL("", True, False)
            End If
        End If
        ' Brace length, slenderness and stability are reported for every layout.
        WriteZWL_U_D(String.Format("  斜撑杆计算长度　L&0& = ({0:f}#2#+{1:f}#2#)#0.5# = {2:f}m", m_l_xie, H2_Xie, m_x), True, False)
        WriteZWL_U_D(String.Format("  斜撑杆长细比　λ = L&0&/i = ({0:f}×1000)/({1:f}×10) = {2:f}", m_x, Rg, m_λ_Xie), True, False)
        WriteZWL_U_D(String.Format("  由长细比可查得压杆稳定系数为　φ = {0:f}", m_φ_Xie), True, False)
        WriteZWL("  所以压杆稳定性强度验算为：", True, False)
        WriteZWL_U_D(String.Format("      σ = N/(φA) = {0:f}×1000 / ({1:f}×{2:f}×100) = {3:f} N/mm#2#", m_N_WLcos, m_φ_Xie, Ag_Xie, m_σ_Xie), True, False)
        If m_σ_Xie < 205 * m_fStre Then
            WriteW("    压杆稳定性强度验算 σ < [f]=" & Format(205 * m_fStre, "###0.##") & ",满足要求!", True, True, True)
        Else
            WriteW("    压杆稳定性强度验算 σ > [f]=" & Format(205 * m_fStre, "###0.##") & ",不满足要求!", False, True, True)
            gblnOpt = False
        End If

        '扣件抗滑力的计算
        WriteT2("七、 扣件抗滑力的计算", False)
        WriteZWL(String.Format("杆件连接时，扣件的抗滑承载力按照下式计算:"), True, False)
        WriteZWL(String.Format("        R ≤ Rc"), True, False)
        WriteZWL(String.Format("其中 Rc - 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；"), True, False)
        WriteZWL(String.Format("   R - 杆件传给斜杆的轴向作用力设计值；"), True, False)
        WriteZWL(String.Format("斜撑杆处扣件抗滑力计算:"), True, False)
        WriteZWL(String.Format("      依据上述计算斜杆轴向力 R = {0:f} kN", m_N_WLcos), True, False)
        ' Slip thresholds. Below 8 kN a single coupler suffices. From 8 kN up to just under 12 kN
        ' the check still passes, calling for a double coupler. 12 kN or more fails. Exactly 8 kN
        ' falls into the double-coupler branch.
        If m_N_WLcos < 8 Then
            WriteW("R<8kN,斜撑杆单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        ElseIf m_N_WLcos < 12 Then
            WriteW("8kN<R<12kN,斜撑杆单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)

        Else
            WriteW("R>12kN,斜撑杆双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL("", True, False)
        WriteZWL("当扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", True, False)
        WriteZWL("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", True, False)
        ' Sections eight and nine are written only for blnSH = 0. For the other layout, N2, σ2 and
        ' N_WL are still computed but are neither reported nor checked.
        If blnSH = 0 Then
            WriteT2("八、 斜撑杆下部架体立杆的稳定性计算", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteZWL_U_D(String.Format("其中 N —— 立杆的轴心压力设计值(增加了斜杆传递的压力)"), True, False)
            WriteZWL_U_D(String.Format("　　　　　　N={0:f} + 1.3×{1:f}×({2:f}-{3:f}) + {4:f}×{5:f} = {6:f}kN", N, m_Xamk, H3_Xie, H1_Xie, m_N_WLcos, m_cosα, N2), True, False)
            WriteZWL_U_D(String.Format("　　 i —— 计算立杆的截面回转半径，i={0:f}cm", Rg), True, False)
            WriteZWL_U_D(String.Format("　　 k —— 计算长度附加系数，取1.155；"), True, False)
            WriteZWL_U_D(String.Format("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=1.5"), True, False)
            WriteZWL_U_D(String.Format("　　 l&0& —— 计算长度 (m),由公式 l&0& = kuh 确定，l&0&=1.155×1.5×{0:f} = {1:f}m", b1, λ_xie), True, False)
            WriteZWL_U_D(String.Format("　　 A —— 立杆净截面面积，A = {0:f}cm#2#", Ag_Xie), True, False)
            WriteZWL_U_D(String.Format("　　 W —— 立杆净截面模量(抵抗矩),W = {0:f}cm#3#", WYg), True, False)
            WriteZWL_U_D(String.Format("     λ —— 长细比，为 {0:f}/{1:f} = {2:f}", λ_xie * 1000, Rg * 10, i_xie), True, False)
            WriteZWL_U_D(String.Format("     φ —— 轴心受压立杆的稳定系数,由长细比 l&0&/i的结果查表得到{0:f}", φ_xie), True, False)
            WriteZWL_U_D(String.Format("　　 σ —— 钢管立杆受压强度计算值 (N/mm"), True, False)
            WriteZWL_U_D(String.Format("　　[f] —— 钢管立杆抗压强度设计值，[f]={0}N/mm#2#", Format(205 * m_fStre, "###0.##")), True, False)
            WriteZWL_U_D(String.Format("经计算得到: "), True, False)
            WriteZWL_U_D(String.Format("    σ = {0:f}/({1:f}×{2:f}) = {3:f} N/mm#2#", N2 * 1000, φ_xie, Ag_Xie * 100, σ2), True, False)
            ' Lower-pole stability check with N2, which includes the brace's vertical component on
            ' top of N.
            If σ2 < 205 * m_fStre Then
                WriteW(" 斜撑杆下部架体架体立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 斜撑杆下部架体立杆的稳定性计算 σ> [f],不满足要求! ", False, True, True)
                gblnOpt = False
            End If
            '连墙件的计算
            WriteT2("九、 连墙件的计算", False)
            WriteZWL_U_D(String.Format("连墙件的轴向力计算值应按照下式计算："), True, False)
            WriteZWL_U_D(String.Format("        N&l& = N&lw& + N&0& + N&f&"), True, False)
            WriteZWL_U_D(String.Format("其中 N&lw& - 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算："), True, False)
            WriteZWL_U_D(String.Format("        N&lw& = 1.4 × w&k& × A&w&"), True, False)
            WriteZWL_U_D(String.Format("   w&k& - 风荷载标准值,w&k&={0:f}×{1:f}×{2:f}={3:f}kN/m##2；", m_w0, m_uz, m_us, m_WL), True, False)
            WriteZWL_U_D(String.Format("   A&w& - 每个连墙件的覆盖面积内脚手架外侧的迎风面积: A&w& = {0:f}m#2#", m_wk), True, False)
            WriteZWL_U_D(String.Format("   N&0& - 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&0& = 3kN"), True, False)
            WriteZWL_U_D(String.Format("   N&f& - 斜撑产生的水平轴向力；N&f& = {0:f}×{1:f}={2:f}kN", N, m_L_Xie1, N_WLkx), True, False)
            WriteZWL_U_D(String.Format("经计算得到 N&l& = {0:f}kN", N_WL), True, False)
            WriteZWL_U_D(String.Format("钢管扣件抱柱的连墙件扣件抗滑力计算:"), True, False)
            ' The same 8 kN and 12 kN thresholds applied to the wall-tie force; the 17.5 kN
            ' example above fails here.
            If N_WL < 8 Then
                WriteW("Nl<8kN,连墙件单扣件抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf N_WL < 12 Then
                WriteW("8kN<Nl<12kN,连墙件单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)

            Else
                WriteW("Nl>12kN,连墙件双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL("", True, False)
        End If


    End Sub


End Class
