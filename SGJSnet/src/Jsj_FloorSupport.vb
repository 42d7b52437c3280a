''' <summary>
''' Builds the calculation report for props that shore a floor slab from below. It reads named
''' inputs from Data, works out the design load on one upright pole and that pole's buckling stress
''' under one of five support systems, and writes the formatted report through the inherited writer
''' methods. Control runs from WriteJiSuanShu through Write_Jing_Book into WriteJSS_FloorSupport.
''' Every failed check clears the shared flag gblnOpt, and the entry method writes the overall pass
''' line only if the flag is still set afterwards. For support type 3, Get_Cal_Mu1_Temp finds an
''' effective-length factor by bilinear lookup through Get_Line_Mid_Value_XY.
''' </summary>
Public Class Jsj_FloorSupport
    Inherits ClsBK
    ''' <summary>
    ''' Inserts the diagram into the report. WriteJiSuanShu sets it to Nothing after one report, so
    ''' one instance serves one report.
    ''' </summary>
    Dim PowerBmp As InsertBmp = New InsertBmp

    ''' <summary>
    ''' Entry point. It writes the whole report, then adds the overall pass line only when gblnOpt
    ''' is still True. No code in this class sets gblnOpt to True, so the caller has to set it
    ''' before the call; otherwise an earlier False suppresses the line.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String, ByVal Index As Integer)
        Write_Jing_Book(strPath, strWork, Index)

        ' A failing check has already written its own message and cleared gblnOpt, so nothing more
        ' is added in that case.
        If Not gblnOpt Then
        Else
            WriteW("楼板回顶支撑计算满足要求！", True, True, True)
        End If

        ' Released here, which is why the instance cannot produce a second report with its
        ' diagram.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Passes straight through to the report writer. nFileNum is never assigned, so 0 is what goes
    ''' down.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String, ByVal Index As Integer)
        Dim nFileNum As Integer
        With frmTestMyControl.MyRechTxt1

            ' All computation and writing happen inside this one call.
            Call WriteJSS_FloorSupport(nFileNum, strPath) '施工计算书

        End With
    End Sub

    '楼板回顶支撑计算
    'nFileNum 当前文件序号，用于消除
    Dim IndexLian As Integer
    Dim NumBigPole As Integer '拨杆根数
    Dim ff1_strength As Single
    Dim ff2_strength As Single
    ''' <summary>
    ''' Works in two phases: it computes every value first, then writes the report from those
    ''' values. Lengths are in m, pipe sizes in mm, surface loads in kN/m², pole force in kN and
    ''' stresses in N/mm². The several ×1000 factors below convert between these units.
    ''' </summary>
    Private Sub WriteJSS_FloorSupport(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim N_Slab_deep As Single, N_Slab_width As Single, N_Slab_height As Single
        Dim N_Slab_c As Single, N_Slab_g As Single
        Dim N_Slab_GK As Single, N_Slab_QK As Single, AAA As Single
        Dim N_Slab_Af1 As Single, C_Slab_Isdh As Integer, N_Slab_Ql As Single, N_Slab_Ql1 As Single, N_Slab_Pg As Single
        Dim CF_c_Isb As Integer
        Dim N_Slab_af2 As Single, N_Slab_f As Single, N_Slab_h As Single
        Dim N_Slab_Pr As Single
        Dim N_Slab_Ddh As Single, N_Slab_bb As Single
        Dim N_Slab_aalx As Single, N_Slab_duqmh As Single, N_c_hx As Single, N_c_ha As Single

        Dim N_Slab_aLK As Single
        Dim N_c_KZLX As Integer, N_C_jdch As Integer
        Dim N_c_hl As Single, N_c_hh As Single, N_c_hc As Single, N_c_he As Single
        Dim N_Slab_Fr1 As Single, N_Slab_Fr2 As Single, N_c_mj As Single, N_c_aj As Single, N_c_hlzj As Single
        Dim N_f As Single, N_c_gz As Single, N_Slab_gkz As Single, N_Slab_E As Single, N_fy As Single
        Dim N_Slab_N As Single, N_Slab_a As Single, N_Slab_i As Single, N_Slab_im As Single, N_Slab_mu As Single
        Dim N_Slab_l03 As Single, N_Slab_l02 As Single, N_Slab_l03w As Single, N_Slab_l02w As Single
        Dim N_Slab_l0 As Single, N_Slab_l0a As Single, N_Slab_l0b As Single, N_Slab_lamda As Single, N_Slab_Qf As Single
        Dim lamdam As Single, N_Slab_Alfa As Single, N_Slab_nz As Single, N_c_nz As Integer, N_Slab_ui As Single

        Dim N_sigma As Single, N_c_hlbh As Single
        Dim MyStr As String = ""
        ' Each input is found by its Chinese label and converted with Val. A missing or
        ' non-numeric entry therefore becomes 0. A zero spacing, step or pipe size later gives
        ' Single division by zero, which produces Infinity or NaN rather than an exception.
        N_Slab_deep = Val(Data.getdata(Data.FindValue("楼板回顶计算单元长度", "")))
        N_Slab_width = Val(Data.getdata(Data.FindValue("楼板回顶计算单元宽度", "")))
        N_Slab_height = Val(Data.getdata(Data.FindValue("楼板厚度", "")))
        N_Slab_c = Val(Data.getdata(Data.FindValue("钢筋混凝土自重", "")))

        ' A value of 1 means an extra top design load (N_Slab_Pr) is added on top of the factored
        ' standard loads.
        C_Slab_Isdh = Val(Data.getdata(Data.FindValue("是否楼板顶部荷载设计值", "")))
        N_Slab_Pr = Val(Data.getdata(Data.FindValue("楼板顶部荷载设计值", "")))
        N_Slab_GK = Val(Data.getdata(Data.FindValue("楼板顶部静荷载标准值", "")))
        N_Slab_QK = Val(Data.getdata(Data.FindValue("楼板顶部活荷载标准值", "")))
        N_Slab_aalx = Val(Data.getdata(Data.FindValue("楼板顶部动力荷载标准值", "")))
        N_Slab_duqmh = Val(Data.getdata(Data.FindValue("楼板顶部动力系数", "")))
        N_Slab_g = Val(Data.getdata(Data.FindValue("结构重要性系数", "")))
        N_Slab_Af1 = Val(Data.getdata(Data.FindValue("承载力设计值调整系数", "")))

        ' A value of 1 lets the slab itself carry part of the top load. Any other value puts the
        ' whole load on the props.
        CF_c_Isb = Val(Data.getdata(Data.FindValue("是否考虑楼板自身承载", "")))
        N_Slab_af2 = Val(Data.getdata(Data.FindValue("楼板承载力设计值", "")))
        N_Slab_f = Val(Data.getdata(Data.FindValue("楼板承载折减系数", "")))
        N_Slab_h = Val(Data.getdata(Data.FindValue("楼板层间高度", "")))

        ' Selects the support system, 0 to 3. Any other value falls to Case Else below and to the
        ' last branch of the report.
        N_c_KZLX = Val(Data.getdata(Data.FindValue("回顶支撑类型", "")))
        N_c_hx = Val(Data.getdata(Data.FindValue("横向间距", "")))
        N_c_ha = Val(Data.getdata(Data.FindValue("纵向间距", "")))
        N_c_hl = Val(Data.getdata(Data.FindValue("水平杆步距", "")))
        N_c_hh = Val(Data.getdata(Data.FindValue("顶层步距", "")))
        N_c_hc = Val(Data.getdata(Data.FindValue("扫地杆高度", "")))
        N_c_he = Val(Data.getdata(Data.FindValue("立杆上端悬臂长度", "")))
        N_C_jdch = Val(Data.getdata(Data.FindValue("剪刀撑设置类型", "")))
        N_Slab_Fr1 = Val(Data.getdata(Data.FindValue("顶部立杆计算长度系数", "")))
        N_Slab_Fr2 = Val(Data.getdata(Data.FindValue("非顶部立杆计算长度系数", "")))
        N_c_mj = Val(Data.getdata(Data.FindValue("立杆计算长度修正系数", "")))
        N_c_aj = Val(Data.getdata(Data.FindValue("搭设高度调整系数", "")))
        N_c_hlzj = Val(Data.getdata(Data.FindValue("架体钢管类型直径", "")))
        N_c_hlbh = Val(Data.getdata(Data.FindValue("架体钢管类型壁厚", "")))
        N_f = Val(Data.getdata(Data.FindValue("抗压强度设计值", "")))
        N_c_gz = Val(Data.getdata(Data.FindValue("可调托座承载力容许值", "")))
        N_Slab_gkz = Val(Data.getdata(Data.FindValue("支撑立杆每米高度自重标准值", "")))
        N_Slab_E = 206000
        ' Used as the divisor k in the type 3 stiffness ratio K, both in the calculation and in
        ' the printed formula.
        N_fy = 15
        ' Records whether the dynamic term was added, so the report prints that term only in that
        ' case.
        Dim C_Slab_Idsh As Boolean = False

        ' Factored top load P1. Example: g=1.0, GK=5, QK=2.5 gives 1.0×(6.5+3.75) = 10.25 kN/m².
        ' With Pr=3 and the flag set to 1, it gives 13.25.
        If C_Slab_Isdh = 1 Then
            N_Slab_Pg = N_Slab_g * (N_Slab_Pr + 1.3 * N_Slab_GK + 1.5 * N_Slab_QK)
        Else
            N_Slab_Pg = N_Slab_g * (1.3 * N_Slab_GK + 1.5 * N_Slab_QK)
        End If
        ' The dynamic term is added only for a positive load, as g×1.5×load×factor. Example: load
        ' 2 and factor 1.2 with g=1 adds 3.6 kN/m².
        If N_Slab_aalx > 0 Then
            N_Slab_Pg = N_Slab_Pg + N_Slab_g * 1.5 * N_Slab_aalx * N_Slab_duqmh
            C_Slab_Idsh = True
        End If
        ' The slab's own share is capacity × reduction. Example: P1=10.25, af2=5, f=0.8 gives a
        ' share of 4 and a prop load of 6.25. The difference is not clamped, so a share larger
        ' than P1 leaves a negative prop load.
        If CF_c_Isb = 1 Then
            N_Slab_Ql = N_Slab_af2 * N_Slab_f
            N_Slab_Ql1 = N_Slab_Pg - N_Slab_Ql
        Else
            N_Slab_Ql1 = N_Slab_Pg
        End If

        ' Pole force in kN is the tributary area load plus the pole's own weight over the storey
        ' height. Example: 6.25×0.9×0.9 + 1.0×0.15×3 = 5.0625 + 0.45 ≈ 5.51 kN.
        N_Slab_N = N_Slab_Ql1 * N_c_hx * N_c_ha + N_Slab_g * N_Slab_gkz * N_Slab_h  '顶部荷载与支撑结构自重
        ' Annular steel area in mm² from outer diameter and wall thickness, with π taken as
        ' 3.14159. Example for 48×3: (48² − 42²)×π/4 = 540×0.7854 ≈ 424.1 mm².
        N_Slab_a = 3.14159 * (N_c_hlzj * N_c_hlzj - (N_c_hlzj - 2 * N_c_hlbh) * (N_c_hlzj - 2 * N_c_hlbh)) / 4
        ' Second moment of area π(D⁴−d⁴)/64 in mm⁴. For 48×3 it is about 107831 mm⁴. Only the type
        ' 3 stiffness ratio reads it.
        N_Slab_i = 3.14159 * ((N_c_hlzj ^ 4) - (N_c_hlzj - 2 * N_c_hlbh) ^ 4) / 64
        ' Radius of gyration √(D²+d²)/4 in mm. For 48×3 it is √4068/4 ≈ 15.95 mm, and every
        ' slenderness below divides by it.
        N_Slab_im = ((N_c_hlzj * N_c_hlzj + (N_c_hlzj - 2 * N_c_hlbh) * (N_c_hlzj - 2 * N_c_hlbh)) ^ 0.5) / 4
        ' Each case ends the same way. It sets a governing slenderness, takes φ from yTable.Getφ3,
        ' and computes σ = N×1000/(φA), which turns kN into N over mm².
        Select Case N_c_KZLX
            Case 0 '扣件式满堂支撑架
                ' Height amplification factor chosen in bands of storey height. Case 2 repeats
                ' this band table exactly, so a change to one should be copied to the other.
                If N_Slab_h <= 8 Then
                    N_Slab_mu = 1.155
                ElseIf N_Slab_h <= 10 Then
                    N_Slab_mu = 1.185
                ElseIf N_Slab_h <= 20 Then
                    N_Slab_mu = 1.217
                Else
                    N_Slab_mu = 1.291
                End If
                ' l03 and l02 leave out the amplification factor and feed only the
                ' allowable-slenderness check (limit 210). l03w and l02w include it and feed the
                ' stability check. Example: Fr1=1.4, hh=1.2, he=0.5 gives 1.4×2.2×1000/15.95 ≈
                ' 193.1 without the factor and about 223.0 with 1.155.
                N_Slab_l03 = 1.0 * N_Slab_Fr1 * (N_c_hh + 2 * N_c_he) * 1000 / N_Slab_im
                N_Slab_l02 = 1.0 * N_Slab_Fr2 * N_c_hl * 1000 / N_Slab_im
                N_Slab_l03w = N_Slab_mu * N_Slab_Fr1 * (N_c_hh + 2 * N_c_he) * 1000 / N_Slab_im
                N_Slab_l02w = N_Slab_mu * N_Slab_Fr2 * N_c_hl * 1000 / N_Slab_im
                ' The larger of the top-segment and lower-segment slenderness governs φ.
                N_Slab_lamda = Max(N_Slab_l03w, N_Slab_l02w)
                N_Slab_Qf = yTable.Getφ3(N_Slab_lamda, -1)
                N_sigma = N_Slab_N * 1000 / (N_Slab_Qf * N_Slab_a)

            Case 1 '盘扣式满堂支撑架
                ' The top-step factor is 1.5 when the top step is under 1.0 m and 0.9 otherwise.
                ' The report prints it as γ.
                If N_c_hh < 1.0 Then
                    N_Slab_bb = 1.5
                Else
                    N_Slab_bb = 0.9
                End If
                ' Two effective lengths are compared and the larger governs. Example: aj=1.0,
                ' mj=1.2, hl=1.5 gives 1.8 m. With hh=1.0 (factor 0.9) and he=0.5 the other is
                ' 0.9+0.6 = 1.5 m. The slenderness is then 1800/15.95 ≈ 112.9, used both for the
                ' limit of 150 and for φ.
                N_Slab_l0a = N_c_aj * N_c_mj * N_c_hl
                N_Slab_l0b = N_c_aj * N_Slab_bb * N_c_hh + 1.2 * N_c_he
                N_Slab_l0 = Max(N_Slab_l0a, N_Slab_l0b)
                N_Slab_lamda = N_Slab_l0 * 1000 / N_Slab_im
                N_Slab_Qf = yTable.Getφ3(N_Slab_lamda, -1)
                N_sigma = N_Slab_N * 1000 / (N_Slab_Qf * N_Slab_a)
            Case 2 '碗扣式满堂支撑架
                If N_Slab_h <= 8 Then
                    N_Slab_mu = 1.155
                ElseIf N_Slab_h <= 10 Then
                    N_Slab_mu = 1.185
                ElseIf N_Slab_h <= 20 Then
                    N_Slab_mu = 1.217
                Else
                    N_Slab_mu = 1.291
                End If
                ' The factor is 1.1 for steps up to 1.5 m and 1.0 above. This case uses the
                ' general step hl in (h+2a), not the top step.
                If N_c_hl <= 1.5 Then
                    N_Slab_aLK = 1.1
                Else
                    N_Slab_aLK = 1
                End If
                ' The length without the height factor gives l03 for the limit of 230. l0a, with
                ' the height factor, gives the stability slenderness.
                N_Slab_l0 = 1 * N_Slab_aLK * (N_c_hl + 2 * N_c_he)
                N_Slab_l03 = N_Slab_l0 * 1000 / N_Slab_im
                N_Slab_l0a = N_Slab_mu * N_Slab_aLK * (N_c_hl + 2 * N_c_he)
                N_Slab_lamda = N_Slab_l0a * 1000 / N_Slab_im
                N_Slab_Qf = yTable.Getφ3(N_Slab_lamda, -1)
                N_sigma = N_Slab_N * 1000 / (N_Slab_Qf * N_Slab_a)

            Case 3 '轮扣式
                ' Number of steps in the pole height. Example: H=3, hc=0.2, he=0.5, hh=1.0, hl=1.2
                ' gives 1.3/1.2+1 ≈ 2.083.
                N_Slab_nz = (N_Slab_h - N_c_hc - N_c_he - N_c_hh) / N_c_hl + 1

                ' Adding 0.9 before Int rounds up only when the fraction is at least 0.1. So 2.083
                ' stays 2, while 2.15 becomes 3.
                N_c_nz = Int(N_Slab_nz + 0.9)

                ' Stiffness ratio K = 2.06×(I/10⁴)/(h×k) + max spacing/(6h). Example: 107831 mm⁴
                ' gives 2.06×10.783/(1.2×15) ≈ 1.234, plus 0.9/1.2/6 = 0.125, so K ≈ 1.359.
                lamdam = 2.06 * (N_Slab_i / 10000) / (N_c_hl * N_fy) + Max(N_c_hx, N_c_ha) / N_c_hl / 6
                ' α is the larger of sweep-rod height and cantilever, each divided by the step.
                ' Example: max(0.2/1.2, 0.5/1.2) ≈ 0.417.
                N_Slab_Alfa = Max(N_c_hc / N_c_hl, N_c_he / N_c_hl)

                ' Bilinear table lookup on K and α, within the block chosen by the rounded step
                ' count.
                N_Slab_ui = Get_Cal_Mu1_Temp(2, N_c_nz, lamdam, N_Slab_Alfa)
                ' The larger of μh and h' + 1.4a governs. Example: μ≈2.91 with h=1.2 gives 3.50 m,
                ' against 1.0+0.7 = 1.7 m.
                N_Slab_l0 = Max(N_Slab_ui * N_c_hl, N_c_hh + 1.4 * N_c_he)
                N_Slab_lamda = N_Slab_l0 * 1000 / N_Slab_im
                N_Slab_Qf = yTable.Getφ3(N_Slab_lamda, -1)
                N_sigma = N_Slab_N * 1000 / (N_Slab_Qf * N_Slab_a)


            Case Else
                ' Uses a fixed a = 0.65 m whatever the real cantilever is; the real value enters
                ' only through the factor below. Example: hl=1.2 gives 1.155×1.1×2.5 ≈ 3.176 m.
                N_Slab_l0 = 1.155 * 1.1 * (N_c_hl + 2 * 0.65)
                N_Slab_lamda = N_Slab_l0 * 1000 / N_Slab_im
                N_Slab_Qf = yTable.Getφ3(N_Slab_lamda, -1)
                ' Linear capacity factor, 1.2 at a=0.2 m and 1.0 at a=0.65 m. Example: a=0.5 gives
                ' about 1.067. It is not clamped, so a=0.8 extrapolates to about 0.933 and a below
                ' 0.2 goes above 1.2.
                N_Slab_Ddh = (1.0F - 1.2F) / (0.65F - 0.2F) * (N_c_he - 0.2F) + 1.2F
                ' Dividing σ by the factor stands for the raised capacity of a shorter cantilever.
                N_sigma = N_Slab_N * 1000 / (N_Slab_Qf * N_Slab_a) / N_Slab_Ddh

        End Select
        ' Report phase. The #…# and &…& markers inside strings are markup for the writer, as in
        ' exponents like mm#2# and subscripts like l&0&.
        With frmTestMyControl.MyRechTxt1
            Call WriteT1("楼板回顶支撑计算书", False)
            Call SetHead_2(False)
            Call WriteZWL("一、计算编制依据", True, False)
            Call SetDefault(False)
            ' The first basis entry follows the support type. Values above 3 share the last entry,
            ' matching Case Else.
            If N_c_KZLX = 0 Then
                Call WriteZWL("1.《建筑施工扣件式钢管脚手架安全技术规范》(JGJ130-2011)", True, False)
            ElseIf N_c_KZLX = 1 Then
                Call WriteZWL("1.《建筑施工承插型盘扣式钢管脚手架安全技术标准》(JGJ/T231-2021)", True, False)
            ElseIf N_c_KZLX = 2 Then
                Call WriteZWL("1.《建筑施工碗扣式钢管脚手架安全技术规范》(JGJ166-2016)", True, False)
            ElseIf N_c_KZLX = 3 Then
                Call WriteZWL("1.《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", True, False)
            Else
                Call WriteZWL("1.《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            End If
            Call WriteZWL("2.《建筑结构可靠性设计统一标准》(GB50068-2018)", True, False)
            Call WriteZWL("3.《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            Call WriteZWL("4.《建筑结构荷载规范》(GB 50009-2012)", True, False)
            Call WriteZWL("5.《混凝土结构设计规范》(GB50010-2010)", True, False)
            Call WriteZWL("6.《混凝土结构工程施工规范》(GB50666-2011)", True, False)
            Call WriteZWL("7.《钢结构设计标准》(GB50017-2017)", True, False)
            Call WriteZWL("8.《建筑施工模板安全技术规范》(JGJ162-2008)", True, False)

            Call WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            Call SetHead_2(False)
            Call WriteZWL("二、计算参数信息", True, False)
            Call SetDefault(False)
            ' Dir returns an empty string when the file is absent, so the diagram and its caption
            ' are skipped. strPath is concatenated directly, so it must end with a path separator.
            If Dir(strPath & "BMP\Slab.HuiDing.bmp") <> "" Then
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Slab.HuiDing.bmp", 100, 100, True, False)
                Call WriteZWL_U_D("           楼板回顶支撑简图", True, False)
            End If
            Call WriteZWL("1.模板参数", True, False)
            Call WriteZWL_U_D("  楼板回顶计算单元长度" & Format(N_Slab_deep, "###0.0") & "m，宽度" & Format(N_Slab_width, "###0.00") & "m；", True, False)
            Call WriteZWL_U_D("  楼板厚度为" & Format(N_Slab_height, "###0.00") & "m；", True, False)
            Call WriteZWL_U_D("  楼板层间高度为" & Format(N_Slab_h, "###0.00") & "m。", True, False)
            Call WriteZWL("2.支撑参数", True, False)
            Call WriteZWL_U_D("  支撑架体搭设高度即层间高度" & Format(N_Slab_h, "###0.00") & "m；", True, False)
            ' The Else covers type 3 and every higher value with the same wording.
            If N_c_KZLX = 0 Then
                Call WriteZWL_U_D("  回顶架体采用扣件式脚手架类型；", True, False)
            ElseIf N_c_KZLX = 1 Then
                Call WriteZWL_U_D("  回顶架体采用承插型盘扣式脚手架类型；", True, False)
            ElseIf N_c_KZLX = 2 Then
                Call WriteZWL_U_D("  回顶架体采用碗扣式脚手架类型；", True, False)
            Else
                Call WriteZWL_U_D("  回顶架体采用轮扣式脚手架类型；", True, False)
            End If
            Call WriteZWL_U_D("  立杆纵向间距为" & Format(N_c_ha, "###0.00") & "m，横向间距为" & Format(N_c_hx, "###0.00") & "m；", True, False)
            Call WriteZWL_U_D("  水平杆步距为" & Format(N_c_hl, "###0.00") & "m，顶层步距为" & Format(N_c_hh, "###0.00") & "m；", True, False)
            Call WriteZWL_U_D("  扫地杆高度为" & Format(N_c_hc, "###0.00") & "m，立杆上端悬臂长度为" & Format(N_c_he, "###0.00") & "m；", True, False)
            ' Zero gives the ordinary wording and any other value the reinforced wording. No
            ' calculation above reads this input.
            If N_C_jdch = 0 Then
                Call WriteZWL_U_D("  支撑架体设置普通型剪刀撑；", True, False)
            Else
                Call WriteZWL_U_D("  支撑架体设置加强型剪刀撑；", True, False)
            End If

            ' Only types 0 and 1 print their own length coefficients. The other types print none
            ' here.
            If N_c_KZLX = 0 Then
                Call WriteZWL_U_D("  顶部立杆计算长度系数" & Format(N_Slab_Fr1, "###0.00") & "；", True, False)
                Call WriteZWL_U_D("  非顶部立杆计算长度系数" & Format(N_Slab_Fr2, "###0.00") & "；", True, False)
            ElseIf N_c_KZLX = 1 Then
                Call WriteZWL_U_D("  立杆计算长度修正系数" & Format(N_c_mj, "###0.00") & "；", True, False)
                Call WriteZWL_U_D("  搭设高度调整系数" & Format(N_c_aj, "###0.00") & "；", True, False)
            Else

            End If
            ' Prints the raw stored strings rather than the Val-converted numbers, so the pipe
            ' size appears exactly as entered.
            Call WriteZWL_U_D("  立杆钢管选择：φ" & Data.getdata(Data.FindValue("架体钢管类型直径", "")) & "×" & Data.getdata(Data.FindValue("架体钢管类型壁厚", "")) & "mm；", True, False)
            Call WriteZWL_U_D("  立杆抗压强度设计值 [f]=" & Format(N_f, "###0.00") & "N/mm#2#；", True, False)
            Call WriteZWL_U_D("  可调托座承载力容许值" & Format(N_c_gz, "###0.00") & "kN；", True, False)

            Call WriteZWL("3.荷载参数", True, False)
            Call WriteZWL_U_D("  钢筋混凝土自重标准值" & Format(N_Slab_c, "###0.00") & "kN/m#3#；", True, False)
            If C_Slab_Isdh = 1 Then
                Call WriteZWL_U_D("  楼板顶部荷载设计值" & Format(N_Slab_Pr, "###0.00") & "kN/m#2#；", True, False)
                Call WriteZWL_U_D("  静荷载标准值" & Format(N_Slab_GK, "###0.00") & "kN/m#2#；", True, False)
                Call WriteZWL_U_D("  活荷载标准值" & Format(N_Slab_QK, "###0.00") & "kN/m#2#；", True, False)
            Else
                Call WriteZWL_U_D("  顶部静荷载标准值" & Format(N_Slab_GK, "###0.00") & "kN/m#2#；", True, False)
                Call WriteZWL_U_D("  顶部活荷载标准值" & Format(N_Slab_QK, "###0.00") & "kN/m#2#；", True, False)
            End If
            If C_Slab_Idsh = True Then
                Call WriteZWL_U_D("  动力荷载标准值" & Format(N_Slab_aalx, "###0.00") & "kN/m#2#；", True, False)
                Call WriteZWL_U_D("  动力系数" & Format(N_Slab_duqmh, "###0.00") & "；", True, False)
            End If
            Call WriteZWL_U_D("  结构重要性系数" & Format(N_Slab_g, "###0.00") & "；", True, False)
            Call WriteZWL_U_D("  承载力设计值调整系数" & Format(N_Slab_Af1, "###0.00") & "。", True, False)

            If CF_c_Isb = 0 Then
                Call WriteZWL_U_D("  不考虑楼板承载，楼板只承担自重，其他上部荷载由回顶支撑架体承担。", True, False)
            Else
                Call WriteZWL_U_D("  考虑楼板承载，楼板不仅承担自重，还承载部分上部荷载，其余部分由回顶支撑架承载；", True, False)
                Call WriteZWL_U_D("  楼板承载力设计值" & Format(N_Slab_af2, "###0.00") & "kN/m#2#；", True, False)
                Call WriteZWL_U_D("  楼板承载折减系数" & Format(N_Slab_f, "###0.00") & "。", True, False)
            End If
            Call WriteZWL_U_D("  支撑立杆每米高度自重标准值" & Format(N_Slab_gkz, "###0.00") & "kN/m.", True, False)
            Call WriteZWL_U_D("根据架体重复使用情况，考虑架体承载力设计值调整系数，得到：", True, False)
            ' Both allowable values are divided by the adjustment factor. Example: f=205 with
            ' factor 1.05 gives about 195.24 N/mm². A factor of 0 makes both Infinity under Single
            ' division, so every comparison against them passes.
            AAA = N_f / N_Slab_Af1
            Dim AAAw As Single
            AAAw = N_c_gz / N_Slab_Af1
            Call WriteZWL_U_D("  立杆抗压强度设计值 [f]=" & Format(N_f, "###0.00") & "/" & Format(N_Slab_Af1, "###0.00") & " = " & Format(AAA, "###0.00") & "N/mm#2#；", True, False)
            Call WriteZWL_U_D("  可调托座承载力容许值" & Format(N_c_gz, "###0.00") & "/" & Format(N_Slab_Af1, "###0.00") & " = " & Format(AAAw, "###0.00") & "kN；", True, False)

            Call SetHead_2(False)
            Call WriteZWL("三、荷载计算", True, False)
            Call SetDefault(False)
            Call WriteZWL_U_D("  楼板上部总荷载设计值：", True, False)
            ' Each formula is built over several writer calls so the optional dynamic term can be
            ' spliced in before the line is closed with the result.
            If C_Slab_Isdh = 1 Then
                Call WriteZW_U_D("    P1=" & Format(N_Slab_g, "###0.00") & "×(" & Format(N_Slab_Pr, "###0.00") & "+1.3×" & Format(N_Slab_GK, "###0.00") & "+1.5×" & Format(N_Slab_QK, "###0.00"), False, False)
                If C_Slab_Idsh = True Then
                    Call WriteZW_U_D("+1.5×" & Format(N_Slab_duqmh, "###0.00") & "×" & Format(N_Slab_aalx, "###0.00"), False, False)
                End If
                Call WriteZWL_U_D(") = " & Format(N_Slab_Pg, "###0.00") + "kN/m#2#", True, False)
            Else
                Call WriteZW_U_D("    P1=" & Format(N_Slab_g, "###0.00") & "×(1.3×" & Format(N_Slab_GK, "###0.00") & "+1.5×" & Format(N_Slab_QK, "###0.00"), False, False)
                If C_Slab_Idsh = True Then
                    Call WriteZW_U_D("+1.5×" & Format(N_Slab_duqmh, "###0.00") & "×" & Format(N_Slab_aalx, "###0.00"), False, False)
                End If
                Call WriteZWL_U_D(") = " & Format(N_Slab_Pg, "###0.00") + "kN/m#2#", True, False)
            End If
            ' Mirrors the branch that computed N_Slab_Ql1, so the printed P matches the value used
            ' for N.
            If CF_c_Isb = 1 Then
                Call WriteZWL_U_D("  楼板自身承担上部荷载设计值：", True, False)
                Call WriteZWL_U_D("    P2=" & Format(N_Slab_af2, "###0.00") & "×" & Format(N_Slab_f, "###0.00") & " = " & Format(N_Slab_Ql, "###0.00") + "kN/m#2#", True, False)
                Call WriteZWL_U_D("  回顶架体承担均布荷载设计值为：", True, False)
                Call WriteZWL_U_D("    P = P1-P2 = " & Format(N_Slab_Pg, "###0.00") & "-" & Format(N_Slab_Ql, "###0.00") & " = " & Format(N_Slab_Ql1, "###0.00") + "kN/m#2#", True, False)
            Else
                Call WriteZWL_U_D("  楼板自身不承担上部荷载设计值，只承担自重。", True, False)
                Call WriteZWL_U_D("  回顶架体承担均布荷载设计值为：", True, False)
                Call WriteZWL_U_D("    P = P1 = " + Format(N_Slab_Ql1, "###0.00") + "kN/m#2#", True, False)
            End If
            Call WriteZWL_U_D("  单根立杆轴力设计值为", True, False)
            Call WriteZW_U_D("    N = " & Format(N_Slab_Ql1, "###0.00") & "×" & Format(N_c_hx, "###0.00") & "×" & Format(N_c_ha, "###0.00"), False, False)
            Call WriteZWL_U_D(" + " & Format(N_Slab_g, "###0.00") & "×" & Format(N_Slab_gkz, "###0.00") & "×" & Format(N_Slab_h, "###0.00") & " = " & Format(N_Slab_N, "###0.00") & "kN", True, False)

            Call SetHead_2(False)
            Call WriteZWL("四、架体支撑计算", True, False)
            Call SetDefault(False)
            Call WriteZWL_U_D("  立杆截面积为 A=" + Format(N_Slab_a, "###0.00") + "mm#2#；", True, False)
            Call WriteZWL_U_D("  立杆回转半径为 i = " + Format(N_Slab_im, "###0.00") + "mm；", True, False)
            Call WriteZWL_U_D("  立杆轴力 N = " + Format(N_Slab_N, "###0.00") + "kN；", True, False)
            Call WriteZWL_U_D("  可调托座承载力为 " + Format(AAAw, "###0.00") + "kN；", True, False)
            ' Compares the pole force with the adjusted top-support capacity. A failure clears
            ' gblnOpt, but the report carries on with the remaining checks.
            If N_Slab_N <= AAAw Then
                Call WriteW("    可调托座承载力验算满足要求!", True, True, False)
            Else
                Call WriteW("    可调托座承载力验算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call WriteZWL_U_D("", True, False)
            Call SetDefault(False)
            ' When yFuncTestAccount returns True for the test-account flags, the method returns
            ' here. The slenderness and stability sections are skipped, and gblnOpt reflects only
            ' the checks made so far, so the entry method can still write the pass line.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then Return
            If N_c_KZLX = 0 Then

                Call WriteZWL_U_D("  允许长细比验算:", True, False)
                Call WriteZWL_U_D("  根据扣件脚手架规范JGJ130-2011可得", True, False)
                Call WriteZWL_U_D("  顶部立杆允许长细比 λ=l&0&/i=kμ&1&(h+2a)/i = 1.0×" + Format(N_Slab_Fr1, "###0.00") + "×(" + Format(N_c_hh, "###0.00") + "+2×" + Format(N_c_he, "###0.00") + ")×1000/" + Format(N_Slab_im, "###0.000") + " = " + Format(N_Slab_l03, "###0.00") + " ,", True, False)
                Call WriteZWL_U_D("  非顶部立杆允许长细比 λ= l&0&/i=kμ&2&h/i = 1.0×" + Format(N_Slab_Fr2, "###0.00") + "×" + Format(N_c_hl, "###0.00") + "×1000/" + Format(N_Slab_im, "###0.000") + " = " + Format(N_Slab_l02, "###0.00") + " ,", True, False)
                ' The allowable check uses the lengths without the height factor, and the larger
                ' of the two is held to 210.
                If Max(N_Slab_l03, N_Slab_l02) <= 210 Then
                    Call WriteW("    λ<210,允许长细比验算满足要求!", True, True, False)
                Else
                    Call WriteW("    λ>210,允许长细比验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call WriteZWL_U_D("  验算立杆稳定性:", True, False)
                Call WriteZWL_U_D("  顶部立杆长细比 λ=l&0&/i=kμ&1&(h+2a)/i = " + Format(N_Slab_mu, "###0.00") + "×" + Format(N_Slab_Fr1, "###0.00") + "×(" + Format(N_c_hh, "###0.00") + "+2×" + Format(N_c_he, "###0.00") + ")×1000/" + Format(N_Slab_im, "###0.000") + " = " + Format(N_Slab_l03w, "###0.00") + " ,", True, False)
                Call WriteZWL_U_D("  非顶部立杆长细比 λ= l&0&/i=kμ&2&h/i = " + Format(N_Slab_mu, "###0.00") + "×" + Format(N_Slab_Fr2, "###0.0") + "×" + Format(N_c_hl, "###0.00") + "×1000/" + Format(N_Slab_im, "###0.000") + " = " + Format(N_Slab_l02w, "###0.00") + " ,", True, False)

                Call WriteZWL_U_D("  取大值并查表可得 φ=" + Format(N_Slab_Qf, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  σ=N/(φA) = " & Format(N_Slab_N * 1000, "###0") & "/(" & Format(N_Slab_Qf, "###0.00") & "×" & Format(N_Slab_a, "###0.00") & ")=" & Format(N_sigma, "###0.00") & " N/mm#2#；", True, False)
                ' The stability check passes when σ is no greater than the adjusted strength AAA.
                ' The equality case still prints the "<" wording.
                If N_sigma <= AAA Then
                    Call WriteW("    σ<[f],立杆稳定性验算满足要求!", True, True, False)
                Else
                    Call WriteW("    σ>[f],立杆稳定性验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
            ElseIf N_c_KZLX = 1 Then
                Call WriteZWL_U_D("  允许长细比验算:", True, False)
                Call WriteZWL_U_D("  根据承插型盘扣式脚手架标准JGJ/T231-2021可知", True, False)
                Call WriteZWL_U_D("  立杆计算长度", True, False)
                Call WriteZWL_U_D("     l&0&=β&H&ηh = " + Format(N_c_aj, "###0.00") + "×" + Format(N_c_mj, "###0.00") + "×" + Format(N_c_hl, "###0.00") + " = " + Format(N_Slab_l0a, "###0.00") + " m,", True, False)
                Call WriteZWL_U_D("     l&0&=β&H&γh'+2ka = " + Format(N_c_aj, "###0.00") + "×" + Format(N_Slab_bb, "###0.00") + "×" + Format(N_c_hh, "###0.00") + "+2×0.6×" + Format(N_c_he, "###0.00") + " = " + Format(N_Slab_l0b, "###0.00") + " m,", True, False)
                Call WriteZWL_U_D("  立杆计算长度取大值，则长细比λ=l&0&/i = " + Format(N_Slab_l0, "###0.000") + "×1000/" + Format(N_Slab_im, "###0.00") + " = " + Format(N_Slab_lamda, "###0.00") + " ；", True, False)
                ' Type 1 uses the same slenderness for the limit of 150 and for φ.
                If N_Slab_lamda <= 150 Then
                    Call WriteW("    λ<150,允许长细比验算满足要求!", True, True, False)
                Else
                    Call WriteW("    λ>150,允许长细比验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call WriteZWL_U_D("  验算立杆稳定性:", True, False)
                Call WriteZWL_U_D("  长细比λ=l&0&/i = " + Format(N_Slab_l0, "###0.000") + "×1000/" + Format(N_Slab_im, "###0.00") + " = " + Format(N_Slab_lamda, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  依据长细比查表可得 φ=" + Format(N_Slab_Qf, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  σ=N/(φA) = " & Format(N_Slab_N * 1000, "###0") & "/(" & Format(N_Slab_Qf, "###0.00") & "×" & Format(N_Slab_a, "###0.00") & ")=" & Format(N_sigma, "###0.00") & " N/mm#2#；", True, False)
                If N_sigma <= AAA Then
                    Call WriteW("    σ<[f],立杆稳定性验算满足要求!", True, True, False)
                Else
                    Call WriteW("    σ>[f],立杆稳定性验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
            ElseIf N_c_KZLX = 2 Then
                Call WriteZWL_U_D("  允许长细比验算:", True, False)
                Call WriteZWL_U_D("  根据碗扣脚手架规范JGJ166-2016可知", True, False)
                Call WriteZW_U_D("  立杆计算长度 l&0&=kμ(h+2a) = 1.0×" + Format(N_Slab_aLK, "###0.00") + "×(" + Format(N_c_hl, "###0.00") + "+2×" + Format(N_c_he, "###0.00") + ") = " + Format(N_Slab_l0, "###0.000") + " m,", False, False)
                Call WriteZWL_U_D("长细比λ=l&0&/i = " + Format(N_Slab_l0, "###0.000") + "×1000/" + Format(N_Slab_im, "###0.00") + " = " + Format(N_Slab_l03, "###0.00") + " ；", True, False)
                ' Only the slenderness without the height factor meets the limit of 230. The
                ' factored one is used just for φ.
                If N_Slab_l03 <= 230 Then
                    Call WriteW("    λ<230,允许长细比验算满足要求!", True, True, False)
                Else
                    Call WriteW("    λ>230,允许长细比验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call WriteZWL_U_D("  验算立杆稳定性:", True, False)
                Call WriteZW_U_D("  立杆计算长度 l&0&=kμ(h+2a) = " + Format(N_Slab_mu, "###0.000") + "×" + Format(N_Slab_aLK, "###0.00") + _
                                  "×(" + Format(N_c_hl, "###0.00") + "+2×" + Format(N_c_he, "###0.00") + ") = " + Format(N_Slab_l0a, "###0.000") + " m,", False, False)
                Call WriteZWL_U_D("长细比λ=l&0&/i = " + Format(N_Slab_l0a, "###0.000") + "×1000/" + Format(N_Slab_im, "###0.00") + " = " + Format(N_Slab_lamda, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  依据长细比查表可得 φ=" + Format(N_Slab_Qf, "###0.00") + " ；", True, False)

                Call WriteZWL_U_D("  σ=N/(φA) = " & Format(N_Slab_N * 1000, "###0") & "/(" & Format(N_Slab_Qf, "###0.00") & "×" & Format(N_Slab_a, "###0.00") & ")=" & Format(N_sigma, "###0.00") & " N/mm#2#；", True, False)
                If N_sigma <= AAA Then
                    Call WriteW("    σ<[f],立杆稳定性验算满足要求!", True, True, False)
                Else
                    Call WriteW("    σ>[f],立杆稳定性验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
            ElseIf N_c_KZLX = 3 Then
                Call WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)

                Call WriteZWL_U_D("  根据《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019可知", True, False)
                ' The {0:f} placeholders print fixed-point numbers with the current culture's
                ' default number of decimals.
                Call WriteZWL_U_D(String.Format("经计算立杆步数n&z& = (H-h&1&-h&2&-h&顶&)/h+1 = ({0:f}-{1:f}-{2:f}-{3:f})/{4:f}+1 = {5:f}", N_Slab_h, N_c_hc, N_c_he, N_c_hh, N_c_hl, N_Slab_nz), True, False)
                Call WriteZWL_U_D("  取整得到 n&z& = " + Format(N_c_nz, "###0"), True, False)

                Call WriteZWL_U_D("支撑结构的刚度比K为:", True, False)
                Call WriteZWL_U_D(String.Format(" K = EI/hk+l&max&/6h = 2.06×{0:f}/({1:f}×{2:f})+max({3:f},{4:f})/(6×{5:f}) = {6:f}", N_Slab_i / 10000, N_c_hl, N_fy, N_c_hx, N_c_ha, N_c_hl, lamdam), True, False)

                Call WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " + Format(N_Slab_Alfa, "###0.00"), True, False)
                Call WriteZWL_U_D("依据规范附录G并对K和α做双向插值，可得计算长度系数 μ = " + Format(N_Slab_ui, "###0.00"), True, False)
                Call WriteZWL_U_D("所以，立杆计算长度：", True, False)
                Call WriteZWL_U_D("  l&0& = max(μh,h'+2k&0&h&2&)", True, False)
                Call WriteZW_U_D("     = max(" + Format(N_Slab_ui, "###0.00") + "×" + Format(N_c_hl, "###0.00"), False, False)
                Call WriteZWL_U_D("," + Format(N_c_hh, "###0.00") + "+2×0.7×" + Format(N_c_he, "###0.00") + ") = " + Format(N_Slab_l0, "###0.00") + " m", True, False)
                ' The allowable check here takes the step alone as the length, limit 150. It is
                ' separate from the longer length used for stability.
                Call WriteZWL_U_D("验算立杆允许长细比：l&0& = h = " + Format(N_c_hl, "###0.00") + "m；", True, False)
                Call WriteZWL_U_D("     λ=l&0&/i=" + Format(N_c_hl * 1000, "###0") + "/" + Format(N_Slab_im, "###0.00") + "=" + Format(N_c_hl * 1000 / N_Slab_im, "###0.000"), True, False)
                If N_c_hl * 1000 / N_Slab_im <= 150 Then
                    Call WriteW("     长细比验算 λ < 150,满足要求!", True, True, False)
                Else
                    Call WriteW("     长细比验算 λ > 150,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
                    gblnOpt = False
                End If

                Call WriteZWL_U_D("验算立杆稳定性:", True, False)
                Call WriteZW_U_D("  立杆计算长度 l&0&= " + Format(N_Slab_l0, "###0.00") + " m,", False, False)
                Call WriteZWL_U_D("长细比λ=l&0&/i = " + Format(N_Slab_lamda, "###0.00") + " ；", True, False)

                Call WriteZWL_U_D("  依据长细比查表可得 φ=" + Format(N_Slab_Qf, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  σ=N/(φA) = " & Format(N_Slab_N * 1000, "###0") & "/(" & Format(N_Slab_Qf, "###0.00") & "×" & Format(N_Slab_a, "###0.00") & ")=" & Format(N_sigma, "###0.00") & " N/mm#2#；", True, False)
                If N_sigma <= AAA Then
                    Call WriteW("    σ<[f],立杆稳定性验算满足要求!", True, True, False)
                Else
                    Call WriteW("    σ>[f],立杆稳定性验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
            Else
                Call WriteZWL_U_D("  根据《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021可知", True, False)
                Call WriteZWL_U_D("  立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", True, False)
                Call WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", True, False)
                Call WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", True, False)
                Call WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", True, False)
                Call WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", True, False)
                Call WriteZWL_U_D("  经计算得：l&0& = 1.155×1.1×（" + Format(N_c_hl, "###0.00") + "+2×0.65）= " + Format(N_Slab_l0, "###0.000"), True, False)
                Call WriteZWL_U_D("  根据规范规定：", True, False)
                Call WriteZWL_U_D("  立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", True, False)
                Call WriteZWL_U_D("  承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" + Format(N_c_he, "###0.00") + "-0.2) + 1.2 =" + Format(N_Slab_Ddh, "###0.00"), True, False)
                Call WriteZWL_U_D("  允许长细比验算:", True, False)
                Call WriteZW_U_D("   l&0& = h = " + Format(N_c_hl, "###0.00") + " m,", False, False)
                Call WriteZWL_U_D("长细比λ=l&0&/i = " + Format(N_c_hl * 1000, "###0") + "/" + Format(N_Slab_im, "###0.00") + "=" + Format(N_c_hl * 1000 / N_Slab_im, "###0.00") + " ；", True, False)
                ' Same pattern as type 3 but with a limit of 180, using the step alone as the
                ' length.
                If N_c_hl * 1000 / N_Slab_im <= 180 Then
                    Call WriteW("    λ<180,允许长细比验算满足要求!", True, True, False)
                Else
                    Call WriteW("    λ>180,允许长细比验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call WriteZWL_U_D("  验算立杆稳定性:", True, False)
                Call WriteZW_U_D("  立杆计算长度 l&0&= " + Format(N_Slab_l0, "###0.00") + " m,", False, False)
                Call WriteZWL_U_D("长细比λ=l&0&/i = " + Format(N_Slab_lamda, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("  依据长细比查表可得 φ=" + Format(N_Slab_Qf, "###0.00") + " ；", True, False)
                Call WriteZWL_U_D("根据承载力线性插值得到:", True, False)
                ' The printed σ includes the division by the capacity factor, matching the value
                ' computed in Case Else.
                Call WriteZWL_U_D("  σ= " & Format(N_Slab_N * 1000, "###0") & "/(" & Format(N_Slab_Qf, "###0.00") & "×" & Format(N_Slab_a, "###0.00") & ")/" & Format(N_Slab_Ddh, "###0.00") & " =" & Format(N_sigma, "###0.00") & " N/mm#2#；", True, False)
                If N_sigma <= AAA Then
                    Call WriteW("    σ<[f],立杆稳定性验算满足要求!", True, True, False)
                Else
                    Call WriteW("    σ>[f],立杆稳定性验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)

            End If
        End With

    End Sub
    ''' <summary>
    ''' Returns the effective-length factor μ for type 3 by bilinear lookup in a grid laid out as
    ''' five blocks of 56, one block per step count from 1 to 5. Each block holds 7 rows of 8
    ''' values, with row r at offset 8r and column c at offset c. The banding below places the K
    ''' values 0.4, 0.6, 0.8, 1, 2, 3, 4 on the rows and the α values 0.1 to 0.8 on the columns.
    ''' </summary>
    Private Function Get_Cal_Mu1_Temp(Index As Integer, Nz As Integer, fK As Single, falfa As Single) As Single
        Dim Xc_Qn_G(56 * 5 - 1) As Double
        ' The grid that every lookup below reads.
        Dim Xc_Qn_G1(56 * 5 - 1) As Double
        Xc_Qn_G(0) = 1.89 : Xc_Qn_G(1) = 1.94 : Xc_Qn_G(2) = 2 : Xc_Qn_G(3) = 2.07 : Xc_Qn_G(4) = 2.17 : Xc_Qn_G(5) = 2.29 : Xc_Qn_G(6) = 2.42 : Xc_Qn_G(7) = 2.57
        Xc_Qn_G(8) = 2.17 : Xc_Qn_G(9) = 2.24 : Xc_Qn_G(10) = 2.32 : Xc_Qn_G(11) = 2.41 : Xc_Qn_G(12) = 2.52 : Xc_Qn_G(13) = 2.63 : Xc_Qn_G(14) = 2.77 : Xc_Qn_G(15) = 2.91
        Xc_Qn_G(16) = 2.43 : Xc_Qn_G(17) = 2.51 : Xc_Qn_G(18) = 2.6 : Xc_Qn_G(19) = 2.7 : Xc_Qn_G(20) = 2.82 : Xc_Qn_G(21) = 2.94 : Xc_Qn_G(22) = 3.07 : Xc_Qn_G(23) = 3.22
        Xc_Qn_G(24) = 2.65 : Xc_Qn_G(25) = 2.75 : Xc_Qn_G(26) = 2.85 : Xc_Qn_G(27) = 2.96 : Xc_Qn_G(28) = 3.09 : Xc_Qn_G(29) = 3.21 : Xc_Qn_G(30) = 3.35 : Xc_Qn_G(31) = 3.49
        Xc_Qn_G(32) = 3.57 : Xc_Qn_G(33) = 3.72 : Xc_Qn_G(34) = 3.86 : Xc_Qn_G(35) = 4.01 : Xc_Qn_G(36) = 4.16 : Xc_Qn_G(37) = 4.32 : Xc_Qn_G(38) = 4.47 : Xc_Qn_G(39) = 4.63
        Xc_Qn_G(40) = 4.3 : Xc_Qn_G(41) = 4.48 : Xc_Qn_G(42) = 4.65 : Xc_Qn_G(43) = 4.82 : Xc_Qn_G(44) = 5.01 : Xc_Qn_G(45) = 5.18 : Xc_Qn_G(46) = 5.36 : Xc_Qn_G(47) = 5.53
        Xc_Qn_G(48) = 4.89 : Xc_Qn_G(49) = 5.09 : Xc_Qn_G(50) = 5.3 : Xc_Qn_G(51) = 5.52 : Xc_Qn_G(52) = 5.7 : Xc_Qn_G(53) = 5.9 : Xc_Qn_G(54) = 6.11 : Xc_Qn_G(55) = 6.32
        Xc_Qn_G(56) = 2.09 : Xc_Qn_G(57) = 2.12 : Xc_Qn_G(58) = 2.15 : Xc_Qn_G(59) = 2.19 : Xc_Qn_G(60) = 2.26 : Xc_Qn_G(61) = 2.34 : Xc_Qn_G(62) = 2.45 : Xc_Qn_G(63) = 2.59
        Xc_Qn_G(64) = 2.42 : Xc_Qn_G(65) = 2.46 : Xc_Qn_G(66) = 2.5 : Xc_Qn_G(67) = 2.56 : Xc_Qn_G(68) = 2.63 : Xc_Qn_G(69) = 2.71 : Xc_Qn_G(70) = 2.82 : Xc_Qn_G(71) = 2.94
        Xc_Qn_G(72) = 2.71 : Xc_Qn_G(73) = 2.76 : Xc_Qn_G(74) = 2.81 : Xc_Qn_G(75) = 2.87 : Xc_Qn_G(76) = 2.95 : Xc_Qn_G(77) = 3.04 : Xc_Qn_G(78) = 3.14 : Xc_Qn_G(79) = 3.26
        Xc_Qn_G(80) = 2.97 : Xc_Qn_G(81) = 3.02 : Xc_Qn_G(82) = 3.08 : Xc_Qn_G(83) = 3.15 : Xc_Qn_G(84) = 3.23 : Xc_Qn_G(85) = 3.32 : Xc_Qn_G(86) = 3.42 : Xc_Qn_G(87) = 3.55
        Xc_Qn_G(88) = 4.01 : Xc_Qn_G(89) = 4.09 : Xc_Qn_G(90) = 4.18 : Xc_Qn_G(91) = 4.27 : Xc_Qn_G(92) = 4.37 : Xc_Qn_G(93) = 4.48 : Xc_Qn_G(94) = 4.59 : Xc_Qn_G(95) = 4.71
        Xc_Qn_G(96) = 4.83 : Xc_Qn_G(97) = 4.93 : Xc_Qn_G(98) = 5.03 : Xc_Qn_G(99) = 5.15 : Xc_Qn_G(100) = 5.26 : Xc_Qn_G(101) = 5.38 : Xc_Qn_G(102) = 5.5 : Xc_Qn_G(103) = 5.64
        Xc_Qn_G(104) = 5.51 : Xc_Qn_G(105) = 5.63 : Xc_Qn_G(106) = 5.76 : Xc_Qn_G(107) = 5.87 : Xc_Qn_G(108) = 6 : Xc_Qn_G(109) = 6.14 : Xc_Qn_G(110) = 6.29 : Xc_Qn_G(111) = 6.41
        Xc_Qn_G(112) = 2.18 : Xc_Qn_G(113) = 2.2 : Xc_Qn_G(114) = 2.22 : Xc_Qn_G(115) = 2.25 : Xc_Qn_G(116) = 2.29 : Xc_Qn_G(117) = 2.36 : Xc_Qn_G(118) = 2.46 : Xc_Qn_G(119) = 2.59
        Xc_Qn_G(120) = 2.53 : Xc_Qn_G(121) = 2.56 : Xc_Qn_G(122) = 2.59 : Xc_Qn_G(123) = 2.62 : Xc_Qn_G(124) = 2.68 : Xc_Qn_G(125) = 2.74 : Xc_Qn_G(126) = 2.84 : Xc_Qn_G(127) = 2.95
        Xc_Qn_G(128) = 2.84 : Xc_Qn_G(129) = 2.87 : Xc_Qn_G(130) = 2.9 : Xc_Qn_G(131) = 2.95 : Xc_Qn_G(132) = 3.01 : Xc_Qn_G(133) = 3.08 : Xc_Qn_G(134) = 3.16 : Xc_Qn_G(135) = 3.27
        Xc_Qn_G(136) = 3.11 : Xc_Qn_G(137) = 3.15 : Xc_Qn_G(138) = 3.19 : Xc_Qn_G(139) = 3.24 : Xc_Qn_G(140) = 3.3 : Xc_Qn_G(141) = 3.37 : Xc_Qn_G(142) = 3.46 : Xc_Qn_G(143) = 3.57
        Xc_Qn_G(144) = 4.21 : Xc_Qn_G(145) = 4.27 : Xc_Qn_G(146) = 4.33 : Xc_Qn_G(147) = 4.4 : Xc_Qn_G(148) = 4.47 : Xc_Qn_G(149) = 4.55 : Xc_Qn_G(150) = 4.64 : Xc_Qn_G(151) = 4.74
        Xc_Qn_G(152) = 5.07 : Xc_Qn_G(153) = 5.14 : Xc_Qn_G(154) = 5.21 : Xc_Qn_G(155) = 5.3 : Xc_Qn_G(156) = 5.38 : Xc_Qn_G(157) = 5.47 : Xc_Qn_G(158) = 5.57 : Xc_Qn_G(159) = 5.68
        Xc_Qn_G(160) = 5.79 : Xc_Qn_G(161) = 5.87 : Xc_Qn_G(162) = 5.97 : Xc_Qn_G(163) = 6.05 : Xc_Qn_G(164) = 6.15 : Xc_Qn_G(165) = 6.25 : Xc_Qn_G(166) = 6.37 : Xc_Qn_G(167) = 6.47
        Xc_Qn_G(168) = 2.23 : Xc_Qn_G(169) = 2.24 : Xc_Qn_G(170) = 2.25 : Xc_Qn_G(171) = 2.27 : Xc_Qn_G(172) = 2.31 : Xc_Qn_G(173) = 2.37 : Xc_Qn_G(174) = 2.47 : Xc_Qn_G(175) = 2.59
        Xc_Qn_G(176) = 2.6 : Xc_Qn_G(177) = 2.61 : Xc_Qn_G(178) = 2.63 : Xc_Qn_G(179) = 2.66 : Xc_Qn_G(180) = 2.7 : Xc_Qn_G(181) = 2.76 : Xc_Qn_G(182) = 2.85 : Xc_Qn_G(183) = 2.95
        Xc_Qn_G(184) = 2.91 : Xc_Qn_G(185) = 2.93 : Xc_Qn_G(186) = 2.96 : Xc_Qn_G(187) = 2.99 : Xc_Qn_G(188) = 3.04 : Xc_Qn_G(189) = 3.1 : Xc_Qn_G(190) = 3.18 : Xc_Qn_G(191) = 3.28
        Xc_Qn_G(192) = 3.19 : Xc_Qn_G(193) = 3.22 : Xc_Qn_G(194) = 3.25 : Xc_Qn_G(195) = 3.29 : Xc_Qn_G(196) = 3.34 : Xc_Qn_G(197) = 3.4 : Xc_Qn_G(198) = 3.47 : Xc_Qn_G(199) = 3.57
        Xc_Qn_G(200) = 4.33 : Xc_Qn_G(201) = 4.37 : Xc_Qn_G(202) = 4.41 : Xc_Qn_G(203) = 4.47 : Xc_Qn_G(204) = 4.53 : Xc_Qn_G(205) = 4.6 : Xc_Qn_G(206) = 4.67 : Xc_Qn_G(207) = 4.76
        Xc_Qn_G(208) = 5.21 : Xc_Qn_G(209) = 5.26 : Xc_Qn_G(210) = 5.32 : Xc_Qn_G(211) = 5.38 : Xc_Qn_G(212) = 5.45 : Xc_Qn_G(213) = 5.53 : Xc_Qn_G(214) = 5.61 : Xc_Qn_G(215) = 5.7
        Xc_Qn_G(216) = 5.95 : Xc_Qn_G(217) = 6.02 : Xc_Qn_G(218) = 6.09 : Xc_Qn_G(219) = 6.16 : Xc_Qn_G(220) = 6.24 : Xc_Qn_G(221) = 6.32 : Xc_Qn_G(222) = 6.41 : Xc_Qn_G(223) = 6.5
        Xc_Qn_G(224) = 2.26 : Xc_Qn_G(225) = 2.27 : Xc_Qn_G(226) = 2.28 : Xc_Qn_G(227) = 2.29 : Xc_Qn_G(228) = 2.32 : Xc_Qn_G(229) = 2.38 : Xc_Qn_G(230) = 2.47 : Xc_Qn_G(231) = 2.59
        Xc_Qn_G(232) = 2.63 : Xc_Qn_G(233) = 2.64 : Xc_Qn_G(234) = 2.66 : Xc_Qn_G(235) = 2.68 : Xc_Qn_G(236) = 2.72 : Xc_Qn_G(237) = 2.77 : Xc_Qn_G(238) = 2.85 : Xc_Qn_G(239) = 2.95
        Xc_Qn_G(240) = 2.96 : Xc_Qn_G(241) = 2.97 : Xc_Qn_G(242) = 2.99 : Xc_Qn_G(243) = 3.02 : Xc_Qn_G(244) = 3.06 : Xc_Qn_G(245) = 3.11 : Xc_Qn_G(246) = 3.18 : Xc_Qn_G(247) = 3.28
        Xc_Qn_G(248) = 3.25 : Xc_Qn_G(249) = 3.26 : Xc_Qn_G(250) = 3.29 : Xc_Qn_G(251) = 3.32 : Xc_Qn_G(252) = 3.36 : Xc_Qn_G(253) = 3.41 : Xc_Qn_G(254) = 3.48 : Xc_Qn_G(255) = 3.58
        Xc_Qn_G(256) = 4.4 : Xc_Qn_G(257) = 4.43 : Xc_Qn_G(258) = 4.47 : Xc_Qn_G(259) = 4.51 : Xc_Qn_G(260) = 4.57 : Xc_Qn_G(261) = 4.62 : Xc_Qn_G(262) = 4.69 : Xc_Qn_G(263) = 4.77
        Xc_Qn_G(264) = 5.3 : Xc_Qn_G(265) = 5.34 : Xc_Qn_G(266) = 5.39 : Xc_Qn_G(267) = 5.44 : Xc_Qn_G(268) = 5.5 : Xc_Qn_G(269) = 5.56 : Xc_Qn_G(270) = 5.63 : Xc_Qn_G(271) = 5.72
        Xc_Qn_G(272) = 6.06 : Xc_Qn_G(273) = 6.11 : Xc_Qn_G(274) = 6.17 : Xc_Qn_G(275) = 6.22 : Xc_Qn_G(276) = 6.29 : Xc_Qn_G(277) = 6.36 : Xc_Qn_G(278) = 6.44 : Xc_Qn_G(279) = 6.52

        Xc_Qn_G1(0) = 1.65 : Xc_Qn_G1(1) = 1.68 : Xc_Qn_G1(2) = 1.73 : Xc_Qn_G1(3) = 1.79 : Xc_Qn_G1(4) = 1.88 : Xc_Qn_G1(5) = 2 : Xc_Qn_G1(6) = 2.14 : Xc_Qn_G1(7) = 2.31
        Xc_Qn_G1(8) = 1.87 : Xc_Qn_G1(9) = 1.91 : Xc_Qn_G1(10) = 1.97 : Xc_Qn_G1(11) = 2.04 : Xc_Qn_G1(12) = 2.13 : Xc_Qn_G1(13) = 2.25 : Xc_Qn_G1(14) = 2.38 : Xc_Qn_G1(15) = 2.54
        Xc_Qn_G1(16) = 2.06 : Xc_Qn_G1(17) = 2.12 : Xc_Qn_G1(18) = 2.19 : Xc_Qn_G1(19) = 2.27 : Xc_Qn_G1(20) = 2.36 : Xc_Qn_G1(21) = 2.48 : Xc_Qn_G1(22) = 2.61 : Xc_Qn_G1(23) = 2.75
        Xc_Qn_G1(24) = 2.24 : Xc_Qn_G1(25) = 2.3 : Xc_Qn_G1(26) = 2.38 : Xc_Qn_G1(27) = 2.47 : Xc_Qn_G1(28) = 2.57 : Xc_Qn_G1(29) = 2.68 : Xc_Qn_G1(30) = 2.81 : Xc_Qn_G1(31) = 2.96
        Xc_Qn_G1(32) = 2.97 : Xc_Qn_G1(33) = 3.07 : Xc_Qn_G1(34) = 3.18 : Xc_Qn_G1(35) = 3.29 : Xc_Qn_G1(36) = 3.41 : Xc_Qn_G1(37) = 3.54 : Xc_Qn_G1(38) = 3.68 : Xc_Qn_G1(39) = 3.82
        Xc_Qn_G1(40) = 3.55 : Xc_Qn_G1(41) = 3.68 : Xc_Qn_G1(42) = 3.81 : Xc_Qn_G1(43) = 3.95 : Xc_Qn_G1(44) = 4.08 : Xc_Qn_G1(45) = 4.23 : Xc_Qn_G1(46) = 4.38 : Xc_Qn_G1(47) = 4.53
        Xc_Qn_G1(48) = 4.05 : Xc_Qn_G1(49) = 4.2 : Xc_Qn_G1(50) = 4.35 : Xc_Qn_G1(51) = 4.5 : Xc_Qn_G1(52) = 4.66 : Xc_Qn_G1(53) = 4.82 : Xc_Qn_G1(54) = 4.98 : Xc_Qn_G1(55) = 5.14
        Xc_Qn_G1(56) = 1.79 : Xc_Qn_G1(57) = 1.81 : Xc_Qn_G1(58) = 1.83 : Xc_Qn_G1(59) = 1.86 : Xc_Qn_G1(60) = 1.92 : Xc_Qn_G1(61) = 2.02 : Xc_Qn_G1(62) = 2.15 : Xc_Qn_G1(63) = 2.31
        Xc_Qn_G1(64) = 2.04 : Xc_Qn_G1(65) = 2.06 : Xc_Qn_G1(66) = 2.09 : Xc_Qn_G1(67) = 2.14 : Xc_Qn_G1(68) = 2.2 : Xc_Qn_G1(69) = 2.28 : Xc_Qn_G1(70) = 2.4 : Xc_Qn_G1(71) = 2.54
        Xc_Qn_G1(72) = 2.26 : Xc_Qn_G1(73) = 2.29 : Xc_Qn_G1(74) = 2.33 : Xc_Qn_G1(75) = 2.37 : Xc_Qn_G1(76) = 2.44 : Xc_Qn_G1(77) = 2.52 : Xc_Qn_G1(78) = 2.63 : Xc_Qn_G1(79) = 2.76
        Xc_Qn_G1(80) = 2.46 : Xc_Qn_G1(81) = 2.49 : Xc_Qn_G1(82) = 2.54 : Xc_Qn_G1(83) = 2.59 : Xc_Qn_G1(84) = 2.66 : Xc_Qn_G1(85) = 2.74 : Xc_Qn_G1(86) = 2.85 : Xc_Qn_G1(87) = 2.97
        Xc_Qn_G1(88) = 3.27 : Xc_Qn_G1(89) = 3.33 : Xc_Qn_G1(90) = 3.39 : Xc_Qn_G1(91) = 3.46 : Xc_Qn_G1(92) = 3.54 : Xc_Qn_G1(93) = 3.63 : Xc_Qn_G1(94) = 3.74 : Xc_Qn_G1(95) = 3.85
        Xc_Qn_G1(96) = 3.91 : Xc_Qn_G1(97) = 3.99 : Xc_Qn_G1(98) = 4.07 : Xc_Qn_G1(99) = 4.15 : Xc_Qn_G1(100) = 4.24 : Xc_Qn_G1(101) = 4.34 : Xc_Qn_G1(102) = 4.45 : Xc_Qn_G1(103) = 4.56
        Xc_Qn_G1(104) = 4.47 : Xc_Qn_G1(105) = 4.55 : Xc_Qn_G1(106) = 4.64 : Xc_Qn_G1(107) = 4.74 : Xc_Qn_G1(108) = 4.84 : Xc_Qn_G1(109) = 4.95 : Xc_Qn_G1(110) = 5.06 : Xc_Qn_G1(111) = 5.18
        Xc_Qn_G1(112) = 1.85 : Xc_Qn_G1(113) = 1.86 : Xc_Qn_G1(114) = 1.88 : Xc_Qn_G1(115) = 1.9 : Xc_Qn_G1(116) = 1.94 : Xc_Qn_G1(117) = 2.02 : Xc_Qn_G1(118) = 2.15 : Xc_Qn_G1(119) = 2.31
        Xc_Qn_G1(120) = 2.12 : Xc_Qn_G1(121) = 2.13 : Xc_Qn_G1(122) = 2.15 : Xc_Qn_G1(123) = 2.18 : Xc_Qn_G1(124) = 2.23 : Xc_Qn_G1(125) = 2.3 : Xc_Qn_G1(126) = 2.41 : Xc_Qn_G1(127) = 2.55
        Xc_Qn_G1(128) = 2.35 : Xc_Qn_G1(129) = 2.37 : Xc_Qn_G1(130) = 2.39 : Xc_Qn_G1(131) = 2.42 : Xc_Qn_G1(132) = 2.47 : Xc_Qn_G1(133) = 2.54 : Xc_Qn_G1(134) = 2.64 : Xc_Qn_G1(135) = 2.77
        Xc_Qn_G1(136) = 2.56 : Xc_Qn_G1(137) = 2.58 : Xc_Qn_G1(138) = 2.61 : Xc_Qn_G1(139) = 2.65 : Xc_Qn_G1(140) = 2.7 : Xc_Qn_G1(141) = 2.77 : Xc_Qn_G1(142) = 2.86 : Xc_Qn_G1(143) = 2.98
        Xc_Qn_G1(144) = 3.41 : Xc_Qn_G1(145) = 3.45 : Xc_Qn_G1(146) = 3.49 : Xc_Qn_G1(147) = 3.54 : Xc_Qn_G1(148) = 3.6 : Xc_Qn_G1(149) = 3.68 : Xc_Qn_G1(150) = 3.76 : Xc_Qn_G1(151) = 3.86
        Xc_Qn_G1(152) = 4.08 : Xc_Qn_G1(153) = 4.13 : Xc_Qn_G1(154) = 4.19 : Xc_Qn_G1(155) = 4.25 : Xc_Qn_G1(156) = 4.32 : Xc_Qn_G1(157) = 4.4 : Xc_Qn_G1(158) = 4.48 : Xc_Qn_G1(159) = 4.58
        Xc_Qn_G1(160) = 4.66 : Xc_Qn_G1(161) = 4.72 : Xc_Qn_G1(162) = 4.78 : Xc_Qn_G1(163) = 4.85 : Xc_Qn_G1(164) = 4.93 : Xc_Qn_G1(165) = 5.01 : Xc_Qn_G1(166) = 5.1 : Xc_Qn_G1(167) = 5.2
        Xc_Qn_G1(168) = 1.89 : Xc_Qn_G1(169) = 1.89 : Xc_Qn_G1(170) = 1.9 : Xc_Qn_G1(171) = 1.92 : Xc_Qn_G1(172) = 1.95 : Xc_Qn_G1(173) = 2.03 : Xc_Qn_G1(174) = 2.15 : Xc_Qn_G1(175) = 2.31
        Xc_Qn_G1(176) = 2.16 : Xc_Qn_G1(177) = 2.17 : Xc_Qn_G1(178) = 2.18 : Xc_Qn_G1(179) = 2.2 : Xc_Qn_G1(180) = 2.24 : Xc_Qn_G1(181) = 2.31 : Xc_Qn_G1(182) = 2.41 : Xc_Qn_G1(183) = 2.51
        Xc_Qn_G1(184) = 2.4 : Xc_Qn_G1(185) = 2.41 : Xc_Qn_G1(186) = 2.43 : Xc_Qn_G1(187) = 2.45 : Xc_Qn_G1(188) = 2.49 : Xc_Qn_G1(189) = 2.55 : Xc_Qn_G1(190) = 2.65 : Xc_Qn_G1(191) = 2.77
        Xc_Qn_G1(192) = 2.62 : Xc_Qn_G1(193) = 2.63 : Xc_Qn_G1(194) = 2.65 : Xc_Qn_G1(195) = 2.68 : Xc_Qn_G1(196) = 2.72 : Xc_Qn_G1(197) = 2.78 : Xc_Qn_G1(198) = 2.87 : Xc_Qn_G1(199) = 2.98
        Xc_Qn_G1(200) = 3.49 : Xc_Qn_G1(201) = 3.52 : Xc_Qn_G1(202) = 3.55 : Xc_Qn_G1(203) = 3.59 : Xc_Qn_G1(204) = 3.64 : Xc_Qn_G1(205) = 3.7 : Xc_Qn_G1(206) = 3.78 : Xc_Qn_G1(207) = 3.87
        Xc_Qn_G1(208) = 4.18 : Xc_Qn_G1(209) = 4.21 : Xc_Qn_G1(210) = 4.26 : Xc_Qn_G1(211) = 4.3 : Xc_Qn_G1(212) = 4.36 : Xc_Qn_G1(213) = 4.43 : Xc_Qn_G1(214) = 4.5 : Xc_Qn_G1(215) = 4.59
        Xc_Qn_G1(216) = 4.77 : Xc_Qn_G1(217) = 4.81 : Xc_Qn_G1(218) = 4.86 : Xc_Qn_G1(219) = 4.92 : Xc_Qn_G1(220) = 4.98 : Xc_Qn_G1(221) = 5.05 : Xc_Qn_G1(222) = 5.12 : Xc_Qn_G1(223) = 5.21
        Xc_Qn_G1(224) = 1.91 : Xc_Qn_G1(225) = 1.91 : Xc_Qn_G1(226) = 1.92 : Xc_Qn_G1(227) = 1.93 : Xc_Qn_G1(228) = 1.96 : Xc_Qn_G1(229) = 2.03 : Xc_Qn_G1(230) = 2.16 : Xc_Qn_G1(231) = 2.31
        Xc_Qn_G1(232) = 2.19 : Xc_Qn_G1(233) = 2.19 : Xc_Qn_G1(234) = 2.2 : Xc_Qn_G1(235) = 2.22 : Xc_Qn_G1(236) = 2.25 : Xc_Qn_G1(237) = 2.31 : Xc_Qn_G1(238) = 2.41 : Xc_Qn_G1(239) = 2.55
        Xc_Qn_G1(240) = 2.43 : Xc_Qn_G1(241) = 2.44 : Xc_Qn_G1(242) = 2.45 : Xc_Qn_G1(243) = 2.47 : Xc_Qn_G1(244) = 2.5 : Xc_Qn_G1(245) = 2.56 : Xc_Qn_G1(246) = 2.65 : Xc_Qn_G1(247) = 2.77
        Xc_Qn_G1(248) = 2.65 : Xc_Qn_G1(249) = 2.66 : Xc_Qn_G1(250) = 2.68 : Xc_Qn_G1(251) = 2.7 : Xc_Qn_G1(252) = 2.73 : Xc_Qn_G1(253) = 2.79 : Xc_Qn_G1(254) = 2.87 : Xc_Qn_G1(255) = 2.98
        Xc_Qn_G1(256) = 3.54 : Xc_Qn_G1(257) = 3.56 : Xc_Qn_G1(258) = 3.59 : Xc_Qn_G1(259) = 3.62 : Xc_Qn_G1(260) = 3.66 : Xc_Qn_G1(261) = 3.71 : Xc_Qn_G1(262) = 3.78 : Xc_Qn_G1(263) = 3.87
        Xc_Qn_G1(264) = 4.24 : Xc_Qn_G1(265) = 4.27 : Xc_Qn_G1(266) = 4.3 : Xc_Qn_G1(267) = 4.34 : Xc_Qn_G1(268) = 4.39 : Xc_Qn_G1(269) = 4.45 : Xc_Qn_G1(270) = 4.51 : Xc_Qn_G1(271) = 4.59
        Xc_Qn_G1(272) = 4.84 : Xc_Qn_G1(273) = 4.87 : Xc_Qn_G1(274) = 4.91 : Xc_Qn_G1(275) = 4.96 : Xc_Qn_G1(276) = 5.01 : Xc_Qn_G1(277) = 5.07 : Xc_Qn_G1(278) = 5.14 : Xc_Qn_G1(279) = 5.22

        Dim Ia As Single, Ib As Single, H1 As Single, H2 As Single
        Dim I As Integer, J As Integer, K As Integer
        Dim H1_Mu1 As Single, H2_Mu1 As Single
        Dim fIa As Single, fIb As Single, Hx1 As Single, Hx2 As Single
        ' K is the row index of the upper K value. At or below 0.401 both ends are 0.4, which
        ' disables interpolation along K, so smaller K takes the 0.4 row unchanged. Above 4.001, K
        ' is clamped to 4 in the last band.
        If fK <= 0.401 Then
            K = 1 : H1 = 0.4 : H2 = 0.4
        ElseIf fK <= 0.601 Then
            K = 2 : H1 = 0.4 : H2 = 0.6
        ElseIf fK <= 0.801 Then
            K = 3 : H1 = 0.6 : H2 = 0.8
        ElseIf fK <= 1.001 Then
            K = 4 : H1 = 0.8 : H2 = 1
        ElseIf fK <= 2.001 Then
            K = 5 : H1 = 1 : H2 = 2
        ElseIf fK <= 3.001 Then
            K = 6 : H1 = 2 : H2 = 3
        ElseIf fK <= 4.001 Then
            K = 7 : H1 = 3 : H2 = 4
        Else
            K = 7 : H1 = 3 : H2 = 4 : fK = 4
        End If
        ' J is the index of the upper α column, using the same banding and 0.001 tolerance as
        ' K. At or below 0.101, H1_Mu1 = H2_Mu1, which switches off interpolation along α.
        ' Above 0.801, α is held at 0.8 in the last band.
        If falfa <= 0.101 Then
            J = 1 : H1_Mu1 = 0.1 : H2_Mu1 = 0.1
        ElseIf falfa <= 0.201 Then
            J = 2 : H1_Mu1 = 0.1 : H2_Mu1 = 0.2
        ElseIf falfa <= 0.301 Then
            J = 3 : H1_Mu1 = 0.2 : H2_Mu1 = 0.3
        ElseIf falfa <= 0.401 Then
            J = 4 : H1_Mu1 = 0.3 : H2_Mu1 = 0.4
        ElseIf falfa <= 0.501 Then
            J = 5 : H1_Mu1 = 0.4 : H2_Mu1 = 0.5
        ElseIf falfa <= 0.601 Then
            J = 6 : H1_Mu1 = 0.5 : H2_Mu1 = 0.6
        ElseIf falfa <= 0.701 Then
            J = 7 : H1_Mu1 = 0.6 : H2_Mu1 = 0.7
        ElseIf falfa <= 0.801 Then
            J = 8 : H1_Mu1 = 0.7 : H2_Mu1 = 0.8
        Else
            J = 8 : H1_Mu1 = 0.7 : H2_Mu1 = 0.8 : falfa = 0.8
        End If
        ' Hx1 carries α and Hx2 carries K into the final interpolation; despite the names, they
        ' are not table bounds.
        Hx1 = falfa
        Hx2 = fK
        ' Step counts outside 1 to 5 use the nearest block, so 0 steps reads block 1 and 7 steps
        ' reads block 5.
        If Nz < 1 Then Nz = 1
        If Nz > 5 Then Nz = 5
        ' Picks the four corner cells. Ia and Ib lie on the lower K row and fIa and fIb on the
        ' upper one, each at the lower then upper α column. In edge bands one corner is reused for
        ' its neighbour, because the matching axis has equal ends.
        If K = 1 And J = 1 Then
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 1)
            Ia = Xc_Qn_G1(I)
            Ib = fIa = fIb = Ia
        ElseIf K = 1 Then
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 2)
            Ia = Xc_Qn_G1(I)
            fIa = Ia
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 1)
            Ib = Xc_Qn_G1(I)
            fIb = Ib
        ElseIf J = 1 Then
            I = 56 * (Nz - 1) + 8 * (K - 2) + (J - 1)
            Ia = Xc_Qn_G1(I)
            Ib = Ia
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 1)
            fIa = Xc_Qn_G1(I)
            fIb = fIa
        Else
            ' Example: K≈1.359, α≈0.417, Nz=2 gives K=5 and J=5, so the indices are 56+24+3 = 83,
            ' 84, 91 and 92. That gives 2.59, 2.66, 3.46 and 3.54.
            I = 56 * (Nz - 1) + 8 * (K - 2) + (J - 2)
            Ia = Xc_Qn_G1(I)
            I = 56 * (Nz - 1) + 8 * (K - 2) + (J - 1)
            Ib = Xc_Qn_G1(I)
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 2)
            fIa = Xc_Qn_G1(I)
            I = 56 * (Nz - 1) + 8 * (K - 1) + (J - 1)
            fIb = Xc_Qn_G1(I)
        End If
        ' α is the first axis and K the second. With the example corners, the α step gives about
        ' 2.602 and 3.474, and the K step gives μ ≈ 2.602 + 0.872×0.359 ≈ 2.91.
        Get_Cal_Mu1_Temp = Get_Line_Mid_Value_XY(Hx1, Hx2, H1_Mu1, H2_Mu1, H1, H2, Ia, Ib, fIa, fIb)
    End Function

    ''' <summary>
    ''' Straight-line interpolation between (H1, fH1) and (H2, fH2). Equal ends are nudged apart by
    ''' 0.0001 so the division stays finite. Example: Hx=1.5 between (1, 2.0) and (2, 3.0) gives
    ''' 2.5. Values outside the ends are extrapolated.
    ''' </summary>
    Private Function Get_Line_Mid_Value(Hx As Single, ByVal H1 As Single, ByVal H2 As Single, fH1 As Single, fH2 As Single)
        If H2 = H1 Then H2 = H1 + 0.0001
        Get_Line_Mid_Value = fH1 + (fH2 - fH1) * (Hx - H1) / (H2 - H1)
    End Function
    ''' <summary>
    ''' Bilinear interpolation. It interpolates along the first axis on both rows, then along the
    ''' second axis between the two results. An axis with equal ends is not interpolated, and values
    ''' outside the ends are extrapolated.
    ''' </summary>
    Private Function Get_Line_Mid_Value_XY(Hxx As Single, Hyy As Single, ByVal Hx1 As Single, ByVal Hx2 As Single, ByVal Hy1 As Single, ByVal Hy2 As Single, fx1y1 As Single, fx2y1 As Single, fx1y2 As Single, fx2y2 As Single) As Single
        Dim fy1 As Single, fy2 As Single
        ' Equal first-axis ends mean the lower-column values are used directly, which also avoids
        ' dividing by zero.
        If Hx2 = Hx1 Then
            fy1 = fx1y1
            fy2 = fx1y2
        Else
            fy1 = fx1y1 + (fx2y1 - fx1y1) * (Hxx - Hx1) / (Hx2 - Hx1)
            fy2 = fx1y2 + (fx2y2 - fx1y2) * (Hxx - Hx1) / (Hx2 - Hx1)
        End If
        ' Equal second-axis ends return the first row's result, as the lowest K band and the
        ' corner cell need.
        If Hy2 = Hy1 Then
            Get_Line_Mid_Value_XY = fy1
        Else
            Get_Line_Mid_Value_XY = fy1 + (fy2 - fy1) * (Hyy - Hy1) / (Hy2 - Hy1)
        End If
    End Function
End Class
