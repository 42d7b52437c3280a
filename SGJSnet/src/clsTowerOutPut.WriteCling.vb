' Checks the wall-tie rods of a tower crane and writes that part of the calculation report.
' WriteCling reads its inputs from the shared Data store and builds wind line loads for the
' working and non-working conditions. It passes each condition's load and overturning moment
' through Data to getNw, which gives the per-level support forces and their maximum. It then
' solves a three-rod equilibrium system for every load direction from 0 to 360 degrees, keeping
' each rod's largest compression and tension, and checks the rod section for stability. Results go
' back into Data as comma-joined strings before the report half of the method reads them, so the
' calculation must finish before any report text that quotes them.
Imports SGJSnet.mdlPublic

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Outputs go to Data under the keys 最大轴向压力, 最大轴向拉力, 最大轴向压力1, 最大轴向拉力1 and 强度验算参数. The report
    ''' part of this method, and the strength-check writers it calls, read those keys back.
    ''' </summary>
    Private Sub WriteCling()
        Dim A As Double '附着杆横截面积(mm)
        Dim λ As Double
        Dim z1 As Double '附着杆允许长细比
        ' Only indices 1 to 3 are used, one per rod. Each holds the stability factor looked up
        ' from that rod's slenderness λs.
        Dim φ(10) As Double '长细比为λ的轴心受力构件的稳定系数
        Dim fv As Double '附着杆钢材强度(N/mm2)
        Dim r As Double '附着杆最小回转半径(mm)
        Dim lx1 As Double
        Dim N As Integer '附着点数
        Dim 求解方式 As Integer
        Dim 构件类型 As Long
        Dim 规格 As String
        Dim zhiqu As String
        Dim Mw As Double '工作状态倾覆力矩(kN·m)
        Dim Mf As Double '非工作状态倾覆力矩(kN·m)
        Dim Pw As Double '工作状态竖向力(kN)
        Dim Pd As Double '工作状态水平力(kN)
        Dim Pwf As Double '非工作状态竖向力(kN)
        Dim Pdf As Double '非工作状态水平力(kN)
        Dim D As Double '附着钢管外径(mm)
        Dim 壁厚 As Double '附着钢管壁厚(mm)
        Dim 功率 As Double
        Dim mz As Double '方框式塔的方框边长c(m)
        Dim c As Double
        Dim B As Double
        Dim 截面特征 As Long
        Dim 工字钢型号 As String
        Dim 三附着承台塔身弯矩 As Double '三附着承台塔身弯矩(kN.m)
        Dim 最大起重力矩 As Double '最大起重力矩
        Dim 扭矩 As Double
        Dim 相子 As Double '塔吊前后片桁架平均充实率
        Dim L1 As Double '塔吊所在建筑物附着点距离第2，3个附着点的竖向距离
        Dim S1 As Double
        Dim S2 As Double
        Dim D1 As Double
        Dim 折减系数 As Double
        Dim 风荷载计算值 As Double
        Dim 风荷载计算值1 As Double
        Dim 基本风压 As Double
        Dim 工作状态下风振系数 As Double
        Dim 体型系数 As Double
        Dim 高度变化系数 As Double
        Dim 本地区基本风压 As Double
        Dim 本地区风振系数 As Double
        Dim 附着类型 As String

        Dim wenzi As String
        Dim 最大值 As Double

        ' Resized to 0..20 below and filled by getNw with the support force at each attachment
        ' level: AH for the working condition, DH for the non-working one. The report prints
        ' entries 1 to N.
        Dim AH(), DH() As Double
        ' Solution vectors from GaussElimination, read at indices 1 to 3 as the axial forces of
        ' rods 1 to 3. FR is for the working sweep and FR1 for the non-working sweep.
        Dim FR(3), FR1(3) As Double
        Dim rPSYR1(10) As Double
        ' Augmented 3×4 system, using rows and columns from 1. Columns 1–3 hold the rod
        ' coefficients for the x-force, y-force and moment balances, and column 4 holds the
        ' right-hand side, which is rewritten for each load direction.
        Dim Coef(3, 4) As Double
        ' Nw and Nwf keep the largest positive (compressive) force per rod. rWDYZ and rWDYZ1 keep
        ' the most negative (tensile) force. The unsuffixed arrays are for the working condition
        ' and the "f" and "1" forms for the non-working one.
        Dim Nw(3), rWDYZ(3), Nwf(3), rWDYZ1(3) As Double
        Dim λs(10) As Double '附着杆长细比
        ' X, Y are the wall-side attachment points 1–3. X2, Y2 are the four corners of the
        ' attachment frame around the tower centre.
        Dim X(4), Y(4) As Double
        Dim bdd(4) As Integer
        Dim X2(4), Y2(4) As Double
        ' For each rod: L and M are the x and y components from its wall point to its frame
        ' corner, Lg is its length, and CosT and SinT are its direction cosines.
        Dim L(4), M(4), Lg(4), CosT(4), SinT(4) As Double
        Dim i As Integer
        Dim K As Short
        Dim S As Double
        Dim arfa1, arfa2, arfa3 As Double

        wenzi = ""
        zhiqu = ""
        ' Every input comes from Data by key name. c2dbl turns the stored text into a number.
        z1 = c2dbl(Data.getdata(Data.FindValue("附着杆允许长细比", "")))
        fv = c2dbl(Data.getdata(Data.FindValue("附着杆钢材强度", "")))
        N = Val(Data.getdata(Data.FindValue("附着节点数", "")))
        ' N is capped at 20 because AH and DH are sized 0..20 and the report loops K = 1 To N over
        ' them.
        If N > 20 Then
            N = 20
        End If
        ReDim AH(20), DH(20)
        求解方式 = Int(Data.getdata(Data.FindValue("计算方式", "")))
        Mw = c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        Mf = c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        Pw = c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        Pd = c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        Pwf = c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        Pdf = c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))
        D = c2dbl(Data.getdata(Data.FindValue("附着钢管外径", "")))
        壁厚 = c2dbl(Data.getdata(Data.FindValue("附着钢管壁厚", "")))
        功率 = c2dbl(Data.getdata(Data.FindValue("功率", "")))
        扭矩 = c2dbl(Data.getdata(Data.FindValue("回转扭矩", "")))
        mz = c2dbl(Data.getdata(Data.FindValue("附着塔吊边长C", "")))
        ' c, the tower section side, is the width used in both wind line loads.
        c = mz
        B = c2dbl(Data.getdata(Data.FindValue("附着附着框宽度", "")))
        截面特征 = Val(Data.getdata(Data.FindValue("附着截面特征", "")))
        工字钢型号 = Data.getdata(Data.FindValue("附着工字钢型号", ""))
        三附着承台塔身弯矩 = c2dbl(Data.getdata(Data.FindValue("三附着承台塔身弯矩", "")))
        最大起重力矩 = c2dbl(Data.getdata(Data.FindValue("最大起重力矩", "")))
        相子 = c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率3", "")))
        本地区基本风压 = c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压3", "")))
        本地区风振系数 = c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数3", "")))
        工作状态下风振系数 = c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数3", "")))
        体型系数 = c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数3", "")))
        高度变化系数 = c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数3", "")))
        附着类型 = Data.getdata(Data.FindValue("附着类型", ""))
        ' These distances are in metres: the slenderness step multiplies rod lengths by 1000
        ' before dividing by r, which is in millimetres. They set the rod geometry for attachment
        ' types 0–2.
        L1 = c2dbl(Data.getdata(Data.FindValue("附着点1到塔吊的竖向距离b1", "")))
        S1 = c2dbl(Data.getdata(Data.FindValue("附着点1到塔吊的横向距离a1", "")))
        S2 = c2dbl(Data.getdata(Data.FindValue("附着点1到附着点2的距离a2", "")))
        D1 = c2dbl(Data.getdata(Data.FindValue("附着点1到附着点3的距离a3", "")))
        X(1) = c2dbl(Data.getdata(Data.FindValue("附着点1横坐标", "")))
        Y(1) = c2dbl(Data.getdata(Data.FindValue("附着点1纵坐标", "")))
        X(2) = c2dbl(Data.getdata(Data.FindValue("附着点2横坐标", "")))
        Y(2) = c2dbl(Data.getdata(Data.FindValue("附着点2纵坐标", "")))
        X(3) = c2dbl(Data.getdata(Data.FindValue("附着点3横坐标", "")))
        Y(3) = c2dbl(Data.getdata(Data.FindValue("附着点3纵坐标", "")))
        ' The stored selection is zero-based, and the +1 maps it onto corners 1–4 of X2 and Y2.
        ' Any other stored value falls outside those arrays.
        bdd(1) = Int(Data.getdata(Data.FindValue("附着点1与塔身绑扎点", ""))) + 1
        bdd(2) = Int(Data.getdata(Data.FindValue("附着点2与塔身绑扎点", ""))) + 1
        bdd(3) = Int(Data.getdata(Data.FindValue("附着点3与塔身绑扎点", ""))) + 1

        ' Frame corners are numbered anticlockwise from the bottom-left, on a square of width B
        ' centred on the tower axis. With B = 2 they are (-1,-1), (1,-1), (1,1) and (-1,1).
        X2(1) = -B / 2
        Y2(1) = -B / 2
        X2(2) = B / 2
        Y2(2) = -B / 2
        X2(3) = B / 2
        Y2(3) = B / 2
        X2(4) = -B / 2
        Y2(4) = B / 2
        ' Example: wall point (3,-1) tied to corner 1 (-1,-1) gives L = -4, M = 0, Lg = 4, CosT =
        ' -1 and SinT = 0. If a wall point sits on its corner, Lg is 0 and the Double divisions
        ' give NaN.
        For K = 1 To 3
            L(K) = X2(bdd(K)) - X(K)
            M(K) = Y2(bdd(K)) - Y(K)
            Lg(K) = Math.Sqrt(L(K) ^ 2 + M(K) ^ 2)
            CosT(K) = L(K) / Lg(K)
            SinT(K) = M(K) / Lg(K)
        Next K
        '计算单元I的轴力
        Dim Nw1 As Double
        Dim Mw1 As Double
        Dim NwArray As String
        Dim nw0, nwf0 As Double
        Dim Qsk, Qsk1 As Double

        折减系数 = 1.2 '迎风面荷载折减系数  0.8--1.25
        ' A fill ratio that is zero, negative or above 1 is replaced by 0.35.
        If 相子 <= 0 Or 相子 > 1 Then
            相子 = 0.35
        End If
        基本风压 = 0.2
        '第一种工况的风荷载
        风荷载计算值 = 0.8 * 工作状态下风振系数 * 体型系数 * 高度变化系数 * 基本风压
        '风荷载标准值
        Qsk = 折减系数 * 风荷载计算值 * 相子 * c
        '第二种工况的风荷载
        风荷载计算值1 = 0.8 * 本地区风振系数 * 体型系数 * 高度变化系数 * 本地区基本风压
        ' The non-working line load uses the same formula, but with the local base pressure and
        ' the local wind-vibration factor.
        Qsk1 = 折减系数 * 风荷载计算值1 * 相子 * c

        ' Nw1 and Mw1 here are the working and non-working overturning moments, not axial forces.
        ' Mode 0 adds the maximum lifting moment only in the working condition.
        Nw1 = 三附着承台塔身弯矩 + 最大起重力矩
        Mw1 = 三附着承台塔身弯矩
        If 求解方式 = 1 Then
            Nw1 = Mw
            Mw1 = Mf
        End If

        ' The working wind load and moment are written to these keys just before getNw fills AH.
        ' The same keys are overwritten with the non-working values before the second call fills
        ' DH, so these four steps must stay in this order.
        Data.SetValue("风荷载设计值qsk", Qsk, "")
        Data.SetValue("附着塔吊最大起重力矩Mk", Nw1, "")

        ' nw0 is the value getNw returns. The report prints it as the maximum support force, and
        ' it becomes the horizontal load in the working sweep.
        nw0 = getNw(N, AH)

        Data.SetValue("风荷载设计值qsk", Qsk1, "")
        Data.SetValue("附着塔吊最大起重力矩Mk", Mw1, "")

        nwf0 = getNw(N, DH)

        ' The type is held as text and compared with integer cases, so it is converted to a
        ' number. A value matching none of 0–3 runs no case, and every rod force stays at zero.
        Select Case 附着类型

            '以下计算附着件最不利分布入墙时
            Case 0 '主要支点或B'E'D'两点为主要支点
                ' The trackers start at zero, so a rod that never goes into compression reports
                ' 0.00 compression, and likewise for tension.
                ReDim FR(3), Nw(3), rWDYZ(3), Nwf(3), rWDYZ1(3)
                For K = 1 To 3
                    Nw(K) = 0
                    Nwf(K) = 0
                    rWDYZ(K) = 0
                    rWDYZ1(K) = 0
                Next
                '附着点1
                arfa1 = Math.Atan(L1 / S1)
                arfa2 = Math.Atan(L1 / (S1 + B))
                arfa3 = Math.Atan(L1 / (S2 - S1 - B))
                ' Rows 1 and 2 balance the x and y force components of the three rods. Rod 3 leans
                ' the other way, so its x component is negated.
                Coef(1, 1) = Math.Cos(arfa1)
                Coef(1, 2) = Math.Cos(arfa2)
                Coef(1, 3) = -1 * Math.Cos(arfa3)
                Coef(2, 1) = Math.Sin(arfa1)
                Coef(2, 2) = Math.Sin(arfa2)
                Coef(2, 3) = Math.Sin(arfa3)
                ' Row 3 balances the moment about the tower centre. The offsets B/2 place each
                ' rod's frame connection half a frame width from that centre.
                Coef(3, 1) = (L1 + B / 2) * Math.Cos(arfa1) - (S1 + B / 2) * Math.Sin(arfa1)
                Coef(3, 2) = (L1 + B / 2) * Math.Cos(arfa2) - (S1 + B / 2) * Math.Sin(arfa2)
                Coef(3, 3) = -1 * (L1 + B / 2) * Math.Cos(arfa3) + (S2 - S1 - B / 2) * Math.Sin(arfa3)

                ' The working condition is solved twice, with positive and then negative slewing
                ' torque, so the maxima cover both senses of rotation.
                For i = 1 To 2

                    If i = 2 Then
                        扭矩 = -扭矩
                    End If

                    ' S steps through whole degrees from 0 to 360 inclusive, which is 361
                    ' directions; 0 and 360 give the same direction. The external horizontal force
                    ' keeps magnitude nw0 and turns with S.
                    For S = 0 To 360
                        'b，附着点1，2，3的反力
                        Coef(1, 4) = -1 * nw0 * Math.Cos(S * PI / 180)
                        Coef(2, 4) = -1 * nw0 * Math.Sin(S * PI / 180)
                        Coef(3, 4) = 扭矩
                        ' After each solve, FR(1..3) holds the three rod forces for this load
                        ' direction and torque sign.
                        Call GaussElimination(Coef, FR)
                        '保存最大应力值
                        For K = 1 To 3
                            ' Because both trackers start at zero, a positive force can only raise
                            ' the compression maximum and a negative force can only lower the
                            ' tension minimum.
                            If FR(K) > Nw(K) Then Nw(K) = FR(K) Else If FR(K) < rWDYZ(K) Then rWDYZ(K) = FR(K)
                        Next

                    Next
                    ' The sign is flipped back, so 扭矩 holds its input value again after both
                    ' passes.
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If
                Next i

                '第二种工况
                For S = 0 To 360
                    'b，附着点1，2，3的反力
                    Coef(1, 4) = -1 * nwf0 * Math.Cos(S * PI / 180)
                    Coef(2, 4) = -1 * nwf0 * Math.Sin(S * PI / 180)
                    ' The non-working sweep applies no torque and uses nwf0 as the rotating
                    ' horizontal force.
                    Coef(3, 4) = 0
                    Call GaussElimination(Coef, FR1)
                    '保存最大应力值
                    For K = 1 To 3
                        If FR1(K) > Nwf(K) Then Nwf(K) = FR1(K) Else If FR1(K) < rWDYZ1(K) Then rWDYZ1(K) = FR1(K)
                    Next

                Next
            ' Rod 2 now leans the same way as rod 3, with horizontal run S2−S1. Its x coefficient
            ' and moment term change sign to match.
            Case 1 '主要支点或B'C'两点为主要支点
                '以下计算附着件最大分布入墙时
                ReDim FR(3), Nw(3), rWDYZ(3), Nwf(3), rWDYZ1(3)
                For K = 1 To 3
                    Nw(K) = 0
                    rWDYZ(K) = 0
                    Nwf(K) = 0
                    rWDYZ1(K) = 0
                Next
                '附着点1
                arfa1 = Math.Atan(L1 / S1)
                ' Rod 2's angle uses the run S2−S1. Rods 1 and 3 keep their type-0 geometry.
                arfa2 = Math.Atan(L1 / (S2 - S1))
                arfa3 = Math.Atan(L1 / (S2 - S1 - B))
                Coef(1, 1) = Math.Cos(arfa1)
                Coef(1, 2) = -1 * Math.Cos(arfa2)
                Coef(1, 3) = -1 * Math.Cos(arfa3)
                Coef(2, 1) = Math.Sin(arfa1)
                Coef(2, 2) = Math.Sin(arfa2)
                Coef(2, 3) = Math.Sin(arfa3)
                Coef(3, 1) = (L1 + B / 2) * Math.Cos(arfa1) - (S1 + B / 2) * Math.Sin(arfa1)
                ' Rod 2's moment term takes the same form as rod 3's, because both now slope away
                ' from the tower on the same side.
                Coef(3, 2) = -1 * (L1 + B / 2) * Math.Cos(arfa2) + (S2 - S1 - B / 2) * Math.Sin(arfa2)
                Coef(3, 3) = -1 * (L1 + B / 2) * Math.Cos(arfa3) + (S2 - S1 - B / 2) * Math.Sin(arfa3)
                For i = 1 To 2
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If

                    For S = 0 To 360
                        'b，附着点1，2，3的反力
                        Coef(1, 4) = -1 * nw0 * Math.Cos(S * PI / 180)
                        Coef(2, 4) = -1 * nw0 * Math.Sin(S * PI / 180)
                        Coef(3, 4) = 扭矩
                        Call GaussElimination(Coef, FR)
                        '保存最大应力值
                        For K = 1 To 3
                            If FR(K) > (Nw(K)) Then Nw(K) = FR(K) Else If FR(K) < rWDYZ(K) Then rWDYZ(K) = FR(K)
                        Next

                    Next
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If
                Next i

                '第二种工况
                For S = 0 To 360
                    'b，附着点1，2，3的反力
                    Coef(1, 4) = -1 * nwf0 * Math.Cos(S * PI / 180)
                    Coef(2, 4) = -1 * nwf0 * Math.Sin(S * PI / 180)
                    Coef(3, 4) = 0
                    Call GaussElimination(Coef, FR1)
                    '保存最大应力值
                    For K = 1 To 3
                        If FR1(K) > (Nwf(K)) Then Nwf(K) = FR1(K) Else If (FR1(K)) < (rWDYZ1(K)) Then rWDYZ1(K) = FR1(K)
                    Next
                Next
            ' Here rod 2 runs S1−S2+B, and rod 3 goes to the third wall point, with run D1−S1−B.
            Case 2 '主要支点或B'在D'E'之间
                ReDim FR(3), Nw(3), rWDYZ(3), Nwf(3), rWDYZ1(3)
                For K = 1 To 3
                    Nw(K) = 0
                    rWDYZ(K) = 0
                    Nwf(K) = 0
                    rWDYZ1(K) = 0
                Next
                '以下计算附着件最大分布入墙时
                '附着点1
                arfa1 = Math.Atan(L1 / S1)
                ' With S2 greater than S1+B this run is negative, so atan gives a negative angle
                ' and the cosine and sine terms flip accordingly.
                arfa2 = Math.Atan(L1 / (S1 - S2 + B))
                arfa3 = Math.Atan(L1 / (D1 - S1 - B))
                Coef(1, 1) = Math.Cos(arfa1)
                Coef(1, 2) = Math.Cos(arfa2)
                Coef(1, 3) = -1 * Math.Cos(arfa3)
                Coef(2, 1) = Math.Sin(arfa1)
                Coef(2, 2) = Math.Sin(arfa2)
                Coef(2, 3) = Math.Sin(arfa3)
                Coef(3, 1) = (L1 + B / 2) * Math.Cos(arfa1) - (S1 + B / 2) * Math.Sin(arfa1)
                ' Rod 2's moment keeps both terms positive, unlike types 0 and 1. Rod 3 uses D1 in
                ' place of S2.
                Coef(3, 2) = (L1 + B / 2) * Math.Cos(arfa2) + (S2 - S1 - B / 2) * Math.Sin(arfa2)
                Coef(3, 3) = -1 * (L1 + B / 2) * Math.Cos(arfa3) + (D1 - S1 - B / 2) * Math.Sin(arfa3)

                For i = 1 To 2
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If

                    For S = 0 To 360
                        'b，附着点1，2，3的反力
                        Coef(1, 4) = -1 * nw0 * Math.Cos(S * PI / 180)
                        Coef(2, 4) = -1 * nw0 * Math.Sin(S * PI / 180)
                        Coef(3, 4) = 扭矩
                        Call GaussElimination(Coef, FR)
                        '保存最大应力值
                        For K = 1 To 3
                            If FR(K) > (Nw(K)) Then Nw(K) = FR(K) Else If FR(K) < rWDYZ(K) Then rWDYZ(K) = FR(K)
                        Next

                    Next
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If
                Next i

                '第二种工况
                For S = 0 To 360
                    'b，附着点1，2，3的反力
                    Coef(1, 4) = -1 * nwf0 * Math.Cos(S * PI / 180)
                    Coef(2, 4) = -1 * nwf0 * Math.Sin(S * PI / 180)
                    Coef(3, 4) = 0
                    Call GaussElimination(Coef, FR1)
                    '保存最大应力值
                    For K = 1 To 3
                        If FR1(K) > (Nwf(K)) Then Nwf(K) = FR1(K) Else If (FR1(K)) < (rWDYZ1(K)) Then rWDYZ1(K) = FR1(K)
                    Next
                Next
            ' For type 3 the rods come from coordinates rather than from the distance inputs. The
            ' direction cosines are recomputed here with the same formula as above.
            Case 3
                For K = 1 To 3
                    L(K) = X2(bdd(K)) - X(K)
                    M(K) = Y2(bdd(K)) - Y(K)
                    Lg(K) = Math.Sqrt(L(K) ^ 2 + M(K) ^ 2)
                    CosT(K) = L(K) / Lg(K)
                    SinT(K) = M(K) / Lg(K)
                Next K
                '以下计算附着件最不利分布入墙时
                ReDim FR(3), Nw(3), rWDYZ(3), Nwf(3), rWDYZ1(3)
                For K = 1 To 3
                    Nw(K) = 0
                    rWDYZ(K) = 0
                    Nwf(K) = 0
                    rWDYZ1(K) = 0
                Next
                ' Rows 1 and 2 sum each rod's unit direction times its force. A solved force is
                ' therefore positive when it acts along the vector from wall point to frame
                ' corner.
                Coef(1, 1) = CosT(1)
                Coef(1, 2) = CosT(2)
                Coef(1, 3) = CosT(3)
                Coef(2, 1) = SinT(1)
                Coef(2, 2) = SinT(2)
                Coef(2, 3) = SinT(3)
                ' The moment of a force with direction (cos, sin) applied at (x, y) about the
                ' origin is x·sin − y·cos, which gives this row.
                Coef(3, 1) = -Y(1) * CosT(1) + X(1) * SinT(1)
                Coef(3, 2) = -Y(2) * CosT(2) + X(2) * SinT(2)
                Coef(3, 3) = -Y(3) * CosT(3) + X(3) * SinT(3)
                For i = 1 To 2
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If

                    For S = 0 To 360
                        'b，附着点1，2，3的反力
                        Coef(1, 4) = -1 * nw0 * Math.Cos(S * PI / 180)
                        Coef(2, 4) = -1 * nw0 * Math.Sin(S * PI / 180)
                        Coef(3, 4) = 扭矩
                        Call GaussElimination(Coef, FR)
                        '保存最大应力值
                        For K = 1 To 3
                            ' These are the same max/min trackers as in the other types, updated
                            ' once per direction and torque sign.
                            If FR(K) > (Nw(K)) Then Nw(K) = FR(K) Else If FR(K) < rWDYZ(K) Then rWDYZ(K) = FR(K)
                        Next K

                    Next
                    If i = 2 Then
                        扭矩 = -扭矩
                    End If
                Next i

                '第二种工况
                For S = 0 To 360
                    'b，附着点1，2，3的反力
                    Coef(1, 4) = -1 * nwf0 * Math.Cos(S * PI / 180)
                    Coef(2, 4) = -1 * nwf0 * Math.Sin(S * PI / 180)
                    Coef(3, 4) = 0
                    Call GaussElimination(Coef, FR1)
                    '保存最大应力值
                    For K = 1 To 3
                        If FR1(K) > (Nwf(K)) Then Nwf(K) = FR1(K) Else If (FR1(K)) < (rWDYZ1(K)) Then rWDYZ1(K) = FR1(K)
                    Next K
                Next
        End Select
        最大值 = 0
        ' The three compressive maxima are joined as "a,b,c" with two decimals. The report later
        ' reads field K back as rod K.
        NwArray = ""
        For K = 1 To 3
            If NwArray = "" Then
                NwArray = Format(Nw(K), "####0.00")
            Else
                NwArray = NwArray & "," & Format(Nw(K), "####0.00")
            End If
        Next
        Data.SetValue("最大轴向压力", NwArray, "")
        NwArray = ""
        ' Tensions are stored negative, so they are negated for output. The first rod's value also
        ' seeds 最大值, the largest tension magnitude.
        For K = 1 To 3
            If NwArray = "" Then
                最大值 = Format(-1 * rWDYZ(K), "####0.00")
                NwArray = Format(-1 * rWDYZ(K), "####0.00")
            Else
                ' The comparison uses the two-decimal rounded text turned back into a number, so
                ' 最大值 holds the rounded magnitude.
                If -1 * Format(rWDYZ(K), "####0.00") > 最大值 Then
                    最大值 = Format(-1 * rWDYZ(K), "####0.00")
                End If
                NwArray = NwArray & "," & Format(-1 * rWDYZ(K), "####0.00")
            End If

        Next
        Data.SetValue("最大轴向拉力", NwArray, "")

        NwArray = ""
        For K = 1 To 3
            If NwArray = "" Then
                NwArray = Format(Nwf(K), "####0.00")
            Else
                NwArray = NwArray & "," & Format(Nwf(K), "####0.00")
            End If
        Next
        ' The non-working compression maxima are joined the same way as the working ones, under
        ' their own key.
        Data.SetValue("最大轴向压力1", NwArray, "")

        NwArray = ""
        For K = 1 To 3
            If NwArray = "" Then

                ' This loop compares from the first rod on instead of reseeding, so 最大值 ends as
                ' the largest tension over all six rod and condition pairs.
                If -1 * Format(rWDYZ1(K), "####0.00") > 最大值 Then
                    最大值 = Format(-1 * rWDYZ1(K), "####0.00")
                End If
                NwArray = Format(-1 * rWDYZ1(K), "####0.00")
            Else
                If -1 * Format(rWDYZ1(K), "####0.00") > 最大值 Then
                    最大值 = Format(-1 * rWDYZ1(K), "####0.00")
                End If
                NwArray = NwArray & "," & Format(-1 * rWDYZ1(K), "####0.00")
            End If
        Next
        Data.SetValue("最大轴向拉力1", NwArray, "")

        ' Each rod's design compression is the larger of its working and non-working maxima. It
        ' drives the stability stress below.
        For K = 1 To 3
            If Nwf(K) > Nw(K) Then
                rPSYR1(K) = Nwf(K)
            Else
                rPSYR1(K) = Nw(K)
            End If
        Next


        ' A section code of 0 skips the section checks, so A, λ, r, λs, φ and lx1 stay 0. λ, set
        ' after the area, is 最大值 / A: the largest tension divided by the area.
        If 截面特征 <> 0 Then
            '2.3附着杆的横截面积A
            If 截面特征 = 1 Or 截面特征 = 2 Or 截面特征 = 3 Then
                ' Codes 1–3 take the area of the rolled section named by 工字钢型号 from the steel
                ' table.
                A = yTable.GetModelSteelA(工字钢型号)
            ElseIf 截面特征 = 5 Then
                ' Round tube: π(D² − d²)/4 with d = D − 2t. Example: D = 100 and t = 5 give
                ' π×1900/4 ≈ 1492 mm².
                A = PI * D * D / 4 - PI * (D - 2 * 壁厚) * (D - 2 * 壁厚) / 4
            ElseIf 截面特征 = 6 Then
                ' Square tube area: outer square minus inner square.
                A = D * D - (D - 2 * 壁厚) * (D - 2 * 壁厚)
            Else
                规格 = Data.getdata(Data.FindValue("格构柱的主肢截面", ""))
                构件类型 = Data.getdata(Data.FindValue("格构柱的主肢类型", ""))
                ' Lattice or other codes: the area is the main-limb section area times the number
                ' of limbs. Types 0, 2 and 4 count four limbs; types 1, 3 and 5 count two. Any
                ' other type leaves A at 0.
                If 构件类型 = 0 Then
                    A = 4 * yTable.GetModelSteelA(规格)
                ElseIf 构件类型 = 1 Then
                    A = 2 * yTable.GetModelSteelA(规格)
                ElseIf 构件类型 = 2 Then
                    A = 4 * yTable.GetModelSteelA(规格)
                ElseIf 构件类型 = 3 Then
                    A = 2 * yTable.GetModelSteelA(规格)
                ElseIf 构件类型 = 4 Then
                    A = 4 * yTable.GetModelSteelA(规格)
                ElseIf 构件类型 = 5 Then
                    A = 2 * yTable.GetModelSteelA(规格)
                End If

            End If
            λ = 最大值 / A
            ' Round tube radius of gyration is √(D² + d²)/4. Example: D = 100 and d = 90 give
            ' √18100/4 ≈ 33.6 mm. Other codes except 6 read it from the table by 工字钢型号.
            If 截面特征 = 5 Then
                r = Math.Sqrt(D * D + (D - 2 * 壁厚) * (D - 2 * 壁厚)) / 4
            ElseIf 截面特征 = 6 Then
                r = 0.289 * Math.Sqrt(D * D + (D - 2 * 壁厚) * (D - 2 * 壁厚))
            Else
                ' Lattice sections still look up r here, but the slenderness step below uses
                ' GetGeGouλ for code 4 instead of r.
                r = yTable.GetModelSteelHuiZhuan(工字钢型号)
            End If
            '2.4计算长细比
            Select Case 附着类型

                '以下计算附着件
                Case 0 '主要支点或B'E'D'两点为主要支点
                    ' Rod length is the hypotenuse of its horizontal run and L1, in metres, times
                    ' 1000, divided by r. Example: S1 = 3 and L1 = 4 give 5000 mm, which over r =
                    ' 33.6 is about 149.
                    If 截面特征 <> 4 Then
                        λs(1) = (S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(1) = GetGeGouλ((S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(1) = yTable.Getφ1(λs(1), -1)
                    ' lx1 keeps the largest stability stress N/(φA) over the three rods. Rod 1
                    ' seeds it and rods 2 and 3 replace it only when larger.
                    lx1 = rPSYR1(1) / (φ(1) * A)
                    If 截面特征 <> 4 Then
                        λs(2) = ((S1 + B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(2) = GetGeGouλ(((S1 + B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(2) = yTable.Getφ1(λs(2), -1)
                    If rPSYR1(2) / (φ(2) * A) > lx1 Then
                        lx1 = rPSYR1(2) / (φ(2) * A)
                    End If
                    If 截面特征 <> 4 Then
                        λs(3) = ((S2 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(3) = GetGeGouλ(((S2 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(3) = yTable.Getφ1(λs(3), -1)
                    If rPSYR1(3) / (φ(3) * A) > lx1 Then
                        lx1 = rPSYR1(3) / (φ(3) * A)
                    End If
                ' Same procedure as type 0, with rod 2's length taken from the run S2−S1 to match
                ' its force geometry.
                Case 1 '主要支点或B'C'两点为主要支点
                    If 截面特征 <> 4 Then
                        λs(1) = (S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(1) = GetGeGouλ((S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(1) = yTable.Getφ1(λs(1), -1)
                    lx1 = rPSYR1(1) / (φ(1) * A)
                    If 截面特征 <> 4 Then
                        λs(2) = ((S2 - S1) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(2) = GetGeGouλ(((S2 - S1) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(2) = yTable.Getφ1(λs(2), -1)
                    If rPSYR1(2) / (φ(2) * A) > lx1 Then
                        lx1 = rPSYR1(2) / (φ(2) * A)
                    End If
                    If 截面特征 <> 4 Then
                        λs(3) = ((S2 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(3) = GetGeGouλ(((S2 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(3) = yTable.Getφ1(λs(3), -1)
                    If rPSYR1(3) / (φ(3) * A) > lx1 Then
                        lx1 = rPSYR1(3) / (φ(3) * A)
                    End If
                ' Rod lengths follow the type-2 runs S1+B−S2 and D1−S1−B. Squaring makes the sign
                ' of those runs irrelevant here.
                Case 2 '主要支点或B'在D'E'之间
                    If 截面特征 <> 4 Then
                        λs(1) = (S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(1) = GetGeGouλ((S1 ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(1) = yTable.Getφ1(λs(1), -1)
                    lx1 = rPSYR1(1) / (φ(1) * A)
                    If 截面特征 <> 4 Then
                        λs(2) = ((S1 + B - S2) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(2) = GetGeGouλ(((S1 + B - S2) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(2) = yTable.Getφ1(λs(2), -1)
                    If rPSYR1(2) / (φ(2) * A) > lx1 Then
                        lx1 = rPSYR1(2) / (φ(2) * A)
                    End If
                    If 截面特征 <> 4 Then
                        λs(3) = ((D1 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000 / r
                    Else
                        λs(3) = GetGeGouλ(((D1 - S1 - B) ^ 2 + L1 ^ 2) ^ 0.5 * 1000)
                    End If
                    φ(3) = yTable.Getφ1(λs(3), -1)
                    If rPSYR1(3) / (φ(3) * A) > lx1 Then
                        lx1 = rPSYR1(3) / (φ(3) * A)
                    End If
                ' Type 3 uses the coordinate lengths Lg computed earlier. Those are scaled by 1000
                ' in the same way, so the coordinates are also in metres.
                Case 3
                    '三个附着点
                    If 截面特征 <> 4 Then
                        λs(1) = Lg(1) * 1000 / r
                    Else
                        λs(1) = GetGeGouλ(Lg(1) * 1000)
                    End If
                    φ(1) = yTable.Getφ1(λs(1), -1)
                    lx1 = rPSYR1(1) / (φ(1) * A)
                    If 截面特征 <> 4 Then
                        λs(2) = Lg(2) * 1000 / r
                    Else
                        λs(2) = GetGeGouλ(Lg(2) * 1000)
                    End If
                    φ(2) = yTable.Getφ1(λs(2), -1)
                    If rPSYR1(2) / (φ(2) * A) > lx1 Then
                        lx1 = rPSYR1(2) / (φ(2) * A)
                    End If
                    If 截面特征 <> 4 Then
                        λs(3) = Lg(3) * 1000 / r
                    Else
                        λs(3) = GetGeGouλ(Lg(3) * 1000)
                    End If
                    φ(3) = yTable.Getφ1(λs(3), -1)
                    If rPSYR1(3) / (φ(3) * A) > lx1 Then
                        lx1 = rPSYR1(3) / (φ(3) * A)
                    End If
            End Select
        End If

        wenzi = "强度验算参数"
        ' Field order: 1 largest tension, 2 A, 3 λ, 4 section name, 5 r, 6–8 design compressions,
        ' 9–11 slenderness, 12–14 φ, 15 lx1, 16 section code. The report reads field 16 by
        ' position, so the section name must contain no comma.
        zhiqu = 最大值 & "," & A & "," & λ & "," & 工字钢型号 & "," & r & "," & rPSYR1(1) & "," & rPSYR1(2) & "," & rPSYR1(3) & "," & λs(1) & "," & λs(2) & "," & λs(3) & "," & φ(1) & "," & φ(2) & "," & φ(3) & "," & lx1 & "," & 截面特征
        Data.SetValue(wenzi, zhiqu, "")

        ' From here on the method only writes report content, using values computed above and
        ' strings read back from Data.
        WriteT1("塔吊附着计算", False)
        WriteZW("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True, False)
        WriteZW("   塔机安装位置至建筑物距离超过使用说明规定，需要增加附着杆或附着杆与建筑物连接的两支座间距改变时，需要进行附着的计算。主要包括附着杆计算、附着支座计算和锚固环计算。", False, False)

        InsertLineStringEx("", False)
        Dim i0 As Integer
        i0 = 1
        WriteT2(Change2Num(i0) + ". 参数信息", False)
        ' The basis sentence follows the same mode switch that chose the moments at 求解方式 = 1.
        If 求解方式 = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        ' The parameter section is written by WriteParamInfo_Cling before the support-force
        ' chapter.
        WriteParamInfo_Cling()

        InsertLineStringEx("", False)
        i0 = i0 + 1
        WriteT2(Change2Num(i0) + ". 支座力计算", False)
        WriteZW("    塔机按照说明书与建筑物附着时，最上面一道附着装置的负荷最大，因此以此道附着杆的负荷作为设计或校核附着杆截面的依据。", True, False)
        WriteZW("    附着式塔机的塔身可以视为一个带悬臂的刚性支撑连续梁，其内力及支座反力计算如下:", True, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.6.1.bmp", 100, 100, True, False)
        ' The extra diagram is inserted only when the file exists in the config folder, because
        ' Dir returns an empty string when nothing matches.
        If Dir(getCFGPath() & "CAL_XXX1.WMF") <> "" Then
            Call PowerBmp.Pow_InsertBmpFile(getCFGPath() & "CAL_XXX1.WMF", 100, 100, True, False)
        End If
        WriteT3("1. 风荷载计算", False)
        WriteZW("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
        WriteS_U_D("塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
        WSpace(3, False)
        WriteS_U_D("W&k&", False, False)
        ' The printed formula repeats the Wk calculation factor by factor, with 0.2 written as a
        ' literal to match the fixed working base pressure.
        WriteS_U_D("=0.8×" & 工作状态下风振系数 & "×" & 体型系数 & "×" & 高度变化系数 & "×0.2=" & Format(风荷载计算值, "0.00") & "kN/m#2#", True, False)
        WSpace(3, False)
        WriteS_U_D("q&sk&", False, False)
        WriteZW("=" & 折减系数 & "×" & Format(风荷载计算值, "0.00") & "×" & Format(相子, "0.00") & "×" & c & "=" & Format(Qsk, "0.00") & "kN/m", True, False)

        WriteZW("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
        WriteS_U_D("塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(本地区基本风压, "0.00") & "kN/m#2#) ", True, False)
        WSpace(3, False)
        WriteS_U_D("W&k&", False, False)
        WriteS_U_D("=0.8×" & 本地区风振系数 & "×" & 体型系数 & "×" & 高度变化系数 & "×" & Format(本地区基本风压, "0.00") & "=" & Format(风荷载计算值1, "0.00") & "kN/m#2#", True, False)
        WSpace(3, False)
        WriteS_U_D("q&sk&", False, False)
        WriteZW("=" & 折减系数 & "×" & Format(风荷载计算值1, "0.00") & "×" & Format(相子, "0.00") & "×" & Format(c, "0.00") & "=" & Format(Qsk1, "0.00") & "kN/m", True, False)


        WriteT3("2. 塔机的倾覆力矩", False)
        ' Mode 0 prints the moment as a sum of its two inputs. Mode 1 prints only the resulting
        ' values taken from the manual inputs.
        If 求解方式 = 0 Then
            WriteZW("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & 三附着承台塔身弯矩 & "+" & 最大起重力矩 & "=" & Format(Nw1, "0.00") & "kN.m", True, False)
            WriteZW("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Mw1, "0.00") & "kN.m", True, False)
        Else
            WriteZW("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Nw1, "0.00") & "kN.m", True, False)
            WriteZW("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Mw1, "0.00") & "kN.m", True, False)
        End If


        WriteZW("注：此处塔机的倾覆力矩不包含风荷载产生的力矩，风荷载的作用体现在塔身受力计算中。", True, False)
        WriteT3("3. 附着点支座力 Nw 计算", False)
        WriteZWL("工作状态下:", True, False)
        WriteZW("   各层附着点支座力为 ", False, False)
        ' These are the per-level forces getNw placed in AH, printed for levels 1 to N to three
        ' decimals.
        For K = 1 To N
            WriteZW_U_D("N" & K & "&w&=" & Format(AH(K), "0.000") & "kN,", False, False)
        Next
        WriteZWL_U_D("", True, False)
        ' nw0 is printed here as the maximum support force for the working condition.
        WriteZWL_U_D("   最大支座力为" & " N&w&=" & Format(nw0, "0.000") & "kN", True, False)

        WriteZWL("非工作状态下:", True, False)
        WriteZW("   各层附着点支座力为 ", False, False)
        For K = 1 To N
            WriteZW_U_D("N" & K & "&wf&=" & Format(DH(K), "0.000") & "kN,", False, False)
        Next
        WriteZWL_U_D("", True, False)
        WriteZWL_U_D("   最大支座力为" & " N&wf&=" & Format(nwf0, "0.000") & "kN", True, False)

        i0 = i0 + 1
        WriteT2(Change2Num(i0) + ". 附着杆内力计算", False)

        附着类型 = Data.getdata(Data.FindValue("附着类型", ""))
        ' The type is read from Data again, so the diagrams match the case that was solved above.
        ' An unmatched value prints no diagrams.
        Select Case 附着类型
            '以下计算附着件最不利分布入墙时
            Case 0 '主要支点或B'E'D'两点为主要支点
                ' Each type shows its own layout drawing. Equation images 2.4.1 to 2.4.3 are
                ' shared, and the images after them are specific to the type.
                InsertLineStringEx("计算简图:", False)
                WriteSpaceEx(25, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.3.1.bmp", 100, 100, True, False)


                InsertLineStringEx("计算单元的平衡方程为:", False)
                InsertLineStringEx("", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.4.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.2.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.5.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.3.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.6.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.7.bmp", 100, 100, True, False)

                InsertLineStringEx("其中:", False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.8.bmp", 100, 100, True, False)
            Case 1 '主要支点或B'C'两点为主要支点
                InsertLineStringEx("计算简图:", False)
                WriteSpaceEx(25, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.3.2.bmp", 100, 100, True, False)
                InsertLineStringEx("计算单元的平衡方程为:", False)
                InsertLineStringEx("", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.9.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.2.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.10.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.3.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.11.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.12.bmp", 100, 100, True, False)

                InsertLineStringEx("其中:", False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.13.bmp", 100, 100, True, False)
            Case 2 '主要支点或B'在D'E'之间
                InsertLineStringEx("计算简图:", False)
                WriteSpaceEx(25, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.3.3.bmp", 100, 100, True, False)
                InsertLineStringEx("计算单元的平衡方程为:", False)
                InsertLineStringEx("", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.14.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.2.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.15.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.3.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.16.bmp", 100, 100, True, False)

                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.17.bmp", 100, 100, True, False)

                InsertLineStringEx("其中:", False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.18.bmp", 100, 100, True, False)

            ' Type 3 reuses the type-2 equation images 2.4.14 and 2.4.15 and adds its own 2.4.19.
            Case 3
                InsertLineStringEx("计算简图:", False)
                WriteSpaceEx(25, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.3.4.bmp", 100, 100, True, False)
                InsertLineStringEx("计算单元的平衡方程为:", False)
                InsertLineStringEx("", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.14.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.2.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.15.bmp", 100, 100, True, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.3.bmp", 100, 100, True, False)
                WriteSpaceEx(12, False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.4.19.bmp", 100, 100, True, False)
        End Select

        i0 = i0 + 1
        InsertLineStringEx("", False)
        WriteT2(Change2Num(i0) + ". 第一种工况的计算", False)
        ' Rod results are quoted from the joined strings, not from the arrays, so they match the
        ' stored two-decimal values.
        WriteZW("    塔机工作状态下，Nw=" & Format(nw0, "0.00") & "kN, 风向垂直于起重臂，考虑塔身在最上层截面的回转惯性力产生的扭矩和风荷载扭矩。", True, False)
        WriteZW("    将上面的方程组求解，其中θ从0-360循环，Mw分别取正负两种情况，分别求得各附着最大的轴压力和轴拉力：", True, False)
        ' GetSubStr picks the given position of the comma-separated string, with position K giving
        ' rod K.
        InsertLineStringEx("杆" & 1 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力", "")), 1, ",") & " kN", False)
        InsertLineStringEx("杆" & 2 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力", "")), 2, ",") & " kN", False)
        InsertLineStringEx("杆" & 3 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力", "")), 3, ",") & " kN", False)
        InsertLineStringEx("杆" & 1 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力", "")), 1, ",") & " kN", False)
        InsertLineStringEx("杆" & 2 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力", "")), 2, ",") & " kN", False)
        InsertLineStringEx("杆" & 3 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力", "")), 3, ",") & " kN", False)

        InsertLineStringEx("", False)
        i0 = i0 + 1
        WriteT2(Change2Num(i0) + ". 第二种工况的计算", False)
        ' The non-working text reflects the zero-torque sweep done with nwf0.
        WriteZW("    塔机非工作状态，Nw=" & Format(nwf0, "0.00") & "kN, 风向顺着起重臂，不考虑扭矩的影响。", True, False)
        WriteZW("    将上面的方程组求解，其中θ从0-360循环，Mw=0，分别求得各附着最大的轴压力和轴拉力。", True, False)
        InsertLineStringEx("杆" & 1 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力1", "")), 1, ",") & " kN", False)
        InsertLineStringEx("杆" & 2 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力1", "")), 2, ",") & " kN", False)
        InsertLineStringEx("杆" & 3 & "的最大轴向压力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向压力1", "")), 3, ",") & " kN", False)

        InsertLineStringEx("杆" & 1 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力1", "")), 1, ",") & " kN", False)
        InsertLineStringEx("杆" & 2 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力1", "")), 2, ",") & " kN", False)
        InsertLineStringEx("杆" & 3 & "的最大轴向拉力为：" & GetSubStr(Data.getdata(Data.FindValue("最大轴向拉力1", "")), 3, ",") & " kN", False)

        InsertLineStringEx("", False)
        i0 = i0 + 1
        WriteT2(Change2Num(i0) + ". 附着杆强度验算", False)
        Dim strResult As String
        strResult = Data.getdata(Data.FindValue("强度验算参数", ""))

        ' Field 16 of the parameter string is the section code. Zero means no rod section was
        ' checked, so a standard fitting is reported instead.
        If Val(GetSubStr(strResult, 16, ",")) = 0 Then
            InsertLineStringEx("采用标准附墙件!", True)
        ElseIf Val(Data.getdata(Data.FindValue("附着截面特征", ""))) <> 4 Then
            ' Non-lattice sections go to WriteClingYinLi. Code 4 goes to the lattice variant
            ' below, and both read the parameter string stored above.
            WriteClingYinLi()
        Else
            WriteClingYinLi_GeGou()

        End If

        ' The weld check runs for every section type, including the standard-fitting case.
        WriteClingHanFeng(i0, 0)
        '4.7 预埋件与螺母焊缝计算
        If Data.getdata(Data.FindValue("附着预埋件", "")) = 1 Then
            ' The embedded-plate weld section is written only when the stored flag equals 1.
            WriteYuMaiJian(i0, 0)
        End If

        InsertLineStringEx("", False)
    End Sub

End Class
