' Produces the calculation report for a suspended work platform ("吊篮"). It reads named inputs
' through getdata(FindValueX(...)), derives the rope and suspension-point loads, and fills fixed
' lookup tables of section data and stability coefficients. It then checks the rear anchorage, the
' wire rope and the suspension beam, and writes each formula with its numbers into a Word document
' through WordApp. Every calculation finishes before the first document call, so the writing phase
' only prints values already computed. Each failed check prints a red-style verdict and sets the
' shared flag gblnOpt to False; nothing here sets it back to True.
Imports SGJSnet.clsWordApp
Imports MyLib
Imports Bradavan.AcadHelper
Imports System.Math

Partial Public Class clsCalcuOutPut

#Region "高处作业吊篮计算"
    ''' <summary>
    ''' Runs in two phases: a pure calculation pass over local variables, then a writing pass that
    ''' mirrors those results section by section. iJH selects the beam model: 0 checks the
    ''' cantilever beam in bending, 1 checks a beam held by a front tie rod (GSw = 0) or by two
    ''' ropes (GSw ≠ 0). Gdxtint selects a counterweight (0) or a tie ring to the structure (other
    ''' values).
    ''' </summary>
    Private Sub WriteNacelleJSJ()
        Dim iJH As Integer ' 计算公式
        Dim iWind As Integer
        Dim Frb As Single ' 横梁至前支架上支点的高度
        Dim Ng1 As Single ' 动荷载冲击系数
        Dim GSw As Integer ' 横梁前端拉结形式
        Dim fvc As Single
        Dim ZH As Single
        Dim GTB As Single
        Dim Gtph As Single
        Dim Lf As Single ' 前支架长度
        Dim Lr As Single ' 后支架长度
        Dim Gdxtint As Integer ' 锚固类型
        Dim Gmw1 As Single
        Dim myt As Single
        Dim Gydxt As Integer ' 横梁型钢类型
        Dim Gydxn As Integer ' 横梁型钢型号
        Dim BoxH As Single
        Dim BoxB As Single
        Dim BoxT As Single
        Dim R As Single
        Dim GYSHZ As Single ' 钢丝绳公称抗拉强度
        Dim Alpha As Single ' 不均匀系数
        Dim Mw0 As Single
        Dim Mw As Single
        Dim Pm As Single
        Dim GSW0 As Single
        Dim GSwy As Single
        Dim Gh20 As Single
        Dim Gh0 As Single
        Dim Mwt As Single
        Dim L0 As Single
        Dim Li As Single
        Dim Lb As Single
        Dim Swr As Single
        Dim GSwyWk As Single
        Dim Mhw As Single
        Dim Mks As Single
        Dim Q1 As Single
        Dim Mhws As Single
        Dim BaiP As Single
        Dim Gdxtf As Single
        Dim Szzl As Single
        Dim Kg1 As Single
        Dim T0 As Single
        Dim Wll As Single
        Dim Mww01 As Single
        Dim MT01 As Single
        Dim Cwr As Single
        Dim Tmin As Single
        Dim GYSHZ1 As Single   ' 钢丝绳容许拉力
        Dim Pph As Single
        Dim Gph As Single
        Dim Gph0 As Single
        Dim Gph1 As Single
        Dim Gph11 As Single
        Dim Fb As Single
        Dim Lph As Single
        Dim Tph0 As Single
        Dim Hph As Single
        Dim ff As Single
        Dim fph As Single
        Dim Lamd As Single
        Dim Lamd11 As Single
        Dim BaiP1 As Single
        Dim xfi As Single
        Dim theta As Single
        Dim thetaY As Single
        Dim Fai As Single
        Dim YFai As Single
        Dim AngKB0 As Single
        Dim yang As Single
        Dim H1 As Single
        Dim H2 As Single
        Dim CosA1 As Single
        Dim CosA2 As Single
        Dim pL As Single
        Dim SigM As Single
        Dim Wyb() As Single
        Dim Iyb() As Single
        Dim ARryb() As Single
        Dim ARryza() As Single
        Dim ARs1B() As Single
        Dim ARrhuo() As Single
        Dim ARs1() As Single
        Dim ARs() As Double
        Dim Table_fai(250) As Double

        ' Inputs are looked up by their Chinese key names, so a key must match the stored name
        ' exactly. CInt is applied straight to the text here and for GSw, Gdxtint and nRope, so
        ' non-numeric text there raises an InvalidCastException rather than yielding zero.
        iJH = CInt(getdata(FindValueX("吊篮计算形式")))
        Frb = c2dbl(getdata(FindValueX("横梁至前支架上支点的高度")))
        Ng1 = c2dbl(getdata(FindValueX("动荷载冲击系数")))
        GSw = CInt(getdata(FindValueX("横梁前端拉结形式")))
        fvc = c2dbl(getdata(FindValueX("吊篮前支架至第二拉结点距离")))
        ZH = c2dbl(getdata(FindValueX("吊篮计算吊篮长")))
        GTB = c2dbl(getdata(FindValueX("吊篮计算吊篮宽")))
        Gtph = c2dbl(getdata(FindValueX("吊篮计算吊篮高")))
        Lf = c2dbl(getdata(FindValueX("吊篮前支架长度")))
        Lr = c2dbl(getdata(FindValueX("吊篮后支架长度")))
        Gdxtint = CInt(getdata(FindValueX("吊篮锚固类型")))
        Dim iRope, iRopeD, iStrength, nRope As Integer
        Dim GtHzS, sGangHao As String
        Dim sMaoGu As String = getdata(FindValueX("吊篮锚固类型s"))
        Gmw1 = c2dbl(getdata(FindValueX("吊篮配重重量")))
        myt = c2dbl(getdata(FindValueX("吊篮拉环直径")))
        ' The integer selectors go through c2dbl before CInt, so text such as "2.0" is accepted;
        ' CInt rounds to the nearest integer.
        Gydxt = CInt(c2dbl(getdata(FindValueX("吊篮悬挂横梁型钢类型"))))
        GtHzS = getdata(FindValueX("吊篮悬挂横梁型钢类型s"))
        Gydxn = CInt(c2dbl(getdata(FindValueX("吊篮悬挂横梁型钢型号"))))
        sGangHao = getdata(FindValueX("吊篮悬挂横梁型钢型号s"))
        BoxH = c2dbl(getdata(FindValueX("吊篮方钢管截面长")))
        BoxB = c2dbl(getdata(FindValueX("吊篮方钢管截面宽")))
        BoxT = c2dbl(getdata(FindValueX("吊篮方钢管截面厚")))
        iRope = CInt(c2dbl(getdata(FindValueX("吊篮钢丝绳型号"))))
        Dim sRope As String = getdata(FindValueX("吊篮钢丝绳型号s"))
        iRopeD = CInt(c2dbl(getdata(FindValueX("吊篮钢丝绳直径"))))
        R = c2dbl(getdata(FindValueX("吊篮钢丝绳直径s")))
        iStrength = CInt(c2dbl(getdata(FindValueX("吊篮公称抗拉强度"))))
        Dim sStrength As String = getdata(FindValueX("吊篮公称抗拉强度s"))
        ' The rope's nominal tensile strength is taken from the display string, so that text must
        ' hold a plain number; it is used as σ in N/mm² for the breaking-force formula.
        GYSHZ = c2dbl(sStrength)
        Alpha = c2dbl(getdata(FindValueX("吊篮不均匀系数")))
        nRope = CInt(getdata(FindValueX("吊篮单榀挑架钢丝绳数量")))
        Mw0 = c2dbl(getdata(FindValueX("吊篮自重")))
        Mw = c2dbl(getdata(FindValueX("吊篮钢丝绳自重")))
        Pm = c2dbl(getdata(FindValueX("吊篮悬挑梁自重")))
        GSW0 = c2dbl(getdata(FindValueX("吊篮均布荷载")))
        GSwy = c2dbl(getdata(FindValueX("吊篮基本风压")))
        iWind = CInt(c2dbl(getdata(FindValueX("吊篮是否计算风载"))))
        Gh20 = c2dbl(getdata(FindValueX("吊篮风荷载高度变化系数")))
        Gh0 = c2dbl(getdata(FindValueX("吊篮风荷载体型系数")))

        ' These copies carry the symbols of the stability formula printed in section three (Mw,
        ' Li, Swr, Lb, L0). Lb is the distance from the fulcrum to the beam centroid, e.g. Lf = 1.3
        ' and Lr = 4.7 give Lb = 1.7.
        Mwt = Gmw1
        L0 = Lf
        Li = Lr
        Lb = (Lr - Lf) / 2
        Swr = Pm
        ' Wk = W0 × μs × μz, e.g. 0.45 × 1.3 × 1.0 = 0.585 kN/m².
        GSwyWk = GSwy * Gh0 * Gh20
        ' Wind, when 吊篮是否计算风载 is 1, acts on the length × height face, e.g. 0.585 × 6 × 1.2 = 4.212 kN.
        If iWind = 1 Then Mhw = GSwyWk * ZH * Gtph
        ' Live load Qk = q × length × width, e.g. 1.0 × 6 × 0.8 = 4.8 kN.
        Mks = GSW0 * ZH * GTB
        ' Platform, rope and live loads are halved to give Q1; e.g. (5 + 1 + 4.8) / 2 = 5.4 kN.
        ' When wind is off, Mhw keeps its default 0, so Q2 = 0 and the resultant below equals Q1.
        Q1 = (Mw0 + Mw + Mks) / 2
        Mhws = Mhw / 2

        If Q1 ^ 2 + Mhws ^ 2 < 0 Then
            BaiP = 0
            MsgBox("荷载输入有错，计算结果异常，请检查！")
        Else
            ' Q0 = K0·√(Q1² + Q2²) and QD = 9·√(Q1² + Q2²); e.g. Q1 = 5.4, Q2 = 2.106, K0 = 2
            ' gives √33.595 = 5.796, so Q0 = 11.59 kN and QD = 52.17 kN.
            BaiP = Ng1 * (Q1 ^ 2 + Mhws ^ 2) ^ 0.5
            Gdxtf = 9 * (Q1 ^ 2 + Mhws ^ 2) ^ 0.5
        End If
        ' N0 = Q0(1 + L1/L2) + G0; e.g. 11.59 × (1 + 1.3/4.7) + 1.5 = 11.59 × 1.2766 + 1.5 = 16.30
        ' kN.
        Szzl = BaiP * (1 + Lf / Lr) + Pm

        ' Counterweight case: the required rear load T = 2·Q0·L1/L2 is compared with the actual
        ' weight Gmw1. For example, 2 × 11.59 × 1.3/4.7 = 6.41 kN. The tie-ring case uses factor 3
        ' instead of 2. The stability terms below exist only in this case, and the report prints
        ' them only in the matching branch.
        If Gdxtint = 0 Then
            Kg1 = 2 * (BaiP * Lf / Lr)
            T0 = Gmw1
            Wll = BaiP
            ' Stabilising moment Mw·Li + Swr·Lb against overturning Wll·L0; e.g. 10 × 4.7 + 1.5 ×
            ' 1.7 = 49.55 and 11.59 × 1.3 = 15.07, so Cwr = 3.29, which passes the limit of 3
            ' checked in section three.
            Mww01 = Mwt * Li + Swr * Lb
            MT01 = Wll * L0
            Cwr = Mww01 / MT01
        Else
            Kg1 = 3 * (BaiP * Lf / Lr)
            ' Ring capacity in kN from the ring diameter myt in mm; e.g. myt = 20 gives 408.4067 ×
            ' 400 / 4 / 1000 = 40.84 kN. The report line for T0 writes the same expression out in
            ' full.
            T0 = 408.4067 * myt ^ 2 / 4 / 1000
        End If

        ' Breaking force Fg = σ·π·d²/4 in kN; e.g. σ = 1670, d = 8.3 gives 1670 × 54.11 / 1000 =
        ' 90.36 kN. The allowable force multiplies by α and the rope count, e.g. 90.36 × 0.82 × 2
        ' = 148.2 kN.
        Tmin = GYSHZ * 3.1415926 * R ^ 2 / 4 / 1000
        GYSHZ1 = Tmin * Alpha * nRope

        Dim tp1 As String = ""
        ' ARs receives one row of section properties from ParamTable.GetGangParam; only indexes 6
        ' to 13 are read from it afterwards.
        ReDim ARs(20)
        ReDim ARs1(29)
        ARs1(0) = 10.4
        ARs1(1) = 16.12
        ARs1(2) = 25.3
        ARs1(3) = 39.7
        ARs1(4) = 62.14
        ARs1(5) = 80.5
        ARs1(6) = 87.1
        ARs1(7) = 108.3
        ARs1(8) = 116.8
        ARs1(9) = 141.4
        ARs1(10) = 152.2
        ARs1(11) = 178
        ARs1(12) = 191.4
        ARs1(13) = 217.6
        ARs1(14) = 233.8
        ARs1(15) = 269.6
        ARs1(16) = 282.4
        ARs1(17) = 295.2
        ARs1(18) = 340.3
        ARs1(19) = 366.5
        ARs1(20) = 392.6
        ARs1(21) = 474.9
        ARs1(22) = 509.1
        ARs1(23) = 543.1
        ARs1(24) = 659.7
        ARs1(25) = 702.9
        ARs1(26) = 746.1
        ARs1(27) = 878.9
        ARs1(28) = 932.2
        ARs1(29) = 985.6
        Wyb = ARs1

        ' ReDim without Preserve allocates a new array, so the array just handed to the previous
        ' variable keeps its values while ARs1 is refilled for the next table.
        ReDim ARs1(29)
        ARs1(0) = 3.55
        ARs1(1) = 4.5
        ARs1(2) = 5.79
        ARs1(3) = 7.8
        ARs1(4) = 10.24
        ARs1(5) = 13.01
        ARs1(6) = 14.12
        ARs1(7) = 16.3
        ARs1(8) = 17.55
        ARs1(9) = 20.03
        ARs1(10) = 21.52
        ARs1(11) = 24.2
        ARs1(12) = 25.88
        ARs1(13) = 28.17
        ARs1(14) = 30.05
        ARs1(15) = 30.61
        ARs1(16) = 32.66
        ARs1(17) = 35.93
        ARs1(18) = 35.72
        ARs1(19) = 37.93
        ARs1(20) = 40.3
        ARs1(21) = 46.47
        ARs1(22) = 49.16
        ARs1(23) = 52.64
        ARs1(24) = 63.54
        ARs1(25) = 66.85
        ARs1(26) = 70.02
        ARs1(27) = 78.83
        ARs1(28) = 82.52
        ARs1(29) = 86.19
        Iyb = ARs1

        ReDim ARs1(33)
        ARs1(0) = 49
        ARs1(1) = 77.53
        ARs1(2) = 102
        ARs1(3) = 141
        ARs1(4) = 185
        ARs1(5) = 237
        ARs1(6) = 250
        ARs1(7) = 309
        ARs1(8) = 325
        ARs1(9) = 401.88
        ARs1(10) = 422.72
        ARs1(11) = 508.15
        ARs1(12) = 534.29
        ARs1(13) = 692.2
        ARs1(14) = 726.33
        ARs1(15) = 760.47
        ARs1(16) = 875
        ARs1(17) = 919
        ARs1(18) = 962
        ARs1(19) = 1090
        ARs1(20) = 1140
        ARs1(21) = 1190
        ARs1(22) = 1430
        ARs1(23) = 1500
        ARs1(24) = 1570
        ARs1(25) = 1860
        ARs1(26) = 1940
        ARs1(27) = 2080
        ARs1(28) = 2342.31
        ARs1(29) = 2446.69
        ARs1(30) = 2551.41
        ARs1(31) = 2981.47
        ARs1(32) = 3163.38
        ARs1(33) = 3298.42
        ARryb = ARs1

        ' The 30 entries are indexed by the section number Gydxn and supply h in the channel-beam
        ' formula φb = 570bt/(l·h)·(235/fy), so Gydxn must lie in 0..29 whenever that formula
        ' runs.
        ReDim ARs1(29)
        ARs1(0) = 50
        ARs1(1) = 63
        ARs1(2) = 80
        ARs1(3) = 100
        ARs1(4) = 126
        ARs1(5) = 140
        ARs1(6) = 140
        ARs1(7) = 160
        ARs1(8) = 160
        ARs1(9) = 180
        ARs1(10) = 180
        ARs1(11) = 200
        ARs1(12) = 200
        ARs1(13) = 220
        ARs1(14) = 220
        ARs1(15) = 250
        ARs1(16) = 250
        ARs1(17) = 250
        ARs1(18) = 280
        ARs1(19) = 280
        ARs1(20) = 280
        ARs1(21) = 320
        ARs1(22) = 320
        ARs1(23) = 320
        ARs1(24) = 360
        ARs1(25) = 360
        ARs1(26) = 360
        ARs1(27) = 400
        ARs1(28) = 400
        ARs1(29) = 400
        ARryza = ARs1

        ' Indexed by Gydxn like the previous table; supplies b in the channel-beam φb formula.
        ReDim ARs1(29)
        ARs1(0) = 37
        ARs1(1) = 40
        ARs1(2) = 43
        ARs1(3) = 48
        ARs1(4) = 53
        ARs1(5) = 58
        ARs1(6) = 60
        ARs1(7) = 63
        ARs1(8) = 65
        ARs1(9) = 68
        ARs1(10) = 70
        ARs1(11) = 73
        ARs1(12) = 75
        ARs1(13) = 77
        ARs1(14) = 79
        ARs1(15) = 78
        ARs1(16) = 80
        ARs1(17) = 82
        ARs1(18) = 82
        ARs1(19) = 84
        ARs1(20) = 86
        ARs1(21) = 88
        ARs1(22) = 90
        ARs1(23) = 92
        ARs1(24) = 96
        ARs1(25) = 98
        ARs1(26) = 100
        ARs1(27) = 100
        ARs1(28) = 102
        ARs1(29) = 104
        ARs1B = ARs1

        ' Indexed by Gydxn; supplies t in the channel-beam φb formula.
        ReDim ARs1(29)
        ARs1(0) = 7
        ARs1(1) = 7.5
        ARs1(2) = 8
        ARs1(3) = 8.5
        ARs1(4) = 9
        ARs1(5) = 9.5
        ARs1(6) = 9.5
        ARs1(7) = 10
        ARs1(8) = 10
        ARs1(9) = 10.5
        ARs1(10) = 10.5
        ARs1(11) = 11
        ARs1(12) = 11
        ARs1(13) = 11.5
        ARs1(14) = 11.5
        ARs1(15) = 12
        ARs1(16) = 12
        ARs1(17) = 12
        ARs1(18) = 12.5
        ARs1(19) = 12.5
        ARs1(20) = 12.5
        ARs1(21) = 14
        ARs1(22) = 14
        ARs1(23) = 14
        ARs1(24) = 16
        ARs1(25) = 16
        ARs1(26) = 16
        ARs1(27) = 18
        ARs1(28) = 18
        ARs1(29) = 18
        ARrhuo = ARs1

        ' Stability coefficient φ indexed by whole-number slenderness 0..250. Callers truncate
        ' with Int, so a slenderness of 85.5 reads Table_fai(85) = 0.692. Above 250, the code uses
        ' 7320/λ² instead of the table.
        Table_fai(0) = 1
        Table_fai(1) = 0.997
        Table_fai(2) = 0.995
        Table_fai(3) = 0.992
        Table_fai(4) = 0.989
        Table_fai(5) = 0.987
        Table_fai(6) = 0.984
        Table_fai(7) = 0.981
        Table_fai(8) = 0.979
        Table_fai(9) = 0.976
        Table_fai(10) = 0.974
        Table_fai(11) = 0.971
        Table_fai(12) = 0.968
        Table_fai(13) = 0.966
        Table_fai(14) = 0.963
        Table_fai(15) = 0.96
        Table_fai(16) = 0.958
        Table_fai(17) = 0.955
        Table_fai(18) = 0.952
        Table_fai(19) = 0.949
        Table_fai(20) = 0.947
        Table_fai(21) = 0.944
        Table_fai(22) = 0.941
        Table_fai(23) = 0.938
        Table_fai(24) = 0.936
        Table_fai(25) = 0.933
        Table_fai(26) = 0.93
        Table_fai(27) = 0.927
        Table_fai(28) = 0.924
        Table_fai(29) = 0.921
        Table_fai(30) = 0.918
        Table_fai(31) = 0.915
        Table_fai(32) = 0.912
        Table_fai(33) = 0.909
        Table_fai(34) = 0.906
        Table_fai(35) = 0.903
        Table_fai(36) = 0.899
        Table_fai(37) = 0.896
        Table_fai(38) = 0.893
        Table_fai(39) = 0.889
        Table_fai(40) = 0.886
        Table_fai(41) = 0.882
        Table_fai(42) = 0.879
        Table_fai(43) = 0.875
        Table_fai(44) = 0.872
        Table_fai(45) = 0.868
        Table_fai(46) = 0.864
        Table_fai(47) = 0.861
        Table_fai(48) = 0.858
        Table_fai(49) = 0.855
        Table_fai(50) = 0.852
        Table_fai(51) = 0.849
        Table_fai(52) = 0.846
        Table_fai(53) = 0.843
        Table_fai(54) = 0.839
        Table_fai(55) = 0.836
        Table_fai(56) = 0.832
        Table_fai(57) = 0.829
        Table_fai(58) = 0.825
        Table_fai(59) = 0.822
        Table_fai(60) = 0.818
        Table_fai(61) = 0.814
        Table_fai(62) = 0.81
        Table_fai(63) = 0.806
        Table_fai(64) = 0.802
        Table_fai(65) = 0.797
        Table_fai(66) = 0.793
        Table_fai(67) = 0.789
        Table_fai(68) = 0.784
        Table_fai(69) = 0.779
        Table_fai(70) = 0.775
        Table_fai(71) = 0.77
        Table_fai(72) = 0.765
        Table_fai(73) = 0.76
        Table_fai(74) = 0.755
        Table_fai(75) = 0.75
        Table_fai(76) = 0.744
        Table_fai(77) = 0.739
        Table_fai(78) = 0.733
        Table_fai(79) = 0.728
        Table_fai(80) = 0.722
        Table_fai(81) = 0.716
        Table_fai(82) = 0.71
        Table_fai(83) = 0.704
        Table_fai(84) = 0.698
        Table_fai(85) = 0.692
        Table_fai(86) = 0.686
        Table_fai(87) = 0.68
        Table_fai(88) = 0.673
        Table_fai(89) = 0.667
        Table_fai(90) = 0.661
        Table_fai(91) = 0.654
        Table_fai(92) = 0.648
        Table_fai(93) = 0.641
        Table_fai(94) = 0.634
        Table_fai(95) = 0.626
        Table_fai(96) = 0.618
        Table_fai(97) = 0.611
        Table_fai(98) = 0.603
        Table_fai(99) = 0.595
        Table_fai(100) = 0.588
        Table_fai(101) = 0.58
        Table_fai(102) = 0.573
        Table_fai(103) = 0.566
        Table_fai(104) = 0.558
        Table_fai(105) = 0.551
        Table_fai(106) = 0.544
        Table_fai(107) = 0.537
        Table_fai(108) = 0.53
        Table_fai(109) = 0.523
        Table_fai(110) = 0.516
        Table_fai(111) = 0.509
        Table_fai(112) = 0.502
        Table_fai(113) = 0.496
        Table_fai(114) = 0.489
        Table_fai(115) = 0.483
        Table_fai(116) = 0.476
        Table_fai(117) = 0.47
        Table_fai(118) = 0.464
        Table_fai(119) = 0.458
        Table_fai(120) = 0.452
        Table_fai(121) = 0.446
        Table_fai(122) = 0.44
        Table_fai(123) = 0.434
        Table_fai(124) = 0.428
        Table_fai(125) = 0.423
        Table_fai(126) = 0.417
        Table_fai(127) = 0.412
        Table_fai(128) = 0.406
        Table_fai(129) = 0.401
        Table_fai(130) = 0.396
        Table_fai(131) = 0.391
        Table_fai(132) = 0.386
        Table_fai(133) = 0.381
        Table_fai(134) = 0.376
        Table_fai(135) = 0.371
        Table_fai(136) = 0.367
        Table_fai(137) = 0.362
        Table_fai(138) = 0.357
        Table_fai(139) = 0.353
        Table_fai(140) = 0.349
        Table_fai(141) = 0.344
        Table_fai(142) = 0.34
        Table_fai(143) = 0.336
        Table_fai(144) = 0.332
        Table_fai(145) = 0.328
        Table_fai(146) = 0.324
        Table_fai(147) = 0.32
        Table_fai(148) = 0.316
        Table_fai(149) = 0.312
        Table_fai(150) = 0.308
        Table_fai(151) = 0.305
        Table_fai(152) = 0.301
        Table_fai(153) = 0.298
        Table_fai(154) = 0.294
        Table_fai(155) = 0.291
        Table_fai(156) = 0.287
        Table_fai(157) = 0.284
        Table_fai(158) = 0.281
        Table_fai(159) = 0.277
        Table_fai(160) = 0.274
        Table_fai(161) = 0.271
        Table_fai(162) = 0.268
        Table_fai(163) = 0.265
        Table_fai(164) = 0.262
        Table_fai(165) = 0.259
        Table_fai(166) = 0.256
        Table_fai(167) = 0.253
        Table_fai(168) = 0.251
        Table_fai(169) = 0.248
        Table_fai(170) = 0.245
        Table_fai(171) = 0.243
        Table_fai(172) = 0.24
        Table_fai(173) = 0.237
        Table_fai(174) = 0.235
        Table_fai(175) = 0.232
        Table_fai(176) = 0.23
        Table_fai(177) = 0.227
        Table_fai(178) = 0.225
        Table_fai(179) = 0.223
        Table_fai(180) = 0.22
        Table_fai(181) = 0.218
        Table_fai(182) = 0.216
        Table_fai(183) = 0.214
        Table_fai(184) = 0.211
        Table_fai(185) = 0.209
        Table_fai(186) = 0.207
        Table_fai(187) = 0.205
        Table_fai(188) = 0.203
        Table_fai(189) = 0.201
        Table_fai(190) = 0.199
        Table_fai(191) = 0.197
        Table_fai(192) = 0.195
        Table_fai(193) = 0.193
        Table_fai(194) = 0.191
        Table_fai(195) = 0.189
        Table_fai(196) = 0.188
        Table_fai(197) = 0.186
        Table_fai(198) = 0.184
        Table_fai(199) = 0.182
        Table_fai(200) = 0.18
        Table_fai(201) = 0.179
        Table_fai(202) = 0.177
        Table_fai(203) = 0.175
        Table_fai(204) = 0.174
        Table_fai(205) = 0.172
        Table_fai(206) = 0.171
        Table_fai(207) = 0.169
        Table_fai(208) = 0.167
        Table_fai(209) = 0.166
        Table_fai(210) = 0.164
        Table_fai(211) = 0.163
        Table_fai(212) = 0.161
        Table_fai(213) = 0.16
        Table_fai(214) = 0.159
        Table_fai(215) = 0.157
        Table_fai(216) = 0.156
        Table_fai(217) = 0.154
        Table_fai(218) = 0.153
        Table_fai(219) = 0.152
        Table_fai(220) = 0.15
        Table_fai(221) = 0.149
        Table_fai(222) = 0.148
        Table_fai(223) = 0.146
        Table_fai(224) = 0.145
        Table_fai(225) = 0.144
        Table_fai(226) = 0.143
        Table_fai(227) = 0.141
        Table_fai(228) = 0.14
        Table_fai(229) = 0.139
        Table_fai(230) = 0.138
        Table_fai(231) = 0.137
        Table_fai(232) = 0.136
        Table_fai(233) = 0.135
        Table_fai(234) = 0.133
        Table_fai(235) = 0.132
        Table_fai(236) = 0.131
        Table_fai(237) = 0.13
        Table_fai(238) = 0.129
        Table_fai(239) = 0.128
        Table_fai(240) = 0.127
        Table_fai(241) = 0.126
        Table_fai(242) = 0.125
        Table_fai(243) = 0.124
        Table_fai(244) = 0.123
        Table_fai(245) = 0.122
        Table_fai(246) = 0.121
        Table_fai(247) = 0.12
        Table_fai(248) = 0.119
        Table_fai(249) = 0.118
        Table_fai(250) = 0.117

        ' Gydxt chooses where area Pph (cm²), section modulus Gph (cm³) and radius of gyration
        ' Gph0 (cm) come from. Types 0 to 2 read them from a ParamTable row, with type 0 using
        ' category 1 and types 1 and 2 using category 2 at different column indexes. Type 3
        ' derives them for a hollow rectangular tube from its dimensions in mm.
        If Gydxt = 0 Then '-- 型钢类型
            ParamTable.GetGangParam(1, Gydxn, tp1, ARs)
            Pph = ARs(6)
            Gph = ARs(9)
            Gph0 = ARs(10)
        ElseIf Gydxt = 1 Then
            ParamTable.GetGangParam(2, Gydxn, tp1, ARs)
            Pph = ARs(6)
            Gph = ARs(8)
            Gph0 = ARs(10)
        ElseIf Gydxt = 2 Then
            ParamTable.GetGangParam(2, Gydxn, tp1, ARs)
            Pph = ARs(6)
            Gph = ARs(11)
            Gph0 = ARs(13)
        ElseIf Gydxt = 3 Then '- 理论计算
            Dim B1, B2 As Single
            ' Inner dimensions after removing the wall on both sides; e.g. a 100 × 50 × 4 tube
            ' gives 92 × 42. Area = (5000 − 3864)/100 = 11.36 cm². Modulus = (100·50³ −
            ' 92·42³)/6/50/1000 = 18.95 cm³, taken about the axis across BoxB. Radius =
            ' 0.289·√(5683904/1136)/10 = 2.04 cm.
            B1 = BoxH - 2 * BoxT
            B2 = BoxB - 2 * BoxT
            Pph = (BoxH * BoxB - B1 * B2) / 100 ' cm2
            Gph = (BoxH * BoxB ^ 3 - B1 * B2 ^ 3) / 6 / BoxB / 1000 ' cm3
            Gph0 = 0.289 * ((BoxH * BoxB ^ 3 - B1 * B2 ^ 3) / (BoxH * BoxB - B1 * B2)) ^ 0.5 / 10 'cm
        End If

        ' Cantilever moment M = Q0·L1 in kN·m. Dividing by W in cm³ and multiplying by 1000 gives
        ' N/mm², because kN·m is 10⁶ N·mm and cm³ is 10³ mm³; e.g. 15.07 / 141 × 1000 = 106.9
        ' N/mm².
        Gph1 = BaiP * Lf
        Gph11 = Gph1 / Gph * 1000

        ' φb for the overall stability check. Rolled I-sections (type 0) get it from
        ' yTable.Get_Faib_GongGang. Types 1 and 2 compute 570bt/(l·h) with l in mm, and the
        ' 235/235 factor cancels; e.g. b = 48, t = 8.5, h = 100, l = 1300 gives 232560/130000 =
        ' 1.789. Box sections (type 3) leave Fb at 0; their stability result is never printed.
        If Gydxt = 0 Then
            Fb = yTable.Get_Faib_GongGang(Gydxn, Lf)
        ElseIf Gydxt = 1 Or Gydxt = 2 Then
            Lph = ARs1B(Gydxn)
            Tph0 = ARrhuo(Gydxn)
            Hph = ARryza(Gydxn)
            Fb = 570 * Lph * Tph0 * 235 / (Lf * 1000 * Hph * 235)
        End If

        ' Above 0.6, φb is replaced by 1.07 − 0.282/φb, e.g. 1.07 − 0.282/1.789 = 0.912. Otherwise
        ' φb is used as is. The stability stress is M/(φb·W) in N/mm².
        If Fb > 0.6 Then
            ff = 1.07 - 0.282 / Fb
            fph = Gph1 / (ff * Gph) * 1000
        Else
            ff = Fb
            fph = Gph1 / (Fb * Gph) * 1000
        End If

        ' Compression checks exist only for the tie-rod model. With iJH = 0, the variables in this
        ' block stay 0 and the report does not use them.
        If iJH = 1 Then
            If GSw = 0 Then
                ' Lamd is tan α of the front rod, rise over beam length; e.g. 0.8 / 1.3 = 0.615. A
                ' zero rise would divide by zero, so after warning the user the code substitutes
                ' 0.0001, which gives a huge but finite axial force. N = Q0/tan α, e.g. 11.59 /
                ' 0.615 = 18.84 kN.
                Lamd = Frb / Lf
                If Lamd = 0 Then
                    MsgBox("前支架上节点未高出横梁或太小，数据错误。")
                    Lamd = 0.0001
                End If
                BaiP1 = BaiP / Lamd
                xfi = (BaiP ^ 2 + BaiP1 ^ 2) ^ 0.5
                ' Slenderness λ = L/i with L converted from m to mm and i from cm to mm; e.g. 1300
                ' / 15.2 = 85.5. This selects the φ lookup branch below.
                theta = Lf * 1000 / (Gph0 * 10)
                If theta > 250 Then
                    Fai = 7320 / theta ^ 2
                Else
                    Fai = Table_fai(Int(theta))
                End If
                ' σ = N/(φA): kN/cm² times 10 gives N/mm²; e.g. 18.84 / 0.692 / 14.3 × 10 = 19.04
                ' N/mm².
                AngKB0 = BaiP1 / Fai / Pph * 10

                thetaY = Frb * 1000 / (Gph0 * 10)
                If thetaY > 250 Then
                    YFai = 7320 / thetaY ^ 2
                Else
                    YFai = Table_fai(Int(thetaY))
                End If
                yang = BaiP1 / YFai / Pph * 10
            Else
                Lamd = Frb / Lf
                Lamd11 = Frb / fvc
                If Lamd = 0 Then
                    MsgBox("前支架上节点未高出横梁或太小，数据错误。")
                    Lamd = 0.0001
                End If
                ' With two ropes, H1 and H2 are the sines of each rope angle, found from rise Frb
                ' over horizontal spans Lf and fvc. Dividing each sine by its tangent yields the
                ' cosine. For example, Frb = 0.8, Lf = 1.3, fvc = 0.6 give sin α1 = 0.524, cos α1
                ' = 0.852, sin α2 = 0.8 and cos α2 = 0.6.
                H1 = Frb / (Frb ^ 2 + Lf ^ 2) ^ 0.5
                H2 = Frb / (Frb ^ 2 + fvc ^ 2) ^ 0.5
                CosA1 = H1 / Lamd
                CosA2 = H2 / Lamd11
                ' Both ropes share one tension T = Q0/(sin α1 + sin α2); e.g. 11.59 / 1.324 =
                ' 8.754 kN. The axial force is T(cos α1 + cos α2) = 8.754 × 1.452 = 12.71 kN.
                xfi = BaiP / (H1 + H2)
                BaiP1 = xfi * (CosA1 + CosA2)
                ' The residual moment subtracts each rope's vertical pull times its lever arm from
                ' Q0·L1; e.g. 15.07 − 8.754 × 1.3 × 0.524 − 8.754 × 0.6 × 0.8 = 4.91 kN·m.
                pL = BaiP * Lf - xfi * Lf * H1 - xfi * fvc * H2
                SigM = pL / Gph * 1000
                ' Slenderness and buckling stress are computed as in the single-rod case, now
                ' using the two-rope axial force.
                theta = Lf * 1000 / (Gph0 * 10)
                If theta > 250 Then
                    Fai = 7320 / theta ^ 2
                Else
                    Fai = Table_fai(Int(theta))
                End If
                AngKB0 = BaiP1 / Fai / Pph * 10

                thetaY = Frb * 1000 / (Gph0 * 10)
                If thetaY > 250 Then
                    YFai = 7320 / thetaY ^ 2
                Else
                    YFai = Table_fai(Int(thetaY))
                End If
                yang = BaiP1 / YFai / Pph * 10
            End If
        End If

        Dim wp As clsWordNewApp
        ' All output goes through the shared WordApp instance. Both init calls use the same
        ' document name as the later SaveDocEX, so the name must stay consistent across the three.
        wp = WordApp
        wp.initDocEX("吊篮计算")
        wp.initDoc("吊篮计算")
        wp.WriteT1("高空电动吊篮计算书")
        wp.InsertLineString("依据规范:")
        SetDefault()
        wp.InsertLineString("《高处作业吊篮》GB/T 19155-2017")
        wp.InsertLineString("《建筑施工工具式脚手架安全技术规范》JGJ 202-2010")
        wp.InsertLineString("《建筑结构荷载规范》GB50009-2012")
        wp.InsertLineString("《钢结构设计标准》GB50017-2017")
        wp.WriteT2("一、 参数信息")
        wp.InsertString("         ")
        ' The sketch is chosen by model, anchorage and tie form. iJH = 0 has two pictures, by
        ' anchorage; iJH ≠ 0 has four, by anchorage and GSw. Each file name is appended to
        ' strBmpPath.
        If iJH = 0 Then
            If Gdxtint = 0 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.1.bmp", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.1.bmp", 100, 100, True, False)
            End If
        Else
            If Gdxtint = 0 Then
                If GSw = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.bmp", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.2.bmp", 100, 100, True, False)
                End If
            Else
                If GSw = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.bmp", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.2.bmp", 100, 100, True, False)
                End If
            End If
        End If
        wp.InsertLineString($"高空电动吊篮长为{ZH:f}m，宽为{GTB:f}m，高为{Gtph:f}m。")

        wp.InsertLineString($"吊篮前支架长为{Lf:f}m，后支架长为{Lr:f}m。")

        If Gdxtint = 0 Then
            wp.InsertLineString($"吊篮锚固类型采用配重悬挂，配重重量为{Gmw1:f}kN。")
        Else
            wp.InsertLineString($"吊篮锚固类型采用与主体结构拉结方式，拉环直径选用{myt:f}mm。")
        End If
        If Gydxt = 3 Then
            wp.InsertLineString($"吊篮支架悬挂横梁型钢选用{GtHzS:s}({BoxH:f}×{BoxB:f}×{BoxT:f}mm)。")
        Else
            wp.InsertLineString($"吊篮支架悬挂横梁型钢选用{GtHzS:s}，型钢型号为{sGangHao:s}。")
        End If
        wp.InsertLineString($"吊篮钢丝绳选用{sRope:s}，钢丝绳直径为{R:f}mm。")
        wp.InsertLineString($"吊篮自重为{Mw0:f}kN，钢丝绳自重为{Mw:f}kN，悬挑支架自重为{Pm:f}kN。")
        wp.InsertLineString($"吊篮施工均布荷载为{GSW0:f}kN/m2，基本风压为{GSwy:f}kPa。")
        wp.InsertLineString($"风荷载体型系数为{Gh0:f}，风荷载高度变化系数为{Gh20:f}。")
        wp.InsertLineString($"动荷载冲击系数为{Ng1:f}。")
        wp.WriteT2("二、 荷载计算")
        If iWind = 1 Then
            wp.InsertLineString($"风荷载标准值为 Wk=W0×Us×Uz ={GSwy:f}×{Gh0:f}×{Gh20:f}={GSwyWk:f}kN/m2。")
            wp.InsertLineString($"吊篮风荷载为 Qwk=Wk×F={GSwyWk:f}×{ZH:f}×{Gtph:f}={Mhw:f}kN。")
            wp.InsertLineString($"　　其中F为吊篮受风面积。")
        End If
        wp.InsertLineString($"施工活荷载标准值为 Qk=q×l×b={GSW0:f}×{ZH:f}×{GTB:f}={Mks:f}kN。")
        wp.InsertLineString($"竖向荷载标准值为 Q1=(Gk+Qk)/2=({Mw0:f}+{Mw:f}+{Mks:f})/2={Q1:f}kN。")
        wp.InsertLineString($"　　其中Q1 - 吊篮动力钢丝绳竖向荷载标准值(kN)")
        wp.InsertLineString($"　　  Gk - 吊篮及钢丝绳自重标准值(kN)")
        wp.InsertLineString($"　　  Qk - 施工活荷载标准值(kN)")
        wp.InsertLineString($"水平荷载标准值为 Q2=Qwk/2={Mhw:f}/2={Mhws:f}kN。")
        wp.InsertLineString($"　　其中Q2 - 吊篮动力钢丝绳水平荷载标准值(kN)")
        wp.InsertLineString($"　　  Qwk - 吊篮风荷载标准值(kN)")
        wp.InsertLineString("")
        wp.InsertLineString("吊篮使用时，动力钢丝绳所受拉力应按下式核算：")
        wp.InsertString("         ")
        ' In WriteZWL_U_D text, &…& and #…# wrap lowered and raised parts, as in Q&1&#2# for Q1
        ' squared and #0.5# for the square-root exponent.
        wp.WriteZWL_U_D($"Q&D&=K(Q&1&#2#+Q&2&#2#)#0.5#", True)
        wp.WriteZWL_U_D("　　其中Q&D& - 动力钢丝绳所受拉力的施工核算值(kN)", True)
        wp.WriteZWL_U_D("　　  K - 安全系数，规范规定取9", True)
        wp.WriteZWL_U_D($"  Q&D&=9.0×({Q1:f}#2#+{Mhws:f}#2#)#0.5# = {Gdxtf:f}kN。", True)
        wp.InsertLineString("")
        wp.InsertLineString("吊篮使用时，吊点承受载荷按下式计算：")
        wp.WriteZW("         ", False, False)
        wp.WriteZWL_U_D($"Q&0&=K&0&(Q&1&#2#+Q&2&#2#)#0.5#", True)
        wp.WriteZWL_U_D("　　其中Q&0& - 吊点处承受载荷(kN)", True)
        wp.WriteZWL_U_D("　　  K&0& - 动载荷冲击系数", True)
        wp.WriteZWL_U_D($"  Q&0&={Ng1:f}×({Q1:f}#2#+{Mhws:f}#2#)#0.5# = {BaiP:f}kN。", True)
        wp.InsertLineString("")
        wp.InsertLineString("支承悬挂机构前支架的结构所承受的集中荷载应按下式计算：")
        wp.WriteZWL_U_D("      N&0&=Q&0&(1+L&1&/L&2&)+G&0&       ", True)
        wp.WriteZWL_U_D("式中N&D& - 支承悬挂机构前支架的结构所承受的集中荷载(kN)", True)
        wp.WriteZWL_U_D("  Q&0& - 吊点处承受载荷(kN)", True)
        wp.WriteZWL_U_D("  G&0& - 悬挂横梁自重(kN)", True)
        wp.WriteZWL_U_D("  L&1& - 悬挂横梁前支架支撑点至吊篮吊点的长度(m)", True)
        wp.WriteZWL_U_D("  L&2& - 悬挂横梁前支架支撑点至后支架支撑点之间的长度(m)", True)
        wp.WriteZWL_U_D($"  N&0&={BaiP:f}×(1+{Lf:f}/{Lr:f})+{Pm:f} = {Szzl:f}kN。", True)

        wp.WriteT2("三、 后支架受力验算")

        ' Section three follows the anchorage type used in the calculation phase, so the printed
        ' formulas match how Kg1 and T0 were derived.
        If Gdxtint = 0 Then
            wp.WriteT3("1、 配重荷载验算")
            wp.InsertLineString("后支架采用加平衡重的形式，支承后支架结构所受集中荷载为：")
            wp.WriteZWL_U_D($"T=2×(Q&0&×L1/L2)=2×({BaiP:f}×{Lf:f}/{Lr:f}) = {Kg1:f}kN。", True)

            wp.InsertLineString($"实际配重为 T0={T0:f}kN")
            ' The comparison is strict, so T equal to T0 is reported as not satisfied and clears
            ' gblnOpt.
            If Kg1 < T0 Then
                wp.WriteW("T < T0，实际配重满足要求!", True, True, True)
            Else
                wp.WriteW("T > T0，实际配重不满足要求!", False, True, True)
                gblnOpt = False
            End If
            wp.WriteT3("2、 配重悬挂支架稳定性验算")
            wp.InsertLineString("    稳定性按下式验算： ")
            wp.WriteZWL_U_D("          C&wr&×W&ll&×L&0&≤M&w&×L&i&+S&wr&×L&b&", True)
            wp.WriteZWL_U_D("          即：C&wr&≤(M&w&×L&i&+S&wr&×L&b&)/(W&ll&×L&0&)", True)
            wp.WriteZWL_U_D("      C&wr& - 配重悬挂支架稳定系数，大于或等于3；", True)
            wp.WriteZWL_U_D("      W&ll& - 起升机构极限工作载荷；", True)
            wp.WriteZWL_U_D("      M&w& - 配重重量；", True)
            wp.WriteZWL_U_D("      S&wr& - 配重悬挂支架重量；", True)
            wp.WriteZWL_U_D("      L&0& - 配重悬挂支架外侧长度；", True)
            wp.WriteZWL_U_D("      L&b& - 支点到配重悬挂支架重心的距离；", True)
            wp.WriteZWL_U_D("      L&i& - 配重悬挂支架内侧长度。", True)
            wp.WriteZWL_U_D("", True)
            wp.WriteZWL_U_D($"    稳定力矩为M&w&×L&i&+S&wr&×L&b& = {Mwt:f}×{Li:f}+{Swr:f}×{Lb:f} = {Mww01:f} kN.m", True)
            wp.WriteZWL_U_D($"    倾覆力矩为W&ll&×L&0& = {Wll:f}×{L0:f} = {MT01:f} kN.m", True)
            wp.WriteZWL_U_D($"    稳定系数 C&wr& = {Mww01:f}/{MT01:f} = {Cwr:f}", True)
            ' The limit of 3 matches the printed definition of Cwr; a value of exactly 3 passes.
            If Cwr >= 3 Then
                wp.WriteW("配重悬挂支架稳定系数不小于3，满足要求!", True, True, True)
            Else
                wp.WriteW("配重悬挂支架稳定系数小于3，不满足要求!", False, True, True)
                gblnOpt = False
            End If

        Else '后支架采用与楼层结构拉结形式
            wp.InsertLineString("后支架采用与楼层结构拉结形式，支承后支架结构所受集中荷载为：")
            wp.WriteZWL_U_D($"T=3×(Q&0&×L1/L2)=3×({BaiP:f}×{Lf:f}/{Lr:f}) = {Kg1:f}kN。", True)
            wp.WriteZWL_U_D($"拉环允许最大拉力为 T0=2×65×3.14×{myt:f}#2#/4/1000 = {T0:f}kN", True)
            ' The tie-ring check uses the same strict test, and equality fails.
            If Kg1 < T0 Then
                wp.WriteW("T < T0，拉环强度满足要求!", True, True, True)
            Else
                wp.WriteW("T > T0，拉环强度不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If

        ' 3. 钢丝绳强度验算
        wp.WriteT2("四、 钢丝绳强度验算")
        ' The printed values come from Tmin and GYSHZ1 computed above; the rope passes only if QD
        ' is strictly below the allowable force.
        wp.WriteZWL_U_D($"钢丝绳破断拉力Fg= σ.πd#2#/4={GYSHZ:f}×π×{R:f}#2#/4 /1000= {Tmin:f}kN", True)
        wp.WriteZWL_U_D($"钢丝绳容许拉力[Fg]=nαFg={nRope:f}×{Alpha:f}×{Tmin:f} = {GYSHZ1:f}kN", True)
        wp.WriteZWL_U_D($"钢丝绳实际受拉力Q&D& = {Gdxtf:f}kN", True)
        If Gdxtf < GYSHZ1 Then
            wp.WriteW("钢丝绳实际受拉力小于容许拉力[Fg],满足要求!", True, True, True)
        Else
            wp.WriteW("钢丝绳实际受拉力大于容许拉力[Fg],不满足要求!", False, True, True)
            gblnOpt = False
        End If


        ' 4. 悬挂机构横梁验算
        wp.WriteT2("五、 悬挂机构横梁验算")
        ' The cantilever model prints a bending check against 205 N/mm² for tubes (type 3) and 215
        ' N/mm² for the other sections. The overall-stability check is printed only for types
        ' other than 3, using the φb source matching the type.
        If iJH = 0 Then
            wp.InsertLineString("悬挂机构横梁抗弯强度验算：")
            wp.WriteZWL_U_D($"    横梁截面型钢抵抗矩 W={Gph:f}cm#3#", True)
            wp.WriteZWL_U_D($"    横梁最大弯矩 M=Q&0&L1 = {BaiP:f}×{Lf:f} = {Gph1:f}kN.m", True)
            wp.WriteZWL_U_D($"    抗弯强度 σ= M/W = {Gph1:f}×10#6#/({Gph:f}×10#3#) = {Gph11:f}N/mm#2#", True)
            If Gydxt = 3 Then
                If Gph11 < 205 Then
                    wp.WriteW("    悬挂机构横梁抗弯强度 σ < [f]=205,满足要求!", True, True, True)
                Else
                    wp.WriteW("    悬挂机构横梁抗弯强度 σ > [f]=205,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If Gph11 < 215 Then
                    wp.WriteW("    悬挂机构横梁抗弯强度 σ < [f]=215,满足要求!", True, True, True)
                Else
                    wp.WriteW("    悬挂机构横梁抗弯强度 σ > [f]=215,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                wp.InsertLineString("悬挂机构横梁整体稳定性验算：")
                If Gydxt = 0 Then
                    wp.WriteZWL_U_D($"    横梁型钢选用工字钢，查钢结构规范参数表得到稳定性系数为φ&b&={Fb:f}", True)
                Else
                    wp.WriteZWL_U_D($"    横梁型钢选用槽钢，根据钢结构规范计算公式可得", True)
                    ' The span is printed converted to mm, and the yield ratio is printed as
                    ' 235/235, matching the computation of Fb.
                    wp.WriteZWL_U_D($"    φ&b&=(570bt/lh)×(235/f&y&)=(570×{Lph:f}×{Tph0:f}/{Lf * 1000:f}/{Hph:f})×(235/{235:f})={Fb:f}", True)
                End If
                If Fb > 0.6 Then
                    ' The corrected value is shown only when it was applied; otherwise ff already
                    ' equals φb in the next line.
                    wp.WriteZWL_U_D($"    由于φ&b&={Fb:f}>0.6，根据钢结构设计标准φ&b&=1.07-0.282/{Fb:f}={ff:f}", True)
                End If
                wp.WriteZWL_U_D($"    悬挂机构横梁强度σ=M/(φ&b&W)={Gph1:f}×10#6#/({ff:f}×{Gph:f}×10#3#)={fph:f}N/mm#2#", True)
                If fph < 215 Then
                    wp.WriteW("    悬挂机构横梁强度 σ < [f]=215,整体稳定性满足要求!", True, True, True)
                Else
                    wp.WriteW("    悬挂机构横梁强度 σ > [f]=215,整体稳定性不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
        Else
            ' The single tie rod gives the beam only an axial compression check. Its limit again
            ' depends on whether the section is a tube.
            If GSw = 0 Then
                wp.InsertLineString("悬挂机构横梁抗压强度验算：")
                wp.WriteZWL_U_D($"    横梁受轴向压力为 N=Q&0&/tanα={BaiP:f}/{Lamd:f} = {BaiP1:f}kN", True)
                wp.WriteZWL_U_D("　　其中α - 前拉杆与横梁的夹角。", True)
                wp.WriteZWL_U_D($"    长细比 λ=L/i = {Lf:f}×1000/({Gph0:f}×10) = {theta:f}", True)
                wp.WriteZWL_U_D($"    查表得 φ= {Fai:f}", True)
                wp.WriteZWL_U_D($"    压杆抗压强度 σ= N/φA = {BaiP1:f}×10#3#/({Fai:f}×{Pph:f}×10#2#) = {AngKB0:f}N/mm#2#", True)
                If Gydxt = 3 Then
                    If AngKB0 < 205 Then
                        wp.WriteW("    悬挂机构横梁抗压强度 σ < [f]=205,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗压强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If AngKB0 < 215 Then
                        wp.WriteW("    悬挂机构横梁抗压强度 σ < [f]=215,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗压强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If
            Else '两根拉绳
                ' Two ropes need both a bending check on the residual moment pL and an axial
                ' compression check. Each check is printed separately and can fail independently.
                wp.InsertLineString("悬挂机构横梁抗弯强度验算：")
                wp.InsertLineString("    两拉结点钢丝拉绳按相同规格考虑。")
                wp.WriteZWL_U_D($"    钢丝绳拉力为 T=Q&0&/(sinα&1&+sinα&2&)={BaiP:f}/({H1:f}+{H2:f}) = {xfi:f}kN", True)
                wp.WriteZWL_U_D("　　其中α&1& - 吊点处斜拉绳与横梁的夹角；α&2& - 横梁中部斜拉绳与横梁的夹角。", True)
                wp.WriteZWL_U_D($"    横梁截面型钢抵抗矩 W={Gph:f}cm#3#", True)
                wp.WriteZWL_U_D($"    横梁最大弯矩 M=Q&0&L&1&-TL&1&sinα&1&-TL&3&sinα&2& ", True)
                wp.WriteZWL_U_D($"       = {BaiP:f}×{Lf:f}-{xfi:f}×{Lf:f}×{H1:f}-{xfi:f}×{fvc:f}×{H2:f} = {pL:f}kN.m", True)
                wp.WriteZWL_U_D($"    抗弯强度 σ= M/W = {pL:f}×10#6#/({Gph:f}×10#3#) = {SigM:f}N/mm#2#", True)
                If Gydxt = 3 Then
                    If SigM < 205 Then
                        wp.WriteW("    悬挂机构横梁抗弯强度 σ < [f]=205,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗弯强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If SigM < 215 Then
                        wp.WriteW("    悬挂机构横梁抗弯强度 σ < [f]=215,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗弯强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If

                wp.InsertLineString("悬挂机构横梁轴心抗压强度验算：")
                wp.WriteZWL_U_D($"    横梁受轴向压力为 ", True)
                wp.WriteZWL_U_D($"        N=T×(cosα&1&+cosα&2&)={xfi:f}×({CosA1:f}+{CosA2:f}) = {BaiP1:f}kN", True)
                wp.WriteZWL_U_D($"    长细比 λ=L/i = {Lf:f}×1000/({Gph0:f}×10) = {theta:f}", True)
                wp.WriteZWL_U_D($"    查表得 φ= {Fai:f}", True)
                wp.WriteZWL_U_D($"    压杆抗压强度 σ= N/φA = {BaiP1:f}×10#3#/({Fai:f}×{Pph:f}×10#2#) = {AngKB0:f}N/mm#2#", True)
                If Gydxt = 3 Then
                    If AngKB0 < 205 Then
                        wp.WriteW("    悬挂机构横梁抗压强度 σ < [f]=205,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗压强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If AngKB0 < 215 Then
                        wp.WriteW("    悬挂机构横梁抗压强度 σ < [f]=215,满足要求!", True, True, True)
                    Else
                        wp.WriteW("    悬挂机构横梁抗压强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If

            End If
        End If

        ' The document is saved under the same name it was opened with; the local reference is
        ' released afterwards.
        wp.SetDefault()
        wp.SaveDocEX("吊篮计算")
        wp = Nothing
    End Sub
#End Region

End Class
