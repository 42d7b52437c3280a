' Builds the calculation book for a construction-hoist foundation. WriteBook is the entry point:
' it records the image directory, resets the shared pass flag gblnOpt and, for the hoist form,
' calls WriteLiftJSJ. WriteLiftJSJ reads every input from Data by key and computes all quantities
' first. It then writes the report, branching on the placement input between a foundation on
' ground and a foundation on a basement roof slab, with an optional beam under the slab. Each
' failed check clears gblnOpt, and WriteBook adds the overall pass line only if no check cleared
' it.
Imports System.Math
Public Class Jsj_Lift
    Inherits ClsBK

    Const PI As Double = 3.141595

    ''' <summary>
    ''' One InsertBmp instance is reused for every picture in the report. Each Pow_InsertBmpFile
    ''' call receives a full path built from strBmpPath plus a file name.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' Image directory captured by WriteBook. File names are appended by plain concatenation with
    ''' no separator inserted, so the value passed in has to end with a path separator for the
    ''' pictures to be found.
    ''' </summary>
    Dim strBmpPath As String

#Region "计算书"

    '----施工电梯基础计算书----
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        ' Stored before any writing starts, because every picture path in WriteLiftJSJ is built
        ' from this field.
        strBmpPath = strCFG_Path
        ' Resets the shared pass flag. Checks in WriteLiftJSJ only ever set it to False, so a
        ' False left over from an earlier book would otherwise suppress the closing pass line.
        gblnOpt = True
        ' clsForm is typed Object, so Name is resolved late at run time. Upper-casing makes the
        ' match case-insensitive, and a form with any other name writes nothing at all.
        Select Case UCase(clsForm.Name)
            '施工电梯计算书
            Case "FRMLIFT"
                ' WriteLiftJSJ can return early from its test-account check. In that case gblnOpt
                ' reflects only the checks that were written before the return.
                WriteLiftJSJ(strWork_Path)
                ' Printed only when every check that actually ran left gblnOpt True.
                If gblnOpt = True Then
                    WriteW("施工电梯计算满足要求！", True, True, True)
                End If
        End Select
    End Sub


    '施工电梯计算书
    Private Sub WriteLiftJSJ(ByVal strWork As String)

        ' Model text, read as-is and only printed. Numeric inputs below go through Val, which
        ' yields 0 for text that does not start with a number; inputs read with CInt throw on
        ' non-numeric text instead.
        Dim strElectricy As String
        ' Read with CInt, so this input must hold an integer string. The report prints the
        ' companion text strfoundations rather than this index.
        Dim intfoundation As Integer
        Dim strfoundations As String
        Dim singleheighttall As Single
        ' Standard section length in metres. It must be nonzero: with 0 the section-count quotient
        ' is infinite, and the CInt conversion of it throws.
        Dim singlehight As Single
        Dim singlewide As Single
        Dim weightmine1 As Single
        Dim weightmine2 As Single
        Dim weightmine As Single
        Dim weightfunkoff1 As Single
        Dim intnumber As Integer
        ' Mast section length. It sets the cantilever a1 of the ground base, (base length − this)
        ' / 2; for example, a 4 m base and a 0.9 m mast give 1.55 m.
        Dim foundation As Single
        ' Mast section width, used as a′ and b′ in the base bending moments M1 and M2.
        Dim singleweight As Single
        Dim Rlift As Single
        ' Dynamic factor. It multiplies only the cage, load, counterweight and other-weight group
        ' in the design weight, not the mast or base enclosure.
        Dim align As Single
        ' Safety factor. It scales the whole design load in both placements: the hoist alone on
        ' ground, or the hoist plus the foundation block on a slab.
        Dim load As Single
        Dim singlecoef As Single
        ' coef, Frost and locoef are the ground base length, width and height in metres. The
        ' effective depth is locoef − 0.035 throughout the reinforcement steps.
        Dim coef As Single
        Dim Frost As Single
        Dim locoef As Single
        ' Grade index passed to yTable.GetFc1. The companion text strmefoundations supplies the
        ' strength number used for α1.
        Dim intraise As Integer
        Dim strmefoundations As String
        Dim singlewides As Single
        ' Reduction factor. It multiplies the bearing capacity to give the allowed pressure hr.
        Dim singleheight1 As Single
        ' Slab length, held as Single despite the prefix. It is also the beam span, and it sets
        ' the beam's live-load width.
        Dim intpowerstrenth As Single
        Dim strfoundationss As String
        Dim singleslabwide As Single
        ' Slab thickness in metres. The effective depth is this value − 0.025 for all slab
        ' sections.
        Dim intadlongwide As Single
        Dim intslabraise As Integer
        ' Shorter slab span. Moments, the x-direction section width and the deflection limit all
        ' use it.
        Dim strratio As Single
        Dim fightweight As String
        ' Beam flag, 0 or 1. It selects the slab picture and whether the beam section is written;
        ' the beam values themselves are computed in every slab case.
        Dim foundationweight As Integer
        Dim roughweight As String
        Dim Yfeweight As Integer
        Dim towebar As Single
        Dim Bearfoundations As Single
        ' Fixed at 1, so the beam dead load always includes the foundation block height term.
        Dim LowRate As Integer
        ' leavewide, leavehight and coeklx are the foundation block on the slab. Its plan area
        ' spreads the total load into the slab pressure q, and its height enters the beam dead
        ' load.
        Dim leavewide As Single
        Dim leavehight As Single
        Dim coeklx As Single
        Dim coerkly As Single
        Dim coeblx As Single
        Dim coebly As Single
        Dim youngPower As Integer
        ' Count of standard sections, computed as Int(total height / section length) and
        ' truncated. For example, 100 m / 1.508 m = 66.31 gives 66.
        Dim strsteelstrenthss As Integer
        ' Mast weight, section weight × section count. For example, 1.0 kN × 66 = 66 kN.
        Dim singlelong As Single
        ' Standard self-weight Gk, the sum of all weights including the cage payload. It feeds the
        ' ground compression check and the beam point load 1.3 × Gk.
        Dim width As Single
        ' Design weight G. For example, a dynamic factor of 1.2 with a cage group of 50 kN,
        ' enclosure plus mast of 80 kN and a construction load of 10 kN gives 1.3×1.2×50 + 1.3×80
        ' + 1.5×10 = 197 kN.
        Dim heights1 As Single
        Dim heights2 As Single
        Dim M01 As Single
        Dim M02 As Single
        Dim coerxy As Single
        Dim coereyx1 As Single
        Dim coereyx2 As Single
        Dim coefexyjq As Single
        Dim lookfoucoef As Single
        Dim coeyieldRL As Single
        Dim coefcoefstrenthssy As Single
        Dim Rcoeyieldss As Single
        Dim Rcoefy As Single
        Dim Raslebarx1 As Single
        Dim Rasleby1 As Single
        Dim Raslebls As Single
        Dim As2 As Single
        Dim As1 As Single
        ' Total design load on the foundation. It is safety factor × G, with the factored block
        ' weight added inside the factor in the slab case. Both branches start from it.
        Dim asmb1 As Single
        ' Factored weight of the block on the slab. It is set only in the slab case, so the slab
        ' report line is the only place it is printed.
        Dim bxsm2 As Single
        ' Allowed ground pressure, the bearing capacity × the reduction factor.
        Dim hr As Single
        Dim hb As Single
        ' α1, shared by the foundation, slab and beam reinforcement formulas. Each branch sets it
        ' from its own concrete grade text.
        Dim lxn As Single
        Dim panlongwidth As Single
        Dim panllongb As Single
        Dim mbox As Single
        Dim mbooxmaxs As Single
        Dim mymaxs As Single
        Dim paloiinJM0xy As Single
        ' Bending moments M1 (long direction) and M2 (short direction) of the ground base, taken
        ' as absolute values in the later steps.
        Dim punichangd As Single
        Dim punicheight As Single
        Dim paneldensoffh As Single
        Dim M01s As Single
        ' Steel area of section 1-1 in mm². The expression ends with a net ×1000: the kN·m to N·mm
        ' factor 10^6, divided by 1000 because the effective depth is given in metres.
        Dim M02s As Single
        Dim bc As Single
        Dim bass As Single
        Dim Rasleb As Single
        ' Span ratio, shorter over longer, so it always lies in (0, 1] for positive spans.
        Dim miu As Single
        Dim Mx As Single
        Dim Mxmax As Single
        Dim MYmax As Single
        Dim Mys As Single
        Dim Mxs As Single
        Dim Mxmaxvalue As Single
        Dim Mymaxvalue As Single
        Dim valueYss As Single
        Dim valuecofkx1 As Single
        Dim valuecofky1 As Single
        Dim valuecofxe1 As Single
        Dim valuecofxe2 As Single
        Dim valuecofxe3 As Single
        Dim asx As Single
        Dim csy As Single
        Dim Cxe As Single
        Dim Cxh As Single
        Dim Rzma1 As Single
        Dim fcfoundation As Single
        Dim fcslab As Single
        Dim strsteelstrength As Single
        Dim coebarlx As Single
        ' Allowed deflection in mm, the shorter span in mm / 250. For example, a 4 m span gives 16
        ' mm.
        Dim allowchilama As Single


        '施工电梯型号
        strElectricy = Data.getdata(Data.FindValue("施工电梯型号", ""))

        '轿厢类型
        intfoundation = CInt(Data.getdata(Data.FindValue("轿厢类型", "")))

        '轿厢类型s
        strfoundations = Data.getdata(Data.FindValue("轿厢类型s", ""))

        '电梯总高度
        singleheighttall = Val(Data.getdata(Data.FindValue("电梯总高度", "")))

        '标准节长度
        singlehight = Val(Data.getdata(Data.FindValue("标准节长度", "")))

        '标准节重量
        singlewide = Val(Data.getdata(Data.FindValue("标准节重量", "")))

        '轿厢自重
        weightmine1 = Val(Data.getdata(Data.FindValue("轿厢自重", "")))

        '对重重量
        weightmine2 = Val(Data.getdata(Data.FindValue("对重重量", "")))

        '其他配重
        weightmine = Val(Data.getdata(Data.FindValue("其他配重", "")))

        '电梯轿厢载重
        weightfunkoff1 = Val(Data.getdata(Data.FindValue("电梯轿厢载重", "")))

        '施工电梯安置位置
        intnumber = CInt(Data.getdata(Data.FindValue("施工电梯安置位置", "")))

        '施工电梯安置位置s
        strfoundationss = Data.getdata(Data.FindValue("施工电梯安置位置s", ""))

        '导轨架长
        foundation = Val(Data.getdata(Data.FindValue("导轨架长", "")))

        '导轨架宽
        singleweight = Val(Data.getdata(Data.FindValue("导轨架宽", "")))

        '施工荷载
        Rlift = Val(Data.getdata(Data.FindValue("施工荷载", "")))

        '施工电梯动力系数
        align = Val(Data.getdata(Data.FindValue("施工电梯动力系数", "")))

        '安全系数
        load = Val(Data.getdata(Data.FindValue("安全系数", "")))

        '底笼重量
        singlecoef = Val(Data.getdata(Data.FindValue("底笼重量", "")))

        '基础长度
        coef = Val(Data.getdata(Data.FindValue("基础长度", "")))

        '基础宽度
        Frost = Val(Data.getdata(Data.FindValue("基础宽度", "")))

        '基础高度
        locoef = Val(Data.getdata(Data.FindValue("基础高度", "")))

        '基础混凝土强度等级
        intraise = CInt(Data.getdata(Data.FindValue("基础混凝土强度等级", "")))

        '基础混凝土强度等级s
        strmefoundations = Data.getdata(Data.FindValue("基础混凝土强度等级s", ""))

        '地基承载力标准值
        singlewides = Val(Data.getdata(Data.FindValue("地基承载力标准值", "")))

        '地基承载力降低系数
        singleheight1 = Val(Data.getdata(Data.FindValue("地基承载力降低系数", "")))

        '楼板长
        intpowerstrenth = Val(Data.getdata(Data.FindValue("楼板长", "")))

        '楼板宽
        singleslabwide = Val(Data.getdata(Data.FindValue("楼板宽", "")))

        '楼板厚
        intadlongwide = Val(Data.getdata(Data.FindValue("楼板厚", "")))

        '楼板混凝土强度等级
        intslabraise = CInt(Data.getdata(Data.FindValue("楼板混凝土强度等级", "")))

        '楼板混凝土强度等级s
        fightweight = Data.getdata(Data.FindValue("楼板混凝土强度等级s", ""))

        '施工电梯基础下是否有梁
        foundationweight = CInt(Data.getdata(Data.FindValue("施工电梯基础下是否有梁", "")))

        '施工电梯基础下是否有梁s
        roughweight = Data.getdata(Data.FindValue("施工电梯基础下是否有梁s", ""))

        '箍筋肢数
        Yfeweight = CInt(Data.getdata(Data.FindValue("箍筋肢数", "")))

        '梁高
        towebar = Val(Data.getdata(Data.FindValue("梁高", "")))

        '梁宽
        Bearfoundations = Val(Data.getdata(Data.FindValue("梁宽", "")))

        '顶板上是否有建筑 0 没有 1 有
        LowRate = 1

        '楼板基础长度
        leavewide = Val(Data.getdata(Data.FindValue("楼板基础长度", "")))

        '楼板基础宽度
        leavehight = Val(Data.getdata(Data.FindValue("楼板基础宽度", "")))

        '楼板基础高度
        coeklx = Val(Data.getdata(Data.FindValue("楼板基础高度", "")))

        '一.参数信息

        '电梯轿厢类型
        If intfoundation = 0 Then

            youngPower = 1

        Else

            youngPower = 1

        End If

        '标准节的节数
        strsteelstrenthss = CInt(Int(singleheighttall / singlehight))

        '标准节的总重
        singlelong = singlewide * strsteelstrenthss

        '自重标准值Gk
        width = weightmine1 + weightmine2 + weightmine + singlecoef + singlelong + weightfunkoff1

        '施工电梯自重设计值G
        heights1 = 1.3 * align * (weightfunkoff1 + weightmine1 + weightmine2 + weightmine) + 1.3 * (singlecoef + singlelong) + 1.5 * Rlift

        '施工电梯基础自重G
        If intnumber = 0 Then

            ' On ground only the hoist is factored here. The base self-weight is added afterwards
            ' as M01, with its own 1.3 factor.
            asmb1 = load * heights1

        Else

            ' 32.5 equals 1.3 × 25, as the report prints for Gb. For example, a 2 × 2 × 0.3 m
            ' block gives 32.5 × 1.2 = 39 kN.
            bxsm2 = 32.5 * leavewide * leavehight * coeklx
            asmb1 = load * (heights1 + bxsm2)

        End If

        '电梯基础在地面上时
        If intnumber = 0 Then

            '基础自重
            heights2 = 25 * coef * Frost * locoef

            '承台自重设计值
            M01 = 1.3 * heights2

            'N
            M02 = asmb1 + M01

            ' Ground pressure is the design vertical force over the base area. For example, 500 kN
            ' on 4 × 4 m gives 31.25 kN/m2, which is then compared with hr.
            Rzma1 = M02 / coef / Frost

            'pk
            hr = singlewides * singleheight1

            '7.2.2基础承台轴心受压承载力
            hb = (width + heights2) / (coef * Frost)

            '混凝土抗压强度设计值
            fcfoundation = yTable.GetFc1(intraise) * 1000

            '先确定 α1 的取值

            If c2dbl(Right(strmefoundations, 2)) <= 50.0# Then
                ' The strength number is c2dbl of the last two characters of the grade text: "C30"
                ' gives 30 and α1 = 1.0. Grades between 50 and 80, such as C65, go to
                ' GetInsertValue with the points (50, 1.0) and (80, 0.94).
                lxn = 1
            ElseIf c2dbl(Right(strmefoundations, 2)) >= 80 Then
                lxn = 0.94
            Else
                lxn = GetInsertValue(50.0#, 1.0#, 80.0#, 0.94, c2dbl(Right(strmefoundations, 2)))
            End If

            'a1
            panlongwidth = (coef - foundation) / 2

            'pmax=pmin=pm
            panllongb = (asmb1 + M01) / (coef * Frost)
            ' Pressure is treated as uniform, so pmax and pmin share one value and the (pmax − p)
            ' × b term of M1 evaluates to zero.
            mbox = panllongb
            mbooxmaxs = panllongb

            'G
            mymaxs = 1.35 * heights2

            'A
            paloiinJM0xy = coef * Frost

            'M1
            punichangd = Pow(panlongwidth, 2) / 12 * ((2 * Frost + singleweight) * (mbox + panllongb - 2 * mymaxs / paloiinJM0xy) + (mbox - panllongb) * Frost)

            'M2
            punicheight = (Pow((Frost - singleweight), 2) / 48) * (2 * coef + singleweight) * (mbox + mbooxmaxs - 2 * mymaxs / paloiinJM0xy)

            '6.2.10条配筋计算公式
            'M/(α1*fc*b*H02)
            paneldensoffh = Abs(punichangd) / (lxn * fcfoundation * Frost * Pow((locoef - 0.035), 2))
            ' Same αs formula as section 1-1, but the base length is the section width. The
            ' effective depth is height − 0.035 m in both.
            M01s = Abs(punicheight) / (lxn * fcfoundation * coef * Pow((locoef - 0.035), 2))

            ' αs is capped at 0.5 so that 1 − 2αs never goes negative, because Pow of a negative
            ' base with exponent 0.5 returns NaN. At the cap ξ = 1 and γs = 0.5.
            If paneldensoffh > 0.5 Then paneldensoffh = 0.5
            If M01s > 0.5 Then M01s = 0.5

            '1-1截面（长向）配筋计算
            As1 = 1 - Pow(1 - 2 * paneldensoffh, 0.5)  'ξ
            '2-2截面（短向）配筋计算
            bc = 1 - Pow(1 - 2 * M01s, 0.5)   'ξ

            ' γs = 1 − ξ/2. For example, αs = 0.02 gives ξ = 1 − √0.96 ≈ 0.0202 and γs ≈ 0.9899.
            As2 = 1 - As1 / 2  '截面内力臂系数γs
            bass = 1 - bc / 2             '截面内力臂系数γs

            '1-1截面配筋面积
            M02s = Abs(punichangd) / (As2 * 300 * (locoef - 0.035)) * 1000 * 1000 / 1000

            '2-2截面配筋面积
            Rasleb = Abs(punicheight) / (bass * 300 * (locoef - 0.035)) * 1000 * 1000 / 1000


        Else

            '求板的最大弯矩：对于一边固支三边简支板，采用查表计算
            '根据建筑施工手册
            If intpowerstrenth > singleslabwide Then
                ' Orders the spans so strratio is the shorter and coerkly the longer. For example,
                ' 6 × 4 m gives lx = 4, ly = 6 and a ratio of about 0.667; equal spans take the
                ' Else branch with ratio 1.
                strratio = singleslabwide
                coerkly = intpowerstrenth
            Else
                strratio = intpowerstrenth
                coerkly = singleslabwide
            End If

            '（2）计算板的短边和长边的跨度比：miu=lx/ly
            miu = strratio / coerkly

            '（3）根据支撑条件以及Lx/Ly的比值查表得系数mx、mxmax、mymax以及挠度系数。

            Mx = yTable.GetSlabMcoeff(1, miu, 0)
            ' The last argument selects the coefficient for support case 1 at this ratio: 0 is the
            ' edge moment, 1 and 2 are the mid-span x and y moments, and 3 is the deflection
            ' coefficient, as the report labels them.
            Mxmax = yTable.GetSlabMcoeff(1, miu, 1)
            MYmax = yTable.GetSlabMcoeff(1, miu, 2)
            valueYss = yTable.GetSlabMcoeff(1, miu, 3)

            '楼板混凝土抗压强度设计值及弹性模量
            fcslab = yTable.GetFc1(intslabraise) * 1000
            ' The modulus from GetEc1 is divided by 10000. The stiffness Cxh (×1000) and the
            ' deflection (/10000 ×1000) are scaled to match, so the three factors must change
            ' together.
            strsteelstrength = yTable.GetEc1(intslabraise) / 10000

            '计算均布荷载
            Mys = asmb1 / (leavewide * leavehight)

            '先确定 α1 的取值
            If c2dbl(Right(fightweight, 2)) <= 50.0# Then
                ' The slab branch takes α1 from the slab grade text fightweight, using the same
                ' 50/80 rule as the ground base.
                lxn = 1
            ElseIf c2dbl(Right(fightweight, 2)) >= 80 Then
                lxn = 0.94
            Else
                lxn = GetInsertValue(50.0#, 1.0#, 80.0#, 0.94, c2dbl(Right(fightweight, 2)))
            End If

            '（5）计算跨中两个方向的弯矩。
            Mxs = Mx * Mys * Pow(strratio, 2)
            ' All three moments use q × lx² with the shorter span. For example, a coefficient of
            ' 0.04, q = 20 kN/m2 and lx = 4 m give 12.8 kN·m.
            Mxmaxvalue = Mxmax * Mys * Pow(strratio, 2)
            Mymaxvalue = MYmax * Mys * Pow(strratio, 2)

            '（6）配筋
            valuecofkx1 = Mxmaxvalue + Mymaxvalue / 6
            ' Each mid-span moment adds 1/6 of the other direction's moment (Poisson's ratio 1/6).
            ' The edge moment Mxs is used alone.
            valuecofky1 = Mymaxvalue + Mxmaxvalue / 6

            ' The x-direction sections use the shorter span as width and the y-direction uses the
            ' longer span. The effective depth is thickness − 0.025 m.
            valuecofxe1 = Abs(valuecofkx1) / (lxn * fcslab * strratio * Pow((intadlongwide - 0.025), 2))
            valuecofxe2 = Abs(valuecofky1) / (lxn * fcslab * coerkly * Pow((intadlongwide - 0.025), 2))
            valuecofxe3 = Abs(Mxs) / (lxn * fcslab * strratio * Pow((intadlongwide - 0.025), 2))

            ' Same 0.5 cap as the ground base, keeping the square-root argument non-negative for
            ' all three sections.
            If valuecofxe1 > 0.5 Then valuecofxe1 = 0.5
            If valuecofxe2 > 0.5 Then valuecofxe2 = 0.5
            If valuecofxe3 > 0.5 Then valuecofxe3 = 0.5

            asx = 1 - Pow(1 - 2 * valuecofxe1, 0.5)  'ξ
            csy = 1 - Pow(1 - 2 * valuecofxe2, 0.5)
            coebly = 1 - Pow(1 - 2 * valuecofxe3, 0.5)
            '截面内力臂系数
            coerxy = 1 - asx / 2 'γ
            coereyx1 = 1 - csy / 2
            coeblx = 1 - coebly / 2

            '配筋面积
            coereyx2 = Abs(valuecofkx1) / (coerxy * 300 * (intadlongwide - 0.025)) * 1000
            ' Steel areas carry the same net ×1000 as the ground base. For example, 10 kN·m with
            ' γs 0.98 and h0 0.155 m gives 10×1000/(0.98×300×0.155) ≈ 219.4 mm².
            Cxe = Abs(valuecofky1) / (coereyx1 * 300 * (intadlongwide - 0.025)) * 1000
            coebarlx = Abs(Mxs) / (coeblx * 300 * (intadlongwide - 0.025)) * 1000

            '（7）《建筑施工计算手册》P23 23.2.6
            '顶板刚度 B=Eh3/12(1-uu2)
            Cxh = strsteelstrength * Pow(intadlongwide, 3) / 12 / (1 - (1 / 6) * (1 / 6)) * 1000

            '最大挠度
            'Wmax
            lookfoucoef = valueYss * Mys * Pow(strratio, 4) / Cxh / 10000 * 1000

            '允许挠度 L/250
            allowchilama = strratio * 1000 / 250

            '混凝土梁上的均布恒荷载
            If LowRate = 1 Then
                ' Dead load per metre of beam is beam width × (block height + slab thickness +
                ' beam height) × 25. For example, 0.3 × (0.3 + 0.18 + 0.6) × 25 = 8.1 kN/m.
                coefexyjq = Bearfoundations * coeklx * 25 + Bearfoundations * intadlongwide * 25 + Bearfoundations * towebar * 25
            Else
                ' Same sum without the block height term. It is reached only if LowRate is not 1.
                coefexyjq = Bearfoundations * intadlongwide * 25 + Bearfoundations * towebar * 25
            End If

            '荷载
            '1 混凝土梁上的均布荷载
            coeyieldRL = 1.3 * coefexyjq + 1.5 * Rlift * intpowerstrenth

            '2 电梯基础
            coefcoefstrenthssy = 1.3 * width  '1.3N

            '3 混凝土梁上的内力
            Rcoeyieldss = (coeyieldRL * Pow(intpowerstrenth, 2) / 12) + (coefcoefstrenthssy * intpowerstrenth / 4)

            '混凝土梁配筋
            Rcoefy = Abs(Rcoeyieldss) / (lxn * fcslab * Bearfoundations * Pow((towebar - 0.025), 2))

            ' Beam αs uses the beam width as section width and beam height − 0.025 m as the
            ' effective depth. It is capped at 0.5 like the slab values.
            If Rcoefy > 0.5 Then Rcoefy = 0.5

            ' ξ and γs follow the slab pattern. The moment being checked is qL²/12 + PL/4, with L
            ' the slab length.
            Raslebarx1 = 1 - Pow(1 - 2 * Rcoefy, 0.5) 'ξ
            Rasleby1 = 1 - Raslebarx1 / 2 '截面内力臂系数γs

            '配筋面积
            Raslebls = Abs(Rcoeyieldss) / (Rasleby1 * 300 * (towebar - 0.025)) * 1000

        End If

        ' Everything from here on only writes. All values are computed above, so any new
        ' calculation has to be placed before this point.
        WriteT1("施工电梯基础计算书", False)

        SetHead_2(False)
        WriteZWL("依据规范:", True, False)

        SetDefault(False)
        WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)
        WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL_U_D("《建筑施工升降机安装、使用、拆卸安全技术规程》JGJ215-2010", True, False)
        WriteZWL_U_D("《吊笼有垂直导向的人货两用施工升降机》GB26557-2021", True, False)
        WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)

        '一、参数选择
        WriteT2("一、 参数信息", False)
        WriteZW("         ", False, False)
        ' The picture follows placement: the ground diagram for 0, otherwise the roof-slab
        ' diagram, with or without a beam according to foundationweight.
        If intnumber = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "15.12.dt-2.bmp", 200, 200, True, False)
            WriteZWL_U_D("              地基示意图", True, False)
        Else
            If foundationweight = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "15.12.dt-1.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "15.12.dt-5.bmp", 100, 100, True, False)
            End If
            WriteZWL_U_D("          施工电梯下混凝土顶板示意图", True, False)
        End If

        ' {0:s} passes String values through unchanged. The numeric lines use {0:f}, which prints
        ' Single values with the current culture's default decimals.
        WriteZWL_U_D(String.Format("施工电梯选择型号为{0:s}，轿厢类型为{1:s}。", strElectricy, strfoundations), True, False)
        WriteZWL_U_D(String.Format("施工电梯安置位置为{0:s}。", strfoundationss), True, False)

        WriteZWL_U_D(String.Format("电梯总高度{0:f}m，标准节长度为{1:f}m。", singleheighttall, singlehight), True, False)
        WriteZWL_U_D(String.Format("标准节重量为{0:f}kN，轿厢总自重为{1:f}kN。", singlewide, weightmine1), True, False)
        WriteZWL_U_D(String.Format("对重总重为{0:f}kN，其他配重为{1:f}kN，底笼自重为{2:f}kN。", weightmine2, weightmine, singlecoef), True, False)
        WriteZWL_U_D(String.Format("施工电梯轿厢总载重为{0:f}kN，施工荷载为{1:f}kN.", weightfunkoff1, Rlift), True, False)
        WriteZWL_U_D(String.Format("电梯导轨架截面长为{0:f}m，截面宽为{1:f}m。", foundation, singleweight), True, False)
        ' Block dimensions are printed only for the slab placement, since only that case uses
        ' them.
        If intnumber = 1 Then WriteZWL_U_D(String.Format("施工电梯基础长度为{0:f}m，宽度为{1:f}m，高度为{2:f}m。", leavewide, leavehight, coeklx), True, False)
        WriteZWL_U_D(String.Format("施工电梯动力系数为{0:f}。", align), True, False)
        WriteZWL_U_D(String.Format("施工电梯安全系数为{0:f}。", load), True, False)
        If intnumber = 0 Then
            WriteZWL_U_D(String.Format("施工电梯混凝土基础承台长度为{0:f}m，宽度为{1:f}m，高度为{2:f}m。", coef, Frost, locoef), True, False)
            WriteZWL_U_D(String.Format("混凝土强度等级为{0:s}。", strmefoundations), True, False)
            WriteZWL_U_D(String.Format("地基承载力特征值为{0:f}kN/m2，承载力降低系数为{1:f}。", singlewides, singleheight1), True, False)
        Else
            WriteZWL_U_D(String.Format("施工电梯基础下楼板长度为{0:f}m，宽度为{1:f}m，厚度为{2:f}m。", intpowerstrenth, singleslabwide, intadlongwide), True, False)
            WriteZWL_U_D(String.Format("楼板混凝土强度等级为{0:s}。", fightweight), True, False)
            ' {0:d} needs an integer value; Yfeweight is Integer, so it formats directly.
            WriteZWL_U_D(String.Format("箍筋肢数为{0:d}。", Yfeweight), True, False)
            If foundationweight = 1 Then
                WriteZWL_U_D(String.Format("楼板下梁的梁高为{0:f}m，梁宽为{1:f}m。", towebar, Bearfoundations), True, False)
            End If
        End If

        '二.施工电梯基础荷载计算
        WriteT2("二、 施工电梯基础荷载计算", False)

        ' Printed operands repeat the values computed above. The text formula and the arithmetic
        ' have to be edited together to stay consistent.
        WriteZWL_U_D(String.Format("导轨架重为 G0={0:f}×Int({1:f}/{2:f})={3:f}kN。", singlewide, singleheighttall, singlehight, singlelong), True, False)
        WriteZWL_U_D(String.Format("施工电梯自重标准值为"), True, False)
        WriteZWL_U_D(String.Format(" Gk={0:f}+{1:f}+{2:f}+{3:f}+{4:f}+{5:f}={6:f}kN。", weightmine1, weightmine2, weightmine, singlecoef, singlelong, weightfunkoff1, width), True, False)
        WriteZWL_U_D(String.Format("施工电梯自重设计值为"), True, False)
        WriteZWL_U_D(String.Format(" G=1.3×{0:f}×({1:f}+{2:f}+{3:f}+{4:f})+1.3×({5:f}+{6:f})+1.5×{7:f}={8:f}kN。", align, weightfunkoff1, weightmine1, weightmine2, weightmine, singlecoef, singlelong, Rlift, heights1), True, False)

        ' The G line differs by placement: the slab case also shows Gb, and the factor wraps G +
        ' Gb.
        If intnumber = 0 Then
            WriteZWL_U_D(String.Format("所以，G={0:f}×{1:f}={2:f}kN", load, heights1, asmb1), True, False)
        Else
            WriteZWL_U_D(String.Format("施工电梯基础自重 Gb=1.3×25×{0:f}×{1:f}×{2:f}={3:f}kN。", leavewide, leavehight, coeklx, bxsm2), True, False)
            WriteZWL_U_D(String.Format("所以，G={0:f}×({1:f}+{2:f})={3:f}kN", load, heights1, bxsm2, asmb1), True, False)
        End If

        If intnumber = 0 Then

            WriteT2("三、 地基承载力验算", False)

            WriteZWL_U_D(String.Format("施工电梯基础承台自重标准值 G&t0&=25×{0:f}×{1:f}×{2:f}={3:f}kN。", coef, Frost, locoef, heights2), True, False)
            WriteZWL_U_D(String.Format("承台自重设计值 G&t&=1.3×{0:f}＝{1:f}kN", heights2, M01), True, False)
            WriteZWL_U_D(String.Format("基础上的竖向力设计值 N&k&={0:f}+{1:f}={2:f}kN", asmb1, M01, M02), True, False)
            WriteZWL_U_D(String.Format("地基承载力计算值 p&k&={0:f}/{1:f}/{2:f}={3:f}kN/m2", M02, coef, Frost, Rzma1), True, False)
            WriteZWL_U_D(String.Format("地基承载力设计值 f&g&={0:f}×{1:f}={2:f}kN", singlewides, singleheight1, hr), True, False)

            ' The comparison is strict, so a pressure exactly equal to the allowed value is
            ' reported as failing and clears gblnOpt.
            If Rzma1 < hr Then
                WriteW("p&k& < f&g&，地基承载力的计算满足要求!", True, True, True)
            Else
                WriteW("p&k& > f&g&，地基承载力的计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteT2("四、 施工电梯基础承台抗压强度验算", False)

            WriteZWL_U_D(String.Format("地基承台轴心受压承载力计算值 f=({0:f}+{1:f})/({2:f}×{3:f}）＝{4:f}kN/m2", width, heights2, coef, Frost, hb), True, False)
            WriteZWL_U_D(String.Format("基础混凝土抗压强度为 [f]={0:f}kN/m2", fcfoundation), True, False)

            ' hb uses the unfactored Gk plus the base weight, while fcfoundation is the table
            ' strength × 1000. Equality again counts as failing.
            If hb < fcfoundation Then
                WriteW("f < [f]，承台抗压强度满足要求!", True, True, True)
            Else
                WriteW("f > [f]，承台抗压强度不满足要求!", False, True, True)
                gblnOpt = False
            End If

            ' The test-account check right after this heading can end the sub. The book then stops
            ' here, and WriteBook still prints the pass line if both earlier checks passed.
            WriteT2("五、 基础承台底部配筋计算", False)

            '测试循环,记录信息
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then Exit Sub

            WriteZWL_U_D(String.Format("施工电梯基础承台属于轴心受压构件，底部双方向的弯矩计算公式为(依据GB50007-8.2)："), True, False)
            WriteZWL_U_D(String.Format("    M&1& = (1/12)a&1&#2#((2l+a)(p&max&+p-2G/A)+(p&max&-p))"), True, False)
            WriteZWL_U_D(String.Format("    M&2& = (1/48)(l-a')#2#(2b+b')(p&max&+p&min&-2G/A)"), True, False)
            WriteZWL_U_D(String.Format("其中，a&1&－计算截面至基底边缘最大反力处的距离"), True, False)
            WriteZWL_U_D(String.Format("    l,b－基础底面的长和宽"), True, False)
            WriteZWL_U_D(String.Format("    p&max&,p&min&－相应于荷载效应基本组合时的基础底面边缘最大和最小地基反力设计值"), True, False)
            WriteZWL_U_D(String.Format("    G－基础自重设计值，组合系数取1.35"), True, False)
            WriteZWL_U_D(String.Format("所以，"), True, False)
            WriteZWL_U_D(String.Format("    a&1&=({0:f}-{1:f})/2 = {2:f}m", coef, foundation, panlongwidth), True, False)
            WriteZWL_U_D(String.Format("    p&max&=p&min&=p&m&=({0:f}+{1:f})/({2:f}×{3:f})={4:f}kN/m2", asmb1, M01, coef, Frost, panllongb), True, False)
            WriteZWL_U_D(String.Format("    G=1.35×{0:f}={1:f}kN", heights2, mymaxs), True, False)
            WriteZWL_U_D(String.Format("M&1&=(1/12)×{0:f}#2#×((2×{1:f}+{2:f})×({3:f}+{4:f}-2×{5:f}/{6:f})+({7:f}-{8:f})×{9:f})={10:f}kN.m", panlongwidth, Frost, singleweight, mbox, panllongb, mymaxs, paloiinJM0xy, mbox, panllongb, Frost, punichangd), True, False)
            WriteZWL_U_D(String.Format("M&2&=(1/48)×({0:f}-{1:f})#2#×(2×{2:f}+{3:f})×({4:f}+{5:f}-2×{6:f}/{7:f})={8:f}kN.m", Frost, singleweight, coef, singleweight, mbox, mbooxmaxs, mymaxs, paloiinJM0xy, punicheight), True, False)
            WriteZWL_U_D(String.Format("根据《混凝土结构设计规范》GB50010-2010第6.2.10条"), True, False)
            WriteSpace(16, False)
            ' Four formula images, each preceded by 16 spaces. The slab branch inserts the same
            ' set.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)

            ' Restores the default style after the images, before the symbol legend is written.
            SetDefault(False)
            WriteZW(String.Format("其中 "), False, False)
            WriteZWL_U_D(String.Format("α&1&──系数，当混凝土强度不超过C50时，α&1&取为1.0,当混凝土强度等级为C80时，α&1&取为0.94,期间按线性内插法确定；"), True, False)
            WriteZWL_U_D(String.Format("      f&c&──混凝土抗压强度设计值；"), True, False)
            WriteZWL_U_D(String.Format("      h&0&──截面有效高度；"), True, False)
            WriteZWL_U_D(String.Format("      f&y&──钢筋受拉强度设计值。"), True, False)
            ' Format is used here instead of String.Format so each quantity gets its own number of
            ' decimals. The shown αs, ξ, γs and As are the stored results, not recomputed.
            WriteZWL_U_D("1-1截面：α&s& = |" & Format(punichangd, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcfoundation, "###0.000") & "×" & Format(Frost, "###0.00") & "×(" & Format(locoef, "###0.00") & "-0.035)#2#) = " & Format(paneldensoffh, "###0.000000") & "", True, False)
            WriteZWL_U_D("     ξ=1-(1-2×" & Format(paneldensoffh, "###0.000000") & ")#1/2# = " & Format(As1, "###0.000000") & "", True, False)
            WriteZWL_U_D("     γ&s&=1-" & Format(As1, "###0.000000") & "/2 = " & Format(As2, "###0.000000") & "", True, False)
            WriteZWL_U_D("     A&s& = |" & Format(punichangd, "###0.000") & "|×10#6#/(" & Format(As2, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(locoef, "###0.000") & "-0.035)) = " & Format(M02s, "###0.00") & " mm#2#", True, False)
            WriteZWL_U_D("2-2截面：α&s& = |" & Format(punicheight, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcfoundation, "###0.000") & "×" & Format(coef, "###0.00") & "×(" & Format(locoef, "###0.00") & "-0.035)#2#) = " & Format(M01s, "###0.000000") & "", True, False)
            WriteZWL_U_D("     ξ=1-(1-2×" & Format(M01s, "###0.000000") & ")#1/2# = " & Format(bc, "###0.000000") & "", True, False)
            WriteZWL_U_D("     γ&s&=1-" & Format(bc, "###0.000000") & "/2 = " & Format(bass, "###0.000000") & "", True, False)
            WriteZWL_U_D("     A&s& = |" & Format(punicheight, "###0.000") & "|×10#6#/(" & Format(bass, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(locoef, "###0.000") & "-0.035)) = " & Format(Rasleb, "###0.00") & " mm#2#", True, False)
            ' Final steel areas of both sections. No pass/fail check follows, so this section
            ' never changes gblnOpt.
            WriteZWL_U_D(String.Format("所以截面1-1需要配筋{0:f} mm#2#，截面2-2需要配筋{1:f} mm#2#. ", M02s, Rasleb), True, False)

        Else

            ' The slab branch has the same early-exit check right after its heading.
            WriteT2("三、 施工电梯基础的地下室顶板结构验算", False)

            '测试循环,记录信息
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then Exit Sub

            WriteZWL_U_D("施工升降机的全部荷载由混凝土顶板承担，根据板的边界条件，选择最不利的板进行验算。", True, False)
            WriteZWL_U_D("按荷载满布，且约束条件为一边固支，三边铰支计算。", True, False)

            ' Prints the ordered spans, so Lx is always the shorter one whatever order the inputs
            ' were entered in.
            WriteZWL_U_D("楼板长宽比：Lx/Ly = " & Format(strratio, "###0.00") & "/" & Format(coerkly, "###0.00") & " = " & Format(miu, "###0.00"), True, False)
            ' The load is spread over the block plan area, not the slab area, which gives a larger
            ' q for a small block.
            WriteZWL_U_D("楼板均布荷载：q = " & Format(asmb1, "###0.00") & "/(" & Format(leavewide, "###0.00") & "×" & Format(leavehight, "###0.00") & ") = " & Format(Mys, "###0.00") & " kN/m2", True, False)

            WriteZWL_U_D("依据《建筑施工手册》：", True, False)

            WriteZWL_U_D("M&0x& = " & Format(Mx, "###0.0000") & "×" & Format(Mys, "###0.000") & "×" & Format(strratio, "###0.00") & "#2# = " & Format(Mxs, "###0.00") & " kN/m2", True, False)
            WriteZWL_U_D("M&xmax& = " & Format(Mxmax, "###0.0000") & "×" & Format(Mys, "###0.000") & "×" & Format(strratio, "###0.00") & "#2# = " & Format(Mxmaxvalue, "###0.00") & " kN/m2", True, False)
            WriteZWL_U_D("M&ymax& = " & Format(MYmax, "###0.0000") & "×" & Format(Mys, "###0.000") & "×" & Format(strratio, "###0.00") & "#2# = " & Format(Mymaxvalue, "###0.00") & " kN/m2", True, False)

            WriteZWL_U_D("混凝土的泊松比为μ=1/6", True, False)
            WriteZWL_U_D(String.Format("根据《混凝土结构设计规范》GB50010-2010第6.2.10条，配筋计算公式为"), True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)

            SetDefault(False)
            WriteZW(String.Format("其中 "), False, False)
            WriteZWL_U_D(String.Format("α&1&──系数，当混凝土强度不超过C50时，α&1&取为1.0,当混凝土强度等级为C80时，α&1&取为0.94,期间按线性内插法确定；"), True, False)
            WriteZWL_U_D(String.Format("      f&c&──混凝土抗压强度设计值；"), True, False)
            WriteZWL_U_D(String.Format("      h&0&──截面有效高度；"), True, False)
            WriteZWL_U_D(String.Format("      f&y&──钢筋受拉强度设计值。"), True, False)


            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("所以，顶板中间底部长向配筋为：", True, False)
            WriteZWL_U_D("     M&x&=M&xmax&+μM&ymax& = " & Format(Mxmaxvalue, "###0.00") & "+(1/6)×" & Format(Mymaxvalue, "###0.00") & " = " & Format(valuecofkx1, "###0.00") & "kN.m", True, False)
            WriteZWL_U_D("     α&s& = |" & Format(valuecofkx1, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcslab, "###0.000") & "×" & Format(strratio, "###0.00") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)#2#) = " & Format(valuecofxe1, "###0.000000") & "", True, False)
            WriteZWL_U_D("     ξ=1-(1-2×" & Format(valuecofxe1, "###0.000000") & ")#1/2# = " & Format(asx, "###0.000000") & "", True, False)
            WriteZWL_U_D("     γ&s&=1-" & Format(asx, "###0.000000") & "/2 = " & Format(coerxy, "###0.000000") & "", True, False)
            WriteZWL_U_D("     A&s& = |" & Format(valuecofkx1, "###0.000") & "|×10#6#/(" & Format(coerxy, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)) = " & Format(coereyx2, "###0.00") & " mm#2#", True, False)

            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("顶板中间底部短向配筋为：", True, False)
            WriteZWL_U_D("     M&y&=M&ymax&+μM&xmax& = " & Format(Mymaxvalue, "###0.00") & "+(1/6)×" & Format(Mxmaxvalue, "###0.00") & " = " & Format(valuecofky1, "###0.00") & "kN.m", True, False)
            WriteZWL_U_D("     α&s& = |" & Format(valuecofky1, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcslab, "###0.000") & "×" & Format(coerkly, "###0.00") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)#2#) = " & Format(valuecofxe2, "###0.000000") & "", True, False)
            WriteZWL_U_D("     ξ=1-(1-2×" & Format(valuecofxe2, "###0.000000") & ")#1/2# = " & Format(csy, "###0.000000") & "", True, False)
            WriteZWL_U_D("     γ&s&=1-" & Format(csy, "###0.000000") & "/2 = " & Format(coereyx1, "###0.000000") & "", True, False)
            WriteZWL_U_D("     A&s& = |" & Format(valuecofky1, "###0.000") & "|×10#6#/(" & Format(coereyx1, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)) = " & Format(Cxe, "###0.00") & " mm#2#", True, False)

            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("顶板边缘上部长向配筋为：", True, False)
            ' The edge moment has no cross-direction term here. The second operand is printed as a
            ' literal 0, and the result equals Mxs.
            WriteZWL_U_D("     M&0x&=M&0xmax&+μM&0ymax& = " & Format(Mxs, "###0.00") & "+(1/6)×" & Format(0, "###0.00") & " = " & Format(Mxs, "###0.00") & "kN.m", True, False)
            WriteZWL_U_D("     α&s& = |" & Format(Mxs, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcslab, "###0.000") & "×" & Format(strratio, "###0.00") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)#2#) = " & Format(valuecofxe3, "###0.000000") & "", True, False)
            WriteZWL_U_D("     ξ=1-(1-2×" & Format(valuecofxe3, "###0.000000") & ")#1/2# = " & Format(coebly, "###0.000000") & "", True, False)
            WriteZWL_U_D("     γ&s&=1-" & Format(coebly, "###0.000000") & "/2 = " & Format(coeblx, "###0.000000") & "", True, False)
            WriteZWL_U_D("     A&s& = |" & Format(Mxs, "###0.000") & "|×10#6#/(" & Format(coeblx, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(intadlongwide, "###0.00") & "-0.025)) = " & Format(coebarlx, "###0.00") & " mm#2#", True, False)


            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("混凝土顶板挠度验算：", True, False)
            ' The stiffness is printed with the scaled modulus and ×10#4#, matching the /10000 and
            ' ×1000 factors in the arithmetic.
            WriteZWL_U_D("顶板刚度为 Bc=Eh#3#/(12(1-μ#2#))=" & Format(strsteelstrength, "###0.00") & "×10#7#×" & Format(intadlongwide, "###0.00") & "#3#/(12×(1-(1/6)#2#)) = " & Format(Cxh, "###0.000") & "×10#4#.", True, False)
            WriteZWL_U_D("最大挠度为：", True, False)
            WriteZWL_U_D("     w&max& = " & Format(valueYss, "###0.00000") & "×" & Format(Mys, "###0.00") & "×" & Format(strratio, "###0.00") & "#4# / (" & Format(Cxh, "###0.00") & "×10#4#)×1000 = " & Format(lookfoucoef, "###0.000") & "mm", True, False)
            ' The limit is printed from the shorter span, the same span used in the deflection.
            WriteZWL_U_D("     L/250 = " & Format(strratio * 1000, "###0.000") & "/250 = " & Format(allowchilama, "###0.000"), True, False)
            ' Strict comparison: a deflection equal to the limit fails and clears gblnOpt.
            If lookfoucoef < allowchilama Then
                WriteW("w < L/250，顶板挠度验算满足要求!", True, True, True)
            Else
                WriteW("w > L/250，顶板挠度验算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            ' The beam section is written only when the beam flag is 1, although its values were
            ' computed for every slab case.
            If foundationweight = 1 Then

                WriteT2("四、 施工电梯基础下的混凝土梁结构验算", False)


                ' These branches mirror the two dead-load formulas used in the computation,
                ' selected by the same LowRate value.
                If LowRate = 1 Then
                    '考虑基础自重时
                    WriteZWL_U_D("均布恒荷载：q0 = " & Format(Bearfoundations, "###0.00") & "×" & Format(coeklx, "###0.00") & "×25 + " & Format(Bearfoundations, "###0.00") & "×" & Format(intadlongwide, "###0.00") & "×25 + " & Format(Bearfoundations, "###0.00") & "×" & Format(towebar, "###0.00") & "×25 = " & Format(coefexyjq, "###0.000") & "kN/m", True, False)
                Else
                    '不考虑基础自重
                    WriteZWL_U_D("均布恒荷载：q0 = " & Format(Bearfoundations, "###0.00") & "×" & Format(intadlongwide, "###0.00") & "×25 + " & Format(Bearfoundations, "###0.00") & "×" & Format(towebar, "###0.00") & "×25 = " & Format(coefexyjq, "###0.000") & "kN/m", True, False)
                End If
                ' The live part is construction load × slab length, matching the 1.5 × Rlift ×
                ' length term in the computation.
                WriteZWL_U_D("均布荷载设计值：q = 1.3×" & Format(coefexyjq, "###0.00") & " + 1.5×" & Format(Rlift, "###0.00") & "× " & Format(intpowerstrenth, "###0.00") & " = " & Format(coeyieldRL, "###0.000") & "kN/m", True, False)
                WriteZWL_U_D("集中荷载设计值：P = 1.3×" & Format(width, "###0.00") & " = " & Format(coefcoefstrenthssy, "###0.000") & "kN", True, False)
                ' For example, q = 20 kN/m, L = 6 m and P = 260 kN give 20×36/12 + 260×6/4 = 60 +
                ' 390 = 450 kN·m.
                WriteZWL_U_D("所以，混凝土梁弯矩 M = qL#2#/12+PL/4 = " & Format(coeyieldRL, "###0.00") & "×" & Format(intpowerstrenth, "###0.00") & "#2#/12 + " & Format(coefcoefstrenthssy, "###0.00") & "×" & Format(intpowerstrenth, "###0.00") & "/4 = " & Format(Rcoeyieldss, "###0.000") & "kN.m", True, False)
                WriteZWL_U_D("顶板下混凝土梁配筋为：", True, False)
                WriteZWL_U_D("     α&s& = |" & Format(Rcoeyieldss, "###0.000") & "|/(" & Format(lxn, "###0.000") & "×" & Format(fcslab, "###0.000") & "×" & Format(Bearfoundations, "###0.00") & "×(" & Format(towebar, "###0.00") & "-0.025)#2#) = " & Format(Rcoefy, "###0.000000") & "", True, False)
                WriteZWL_U_D("     ξ=1-(1-2×" & Format(Rcoefy, "###0.000000") & ")#1/2# = " & Format(Raslebarx1, "###0.000000") & "", True, False)
                WriteZWL_U_D("     γ&s&=1-" & Format(Raslebarx1, "###0.000000") & "/2 = " & Format(Rasleby1, "###0.000000") & "", True, False)
                ' The beam steel area ends the book with no pass/fail check, so the beam section
                ' never affects gblnOpt.
                WriteZWL_U_D("配筋面积为：A&s& = |" & Format(Rcoeyieldss, "###0.000") & "|×10#6#/(" & Format(Rasleby1, "###0.000000") & "×" & Format(300, "###0.0") & "×(" & Format(towebar, "###0.00") & "-0.025)) = " & Format(Raslebls, "###0.00") & " mm#2#", True, False)

            End If

        End If

    End Sub
#End Region

End Class
