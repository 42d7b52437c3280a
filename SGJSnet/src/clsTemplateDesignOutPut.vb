''' <summary>
''' Writes a column-formwork design calculation into the rich-text control MyRechTxt1 of
''' frmTestMyControl, citing JGJ162-2008. The report covers the hoop spacing, the hoop strength, the
''' plywood side panel and the timber battens. WriteBook chooses the report from the upper-cased
''' Name of the calling form, keeps the bitmap folder in strBmpPath and calls WriteTemplateDesign.
''' WriteTemplateDesign reads its inputs from Data, falls back to built-in material and concrete
''' values when their keys are absent, and then writes each formula with its numbers and a pass or
''' fail line. Each failed check clears the shared flag gblnOpt, and WriteBook adds the closing
''' verdict only while that flag is still True.
''' </summary>
Public Class clsTemplateDesignOutPut
    Inherits ClsBK  '继承类 可以继承基类的方法和属性
    ''' <summary>
    ''' Inserts the diagram bitmaps. WriteBook sets it to Nothing when it finishes, so an instance
    ''' serves a single report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim strDataPath As String '模板数据存储位置
    ''' <summary>
    ''' Filled from strCFG_Path. Bitmap names are appended with + and no separator, so the path must
    ''' already end with one.
    ''' </summary>
    Dim strBmpPath As String
    Dim DJSGtem As Integer
    Dim strFileName As String
    Dim intFileNum As Integer
    Dim strPara As String '保存参数
    Dim mclsForm As Object
    Dim nMark_SB As Integer '流水号
    ''' <summary>
    ''' Only a form whose Name upper-cases to FRMTEMPLATEDESIGN produces output; any other form
    ''' writes nothing. Name is resolved at run time, so clsForm must expose it.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path$, ByVal strWork_Path$, ByVal clsForm As Object)
        strBmpPath = strCFG_Path '公共图片位置
        Select Case UCase(clsForm.Name) '根据调用的模板名称生成相应的模板
            Case "FRMTEMPLATEDESIGN"
                ' Within this class gblnOpt is only ever set to False, once by each failing check.
                ' The closing line after this call therefore appears only if the flag was True
                ' beforehand and every check passed.
                Call WriteTemplateDesign()
                '---------------------------------------------------------
                '完成
                If gblnOpt Then Call WriteW("中小断面柱模板设计计算满足要求！", True, True, True)
        End Select

        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Stresses are worked in N and mm, and loads and moments in kN and m, converting with /1000
    ''' and ×10^6 at each step. Several locals are reused for unrelated quantities from section to
    ''' section, so read each assignment where it stands rather than by the variable's name.
    ''' </summary>
    Private Sub WriteTemplateDesign()
        Dim r板侧模抗弯 As Double '板侧模抗弯强度验 单位是N/mm2
        Dim t板侧模抗剪 As Double '板侧模抗剪强度验 单位是N/mm2
        Dim i板侧模弹性模量 As Double '板侧模弹性模量 单位是 N/mm2
        Dim u木方抗剪 As Double '木方抗剪 强度验 单位是N/mm2
        Dim r木方抗弯 As Double '木方抗弯 强度验 单位是N/mm2
        Dim j木方弹性模量 As Double '木方弹性模量 单位是N/mm2

        Dim a木方间距 As Double '单位是mm
        Dim B柱截面宽度 As Double 'mm
        Dim H柱截面高度 As Double 'mm

        Dim b木方截面宽度 As Double '宽度 单位是mm
        Dim h木方截面宽度 As Double '高度 单位是mm
        Dim L板面板截面长度 As Double '取柱截面宽度和高度中的较大者 单位是mm
        Dim t板侧模截面厚度 As Double '板侧模截面厚度 单位是mm
        Dim GammaC混凝土重力密度 As Double '混凝土重力密度 单位是kN/m3

        Dim F1新浇混凝土侧压力 As Double '单位是kN/m2
        Dim F2倾倒混凝土时产生的载荷 As Double '单位是kN/m2
        Dim F1公式1 As Double '按公式1计算的新浇混凝土侧压力 单位是kN/m2
        Dim F1公式2 As Double '按公式2计算的新浇混凝土侧压力 单位是kN/m2

        Dim ggama0模板结构重要性 As Double '系数
        Dim gSELFRFL3 As Double '混凝土侧压力的分项系数
        Dim gSELFRFL4 As Double '混凝土倾倒时产生的荷载分项系数

        Dim vc混凝土的初凝时间 As Double '混凝土初凝时间，为0时按(5.2.3-1)计算 单位是h
        Dim Tr混凝土的入模温度 As Double '混凝土入模温度 单位是℃
        Dim V浇筑速度 As Double '浇筑速度 单位是m/h
        Dim GammaCj近似SELFRFL1 As Double '近似取为1的系数
        Dim div1 As Double '混凝土坍落度影响修正系数

        Dim nMod_x As Double
        '---------------------------------------------------------------------------------------
        Dim xwidth As Double
        Dim Bz木方截面抵抗矩 As Double
        Dim n木方截面惯性矩 As Double
        Dim Ns As Double
        Dim Sumq2 As Double
        Dim Sumq3 As Double

        Dim F1UF2 As Double '混凝土侧压力和上倾倒混凝土时产生的荷载

        Dim Max_f2 As Double
        Dim Min_f2 As Double

        Dim Max_xf2 As Double '柱箍截面抵抗矩

        Dim Max_E1 As Double
        Dim Max_pfxy As Double
        Dim Max_I As Double
        '-------------------------------------------------------------------------------------------
        ggama0模板结构重要性 = 0.9 '系数
        gSELFRFL3 = 0.9 '混凝土侧压力的分项系数
        ' The 0.9 values set just above are replaced here by what Data returns. Val yields 0 for
        ' text that does not start with a number.
        ggama0模板结构重要性 = Val(Data.getdata(Data.FindValue("柱模板模板结构重要性系数", "")))
        gSELFRFL3 = Val(Data.getdata(Data.FindValue("柱模板模板永久荷载分项系数", "")))
        gSELFRFL4 = Val(Data.getdata(Data.FindValue("柱模板模板可变荷载分项系数", "")))
        Max_pfxy = gSELFRFL4

        ' Geometry is read in millimetres. The F1 and F2 read below are the pressures every check
        ' uses, not the formula results computed later.
        B柱截面宽度 = Val(Data.getdata(Data.FindValue("柱模板柱截面宽度", "")))
        H柱截面高度 = Val(Data.getdata(Data.FindValue("柱模板柱截面高度", "")))
        b木方截面宽度 = Val(Data.getdata(Data.FindValue("柱模板模板木方截面宽度", "")))
        h木方截面宽度 = Val(Data.getdata(Data.FindValue("柱模板模板木方截面高度", "")))
        a木方间距 = Val(Data.getdata(Data.FindValue("柱模板模板木方距离", "")))
        F1新浇混凝土侧压力 = Val(Data.getdata(Data.FindValue("柱模板新浇混凝土", "")))
        F2倾倒混凝土时产生的载荷 = Val(Data.getdata(Data.FindValue("柱模板倾倒混凝土", "")))

        ' Only the plywood thickness key is tested; when it exists, the other six material keys
        ' are read as well. The defaults are 15 mm plywood with shear 1.4, bending 17 and E 9000
        ' N/mm², and timber with shear 1.7, bending 17 and E 9000.
        If Data.FindValue("材料选择面板的厚度", "") <> -1 Then
            t板侧模截面厚度 = c2dbl(Data.getdata(Data.FindValue("材料选择面板的厚度", "")))
            t板侧模抗剪 = c2dbl(Data.getdata(Data.FindValue("材料选择面板剪切强度设计值", "")))
            r板侧模抗弯 = c2dbl(Data.getdata(Data.FindValue("材料选择面板抗弯强度设计值", "")))
            i板侧模弹性模量 = c2dbl(Data.getdata(Data.FindValue("材料选择面板的弹性模量", "")))
            u木方抗剪 = c2dbl(Data.getdata(Data.FindValue("材料选择木方抗剪强度设计值", "")))
            r木方抗弯 = c2dbl(Data.getdata(Data.FindValue("材料选择木方抗弯强度设计值", "")))
            j木方弹性模量 = c2dbl(Data.getdata(Data.FindValue("材料选择木方的弹性模量", "")))

        Else
            '默认材料
            t板侧模截面厚度 = 15
            t板侧模抗剪 = 1.4
            r板侧模抗弯 = 17
            i板侧模弹性模量 = 9000
            u木方抗剪 = 1.7
            r木方抗弯 = 17
            j木方弹性模量 = 9000
        End If

        '----------------------------------------------------------------------------
        If B柱截面宽度 > H柱截面高度 Then
            L板面板截面长度 = B柱截面宽度
        Else
            L板面板截面长度 = H柱截面高度
        End If
        '------------------------------------------------------------------------------
        nMod_x = a木方间距
        xwidth = a木方间距
        '---------------------------------------------------------------------------------------
        If Data.FindValue("混凝土的重力密度", "") <> -1 Then '查找默认数据库 
            GammaC混凝土重力密度 = Val(Data.getdata(Data.FindValue("混凝土的重力密度", "")))
            vc混凝土的初凝时间 = Val(Data.getdata(Data.FindValue("混凝土的初凝时间", "")))
            Tr混凝土的入模温度 = Val(Data.getdata(Data.FindValue("混凝土的入模温度", "")))
            V浇筑速度 = Val(Data.getdata(Data.FindValue("混凝土的浇筑速度", "")))
            GammaCj近似SELFRFL1 = 1 '近似 取为1
            div1 = Val(Data.getdata(Data.FindValue("混凝土坍落度影响修正系数", "")))
        Else

            '默认
            GammaC混凝土重力密度 = 24
            vc混凝土的初凝时间 = 0
            Tr混凝土的入模温度 = 20
            V浇筑速度 = 2.5
            GammaCj近似SELFRFL1 = 1
            div1 = 0.85
        End If


        '----------------------------------------------------------------------------
        If vc混凝土的初凝时间 = 0 Then vc混凝土的初凝时间 = 200 / (Tr混凝土的入模温度 + 15)
        ' With the defaults this is 0.22×24×5.714×1×0.85×√2.5 ≈ 40.55 kN/m². Formula 2 multiplies
        ' the density by the height H from the pressure point to the top of the fresh concrete.
        F1公式1 = 0.22 * GammaC混凝土重力密度 * vc混凝土的初凝时间 * GammaCj近似SELFRFL1 * div1 * V浇筑速度 ^ 0.5 '单位是kN/m2
        ' A zero initial-set time means no data, and the line above then replaces it with
        ' 200/(T+15); T=20 °C gives 5.714 h. Both formula results are only printed, and nothing
        ' below compares them or puts them in place of the entered F1.
        F1公式2 = GammaC混凝土重力密度 * Val(Data.getdata(Data.FindValue("柱模板砼侧压力计算位置至新浇砼顶面总高", "")))

        ' Every write call appends at the current position of MyRechTxt1, so the order of the
        ' calls is the order of the report text.
        WriteT1("柱模板设计计算书", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The size 12 and blue colour apply to text inserted after this point until another Sel
        ' setting changes them.
        With frmTestMyControl.MyRechTxt1
            Call WriteSpace(3, False)
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call InsertLineStringEx("依据规范：《建筑施工模板安全技术规范》JGJ162-2008", False)

        WriteT2("一、中小断面柱模板基本参数", False)
        Call InsertLineStringEx("柱断面长度B=" & B柱截面宽度 & "mm；", False)
        Call InsertLineStringEx("柱断面宽度H=" & H柱截面高度 & "mm；", False)
        Call InsertLineStringEx("木方截面宽度=" & b木方截面宽度 & "mm；", False)
        Call InsertLineStringEx("木方截面高度=" & h木方截面宽度 & "mm；", False)
        Call InsertLineStringEx("木方间距l=" & a木方间距 & "mm,", False)
        Call InsertLineStringEx("胶合板截面高度=" & t板侧模截面厚度 & "mm。", False)
        Call InsertLineStringEx("取柱断面长度和柱断面宽度中的较大者进行计算。", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "15.0.4.BMP", 100, 100, True, False)


        WriteT2("二、荷载标准值计算:", False)
        Call InsertLineStringEx("强度验算要考虑新浇混凝土侧压力与倾倒混凝土时产生的荷载；", False)
        Call InsertLineStringEx("挠度验算只考虑新浇混凝土侧压力。", False)
        Call InsertLineStringEx("新浇混凝土侧压力计算通常取下面公式1和公式2计算结果的较小值，", False)
        Call InsertLineStringEx("但如果浇筑速度大于10m/h或混凝土坍落度大于180mm时按公式2计算：", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "WLOAD.BMP", 100, 100, True, False)
        ' In the *_U_D strings, text between # marks is written raised and text between & marks
        ' lowered, as in m#3# and γ&c&.
        Call WriteZW_U_D("式中    γ&c&──为混凝土重力密度，取" & GammaC混凝土重力密度 & "(kN/m#3#)；", True, False)
        Call WriteZW_U_D("        t&0&──新浇混凝土的初凝时间，为0时(表示无资料)取200/(T+15),取" & Format(vc混凝土的初凝时间, "###0.00") & "h；　", True, False)
        Call InsertLineStringEx("         T──混凝土的入模温度,取" & Tr混凝土的入模温度 & "(℃)；", False)
        Call InsertLineStringEx("         V──混凝土的浇筑速度，取" & V浇筑速度 & "m/h；", False)
        Call WriteZW_U_D("         β──混凝土坍落度影响修正系数，取" & div1 & "。", True, False)
        Call WriteZWL_U_D("根据公式计算的新浇混凝土侧压力标准值F&1&为", True, False)
        Call WriteZWL_U_D("依据公式1可得  F&1&=" & Format(F1公式1, "###0.00") & "kN/m#2#,", True, False)
        Call WriteZWL_U_D("依据公式2可得  F&1&=" & Format(F1公式2, "###0.00") & "kN/m#2#.", True, False)

        ' These entered F1 and F2 values drive every check that follows.
        Call WriteZW_U_D("实际计算中采用的新浇混凝土压力标准值 F&1&=" & F1新浇混凝土侧压力 & "kN/m#2#。", True, False)
        Call WriteZW_U_D("倾倒混凝土时产生的荷载标准值 F&2&=" & F2倾倒混凝土时产生的载荷 & "kN/m#2#。", True, False)
        '---------------------------------------------------------------------------


        WriteT2("三、柱箍间距验算", False)
        Call InsertLineStringEx("依据规范《建筑施工模板安全技术规程》(JGJ162-2008)，柱模为木面板时的柱箍间距必须同时满足下面两式:", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "15.0.7.BMP", 100, 100, True, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "15.0.9.BMP", 100, 100, True, False)
        Call WriteS_U_D("式中 E──柱木面板的弹性模量(kN/mm#2#)；", True, False)
        Call WriteS_U_D("     I──柱木面板的弹惯性矩(mm#4#)；", True, False)
        Call WriteS_U_D("     F──新浇混凝土侧压力设计值；", True, False)
        Call WriteS_U_D("     F&s&──新浇混凝土作用于模板上的侧压力、振捣混凝土倾倒混凝土时作用于模板上的侧压力设计值；", True, False)
        Call InsertLineStringEx("     b──柱木面板一块的宽度(mm)；", False)
        Call WriteS_U_D("     W──木面板的抵抗矩；", True, False)
        Call WriteS_U_D("     f&m&──木材抗弯强度设计值。", True, False)
        Call InsertLineStringEx("计算过程如下：", False)
        ' n木方截面惯性矩 receives the panel section modulus W=L·t²/6, and Bz木方截面抵抗矩 below receives the
        ' moment of inertia I=L·t³/12, despite their names. With L=600 and t=15 they are 22500 mm³
        ' and 168750 mm⁴.
        n木方截面惯性矩 = L板面板截面长度 * (t板侧模截面厚度 ^ 2) / 6
        InsertStringEx("胶合板截面抵抗矩 W=", False)
        Call WriteS_U_D("bh#2#/6=" & L板面板截面长度 & "×(" & t板侧模截面厚度 & ")#2#/6=" & Format(n木方截面惯性矩, "0.00") & "mm#3#", True, False)
        Bz木方截面抵抗矩 = L板面板截面长度 * (t板侧模截面厚度 ^ 3) / 12
        InsertStringEx("胶合板截面惯性矩 I=", False)
        Call WriteS_U_D("bh#3#/12=" & L板面板截面长度 & "×(" & t板侧模截面厚度 & ")#3#/12=" & Format(Bz木方截面抵抗矩, "0.00") & "mm#4#", True, False)
        ' Dividing by 1000 turns kN/m² into N/mm². With factors 1.2 and 1.4, F1=40 and F2=2, Fs is
        ' 0.95×50.8/1000 = 0.04826 N/mm².
        F1UF2 = 0.95 * (gSELFRFL3 * F1新浇混凝土侧压力 + gSELFRFL4 * F2倾倒混凝土时产生的载荷) / 1000
        Call WriteS_U_D("F&s&=0.95×(" & gSELFRFL3 & "×" & F1新浇混凝土侧压力 & "+" & gSELFRFL4 & "×" & F2倾倒混凝土时产生的载荷 & ")/1000=" & Format(F1UF2, "0.0000") & "N/mm#2#", True, False)
        '第一式
        Max_f2 = 0.783 * (i板侧模弹性模量 * Bz木方截面抵抗矩 / (gSELFRFL3 * F1新浇混凝土侧压力 / 1000 * L板面板截面长度)) ^ (1 / 3)
        ' Max_f2, computed just above, is the stiffness limit, and it uses the factored F1 alone.
        ' With E=9000, I=168750, F=0.048 and L=600 the bracket is 52734375, whose cube root is
        ' 375, giving a limit of 293.6 mm. An F1 of 0 gives an infinite Double rather than an
        ' error.
        Call WriteS_U_D("第一式：0.783×[" & i板侧模弹性模量 & "×" & Format(Bz木方截面抵抗矩, "0.00") & "/(" & (gSELFRFL3 * F1新浇混凝土侧压力) & "/1000×" & Format(L板面板截面长度, "0.00") & ")]#1/3#=" & Format(Max_f2, "0.00") & "mm", True, False)
        '第二式
        Min_f2 = (8 * n木方截面惯性矩 * r板侧模抗弯 / (F1UF2 * L板面板截面长度)) ^ (1 / 2)
        ' Min_f2 is the strength limit √(8·W·fm/(Fs·L)). With W=22500, fm=17 and the Fs above it
        ' comes to about 325.1 mm.
        Call WriteS_U_D("第二式：[8×" & n木方截面惯性矩 & "×" & r板侧模抗弯 & "/(" & Format(F1UF2, "0.0000") & "×" & L板面板截面长度 & ")]#1/2#=" & Format(Min_f2, "0.00") & "mm", True, False)
        ' The spacing passes only if it does not exceed the smaller limit. Here that limit is
        ' 293.6 mm, so a spacing of 300 mm fails and clears gblnOpt.
        If a木方间距 > Min(Max_f2, Min_f2) Then
            Call WriteW("由于柱箍间距实际取" & a木方间距 & "mm大于上面两式计算的最小间距" & Format(Min(Max_f2, Min_f2), "0.00") & "mm,所以不满足要求!", False, True, True)
            gblnOpt = False
        Else
            Call WriteW("由于柱箍间距实际取" & a木方间距 & "mm不大于上面两式计算的最小间距" & Format(Min(Max_f2, Min_f2), "0.00") & "mm,所以满足要求!", True, True, False)
        End If
        '--------------------------------------------------------------------
        WriteT2("四、柱箍强度验算", False)
        Call InsertLineStringEx("依据规范《建筑施工模板安全技术规程》(JGJ162-2008)，柱箍强度应按拉弯杆件采用下式验算：", False)
        Call WriteZWL_U_D("    γ&0&N/A&n&+γ&0&M&x&/W&nx& ≤ f&m&", True, False)
        Call WriteS_U_D("式中 N──柱箍轴向拉力设计值；", True, False)
        Call WriteS_U_D("     q──沿柱箍方向垂直线荷载设计值；", True, False)
        ' Bz木方截面抵抗矩 is reused as the hoop's net area An=b·h, for example 50×100 = 5000 mm².
        Bz木方截面抵抗矩 = b木方截面宽度 * h木方截面宽度
        Call WriteS_U_D("     A&n&──柱箍净截面面积；A&n&=" & b木方截面宽度 & "×" & h木方截面宽度 & "=" & Bz木方截面抵抗矩 & "mm#2#", True, False)
        Call WriteS_U_D("     M&x&──柱箍承受的弯矩设计值；", True, False)
        Call WriteS_U_D("     W&nx&──柱箍截面抵抗矩；", True, False)
        Call InsertLineStringEx("计算过程如下：", False)
        ' q in N/mm is Fs times the spacing. The axial force N uses the shorter side and the
        ' moment uses the longer side: q=0.04826×300=14.478, N=14.478×400/2=2895.6 N, and
        ' Mx=14.478×600²/8=651510 N·mm.
        Ns = F1UF2 * a木方间距
        Call WriteS_U_D("q=F&s&×l=" & Format(F1UF2, "0.0000") & "×" & a木方间距 & "=" & Format(Ns, "0.000") & "N/mm", True, False)
        Sumq2 = Ns * Min(B柱截面宽度, H柱截面高度) / 2
        Call WriteS_U_D("N=" & Format(Ns, "0.000") & "×" & Min(B柱截面宽度, H柱截面高度) & "/2=" & Format(Sumq2, "0.00") & "N", True, False)
        Sumq3 = Ns * Max(B柱截面宽度, H柱截面高度) * Max(B柱截面宽度, H柱截面高度) / 8
        Call WriteS_U_D("M&x&=" & Format(Ns, "0.000") & "×" & Max(B柱截面宽度, H柱截面高度) & "#2#/8=" & Format(Sumq3, "0.00") & "N", True, False)
        Max_xf2 = b木方截面宽度 * (h木方截面宽度) ^ 2 / 6
        ' Min_f2 is reused for the combined tension and bending stress. With Wnx=50×100²/6=83333.3
        ' and γ0=0.9 it is 0.9×(0.579+7.818)≈7.56 N/mm², compared with r木方抗弯.
        Min_f2 = ggama0模板结构重要性 * (Sumq2 / Bz木方截面抵抗矩 + Sumq3 / Max_xf2)
        Call WriteS_U_D("γ&0&(N/A&n&+M&x&/W&nx&) = " & Format(ggama0模板结构重要性, "0.0") & "×(" & Format(Sumq2, "0.00") & "/" & Bz木方截面抵抗矩 & "+" & Format(Sumq3, "0.00") & "/" & Format(Max_xf2, "0.00") & ")=" & Format(Min_f2, "0.00"), False, False)
        If Min_f2 > r木方抗弯 Then
            frmTestMyControl.MyRechTxt1.InsertString(" > fm=" & r木方抗弯 & "N/mm", False)
            WriteUpNote("2", False)
            Call WriteW("  柱箍强度不满足要求!", False, True, True)
            gblnOpt = False

        Else
            frmTestMyControl.MyRechTxt1.InsertString(" ≤ fm=" & r木方抗弯 & "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            Call WriteW("  柱箍强度满足要求!", True, True, False)
        End If
        '------------------------------------------------------------------------------------------
        WriteT2("五、胶合板侧模验算", False)
        Call InsertLineStringEx("胶合板面板(取长边)，按三跨连续梁，跨度即为木方间距,计算如下:", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "15.0.1.BMP", 100, 100, True, False)
        Call InsertLineStringEx("胶合板计算简图", False)
        WriteT3("(1) 侧模抗弯强度验算:", False)
        InsertStringEx("M=0.1ql", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("其中 q──强度设计荷载(kN/m):", False)
        Dim q1 As Double
        Dim Msq2 As Double
        Dim w胶合板计算抗剪强度 As Double
        ' Format returns text, and the assignment converts it back to a number. q1 therefore holds
        ' the value rounded to three decimals, the same figure the report prints: 50.8×600/1000 =
        ' 30.48 kN/m.
        q1 = Format((gSELFRFL3 * F1新浇混凝土侧压力 + gSELFRFL4 * F2倾倒混凝土时产生的载荷) * L板面板截面长度 / 1000, "0.000")
        Call InsertLineStringEx("          q=(" & gSELFRFL3 & "×" & Format(F1新浇混凝土侧压力, "0.00") & "+" & gSELFRFL4 & "×" & Format(F2倾倒混凝土时产生的载荷, "0.00") & ")×" & Format(L板面板截面长度, "0.00") & "/1000=" & Format(q1, "0.000") & "kN/m", False)
        Call InsertLineStringEx("     l──木方间距,取l=" & a木方间距 & "mm；", False)
        ' The three-span coefficient 0.1 is applied with l in metres: 0.1×30.48×0.3² ≈ 0.274 kN·m.
        Msq2 = 0.1 * q1 * (a木方间距 / 1000) ^ 2
        InsertStringEx("经计算得 M=0.1×" & Format(q1, "0.000") & "×(" & Format(a木方间距, "0.00") & "/1000)", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("=" & Format(Msq2, "0.000") & "kN.m", False)
        Bz木方截面抵抗矩 = L板面板截面长度 * (t板侧模截面厚度 ^ 2) / 6
        InsertStringEx("胶合板截面抵抗矩 W=b×h", False)
        Call WriteUpNote("2", False)
        InsertStringEx("/6=" & L板面板截面长度 & "×(" & t板侧模截面厚度 & ")", False)
        Call WriteUpNote("2", False)
        Call InsertStringEx("/6=" & Format(Bz木方截面抵抗矩, "0.00") & "mm", False)
        Call WriteUpNote("3", False)
        Call InsertLineStringEx("", False)
        ' ×10^6 turns kN·m into N·mm so it can be divided by W in mm³: 0.9×274320/22500 ≈ 10.97
        ' N/mm². This variable holds the bending stress, not a shear value.
        w胶合板计算抗剪强度 = (ggama0模板结构重要性 * Msq2 * 10 ^ 6) / Bz木方截面抵抗矩

        Call PowerBmp.InsertLaDing(strDataPath, 6, False)
        Call WriteZWL_U_D(" = γ&0&M/W=" & Format(ggama0模板结构重要性, "0.0") & "×" & Format(Msq2, "0.000") & "×10#6# /" & Format(Bz木方截面抵抗矩, "0.000") & "=" & Format(w胶合板计算抗剪强度, "0.000") & "N/mm#2#", True, False)
        ' A stress equal to its limit passes. A failing check writes its verdict and clears
        ' gblnOpt, but the remaining sections are still written.
        If w胶合板计算抗剪强度 <= r板侧模抗弯 Then
            Call WriteW("胶合板的抗弯计算强度不大于" & r板侧模抗弯 & "N/mm#2#,所以满足要求!", True, True, False)
        Else
            Call WriteW("胶合板的抗弯计算强度大于" & r板侧模抗弯 & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        End If

        Call InsertLineStringEx("", False)
        WriteT3("(2) 侧模抗剪强度验算:", False)
        InsertStringEx("τ=3V/2bh", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("其中 V为剪力:", False)
        ' q1 is recomputed from the same expression, so it keeps the value used in the bending
        ' check.
        q1 = Format((gSELFRFL3 * F1新浇混凝土侧压力 + gSELFRFL4 * F2倾倒混凝土时产生的载荷) * L板面板截面长度 / 1000, "0.000")
        Dim Br As Double
        Dim w木方抗剪强度 As Double
        ' V=0.6·q·l with l in metres gives kN: 0.6×30.48×0.3 ≈ 5.486 kN.
        Br = 0.6 * q1 * a木方间距 / 1000
        InsertStringEx("v = 0.6×q×l=0.6×", False)
        InsertStringEx("(" & gSELFRFL3 & "×" & F1新浇混凝土侧压力 & "+" & gSELFRFL4 & "×" & F2倾倒混凝土时产生的载荷 & ")×" & L板面板截面长度 & "×" & nMod_x & "/10", False)
        Call WriteUpNote("6", False)
        Call InsertLineStringEx("=" & Format(Br, "0.000") & "kN", False)
        ' ×1000 turns kN into N, and the shear is spread over the whole panel section L·t:
        ' 3×5486.4/(2×600×15) ≈ 0.914 N/mm², checked against t板侧模抗剪.
        w木方抗剪强度 = 3 * Br * (1000) / (2 * (L板面板截面长度 * t板侧模截面厚度))

        InsertStringEx("经计算得 ", False)
        InsertStringEx("τ=3×" & Format(Br, "0.000") & "×10", False)
        Call WriteUpNote("3", False)
        InsertStringEx("/(2×" & Format(L板面板截面长度, "0.000") & "×" & Format(t板侧模截面厚度, "0.000") & ")=" & Format(w木方抗剪强度, "0.000") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)
        If w木方抗剪强度 <= t板侧模抗剪 Then
            Call WriteW("胶合板的计算抗剪强度不大于" & t板侧模抗剪 & "N/mm#2#,所以满足要求!", True, True, False)
        Else
            Call WriteW("胶合板的计算抗剪强度大于" & t板侧模抗剪 & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        End If

        Call InsertLineStringEx("", False)
        WriteT3("(3) 侧模挠度验算:", False)
        InsertStringEx("W=0.677q", False)
        InsertStringEx("a", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("/(100EI)", False)
        ' From here on, B柱截面宽度 holds the longer side L instead of the entered width. The plywood
        ' deflection load and every timber check in section six rely on that.
        B柱截面宽度 = L板面板截面长度
        Call InsertLineStringEx("其中 q──强度设计荷载(kN/m):", False)
        Dim xw胶合板计算抗剪强度 As Double
        Dim XE As Double
        ' The deflection load uses F1 alone, without partial factors: 40×600/1000 = 24 kN/m, which
        ' is numerically 24 N/mm.
        q1 = F1新浇混凝土侧压力 * B柱截面宽度 / 1000
        Call InsertLineStringEx("          q=" & F1新浇混凝土侧压力 & "×" & B柱截面宽度 & "/1000=" & Format(q1, "0.000") & "kN/m", False)
        Max_I = Format(L板面板截面长度 * t板侧模截面厚度 ^ 3 / 12, "0.000")
        InsertStringEx("     侧模截面的转动惯量 I=b×h", False)
        Call WriteUpNote("3", False)
        InsertStringEx("/12=" & Format(L板面板截面长度, "0.000") & "×" & Format(t板侧模截面厚度, "0.000"), False)
        Call WriteUpNote("3", False)
        InsertStringEx("/12=" & Format(Max_I, "0.000") & "mm", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("；", False)
        Call InsertLineStringEx("     a──木方间距,取a=" & a木方间距 & "mm；", False)
        Call InsertStringEx("     E──弹性模量,取E=" & i板侧模弹性模量 & "N/mm", False)
        XE = i板侧模弹性模量
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("；", False)
        ' Everything here is in N and mm: 0.677×24×300⁴/(100×9000×168750) ≈ 0.867 mm, against a
        ' limit of 300/250 = 1.2 mm.
        xw胶合板计算抗剪强度 = 0.677 * q1 * a木方间距 ^ 4 / (100 * XE * Max_I)
        InsertStringEx("经计算得 W=0.677×" & Format(q1, "0.000") & "×" & Format(a木方间距, "0.000"), False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("/(100×" & Format(XE, "0.00") & "×" & Format(Max_I, "0.00") & ")=" & Format(xw胶合板计算抗剪强度, "0.00") & "mm", False)

        Call InsertLineStringEx("最大允许挠度 [W]=l/250=" & a木方间距 & "/250=" & Format(a木方间距 / 250, "0.00") & "mm", False)


        If xw胶合板计算抗剪强度 <= (a木方间距 / 250) Then
            Call WriteW("胶合板的计算挠度不大于允许挠度[W],所以满足要求!", True, True, False)
        Else
            Call WriteW("胶合板的计算挠度大于[W],所以不满足要求!", False, True, True)
            gblnOpt = False
        End If


        '--------------------------------------------------------------------------------
        WriteT2("六、木方验算", False)
        Call InsertLineStringEx("木方按简支梁计算，跨度近似取柱子边长a,支座反力即为螺栓(钢筋)对拉拉力,计算如下:", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "15.0.2.BMP", 100, 100, True, False)
        Call InsertLineStringEx("木方计算简图", False)
        '---------------------------------------------
        WriteT3("(1) 木方抗弯强度验算:", False)

        InsertStringEx("M=qB", False)
        Call WriteUpNote("2", False)

        Call InsertLineStringEx("/8", False)
        Call InsertLineStringEx("其中 q──强度设计荷载(kN/m):", False)

        ' A batten carries a strip one spacing wide, so q uses a木方间距 instead of L: 50.8×300/1000 =
        ' 15.24 kN/m.
        q1 = Format((gSELFRFL3 * F1新浇混凝土侧压力 + gSELFRFL4 * F2倾倒混凝土时产生的载荷) * a木方间距 / 1000, "0.000")
        Call InsertLineStringEx("          q=(" & gSELFRFL3 & "×" & Format(F1新浇混凝土侧压力, "0.000") & "+" & gSELFRFL4 & "×" & Format(F2倾倒混凝土时产生的载荷, "0.000") & ")×" & a木方间距 & "/1000=" & Format(q1, "0.000") & "kN/m", False)
        Call InsertLineStringEx("     B──截面长边,取B=" & B柱截面宽度 & "mm；", False)
        ' The batten is simply supported over B, which is now the longer side: 15.24×0.6²/8 ≈
        ' 0.686 kN·m, rounded to three decimals like q1.
        Msq2 = Format(q1 * (B柱截面宽度 / 1000) ^ 2 / 8, "0.000")
        InsertStringEx("经计算得 M=" & Format(q1, "0.000") & "×(" & B柱截面宽度 & "/1000)", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("/8=" & Format(Msq2, "0.000") & "kN.m；", False)
        ' n木方截面惯性矩 is reused here as the batten section modulus b·h²/6, which is 83333.333 mm³ for
        ' 50×100.
        n木方截面惯性矩 = Format(b木方截面宽度 * h木方截面宽度 ^ 2 / 6, "0.000")
        InsertStringEx("木方截面抵抗矩 W=b×h", False)
        Call WriteUpNote("2", False)
        InsertStringEx("/6=" & b木方截面宽度 & "×" & h木方截面宽度 & "", False)
        Call WriteUpNote("2", False)
        InsertStringEx("/6=" & Format(n木方截面惯性矩, "0.000") & "mm", False)
        Call WriteUpNote("3", False)
        Call InsertLineStringEx("；", False)

        ' Using the rounded M: 0.9×686000/83333.333 ≈ 7.41 N/mm², checked against r木方抗弯.
        w胶合板计算抗剪强度 = (ggama0模板结构重要性 * Msq2 * 10 ^ 6) / n木方截面惯性矩
        Call WriteZWL_U_D("σ = γ&0&M/W=" & Format(ggama0模板结构重要性, "0.00") & "×" & Format(Msq2, "0.000") & "×10#6#/" & Format(n木方截面惯性矩, "0.00") & "=" & Format(w胶合板计算抗剪强度, "0.000") & "N/mm#2#；", True, False)
        If w胶合板计算抗剪强度 <= r木方抗弯 Then
            Call WriteW("木方的抗弯计算强度不大于" & r木方抗弯 & "N/mm#2#,所以满足要求!", True, True, False)
        Else
            Call WriteW("木方的抗弯计算强度大于" & r木方抗弯 & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        End If
        '------------------------------------------------------------------------------------------
        Call InsertLineStringEx("", False)
        WriteT3("(2) 木方抗剪强度验算:", False)
        InsertStringEx("τ=3V/2bh", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("其中 V为剪力:", False)

        Dim w木方抗剪2 As Double
        q1 = Format((gSELFRFL3 * F1新浇混凝土侧压力 + gSELFRFL4 * F2倾倒混凝土时产生的载荷) * a木方间距 / 1000, "0.000")
        ' The end reaction of a simple span is 0.5·q·B: 0.5×15.24×0.6 = 4.572 kN.
        Br = Format(0.5 * q1 * B柱截面宽度 / 1000, "0.000")
        InsertStringEx("v = 0.5×q×B=0.5×", False)
        InsertStringEx("(" & gSELFRFL3 & "×" & Format(F1新浇混凝土侧压力, "0.000") & "+" & gSELFRFL4 & "×" & Format(F2倾倒混凝土时产生的载荷, "0.000") & ")×" & a木方间距 & "×" & B柱截面宽度 & "/10", False)
        Call WriteUpNote("6", False)
        Call InsertLineStringEx("=" & Format(Br, "0.000") & "kN", False)
        ' The shear is spread over the batten area b·h: 3×4572/(2×5000) ≈ 1.372 N/mm², compared
        ' with u木方抗剪.
        w木方抗剪2 = Format(3 * Br * (1000) / (2 * (b木方截面宽度 * h木方截面宽度)), "0.000")

        InsertStringEx("经计算得 ", False)
        InsertStringEx(" τ=3×" & Format(Br, "0.000") & "×10", False)
        Call WriteUpNote("3", False)
        InsertStringEx("/(2×" & Format(b木方截面宽度, "0.000") & "×" & Format(h木方截面宽度, "0.000") & ")=" & Format(w木方抗剪2, "0.000") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)

        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0) '绿色字
        If w木方抗剪2 <= u木方抗剪 Then
            Call WriteW("木方的抗剪计算强度不大于" & u木方抗剪 & "N/mm#2#,所以满足要求!", True, True, False)
        Else
            Call WriteW("木方的抗剪计算强度大于" & u木方抗剪 & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        End If
        '--------------------------------------------------------------------------------

        WriteT3("(3) 木方挠度验算:", False)

        InsertStringEx("W=5q", False)
        InsertStringEx("B", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("/(384EI)", False)
        Call InsertLineStringEx("其中 q──设计荷载(kN/m):", False)

        ' The deflection load again uses F1 alone: 40×300/1000 = 12 kN/m.
        q1 = F1新浇混凝土侧压力 * a木方间距 / 1000
        Call InsertLineStringEx("          q=" & F1新浇混凝土侧压力 & "×" & a木方间距 & "/1000=" & Format(q1, "0.000") & "kN.m", False)
        ' n木方截面惯性矩 now takes the batten moment of inertia b·h³/12, which is 4166666.667 mm⁴ for
        ' 50×100.
        n木方截面惯性矩 = Format(b木方截面宽度 * h木方截面宽度 ^ 3 / 12, "0.000")
        InsertStringEx("     I=b×h", False)
        Call WriteUpNote("3", False)
        InsertStringEx("/12=" & b木方截面宽度 & "×" & h木方截面宽度, False)
        Call WriteUpNote("3", False)
        InsertStringEx("/12=" & Format(n木方截面惯性矩, "0.000") & "mm", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("     B──柱截面长边的长度,取B=" & B柱截面宽度 & "mm；", False)
        Call InsertStringEx("     E──弹性模量,取E=" & j木方弹性模量 & "N/mm", False)
        XE = j木方弹性模量
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("；", False)
        ' The simply supported deflection in mm is 5×12×600⁴/(384×9000×4166666.667) ≈ 0.54 mm,
        ' against a limit of 600/250 = 2.4 mm.
        Max_E1 = 5 * q1 * B柱截面宽度 ^ 4 / (384 * XE * n木方截面惯性矩)
        InsertStringEx("经计算得 W=5×" & Format(q1, "0.000") & "×" & B柱截面宽度 & "", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("/(384×" & Format(XE, "0.00") & "×" & Format(n木方截面惯性矩, "0.00") & ")=" & Format(Max_E1, "0.000") & "mm", False)

        Call InsertLineStringEx("允许挠度 [W]=B/250=" & B柱截面宽度 & "/250=" & Format(B柱截面宽度 / 250, "0.000") & "mm", False)
        Call InsertLineStringEx("", False)
        If Max_E1 <= B柱截面宽度 / 250 Then
            Call WriteW("木方的计算挠度不大于允许挠度[W],所以满足要求!", True, True, False)
        Else
            Call WriteW("木方的计算挠度大于允许挠度[W],所以不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub

End Class
