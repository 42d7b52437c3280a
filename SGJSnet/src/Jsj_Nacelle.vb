' Builds the calculation report for a suspended work platform and checks its supporting steelwork.
' WriteBook resets the shared pass flag gblnOpt and the diagram folder, then runs WriteNacelleJSJ
' for the nacelle form. WriteNacelleJSJ first reads all inputs through FindValue and getdata and
' computes every load, force and stress. Only then does it write the report sections in order, so
' every printed value must already be computed above the writing block. Each failed check writes
' its message with False as the second WriteW argument and clears gblnOpt. WriteBook adds the
' final success line only if the flag is still True.
Imports System.Math

Public Class Jsj_Nacelle
    Inherits ClsBK
    Const PI As Double = 3.141595
    ''' <summary>
    ''' Inserts the layout diagrams into the report. The file name is chosen from the anchorage
    ''' type, the layout type and the stay arrangement.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Set by WriteBook before any diagram is inserted. File names are appended with no separator,
    ''' so the configured path must already end with one.
    ''' </summary>
    Dim strBmpPath As String
    ''' <summary>
    ''' Entry point for the report. It reads the form's name to pick the calculation to run.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, clsForm As Object)
        Dim sKey As Object
        ' Reset before every run because the checks only ever set it to False. Without this, a
        ' failure left over from an earlier report would suppress the success line.
        gblnOpt = True
        strBmpPath = strCFG_Path

        ' clsForm is late-bound, so it must expose a Name property. UCase makes the match
        ' case-insensitive, and a form with any other name writes nothing.
        sKey = UCase(clsForm.Name)
        Select Case sKey
            ' The success line depends only on gblnOpt, so it is also written when WriteNacelleJSJ
            ' returned early at the account test with no failure recorded.
            Case "FRMNACELLE" : WriteNacelleJSJ(strWork_Path) : If gblnOpt = True Then WriteW("高处作业吊篮计算满足要求！", , True, True)
        End Select

    End Sub
    ''' <summary>
    ''' Reads inputs, computes all results, then writes sections one to five. Sections that print a
    ''' value rely on the matching branch above having set it; a value from a branch that did not
    ''' run keeps its Single default of 0.
    ''' </summary>
    Private Sub WriteNacelleJSJ(ByVal strWork As String)
        Dim Jsjxs%, L1!, L2!, Jsjk!, Jsjg!, Lq2!, jsjqgz!
        Dim l3!, L4!, W1!, Wk1!

        Dim Jsjqf%, Jsjhlx%, Jsjhxh%, Jsjgy%, Jsjzjx%, Jsjkzx%, Jsjcx_l%, Jsjfcf%
        Dim Jsjqfs, Jsjhlxs, Jsjhxhs, Jsjgys, Jsjzxs As String
        Dim d, d1, d2, d3, Jsjzjxs, Jsjkzxs, Jsjcx_f, Jsjz, Jsjg_g, Jsjt, j_q1, w1m, M0Z, J_Us As Single
        Dim j_w1, j_e1, j_f1, j_Ls, J_s4 As Single
        Dim J_ws, J_Pp, J_Ps, J_pg, J_Pk, J_Pkh, J_Ps4, J_Tc, J_Tg, J_M1, J_M, J_Mh, J_xs, J_Pgk, J_Pgkg As Single
        Dim J_Lggy!
        Dim hf!
        Dim J_Fai, J_Fai3, Azi1, f1, f2, azi2 As Single

        Dim Jm5, Jm10, Jm11, Jm12, Jm13, jm14, jm15, jm17 As Single
        Dim J_Mmax, J_Ssgz, J_Faib, J_Ssgz1, J_N1, J_N2, J_N3, J_N4, J_M2, J_N2s, J_SGQ As Single

        Dim chW As Single()
        Dim chWy As Single()
        Dim gzW As Single()
        Dim chL As Single()
        Dim chA As Single()
        Dim chg As Single()
        Dim epFai As Double()

        Dim Lxh%

        '--------------------
        Jsjxs = getdata(FindValue("吊篮计算形式", ""))

        ' Lq2 is the height of the front support's top node above the beam. With L2 and L4 it sets
        ' the stay geometry, and zero triggers the guards in the support-frame branch.
        Lq2 = c2dbl(getdata(FindValue("横梁至前支架上支点的高度", "")))
        jsjqgz = c2dbl(getdata(FindValue("动荷载冲击系数", "")))

        ' Lxh 0 means one hanging point on the beam. Any other value selects the two-stay
        ' calculation, which also uses L4.
        Lxh = getdata(FindValue("横梁前端拉结形式", ""))
        L4 = c2dbl(getdata(FindValue("吊篮前支架至第二拉结点距离", "")))

        L1 = c2dbl(getdata(FindValue("吊篮计算吊篮长", "")))
        Jsjk = c2dbl(getdata(FindValue("吊篮计算吊篮宽", "")))
        Jsjg = c2dbl(getdata(FindValue("吊篮计算吊篮高", "")))

        L2 = c2dbl(getdata(FindValue("吊篮前支架长度", "")))
        l3 = c2dbl(getdata(FindValue("吊篮后支架长度", "")))
        ' Jsjqf 0 selects the counterweight check using W1. Any other value selects the
        ' anchor-ring check using diameter d.
        Jsjqf = getdata(FindValue("吊篮锚固类型", ""))
        Jsjqfs = getdata(FindValue("吊篮锚固类型s", ""))

        W1 = c2dbl(getdata(FindValue("吊篮配重重量", "")))
        d = c2dbl(getdata(FindValue("吊篮拉环直径", "")))

        ' Jsjhlx picks the section family 0–3 and Jsjhxh picks the size within it. For families 1
        ' and 2, Jsjhxh indexes the 30-entry tables chA, chL and chg, so it must be 0–29.
        Jsjhlx = c2dbl(getdata(FindValue("吊篮悬挂横梁型钢类型", "")))
        Jsjhlxs = getdata(FindValue("吊篮悬挂横梁型钢类型s", ""))

        Jsjhxh = c2dbl(getdata(FindValue("吊篮悬挂横梁型钢型号", "")))
        Jsjhxhs = getdata(FindValue("吊篮悬挂横梁型钢型号s", ""))

        d1 = c2dbl(getdata(FindValue("吊篮方钢管截面长", "")))
        d2 = c2dbl(getdata(FindValue("吊篮方钢管截面宽", "")))
        d3 = c2dbl(getdata(FindValue("吊篮方钢管截面厚", "")))

        Jsjgy = c2dbl(getdata(FindValue("吊篮钢丝绳型号", "")))
        Jsjgys = getdata(FindValue("吊篮钢丝绳型号s", ""))

        Jsjzjx = c2dbl(getdata(FindValue("吊篮钢丝绳直径", "")))
        ' The numeric "s" values are the ones used in the rope-strength formula and printed in the
        ' report.
        Jsjzjxs = c2dbl(getdata(FindValue("吊篮钢丝绳直径s", "")))

        Jsjkzx = c2dbl(getdata(FindValue("吊篮公称抗拉强度", "")))
        Jsjzxs = getdata(FindValue("吊篮公称抗拉强度s", ""))
        Jsjkzxs = c2dbl(Jsjzxs)


        Jsjcx_f = c2dbl(getdata(FindValue("吊篮不均匀系数", "")))

        Jsjcx_l = getdata(FindValue("吊篮单榀挑架钢丝绳数量", ""))
        Jsjz = c2dbl(getdata(FindValue("吊篮自重", "")))
        Jsjg_g = c2dbl(getdata(FindValue("吊篮钢丝绳自重", "")))
        Jsjt = c2dbl(getdata(FindValue("吊篮悬挑梁自重", "")))


        j_q1 = c2dbl(getdata(FindValue("吊篮均布荷载", "")))
        w1m = c2dbl(getdata(FindValue("吊篮基本风压", "")))
        ' Only 1 adds wind. Otherwise J_ws keeps 0, so J_pg is 0 and the rope force reduces to the
        ' vertical load times the factor.
        Jsjfcf = c2dbl(getdata(FindValue("吊篮是否计算风载", "")))
        M0Z = c2dbl(getdata(FindValue("吊篮风荷载高度变化系数", "")))
        J_Us = c2dbl(getdata(FindValue("吊篮风荷载体型系数", "")))
        '
        j_w1 = W1
        j_e1 = L2
        j_f1 = l3
        ' The beam self weight is taken to act at the mid-length of the whole beam, measured from
        ' the front fulcrum.
        j_Ls = (l3 - L2) / 2
        ' With L2 = 1.5 and l3 = 4.5, j_Ls = (4.5 − 1.5)/2 = 1.5 m. J_s4 is the beam weight that
        ' acts at that arm in J_M.
        J_s4 = Jsjt

        ' Example: 0.45 × 1.3 × 1.0 = 0.585 kN/m². With L1 = 6 and Jsjg = 2, J_ws = 7.02 kN and
        ' J_pg = 3.51 kN.
        Wk1 = w1m * J_Us * M0Z '风荷载标准值
        If Jsjfcf = 1 Then J_ws = Wk1 * L1 * Jsjg '吊篮风荷载
        J_Pp = j_q1 * L1 * Jsjk '竖向荷载值 
        ' Platform weight, rope weight and live load are shared by the two hoist ropes. Example: 6
        ' + 0.5 + 1 × 6 × 0.7 = 10.7, so J_Ps = 5.35 kN.
        J_Ps = (Jsjz + Jsjg_g + J_Pp) / 2 '吊篮动力钢丝绳竖向荷载标准值
        J_pg = J_ws / 2 '吊篮动力钢丝绳水平荷载标准值

        '1吊篮使用时，动力钢丝绳所受拉力按下式核算 
        If Pow(J_Ps, 2) + Pow(J_pg, 2) < 0 Then
            J_Pk = 0
            MsgBox("荷载输入有错，计算结果异常，请检查！")
        Else
            ' Both values scale the resultant of vertical and horizontal load. J_Pk uses the input
            ' impact factor and drives the beam and support checks. J_Pkh uses a fixed 9 and is
            ' what the rope check compares. Example: √(5.35² + 3.51²) = 6.40, so a factor of 2
            ' gives 12.80 and 9 gives 57.59.
            J_Pk = jsjqgz * Pow((Pow(J_Ps, 2) + Pow(J_pg, 2)), 0.5) '吊篮动力钢丝绳所受拉力的施工核算值 
            J_Pkh = 9 * Pow((Pow(J_Ps, 2) + Pow(J_pg, 2)), 0.5) '吊篮动力钢丝绳所受拉力核算值     
        End If
        ' Example: 12.80 × (1 + 1.5/4.5) + 1 = 18.07 kN, with a beam weight of 1 kN.
        J_Ps4 = J_Pk * (1 + L2 / l3) + Jsjt '悬挂横梁承受竖向压力
        '
        If Jsjqf = 0 Then '配重悬挂
            ' The rear force is the lever ratio of the front load, times 2 for counterweight and 3
            ' for the anchored ring below. Example: 2 × 12.80 × 1.5/4.5 = 8.53 kN.
            J_Tc = 2 * (J_Pk * L2 / l3) '用吊篮时前悬挂机构后支承点的拉压力（+为压，-为拉）
            J_Tg = W1 '平衡重型
            J_M1 = J_Pk '等效计算弯矩
            ' The stabilizing moment is counterweight × rear arm plus beam weight acting at the
            ' beam centroid, measured from the fulcrum.
            J_M = j_w1 * j_f1 + J_s4 * j_Ls '挑架尾部稳定力矩 
            ' Example: with W1 = 10, J_M = 10 × 4.5 + 1 × 1.5 = 46.5 and J_Mh = 12.80 × 1.5 =
            ' 19.2. J_xs is then 2.42, which fails the minimum of 3.
            J_Mh = J_M1 * j_e1 '倾覆力矩
            J_xs = J_M / J_Mh  'KT2.是指后配重悬挂支架稳定系数
        Else
            J_Tc = 3 * (J_Pk * L2 / l3) '用吊篮时前悬挂机构后支承点的拉压力（+为压，-为拉）
            ' The allowed ring force depends only on d squared, so doubling d quadruples J_Tg.
            J_Tg = 408.40735 * Pow(d, 2) / 4 / 1000 '平衡重型
        End If

        '2钢丝绳强度验算    
        J_Pgk = (Jsjkzxs * 3.1415926 * Pow(Jsjzjxs, 2) / 4) / 1000   '钢丝绳破断拉力Fg(kN) 
        ' Example: 84.95 × 0.82 × 2 ropes = 139.3 kN. This is compared against J_Pkh, not J_Pk.
        J_Pgkg = J_Pgk * Jsjcx_f * Jsjcx_l   '钢丝绳容许拉力[Fg]=nαFg 
        '

        Dim strPicPath$
        strPicPath = ""

        ' Holds indices 0–20 filled by GetGangParam. Each section family reads different indices
        ' for area, modulus and radius.
        Dim gg(20) As Double

        chW = New Single() {10.4, 16.12, 25.3, 39.7, 62.14, 80.5, 87.1, 108.3, 116.8, 141.4,
                            152.2, 178, 191.4, 217.6, 233.8, 269.6, 282.4, 295.2, 340.3, 366.5,
                            392.6, 474.9, 509.1, 543.1, 659.7, 702.9, 746.1, 878.9, 932.2, 985.6}
        chWy = New Single() {3.55, 4.5, 5.79, 7.8, 10.24, 13.01, 14.12, 16.3, 17.55, 20.03,
                             21.52, 24.2, 25.88, 28.17, 30.05, 30.61, 32.66, 35.93, 35.72, 37.93,
                             40.3, 46.47, 49.16, 52.64, 63.54, 66.85, 70.02, 78.83, 82.52, 86.19}
        gzW = New Single() {49, 77.53, 102, 141, 185, 237, 250, 309, 325, 401.88,
                            422.72, 508.15, 534.29, 692.2, 726.33, 760.47, 875, 919, 962, 1090,
                            1140, 1190, 1430, 1500, 1570, 1860, 1940, 2080, 2342.31, 2446.69,
                            2551.41, 2981.47, 3163.38, 3298.42}
        ' chA, chL and chg are parallel tables with one entry per size index Jsjhxh. They feed the
        ' channel stability formula.
        chA = New Single() {50, 63, 80, 100, 126, 140, 140, 160, 160, 180,
                            180, 200, 200, 220, 220, 250, 250, 250, 280, 280,
                            280, 320, 320, 320, 360, 360, 360, 400, 400, 400}
        chL = New Single() {37, 40, 43, 48, 53, 58, 60, 63, 65, 68,
                            70, 73, 75, 77, 79, 78, 80, 82, 82, 84,
                            86, 88, 90, 92, 96, 98, 100, 100, 102, 104}
        chg = New Single() {7, 7.5, 8, 8.5, 9, 9.5, 9.5, 10, 10, 10.5,
                            10.5, 11, 11, 11.5, 11.5, 12, 12, 12, 12.5, 12.5,
                            12.5, 14, 14, 14, 16, 16, 16, 18, 18, 18}
        ' 251 buckling factors indexed by the integer slenderness 0–250, falling from 1.
        ' Slenderness above 250 uses the formula branch instead, so any index used stays in range.
        epFai = New Double() {1, 0.997, 0.995, 0.992, 0.989, 0.987, 0.984, 0.981, 0.979, 0.976,
                              0.974, 0.971, 0.968, 0.966, 0.963, 0.96, 0.958, 0.955, 0.952, 0.949,
                              0.947, 0.944, 0.941, 0.938, 0.936, 0.933, 0.93, 0.927, 0.924, 0.921,
                              0.918, 0.915, 0.912, 0.909, 0.906, 0.903, 0.899, 0.896, 0.893, 0.889,
                              0.886, 0.882, 0.879, 0.875, 0.872, 0.868, 0.864, 0.861, 0.858, 0.855,
                              0.852, 0.849, 0.846, 0.843, 0.839, 0.836, 0.832, 0.829, 0.825, 0.822,
                              0.818, 0.814, 0.81, 0.806, 0.802, 0.797, 0.793, 0.789, 0.784, 0.779,
                              0.775, 0.77, 0.765, 0.76, 0.755, 0.75, 0.744, 0.739, 0.733, 0.728,
                              0.722, 0.716, 0.71, 0.704, 0.698, 0.692, 0.686, 0.68, 0.673, 0.667,
                              0.661, 0.654, 0.648, 0.641, 0.634, 0.626, 0.618, 0.611, 0.603, 0.595,
                              0.588, 0.58, 0.573, 0.566, 0.558, 0.551, 0.544, 0.537, 0.53, 0.523,
                              0.516, 0.509, 0.502, 0.496, 0.489, 0.483, 0.476, 0.47, 0.464, 0.458,
                              0.452, 0.446, 0.44, 0.434, 0.428, 0.423, 0.417, 0.412, 0.406, 0.401,
                              0.396, 0.391, 0.386, 0.381, 0.376, 0.371, 0.367, 0.362, 0.357, 0.353,
                              0.349, 0.344, 0.34, 0.336, 0.332, 0.328, 0.324, 0.32, 0.316, 0.312,
                              0.308, 0.305, 0.301, 0.298, 0.294, 0.291, 0.287, 0.284, 0.281, 0.277,
                              0.274, 0.271, 0.268, 0.265, 0.262, 0.259, 0.256, 0.253, 0.251, 0.248,
                              0.245, 0.243, 0.24, 0.237, 0.235, 0.232, 0.23, 0.227, 0.225, 0.223,
                              0.22, 0.218, 0.216, 0.214, 0.211, 0.209, 0.207, 0.205, 0.203, 0.201,
                              0.199, 0.197, 0.195, 0.193, 0.191, 0.189, 0.188, 0.186, 0.184, 0.182,
                              0.18, 0.179, 0.177, 0.175, 0.174, 0.172, 0.171, 0.169, 0.167, 0.166,
                              0.164, 0.163, 0.161, 0.16, 0.159, 0.157, 0.156, 0.154, 0.153, 0.152,
                              0.15, 0.149, 0.148, 0.146, 0.145, 0.144, 0.143, 0.141, 0.14, 0.139,
                              0.138, 0.137, 0.136, 0.135, 0.133, 0.132, 0.131, 0.13, 0.129, 0.128,
                              0.127, 0.126, 0.125, 0.124, 0.123, 0.122, 0.121, 0.12, 0.119, 0.118,
                              0.117}

        '3悬挂机构横梁验算 
        If Jsjhlx = 0 Then
            ' Per the report text, J_Lggy is the section modulus in cm³, jm11 the area in cm² and
            ' Jm10 the radius of gyration in cm.
            GetGangParam(1, Jsjhxh, strPicPath, gg)
            jm11 = gg(6)
            J_Lggy = gg(9)
            Jm10 = gg(10)

        ElseIf Jsjhlx = 1 Then
            ' Families 1 and 2 fill gg from the same table number but read the modulus and radius
            ' from different indices.
            GetGangParam(2, Jsjhxh, strPicPath, gg)
            jm11 = gg(6)
            J_Lggy = gg(8)
            Jm10 = gg(10)

        ElseIf Jsjhlx = 2 Then '角钢
            GetGangParam(2, Jsjhxh, strPicPath, gg)
            jm11 = gg(6)
            J_Lggy = gg(11)
            Jm10 = gg(13)

        ElseIf Jsjhlx = 3 Then '方/矩形钢管
            Dim hs As Single
            Dim ws As Single
            ' Hollow tube example: 50 × 50 × 3 gives hs = ws = 44 and area (2500 − 1936)/100 =
            ' 5.64 cm².
            hs = d1 - 2 * d3
            ws = d2 - 2 * d3
            jm11 = (d1 * d2 - hs * ws) / 100  '截面积
            ' Same tube: (50 × 125000 − 44 × 85184)/6/50/1000 = 8.34 cm³.
            J_Lggy = (d1 * (Pow(d2, 3)) - hs * (Pow(ws, 3))) / 6 / d2 / 1000  '截面矩
            ' Same tube: 0.289 × √(2501904/564)/10 = 1.93 cm.
            Jm10 = 0.289 * Pow(((d1 * Pow(d2, 3) - hs * Pow(ws, 3)) / (d1 * d2 - hs * ws)), 0.5) / 10  '杆件的回转半径i
        End If

        ' Cantilever moment of the hanging load about the front support. kN·m over cm³ times 1000
        ' gives N/mm².
        J_Mmax = J_Pk * L2   '梁中最大弯矩
        J_Ssgz = J_Mmax / J_Lggy * 1000

        If Jsjhlx = 0 Then '
            ' I-beams take the stability factor from Get_Faib_GongGang for span L2. Family 3 has
            ' no branch and leaves J_Faib at 0, and no stability output is written for that
            ' family.
            J_Faib = Get_Faib_GongGang(Jsjhxh, L2)
        ElseIf Jsjhlx = 1 Or Jsjhlx = 2 Then
            jm15 = chL(Jsjhxh)
            jm17 = chg(Jsjhxh)
            jm14 = chA(Jsjhxh)
            ' The 235 terms cancel. Example: index 2 gives 570 × 43 × 8/(1500 × 80) = 1.634.
            J_Faib = 570 * jm15 * jm17 * 235 / (L2 * 1000 * jm14 * 235)
        Else '(Jsjhlx = 3) 
        End If
        '
        If J_Faib > 0.6 Then
            ' Values above 0.6 are reduced. Example: 1.07 − 0.282/1.634 = 0.897, and the moment is
            ' divided by that times the modulus.
            J_Fai = 1.07 - 0.282 / J_Faib
            J_Ssgz1 = J_Mmax / (J_Fai * J_Lggy) * 1000
        Else
            J_Fai = J_Faib
            J_Ssgz1 = J_Mmax / (J_Faib * J_Lggy) * 1000
        End If


        If Jsjxs = 1 Then '挑支架式
            If Lxh = 0 Then '悬挂机构横梁只用一个吊点
                ' hf is the stay slope height over length. A zero height is replaced by 0.0001
                ' after the message, so the following division still runs.
                hf = Lq2 / L2
                If hf = 0 Then
                    MsgBox("前支架上节点未高出横梁或太小，数据错误。")
                    hf = 0.0001
                End If
                ' Example: Lq2 = 0.9 and L2 = 1.5 give hf = 0.6, so J_N1 = 12.80/0.6 = 21.33 kN.
                J_N1 = J_Pk / hf '横梁轴向压力
                J_N2 = Pow((Pow(J_Pk, 2) + Pow(J_N1, 2)), 0.5) '前支架压力

                ' Metres and centimetres are both converted to mm. Example: 1500/(1.93 × 10) =
                ' 77.7, Int gives 77, and epFai(77) = 0.739.
                Jm5 = L2 * 1000 / (Jm10 * 10)
                If Jm5 > 250 Then
                    ' The table ends at 250, so larger slenderness uses this formula instead.
                    J_Fai3 = 7320 / Pow((Jm5), 2)
                Else
                    J_Fai3 = epFai(Int(Jm5))
                End If
                ' kN per cm² times 10 gives N/mm².
                J_SGQ = (J_N1 / J_Fai3) / jm11 * 10 '悬挂机构横梁抗压强度
                '
                Azi1 = Lq2 * 1000 / (Jm10 * 10)
                If Azi1 > 250 Then
                    azi2 = 7320 / Pow((Azi1), 2)
                Else
                    azi2 = epFai(Int(Azi1))
                End If
                f1 = (J_N1 / azi2) / jm11 * 10
            Else '悬挂机构横梁有三个以上吊点
                hf = Lq2 / L2 '前支架上节点离横梁距离(前支架高度/前支架长度) 
                ' f2 is the slope of the second stay to the point L4 from the front support.
                f2 = Lq2 / L4
                If hf = 0 Then
                    MsgBox("前支架上节点未高出横梁或太小，数据错误。")
                    hf = 0.0001
                End If
                ' Sines of the two stay angles. Example: Lq2 = 0.9, L2 = 1.5 and L4 = 0.75 give
                ' 0.5145 and 0.7682.
                Jm12 = Lq2 / Pow((Pow(Lq2, 2) + Pow(L2, 2)), 0.5) '后斜拉绳夹角
                Jm13 = Lq2 / Pow((Pow(Lq2, 2) + Pow(L4, 2)), 0.5) '前斜拉绳夹角
                ' Sine over tangent gives the cosine, so J_N4 and J_N3 are the two cosines printed
                ' in the axial-force line.
                J_N4 = Jm12 / hf '后拉杆拉力
                J_N3 = Jm13 / f2 '前拉杆拉力
                ' Both stays carry the same tension T. Example: 12.80/(0.5145 + 0.7682) = 9.98 kN.
                J_N2 = J_Pk / (Jm12 + Jm13) '吊点处拉力 
                J_N1 = J_N2 * (J_N4 + J_N3) '
                ' The vertical parts of both stays relieve the cantilever moment. Example: 19.2 −
                ' 9.98 × 1.5 × 0.5145 − 9.98 × 0.75 × 0.7682 = 5.75 kN·m.
                J_M2 = J_Pk * L2 - J_N2 * L2 * Jm12 - J_N2 * L4 * Jm13 '悬挂机构横梁最大弯矩 
                J_N2s = J_M2 / J_Lggy * 1000
                Jm5 = L2 * 1000 / (Jm10 * 10)
                If Jm5 > 250 Then
                    J_Fai3 = 7320 / Pow((Jm5), 2)
                Else
                    J_Fai3 = epFai(Int(Jm5))
                End If
                J_SGQ = (J_N1 / J_Fai3) / jm11 * 10 '悬挂机构横梁抗压强度
                Azi1 = Lq2 * 1000 / (Jm10 * 10)
                If Azi1 > 250 Then
                    azi2 = 7320 / Pow((Azi1), 2)
                Else
                    azi2 = epFai(Int(Azi1))
                End If
                f1 = J_N1 / azi2 / jm11 * 10 '拉杆抗压强度
            End If
        End If


        ' From here on the method only writes results. The order of calls sets the order of
        ' sections in the report.
        WriteT1("高空电动吊篮计算书")
        SetHead_2()
        '
        WriteZWL("依据规范:")
        SetDefault()
        WriteZWL("《高处作业吊篮》GB/T 19155-2017")
        WriteZWL("《建筑施工工具式脚手架安全技术规范》JGJ 202-2010")
        WriteZWL("《建筑结构荷载规范》GB50009-2012")
        WriteZWL("《钢结构设计标准》GB50017-2017") '
        '
        WriteT2("一、 参数信息")
        WriteZW("         ")
        ' Layout type, anchorage and stay arrangement together choose one of six diagrams.
        If Jsjxs = 0 Then
            If Jsjqf = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.1.bmp", 100, 100)
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.1.bmp", 100, 100)
            End If
        Else
            If Jsjqf = 0 Then
                If Lxh = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.bmp", 100, 100)
                Else
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.2.2.bmp", 100, 100)
                End If
            Else
                If Lxh = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.bmp", 100, 100)
                Else
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "dl.0.4.2.bmp", 100, 100)
                End If
            End If
        End If
        WriteZWL(String.Format("高空电动吊篮长为{0:f}m，宽为{1:f}m，高为{2:f}m。", L1, Jsjk, Jsjg))
        WriteZWL(String.Format("吊篮前支架长为{0:f}m，后支架长为{1:f}m。", L2, l3))
        If Jsjqf = 0 Then
            WriteZWL(String.Format("吊篮锚固类型采用配重悬挂，配重重量为{0:f}kN。", (W1)))
        Else
            WriteZWL(String.Format("吊篮锚固类型采用与主体结构拉结方式，拉环直径选用{0:f}mm。", (d)))
        End If

        If Jsjhlx = 3 Then
            WriteZWL(String.Format("吊篮支架悬挂横梁型钢选用{0:s}({1:f}×{2:f}×{3:f}mm)。", Jsjhlxs, d1, d2, d3))
        Else

            WriteZWL(String.Format("吊篮支架悬挂横梁型钢选用{0:s}，型钢型号为{1:s}。", Jsjhlxs, Jsjhxhs))
        End If

        WriteZWL(String.Format("吊篮钢丝绳选用{0:s}，钢丝绳直径为{1:f}mm。", Jsjgys, (Jsjzjxs)))
        WriteZWL(String.Format("吊篮自重为{0:f}kN，钢丝绳自重为{1:f}kN，悬挑支架自重为{2:f}kN。", (Jsjz), (Jsjg_g), (Jsjt)))
        WriteZWL(String.Format("吊篮施工均布荷载为{0:f}kN/m2，基本风压为{1:f}kPa。", (j_q1), (w1m)))
        WriteZWL(String.Format("风荷载体型系数为{0:f}，风荷载高度变化系数为{1:f}。", (J_Us), (M0Z)))
        WriteZWL(String.Format("动荷载冲击系数为{0:f}。", (jsjqgz)))
        '
        WriteT2("二、 荷载计算")
        ' Wind lines appear only when wind was included. The horizontal-load line below still
        ' prints, showing 0 when wind is off.
        If Jsjfcf = 1 Then
            WriteZWL(String.Format("风荷载标准值为 Wk=W0×Us×Uz ={0:f}×{1:f}×{2:f}={3:f}kN/m2。", w1m, J_Us, M0Z, Wk1))
            WriteZWL(String.Format("吊篮风荷载为 Qwk=Wk×F={0:f}×{1:f}×{2:f}={3:f}kN。", Wk1, L1, Jsjg, J_ws))
            WriteZWL(String.Format("　　其中F为吊篮受风面积。"))
        End If
        WriteZWL(String.Format("施工活荷载标准值为 Qk=q×l×b={0:f}×{1:f}×{2:f}={3:f}kN。", j_q1, L1, Jsjk, J_Pp))
        WriteZWL(String.Format("竖向荷载标准值为 Q1=(Gk+Qk)/2=({0:f}+{1:f}+{2:f})/2={3:f}kN。", Jsjz, Jsjg_g, J_Pp, J_Ps))
        WriteZWL(String.Format("　　其中Q1 - 吊篮动力钢丝绳竖向荷载标准值(kN)"))
        WriteZWL(String.Format("　　  Gk - 吊篮及钢丝绳自重标准值(kN)"))
        WriteZWL(String.Format("　　  Qk - 施工活荷载标准值(kN)"))
        WriteZWL(String.Format("水平荷载标准值为 Q2=Qwk/2={0:f}/2={1:f}kN。", J_ws, J_pg))
        WriteZWL(String.Format("　　其中Q2 - 吊篮动力钢丝绳水平荷载标准值(kN)"))
        WriteZWL(String.Format("　　  Qwk - 吊篮风荷载标准值(kN)"))

        WriteZWL("")
        WriteZWL("吊篮使用时，动力钢丝绳所受拉力应按下式核算：")
        WriteZW("         ")
        WriteZWL_U_D(String.Format("Q&D&=K(Q&1&#2#+Q&2&#2#)#0.5#"))
        WriteZWL_U_D("　　其中Q&D& - 动力钢丝绳所受拉力的施工核算值(kN)")
        WriteZWL_U_D("　　  K - 安全系数，规范规定取9")
        ' The printed factor 9 matches the constant used for J_Pkh.
        WriteZWL_U_D(String.Format("  Q&D&=9.0×({0:f}#2#+{1:f}#2#)#0.5# = {2:f}kN。", J_Ps, J_pg, J_Pkh))

        WriteZWL("")
        WriteZWL("吊篮使用时，吊点承受载荷按下式计算：")
        WriteZW("         ")
        WriteZWL_U_D(String.Format("Q&0&=K&0&(Q&1&#2#+Q&2&#2#)#0.5#"))
        WriteZWL_U_D("　　其中Q&0& - 吊点处承受载荷(kN)")
        WriteZWL_U_D("　　  K&0& - 动载荷冲击系数")
        WriteZWL_U_D(String.Format("  Q&0&={0:f}×({1:f}#2#+{2:f}#2#)#0.5# = {3:f}kN。", jsjqgz, J_Ps, J_pg, J_Pk))

        WriteZWL("")
        WriteZWL("支承悬挂机构前支架的结构所承受的集中荷载应按下式计算：")
        WriteZWL_U_D("      N&0&=Q&0&(1+L&1&/L&2&)+G&0&       ") '
        WriteZWL_U_D("式中N&D& - 支承悬挂机构前支架的结构所承受的集中荷载(kN)")
        WriteZWL_U_D("  Q&0& - 吊点处承受载荷(kN)")
        WriteZWL_U_D("  G&0& - 悬挂横梁自重(kN)")
        WriteZWL_U_D("  L&1& - 悬挂横梁前支架支撑点至吊篮吊点的长度(m)")
        WriteZWL_U_D("  L&2& - 悬挂横梁前支架支撑点至后支架支撑点之间的长度(m)")
        WriteZWL_U_D(String.Format("  N&0&={0:f}×(1+{1:f}/{2:f})+{3:f} = {4:f}kN。", J_Pk, L2, l3, Jsjt, J_Ps4))
        '
        WriteT2("三、 后支架受力验算")
        If Jsjqf = 0 Then
            WriteT3("1、 配重荷载验算")
            WriteZWL("后支架采用加平衡重的形式，支承后支架结构所受集中荷载为：")
            WriteZWL_U_D(String.Format("T=2×(Q&0&×L1/L2)=2×({0:f}×{1:f}/{2:f}) = {3:f}kN。", J_Pk, L2, l3, J_Tc))
            WriteZWL(String.Format("实际配重为 T0={0:f}kN", J_Tg))
            ' The comparison is strict, so a demand equal to capacity fails.
            If J_Tc < J_Tg Then
                WriteW("T < T0，实际配重满足要求!", , True, True)
            Else
                WriteW("T > T0，实际配重不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteT3("2、 配重悬挂支架稳定性验算")
            WriteZWL("    稳定性按下式验算： ")
            WriteZWL_U_D("          C&wr&×W&ll&×L&0&≤M&w&×L&i&+S&wr&×L&b&")
            WriteZWL_U_D("          即：C&wr&≤(M&w&×L&i&+S&wr&×L&b&)/(W&ll&×L&0&)")
            WriteZWL_U_D("      C&wr& - 配重悬挂支架稳定系数，大于或等于3；")
            WriteZWL_U_D("      W&ll& - 起升机构极限工作载荷；")
            WriteZWL_U_D("      M&w& - 配重重量；")
            WriteZWL_U_D("      S&wr& - 配重悬挂支架重量；")
            WriteZWL_U_D("      L&0& - 配重悬挂支架外侧长度；")
            WriteZWL_U_D("      L&b& - 支点到配重悬挂支架重心的距离；")
            WriteZWL_U_D("      L&i& - 配重悬挂支架内侧长度。")
            WriteZWL_U_D("")
            WriteZWL_U_D(String.Format("    稳定力矩为M&w&×L&i&+S&wr&×L&b& = {0:f}×{1:f}+{2:f}×{3:f} = {4:f} kN.m", j_w1, j_f1, J_s4, j_Ls, J_M))
            WriteZWL_U_D(String.Format("    倾覆力矩为W&ll&×L&0& = {0:f}×{1:f} = {2:f} kN.m", J_M1, j_e1, J_Mh))
            WriteZWL_U_D(String.Format("    稳定系数 C&wr& = {0:f}/{1:f} = {2:f}", J_M, J_Mh, J_xs))
            ' Equality with 3 passes here, unlike the strict comparisons used elsewhere.
            If J_xs >= 3 Then
                WriteW("配重悬挂支架稳定系数不小于3，满足要求!", , True, True)
            Else
                WriteW("配重悬挂支架稳定系数小于3，不满足要求!", False, True, True)
                gblnOpt = False
            End If

        Else
            WriteZWL("后支架采用与楼层结构拉结形式，支承后支架结构所受集中荷载为：")
            WriteZWL_U_D(String.Format("T=3×(Q&0&×L1/L2)=3×({0:f}×{1:f}/{2:f}) = {3:f}kN。", J_Pk, L2, l3, J_Tc))
            WriteZWL_U_D(String.Format("拉环允许最大拉力为 T0=2×65×3.14×{0:f}#2#/4/1000 = {1:f}kN", (d), J_Tg))
            If J_Tc < J_Tg Then
                WriteW("T < T0，拉环强度满足要求!", , True, True)
            Else
                WriteW("T > T0，拉环强度不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        '
        WriteT2("四、 钢丝绳强度验算")
        ' When the account test returns True, the method returns here. The later sections are not
        ' written and cannot clear gblnOpt.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then Exit Sub
        WriteZWL_U_D(String.Format("钢丝绳破断拉力Fg= σ.πd#2#/4={0:f}×π×{1:f}#2#/4 /1000= {2:f}kN", (Jsjkzxs), Jsjzjxs, (J_Pgk)))
        WriteZWL_U_D(String.Format("钢丝绳容许拉力[Fg]=nαFg={0:f}×{1:f}×{2:f} = {3:f}kN", (Jsjcx_l), (Jsjcx_f), (J_Pgk), (J_Pgkg)))
        WriteZWL_U_D(String.Format("钢丝绳实际受拉力Q&D& = {0:f}kN", J_Pkh))

        ' The rope check uses the fixed-factor force J_Pkh against n·α·Fg.
        If J_Pkh < J_Pgkg Then
            WriteW("钢丝绳实际受拉力小于容许拉力[Fg],满足要求!", , True, True)
        Else
            WriteW("钢丝绳实际受拉力大于容许拉力[Fg],不满足要求!", False, True, True)
            gblnOpt = False
        End If

        '
        WriteT2("五、 悬挂机构横梁验算")
        ' Layout 0 checks bending only. The other branch prints the axial results computed in the
        ' support-frame block, which runs only when Jsjxs is 1.
        If Jsjxs = 0 Then '挑梁式
            WriteZWL("悬挂机构横梁抗弯强度验算：")
            WriteZWL_U_D(String.Format("    横梁截面型钢抵抗矩 W={0:f}cm#3#", J_Lggy))
            WriteZWL_U_D(String.Format("    横梁最大弯矩 M=Q&0&L1 = {0:f}×{1:f} = {2:f}kN.m", J_Pk, L2, J_Mmax))
            WriteZWL_U_D(String.Format("    抗弯强度 σ= M/W = {0:f}×10#6#/({1:f}×10#3#) = {2:f}N/mm#2#", J_Mmax, J_Lggy, J_Ssgz))
            ' Hollow tubes are checked against 205 N/mm²; every other family is checked against
            ' 215.
            If Jsjhlx = 3 Then  'Jsjhlx = 0 工字钢;1 槽钢;2 角钢; 3 方形钢管; 
                If J_Ssgz < 205 Then
                    WriteW("    悬挂机构横梁抗弯强度 σ < [f]=205,满足要求!", , True, True)
                Else
                    WriteW("    悬挂机构横梁抗弯强度 σ > [f]=205,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If J_Ssgz < 215 Then
                    WriteW("    悬挂机构横梁抗弯强度 σ < [f]=215,满足要求!", , True, True)
                Else
                    WriteW("    悬挂机构横梁抗弯强度 σ > [f]=215,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL("悬挂机构横梁整体稳定性验算：")
                If Jsjhlx = 0 Then '工字钢
                    ' The unreduced J_Faib is printed here. The reduced value appears in the next
                    ' line when it exceeds 0.6.
                    WriteZWL_U_D(String.Format("    横梁型钢选用工字钢，查钢结构规范参数表得到稳定性系数为φ&b&={0:f}", (J_Faib)))
                Else
                    WriteZWL_U_D(String.Format("    横梁型钢选用槽钢，根据钢结构规范计算公式可得"))
                    WriteZWL_U_D(String.Format("    φ&b&=(570bt/lh)×(235/f&y&)=(570×{0:f}×{1:f}/{2:f}/{3:f})×(235/{4:f})={5:f}", jm15, jm17, L2 * 1000, jm14, 235, J_Faib))
                End If
                If J_Faib > 0.6 Then
                    WriteZWL_U_D(String.Format("    由于φ&b&={0:f}>0.6，根据钢结构设计标准φ&b&=1.07-0.282/{1:f}={2:f}", J_Faib, J_Faib, J_Fai))
                End If
                ' J_Fai is the reduced factor when J_Faib > 0.6, otherwise J_Faib itself.
                WriteZWL_U_D(String.Format("    悬挂机构横梁强度σ=M/(φ&b&W)={0:f}×10#6#/({1:f}×{2:f}×10#3#)={3:f}N/mm#2#", J_Mmax, J_Fai, J_Lggy, J_Ssgz1))
                If J_Ssgz1 < 215 Then
                    WriteW("    悬挂机构横梁强度 σ < [f]=215,整体稳定性满足要求!", , True, True)
                Else
                    WriteW("    悬挂机构横梁强度 σ > [f]=215,整体稳定性不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
        Else
            If Lxh = 0 Then
                WriteZWL("悬挂机构横梁抗压强度验算：")
                ' hf is printed as tanα, the height-to-length ratio used to get J_N1.
                WriteZWL_U_D(String.Format("    横梁受轴向压力为 N=Q&0&/tanα={0:f}/{1:f} = {2:f}kN", J_Pk, hf, J_N1))
                WriteZWL_U_D("　　其中α - 前拉杆与横梁的夹角。")
                WriteZWL_U_D(String.Format("    长细比 λ=L/i = {0:f}×1000/({1:f}×10) = {2:f}", L2, Jm10, Jm5))
                WriteZWL_U_D(String.Format("    查表得 φ= {0:f}", J_Fai3))
                WriteZWL_U_D(String.Format("    压杆抗压强度 σ= N/φA = {0:f}×10#3#/({1:f}×{2:f}×10#2#) = {3:f}N/mm#2#", J_N1, J_Fai3, Jm11, J_SGQ))
                If Jsjhlx = 3 Then ' 3 方形钢管; 
                    If J_SGQ < 205 Then
                        WriteW("    悬挂机构横梁抗压强度 σ < [f]=205,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗压强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If J_SGQ < 215 Then
                        WriteW("    悬挂机构横梁抗压强度 σ < [f]=215,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗压强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If
            Else
                WriteZWL("悬挂机构横梁抗弯强度验算：")
                WriteZWL("    两拉结点钢丝拉绳按相同规格考虑。")
                WriteZWL_U_D(String.Format("    钢丝绳拉力为 T=Q&0&/(sinα&1&+sinα&2&)={0:f}/({1:f}+{2:f}) = {3:f}kN", J_Pk, Jm12, Jm13, J_N2))
                WriteZWL_U_D("　　其中α&1& - 吊点处斜拉绳与横梁的夹角；α&2& - 横梁中部斜拉绳与横梁的夹角。")
                WriteZWL_U_D(String.Format("    横梁截面型钢抵抗矩 W={0:f}cm#3#", J_Lggy))
                WriteZWL_U_D(String.Format("    横梁最大弯矩 M=Q&0&L&1&-TL&1&sinα&1&-TL&3&sinα&2& "))
                WriteZWL_U_D(String.Format("       = {0:f}×{1:f}-{2:f}×{3:f}×{4:f}-{5:f}×{6:f}×{7:f} = {8:f}kN.m", J_Pk, L2, J_N2, L2, Jm12, J_N2, L4, Jm13, J_M2))
                WriteZWL_U_D(String.Format("    抗弯强度 σ= M/W = {0:f}×10#6#/({1:f}×10#3#) = {2:f}N/mm#2#", J_M2, J_Lggy, J_N2s))
                If Jsjhlx = 3 Then  'Jsjhlx = 0 工字钢;1 槽钢;2 角钢; 3 方形钢管; 
                    If J_N2s < 205 Then
                        WriteW("    悬挂机构横梁抗弯强度 σ < [f]=205,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗弯强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If J_N2s < 215 Then
                        WriteW("    悬挂机构横梁抗弯强度 σ < [f]=215,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗弯强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If
                WriteZWL("悬挂机构横梁轴心抗压强度验算：")
                WriteZWL_U_D(String.Format("    横梁受轴向压力为 "))
                ' J_N4 and J_N3 are the cosines of the two stay angles, so N is the sum of the
                ' horizontal stay components.
                WriteZWL_U_D(String.Format("        N=T×(cosα&1&+cosα&2&)={0:f}×({1:f}+{2:f}) = {3:f}kN", J_N2, J_N4, J_N3, J_N1))
                WriteZWL_U_D(String.Format("    长细比 λ=L/i = {0:f}×1000/({1:f}×10) = {2:f}", L2, Jm10, Jm5))
                WriteZWL_U_D(String.Format("    查表得 φ= {0:f}", J_Fai3))
                WriteZWL_U_D(String.Format("    压杆抗压强度 σ= N/φA = {0:f}×10#3#/({1:f}×{2:f}×10#2#) = {3:f}N/mm#2#", J_N1, J_Fai3, Jm11, J_SGQ))
                If Jsjhlx = 3 Then   ' Jsjhlx = 0 工字钢;1 槽钢;2 角钢; 3 方形钢管; 
                    If J_SGQ < 205 Then
                        WriteW("    悬挂机构横梁抗压强度 σ < [f]=205,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗压强度 σ > [f]=205,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If J_SGQ < 215 Then
                        WriteW("    悬挂机构横梁抗压强度 σ < [f]=215,满足要求!", , True, True)
                    Else
                        WriteW("    悬挂机构横梁抗压强度 σ > [f]=215,不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If
            End If
        End If
    End Sub


End Class
