' Produces the tower-crane four-rod attachment calculation and writes it into the report. It reads
' inputs from Data and computes the working and non-working wind line loads and overturning
' moments. getShiClingNw then gives the support forces for each state. The statically
' indeterminate four-rod frame is solved for every load direction from 0 to 360 degrees. Force
' extremes, section area, slenderness, stability factors and stresses are packed into the
' comma-separated "参数11" entry, and the report half reads them back by position. Failed checks
' clear gblnOpt, and the same heading counter t1 is passed on to WriteClingHanFeng and
' WriteYuMaiJian.
Imports SGJSnet.mdlPublic
Imports SGJSnet.mdlOutput
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.IO
Imports TXTextControl
Imports PKPM
Imports ZalvaNo.Platform
Imports System.Web
Imports System.Web.Script.Serialization

Partial Public Class clsTowerOutPut
    Inherits ClsBK

#Region "拉线八附着计算"

    Private Sub WriteShiCling()
        ' a1..a4 and b1 are the rod geometry distances for layouts 0–2. The same names hold
        ' different distances in each layout; see the Select Case below.
        Dim a1 As Double, a2 As Double, a3 As Double, a4 As Double, b1 As Double
        Dim hx As Double, CCC As Double
        Dim CC1 As Double, CC2 As Double, CC3 As Double, CC4 As Double
        Dim D As Double
        Dim 附着杆最大允许长细比λ1 As Double
        Dim 附着杆钢材强度 As Double
        Dim 四附着附着点数 As Integer
        Dim F1 As Double, F2 As Double
        ' Arrays are used from index 1. θ holds rod angles, and u and R1 are 3-row systems whose
        ' column 4 is the right-hand side passed to GaussElimination.
        Dim θ(4), u(3, 4), R1(3, 4) As Double
        ' Per-node support forces for the working (Nw) and non-working (Nwf) states. Both are
        ' filled by getShiClingNw and printed from index 1 up to the node count.
        Dim Nw() As Double, Nwf() As Double
        Dim R1ZI As Double, 截面特征 As Short
        Dim r0 As Double, RzSl As Double
        Dim TheD As Double, LD As Double, SD As Double, CD As Double
        Dim HF As Double, Wok4 As Double
        Dim Mg As Double, Mgf As Double, Mi As Double, Mif As Double
        Dim MCLWork As Double, MCLWF As Double, NWSC As Double, NWSCF As Double
        Dim JSFS As Integer
        ' RR(i) is the length of rod i. It is used as the weight in the force-method sums and
        ' matches the lengths used for slenderness.
        Dim RR(4) As Double
        ' sii(k) is the number of the frame corner (1–4 in XK/YK) that rod k ties to in layouts 3
        ' and above.
        Dim sii(5) As Integer
        Dim δ_I(4) As Double
        Dim δ_I_bk(4) As Double
        ' NMax and NMin hold each rod's extreme axial force over all load cases. Nbar holds the
        ' current case's forces, and T0 holds the forces in rods 2–4 under a unit force in rod 1.
        Dim NMax(4) As Double, NMin(4) As Double, Nbar(4) As Double, T0(3) As Double
        Dim Ntop As Double, bb As Double, Ntmp As Double, S1 As Double
        Dim A As Double, C1 As Double, C2 As Double
        Dim CCCC As Double, β1 As Double, β2 As Double, β3 As Double, β02 As Double, β04 As Double
        Dim 附着杆钢材型号 As String, δ As Double, AA1 As Double
        Dim 附着杆回转半径 As Double, 格构柱的主肢截面 As String, 格构柱的主肢类型 As Long
        Dim 承台塔身弯矩 As Double, 塔吊最大起重力矩 As Double
        Dim ss As String
        Dim t1 As Integer, R1Lo As Double
        ' AAA holds the slenderness of rods 1–4, and SC holds the stability factor looked up for
        ' each.
        Dim AAA(10) As Double, SC(10) As Double
        Dim Nintoplmax As Double
        ' Per-rod length (RRj), unit direction components (ZXcj, ZYcj) and raw offsets (axl, ayl)
        ' for coordinate-based layouts.
        Dim RRj(5), ZXcj(5), ZYcj(5), axl(5), ayl(5) As Double
        Dim ARN As Integer
        Dim smc(4) As Double
        Dim k As Short, zdz As Short

        ' XC/YC are the wall-side attachment coordinates of rods 1–4, with the tower centre as
        ' origin.
        Dim XC() As Double, YC() As Double
        ' XK/YK are the four attachment-frame corners, numbered 1 (-,-), 2 (+,-), 3 (+,+), 4
        ' (-,+).
        Dim XK(5) As Double, YK(5) As Double
        XC = New Double(5) {}
        YC = New Double(5) {}

        附着杆最大允许长细比λ1 = c2dbl(Data.getdata(Data.FindValue("附着杆允许长细比", "")))
        附着杆钢材强度 = c2dbl(Data.getdata(Data.FindValue("附着杆钢材强度", "")))
        四附着附着点数 = CInt(Val(Data.getdata(Data.FindValue("四附着附着节点数", ""))))
        ' Nw and Nwf are sized 0..20 just below, so a larger node count is capped to keep the
        ' printed indexes in range.
        If 四附着附着点数 > 20 Then 四附着附着点数 = 20
        ReDim Nw(20)
        ReDim Nwf(20)
        ' A mode of 1 takes the overturning moments straight from the stored working and
        ' non-working values. Any other mode builds them from the cap moment plus the crane's
        ' rated moment.
        JSFS = Int(Data.getdata(Data.FindValue("计算方式", "")))
        Mg = c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        Mgf = c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        F1 = c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        F2 = c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        R1ZI = c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        R1Lo = c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))
        Ntop = c2dbl(Data.getdata(Data.FindValue("四附着回转扭矩", "")))
        RzSl = c2dbl(Data.getdata(Data.FindValue("四附着附着框宽度", "")))
        CD = c2dbl(Data.getdata(Data.FindValue("四附着附着塔吊边长C", "")))
        CCC = CD
        D = c2dbl(Data.getdata(Data.FindValue("四附附着钢管外径", "")))
        r0 = c2dbl(Data.getdata(Data.FindValue("四附附着钢管壁厚", "")))
        截面特征 = CShort(Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))))
        附着杆钢材型号 = Data.getdata(Data.FindValue("四附着附着工字钢型号", ""))

        ' Layout code. 0–2 use distance inputs, 3–7 use preset corner mappings with signed
        ' distances, and any other value uses free coordinates with user-chosen corners.
        ARN = Int(Data.getdata(Data.FindValue("四附着附着附着布置形式", "")))

        承台塔身弯矩 = c2dbl(Data.getdata(Data.FindValue("四附着承台塔身弯矩", "")))
        塔吊最大起重力矩 = c2dbl(Data.getdata(Data.FindValue("四附着附着塔吊最大起重力矩", "")))

        ' Only the inputs for the chosen layout are read. The others keep their default of zero
        ' and are never used.
        Select Case ARN
            Case 0
                b1 = c2dbl(Data.getdata(Data.FindValue("四附着附着点1到塔吊的竖向距离b1", "")))
                a1 = c2dbl(Data.getdata(Data.FindValue("四附着附着点1到塔吊的横向距离a1", "")))
                a2 = c2dbl(Data.getdata(Data.FindValue("四附着附着点1到附着点2的距离a2", "")))

            Case 1
                b1 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到塔吊的竖向距离b1B", "")))
                a1 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到塔吊的横向距离a1B", "")))
                a2 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点2的距离a2B", "")))
                a3 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点3的距离a3B", "")))
                a4 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点4的距离a4B", "")))
            Case 2
                b1 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到塔吊的竖向距离b1C", "")))
                a1 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点2的距离a1C", "")))
                a2 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到塔吊横向的距离a2C", "")))
                a3 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点3的距离a3C", "")))
                a4 = c2dbl(Data.getdata(Data.FindValue("四附附着点1到附着点4的距离a4C", "")))
            ' Rods A and B lie on the negative-x side and all four lie on the negative-y side, so
            ' the distances are entered as magnitudes and negated here.
            Case 3 To 7
                ' For example, an input of 3 for A's horizontal distance becomes XC(1) = -3.
                XC(1) = c2dbl(Data.getdata(Data.FindValue("附着点A横向距离", ""))) * -1
                YC(1) = c2dbl(Data.getdata(Data.FindValue("附着点A纵向距离", ""))) * -1
                XC(2) = c2dbl(Data.getdata(Data.FindValue("附着点B横向距离", ""))) * -1
                YC(2) = c2dbl(Data.getdata(Data.FindValue("附着点B纵向距离", ""))) * -1

                XC(3) = c2dbl(Data.getdata(Data.FindValue("附着点C横向距离", "")))
                YC(3) = c2dbl(Data.getdata(Data.FindValue("附着点C纵向距离", ""))) * -1
                XC(4) = c2dbl(Data.getdata(Data.FindValue("附着点D横向距离", "")))
                YC(4) = c2dbl(Data.getdata(Data.FindValue("附着点D纵向距离", ""))) * -1
                ' Each preset layout fixes which frame corner each rod is tied to. For instance,
                ' layout 5 ties rods 1 and 2 to corner 1 and rods 3 and 4 to corner 2.
                If ARN = 3 Then
                    sii(1) = 4 : sii(2) = 1
                    sii(3) = 1 : sii(4) = 3
                ElseIf ARN = 4 Then
                    sii(1) = 4 : sii(2) = 1
                    sii(3) = 1 : sii(4) = 2
                ElseIf ARN = 5 Then
                    sii(1) = 1 : sii(2) = 1
                    sii(3) = 2 : sii(4) = 2
                ElseIf ARN = 6 Then
                    sii(1) = 1 : sii(2) = 2
                    sii(3) = 2 : sii(4) = 3
                Else
                    sii(1) = 4 : sii(2) = 2
                    sii(3) = 2 : sii(4) = 3
                End If
                ' The frame is a square of side RzSl centred on the tower axis.
                XK(1) = -RzSl / 2 : YK(1) = -RzSl / 2
                XK(2) = RzSl / 2 : YK(2) = -RzSl / 2
                XK(3) = RzSl / 2 : YK(3) = RzSl / 2
                XK(4) = -RzSl / 2 : YK(4) = RzSl / 2
                ' Each rod runs from its wall point to its frame corner. Example: RzSl = 2, wall
                ' point (-3, -4), corner 4 = (-1, 1) gives offsets (2, 5), length √29 ≈ 5.385 and
                ' unit vector (0.371, 0.928). A zero-length rod would divide by zero here.
                For k = 1 To 4
                    axl(k) = XK(sii(k)) - XC(k)
                    ayl(k) = YK(sii(k)) - YC(k)
                    RRj(k) = Math.Sqrt(axl(k) ^ 2 + ayl(k) ^ 2)
                    ZXcj(k) = axl(k) / RRj(k)
                    ZYcj(k) = ayl(k) / RRj(k)
                Next
            ' Free layout. The coordinates are used as entered, with no sign change.
            Case Else
                XC(1) = c2dbl(Data.getdata(Data.FindValue("附着点1横坐标", "")))
                YC(1) = c2dbl(Data.getdata(Data.FindValue("附着点1纵坐标", "")))
                XC(2) = c2dbl(Data.getdata(Data.FindValue("附着点2横坐标", "")))
                YC(2) = c2dbl(Data.getdata(Data.FindValue("附着点2纵坐标", "")))

                XC(3) = c2dbl(Data.getdata(Data.FindValue("附着点3横坐标", "")))
                YC(3) = c2dbl(Data.getdata(Data.FindValue("附着点3纵坐标", "")))
                XC(4) = c2dbl(Data.getdata(Data.FindValue("附着点4横坐标", "")))
                YC(4) = c2dbl(Data.getdata(Data.FindValue("附着点4纵坐标", "")))

                ' The stored corner choice is zero-based, so 1 is added to index XK/YK (1–4).
                sii(1) = Int(Data.getdata(Data.FindValue("附着点1与塔身绑扎点", ""))) + 1
                sii(2) = Int(Data.getdata(Data.FindValue("附着点2与塔身绑扎点", ""))) + 1
                sii(3) = Int(Data.getdata(Data.FindValue("附着点3与塔身绑扎点", ""))) + 1
                sii(4) = Int(Data.getdata(Data.FindValue("附着点4与塔身绑扎点", ""))) + 1

                ' Same corner table and rod geometry as the preset layouts.
                XK(1) = -RzSl / 2 : YK(1) = -RzSl / 2
                XK(2) = RzSl / 2 : YK(2) = -RzSl / 2
                XK(3) = RzSl / 2 : YK(3) = RzSl / 2
                XK(4) = -RzSl / 2 : YK(4) = RzSl / 2
                For k = 1 To 4
                    axl(k) = XK(sii(k)) - XC(k)
                    ayl(k) = YK(sii(k)) - YC(k)
                    RRj(k) = Math.Sqrt(axl(k) ^ 2 + ayl(k) ^ 2)
                    ZXcj(k) = axl(k) / RRj(k)
                    ZYcj(k) = ayl(k) / RRj(k)
                Next
        End Select
        ' Inputs for the wind-load formulas: the average solidity ratio, the basic wind pressure
        ' and the coefficients shown in the report.
        LD = c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率4", "")))
        TheD = c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压4", "")))
        HF = c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数4", "")))
        SD = c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数4", "")))

        CC1 = c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数4", "")))
        CC2 = c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数4", "")))


        ' This factor multiplies both the working and non-working line loads and is printed as the
        ' first factor of q_sk.
        hx = 1.2

        ' A solidity ratio outside (0, 1] falls back to 0.35.
        If LD <= 0 Or LD > 1 Then LD = 0.35
        ' The working-state basic pressure is fixed at 0.2, matching the "Wo=0.2kN/m²" text
        ' written in the report.
        CC3 = 0.2
        ' Example: SD = 1.5, CC1 = 1.9, CC2 = 1.0 gives 0.8 × 1.5 × 1.9 × 1.0 × 0.2 = 0.456.
        Wok4 = 0.8 * SD * CC1 * CC2 * CC3

        ' Line load on the tower = 1.2 × pressure × solidity × width. With 0.456, LD = 0.35 and
        ' CCC = 1.6, this is 1.2 × 0.456 × 0.35 × 1.6 ≈ 0.306.
        MCLWork = hx * Wok4 * LD * CCC
        ' The non-working state uses the gust factor HF and the site pressure TheD in place of SD
        ' and 0.2.
        CC4 = 0.8 * HF * CC1 * CC2 * TheD
        MCLWF = hx * CC4 * LD * CCC

        ' In the default mode, the working moment adds the crane's rated moment to the cap moment,
        ' and the non-working moment is the cap moment alone.
        Mi = 承台塔身弯矩 + 塔吊最大起重力矩
        Mif = 承台塔身弯矩
        If JSFS = 1 Then
            Mi = Mg
            Mif = Mgf
        End If


        ' The working-state wind load and moment are written under these keys just before the
        ' first getShiClingNw call.
        Data.SetValue("四附着风荷载设计值qsk", MCLWork, "")
        Data.SetValue("四附着附着塔吊最大起重力矩Mk", Mi, "")


        ' Returns the largest support force into NWSC and fills Nw per node.
        NWSC = getShiClingNw(四附着附着点数, Nw)

        ' The same keys are overwritten with the non-working values before the second call. After
        ' this, the stored keys hold the non-working values.
        Data.SetValue("四附着风荷载设计值qsk", MCLWF, "")
        Data.SetValue("四附着附着塔吊最大起重力矩Mk", Mif, "")


        ' Returns the largest non-working support force and fills Nwf.
        NWSCF = getShiClingNw(四附着附着点数, Nwf)

        ' The extremes start at zero, so NMax is never negative and NMin never positive. A rod
        ' that is always in tension reports 0 compression.
        For k = 1 To 4
            NMax(k) = 0 : NMin(k) = 0
        Next

        ' Layout 0 is solved in closed form from the angles. Layouts 1 and above build u and R1
        ' and solve them with GaussElimination inside the angle loop.
        If ARN = 0 Then
            ' θ(1) is the angle of the rods reaching the far side of the frame (offset b1 + RzSl),
            ' and θ(2) the angle of those reaching the near side (offset b1).
            CCCC = (RzSl + b1) / a1
            θ(1) = Math.Atan(CCCC)
            CCCC = b1 / a1
            θ(2) = Math.Atan(CCCC)
            θ(3) = Math.Atan((b1 + RzSl / 2) / a2)

            β2 = a2 * Math.Sin(θ(1) - θ(3)) / Math.Cos(θ(3))
            ' β1 and β2 are lever arms used in the closed-form δ_I(3) formula.
            CCCC = a2 * b1 / a1
            β1 = (CCCC - b1 - RzSl / 2) * Math.Cos(θ(2))

            ' Layout 0 is symmetric: rods 1 and 4 share one length, and rods 2 and 3 share
            ' another.
            RR(1) = (a1 ^ 2 + (b1 + RzSl) ^ 2) ^ 0.5
            RR(4) = RR(1)

            RR(2) = (a1 ^ 2 + b1 ^ 2) ^ 0.5
            RR(3) = RR(2)

        ElseIf ARN = 1 Then
            ' δ_I_bk is resized to receive the three unknowns solved by GaussElimination.
            ReDim δ_I_bk(3)
            ' When the horizontal offset is within ±0.05, θ is set to about π/2 instead of taking
            ' Atan2 with a near-zero offset; Atan2 keeps the rod's direction for either sign.
            If Abs(a1) > 0.05 Then
                θ(1) = Math.Atan2(b1, a1)
            Else
                θ(1) = 1.5707975
            End If
            ' Each angle uses the same near-zero guard as θ(1), so a horizontal offset within 0.05
            ' gives the vertical angle rather than relying on Atan2 near zero.
            If Abs(a2 - a1) > 0.05 Then
                θ(2) = Math.Atan2(-1 * b1, a2 - a1)
            Else
                θ(2) = 1.5707975
            End If
            If Abs(RzSl + a1 - a3) > 0.05 Then
                θ(3) = Math.Atan2(b1, RzSl + a1 - a3)

            Else
                θ(3) = 1.5707975
            End If
            If Abs(a4 - a1 - RzSl) > 0.05 Then
                θ(4) = Math.Atan2(-1 * b1, a4 - a1 - RzSl)
            Else
                θ(4) = 1.5707975
            End If
            ' β1, β2 and β3 are the moment arms of rods 2–4 about the tower centre, made positive
            ' with Abs. Their signs are applied in row 3 of u.
            CCCC = RzSl / 2 + b1 + (a1 + RzSl / 2 - a2) * Math.Tan(PI - θ(2))
            β1 = Abs(CCCC * Math.Cos(PI - θ(2)))

            CCCC = RzSl / 2 + b1 + (a3 - (RzSl / 2 + a1)) * Math.Tan(θ(3))
            β2 = Abs(CCCC * Math.Cos(θ(3)))

            ' This guards the division by (a4 − a1 − RzSl). When it is near zero, the arm falls
            ' back to half the frame width.
            If Abs(a4 - a1 - RzSl) > 0.05 Then
                CCCC = (a4 - a1 - RzSl / 2) * b1 / (a4 - a1 - RzSl)
                β3 = Abs(-1 * (CCCC - b1 - RzSl / 2) * Math.Cos(θ(4)))

            Else
                β3 = Abs(RzSl / 2)
            End If

            β02 = Abs(RzSl * Math.Sin(θ(1)))
            β04 = Abs(RzSl * Math.Sin(PI - θ(2)))
            ' Rows 1 and 2 hold the direction components of rods 2–4, and row 3 holds their moment
            ' arms. Column 4 is filled with the load for each direction inside the loop.
            u(1, 1) = Math.Cos(θ(2))
            u(1, 2) = Math.Cos(θ(3))
            u(1, 3) = Math.Cos(θ(4))
            u(2, 1) = -Math.Sin(θ(2))
            u(2, 2) = -Math.Sin(θ(3))
            u(2, 3) = -Math.Sin(θ(4))
            u(3, 1) = β1
            u(3, 2) = -β2
            u(3, 3) = -β3

            ' R1 uses the same rods 2–4 in columns 1–3.
            R1(1, 1) = -Math.Cos(θ(2))
            R1(1, 2) = -Math.Cos(θ(3))
            R1(1, 3) = -Math.Cos(θ(4))
            R1(2, 1) = -Math.Sin(θ(2))
            R1(2, 2) = -Math.Sin(θ(3))
            R1(2, 3) = -Math.Sin(θ(4))
            R1(3, 1) = β04
            R1(3, 2) = 0
            R1(3, 3) = 0
            ' Column 4 holds rod 1's components and arm, so solving R1 gives the forces in rods
            ' 2–4 caused by a unit force in rod 1.
            R1(1, 4) = Math.Cos(θ(1))
            R1(2, 4) = Math.Sin(θ(1))
            R1(3, 4) = -β02

            ' Rod lengths match the offsets used for θ, so RR agrees with the slenderness lengths
            ' computed later.
            RR(1) = (a1 ^ 2 + b1 ^ 2) ^ 0.5
            RR(4) = ((a4 - (a1 + RzSl)) ^ 2 + b1 ^ 2) ^ 0.5
            RR(2) = (b1 ^ 2 + (a2 - a1) ^ 2) ^ 0.5
            RR(3) = ((a1 + RzSl - a3) ^ 2 + b1 ^ 2) ^ 0.5

        ElseIf ARN = 2 Then
            ' Layout 2 ties rods 1 and 4 to frame points offset by √2·RzSl/2, half the diagonal of
            ' a square of side RzSl.
            ReDim δ_I_bk(3)
            ' The same 0.05 near-zero guards are applied to every angle.
            If Abs(a2 - 1.4142135623730951 * RzSl / 2) > 0.05 Then
                θ(1) = Math.Atan2(b1 + 1.4142135623730951 * RzSl / 2, a2 - 1.4142135623730951 * RzSl / 2)
            Else
                θ(1) = 1.5707975
            End If
            If Abs(a2 - a1) > 0.05 Then
                θ(2) = Math.Atan2(b1, a2 - a1)
            Else
                θ(2) = 1.5707975
            End If
            If Abs(a3 - a2) > 0.05 Then
                θ(3) = Math.Atan2(-1 * b1, a3 - a2)
            Else
                θ(3) = 1.5707975
            End If

            ' Rod 4 mirrors rod 1 on the other side of a2.
            If Abs(a4 - a2 - 1.4142135623730951 * RzSl / 2) > 0.05 Then
                θ(4) = Math.Atan2(-1 * (b1 + 1.4142135623730951 * RzSl / 2), a4 - a2 - 1.4142135623730951 * RzSl / 2)
            Else
                θ(4) = 1.5707975
            End If

            β1 = Abs(1.4142135623730951 * RzSl * Math.Cos(θ(2)) / 2)
            β2 = Abs(1.4142135623730951 * RzSl * Math.Cos(PI - θ(3)) / 2)

            ' This guards the division by (a4 − a2 − √2·RzSl). The fallback arm is RzSl/2.
            If Abs(a4 - a2 - 1.4142135623730951 * RzSl) > 0.05 Then
                CCCC = (a4 - a2 - 1.4142135623730951 * RzSl / 2) * (b1 + 1.4142135623730951 * RzSl / 2) / (a4 - a2 - 1.4142135623730951 * RzSl)
                β3 = Abs((CCCC - b1 - 1.4142135623730951 * RzSl / 2) * Math.Cos(PI - θ(4)))

            Else
                β3 = RzSl / 2
            End If

            β02 = Abs(RzSl * Math.Sin(PI - θ(1) - 0.78539875))
            β04 = Abs(RzSl * Math.Sin(θ(4) - 0.78539875))

            ' Same system layout as layout 1, but rod 2's arm enters row 3 negated here and rod
            ' 3's arm positive.
            u(1, 1) = Math.Cos(θ(2))
            u(1, 2) = Math.Cos(θ(3))
            u(1, 3) = Math.Cos(θ(4))
            u(2, 1) = -Math.Sin(θ(2))
            u(2, 2) = -Math.Sin(θ(3))
            u(2, 3) = -Math.Sin(θ(4))
            u(3, 1) = -1 * β1
            u(3, 2) = β2
            u(3, 3) = -1 * β3

            ' In this layout, the unit-force arm β04 sits in rod 4's column rather than rod 2's.
            R1(1, 1) = -Math.Cos(θ(2))
            R1(1, 2) = -Math.Cos(θ(3))
            R1(1, 3) = -Math.Cos(θ(4))
            R1(2, 1) = -Math.Sin(θ(2))
            R1(2, 2) = -Math.Sin(θ(3))
            R1(2, 3) = -Math.Sin(θ(4))
            R1(3, 1) = 0
            R1(3, 2) = 0
            R1(3, 3) = β04
            R1(1, 4) = Math.Cos(θ(1))
            R1(2, 4) = Math.Sin(θ(1))
            R1(3, 4) = β02

            ' Here √2/2 is written as 1/1.414, so these lengths differ very slightly from the √2
            ' terms used for the angles.
            RR(1) = ((a2 - RzSl / 1.414) ^ 2 + (b1 + RzSl / 1.414) ^ 2) ^ 0.5
            RR(4) = ((a4 - (a2 + RzSl / 1.414)) ^ 2 + (b1 + RzSl / 1.414) ^ 2) ^ 0.5
            RR(2) = ((a2 - a1) ^ 2 + b1 ^ 2) ^ 0.5
            RR(3) = ((a3 - a2) ^ 2 + b1 ^ 2) ^ 0.5

        ElseIf ARN = 3 Or ARN = 4 Or ARN = 5 Or ARN = 6 Or ARN = 7 Or ARN = 8 Then
            ' Layouts 3–8 use the unit vectors and coordinates computed above instead of angles.
            ReDim δ_I_bk(3)

            β1 = -YC(2) * ZXcj(2) + XC(2) * ZYcj(2)
            β2 = Abs(-YC(3) * ZXcj(3) + XC(3) * ZYcj(3))
            β3 = Abs(-YC(4) * ZXcj(4) + XC(4) * ZYcj(4))


            β02 = Abs(RzSl * ZYcj(1))
            β04 = Abs(RzSl * ZYcj(2))

            ' Row 3 is the moment of a unit rod force about the tower centre, XC·ZY − YC·ZX. For
            ' example, a rod at (-3, -4) with direction (0.371, 0.928) gives -3 × 0.928 + 4 ×
            ' 0.371 ≈ -1.30.
            u(1, 1) = ZXcj(2)
            u(1, 2) = ZXcj(3)
            u(1, 3) = ZXcj(4)
            u(2, 1) = -ZYcj(2)
            u(2, 2) = -ZYcj(3)
            u(2, 3) = -ZYcj(4)
            u(3, 1) = -YC(2) * ZXcj(2) + XC(2) * ZYcj(2)
            u(3, 2) = -YC(3) * ZXcj(3) + XC(3) * ZYcj(3)
            u(3, 3) = -YC(4) * ZXcj(4) + XC(4) * ZYcj(4)

            ' R1's columns 1–3 describe rods 2–4, and column 4 (rod 1's unit force) is the
            ' right-hand side.
            R1(1, 1) = -ZXcj(2)
            R1(1, 2) = -ZXcj(3)
            R1(1, 3) = -ZXcj(4)
            R1(2, 1) = -ZYcj(2)
            R1(2, 2) = -ZYcj(3)
            R1(2, 3) = -ZYcj(4)
            R1(3, 1) = β04
            R1(3, 2) = 0
            R1(3, 3) = 0
            R1(1, 4) = ZXcj(1)
            R1(2, 4) = ZYcj(1)
            R1(3, 4) = -β02

            ' The rod lengths come straight from the coordinate geometry.
            RR(1) = RRj(1)
            RR(4) = RRj(4)
            RR(2) = RRj(2)
            RR(3) = RRj(3)

        End If

        ' Four load cases: 1 = working with +Ntop, 2 = working with −Ntop, 3 = non-working with
        ' +Ntop, 4 = non-working with −Ntop.
        For k = 1 To 4
            ' bb is the horizontal support force applied in this case.
            If k = 2 Or k = 1 Then bb = NWSC
            If k = 3 Or k = 4 Then bb = NWSCF
            ' The torque sign is flipped for cases 2 and 4 and restored at the end of the same
            ' iteration, so each case sees the intended sign.
            If k = 2 Or k = 4 Then Ntop = -Ntop

            ' The horizontal force direction is swept in 1° steps from 0 to 360 inclusive, which
            ' is 361 evaluations per case.
            For zdz = 0 To 360

                ' δ_I(1..3) are the forces in rods 2–4 with rod 1 removed (the statically
                ' determinate system), and T0 are their forces under a unit load in rod 1.
                If ARN = 0 Then
                    δ_I(3) = (Ntop * Math.Cos(θ(2)) + bb * β1 * Math.Cos(zdz * PI / 180)) / (β1 * Math.Cos(θ(1)) - β2 * Math.Cos(θ(2)))
                    δ_I(1) = (δ_I(3) * Math.Cos(θ(1)) - bb * Math.Cos(zdz * PI / 180)) / (2 * Math.Cos(θ(2))) - (δ_I(3) * Math.Sin(θ(1)) + bb * Math.Sin(zdz * PI / 180)) / (2 * Math.Sin(θ(2)))
                    δ_I(2) = (bb * Math.Cos(zdz * PI / 180) - δ_I(3) * Math.Cos(θ(1))) / (2 * Math.Cos(θ(2))) - (δ_I(3) * Math.Sin(θ(1)) + bb * Math.Sin(zdz * PI / 180)) / (2 * Math.Sin(θ(2)))
                    ' A = −1 sets the unit-force sign used for T0 in layout 0.
                    A = -1
                    C1 = 2 * a2 * Math.Sin(θ(2))
                    C2 = 2 * a2 * Math.Sin(θ(1))
                    T0(1) = A * C2 / C1
                    T0(2) = 2 * A * Math.Sin(θ(1)) * Math.Cos(θ(1)) / Math.Sin(θ(2) - θ(1)) - T0(1) * Math.Sin(θ(2) + θ(1)) / Math.Sin(θ(2) - θ(1))
                    T0(3) = A * Math.Sin(θ(1) + θ(2)) / Math.Sin(θ(1) - θ(2)) - 2 * T0(1) * Math.Sin(θ(2)) * Math.Cos(θ(2)) / Math.Sin(θ(1) - θ(2))
                ElseIf ARN = 1 Then

                    ' Column 4 is the right-hand side, built from the force components and torque
                    ' for this direction. Columns 1–3 stay as set before the loop.
                    u(1, 4) = -1 * bb * Math.Cos(zdz * PI / 180)
                    u(2, 4) = -1 * bb * Math.Sin(zdz * PI / 180)
                    u(3, 4) = -1 * Ntop
                    ' Solves for the determinate forces in rods 2–4 at this direction.
                    GaussElimination(u, δ_I_bk)

                    δ_I(1) = δ_I_bk(1)
                    δ_I(2) = δ_I_bk(2)
                    δ_I(3) = δ_I_bk(3)

                    ' R1 does not change with the direction, so T0 is the same on every pass.
                    GaussElimination(R1, δ_I_bk)

                    T0(1) = δ_I_bk(1)
                    T0(2) = δ_I_bk(2)
                    T0(3) = δ_I_bk(3)
                ElseIf ARN = 2 Then
                    u(1, 4) = -1 * bb * Math.Cos(zdz * PI / 180)
                    u(2, 4) = -1 * bb * Math.Sin(zdz * PI / 180)
                    u(3, 4) = -1 * Ntop
                    GaussElimination(u, δ_I_bk)

                    δ_I(1) = δ_I_bk(1)
                    δ_I(2) = δ_I_bk(2)
                    δ_I(3) = δ_I_bk(3)
                    GaussElimination(R1, δ_I_bk)

                    T0(1) = δ_I_bk(1)
                    T0(2) = δ_I_bk(2)
                    T0(3) = δ_I_bk(3)

                Else
                    u(1, 4) = -1 * bb * Math.Cos(zdz * PI / 180)
                    u(2, 4) = -1 * bb * Math.Sin(zdz * PI / 180)
                    u(3, 4) = -1 * Ntop
                    GaussElimination(u, δ_I_bk)

                    δ_I(1) = δ_I_bk(1)
                    δ_I(2) = δ_I_bk(2)
                    δ_I(3) = δ_I_bk(3)
                    GaussElimination(R1, δ_I_bk)

                    T0(1) = δ_I_bk(1)
                    T0(2) = δ_I_bk(2)
                    T0(3) = δ_I_bk(3)

                End If

                ' Force-method flexibility C2 = Σ T0²·l, with rod 1's own unit force contributing
                ' 1²·RR(1). EA is common to all rods and cancels, as the report text states.
                C2 = T0(1) ^ 2 * RR(2) + T0(2) ^ 2 * RR(3) + T0(3) ^ 2 * RR(4) + RR(1)

                ' S1 = Σ T0·δ·l is the displacement of the released system at rod 1.
                S1 = T0(1) * δ_I(1) * RR(2) + T0(2) * δ_I(2) * RR(3) + T0(3) * δ_I(3) * RR(4)

                ' Compatibility gives the redundant force X1 = −S1/C2. Example: S1 = 20 and C2 =
                ' 10 give X1 = −2.
                Ntmp = -1 * S1 / C2
                Nbar(1) = Ntmp
                ' Final rod forces are superposed: N_i = T0_i·X1 + δ_i for rods 2–4.
                Nbar(2) = T0(1) * Ntmp + δ_I(1)
                Nbar(3) = T0(2) * Ntmp + δ_I(2)
                Nbar(4) = T0(3) * Ntmp + δ_I(3)

                ' Keeps the largest and smallest force per rod across all 4 × 361 evaluations.
                If Nbar(1) > NMax(1) Then NMax(1) = Nbar(1)
                If Nbar(4) > NMax(4) Then NMax(4) = Nbar(4)
                If Nbar(2) > NMax(2) Then NMax(2) = Nbar(2)
                If Nbar(3) > NMax(3) Then NMax(3) = Nbar(3)
                If Nbar(1) < NMin(1) Then NMin(1) = Nbar(1)
                If Nbar(4) < NMin(4) Then NMin(4) = Nbar(4)
                If Nbar(2) < NMin(2) Then NMin(2) = Nbar(2)
                If Nbar(3) < NMin(3) Then NMin(3) = Nbar(3)

            Next



            ' Restores Ntop's sign so the next case starts from the input value.
            If k = 2 Or k = 4 Then Ntop = -Ntop

        Next

        ' Nintoplmax becomes the largest −NMin among the four rods, each rounded to two decimals,
        ' and is later reported as the governing tension.
        Nintoplmax = 0 : ss = ""
        For k = 1 To 4
            If ss = "" Then
                ' Example: NMin(1) = −12.345 gives 12.35. A later NMin(k) = −30.2 replaces it with
                ' 30.20.
                Nintoplmax = CDbl(Format(-1 * NMin(k), "####0.00"))
                ss = Format(-1 * NMin(k), "####0.00")
            Else
                If -1 * CDbl(Format(NMin(k), "####0.00")) > Nintoplmax Then
                    Nintoplmax = CDbl(Format(-1 * NMin(k), "####0.00"))
                End If
                ss = ss & "," & Format(-1 * NMax(k), "####0.00")
            End If
        Next

        ss = ""
        For k = 1 To 4
            If ss = "" Then
                ss = Format(NMax(k), "####0.00")
            Else
                ss = ss & "," & Format(NMax(k), "####0.00")
            End If
        Next

        ' Section type 0 skips all section checks. δ, AAA, SC and smc then stay 0 in "参数11", and
        ' the report prints the standard-fitting message instead.
        If 截面特征 <> 0 Then
            If 截面特征 = 1 Or 截面特征 = 2 Or 截面特征 = 3 Then
                δ = yTable.GetModelSteelA(附着杆钢材型号)
            ElseIf 截面特征 = 5 Then
                δ = PI * D * D / 4 - PI * (D - 2 * r0) * (D - 2 * r0) / 4
            ElseIf 截面特征 = 6 Then
                δ = D * D - (D - 2 * r0) * (D - 2 * r0)
            Else
                格构柱的主肢截面 = Data.getdata(Data.FindValue("格构柱的主肢截面", ""))
                格构柱的主肢类型 = CLng(Data.getdata(Data.FindValue("格构柱的主肢类型", "")))
                ' A lattice member's area is four chord areas for even types (0, 2, 4) and two for
                ' odd types (1, 3, 5). Other values leave δ at 0.
                If 格构柱的主肢类型 = 0 Then
                    δ = 4 * yTable.GetModelSteelA(格构柱的主肢截面)
                ElseIf 格构柱的主肢类型 = 1 Then
                    δ = 2 * yTable.GetModelSteelA(格构柱的主肢截面)
                ElseIf 格构柱的主肢类型 = 2 Then
                    δ = 4 * yTable.GetModelSteelA(格构柱的主肢截面)
                ElseIf 格构柱的主肢类型 = 3 Then
                    δ = 2 * yTable.GetModelSteelA(格构柱的主肢截面)
                ElseIf 格构柱的主肢类型 = 4 Then
                    δ = 4 * yTable.GetModelSteelA(格构柱的主肢截面)
                ElseIf 格构柱的主肢类型 = 5 Then
                    δ = 2 * yTable.GetModelSteelA(格构柱的主肢截面)
                End If

            End If
            ' Tension stress in kN per unit area. The report multiplies it by 1000 to print N/mm².
            AA1 = Nintoplmax / δ
            ' Radius of gyration: for the round tube, sqrt(D² + d²)/4; for the square tube,
            ' 0.289·sqrt(D² + d²), where d = D − 2·r0. Other sections take it from the steel
            ' table.
            If 截面特征 = 5 Then
                附着杆回转半径 = Math.Sqrt(D * D + (D - 2 * r0) * (D - 2 * r0)) / 4
            ElseIf 截面特征 = 6 Then
                附着杆回转半径 = 0.289 * Math.Sqrt(D * D + (D - 2 * r0) * (D - 2 * r0))
            Else
                附着杆回转半径 = yTable.GetModelSteelHuiZhuan(附着杆钢材型号)
            End If

            ' Slenderness = rod length × 1000 ÷ radius of gyration. Lattice members (type 4)
            ' instead pass the scaled length to GetGeGouλ. The lengths repeat the RR geometry for
            ' each layout.
            If ARN = 0 Then

                If 截面特征 <> 4 Then
                    ' Example: a1 = 3, b1 = 2, RzSl = 2 gives a length of 5, and 5000 / 40 = 125.
                    AAA(1) = (a1 ^ 2 + (b1 + RzSl) ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(1) = GetGeGouλ((a1 ^ 2 + (b1 + RzSl) ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(2) = (a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(2) = GetGeGouλ((a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(3) = (a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(3) = GetGeGouλ((a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(4) = (a1 ^ 2 + (b1 + RzSl) ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(4) = GetGeGouλ((a1 ^ 2 + (b1 + RzSl) ^ 2) ^ 0.5 * 1000)
                End If

            ElseIf ARN = 1 Then

                If 截面特征 <> 4 Then
                    AAA(1) = (a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(1) = GetGeGouλ((a1 ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(2) = ((a2 - a1) ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(2) = GetGeGouλ(((a2 - a1) ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(3) = ((a1 + RzSl - a3) ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(3) = GetGeGouλ(((a1 + RzSl - a3) ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(4) = ((a4 - a1 - RzSl) ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(4) = GetGeGouλ(((a4 - a1 - RzSl) ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

            ElseIf ARN = 2 Then

                If 截面特征 <> 4 Then
                    AAA(1) = ((a2 - 1.414 * RzSl / 2) ^ 2 + (b1 + 1.414 * RzSl / 2) ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(1) = GetGeGouλ(((a2 - 1.414 * RzSl / 2) ^ 2 + (b1 + 1.414 * RzSl / 2) ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(2) = ((a2 - a1) ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(2) = GetGeGouλ(((a2 - a1) ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(3) = ((a3 - a2) ^ 2 + b1 ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(3) = GetGeGouλ(((a3 - a2) ^ 2 + b1 ^ 2) ^ 0.5 * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(4) = ((a4 - a2 - 1.414 * RzSl / 2) ^ 2 + (b1 + 1.414 * RzSl / 2) ^ 2) ^ 0.5 * 1000 / 附着杆回转半径
                Else
                    AAA(4) = GetGeGouλ(((a4 - a2 - 1.414 * RzSl / 2) ^ 2 + (b1 + 1.414 * RzSl / 2) ^ 2) ^ 0.5 * 1000)
                End If
            Else
                ' Layouts 3 and above reuse the computed rod lengths RRj.
                If 截面特征 <> 4 Then
                    AAA(1) = RRj(1) * 1000 / 附着杆回转半径
                Else
                    AAA(1) = GetGeGouλ(RRj(1) * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(2) = RRj(2) * 1000 / 附着杆回转半径
                Else
                    AAA(2) = GetGeGouλ(RRj(2) * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(3) = RRj(3) * 1000 / 附着杆回转半径
                Else
                    AAA(3) = GetGeGouλ(RRj(3) * 1000)
                End If

                If 截面特征 <> 4 Then
                    AAA(4) = RRj(4) * 1000 / 附着杆回转半径
                Else
                    AAA(4) = GetGeGouλ(RRj(4) * 1000)
                End If
            End If

            ' Each rod's stability factor is looked up from its slenderness.
            SC(1) = yTable.Getφ1(AAA(1), -1)

            ' smc(1) ends as the largest compression stress NMax/(φ·δ) over the four rods. For
            ' example, 50 / (0.8 × 1000) = 0.0625, which prints as 62.5 N/mm².
            smc(1) = NMax(1) / (SC(1) * δ)

            SC(2) = yTable.Getφ1(AAA(2), -1)

            If NMax(2) / (SC(2) * δ) > smc(1) Then
                smc(1) = NMax(2) / (SC(2) * δ)
            End If

            SC(3) = yTable.Getφ1(AAA(3), -1)

            If NMax(3) / (SC(3) * δ) > smc(1) Then
                smc(1) = NMax(3) / (SC(3) * δ)
            End If

            SC(4) = yTable.Getφ1(AAA(4), -1)

            If NMax(4) / (SC(4) * δ) > smc(1) Then
                smc(1) = NMax(4) / (SC(4) * δ)
            End If
        End If

        ' Field order read back by position: 1–4 NMin, 5–8 NMax, 9 section type, 10 Nintoplmax, 11
        ' blank, 12 steel type, 13 area, 14 tension stress, 15–18 slenderness, 19–22 φ, 23 max
        ' compression stress.
        Data.SetValue("参数11", NMin(1) & "," & NMin(2) & "," & NMin(3) & "," & NMin(4) & "," & NMax(1) & "," & NMax(2) & "," & NMax(3) & "," & NMax(4) & "," & 截面特征 & "," & Nintoplmax & ", ," & 附着杆钢材型号 & "," & δ & "," & AA1 & "," & AAA(1) & "," & AAA(2) & "," & AAA(3) & "," & AAA(4) & "," & SC(1) & "," & SC(2) & "," & SC(3) & "," & SC(4) & "," & smc(1), "")


        ' From here on, the method writes the report using the values computed above.
        WriteT1("塔吊附着计算", False) : t1 = 1
        WriteT2(Change2Num(t1) & ". 参数信息", False) : t1 = t1 + 1
        WriteZW("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True, False)
        InsertLineStringEx("    塔机安装位置至建筑物距离超过使用说明规定，需要增加附着杆或附着杆与建筑物连接的两支座间距改变时，需要进行附着的计算。主要包括附着杆计算、附着支座计算和锚固环计算。", False)
        t1 = 1
        WriteT2(Change2Num(t1) & ". 参数信息", False)
        ' The note reflects the same mode switch used for the moments.
        If JSFS = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        WriteParamInfo_ShiCling()
        InsertLineStringEx("", False) : t1 = t1 + 1
        WriteT2(Change2Num(t1) & ". 支座力计算", False)
        InsertLineStringEx("    塔机按照说明书与建筑物附着时，最上面一道附着装置的负荷最大，因此以此道附着杆的负荷作为设计或校核附着杆截面的依据。", False)
        InsertLineStringEx("    附着式塔机的塔身可以视为一个带悬臂的刚性支撑连续梁，其内力及支座反力计算如下:", False)
        ' The support-force diagram is always inserted. A second figure is inserted only if that
        ' file exists in the configuration folder.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.6.1.bmp", 100, 100, True, False)

        ' Dir returns an empty string when the file is missing, so the figure is silently skipped.
        If Dir(getCFGPath() & "CAL_XXX1.WMF") <> "" Then PowerBmp.Pow_InsertBmpFile(getCFGPath() & "CAL_XXX1.WMF", 100, 100, True, False)

        WriteT3("1. 风荷载计算", False)
        WriteZW("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
        WriteS_U_D("塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
        WSpace(3, False)
        WriteS_U_D("W&k&", False, False)
        WriteS_U_D("=0.8×" & SD & "×" & CC1 & "×" & CC2 & "×0.2=" & Format(Wok4, "0.00") & "kN/m#2#", True, False)
        WSpace(3, False)
        WriteS_U_D("q&sk&", False, False)
        WriteZW("=" & hx & "×" & Format(Wok4, "0.00") & "×" & Format(LD, "0.00") & "×" & CCC & "=" & Format(MCLWork, "0.00") & "kN/m", True, False)

        WriteZW("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
        WriteS_U_D("塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(TheD, "0.00") & "kN/m#2#) ", True, False)
        WSpace(3, False)
        WriteS_U_D("W&k&", False, False)
        WriteS_U_D("=0.8×" & HF & "×" & CC1 & "×" & CC2 & "×" & Format(TheD, "0.00") & "=" & Format(CC4, "0.00") & "kN/m#2#", True, False)
        WSpace(3, False)
        WriteS_U_D("q&sk&", False, False)
        WriteZW("=" & hx & "×" & Format(CC4, "0.00") & "×" & Format(LD, "0.00") & "×" & Format(CCC, "0.00") & "=" & Format(MCLWF, "0.00") & "kN/m", True, False)

        WriteT3("2. 塔机的倾覆力矩", False)
        If JSFS = 0 Then
            WriteZW("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & 承台塔身弯矩 & "+" & 塔吊最大起重力矩 & "=" & Format(Mi, "0.00") & "kN.m", True, False)
            WriteZW("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Mif, "0.00") & "kN.m", True, False)
        Else
            WriteZW("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Mi, "0.00") & "kN.m", True, False)
            WriteZW("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&k&=" & Format(Mif, "0.00") & "kN.m", True, False)

        End If
        WriteZW("注：此处塔机的倾覆力矩不包含风荷载产生的力矩，风荷载的作用体现在塔身受力计算中。", True, False)
        WriteT3("3. 附着点支座力 Nw 计算", False)
        WriteZWL("工作状态下:", True, False)
        WriteZW("   各层附着点支座力为 ", False, False)
        ' Prints the per-node forces 1..node count. A count of 0 prints only the maximum line.
        For k = 1 To 四附着附着点数
            WriteZW_U_D("N" & k & "&w&=" & Format(Nw(k), "0.000") & "kN,", False, False)
        Next
        WriteZWL_U_D("", True, False)
        WriteZWL_U_D("   最大支座力为 N&w&=" & Format(NWSC, "0.000") & "kN", True, False)

        WriteZWL("非工作状态下:", True, False)
        WriteZW("   各层附着点支座力为 ", False, False)
        For k = 1 To 四附着附着点数
            WriteZW_U_D("N" & k & "&wf&=" & Format(Nwf(k), "0.000") & "kN,", False, False)
        Next
        WriteZWL_U_D("", True, False)
        WriteZWL_U_D("   最大支座力为 N&wf&=" & Format(NWSCF, "0.000") & "kN", True, False)


        t1 = t1 + 1
        WriteT2(Change2Num(t1) & ". 附着杆内力计算", False)
        ' From here on, the report reads values back from the stored "参数11" string by field
        ' position rather than from the local variables.
        ss = Data.getdata(Data.FindValue("参数11", ""))
        InsertLineStringEx("塔吊四附着杆件的计算属于一次超静定问题,采用结构力学计算个杆件内力:", False)
        InsertLineStringEx("计算简图:", False)
        WSpace(3, False)

        ' The layout diagram is chosen by the same layout code. Codes 8 and above share the last
        ' image.
        If Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41.bmp", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 1 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41B.bmp", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 2 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41C.bmp", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 3 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41D.jpg", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41E.jpg", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 5 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41F.jpg", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 6 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41G.jpg", 100, 100, True, False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着附着布置形式", ""))) = 7 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41H.jpg", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "FuZhao41D.bmp", 100, 100, True, False)
        End If

        InsertLineStringEx("方法的基本方程：", False)

        InsertLineStringEx("计算过程如下：", False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "26.0.16.bmp", 100, 100, True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "26.0.17.bmp", 100, 100, True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "26.0.18.bmp", 100, 100, True, False)
        InsertStringEx("其中:", False)
        PowerBmp.InsertLaDing(app.path() & "/", 9, False)
        WriteDownNote("1p", False)
        InsertLineStringEx("为静定结构的位移；", False)
        WSpace(3, False)
        InsertStringEx("T", False)
        WriteDownNote("i", False)
        WriteUpNote("0", False)
        InsertLineStringEx("为F=1时各杆件的轴向力；", False)
        WSpace(3, False)
        InsertStringEx("T", False)
        WriteDownNote("i", False)
        InsertLineStringEx("为在外力M和P作用下时各杆件的轴向力；", False)
        WSpace(3, False)
        InsertStringEx("l", False)
        WriteDownNote("i", False)
        InsertLineStringEx("为各杆件的长度。", False)
        InsertLineStringEx("    考虑到各杆件的材料截面相同，在计算中将弹性模量与截面面积的积EA约去，可以得到：", False)
        WSpace(3, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "26.0.19.bmp", 100, 100, True, False)
        InsertLineStringEx("各杆件的轴向力为：", False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "26.0.15.bmp", 100, 100, True, False)

        InsertLineStringEx("    考虑工作状态和非工作状态两个工况，以上的计算过程将 θ从0-360度循环，解得每杆件的最大轴压力，最大轴拉力：", False)
        ' The minimum (most negative) force is sign-flipped so tension is printed as a positive
        ' magnitude.
        InsertLineStringEx("    杆1的最大轴向拉力为：" & -1 * Format(c2dbl(GetSubStr(ss, 1, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆2的最大轴向拉力为：" & -1 * Format(c2dbl(GetSubStr(ss, 2, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆3的最大轴向拉力为：" & -1 * Format(c2dbl(GetSubStr(ss, 3, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆4的最大轴向拉力为：" & -1 * Format(c2dbl(GetSubStr(ss, 4, ",")), "0.00") & "kN；", False)
        ' Fields 5–8, the maximum forces, are printed as the compression values.
        InsertLineStringEx("    杆1的最大轴向压力为：" & Format(c2dbl(GetSubStr(ss, 5, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆2的最大轴向压力为：" & Format(c2dbl(GetSubStr(ss, 6, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆3的最大轴向压力为：" & Format(c2dbl(GetSubStr(ss, 7, ",")), "0.00") & "kN；", False)
        InsertLineStringEx("    杆4的最大轴向压力为: " & Format(c2dbl(GetSubStr(ss, 8, ",")), "0.00") & "kN。", False)

        t1 = t1 + 1
        InsertLineStringEx("", False) : WriteT2(Change2Num(t1) & ". 附着杆强度验算", False)
        ' Field 9 is the section type. A value of 0 means no member checks are written.
        If Val(GetSubStr(ss, 9, ",")) = 0 Then
            InsertLineStringEx("采用标准附墙件!", False)
        Else
            WriteT3("1．杆件轴心受拉强度验算", False)
            InsertStringEx("验算公式:", False)
            WSpace(3, False)
            WriteZW_U_D("σ=N/A&n&≤f", True, False)
            ' Field 10 is the governing tension force Nintoplmax.
            InsertLineStringEx("其中  N──为杆件的最大轴向拉力,取N=" & Format(c2dbl(GetSubStr(ss, 10, ",")), "0.00") & "kN；", False)
            WSpace(3, False)
            InsertLineStringEx("σ──为杆件的受拉应力；", False)
            WSpace(3, False)
            InsertStringEx("A", False)
            WriteDownNote("n", False)
            ' Section types 4, 5 and 6 print only the area. Other types also name the chosen steel
            ' section from field 12.
            If Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 4 Then
                InsertStringEx("──为杆件的的截面面积, A", False)
            ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 5 Then
                InsertStringEx("──为杆件的的截面面积，A", False)
            ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 6 Then
                InsertStringEx("──为杆件的的截面面积，A", False)
            Else
                InsertStringEx("──为杆件的的截面面积，本工程选取的是" & GetSubStr(ss, 12, ",") & ",查表可知 A", False)
            End If

            WriteDownNote("n", False)
            InsertStringEx("=" & Format(c2dbl(GetSubStr(ss, 13, ",")), "0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)
            InsertStringEx("经计算，杆件的最大受拉应力:", False)
            WSpace(3, False)
            InsertStringEx("σ=" & Format(c2dbl(GetSubStr(ss, 10, ",")), "0.00") & "×1000/" & Format(c2dbl(GetSubStr(ss, 13, ",")), "0.00"), False)
            ' Field 14 is in kN per unit area, so it is multiplied by 1000 to print N/mm².
            InsertStringEx("=" & Format(c2dbl(GetSubStr(ss, 14, ",")) * 1000, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)

            ' A stress above the steel strength marks the result as not satisfied and clears the
            ' shared gblnOpt flag.
            If Val(GetSubStr(ss, 14, ",")) * 1000 <= 附着杆钢材强度 Then
                WriteW("最大拉应力不大于拉杆的允许拉应力" & 附着杆钢材强度 & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("最大拉应力大于拉杆的允许拉应力" & 附着杆钢材强度 & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WSpace(3, False)
            WriteT3("2．杆件轴心受压强度验算", False)
            InsertLineStringEx("验算公式:", False)
            WSpace(3, False)
            WriteZW_U_D("σ=N/φA&n&≤f", True, False)
            InsertStringEx("其中 ", False)
            InsertLineStringEx("σ──为杆件的受压应力；", False)
            WSpace(3, False)
            InsertStringEx(" N──为杆件的轴向压力,杆1:取N=" & Format(c2dbl(GetSubStr(ss, 5, ",")), "0.00") & "kN", False)
            InsertStringEx("；杆2:取N=" & Format(c2dbl(GetSubStr(ss, 6, ",")), "0.00") & "kN", False)
            InsertStringEx("；杆3:取N=" & Format(c2dbl(GetSubStr(ss, 7, ",")), "0.00") & "kN", False)
            InsertLineStringEx("；杆4:取N=" & Format(c2dbl(GetSubStr(ss, 8, ",")), "0.00") & "kN；", False)
            WSpace(3, False)
            InsertStringEx("A", False)
            WriteDownNote("n", False)
            If Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 4 Then
                InsertStringEx("──为杆件的的截面面积, A", False)
            ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 5 Then
                InsertStringEx("──为杆件的的截面面积，A", False)
            ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 6 Then
                InsertStringEx("──为杆件的的截面面积，A", False)
            Else
                InsertStringEx("──为杆件的的截面面积，本工程选取的是" & GetSubStr(ss, 12, ",") & ",查表可知 A", False)
            End If

            WriteDownNote("n", False)
            InsertStringEx("=" & Format(c2dbl(GetSubStr(ss, 13, ",")), "0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)
            WSpace(3, False)
            InsertStringEx(" φ──为杆件的受压稳定系数,是根据", False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False) : InsertStringEx(" 查表计算得:", False)
            InsertStringEx("杆1:取", False)
            ' Fields 19–22 are each rod's stability factor φ, printed to three decimals.
            PowerBmp.InsertLaDing(app.path() & "/", 5, False) : InsertStringEx(" =" & Format(c2dbl(GetSubStr(ss, 19, ",")), "0.000"), False)
            InsertStringEx(",杆2:取", False)
            PowerBmp.InsertLaDing(app.path() & "/", 5, False) : InsertStringEx("=" & Format(c2dbl(GetSubStr(ss, 20, ",")), "0.000"), False)
            InsertStringEx(",杆3:取", False)
            PowerBmp.InsertLaDing(app.path() & "/", 5, False) : InsertStringEx("=" & Format(c2dbl(GetSubStr(ss, 21, ",")), "0.000"), False)

            InsertStringEx(" ,杆4:取", False)
            PowerBmp.InsertLaDing(app.path() & "/", 5, False) : InsertLineStringEx(" =" & Format(c2dbl(GetSubStr(ss, 22, ",")), "0.000") & "；", False)
            WSpace(3, False)
            InsertStringEx(" λ──杆件长细比,杆1:取", False)
            ' Fields 15–18 are each rod's slenderness.
            InsertStringEx("λ=" & Format(c2dbl(GetSubStr(ss, 15, ",")), "####0.000"), False)
            InsertStringEx(",杆2:取", False)
            InsertStringEx("λ=" & Format(c2dbl(GetSubStr(ss, 16, ",")), "####0.000"), False)
            InsertStringEx(",杆3:取", False)
            InsertStringEx("λ=" & Format(c2dbl(GetSubStr(ss, 17, ",")), "####0.000"), False)
            InsertStringEx(",杆4:取", False)
            InsertLineStringEx("λ=" & Format(c2dbl(GetSubStr(ss, 18, ",")), "####0.000") & "。", False)

            附着杆最大允许长细比λ1 = c2dbl(Data.getdata(Data.FindValue("附着杆允许长细比", "")))

            ' The check uses the largest of the four slenderness values against the allowed limit.
            Dim 杆1λ As Double, 杆2λ As Double, 杆3λ As Double, 杆4λ As Double
            杆1λ = c2dbl(GetSubStr(ss, 15, ",")) : 杆2λ = c2dbl(GetSubStr(ss, 16, ","))
            杆3λ = c2dbl(GetSubStr(ss, 17, ",")) : 杆4λ = c2dbl(GetSubStr(ss, 18, ","))

            ' Example: slenderness values 120, 135, 98 and 110 against a limit of 150 pass. Any
            ' single rod above the limit fails the check and clears gblnOpt.
            If Max(Max(杆1λ, 杆2λ), Max(杆3λ, 杆4λ)) <= 附着杆最大允许长细比λ1 Then
                WriteW("杆件长细比计算值不大于允许长细比" & 附着杆最大允许长细比λ1 & ",满足要求!", True, True, False)
            Else
                WriteW("杆件长细比计算值大于允许长细比" & 附着杆最大允许长细比λ1 & ",不满足要求!", False, True, True)
                gblnOpt = False
            End If

            InsertStringEx("经计算，杆件的最大受压应力 ", False)
            ' Field 23 is the largest compression stress over the rods, converted to N/mm².
            InsertStringEx("σ=" & Format(c2dbl(GetSubStr(ss, 23, ",")) * 1000, "####0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            ' Compared with the same steel strength used for the tension check.
            If Val(GetSubStr(ss, 23, ",")) * 1000 <= 附着杆钢材强度 Then
                WriteW("最大压应力不大于拉杆的允许压应力" & 附着杆钢材强度 & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("最大压应力大于拉杆的允许压应力" & 附着杆钢材强度 & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If

        InsertLineStringEx("", False)

        ' The weld section continues the heading numbering from t1.
        WriteClingHanFeng(t1, 1)

        ' The embedded-part section is written only when that stored flag equals 1.
        If Data.getdata(Data.FindValue("四附着预埋件", "")) = 1 Then
            WriteYuMaiJian(t1, 1)

        End If

    End Sub
#End Region

End Class
