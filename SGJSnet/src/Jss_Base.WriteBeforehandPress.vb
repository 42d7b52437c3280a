' Builds the preloading design report. It reads the preloading inputs and the per-layer soil lists
' from mstrdata by key and converts lengths from m to cm. From these it derives thickness-weighted
' soil averages, then computes the average degree of consolidation at the chosen time, the shear
' strength that follows from it and the final vertical settlement. All numeric work finishes
' before the first write, so every report section only prints values already held in locals. The
' loading, smear and well-penetration flags are fixed once near the top and steer both the
' calculation and the matching report text.
Imports System.Math

Partial Public Class Jss_Base
    Inherits ClsBK

#Region "预压法计算"

    ''' <summary>
    ''' Writes into frmTestMyControl.MyRechTxt1 through the class's InsertStringEx,
    ''' InsertLineStringEx, WriteDownNote, WriteUpNote and PowerBmp helpers at the current caret, so
    ''' the report text appears in exactly the order of the calls below.
    ''' </summary>
    Private Sub WriteBeforehandPress()
        '预压法计算书
        Dim dblQg As Double
        Dim l_age As Integer '竖井类型
        Dim l_con As Integer '固结条件；0竖向排水固结；1向内径向排水固结；2竖向和向内径向排水固结(竖井穿透受压土层)；3竖向和向内径向排水固结(竖井不穿透受压土层)
        Dim iInside_Deep As Integer '竖井底部是否为透水层。0为否，1为是
        Dim l_pla As Integer '井按等边三角形布置时，dblC=1.05L；按正方形布置时，dblC=1.13L；
        Dim dbldw As Double '竖井直径
        Dim dblBw As Double '塑料排水带宽度
        Dim dblBt As Double '塑料排水带厚度
        Dim dblRaje As Double '砂料的渗透系数
        Dim dblQw As Double '受压土层厚度cm
        Dim d_h As Double '天然地层水平向渗透系数 cm/s
        Dim d_s As Double '涂抹区土的渗透系数
        Dim l_l As Double '竖井深度cm
        Dim d_p As Double '预压荷载总压力kPa
        Dim d_sum_q As Double '荷载总压力kPa
        Dim IS_pileBuried As Boolean '是否瞬时加载
        Dim d_his_he As String '土层厚度
        Dim d_his_Cv As String '土的竖向排水固结系数
        Dim d_his_Ch As String '土的径向排水固结系数
        Dim d_his_Angle As String '内摩擦角
        Dim d_his_Cu As String '剪切验算指标
        Dim d_his_e0 As String '土层的孔隙比
        Dim d_his_e1 As String '附加压力下的土层的孔隙比
        Dim d_his_r1 As String '土层的重度
        Dim dblr As Double
        Dim dblQF As Double
        Dim dblF1 As Double
        Dim dblM12 As Double
        Dim dblKai As Double
        Dim dblDeta As Double
        Dim dblRel As Double '竖井纵向通水量
        Dim dblD As Double
        Dim dbld1 As Double
        Dim dblCv As Double '  ''竖向排水固结系数cm平方/s
        Dim dblCh As Double '  ''径向排水固结系数cm平方/s
        Dim d_time As Double '计算时间
        Dim dblCU As Double
        Dim dblSumP As Double
        Dim inti As Short
        Dim q_time As String = ""
        Dim Z_time As String
        Dim qz As String
        Dim NType As Boolean
        Dim QState As Boolean
        Dim dblSumR As Double
        Dim dblAjc As Double
        Dim dblSs As Double
        Dim intIndex As Integer
        Dim dblSumP1080 As Double
        Dim dblPrit As Double
        Dim dblrs As Double
        Dim dblZT As Double
        Dim dblMinu As Double
        Dim dblC As Double '有效排水直径cm
        Dim d_j As Double '土层竖向排水距离cm
        Dim dblE As Double '计算深度m
        Dim dblSum As Double
        Dim dblPz As Double '土的自重压力
        Dim dblSumS As Double '竖向变形量累加值

        d_his_Cv = ""
        d_his_Ch = ""
        Z_time = ""
        qz = ""

        d_sum_q = 0

        ' Spacing is entered in metres and multiplied by 100 to get centimetres, the unit used by
        ' every length in the formulas. For example, 1.5 m becomes 150 cm. Well depth and
        ' compressed thickness at 97 and 99 are scaled the same way.
        dbld1 = c2dbl(mstrdata(FindValue("预压法排水竖井间距", "")).strValue) * 100

        ' These integer codes come straight from strValue through implicit conversion. An l_age of
        ' 2 selects the plastic drainage band path, and any other value is treated as a round well
        ' whose diameter is read directly.
        l_age = mstrdata(FindValue("预压法排水竖井类型", "")).strValue
        l_con = mstrdata(FindValue("预压法固结条件", "")).strValue
        l_pla = mstrdata(FindValue("预压法排水竖井排列方式", "")).strValue

        dblMinu = mstrdata(FindValue("预压法最终沉降经验系数", "")).strValue
        ' The time is in days: the consolidation exponents below multiply coefficients in cm²/s by
        ' 24×3600, and the shear-strength text prints it followed by "天".
        d_time = mstrdata(FindValue("预压法计算时间", "")).strValue


        If l_age = 2 Then
            dblBw = c2dbl(mstrdata(FindValue("预压法袋装砂井直径", "")).strValue)
            dblBt = c2dbl(mstrdata(FindValue("预压法塑料排水带厚度", "")).strValue)
            ' For band drains the equivalent diameter is 2(b+δ)/3.14, with the width taken from
            ' the same key used for well diameter. Width 100 and thickness 4 give 2×104/3.14 ≈
            ' 66.24, which becomes 6.62 after the division by 10 at 149.
            dbldw = 2 * (dblBw + dblBt) / 3.14

        Else
            dbldw = c2dbl(mstrdata(FindValue("预压法袋装砂井直径", "")).strValue)
        End If

        ' Stored in cm so it can be compared directly with dblQw at 138 and squared in the
        ' well-resistance term.
        l_l = c2dbl(mstrdata(FindValue("预压法竖井深度", "")).strValue) * 100

        dblQw = c2dbl(mstrdata(FindValue("预压法受压土层厚度", "")).strValue) * 100

        ' Both flags are converted implicitly from their strValue strings. They choose the formula
        ' set below and the wording of the loading line in the report.
        IS_pileBuried = mstrdata(FindValue("预压法瞬时加载荷", "")).strValue
        QState = mstrdata(FindValue("预压法考虑涂抹和井阻影响", "")).strValue
        If l_age = 2 Then
            ' For band drains, the value under the sand-permeability key is taken directly as the
            ' longitudinal discharge capacity. For other well types it is kept as permeability,
            ' and the discharge capacity is derived from it later as k·3.14·dw²/4.
            dblRel = c2dbl(mstrdata(FindValue("预压法砂料渗透系数", "")).strValue)
        Else
            dblRaje = c2dbl(mstrdata(FindValue("预压法砂料渗透系数", "")).strValue)
        End If

        If QState Then
            ' The smear ratio and the two permeabilities are read only when QState is set.
            ' Otherwise they stay 0 and the report prints s=0 and zero permeabilities.
            dblrs = c2dbl(mstrdata(FindValue("预压法涂抹区直径与竖井直径的比值", "")).strValue)
            d_s = c2dbl(mstrdata(FindValue("预压法涂抹区土的渗透系数", "")).strValue)
            d_h = c2dbl(mstrdata(FindValue("预压法地基土水平向渗透系数", "")).strValue)

        End If

        ' Instant loading uses one total pressure, which also becomes d_sum_q. Staged loading
        ' reads parallel comma-separated lists of start times, end times and loads, and sums the
        ' loads into d_sum_q. iInside_Deep is read only here, so under instant loading it stays 0,
        ' giving full-thickness drainage and "单面排水" in the report.
        If IS_pileBuried Then
            d_p = c2dbl(mstrdata(FindValue("预压法预压荷载总压力", "")).strValue)
            d_sum_q = d_p
        Else
            iInside_Deep = mstrdata(FindValue("预压法竖井底部是否为透水层", "")).strValue
            Z_time = mstrdata(FindValue("预压法加截起始时间", "")).strValue
            q_time = mstrdata(FindValue("预压法加截终止时间", "")).strValue
            qz = mstrdata(FindValue("预压法荷载大小", "")).strValue
            ' Sums every stage load regardless of timing. For example, loads "50,50" give d_sum_q
            ' = 100, which the depth loop later compares against one tenth of the accumulated
            ' self-weight pressure.
            For inti = 1 To getNumStr(qz, ",") Step 1
                d_sum_q = d_sum_q + CDbl(GetSubStr(qz, inti, ","))
            Next
        End If

        d_his_he = mstrdata(FindValue("土层参数表土层的厚度", "")).strValue
        d_his_Ch = mstrdata(FindValue("预压法土的径向排水固结系数", "")).strValue
        d_his_Cv = mstrdata(FindValue("预压法土的竖向排水固结系数", "")).strValue
        d_his_Angle = mstrdata(FindValue("预压法内摩擦系角", "")).strValue
        d_his_Cu = mstrdata(FindValue("预压法抗剪强度", "")).strValue
        d_his_e0 = mstrdata(FindValue("土层参数表土层的孔隙比", "")).strValue
        d_his_e1 = mstrdata(FindValue("预压法附加压力下的土层的孔隙比", "")).strValue
        d_his_r1 = mstrdata(FindValue("土层参数表土层的重度", "")).strValue

        ' The wells count as penetrating when their depth is at least the compressed thickness,
        ' both in cm.
        If l_l >= dblQw Then
            NType = True
        Else
            NType = False
        End If
        ' A requested combined vertical and radial condition with non-penetrating wells is
        ' switched to code 3. This changes α and β in the no-smear branch and also changes the
        ' formula text printed later.
        If l_con = 2 Then
            If NType = False Then
                l_con = 3
            End If
        End If

        ' Divided by 10 so that the diameter matches the cm-based spacing, and the report labels
        ' it in cm.
        dbldw /= 10.0#
        ' The effective drainage diameter is 1.05× spacing for a triangular layout (code 0) and
        ' 1.13× otherwise. For example, 150 cm spacing in a triangle gives 157.5 cm.
        If l_pla = 0 Then
            dblC = 1.05 * dbld1
        Else
            dblC = 1.13 * dbld1
        End If

        ' With a permeable well bottom the vertical drainage path is half the compressed
        ' thickness, otherwise the whole of it. For example, 400 cm becomes 200 cm.
        If iInside_Deep = 1 Then
            d_j = dblQw / 2
        Else
            d_j = dblQw
        End If

        ' The well-spacing ratio n = de/dw. For example, 157.5/7 = 22.5. Its logarithm drives the
        ' Fn terms below, so a zero diameter here would propagate into every later result.
        dblKai = dblC / dbldw

        dblDeta = 0.0#
        dblD = 0
        ' Thickness-weighted mean of ch over the compressed depth in metres. Layers are added
        ' whole until the running depth reaches dblQw/100, then only the part above it is counted.
        ' For example, with layers "2,3,4" and 4 m: layer 1 adds 2·c1, layer 2 reaches 5 ≥ 4 and
        ' adds (4−5+3)=2·c2, and the loop exits.
        For inti = 1 To getNumStr(d_his_he, ",") Step 1
            dblD = dblD + c2dbl(GetSubStr(d_his_he, inti, ","))
            If dblD >= dblQw / 100 Then
                dblDeta = dblDeta + ((dblQw / 100 - dblD + c2dbl(GetSubStr(d_his_he, inti, ","))) * c2dbl(GetSubStr(d_his_Ch, inti, ",")))
                Exit For
            Else
                dblDeta = dblDeta + (c2dbl(GetSubStr(d_his_he, inti, ",")) * c2dbl(GetSubStr(d_his_Ch, inti, ",")))
            End If
        Next

        ' The divisor is always the full compressed thickness. If the listed layers total less
        ' than that depth, the sum covers only the listed thickness and the average comes out
        ' proportionally smaller.
        dblCh = dblDeta / (dblQw / 100)

        dblDeta = 0.0#
        dblD = 0
        ' Same clipped, thickness-weighted walk as for ch, applied to the vertical consolidation
        ' coefficient list.
        For inti = 1 To getNumStr(d_his_he, ",") Step 1
            dblD = dblD + c2dbl(GetSubStr(d_his_he, inti, ","))
            If dblD >= dblQw / 100 Then
                dblDeta = dblDeta + ((dblQw / 100 - dblD + c2dbl(GetSubStr(d_his_he, inti, ","))) * c2dbl(GetSubStr(d_his_Cv, inti, ",")))
                Exit For
            Else
                dblDeta = dblDeta + (c2dbl(GetSubStr(d_his_he, inti, ",")) * c2dbl(GetSubStr(d_his_Cv, inti, ",")))
            End If
        Next
        dblCv = dblDeta / (dblQw / 100)

        dblDeta = 0.0#
        dblD = 0
        ' Same weighting applied to the friction angle list, giving the mean angle in degrees used
        ' in the tangent at 324.
        For inti = 1 To getNumStr(d_his_he, ",") Step 1
            dblD = dblD + c2dbl(GetSubStr(d_his_he, inti, ","))
            If dblD >= dblQw / 100 Then
                dblDeta = dblDeta + ((dblQw / 100 - dblD + c2dbl(GetSubStr(d_his_he, inti, ","))) * c2dbl(GetSubStr(d_his_Angle, inti, ",")))
                Exit For
            Else
                dblDeta = dblDeta + (c2dbl(GetSubStr(d_his_he, inti, ",")) * c2dbl(GetSubStr(d_his_Angle, inti, ",")))
            End If
        Next
        dblr = dblDeta / (dblQw / 100)

        dblDeta = 0.0#
        dblD = 0
        ' Same weighting applied to the shear-strength list, giving the natural strength term that
        ' starts the sum at 324.
        For inti = 1 To getNumStr(d_his_he, ",") Step 1
            dblD = dblD + c2dbl(GetSubStr(d_his_he, inti, ","))
            If dblD >= dblQw / 100 Then
                dblDeta = dblDeta + ((dblQw / 100 - dblD + c2dbl(GetSubStr(d_his_he, inti, ","))) * c2dbl(GetSubStr(d_his_Cu, inti, ",")))
                Exit For
            Else
                dblDeta = dblDeta + (c2dbl(GetSubStr(d_his_he, inti, ",")) * c2dbl(GetSubStr(d_his_Cu, inti, ",")))
            End If
        Next
        dblCU = dblDeta / (dblQw / 100)

        dblDeta = 0

        ' Instant loading with smear is calculated only for pure radial drainage (code 1). Every
        ' other instant case skips all branches, leaving dblDeta at 0, so the reported
        ' consolidation degree and the load-driven part of the strength are zero.
        If IS_pileBuried And QState And l_con = 1 Then
            If l_age <> 2 Then
                ' Discharge capacity from sand permeability and well area. For example, k = 0.02
                ' and dw = 7 cm give 0.02×3.14×49/4 ≈ 0.769.
                dblRel = dblRaje * 3.14 * (dbldw ^ 2) / 4
            End If
            ' Spacing term Fn = ln n − 0.75. For n = 10 this is 2.3026 − 0.75 = 1.5526.
            dblQF = Log(dblKai) - 0.75
            ' Well-resistance term. 9.8596 is 3.14², and the 1.0E-7 factor applies because kh is
            ' entered as a multiple of 10⁻⁷ cm/s, which is how the report labels it.
            dblF1 = (9.8596 * (l_l ^ 2) * d_h) * 1.0E-7 / (4 * dblRel)
            ' Smear term (kh/ks − 1)·ln s. It is zero when the two permeabilities are equal, and
            ' negative when ks exceeds kh.
            dblM12 = (d_h / d_s - 1) * Log(dblrs)
            dblQg = dblQF + dblF1 + dblM12
            ' Radial consolidation degree U = 1 − exp(−8·ch·t/(F·de²)), with t converted from days
            ' to seconds so it matches ch in cm²/s.
            dblDeta = 1 - Exp(-1 * (8 * dblCh * d_time * 24 * 3600) / (dblQg * (dblC ^ 2)))

        ElseIf Not IS_pileBuried And QState And NType Then
            d_p = 0
            If l_age <> 2 Then
                dblRel = dblRaje * 3.14 * (dbldw ^ 2) / 4
            End If
            dblQF = Log(dblKai) - 0.75
            dblF1 = (9.8596 * (l_l ^ 2) * d_h) * 1.0E-7 / (4 * dblRel)
            dblM12 = (d_h / d_s - 1) * Log(dblrs)
            dblQg = dblQF + dblF1 + dblM12

            ' α equals 8/9.8596, that is 8 over 3.14 squared. The same value is used for the
            ' vertical-drainage cases below.
            dblAjc = 0.81139194287800722383109772303751
            ' β combines the vertical term 9.8596·cv/(4H²) with the radial term 8·ch/(F·de²). It
            ' is then scaled by 86400 because stage times and t are in days.
            dblSs = ((9.8596 * dblCv / (4 * d_j ^ 2)) + (8 * dblCh / (dblQg * dblC ^ 2)))
            dblSs = dblSs * 3600 * 24

            ' Builds d_p, the load reached at time t. Stages that finished before t add their
            ' whole load. A stage in progress passes its start and end times, dblDeta before and
            ' after adding its load, and t to GetInsertValue. For example, with starts "0,30",
            ' ends "10,40", loads "50,50" and t=35: d_p=50, then GetInsertValue(30,0,40,50,35) is
            ' added.
            For inti = 1 To getNumStr(qz, ",") Step 1
                dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                If d_time > dblSum Then
                    If d_time > dblSumR Then
                        d_p = d_p + c2dbl(GetSubStr(qz, inti, ","))
                    Else
                        dblDeta = dblDeta + CDbl(GetSubStr(qz, inti, ","))
                        d_p = d_p + GetInsertValue(dblSum, dblDeta - c2dbl(GetSubStr(qz, inti, ",")), dblSumR, dblDeta, d_time)
                    End If
                End If
            Next

            dblDeta = 0
            ' The weighting below divides each stage's rate by the d_p just built, so the result
            ' is measured against the load reached at t, not against d_sum_q.
            For inti = 1 To getNumStr(qz, ",") Step 1
                dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                ' Stage duration in days. The rate below divides by it, so each stage needs an end
                ' time after its start.
                dblSumP = dblSumR - dblSum
                dblSumP1080 = CDbl(GetSubStr(qz, inti, ",")) / dblSumP
                ' Sums the stages started by t. Each term is rate/total ×
                ' (duration − α·e^(−βt)·(e^(βTi) − e^(βTi−1))/β).
                If d_time > dblSum Then
                    If d_time > dblSumR Then
                        dblDeta = dblDeta + (dblSumP1080 / d_p) * (dblSumP - (dblAjc * Exp(-1 * dblSs * d_time) * (Exp(dblSs * dblSumR) - Exp(dblSs * dblSum)) / dblSs))
                    Else
                        dblDeta = dblDeta + (dblSumP1080 / d_p) * (d_time - dblSum - (dblAjc * Exp(-1 * dblSs * d_time) * (Exp(dblSs * d_time) - Exp(dblSs * dblSum)) / dblSs))
                    End If
                Else
                    ' The loop stops at the first stage that has not started by t. Stage lists
                    ' therefore must be in ascending start order, or later-listed stages that have
                    ' already started are skipped.
                    Exit For
                End If

            Next
        ElseIf Not IS_pileBuried And Not QState Then
            ' Staged loading without smear. Unlike the smear branch, it accepts any drainage code
            ' and uses the ideal-well Fn without well-resistance or smear terms.
            d_p = 0
            ' Fn = n²ln n/(n²−1) − (3n²−1)/(4n²). For n = 10: 100×2.3026/99 = 2.3258, minus
            ' 299/400 = 0.7475, gives 1.5783.
            dblQF = ((dblKai ^ 2) * Log(dblKai) / ((dblKai ^ 2) - 1)) - (((3 * (dblKai ^ 2)) - 1) / (4 * (dblKai ^ 2)))
            ' Code 0 uses vertical drainage only, code 1 radial only with α = 1, and code 2 both
            ' combined. Code 3, for non-penetrating wells, scales α by the ratio of well depth to
            ' drainage path and keeps only the radial β.
            Select Case l_con
                Case 0
                    dblAjc = 0.81139194287800722383109772303751
                    dblSs = ((9.8596 * dblCv) / (4 * d_j ^ 2))
                Case 1
                    dblAjc = 1
                    dblSs = (8 * dblCh) / (dblQF * dblC ^ 2)
                Case 2
                    dblAjc = 0.81139194287800722383109772303751
                    dblSs = ((9.8596 * dblCv / (4 * d_j ^ 2)) + (8 * dblCh / (dblQF * dblC ^ 2)))
                Case 3
                    ' α = 8L/(9.8596·H) with L and H both in cm. For example, L=800 and H=1000
                    ' give 6400/9859.6 ≈ 0.649.
                    dblAjc = (8 * l_l / (9.8596 * d_j))
                    dblSs = (8 * dblCh / (dblQF * dblC ^ 2))
            End Select
            ' Converts β from per second to per day to match the day-based stage times.
            dblSs = dblSs * 3600 * 24
            For inti = 1 To getNumStr(qz, ",") Step 1
                dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                If d_time > dblSum Then
                    If d_time > dblSumR Then
                        d_p = d_p + c2dbl(GetSubStr(qz, inti, ","))
                    Else
                        dblDeta = dblDeta + CDbl(GetSubStr(qz, inti, ","))
                        d_p = d_p + GetInsertValue(dblSum, dblDeta - c2dbl(GetSubStr(qz, inti, ",")), dblSumR, dblDeta, d_time)
                    End If
                End If
            Next
            ' Same per-stage weighting as the smear branch, using this branch's α and β and the
            ' d_p just built.
            dblDeta = 0
            For inti = 1 To getNumStr(qz, ",") Step 1
                dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                dblSumP = dblSumR - dblSum
                dblSumP1080 = CDbl(GetSubStr(qz, inti, ",")) / dblSumP
                If d_time > dblSum Then
                    If d_time > dblSumR Then
                        dblDeta = dblDeta + (dblSumP1080 / d_p) * (dblSumP - (dblAjc * Exp(-1 * dblSs * d_time) * (Exp(dblSs * dblSumR) - Exp(dblSs * dblSum)) / dblSs))
                    Else
                        dblDeta = dblDeta + (dblSumP1080 / d_p) * (d_time - dblSum - (dblAjc * Exp(-1 * dblSs * d_time) * (Exp(dblSs * d_time) - Exp(dblSs * dblSum)) / dblSs))
                    End If
                Else
                    Exit For
                End If
            Next
        End If

        ' dblZT holds the consolidation degree from whichever branch ran. It is 0 when no branch
        ' matched, which also zeroes the load term of the shear strength.
        dblZT = dblDeta
        ' τ = τf0 + p·U·tan φ, with degrees turned into radians through 3.14/180. For example,
        ' cu=10, p=100, U=0.5 and φ=20° give 10 + 50×0.3638 ≈ 28.19 kPa.
        dblPrit = dblCU + (d_p * dblZT * Tan(dblr * 3.14 / 180))

        dblSumS = 0
        dblE = 0
        ' Walks downward in 0.1 m steps. At each step it finds the layer containing depth dblE and
        ' adds 0.1 m of that layer's unit weight to dblPz. It stops once dblPz reaches ten times
        ' the total load. For example, with a load of 1 and a first-layer weight of 18, six steps
        ' give 10.8 ≥ 10 at about 0.6 m.
        Do

            dblDeta = 0
            dblE = dblE + 0.1
            For inti = 1 To getNumStr(d_his_he, ",") Step 1
                dblDeta = dblDeta + CDbl(GetSubStr(d_his_he, inti, ","))
                If dblE < dblDeta Then
                    dblPz = dblPz + (0.1 * CDbl(GetSubStr(d_his_r1, inti, ",")))
                    Exit For
                ElseIf inti = getNumStr(d_his_he, ",") Then
                    intIndex = -1
                    Exit Do
                End If
            Next
            ' Records the layer holding the current depth, because the For loop exited on that
            ' layer. After the loop ends, it is the layer in which the calculation depth lies.
            intIndex = inti
        Loop While (d_sum_q > (dblPz * 0.1))

        dblSumS = 0
        dblD = 0
        ' dblD becomes the depth to the bottom of the layer at intIndex, so dblD − dblE is the
        ' part of that layer below the calculation depth.
        For inti = 1 To intIndex Step 1
            dblD = dblD + CDbl(GetSubStr(d_his_he, inti, ","))
        Next
        ' Layerwise settlement (e0−e1)·h/(1+e0). Full layers use their whole thickness, and the
        ' last uses only the thickness above dblE. For example, layers "2,3" with dblE = 3.5 give
        ' dblD = 5 and a last-layer thickness of 3 − 1.5 = 1.5 m. The empirical factor is applied
        ' only when printing.
        For inti = 1 To intIndex Step 1
            If inti <> intIndex Then
                dblSumS = dblSumS + ((CDbl(GetSubStr(d_his_e0, inti, ",")) - CDbl(GetSubStr(d_his_e1, inti, ","))) * CDbl(GetSubStr(d_his_he, inti, ","))) / (1 + CDbl(GetSubStr(d_his_e0, inti, ",")))
            Else
                dblSumS = dblSumS + ((CDbl(GetSubStr(d_his_e0, inti, ",")) - CDbl(GetSubStr(d_his_e1, inti, ","))) * (CDbl(GetSubStr(d_his_he, inti, ",")) - (dblD - dblE))) / (1 + CDbl(GetSubStr(d_his_e0, inti, ",")))
            End If
        Next

        ' The report starts here. Every value written below was fixed by the calculation above,
        ' and nothing in the writing code changes those results.
        WriteTitle("预压法设计计算书", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("依据《建筑地基处理技术规范》(JGJ79-2002)5 预压法。", False)
        ' Section headings are written straight to the control after setting the selection to 12
        ' pt blue, so text inserted after them inherits that style unless a helper resets it.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("一. 参数信息", False)

        WriteSpaceEx(4, False)
        '荷载加载类型
        If IS_pileBuried Then
            If QState Then
                InsertLineStringEx("荷载加载类型:瞬时加载，考虑涂抹影响；", False)
            Else
                InsertLineStringEx("荷载加载类型:瞬时加载，不考虑涂抹影响；", False)
            End If
        Else
            If QState Then
                InsertLineStringEx("荷载加载类型:分级加载，考虑涂抹影响；", False)
            Else
                InsertLineStringEx("荷载加载类型:分级加载，不考虑涂抹影响；", False)
            End If
        End If

        '排水固结类型
        WriteSpaceEx(4, False)
        If l_con = 0 Then
            InsertStringEx("排水固结条件:竖向排水固结,", False)
        ElseIf l_con = 1 Then
            InsertStringEx("排水固结条件:向内径向排水固结,", False)
        ElseIf l_con = 2 Then
            InsertStringEx("排水固结条件:竖向和径向排水固结(竖井穿透受压土层),", False)
        Else
            InsertStringEx("排水固结条件:竖向和径向排水固结(竖井不穿透受压土层),", False)
        End If

        '排水类型
        If iInside_Deep = 0 Then
            InsertLineStringEx("单面排水；", False)
        Else
            InsertLineStringEx("双面排水；", False)
        End If

        '排水竖井参数
        WriteSpaceEx(4, False)
        If l_pla = 0 Then
            InsertStringEx("砂井成三角形排列,", False)
        Else
            InsertStringEx("砂井成正方形排列,", False)
        End If
        InsertStringEx("间距 l=" & dbld1 & "cm；井深 L=" & l_l & "cm；直径 d", False)
        WriteDownNote("w", False)
        InsertLineStringEx("=" & dbldw & "cm；", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("涂抹区直径与竖井直径比值 s=" & dblrs & "；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("水平向渗透系数 k", False)
        WriteDownNote("h", False)
        InsertStringEx("=" & d_h & "×", False)
        WriteUpNote("-7", False)
        InsertStringEx("cm/s,涂抹区的渗透系数 k", False)
        WriteDownNote("s", False)
        InsertStringEx("=" & d_s & "×", False)
        WriteUpNote("-7", False)
        InsertStringEx("cm/s,砂料的渗透系数 k", False)
        WriteDownNote("2", False)
        InsertLineStringEx("=" & dblRaje & "cm/s； ", False)

        WriteSpaceEx(4, False)
        InsertStringEx("受压土层加权平均固结系数 c", False)
        WriteDownNote("h", False)
        InsertStringEx("=" & dblCh & "cm", False)
        WriteUpNote("2", False)
        InsertStringEx("/s；c", False)
        WriteDownNote("v", False)
        InsertStringEx("=" & dblCv & "cm", False)
        WriteUpNote("2", False)
        InsertStringEx("/s，加权平均内摩擦角 φ", False)
        WriteDownNote("cu", False)
        InsertLineStringEx("=" & dblr & "度；", False)
        WriteSpaceEx(4, False)
        ' Under staged loading this is the load reached at time t from the accumulation loop.
        ' Under instant loading it is the entered total pressure.
        InsertLineStringEx("预压荷载总压力 p=" & d_p & "kPa。", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("加载过程：", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("───────────────────────────────", False)
        WriteSpaceEx(4, False)
        InsertStringEx("加载级数", False)
        WriteSpaceEx(2, False)
        InsertStringEx("加截起始时间(d)", False)
        WriteSpaceEx(2, False)
        InsertStringEx("加截终止时间(d)", False)
        WriteSpaceEx(2, False)
        InsertLineStringEx("荷载大小(kPa)", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("───────────────────────────────", False)
        ' One row per stage, padded to fixed widths so the columns line up under the header
        ' printed above.
        For inti = 1 To getNumStr(qz, ",") Step 1

            InsertStringEx(formatStr(inti, 8, " ", False), False)

            InsertStringEx(formatStr(GetSubStr(Z_time, inti, ","), 12, " ", False), False)

            InsertStringEx(formatStr(GetSubStr(q_time, inti, ","), 16, " ", False), False)

            InsertLineStringEx(formatStr(GetSubStr(qz, inti, ","), 16, " ", False), False)

            WriteSpaceEx(4, False)

            InsertLineStringEx("───────────────────────────────", False)

        Next

        WriteSpaceEx(4, False)

        InsertLineStringEx("土层参数：", False)

        WriteSpaceEx(4, False)

        InsertLineStringEx("─────────────────────────────────────────────", False)
        WriteSpaceEx(4, False)
        InsertStringEx("序号", False)
        WriteSpaceEx(4, False)

        InsertStringEx("h", False)
        WriteDownNote("i", False)
        InsertStringEx("(m)", False)
        WriteSpaceEx(4, False)

        InsertStringEx("", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("i", False)

        InsertStringEx("(kN/m", False)
        WriteUpNote("3", False)
        InsertStringEx(")", False)
        WriteSpaceEx(5, False)

        InsertStringEx("c", False)
        WriteDownNote("h", False)
        InsertStringEx("(cm", False)
        WriteUpNote("2", False)
        InsertStringEx("(/s)", False)
        WriteSpaceEx(4, False)

        InsertStringEx("c", False)
        WriteDownNote("v", False)
        InsertStringEx("(cm", False)
        WriteUpNote("2", False)
        InsertStringEx("(/s)", False)
        WriteSpaceEx(4, False)

        InsertStringEx("", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 5, False)
        WriteDownNote("cu", False)
        InsertStringEx("(kPa)", False)
        WriteSpaceEx(4, False)

        InsertStringEx("e", False)
        WriteDownNote("0i", False)
        InsertStringEx("", False)
        WriteSpaceEx(4, False)

        InsertStringEx("e", False)
        WriteDownNote("1i", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("─────────────────────────────────────────────", False)
        ' One row per soil layer from the same comma-separated lists used in the averages and the
        ' settlement sum. All layers are printed, including those below the compressed depth.
        For inti = 1 To getNumStr(d_his_he, ",") Step 1
            InsertStringEx(formatStr(inti, 7, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_he, inti, ","), 8, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_r1, inti, ","), 12, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_Ch, inti, ","), 15, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_Cv, inti, ","), 15, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_Angle, inti, ","), 10, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(d_his_e0, inti, ","), 10, " ", False), False)
            InsertLineStringEx(formatStr(GetSubStr(d_his_e1, inti, ","), 8, " ", False), False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("─────────────────────────────────────────────", False)
        Next
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("二. 地基平均固结度计算：", False)

        WriteSpaceEx(4, False)
        ' The formula text here follows the calculation branches. Staged loading with smear and
        ' penetrating wells gets the combined F formula, and other staged cases get text chosen by
        ' l_con. Under instant loading, text appears only for the smear and radial-only case.
        If IS_pileBuried = False Then
            InsertLineStringEx("一级或多级等速加载条件下，当固结时间为t时，对应总荷载的地基平均固结度可按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.0.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("式中 ", False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 4, False)

            InsertLineStringEx("──t时间地基的平均固结度；", False)
            WriteSpaceEx(12, False)

            InsertStringEx("q", False)
            WriteDownNote("i", False)
            InsertLineStringEx("──第i级荷载的累加值；", False)
            WriteSpaceEx(12, False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 5, False)
            InsertLineStringEx("──各级荷载的累加值；", False)
            WriteSpaceEx(12, False)

            InsertStringEx("T", False)
            WriteDownNote("i", False)
            InsertStringEx(",T", False)
            WriteDownNote("i-1", False)
            InsertStringEx("──分别为第i级荷载加载的起始和终止时间(从零点起算)(d),当计算第i级荷载过程中某时间t的固结度时,T", False)
            WriteDownNote("i", False)
            InsertLineStringEx("为t；", False)
            WriteSpaceEx(12, False)


            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 1, False)
            InsertStringEx("，", False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 2, False)
            InsertStringEx("──参数，根据地基土排水固结条件：", False)

            ' Matches the calculation condition at 229, so the printed Fn, Fs, Fr, F, α and β are
            ' the values that branch computed.
            If QState And NType Then


                InsertLineStringEx("竖向穿透排水固结，考虑涂抹影响按下式计算：", False)

                WriteSpaceEx(25, False)

                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.4.bmp", 100, 100, True, False)
                With frmTestMyControl.MyRechTxt1
                    .SelStart -= 1
                End With
                WriteSpaceEx(5, False)

                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.3.bmp", 100, 100, True, False)

                WriteSpaceEx(12, False)

                InsertStringEx("其中 c", False)

                WriteDownNote("h", False)
                InsertStringEx("──地的径向排水固结系数(受压土层加权平均),c", False)
                WriteDownNote("h", False)
                InsertLineStringEx("=" & dblCh & "；", False)

                WriteSpaceEx(16, False)
                InsertStringEx(" c", False)
                WriteDownNote("v", False)
                InsertStringEx("──地的竖向排水固结系数(受压土层加权平均),c", False)
                WriteDownNote("v", False)
                InsertLineStringEx("=" & dblCv & "；", False)

                WriteSpaceEx(16, False)

                InsertLineStringEx(" H──土层竖向排水距离，双面排水时，取土层厚的一半，单面排水时为土层厚度；H=" & d_j & "cm；", False)

                WriteSpaceEx(16, False)
                InsertStringEx(" d", False)
                WriteDownNote("e", False)

                InsertStringEx("──有效排水直径,d", False)

                WriteDownNote("e", False)
                InsertLineStringEx("=" & dblC & "cm；", False)

                WriteSpaceEx(16, False)
                InsertStringEx(" n──径井比 n=d", False)

                WriteDownNote("e", False)
                InsertStringEx("/d", False)
                WriteDownNote("w", False)
                InsertLineStringEx("=" & dblC & "/" & dbldw & "=" & dblKai & "；", False)
                WriteSpaceEx(16, False)

                InsertLineStringEx(" F──参数按下式计算:", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.2.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.3.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.4.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.5.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False)

                InsertStringEx(" 经过计算得 F", False)
                WriteDownNote("n", False)
                InsertStringEx("=" & Format(dblQF, "0.00") & ",  F", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Format(dblM12, "0.00") & ",  F", False)
                WriteDownNote("r", False)

                InsertLineStringEx("=" & Format(dblF1, "0.00") & "；", False)

                WriteSpaceEx(16, False)
                InsertLineStringEx("   F=" & Format(dblQg, "0.00") & ",  α=" & Format(dblAjc, "0.0000") & ",  β=" & Format(dblSs, "0.000") & "；", False)
                WriteSpaceEx(8, False)

                InsertStringEx(" 经过计算,固结度 ", False)
                PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 4, False)
                With frmTestMyControl.MyRechTxt1
                    .SelStart -= 3
                End With
                InsertStringEx("=", False)

                ' Rewrites the staged sum term by term. For a stage still in progress, the printed
                ' end time is replaced by t, mirroring the second branch of the calculation loop.
                ' Loading stops at the first stage not yet started, as in the calculation.
                For inti = 1 To getNumStr(qz, ",") Step 1
                    dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                    dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                    dblSumP = dblSumR - dblSum
                    dblSumP1080 = CDbl(GetSubStr(qz, inti, ",")) / dblSumP
                    If d_time > dblSum Then
                        If d_time < dblSumR Then
                            dblSumR = d_time
                        End If
                        InsertStringEx("" & dblSumP1080 & "×[(" & dblSumR & "-" & dblSum & ")-" & Format(dblAjc, "0.0000") & "×e", False)
                        WriteUpNote("-1×" & Format(dblSs, "0.0000") & "×" & d_time, False)

                        InsertStringEx("(e", False)
                        WriteUpNote("" & Format(dblSs, "0.0000") & "×" & dblSumR, False)
                        InsertStringEx("-e", False)
                        WriteUpNote("" & Format(dblSs, "0.0000") & "×" & dblSum, False)
                        InsertStringEx(")/" & Format(dblSs, "0.0000") & "]/" & d_p, False)
                        ' A "+" and a continuation indent are written only when the next listed
                        ' stage has also started by t. Otherwise the line ends and the total
                        ' follows.
                        If inti <> getNumStr(qz, ",") And d_time > c2dbl(GetSubStr(Z_time, inti + 1, ",")) Then
                            InsertLineStringEx("+", False)
                            WriteSpaceEx(28, False)

                        Else
                            InsertLineStringEx("", False)
                            WriteSpaceEx(27, False)

                        End If
                    Else
                        Exit For
                    End If

                Next

                InsertLineStringEx("=" & Format(dblZT, "0.00") & "。", False)
            Else
                ' Reached for staged loading without smear, and also for staged loading with smear
                ' but shorter wells. In the second case the text is chosen by l_con while the
                ' consolidation degree is zero.
                Select Case l_con
                    Case 0
                        InsertLineStringEx("竖向排水固结，按下式计算：", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.4.bmp", 100, 100, True, False)
                        With frmTestMyControl.MyRechTxt1
                            .SelStart -= 1
                        End With
                        WriteSpaceEx(5, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.1.bmp", 100, 100, True, False)

                        WriteSpaceEx(12, False)

                        InsertStringEx("其中 c", False)

                        WriteDownNote("v", False)
                        InsertStringEx("──地的竖向排水固结系数(受压土层加权平均),c", False)
                        WriteDownNote("v", False)
                        InsertLineStringEx("=" & dblCv & "；", False)
                        WriteSpaceEx(16, False)

                        InsertLineStringEx(" H──土层竖向排水距离，双面排水时，取土层厚的一半，单面排水时为土层厚度；H=" & d_j & "cm；", False)

                        WriteSpaceEx(16, False)

                        InsertStringEx(" 经过计算得 α=" & Format(dblAjc, "0.0000") & ",  β=" & Format(dblSs, "0.0000") & "；", False)

                    ' Radial-only text. α and β shown are from the no-smear branch: α is 1 and β
                    ' uses the ideal-well Fn.
                    Case 1
                        InsertLineStringEx("向内径向排水固结，按下式计算：", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.4.bmp", 100, 100, True, False)
                        With frmTestMyControl.MyRechTxt1
                            .SelStart -= 1
                        End With
                        WriteSpaceEx(5, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.2.bmp", 100, 100, True, False)

                        WriteSpaceEx(12, False)

                        InsertStringEx("其中 c", False)
                        WriteDownNote("h", False)
                        InsertStringEx("──地的径向排水固结系数(受压土层加权平均),c", False)
                        WriteDownNote("h", False)
                        InsertLineStringEx("=" & dblCh & "；", False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" d", False)
                        WriteDownNote("e", False)
                        InsertStringEx("──有效排水直径,d", False)
                        WriteDownNote("e", False)
                        InsertLineStringEx("=" & dblC & "cm；", False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("──参数，按下式计算:", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.6.bmp", 100, 100, True, False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" n──径井比 n=d", False)
                        WriteDownNote("e", False)
                        InsertStringEx("/d", False)
                        WriteDownNote("w", False)
                        InsertLineStringEx("=" & dblC & "/" & dbldw & "=" & dblKai & "；", False)
                        WriteSpaceEx(16, False)
                        InsertStringEx(" 经过计算得 F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("=" & Format(dblQF, "0.00") & ",  α=" & Format(dblAjc, "0.0000") & ",  β=" & Format(dblSs, "0.000") & "； ", False)

                    Case 2
                        InsertLineStringEx("竖向和向内径向排水固结(竖井穿透受压层)，按下式计算：", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.4.bmp", 100, 100, True, False)
                        With frmTestMyControl.MyRechTxt1
                            .SelStart -= 1
                        End With
                        WriteSpaceEx(5, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.3.bmp", 100, 100, True, False)

                        WriteSpaceEx(12, False)

                        InsertStringEx("其中 c", False)

                        WriteDownNote("h", False)
                        InsertStringEx("──地的径向排水固结系数(受压土层加权平均),c", False)
                        WriteDownNote("h", False)
                        InsertLineStringEx("=" & dblCh & "；", False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" c", False)
                        WriteDownNote("v", False)
                        InsertStringEx("──地的竖向排水固结系数(受压土层加权平均),c", False)
                        WriteDownNote("v", False)
                        InsertLineStringEx("=" & dblCv & "；", False)
                        WriteSpaceEx(16, False)

                        InsertLineStringEx(" H──土层竖向排水距离，双面排水时，取土层厚的一半，单面排水时为土层厚度；H=" & d_j & "cm；", False)

                        WriteSpaceEx(16, False)
                        InsertStringEx(" d", False)
                        WriteDownNote("e", False)

                        InsertStringEx("──有效排水直径,d", False)

                        WriteDownNote("e", False)
                        InsertLineStringEx("=" & dblC & "cm；", False)

                        WriteSpaceEx(16, False)
                        InsertStringEx(" F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("──参数，按下式计算:", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.6.bmp", 100, 100, True, False)

                        WriteSpaceEx(16, False)

                        InsertStringEx(" n──径井比 n=d", False)
                        WriteDownNote("e", False)
                        InsertStringEx("/d", False)

                        WriteDownNote("w", False)
                        InsertLineStringEx("=" & dblC & "/" & dbldw & "=" & dblKai & "；", False)

                        WriteSpaceEx(16, False)
                        InsertStringEx(" 经过计算得 F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("=" & Format(dblQF, "0.00") & ",  α=" & Format(dblAjc, "0.0000") & ",  β=" & Format(dblSs, "0.000") & "；", False)

                    ' Code 3 text, also reached when code 2 was downgraded because the wells are
                    ' shorter than the compressed layer.
                    Case 3
                        InsertLineStringEx("竖向和向内径向排水固结(竖井不穿透受压层)，按下式计算：", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.5.bmp", 100, 100, True, False)
                        With frmTestMyControl.MyRechTxt1
                            .SelStart -= 1
                        End With
                        WriteSpaceEx(5, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.2.bmp", 100, 100, True, False)

                        WriteSpaceEx(12, False)

                        InsertStringEx("其中 c", False)
                        WriteDownNote("h", False)
                        InsertStringEx("──地的径向排水固结系数(受压土层加权平均),c", False)
                        WriteDownNote("h", False)
                        InsertLineStringEx("=" & dblCh & "；", False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" d", False)
                        WriteDownNote("e", False)
                        InsertStringEx("──有效排水直径,d", False)
                        WriteDownNote("e", False)
                        InsertLineStringEx("=" & dblC & "cm；", False)
                        WriteSpaceEx(16, False)
                        InsertStringEx(" F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("──参数，按下式计算:", False)
                        WriteSpaceEx(25, False)
                        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.0.6.bmp", 100, 100, True, False)
                        WriteSpaceEx(16, False)
                        InsertStringEx(" n──径井比 n=d", False)
                        WriteDownNote("e", False)
                        InsertStringEx("/d", False)
                        WriteDownNote("w", False)
                        InsertLineStringEx("=" & dblC & "/" & dbldw & "=" & dblKai & "；", False)
                        WriteSpaceEx(16, False)

                        InsertStringEx(" 经过计算得 F", False)
                        WriteDownNote("n", False)
                        InsertLineStringEx("=" & Format(dblQF, "0.00") & ",  α=" & Format(dblAjc, "0.0000") & ",  β=" & Format(dblSs, "0.000") & "；", False)

                End Select
                WriteSpaceEx(8, False)
                InsertStringEx(" 经过计算,固结度 ", False)
                PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 4, False)
                With frmTestMyControl.MyRechTxt1
                    .SelStart -= 3
                End With
                InsertStringEx("=", False)

                ' Same term-by-term expansion as the smear case, with each in-progress stage's end
                ' time clipped to t.
                For inti = 1 To getNumStr(qz, ",") Step 1
                    dblSum = c2dbl(GetSubStr(Z_time, inti, ","))
                    dblSumR = c2dbl(GetSubStr(q_time, inti, ","))
                    dblSumP = dblSumR - dblSum
                    dblSumP1080 = CDbl(GetSubStr(qz, inti, ",")) / dblSumP
                    If d_time > dblSum Then
                        If d_time < dblSumR Then
                            dblSumR = d_time
                        End If
                        InsertStringEx("" & dblSumP1080 & "×[(" & dblSumR & "-" & dblSum & ")-" & Format(dblAjc, "0.0000") & "×e", False)
                        WriteUpNote("-1×" & Format(dblSs, "0.0000") & "×" & d_time, False)

                        InsertStringEx("(e", False)
                        WriteUpNote("" & Format(dblSs, "0.0000") & "×" & dblSumR, False)
                        InsertStringEx("-e", False)
                        WriteUpNote("" & Format(dblSs, "0.000") & "×" & dblSum, False)
                        InsertStringEx(")/" & Format(dblSs, "0.0000") & "]/" & d_p, False)
                        If inti <> getNumStr(qz, ",") And d_time > c2dbl(GetSubStr(Z_time, inti + 1, ",")) Then
                            InsertLineStringEx("+", False)
                            WriteSpaceEx(28, False)

                        Else
                            InsertLineStringEx("", False)
                            WriteSpaceEx(27, False)

                        End If
                    Else
                        Exit For
                    End If

                Next

                InsertLineStringEx("=" & Format(dblZT, "0.00") & "。", False)
            End If


        Else
            ' Only the instant, smear, radial-only case prints a formula. Other instant
            ' combinations leave this section with just its heading.
            If IS_pileBuried And QState And l_con = 1 Then
                InsertLineStringEx("瞬时加载条件下，考虑涂抹影响时,竖向地基径向排水平均固结度可按下式计算：", False)

                WriteSpaceEx(25, False)

                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.0.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False)

                InsertStringEx("式中 ", False)
                PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 6, False)
                InsertLineStringEx("──固结时间t时竖井地基径向排水平均固结度；", False)

                WriteSpaceEx(12, False)

                InsertStringEx("k", False)
                WriteDownNote("h", False)
                InsertLineStringEx("──天然地层水平向渗透系数(cm/s)；", False)
                WriteSpaceEx(12, False)
                InsertStringEx("k", False)
                WriteDownNote("s", False)
                InsertLineStringEx("──涂抹区土的水平向渗透系数；", False)

                WriteSpaceEx(12, False)

                InsertStringEx("s──涂抹区直径与竖井直径d", False)

                WriteDownNote("w", False)
                InsertLineStringEx("的比值取 s=" & dblrs & "；", False)

                WriteSpaceEx(12, False)
                InsertLineStringEx("L──竖井深度 L=" & l_l & "cm；", False)

                WriteSpaceEx(12, False)

                InsertStringEx("q", False)
                WriteDownNote("w", False)
                InsertLineStringEx("──竖井纵向通水量，砂井可按下式计算:", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.1.bmp", 100, 100, True, False)

                WriteSpaceEx(12, False)
                InsertLineStringEx("F──参数按下式计算:", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.2.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.3.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.4.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.5.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False)

                InsertStringEx(" 经过计算得 F", False)
                WriteDownNote("n", False)
                InsertStringEx("=" & Format(dblQF, "0.00") & ",  F", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Format(dblM12, "0.00") & ",  F", False)
                WriteDownNote("r", False)

                InsertLineStringEx("=" & Format(dblF1, "0.00") & "；", False)

                WriteSpaceEx(18, False)
                InsertLineStringEx(" F=" & Format(dblQg, "0.00") & "；", False)
                WriteSpaceEx(8, False)

                InsertStringEx(" 经过计算,固结度 ", False)
                PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 4, False)
                With frmTestMyControl.MyRechTxt1
                    .SelStart = .SelStart
                End With
                InsertStringEx("=1-e", False)

                ' The exponent is printed with the same factors the calculation used, including
                ' 24×3600 to turn days into seconds.
                WriteUpNote("-8×" & dblCh & "×" & d_time & "×24×3600/(" & Format(dblQg, "0.00") & "×" & dblC & "×" & dblC & ")", False)

                InsertLineStringEx("=" & Format(dblZT, "0.00") & "。", False)
            End If
        End If

        InsertLineStringEx("", False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("三. 地基中某点的抗剪强度计算：", False)

        WriteSpaceEx(12, False)
        InsertLineStringEx("计算预压荷载下饱和粘性土地基中某点的抗剪强度时，应考虑土体原来的固结状态。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("对正常固结饱和粘性土地基，某点在" & d_time & "天时的抗前强度可按下式计算：", False)

        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.6.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)

        InsertStringEx("式中 ", False)

        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 16, False)
        If IS_pileBuried = False Then frmTestMyControl.MyRechTxt1.SelStart += 1

        WriteDownNote("f0", False)
        InsertLineStringEx("──地基土的天然抗剪强度(kPa)；", False)

        WriteSpaceEx(12, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 7, False)
        WriteDownNote("z", False)
        InsertLineStringEx("──预压荷载引起的该点的附加竖向应力(kPa)；", False)

        WriteSpaceEx(12, False)

        InsertStringEx(" U", False)

        WriteDownNote("t", False)
        InsertLineStringEx("──该点的固结度；", False)

        WriteSpaceEx(12, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 8, False)
        InsertLineStringEx("──三轴固结不排水压缩试验求得的土的内摩擦角(度,取各土层的加权平均值)。", False)
        WriteSpaceEx(8, False)

        InsertStringEx(" 经过计算,抗剪强度 ", False)
        PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 9, False)
        If IS_pileBuried = False Then frmTestMyControl.MyRechTxt1.SelStart += 1
        ' Prints the angle already converted to radians with 3.14/180, next to the shear strength
        ' computed at 324.
        InsertLineStringEx("=" & dblCU & "+" & d_p & "×" & Format(dblZT, "0.00") & "×tan(" & Format(dblr * 3.14 / 180, "0.00") & ")=" & Format(dblPrit, "0.00") & "kPa。", False)

        InsertLineStringEx("", False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("四. 预压荷载下地基的最终竖向变形量计算：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("预压荷载下地基的最终竖向变形量可按下式计算：", False)
        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "24.1.7.bmp", 100, 100, True, False)

        WriteSpaceEx(8, False)

        InsertStringEx("式中 e", False)
        WriteDownNote("0i", False)

        InsertLineStringEx("──第i层中点土自重应力所对应的孔隙比；", False)

        WriteSpaceEx(12, False)

        InsertStringEx(" e", False)
        WriteDownNote("1i", False)
        InsertLineStringEx("──第i层中点土自重应力和附加应力之和所对应的孔隙比；", False)

        WriteSpaceEx(12, False)
        InsertStringEx(" h", False)
        WriteDownNote("i", False)

        InsertLineStringEx("──第i层土的土层厚度；", False)

        WriteSpaceEx(12, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 18, False)
        InsertStringEx("──经验系数,取 ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 18, False)
        With frmTestMyControl.MyRechTxt1
            .SelStart += 1
        End With

        ' The empirical settlement factor is shown here and applied only in the final product at
        ' 1126.
        InsertLineStringEx("= " & dblMinu, False)

        WriteSpaceEx(8, False)
        InsertLineStringEx("1.计算深度计算： ", False)
        WriteSpaceEx(16, False)
        InsertLineStringEx("从0.1m深度开始计算,每增加0.1m,至到满足附加应力与土自重应力的比值小于0.1的深度作为受压层的计算深度。", False)
        ' When the listed layers could not reach the depth where self-weight pressure is ten times
        ' the load, the report ends with a notice. The settlement formula is not printed.
        If intIndex <> -1 Then
            WriteSpaceEx(12, False)
            InsertLineStringEx("当计算到第" & intIndex & "层土层，深度为" & Format(dblE, "0.00") & "m时：", False)
            WriteSpaceEx(12, False)
            InsertStringEx("土的自重压力 p=", False)
            For inti = 1 To intIndex
                If inti <> intIndex Then
                    InsertStringEx("" & GetSubStr(d_his_r1, inti, ",") & "×" & GetSubStr(d_his_he, inti, ",") & "+", False)
                Else
                    ' The last layer's thickness is printed as only the part above the calculation
                    ' depth, matching the partial term in the settlement sum.
                    InsertStringEx("" & GetSubStr(d_his_r1, inti, ",") & "×" & Format((CDbl(GetSubStr(d_his_he, inti, ",")) - (dblD - dblE)), "0.00"), False)
                End If
            Next
            ' States the stopping condition of the depth loop: self-weight pressure of at least
            ' ten times the summed load d_sum_q.
            InsertLineStringEx("=" & Format(dblPz, "0.00") & ">10×" & d_sum_q & "kPa。", False)
        Else
            WriteSpaceEx(12, False)
            InsertLineStringEx("经过计算：录入的土层不够，不能满足附加应力与土自重应力的比值小于0.1!", False)
            Exit Sub
        End If
        WriteSpaceEx(8, False)
        InsertLineStringEx("2.最终竖向变形量计算： ", False)
        WriteSpaceEx(12, False)
        InsertStringEx("经过计算: s", False)
        WriteDownNote("f", False)
        InsertStringEx("=" & dblMinu & "×[", False)
        For inti = 1 To intIndex Step 1
            If inti <> intIndex Then

                ' Each full layer term ends with "+" and a line break, and the continuation is
                ' indented so the terms line up under the opening bracket.
                InsertLineStringEx("(" & GetSubStr(d_his_e0, inti, ",") & "-" _
                        & GetSubStr(d_his_e1, inti, ",") & ")×" _
                        & GetSubStr(d_his_he, inti, ",") & "/(" & 1 & "+" _
                        & GetSubStr(d_his_e0, inti, ",") & ")+", False)
                WriteSpaceEx(30, False)

            Else
                InsertStringEx("(" & GetSubStr(d_his_e0, inti, ",") & "-" _
                        & GetSubStr(d_his_e1, inti, ",") & ")×" _
                        & Format(CDbl(GetSubStr(d_his_he, inti, ",")) - (dblD - dblE), "0.00") & "/(" & 1 & "+" _
                        & GetSubStr(d_his_e0, inti, ",") & ")]", False)
            End If
        Next
        ' The final settlement is the empirical factor times the layer sum. Since e0 and e1 are
        ' dimensionless and thicknesses are in metres, the result is labelled in metres.
        InsertLineStringEx("=" & Format(dblMinu * dblSumS, "0.00") & "m。", False)

    End Sub

#End Region

End Class
