Option Strict Off
Option Explicit On
Imports SGJSnet.mduStructure
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO


Partial Public Class clsTowerOutPut
    Inherits ClsBK

    Private Sub FourPole_GF()
        ' Mixed units: Lgf, c1, L1, L2, a1x, a2y, B1X, B1Y and ab are millimetres, while Lz, Barr,
        ' L3, lssn, a_x, B0, B1 and soil depths stay in metres. Forces are kN, moments kN·m and
        ' strengths N/mm², so each formula below carries its own ×1000 or ×10^6 factor.
        Dim Lgf As Double, Lz As Double, Lz1 As Double, L1 As Double, L2 As Double, L3 As Double, a_x As Double, a1x As Double, a2y As Double, B0 As Double, B1 As Double, B_dx As Double, B1X As Double, B1Y As Double, b2 As Double, c1 As Double
        Dim capa As Double, Capd As Double, ca As Double, AI As Double, capf As Double, Capp As Double, cv As Double, bb As Double
        Dim sv As Double, Asr As Double, Ham As Double, Bsw As Double, Alpha As Double, Asuz As Double
        Dim As1 As Double, As2 As Double
        Dim Asgj As Double, Asgjg As Double
        Dim i As Integer, j As Integer, TuHou(0 To 30) As Double, TuCi(0 To 30) As Double, R As Object
        Dim Sum_PC As Double, RiKu As Double, lala As Double, lila As Double
        Dim A_ZJ As Double, TuHouS(0 To 30) As Double, Us As Double, TuMC(0 To 30) As String
        Dim AsGF As Double, AsGF2 As Double, RiKucG As Double
        Dim lssn As Double, lssn2 As Double
        Dim NumQZ As Integer, jcss As Double '桩的数量，桩的入土深度
        Dim Alpm As Double
        Dim DiCen As Double, ZK As Integer
        Dim Barr As Double, Barr_m As Double, Barrd As Double, Barrz As Double, BarFd As Double, BarFz As Double
        Dim Asb As Double, dtpcw As Double, lsyik As Double
        Dim s As String
        Dim Xst As Double, AsZ As Double, AsDi As Double, AsRg As Double, AsRt As Double, As_m As Double, RebarDia As Integer
        Dim Te As Boolean, TingZ As Integer, RebarNum As Integer, CHN As String, GJ1 As String, RebarDia_GJ As String
        Dim Opt As Integer, Jsfs As Integer
        Dim ld As Double, rgf As Double, FreqHas As Double, qsk As Double, Hgf As Double, Asgj8 As Double
        Dim FreqHas8 As Double, HgF8 As Double, Asgj9 As Double, Asgj10 As Double, Asgj11 As Double, Asgj12 As Double, NGFFGZ As Double
        Dim Qk8 As Double, Qmax8 As Double, Qmin8 As Double, Qk As Double, Qmax As Double, Qmin As Double
        Dim AbsMk1 As Double, AbsMk2 As Double, RiKuc8 As Double, RiKuc9 As Double, RA As Double, RB As Double, RC As Double
        Dim Mmax As Double, Mneg As Double, P_cil As Double, Pcmax2 As Double
        Dim FaiBj As Double, Faib As Double, FaiBj1 As Double, FaiB2 As Double
        Dim ab As Double, lam1 As Double, lam2 As Double, beta1x As Double, beta1y As Double, Fl As Double
        Dim Ss As Double, Sx As Double
        Dim Asr1 As Double, zs1 As Double, gamds1 As Double, Asr2 As Double, zs2 As Double, gamds2 As Double
        Dim La As Double, eth As Double, Asv As Double, gamds As Double
        Dim cj As Integer, aZJ As Double, ld1 As Double
        Dim LiNum As Integer
        Dim Lamda As Double, ldhgfh As String, Pc7 As Double, lsa As Double, GFZ As Double

        ' Calculation mode. A value of 1 replaces the code-derived wind loads and moments with the
        ' manufacturer values read just below. Any other value uses the JGJ/T 187 derivation.
        Jsfs = CInt(Int(Data.getdata(Data.FindValue("计算方式", ""))))

        Dim MWQ As Double, MFGZQ As Double, GZQSXL As Double, GZQSPL As Double, FFGZQSXL As Double, FFGZQSPL As Double
        Dim FYGRebar As Double, NuGRebar As Integer, DYGRebar As Double, ZCGRebar As Double, ZCGRebarNum As Double, DYDFGRebar As Double, DYDFGRebarNum As Double, GJXQJG As Double, DJGF As Double
        ' These six manual values are only used inside the Jsfs = 1 override further down. In the
        ' other mode they are read but left unused.
        MWQ = c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        MFGZQ = c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        GZQSXL = c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        GZQSPL = c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        FFGZQSXL = c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        FFGZQSPL = c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))

        ' Actual reinforcement inputs in mm: pile bar diameter and count, cap bottom bar diameter
        ' and spacing, hidden-beam bar diameter and count, and top bar diameter plus a value that
        ' is later divided into the cap width like a spacing. They feed only the actual-area
        ' figures AsZ, AsDi, AsRg and AsRt and the printed comparisons.
        FYGRebar = c2dbl(Data.getdata(Data.FindValue("桩式基础桩钢筋直径s", "")))
        NuGRebar = CInt(c2dbl(Data.getdata(Data.FindValue("桩式基础桩钢筋根数s", ""))))
        DYGRebar = c2dbl(Data.getdata(Data.FindValue("桩式基础承台钢筋直径s", "")))
        DJGF = c2dbl(Data.getdata(Data.FindValue("桩式基础承台钢筋间距s", "")))
        ZCGRebar = c2dbl(Data.getdata(Data.FindValue("桩式基础承台暗梁钢筋直径s", "")))
        ZCGRebarNum = c2dbl(Data.getdata(Data.FindValue("桩式基础承台暗梁钢筋根数s", "")))
        DYDFGRebar = c2dbl(Data.getdata(Data.FindValue("桩式基础承台暗梁顶部钢筋直径s", "")))
        DYDFGRebarNum = c2dbl(Data.getdata(Data.FindValue("桩式基础承台暗梁顶部钢筋根数s", "")))
        ' Pile spacing is entered in metres and held in millimetres from here on. For example, 3
        ' becomes 3000.
        Lgf = c2dbl(Data.getdata(Data.FindValue("桩式基础桩间距", ""))) * 1000
        lssn = c2dbl(Data.getdata(Data.FindValue("桩式基础桩直径", "")))
        Lz = c2dbl(Data.getdata(Data.FindValue("桩式基础承台长度或宽度", "")))
        Barr = c2dbl(Data.getdata(Data.FindValue("桩式基础承台厚度", "")))
        ' The cover is in millimetres, because it is subtracted from Barr*1000 to get the
        ' effective depth ab.
        Barr_m = c2dbl(Data.getdata(Data.FindValue("桩式基础保护层厚度", "")))
        L3 = c2dbl(Data.getdata(Data.FindValue("塔吊作用宽度", "")))
        bb = c2dbl(Data.getdata(Data.FindValue("塔吊起重高度", "")))
        cv = c2dbl(Data.getdata(Data.FindValue("桩式基础承台箍筋间距", "")))
        lila = c2dbl(Data.getdata(Data.FindValue("塔吊自重", "")))
        lala = c2dbl(Data.getdata(Data.FindValue("最大起重荷载", "")))
        ' The hidden-beam option is true for any nonzero numeric text. It selects the beam model
        ' for cap bending (Te branch) instead of the pile-reaction lever-arm model, and it also
        ' changes which bars are checked and which figures are drawn.
        Te = Val(Data.getdata(Data.FindValue("桩式基础是否暗粱", ""))) <> 0
        Asb = c2dbl(Data.getdata(Data.FindValue("桩式基础承台塔身弯矩", "")))
        dtpcw = c2dbl(Data.getdata(Data.FindValue("最大起重力矩", "")))
        RiKu = c2dbl(Data.getdata(Data.FindValue("桩式基础基础埋深", "")))
        ' Despite its name, RebarNum holds the pile shape. A value of 0 is treated as a circular
        ' pile (π·d²/4 areas, π·d perimeter) and any other value as a square pile of side lssn.
        RebarNum = CInt(Val(Data.getdata(Data.FindValue("桩式基础的桩形状", ""))))
        TingZ = CInt(Val(Data.getdata(Data.FindValue("桩式基础桩型与工艺", ""))))
        CHN = Data.getdata(Data.FindValue("桩式基础的承台混凝土标号", ""))
        GJ1 = Data.getdata(Data.FindValue("桩式基础钢筋级别s", ""))
        s = Data.getdata(Data.FindValue("桩式基础的混凝土标号", ""))
        RebarDia_GJ = Data.getdata(Data.FindValue("桩式基础桩钢筋级别s", ""))
        ' The minimum pile steel ratio is entered in percent and stored as a fraction. For
        ' example, 0.65 becomes 0.0065, which multiplies the pile area A_ZJ later.
        Asgjg = c2dbl(Data.getdata(Data.FindValue("桩式基础桩最小配筋率", ""))) / 100

        ' Cap top elevation and groundwater elevation. Their difference decides how much of the
        ' cap (BarFd) and of the pile (lsa) lies below water.
        Barrd = c2dbl(Data.getdata(Data.FindValue("桩式基础承台顶面标高", "")))
        Barrz = c2dbl(Data.getdata(Data.FindValue("桩式基础地下水位标高", "")))

        DiCen = c2dbl(Data.getdata(Data.FindValue("桩式基础的空心桩的空心直径", "")))

        Dim Asgj_s As Double
        Asgj_s = c2dbl(Data.getdata(Data.FindValue("桩式基础钢筋抗拉强度", "")))
        Asgj = c2dbl(Data.getdata(Data.FindValue("桩式基础桩钢筋抗拉强度", "")))

        Dim Supporting_Steel_Frame As Integer

        ' Assigned straight from the stored text under Option Strict Off, so non-numeric text
        ' raises a cast error here. A value of 1 adds the lattice-column height to the lever arm
        ' and appends the lattice-column section at the end.
        Supporting_Steel_Frame = Data.getdata(Data.FindValue("桩式基础是否计算格构井架", ""))

        Dim GJ_Q As Boolean
        ' FindValue returning -1 is treated as the key being absent, so older data without a
        ' lattice-column height gets 0.
        GJ_Q = Data.FindValue("格构柱格构柱高", "") <> -1
        If GJ_Q Then
            GJXQJG = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
        Else
            GJXQJG = 0
        End If
        ' BarFz is the lever arm h of the horizontal force in the characteristic pile forces. With
        ' a cap of 1.4 m and a 6 m lattice column it is 7.4 m. The design reactions FaiBj… and the
        ' punching loads keep using Barr alone.
        BarFz = Barr
        If Supporting_Steel_Frame = 1 Then '考虑格构柱的承台厚度
            BarFz = Barr + GJXQJG
        End If
        ' A positive hollow diameter marks a hollow pile. The section area A_ZJ then subtracts a
        ' circle of DiCen.
        If DiCen > 0 Then
            ZK = 1
        Else
            ZK = 0 '非空心桩
        End If
        ' Submerged cap thickness. For example, with Barr = 1.4, a cap top at -0.5 and water at
        ' -1.5, the result is 1.4 - 1.0 = 0.4 m. Water above the cap top makes the first term
        ' exceed Barr, so the Min clips it to the full thickness. Water below the cap bottom gives
        ' 0.
        BarFd = Max(Barr - (Barrd - Barrz), 0) '承台位于地下水位以下的厚度
        BarFd = Min(BarFd, Barr)
        ' Index mapping 0→4, 1→5, 2→9. Any other stored value is kept as read and used directly as
        ' the divisor n.
        NumQZ = CInt(Val(Data.getdata(Data.FindValue("桩式基础的桩数", ""))))
        If NumQZ = 0 Then '桩的数量
            NumQZ = 4
        ElseIf NumQZ = 1 Then
            NumQZ = 5
        ElseIf NumQZ = 2 Then
            NumQZ = 9
        End If

        Dim um_n As Double
        ' Without the wind-pressure key, built-in defaults are used: basic pressure 0.3,
        ' wind-vibration factors 1.51/1.48, shape factor 1.95, height factor 1.7 and fill ratio
        ' 0.4.
        If Data.FindValue("塔吊规范基本风压", "") = -1 Then
            um_n = 0.3 : Asr = 1.51 : sv = 1.48 : Ham = 1.95 : Bsw = 1.7 : Alpha = 0.4
        Else
            Alpha = c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率", "")))
            um_n = c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压", "")))
            Asr = c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数", "")))
            sv = c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数", "")))
            Ham = c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数", "")))
            Bsw = c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数", "")))

        End If
        ' Distance between the two piles on a cap diagonal, in metres, using 1.414 for √2. A 3000
        ' mm spacing gives 4.242 m. This L is the divisor of the overturning term in every
        ' pile-force formula.
        a_x = Lgf * 1.414 / 1000 '承台对角线上两桩的距离
        ' Clear distance from pile centre to tower edge in millimetres. For example, 3000/2 -
        ' 1.6*1000/2 = 700. L2 is the same value because the layout is square. Both later decide
        ' whether corner-pile punching is checked.
        L1 = Lgf / 2 - L3 * 1000 / 2 '桩中心到塔身边缘的距离
        L2 = L1
        ' The beam width b starts as the pile diameter in millimetres for the hidden-beam case.
        ' The non-beam branch later replaces it with the full cap width.
        c1 = lssn * 1000
        ' Fixed factors: 1.2 multiplies the wind line load, 0.2 kN/m² is the working-state basic
        ' wind pressure, 25 multiplies the cap thickness and 17 the burial depth in the
        ' self-weight Gk.
        capa = 1.2
        ' An out-of-range fill ratio (≤0 or >1) falls back to 0.35, so a blank or percent-style
        ' input does not zero or inflate the wind load.
        If Alpha <= 0 Or Alpha > 1 Then Alpha = 0.35 '增强程序容错性
        Asuz = 0.2
        lsyik = 25
        AI = 17
        Lz1 = Lz
        ' The non-working basic pressure never goes below 0.35 kN/m², so the 0.3 default above is
        ' in effect 0.35.
        um_n = Max(0.35, um_n)
        ' Resistance input mode. Mode 0 uses the side and tip resistances as entered (factor 1),
        ' and any other mode halves them (0.5) wherever they are used in Ra and uplift.
        Opt = CInt(Val(Data.getdata(Data.FindValue("桩式基础阻力输入方式", ""))))
        If Opt = 0 Then
            Us = 1
        Else
            Us = 0.5
        End If

        Dim NumTu As Integer '土的层数
        Dim StrTu As String
        ' Soil layers arrive as comma-separated strings and fill 1-based arrays: thickness, side
        ' resistance, tip resistance and name. Index 0 stays at its default, and the arrays hold
        ' at most 30 layers.
        StrTu = Data.getdata(Data.FindValue("桩式基础第i层土的厚度", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuHou(i) = Val(GetSubStr(StrTu, i, ","))
        Next

        StrTu = Data.getdata(Data.FindValue("桩式基础极限侧阻力", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuCi(i) = Val(GetSubStr(StrTu, i, ","))
        Next
        StrTu = Data.getdata(Data.FindValue("桩式基础极限端阻力", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuHouS(i) = Val(GetSubStr(StrTu, i, ","))
        Next
        StrTu = Data.getdata(Data.FindValue("桩式基础土名称", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuMC(i) = GetSubStr(StrTu, i, ",")
        Next

        ' The last two characters of the cap concrete grade give its strength number, for example
        ' "C35" → 35. βc is 1 up to 50 and 0.94 from 80, and between those it is interpolated (for
        ' example, C65 gives 0.97 under the linear rule the report states).
        If c2dbl(Right(CHN, 2)) <= 50 Then
            capf = 1 'beta_C
        ElseIf c2dbl(Right(CHN, 2)) >= 80 Then
            capf = 0.94
        Else
            capf = GetInsertValue(50, 1, 80, 0.94, c2dbl(Right(CHN, 2)))
        End If
        ' Design strengths from the grade tables: cap fc (ca), cap ft (Capd) and pile fc (Capp).
        ' They enter the flexure, shear/punching and pile body checks respectively.
        ca = yTable.GetFc(CHN)
        Capd = yTable.GetFt(CHN)
        Capp = yTable.GetFc(s)

        ' Characteristic weight of cap plus overburden. For example, 5×5×(1.4×25 + 0×17) = 875 kN.
        ' It is added to the crane load in every pile force.
        ld = Lz * Lz1 * (Barr * lsyik + RiKu * AI) '承台自重

        '╔══════════════════════════════════════════════════════════════════════╗
        '║          以下为承台浮力及塔机风荷载、倾覆力矩                        ║
        '╚══════════════════════════════════════════════════════════════════════╝

        rgf = Lz * Lz1 * BarFd * 10 '承台浮力
        ' Working-state wind pressure Wk = 0.8·βz·μs·μz·0.2. With the defaults this is
        ' 0.8×1.48×1.95×1.7×0.2 ≈ 0.78 kN/m². The buoyancy just above is the submerged cap volume
        ' times 10 kN/m³; for example, 25 m² × 0.4 m gives 100 kN.
        FreqHas = 0.8 * sv * Ham * Bsw * Asuz

        ' Line load qsk = 1.2·Wk·α·B, and the resultant is Fvk = qsk·H. For example,
        ' 1.2×0.785×0.4×1.6 ≈ 0.60 kN/m, and over a 40 m height that is ≈ 24.1 kN.
        qsk = capa * FreqHas * Alpha * L3
        Hgf = qsk * bb

        ' Wind moment at the foundation top, taking the resultant at mid-height. For example,
        ' 0.5×24.1×40 ≈ 482 kN·m.
        Asgj8 = 0.5 * Hgf * bb

        ' The non-working pressure uses the local basic pressure and the other vibration factor.
        ' With the defaults and the 0.35 floor this is 0.8×1.51×1.95×1.7×0.35 ≈ 1.40 kN/m².
        FreqHas8 = 0.8 * Asr * Ham * Bsw * um_n
        ' Working overturning moment Mk = tower moment + 0.9×(maximum lifting moment + wind
        ' moment).
        Asgj9 = Asb + 0.9 * (dtpcw + Asgj8)

        HgF8 = capa * FreqHas8 * Alpha * L3
        ' Non-working horizontal resultant (Asgj11), its mid-height moment (Asgj12) and Mk =
        ' |tower moment| + wind moment (Asgj10). The absolute value keeps a negative input from
        ' cancelling the wind term.
        Asgj11 = HgF8 * bb
        Asgj12 = 0.5 * Asgj11 * bb
        Asgj10 = Abs(Asb) + Asgj12
        ' The working vertical load is crane self-weight plus the maximum lifted load. lila alone
        ' serves as the non-working vertical load.
        NGFFGZ = lila + lala
        ' In manual mode lila is overwritten with the manual non-working vertical force. Every
        ' later use of lila, including the hidden-beam leg forces and the printed formulas, then
        ' carries the manual value.
        If Jsfs = 1 Then '采用塔吊说明书荷载进行计算
            Asgj9 = MWQ '工作状态下倾覆力矩
            Asgj10 = MFGZQ '非工作状态下倾覆力矩
            NGFFGZ = GZQSXL '工作状态竖向力
            Hgf = GZQSPL '工作状态下塔机基础水平荷载标准值
            lila = FFGZQSXL '此时对应的是非工作状态下的竖向力
            Asgj11 = FFGZQSPL '非工作状态下塔机基础水平荷载标准值
        End If
        ' Non-working characteristic pile forces. For example, with lila = 500, Gk = 875, n = 4,
        ' Mk = 1500, Fvk = 50 and h = 1.4, Qk = 343.75 and Qmax = 343.75 + 1570/4.242 ≈ 713.9 kN.
        ' Buoyancy is subtracted only in Qmin, the uplift case.
        Qk8 = (lila + ld) / NumQZ
        Qmax8 = (lila + ld) / NumQZ + Abs(Asgj10 + Asgj11 * BarFz) / a_x
        Qmin8 = (lila + ld - rgf) / NumQZ - Abs(Asgj10 + Asgj11 * BarFz) / a_x
        ' The working-state forces use the same formulas with the working vertical load, moment
        ' and horizontal force.
        Qk = (NGFFGZ + ld) / NumQZ
        Qmax = (NGFFGZ + ld) / NumQZ + Abs(Asgj9 + Hgf * BarFz) / a_x
        Qmin = (NGFFGZ + ld - rgf) / NumQZ - Abs(Asgj9 + Hgf * BarFz) / a_x
        ' Hidden-beam model: the beam runs along the cap diagonal between two piles and is loaded
        ' by the two tower legs on that diagonal.
        If Te Then
            B0 = Lgf * 1.414 / 1000  '承台对角线上两桩的距离
            B_dx = L3 * 1.414
            B1 = (Lgf - L3 * 1000) / 2 * 1.414 / 1000 '塔身立杆至桩的距离
            AbsMk1 = Abs(Asgj9)
            AbsMk2 = Abs(Asgj10)
            ' Design leg forces use 1.35 × a quarter of the non-working vertical load ± 1.35 × the
            ' larger |Mk| of the two states over the tower diagonal L3×1.414. The divisor 4 and
            ' lila are used whatever the pile count.
            RiKuc8 = 1.35 * lila / 4 + 1.35 * Max(AbsMk1, AbsMk2) / (L3 * 1.414)
            RiKuc9 = 1.35 * lila / 4 - 1.35 * Max(AbsMk1, AbsMk2) / (L3 * 1.414)
            If NumQZ = 4 Then '如果桩为4个
                ' Simple beam on the two diagonal piles. RA comes from moments about B (RA·L =
                ' Fmin·(La + L1) + Fmax·La, as printed later), and RB is the remainder. For
                ' example, with L = 4.242, L1 = 2.262, La = 0.990, Fmax = 800 and Fmin = 200: RA ≈
                ' 340, RB ≈ 660, Mmax ≈ 660×0.990 ≈ 653 kN·m.
                RB = RiKuc8 + RiKuc9 - (RiKuc9 * ((a_x - L3 * 1.414) / 2 + L3 * 1.414) + RiKuc8 * (a_x - L3 * 1.414) / 2) / a_x
                RA = RiKuc8 + RiKuc9 - RB
                Mmax = RB * B1
                P_cil = RB
            ElseIf NumQZ = 5 Or NumQZ = 9 Then
                '按连续梁计算暗梁的内力
                With mPFF2.StructureA
                    ' Resizes the solver arrays held in mPFF2.StructureA before each run. Room is
                    ' left for up to 10 nodes, elements and sections per dimension and 500 output
                    ' points, well beyond the 3-node model set below.
                    ReDim .AI(0 To 10)
                    ReDim .XY(0 To 10, 0 To 10)
                    ReDim .JS(0 To 10)
                    ReDim .Mem(0 To 10)
                    ReDim .MLoadInfo(0 To 10)
                    ReDim .SE(0 To 500)
                    ReDim .F(0 To 10, 0 To 10)
                    ReDim .fkMax(0 To 10, 0 To 10)

                    ' Two-span continuous beam: nodes at 0, B0/2 and B0 along the diagonal, a
                    ' single section with unit E and one load case. Only relative stiffness
                    ' matters for a statically indeterminate beam of uniform section, so E = 1
                    ' does not change forces.
                    .NE = 2 '将其分解为2个单元
                    .Nj = 3 '三个节点
                    .NS = 3
                    .NAI = 1 '一种截面
                    .NL = 1 '一种荷载工况

                    .E = 1 '弹性模量
                    .AI(1) = "1,1" '截面
                    .XY(1, 1) = 0 : .XY(1, 2) = 0 '节点坐标
                    .XY(2, 1) = B0 / 2 : .XY(2, 2) = 0 '节点坐标
                    .XY(3, 1) = B0 : .XY(3, 2) = 0 '节点坐标

                    ' Boundary codes passed to the solver for the three supports, one per node in
                    ' the node-number-first form used by mPFF2.
                    .JS(1) = 1110 : .JS(2) = 2010 : .JS(3) = 3010 '节点位置边界信息

                    .Mem(1).IJM = "1,2,1" : .Mem(2).IJM = "2,3,1" '单元两端节点信息
                    .NF = 2
                    ' Each span carries one load of type 2 with the solver's "element, type,
                    ' value, position" format. The minimum leg force sits at B1 from the left
                    ' pile, and the maximum at B_dx/2 from the middle pile, so the two legs lie
                    ' symmetrically about the centre support.
                    .MLoadInfo(1) = "1,2," & RiKuc9 & "," & B1 '单元上施加的荷载
                    .MLoadInfo(2) = "2,2," & RiKuc8 & "," & B_dx / 2 '单元上施加的荷载
                    ' Requests 100 output sections per element, spaced B0/2/100 along each span,
                    ' so the envelope arrays fkMax cover 200 points.
                    .NK = .NE * 100
                    For i = 1 To .NE
                        For j = 1 To 100
                            .SE((i - 1) * 100 + j) = i & "," & (j - 1) * B0 / 2 / 100
                        Next
                    Next
                    ' Solves the beam and reads back results. Outer reactions come from the end
                    ' forces of each element, negated into support reactions.
                    mPFF2.PFF2()
                    RA = -.F(1, 2)
                    RB = -.F(2, 5)
                    ' The middle support reaction adds the end forces of both elements that meet
                    ' at node 2.
                    RC = -(.F(1, 5) + .F(2, 2))
                    ' Positive moment is the larger of column 4 in the two element envelopes, and
                    ' negative moment is minus the larger magnitude of column 8. Mneg is left at 0
                    ' in the 4-pile case, which skips the top-steel check there.
                    Mmax = Max(.fkMax(2, 4), .fkMax(1, 4)) '承台正弯矩
                    Mneg = -Max(Math.Abs(.fkMax(2, 8)), Math.Abs(.fkMax(1, 8))) '承台负弯矩
                    ' Design shear is the largest magnitude among columns 3 and 7 of both
                    ' elements.
                    P_cil = Max(Math.Abs(.fkMax(2, 3)), Math.Abs(.fkMax(2, 7)))
                    P_cil = Max(Math.Abs(.fkMax(1, 3)), P_cil)
                    P_cil = Max(Math.Abs(.fkMax(1, 7)), P_cil)
                End With
            End If

        Else
            ' Design pile reactions without cap weight, 1.35 × (Fk/n ± (Mk + Fvk·Barr)/L), for
            ' both states. A negative minimum signals a pulled pile. These values are also reused
            ' by the punching check.
            FaiBj = 1.35 * NGFFGZ / NumQZ + 1.35 * (Asgj9 + Hgf * Barr) / a_x
            Faib = 1.35 * NGFFGZ / NumQZ - 1.35 * (Asgj9 + Hgf * Barr) / a_x
            FaiBj1 = 1.35 * lila / NumQZ + 1.35 * (Asgj10 + Asgj11 * Barr) / a_x
            FaiB2 = 1.35 * lila / NumQZ - 1.35 * (Asgj10 + Asgj11 * Barr) / a_x
            ' Xst is the number of piles acting on one side of the critical section: 2 for 4 or 5
            ' piles, 3 for 9. Other pile counts leave Xst at 0.
            If NumQZ = 4 Or NumQZ = 5 Then
                Xst = 2.0#
            ElseIf NumQZ = 9 Then
                Xst = 3.0#
            End If
            ' Cap moment = Xst × max pile reaction × (pile offset - half tower width). For
            ' example, with 2×700×(1.5-0.8) the moment is 980 kN·m.
            Pcmax2 = Xst * Max(FaiBj, FaiBj1) * (Lgf / 1000 / 2 - L3 / 2)
            ' A negative moment is only produced when some pile is in tension; otherwise Mneg
            ' stays 0 and the top-steel check is skipped.
            If Min(Faib, FaiB2) < 0 Then '计算出现负反力的情况
                Mneg = Xst * Min(Faib, FaiB2) * (Lgf / 1000 / 2 - L3 / 2)
            End If
            Mmax = Pcmax2
            P_cil = Xst * Max(FaiBj, FaiBj1)
            ' Without a hidden beam the whole cap width acts as b in flexure and shear.
            c1 = Lz * 1000
        End If
        ' Effective depth h0 in millimetres. For example, 1200 - 50 = 1150.
        ab = Barr * 1000 - Barr_m
        ' Corner-pile punching is evaluated only when h0 is less than the pile-to-tower distance.
        ' Otherwise the report states the punching cone covers the pile. FaiBj/FaiBj1 are
        ' recomputed because the hidden-beam branch never set them.
        If ab < L1 Or ab < L2 Then '角桩冲切
            FaiBj = 1.35 * NGFFGZ / NumQZ + 1.35 * (Asgj9 + Hgf * Barr) / a_x
            FaiBj1 = 1.35 * lila / NumQZ + 1.35 * (Asgj10 + Asgj11 * Barr) / a_x
            ' The punching span a1x is the clear distance from pile edge to tower edge, capped at
            ' the cap thickness. For example, min(1200, 700-300) = 400 mm.
            a1x = Min(Barr * 1000, L1 - lssn * 1000 / 2)
            a2y = Min(Barr * 1000, L2 - lssn * 1000 / 2)
            lam1 = a1x / ab
            lam2 = a2y / ab
            ' The span ratio is clamped to 0.25–1.0 before the coefficient, so very short or long
            ' spans cannot push β past 1.244 or below about 0.467.
            lam1 = Max(lam1, 0.25) '冲跨比取0.25～1.0
            lam1 = Min(lam1, 1)
            lam2 = Max(lam2, 0.25)
            lam2 = Min(lam2, 1)
            ' Corner punching coefficient β1 = 0.56/(λ+0.2). For example, λ = 400/1150 ≈ 0.348
            ' gives β ≈ 1.02.
            beta1x = 0.56 / (lam1 + 0.2)
            beta1y = 0.56 / (lam2 + 0.2)
            ' Distance from the inner edge of the corner pile to the cap edge, in millimetres. For
            ' example, (5000-3000)/2 + 300 = 1300.
            B1X = (Lz * 1000 - Lgf) / 2 + lssn * 1000 / 2 '角桩内边缘至承台外边缘的距离
            B1Y = (Lz1 * 1000 - Lgf) / 2 + lssn * 1000 / 2
            ' Height factor βhp: 1.0 up to 800 mm, (800/h)^0.25 in between, and at 2000 mm the
            ' stored constant equals (800/2000)^0.25. For example, 1200 mm gives about 0.904.
            If (Barr * 1000) <= 800 Then
                b2 = 1.0#
                GoTo One101
            End If
            If (Barr * 1000) >= 2000 Then
                b2 = 0.7952707287670506
                GoTo One101
            End If
            b2 = (800 / (Barr * 1000)) ^ 0.25
One101:
            ' Resistance [βx(c2+a1y/2)+βy(c1+a1x/2)]·βhp·ft·h0/1000 in kN. For example,
            ' (1.022×1500)×2×0.904×1.43×1150/1000 ≈ 4556 kN.
            Fl = ((beta1x * (B1Y + a2y / 2) + beta1y * (B1X + a1x / 2)) * b2 * Capd * ab) / 1000
        End If

        ' Governing characteristic pile forces over both states. Ss drives pile body and bearing,
        ' and a negative Sx triggers the tension and uplift sections.
        Ss = Max(Qmax, Qmax8)
        Sx = Min(Qmin, Qmin8)
        ' Rectangular-section flexure: αs = M·10^6/(βc·fc·b·h0²), ξ = 1-√(1-2αs), γs = 1-ξ/2, As =
        ' M·10^6/(γs·h0·fy). For example, 980 kN·m with C35, b = 5000 and h0 = 1150 gives αs ≈
        ' 0.0089 and As ≈ 2378 mm².
        Asr1 = (Mmax * 1000000) / (capf * ca * c1 * ab ^ 2)
        ' Capping αs at 0.5 keeps the square root real. An over-stressed section then gets ξ = 1
        ' instead of a runtime error.
        If Asr1 > 0.5 Then Asr1 = 0.5
        zs1 = 1 - (1 - 2 * Asr1) ^ 0.5
        gamds1 = 1 - zs1 / 2
        As1 = (Mmax * 1000000) / (gamds1 * ab * Asgj_s)
        ' Top steel uses the same steps with the magnitude of the negative moment.
        If Mneg < 0 Then
            Asr2 = (-1 * Mneg * 1000000) / (capf * ca * c1 * ab ^ 2)
            If Asr2 > 0.5 Then Asr2 = 0.5
            zs2 = 1 - (1 - 2 * Asr2) ^ 0.5
            gamds2 = 1 - zs2 / 2
            As2 = (-1 * Mneg * 1000000) / (gamds2 * ab * Asgj_s)
        End If
        ' The shear span is the distance from a tower leg to the pile along the diagonal. λ =
        ' shear span / h0 is clamped to 1.5–3. For example, 0.99/1.15 ≈ 0.86 becomes 1.5.
        La = (a_x - L3 * 1.414) / 2
        eth = La / (ab / 1000) '剪跨比
        If eth < 1.5 Then
            eth = 1.5
        ElseIf eth > 3 Then
            eth = 3
        End If

        ' Required Asv/s × s = (V·1000 - 1.75/(λ+1)·ft·b·h0)·s/(fy·h0). A result of zero or less
        ' means concrete alone carries the shear, and the report then asks only for detailing
        ' stirrups.
        Asv = (P_cil * 1000 - 1.75 / (eth + 1) * Capd * c1 * ab) * cv / (Asgj_s * ab) '计算需要的抗剪箍筋面积
        ' Re-reads the pile concrete strength from the same grade, so Capp is unchanged.
        Capp = yTable.GetFc(s)
        ' The pile construction factor ψc depends on the pile type index and scales fc in both the
        ' required area and the compression steel.
        Select Case TingZ
            Case 0
                Alpm = 0.85 '泥浆护壁钻孔灌注桩
            Case 1, 2, 4
                Alpm = 0.75 '干作业非挤土桩
            Case 3
                Alpm = 0.9 '挤土桩
            Case Else
                Alpm = 1 '其他桩
        End Select
        ' Concrete area needed so that ψc·fc·A resists 1.35·Ss. This value (not a lever-arm factor
        ' despite the reused name) is compared with A_ZJ to decide between the plain and
        ' reinforced pile paths.
        gamds = 1.35 * Ss * 1000 / (Capp * Alpm) '求桩所需的面积
        ' Pile area in mm² from metres: a circle or a square, less a circular core when hollow.
        ' For example, a 0.6 m solid circle gives ≈ 282743 mm².
        If RebarNum = 0 Then
            If ZK = 1 Then
                A_ZJ = Pi * ((lssn / 2) ^ 2 - (DiCen / 2) ^ 2) * 1000000
            Else
                A_ZJ = Pi * (lssn / 2) ^ 2 * 1000000
            End If
        Else
            If ZK = 1 Then
                A_ZJ = ((lssn * lssn) - Pi * ((DiCen / 2) ^ 2)) * 1000000
            Else
                A_ZJ = lssn * lssn * 1000000
            End If
        End If

        ' Compression steel (N - ψc·fc·A)/f'y. It is negative when concrete alone suffices, in
        ' which case the minimum-steel and tension terms govern through the later Max.
        If RebarNum = 0 Then
            AsGF = (1.35 * Ss * 1000 - Alpm * Capp * A_ZJ) / Asgj
        Else
            AsGF = (1.35 * Ss * 1000 - Alpm * Capp * A_ZJ) / Asgj
        End If
        ' Tension steel from the most negative pile force. This is kN divided by N/mm², so the
        ' report multiplies it by 1000 to get mm².
        AsGF2 = Math.Abs(1.35 * Sx) / Asgj
        RiKucG = Asgjg * A_ZJ '最小配筋面积

        StrTu = Data.getdata(Data.FindValue("桩式基础第i层土的厚度", ""))
        ' CDbl raises an error on non-numeric embedment depth, unlike the Val and c2dbl reads used
        ' elsewhere.
        jcss = CDbl(Data.getdata(Data.FindValue("桩式基础桩的入土深度", "")))

        Dim Sumsh As Double
        Sumsh = 0
        NumTu = getNumStr(StrTu, ",")
        ' Accumulates layer thickness until it reaches the embedment depth. For example, layers
        ' 3,5,8 with 10 m give cj = 3 and 2 m inside it. If the layers are shallower than the
        ' pile, cj and lssn2 stay 0 and the bearing terms below add nothing.
        For i = 1 To NumTu
            Sumsh = Sumsh + Val(GetSubStr(StrTu, i, ","))

            If Sumsh >= jcss Then
                cj = i '桩端在第几层土上
                lssn2 = jcss - (Sumsh - Val(GetSubStr(StrTu, i, ",")))

                GoTo oko1
            End If
        Next
oko1:
        ' Pile end area in m² and perimeter in m, matching the circular or square shape rule.
        If RebarNum = 0 Then
            aZJ = Pi * lssn ^ 2 / 4 '桩的面积
            ld1 = Pi * lssn
        Else
            aZJ = lssn * lssn
            ld1 = 4 * lssn
        End If
        ' Side resistance Σ qsik·factor·li over full layers plus the partial tip layer. For
        ' example, 20×3 + 30×5 + 40×2 = 290 kN/m.
        Sum_PC = 0
        For i = 1 To cj
            If i = cj Then
                Sum_PC = Sum_PC + TuCi(cj) * Us * lssn2
            Else
                Sum_PC = Sum_PC + TuCi(i) * Us * TuHou(i)
            End If
        Next
        ' Ra = qpa·factor·Ap + u·Σ. For example, 1000×0.283 + 1.885×290 ≈ 829 kN. R is an Object
        ' but holds this Double for the comparisons below.
        R = TuHouS(cj) * Us * aZJ + Sum_PC * ld1
        ' Provided areas use π·d²/4 × count, or × Int(width/spacing) for the cap layers. For
        ' example, 25 mm bars at 200 mm across 5000 mm give 25 bars, ≈ 12272 mm².
        AsZ = Pi * FYGRebar * FYGRebar / 4 * NuGRebar '桩实际配筋面积
        AsDi = Pi * DYGRebar * DYGRebar / 4 * Int(Lz * 1000 / DJGF)
        AsRg = Pi * ZCGRebar * ZCGRebar / 4 * ZCGRebarNum
        AsRt = Pi * DYDFGRebar * DYDFGRebar / 4 * Int(Lz * 1000 / DYDFGRebarNum)
        ' Report output starts here. Any pile count other than 4 or 5 is titled as the nine-pile
        ' case.
        If NumQZ = 4 Then
            WriteTitle("塔吊四桩基础的计算书", False)
        ElseIf NumQZ = 5 Then
            WriteTitle("塔吊五桩基础的计算书", False)
        Else
            WriteTitle("塔吊九桩基础的计算书", False)
        End If

        WriteZW("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True, False)
        ' LiNum numbers the level-2 headings and is incremented before each new section, so
        ' inserting a section shifts the numbers after it.
        LiNum = 1
        WriteT2(Change2Num(LiNum) & ". 参数信息", False)
        If Jsfs = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If

        WriteParamInfo_FPole()
        WriteZW("计算简图如下：", True, False)
        WriteZW("", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1c.BMP", 100, 100, False, False)
        ' The layout figure depends on three inputs: pile shape (0 circular, else square), the
        ' hidden-beam option and the pile count. Counts other than 4, 5 or 9 get no figure.
        If RebarNum = 0 Then
            If Te Then
                If NumQZ = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1a.BMP", 100, 100, True, False)
                ElseIf NumQZ = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1a5.BMP", 100, 100, True, False)
                ElseIf NumQZ = 9 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1a9.BMP", 100, 100, True, False)
                End If
            Else
                If NumQZ = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1e.bmp", 100, 100, True, False)
                ElseIf NumQZ = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1e5.BMP", 100, 100, True, False)
                ElseIf NumQZ = 9 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1e9.BMP", 100, 100, True, False)
                End If
            End If
        Else
            If Te Then
                If NumQZ = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1b.BMP", 100, 100, True, False)
                ElseIf NumQZ = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1b5.BMP", 100, 100, True, False)
                ElseIf NumQZ = 9 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1b9.BMP", 100, 100, True, False)
                End If
            Else
                If NumQZ = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1d.BMP", 100, 100, True, False)
                ElseIf NumQZ = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1d5.BMP", 100, 100, True, False)
                ElseIf NumQZ = 9 Then
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.1d9.BMP", 100, 100, True, False)
                End If
            End If
        End If
        LiNum = LiNum + 1
        setFont(True, Color.Black, -1, False, 0, 0, False, False) : WriteT2(Change2Num(LiNum) & ". 荷载计算", False)
        ' Manual mode prints the supplied loads directly. The code-derived mode prints each wind
        ' step with the intermediate values computed above.
        If Jsfs = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & NGFFGZ & "kN", True, False)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & lila & "kN", True, False)

            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            If RiKu = 0 Then
                WriteS_U_D("    G&k&=" & Lz & "×" & Lz1 & "×" & Format(Barr, "0.00") & "×" & lsyik & "=" & ld & "kN", True, False)
            Else
                WriteS_U_D("    G&k&=" & Lz & "×" & Lz1 & "×(" & Format(Barr, "0.00") & "×" & lsyik & "+" & RiKu & "×" & AI & ")=" & ld & "kN", True, False)
            End If
            If BarFd <> 0 Then
                WriteS_U_D("    承台受浮力：F&lk&=" & Lz & "×" & Lz1 & "×" & Format(BarFd, "0.00") & "×10=" & Format(rgf, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If

            WriteT3("2. 塔机基础水平荷载", False)
            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(Hgf, "0.00") & "kN", True, False)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(Asgj11, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)

            WriteZW("1) 塔机自重标准值", True, False)
            WriteS_U_D("    F&k1&=" & lila & "kN", True, False)
            WriteZW("2) 基础以及覆土自重标准值", True, False)
            If RiKu = 0 Then

                WriteS_U_D("    G&k&=" & Lz & "×" & Lz1 & "×" & Format(Barr, "0.00") & "×" & lsyik & "=" & ld & "kN", True, False)
            Else

                WriteS_U_D("    G&k&=" & Lz & "×" & Lz1 & "×(" & Format(Barr, "0.00") & "×" & lsyik & "+" & RiKu & "×" & AI & ")=" & ld & "kN", True, False)
            End If
            If BarFd <> 0 Then
                WriteS_U_D("    承台受浮力：F&lk&=" & Lz & "×" & Lz1 & "×" & Format(BarFd, "0.00") & "×10=" & Format(rgf, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteZW("3) 起重荷载标准值", True, False)
            WriteS_U_D("    F&qk&=" & lala & "kN", True, False)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&+F&qk& = " & NGFFGZ & "kN", True, False)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1& = " & lila & "kN", True, False)


            WriteT3("2. 风荷载计算", False)

            WriteZW("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & sv & "×" & Ham & "×" & Bsw & "×0.2=" & Format(FreqHas, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            WriteZW("=" & capa & "×" & Format(FreqHas, "0.00") & "×" & Format(Alpha, "0.00") & "×" & L3 & "=" & Format(qsk, "0.00") & "kN/m", True, False)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(qsk, "0.00") & "×" & Format(bb, "0.00") & "=" & Format(Hgf, "0.00") & "kN", True, False)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(Hgf, "0.00") & "×" & Format(bb, "0.00") & "=" & Format(Asgj8, "0.00") & "kN.m", True, False)


            WriteZW("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(um_n, "0.00") & "kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & Asr & "×" & Ham & "×" & Bsw & "×" & Format(um_n, "0.00") & "=" & Format(FreqHas8, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            WriteZW("=" & capa & "×" & Format(FreqHas8, "0.00") & "×" & Format(Alpha, "0.00") & "×" & Format(L3, "0.00") & "=" & Format(HgF8, "0.00") & "kN/m", True, False)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(HgF8, "0.00") & "×" & Format(bb, "0.00") & "=" & Format(Asgj11, "0.00") & "kN", True, False)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(Asgj11, "0.00") & "×" & Format(bb, "0.00") & "=" & Format(Asgj12, "0.00") & "kN.m", True, False)
        End If
        WriteT3("3. 塔机的倾覆力矩", False)
        ' The printed moment formulas mirror the calculation mode. The code-derived mode shows the
        ' 0.9 combination and the |tower moment| + wind moment sum.
        If Jsfs = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False) : InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & Asb & "+0.9×(" & dtpcw & "+" & Format(Asgj8, "0.00") & ")=" & Format(Asgj9, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False) : InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & Abs(Asb) & "+" & Format(Asgj12, "0.00") & "=" & Format(Asgj10, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False) : InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(Asgj9, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False) : InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(Asgj10, "0.00") & "kN.m", True, False)
        End If
        LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩竖向力计算", False)
        ' The lever arm line appears only when the lattice column adds to h. The pile force
        ' formulas below print BarFz as h.
        If Supporting_Steel_Frame = 1 Then
            WSpace(3, False)
            WriteS_U_D("考虑格构柱时: h = " & Barr & "+" & GJXQJG & "=" & Format(BarFz, "0.00") & "m", True, False)
        End If
        WriteZW("非工作状态下：", True, False) : WSpace(3, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & lila & "+" & Format(ld, "0.00") & ")/" & NumQZ & "=" & Format(Qk8, "0.00") & "kN", True, False)
        WSpace(3, False) : WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & lila & "+" & ld & ")/" & NumQZ & "+Abs(" & Format(Asgj10, "0.00") & "+" & Format(Asgj11, "0.00") & "×" & Format(BarFz, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(Qmax8, "0.00") & "kN", True, False)

        WSpace(3, False) : WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & lila & "+" & ld & "-" & rgf & ")/" & NumQZ & "-Abs(" & Format(Asgj10, "0.00") & "+" & Format(Asgj11, "0.00") & "×" & Format(BarFz, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(Qmin8, "0.00") & "kN", True, False)

        WriteZW("工作状态下：", True, False) : WSpace(3, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & NGFFGZ & "+" & Format(ld, "0.00") & ")/" & NumQZ & "=" & Format(Qk, "0.00") & "kN", True, False)

        WSpace(3, False) : WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & NGFFGZ & "+" & ld & ")/" & NumQZ & "+Abs(" & Format(Asgj9, "0.00") & "+" & Format(Hgf, "0.00") & "×" & Format(BarFz, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(Qmax, "0.00") & "kN", True, False)

        WSpace(3, False) : WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & NGFFGZ & "+" & ld & "-" & rgf & ")/" & NumQZ & "-Abs(" & Format(Asgj9, "0.00") & "+" & Format(Hgf, "0.00") & "×" & Format(BarFz, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(Qmin, "0.00") & "kN", True, False)


        LiNum = LiNum + 1

        ' The hidden-beam report shows leg forces and either the simple-beam equilibrium (4 piles)
        ' or the continuous-beam results (5 or 9 piles).
        If Te Then
            WriteT2(Change2Num(LiNum) & ". 承台暗粱受弯计算", False)
            WriteZW("承台暗粱截面b×h=" & c1 & "mm×" & Barr * 1000 & "mm，混凝土强度等级为" & CHN & "，钢筋采用" & GJ1 & "，混凝土保护层厚度" & Barr_m & "mm", True, False)
            WriteT3("1. 荷载计算", False)

            ' Figure dimensions in mm: L is the pile diagonal, L1 the tower diagonal and L2 the
            ' leg-to-pile distance, all via 1.414.
            WriteS_U_D("暗梁的计算简图如下：（图中 L=" & Format(Lgf * 1.414, "0") & "mm，L&1&=" & (Format(L3 * 1.414, "0.00") * 1000) & "mm," & "L&2&=" & Format((Lgf - L3 * 1000) / 2 * 1.414, "0") & "mm)", True, False)
            WSpace(3, False)
            If NumQZ = 4 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25.BMP", 100, 100, True, False)
            ElseIf NumQZ = 5 Or NumQZ = 9 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25a.BMP", 100, 100, True, False)
            End If
            WriteZW("塔机塔身截面对角线上立杆的荷载设计值：", True, False)
            WSpace(3, False)
            WriteS_U_D("F&max&=1.35F&k&/n+1.35M&k&/L&1&=1.35×" & lila & "/4+1.35×" & Format(Max(CDbl(Abs(Asgj9)), CDbl(Abs(Asgj10))), "0.00") & "/" & Format(L3 * 1.414, "0.00") & "=" & Format(RiKuc8, "0.00") & "kN", True, False)
            WSpace(3, False)
            WriteS_U_D("F&min&=1.35F&k&/n-1.35M&k&/L&1&=1.35×" & lila & "/4-1.35×" & Format(Max(CDbl(Abs(Asgj9)), CDbl(Abs(Asgj10))), "0.00") & "/" & Format(L3 * 1.414, "0.00") & "=" & Format(RiKuc9, "0.00") & "kN", True, False)

            WriteT3("2. 弯矩计算", False)
            If NumQZ = 4 Then


                WriteZW("A、B支座反力为：由力平衡方程", True, False)
                WSpace(3, False)
                WriteS_U_D("R&A&+R&B&=F&max&+F&min&=" & RiKuc8 + RiKuc9 & "kN", True, False)
                WSpace(3, False)
                WriteS_U_D("R&A&×L=F&min&×" & (a_x - L3 * 1.414) / 2 + L3 * 1.414 & "+F&max&×" & (a_x - L3 * 1.414) / 2, True, False)
                WriteS_U_D("解得：R&A&=" & Format(RA, "0.00") & "kN；R&B&=" & Format(RB, "0.00") & "kN", True, False)
                WriteS_U_D("最大弯矩在F&max&对应截面位置，弯矩设计值为：", True, False) : WSpace(3, False)
                WriteS_U_D("M&max&=R&b&×" & Format((a_x - L3 * 1.414) / 2, "0.000") & "=" & Format(Mmax, "0.00") & "kN.m", True, False)
            Else
                WriteS_U_D("按连续梁计算，解得：R&A&=" & Format(RA, "0.00") & "kN；R&B&=" & Format(RB, "0.00") & "kN；" & "R&C&=" & Format(RC, "0.00") & "kN", True, False)
                WriteS_U_D("最大正弯矩：M&max&=" & Format(Mmax, "0.00") & "kN.m；最大负弯矩：M&max&=" & Format(Mneg, "0.00") & "kN.m", True, False)
                WriteS_U_D("最大剪力：V&max&=" & Format(P_cil, "0.00") & "kN", True, False)
            End If
        End If

        ' Without a hidden beam the report lists design reactions for both states. It shows uplift
        ' lines only when the corresponding minimum is negative.
        If Not Te Then
            WriteT2(Change2Num(LiNum) & ". 承台受弯计算", False)

            WriteT3("1. 荷载计算", False)

            WriteZW("不计承台自重及其上土重，第i桩的竖向力反力设计值：", True, False)
            WriteS_U_D("工作状态下：", True, False)
            WriteS_U_D("最大压力 N&i&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)
            WSpace(7, False)
            WriteS_U_D("=1.35×" & NGFFGZ & "/" & NumQZ & "+1.35×(" & Format(Asgj9, "0.00") & "+" & Format(Hgf, "0.00") & "×" & Format(Barr, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(FaiBj, "0.00") & "kN", True, False)
            If Faib < 0 Then
                WriteS_U_D("最大拔力 N&i&=1.35×F&k&/n-1.35×(M&k&+F&vk&×h)/L", True, False)
                WSpace(7, False)
                WriteS_U_D("=1.35×" & NGFFGZ & "/" & NumQZ & "-1.35×(" & Format(Asgj9, "0.00") & "+" & Format(Hgf, "0.00") & "×" & Format(Barr, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(Faib, "0.00") & "kN", True, False)
            End If
            WriteS_U_D("非工作状态下：", True, False)
            WriteS_U_D("最大压力 N&i&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)
            WSpace(7, False)
            WriteS_U_D("=1.35×" & lila & "/" & NumQZ & "+1.35×(" & Format(Asgj10, "0.00") & "+" & Format(Asgj11, "0.00") & "×" & Format(Barr, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(FaiBj1, "0.00") & "kN", True, False)
            If FaiB2 < 0 Then
                WriteS_U_D("最大拔力 N&i&=1.35×F&k&/n-1.35×(M&k&+F&vk&×h)/L", True, False)
                WSpace(7, False)
                WriteS_U_D("=1.35×" & lila & "/" & NumQZ & "-1.35×(" & Format(Asgj10, "0.00") & "+" & Format(Asgj11, "0.00") & "×" & Format(Barr, "0.00") & ")/" & Format(a_x, "0.00") & "=" & Format(FaiB2, "0.00") & "kN", True, False)
            End If

            WriteT3("2. 弯矩的计算", False)

            WriteZW("依据《塔式起重机混凝土基础工程技术规程》第6.4.2条", True, False)
            WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.3a.bmp", 100, 100, True, False)
            WriteS_U_D("其中 M&x&,M&y1&──计算截面处XY方向的弯矩设计值(kN.m)；", True, False)
            WSpace(5, False)
            WriteS_U_D("x&i&,y&i&──单桩相对承台中心轴的XY方向距离(m)；", True, False)
            WSpace(5, False)
            WriteS_U_D("N&i&──不计承台自重及其上土重，第i桩的竖向反力设计值(kN)。", True, False)

            ' States which load state gave the larger pile reaction, and therefore the positive
            ' cap moment.
            If FaiBj > FaiBj1 Then
                WriteZW("由于工作状态下，承台正弯矩最大：", True, False)
            Else
                WriteZW("由于非工作状态下，承台正弯矩最大：", True, False)
            End If
            WSpace(3, False)
            WriteS_U_D("M&x&=M&y&=" & Xst & "×" & Format(Max(FaiBj, FaiBj1), "0.00") & "×" & Format(Lgf / 1000 / 2 - L3 / 2, "0.00") & "=" & Format(Pcmax2, "0.00") & "kN.m", True, False)
            If Min(Faib, FaiB2) < 0 Then
                WriteZW("承台最大负弯矩:", True, False)
                WSpace(3, False)
                WriteS_U_D("M&x&=M&y&=" & Xst & "×(" & Format(Min(Faib, FaiB2), "0.00") & ")×" & Format(Lgf / 1000 / 2 - L3 / 2, "0.00") & "=" & Format(Mneg, "0.00") & "kN.m", True, False)
            End If
        End If

        WriteT3("3. 配筋计算", False)

        WriteZW("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", True, False)
        WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, False, False)
        WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, False, False)
        WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, False, False)
        WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)

        InsertStringEx("式中 ", False) : PowerBmp.InsertLaDing(app.Path & "/", 1, False) : WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False) : PowerBmp.InsertLaDing(app.Path & "/", 1, False) : WriteDownNote("1", False)
        InsertStringEx("取为1.0,当混凝土强度等级为C80时，", False) : PowerBmp.InsertLaDing(app.Path & "/", 1, False) : WriteDownNote("1", False)
        WriteZW("取为0.94,期间按线性内插法确定；", True, False) : WSpace(5, False)
        InsertStringEx(" f", False) : WriteDownNote("c", False) : WriteZW("──混凝土抗压强度设计值；", True, False) : WSpace(5, False)
        InsertStringEx(" h", False) : WriteDownNote("0", False) : WriteZW("──承台的计算高度；", True, False)
        ' Recomputes h0 with the same inputs as before, so the printed value matches the one used
        ' in flexure.
        ab = Barr * 1000 - Barr_m
        WSpace(5, False) : InsertStringEx(" f", False) : WriteDownNote("y", False) : InsertStringEx("──钢筋受拉强度设计值，f", False) : WriteDownNote("y", False) : InsertStringEx("=" & Asgj_s & "N/mm", False) : WriteUpNote("2", False) : WriteZW("。", True, False)
        If Te Then
            WriteZW("承台暗粱配筋计算: ", True, False)
        Else
            WriteZW("底部配筋计算: ", True, False)
        End If
        WSpace(3, False) : PowerBmp.InsertLaDing(app.Path & "/", 1, False) : WriteDownNote("s", False) : InsertStringEx("=" & Format(Mmax, "0.00") & "×10", False) : WriteUpNote("6", False) : InsertStringEx("/(" & Format(capf, "0.000"), False) : InsertStringEx("×" & Format(ca, "0.000"), False) : InsertStringEx("×" & Format(c1, "0.000"), False) : InsertStringEx("×" & ab, False) : WriteUpNote("2", False) : WriteZW(")=" & Format(Asr1, "0.000000"), True, False)
        WSpace(3, False) : InsertStringEx("ξ=1-(1-2×" & Format(Asr1, "0.000000") & ")", False) : WriteUpNote("0.5", False) : WriteZW("=" & Format(zs1, "0.000000"), True, False)

        WSpace(3, False) : PowerBmp.InsertLaDing(app.Path & "/", 3, False) : WriteDownNote("s", False) : InsertStringEx("=1-" & Format(zs1, "0.000000"), False) : WriteZW("/2=" & Format(gamds1, "0.000000"), True, False)
        WSpace(3, False) : WriteS_U_D(" A&s&=" & Format(Mmax, "0.00") & "×10#6#", False, False) : InsertStringEx("/(" & Format(gamds1, "0.000000"), False) : InsertStringEx("×" & Format(ab, "0.0"), False) : InsertStringEx("×" & Format(Asgj_s, "0.0"), False) : WriteS_U_D(")=" & Format(As1, "#0.0") & "mm#2#", True, False)
        ' The provided steel compared with As1 is the hidden-beam bars in the beam case, or the
        ' bottom layer across the cap width otherwise. RebarDia is passed on to the layout
        ' suggestion.
        If Te Then
            WriteS_U_D("暗梁实际选用钢筋为：钢筋直径" & Format(ZCGRebar, "0.0") & "mm，钢筋根数为" & Format(ZCGRebarNum, "0") & "根,", True, False)
            WriteS_U_D("暗梁选择钢筋配筋面积为A&s0& = 3.14×" & Format(ZCGRebar, "0") & "#2#/4 × " & Format(ZCGRebarNum, "0") & "=" & Format(AsRg, "0") & "mm#2#", True, False)
            As_m = AsRg
            RebarDia = CInt(ZCGRebar)
        Else
            WriteS_U_D("承台底部实际选用钢筋为：钢筋直径" & Format(DYGRebar, "0.0") & "mm，钢筋间距为" & Format(DJGF, "0") & "mm,", True, False)
            WriteS_U_D("承台底部选择钢筋配筋面积为A&s0& = 3.14×" & Format(DYGRebar, "0") & "#2#/4 × Int(" & Format(Lz * 1000, "0") & "/" & Format(DJGF, "0") & ")=" & Format(AsDi, "0") & "mm#2#", True, False)
            As_m = AsDi
            RebarDia = CInt(DYGRebar)
        End If

        ' As1 must be strictly less than the provided area to pass. Otherwise the failure is
        ' printed in its alternate style and gblnOpt is cleared for the caller.
        If As1 < As_m Then
            WriteW("选择钢筋配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
        Else
            WriteW("选择钢筋配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配钢筋!", False, True, True)
            gblnOpt = False
        End If


        '推荐承台底部配筋方案---------------------------
        Dim fAx As Double, nDist As Integer
        ' The required area is passed per mm of cap width. On success, nDist returns the spacing
        ' and fAx an area per mm. This suggestion is only offered without a dark beam.
        If Not Te And y_GetSteel_FangAn(As1 / (Lz * 1000), RebarDia, nDist, fAx) Then
            WriteS_U_D("", True, False)
            WriteS_U_D("推荐参考配筋方案为：钢筋直径为" & Format(RebarDia, "0") & "mm，钢筋间距为" & Format(nDist, "0") & "mm，配筋面积为" & Format(fAx * Lz * 1000, "0") & "mm#2#", True, False)
            WriteS_U_D("", True, False)
        Else
            If Not Te Then
                WriteS_U_D("钢筋直径选择过小，无法给出参考配筋方案，请调整钢筋直径！", True, False)
            End If
        End If


        ' Top-steel check, reached only when a negative moment was found. The computed top area is
        ' compared with AsRt, built from the top bar diameter and Int(cap width / entered value).
        If Mneg < 0 Then
            WriteZW("顶部配筋计算: ", True, False)
            WSpace(3, False) : PowerBmp.InsertLaDing(app.Path & "/", 1, False) : WriteDownNote("s", False) : InsertStringEx("=" & Format(-1 * Mneg, "0.00") & "×10", False) : WriteUpNote("6", False) : InsertStringEx("/(" & Format(capf, "0.000"), False) : InsertStringEx("×" & Format(ca, "0.000"), False) : InsertStringEx("×" & Format(c1, "0.000"), False) : InsertStringEx("×" & ab, False) : WriteUpNote("2", False) : WriteZW(")=" & Format(Asr2, "0.000000"), True, False)
            WSpace(3, False) : PowerBmp.InsertLaDing(app.Path & "/", 18, False) : InsertStringEx("=1-(1-2×" & Format(Asr2, "0.000000") & ")", False) : WriteUpNote("0.5", False) : WriteZW("=" & Format(zs2, "0.000000"), True, False)
            WSpace(3, False) : PowerBmp.InsertLaDing(app.Path & "/", 3, False) : WriteDownNote("s", False) : InsertStringEx("=1-" & Format(zs2, "0.000000"), False) : WriteZW("/2=" & Format(gamds2, "0.000000"), True, False)
            WSpace(3, False) : WriteS_U_D(" A&s&=" & Format(-1 * Mneg, "0.00") & "×10#6#", False, False) : InsertStringEx("/(" & Format(gamds2, "0.000000"), False) : InsertStringEx("×" & Format(ab, "0.0"), False) : InsertStringEx("×" & Format(Asgj_s, "0.0"), False) : WriteS_U_D(")=" & Format(As2, "#0.0") & "mm#2#", True, False)
            WriteS_U_D("承台顶部实际选用钢筋为：钢筋直径" & Format(DYDFGRebar, "0") & "mm，钢筋间距为" & Format(DYDFGRebarNum, "0") & "mm,", True, False)
            WriteS_U_D("承台顶部实际配筋面积为A&s0& = 3.14×" & Format(DYDFGRebar, "0") & "#2#/4 × Int(" & Format(Lz * 1000, "0") & "/" & Format(DYDFGRebarNum, "0") & ")=" & Format(AsRt, "0") & "mm#2#", True, False)
            If As2 < AsRt Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配钢筋!", False, True, True)
                gblnOpt = False
            End If
        End If
        '承台剪切计算----------------------
        LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 承台剪切计算", False)

        ' The printed shear uses the same λ, ft, b, h0 and stirrup spacing as the Asv calculation.
        WriteS_U_D("最大剪力设计值：    V&max&=" & Format(P_cil, "0.00") & "kN", True, False)
        WriteZW("依据《混凝土结构设计规范》(GB50010-2010)的第6.3.4条。", True, False)
        WriteZW("我们考虑承台配置箍筋的情况，斜截面受剪承载力满足下面公式：", True, False) : WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.5a.bmp", 100, 100, True, False)
        InsertStringEx("式中  ", False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : InsertStringEx("──计算截面的剪跨比,", False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteZW("=" & Format(eth, "0.000"), True, False)
        WSpace(5, False) : WriteS_U_D("f&t&──混凝土轴心抗拉强度设计值，f&t&=" & Format(Capd, "0.000") & "N/mm#2#；", True, False) : WSpace(5, False)
        WriteZW("b──承台的计算宽度，b=" & c1 & "mm；", True, False) : WSpace(5, False)
        WriteS_U_D("h&0&──承台计算截面处的计算高度，h&0&=" & ab & "mm；", True, False) : WSpace(5, False)
        WriteS_U_D("f&y&──钢筋受拉强度设计值，f&y&=" & Format(Asgj_s, "0") & "N/mm#2#；", True, False) : WSpace(5, False)
        WriteZW("S──箍筋的间距，S=" & cv & "mm。", True, False)
        If Asv > 0 Then
            ' The stirrup result is written straight into frmTestMyControl.MyRechTxt1, so this
            ' formula goes to that control rather than through the InsertStringEx helpers.
            With frmTestMyControl.MyRechTxt1
                .InsertLineString("经过计算得:", False)
                .InsertString("Asv", False)
                .InsertString("=(" & Format(P_cil, "0.000") & "×1000-" & Format(1.75 / (eth + 1), "#0.000"), False)
                .InsertString("×" & Capd & "×" & c1 & "×" & ab, False) : .InsertString(")×" & cv & "/(" & Asgj_s & "×" & ab, False)
                .InsertString(")=" & Format(Asv, "0.000") & "mm", False)
            End With
            WriteUpNote("2", False) : WriteZW("", True, False)
        Else
            WriteW("经过计算承台已满足抗剪要求，只需构造配箍筋!", True, True, False)
        End If

        '承台受冲切验算---------------------------------
        LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 承台受冲切验算", False)
        ' Same condition as the punching calculation, so Fl, λ and β are only printed when they
        ' were computed.
        If ab < L1 Or ab < L2 Then
            WriteZW("   依据塔机规范，塔机立柱对承台的冲切可不验算，本案只计算角桩对承台的冲切！", True, False)
            WriteZW("   承台受角桩冲切的承载力可按下式计算：", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.03.bmp", 100, 100, True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.04.bmp", 100, 100, True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.05.bmp", 100, 100, True, False)
            WriteS_U_D("式中 N&l&──荷载效应基本组合时，不计承台以及其上土重的角桩桩顶的竖向力设计值；", True, False)
            WSpace(5, False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteDownNote("1x", False) : InsertStringEx("，", False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteDownNote("1y", False) : InsertStringEx("──角桩冲切系数；", False)
            WSpace(5, False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteDownNote("1x", False) : InsertStringEx("=", False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteS_U_D("&1y&=0.56/(" & Format(lam1, "0.000") & "+0.2)=" & Format(beta1x, "0.000"), True, False)
            WSpace(5, False) : WriteS_U_D("c&1&，c&2&──角桩内边缘至承台外边缘的水平距离；c&1&=c&2&=" & B1X & "mm", True, False)
            WSpace(5, False) : WriteS_U_D("a&1x&，a&1y&──承台底角桩内边缘45度冲切线与承台顶面相交线至桩内边缘的水平距离；a&1x&=a&1y&=" & a1x & "mm", True, False)
            WSpace(5, False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteDownNote("hp", False) : InsertStringEx("──承台受冲切承载力截面高度影响系数；", False) : PowerBmp.InsertLaDing(app.Path & "/", 2, False) : WriteDownNote("hp", False) : WriteZW("=" & Format(b2, "0.000"), True, False)
            WSpace(5, False) : WriteS_U_D("f&t&──承台混凝土抗拉强度设计值；f&t&=" & Capd & "N/mm#2#", True, False)
            WSpace(5, False) : WriteS_U_D("h&0&──承台外边缘的有效高度；h&0&=" & ab & "mm", True, False)
            WSpace(5, False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteDownNote("1x", False) : InsertStringEx("，", False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteDownNote("1y", False) : InsertStringEx("──角桩冲跨比，其值应满足0.25～1.0，取", False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteDownNote("1x", False) : InsertStringEx("=", False) : PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteDownNote("1y", False) : WriteS_U_D("=a&1x&/h&0&=" & Format(lam1, "0.000"), True, False)
            WriteS_U_D("工作状态下：", True, False)
            WriteS_U_D("N&l&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)
            WSpace(7, False)
            WriteS_U_D("  =1.35×" & NGFFGZ & "/" & NumQZ & "+1.35×(" & Format(Asgj9, "0.00") & "+" & Format(Hgf, "0.00") & "×" & Barr & ")/" & a_x & "=" & Format(FaiBj, "0.00") & "kN", True, False)
            WriteS_U_D("非工作状态下：", True, False)
            WriteS_U_D("N&l&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)
            WSpace(7, False)
            WriteS_U_D("=1.35×" & lila & "/" & NumQZ & "+1.35×(" & Format(Asgj10, "0.00") & "+" & Format(Asgj11, "0.00") & "×" & Barr & ")/" & a_x & "=" & Format(FaiBj1, "0.00") & "kN", True, False)

            WriteS_U_D("等式右边 [" & Format(beta1x, "0.000") & "×(" & B1Y & "+" & a2y / 2 & ")+" & Format(beta1y, "0.000") & "×(" & B1X & "+" & a1x / 2 & ")]×" & Format(b2, "0.000") & "×" & Capd & "×" & ab & "/1000=" & Format(Fl, "0.00") & "kN", True, False)
            ' The larger corner-pile design force of the two states must not exceed Fl. A failure
            ' clears gblnOpt.
            If Max(FaiBj, FaiBj1) <= Fl Then
                WriteW("比较等式两边，所以", True, False, False)
                WriteW("满足要求!", True, True, False)
            Else
                WriteW("比较等式两边，所以", False, False, False)
                WriteW("承台受冲切验算不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            WriteZW("   角桩轴线位于塔机塔身柱的冲切破坏锥体以内，且承台高度符合构造要求，故可不进行承台角桩冲切承载力验算", True, False)
        End If


        WriteZW("", False, False)

        LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩身承载力验算", False)

        WriteZW("桩身承载力计算依据《建筑桩基技术规范》(JGJ94-2008)的第5.8.2条", True, False)
        InsertStringEx("根据第二步的计算方案可以得到桩的轴向压力设计值，", False)
        ' The pile design axial force is 1.35 × the largest characteristic force Ss.
        WriteZW("取其中最大值N=1.35×" & Format(Ss, "0.00") & "=" & Format(1.35 * Ss, "0.00") & "kN", True, False)
        WriteZW("桩顶轴向压力设计值应满足下面的公式：", True, False)
        WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.6a.bmp", 100, 100, True, False)

        InsertStringEx("其中 ", False) : PowerBmp.InsertLaDing(app.Path & "/", 20, False) : WriteS_U_D("&c&──基桩成桩工艺系数，取" & Format(Alpm, "0.00"), True, False)
        WSpace(5, False) : WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & Capp & "N/mm#2#；", True, False)
        WSpace(5, False) : WriteS_U_D("A&ps&──桩身截面面积，A&ps&=" & Format(A_ZJ, "0") & "mm#2#。", True, False)

        ' When the concrete area suffices, only minimum steel, plus tension steel if some pile is
        ' pulled, is required. Otherwise the reinforced-pile section below runs and this check is
        ' marked failed.
        If gamds <= A_ZJ Then
            If Sx >= 0 Then
                WriteW("经过计算得到桩顶轴向压力设计值满足要求", True, False, False)
            End If
            If Sx < 0 Then

                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True, False)
                WSpace(3, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)
                WriteS_U_D("其中 f&y&──桩钢筋受拉强度设计值，f&y&=" & Format(Asgj, "0") & "N/mm#2#；", True, False)
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=1.35×" & Format(-Sx, "0.00") & " = " & (-Format(1.35 * Sx, "0.00")) & "kN", True, False)
                WriteS_U_D("经过计算得所需受拉钢筋截面面积 A&s&=N/f&y&=" & Format(AsGF2 * 1000, "#0.000") & "mm#2#。", True, False)
                WriteS_U_D("由于桩的最小配筋率为" & Format(Asgjg * 100, "0.00") & "%，计算得最小配筋面积为" & Format(RiKucG, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(RiKucG, AsGF2 * 1000), "0") & "mm#2#", True, False)
                ' Required longitudinal steel is the larger of minimum steel and tension steel in
                ' mm². It must not exceed the provided AsZ.
                As_m = Max(RiKucG, (AsGF2 * 1000))
            Else
                WriteS_U_D("由于桩的最小配筋率为" & Format(Asgjg * 100, "0.00") & "%，计算得最小配筋面积为" & Format(RiKucG, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(RiKucG, "0") & "mm#2#", True, False)
                As_m = RiKucG
            End If
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(FYGRebar, "0") & "mm，钢筋根数为" & Format(NuGRebar, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(FYGRebar, "0") & "#2#/4 × " & Format(NuGRebar, "0") & "=" & Format(AsZ, "0") & "mm#2#", True, False)
            If As_m <= AsZ Then
                WriteW("实际配筋面积不小于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            ' When a bar selection string is set, its fields 7 and 8 (semicolon-separated) give
            ' the bar description and its area, with the bar grade symbol substituted.
            If gSelectstrGJ <> "" Then
                GJ1 = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), RebarDia_GJ)
                WriteS_U_D("桩纵向钢筋选择" & GJ1 & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If
        Else
            WriteW("经过计算得到桩顶轴向压力设计值不满足要求,需桩配筋计算!", False, True, False)
            gblnOpt = False
        End If

        '桩配筋计算************************************************************************
        If gamds > A_ZJ Then
            LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩配筋计算", False)
            WriteZW("依据《建筑桩基技术规范》(JGJ94-2008)第5.8.2条受压桩桩正截面受压承载力计算。", True, False)
            WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9a.bmp", 100, 100, True, False)
            WriteS_U_D("其中 N──桩轴向压力设计值，N=1.35×Q&kmax&=" & Format(1.35 * Ss, "0.00") & "kN；", True, False)
            WSpace(7, False) : WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & Capp & "N/mm#2#；", True, False)
            WSpace(7, False) : WriteS_U_D("A&ps&──桩的截面面积，A&ps&=" & Format(A_ZJ, "0.00") & "mm#2#；", True, False)
            WSpace(7, False) : WriteS_U_D("f'&y&──钢筋强度抗压强度设计值，f'&y&=" & Asgj & "N/mm#2#；", True, False)
            WSpace(7, False) : WriteS_U_D("A'&s&──全部纵向钢筋截面面积。", True, False)
            ' Wording only: with no negative working-state force the compression steel is called
            ' the full longitudinal steel.
            If Qmin >= 0 Then

                WriteS_U_D("经过计算得到全部纵向钢筋截面面积 A'&s&", False, False)
            Else
                WriteS_U_D("经过计算得到纵向受压钢筋截面面积 A'&s&", False, False)

            End If
            WriteS_U_D("=" & Format(AsGF, "#0.000") & "mm#2#。", True, False)
            If Sx < 0 Then
                '桩身受拉计算
                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & (-Format(1.35 * Sx, "0.00")) & "kN", True, False)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(AsGF2 * 1000, "0.0") & "mm#2#", True, False)
            End If
            WriteS_U_D("由于桩的最小配筋率为" & Format(Asgjg * 100, "0.00") & "%，计算得最小配筋面积为" & Format(RiKucG, "0") & "mm#2#", True, False)
            WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(Max(RiKucG, AsGF), AsGF2 * 1000), "0") & "mm#2#", True, False)
            As_m = Max(Max(RiKucG, AsGF), (AsGF2 * 1000))
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(FYGRebar, "0") & "mm，钢筋根数为" & Format(NuGRebar, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(FYGRebar, "0") & "#2#/4 × " & Format(NuGRebar, "0") & "=" & Format(AsZ, "0") & "mm#2#", True, False)
            If As_m <= AsZ Then
                WriteW("实际配筋面积不小于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配筋!", False, True, True)
                gblnOpt = False
            End If
            If gSelectstrGJ <> "" Then
                GJ1 = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), RebarDia_GJ)
                WriteS_U_D("桩纵向钢筋选择" & GJ1 & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If
        End If


        '桩竖向承载力验算
        LiNum = LiNum + 1
        ' Bearing check. Qk uses the larger axial force of the two states, and Qkmax is Ss.
        WriteT2(Change2Num(LiNum) & ". 桩竖向承载力验算", False)
        WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.3和6.3.4条", True, False)
        WriteS_U_D("轴心竖向力作用下，Q&k&=" & Format(Max(Qk, Qk8), "0.00") & "kN；偏心竖向力作用下，Q&kmax&=" & Format(Ss, "0.00") & "kN", True, False)
        WriteZW("桩基竖向承载力必须满足以下两式：", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10e.bmp", 100, 100, True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10f.bmp", 100, 100, True, False)

        WriteZW("单桩竖向承载力特征值按下式计算：", True, False) : WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10d.bmp", 100, 100, True, False)
        WriteS_U_D("其中 R&a&──单桩竖向承载力特征值；", True, False) : WSpace(5, False)
        WriteS_U_D("q&sik&──第i层岩石的桩侧阻力特征值；按下表取值；", True, False) : WSpace(5, False)
        WriteS_U_D("q&pa&──桩端端阻力特征值，按下表取值；", True, False) : WSpace(5, False)
        WriteZW("u──桩身的周长，u=" & Format(ld1, "0.00") & "m；", True, False) : WSpace(5, False)
        WriteS_U_D("A&p&──桩端面积,取A&p&=" & Format(aZJ, "0.00") & "m#2#；", True, False) : WSpace(5, False)
        WriteS_U_D("l&i&──第i层土层的厚度,取值如下表；", True, False)

        WriteZW("厚度及侧阻力标准值表如下:", True, False)
        WriteTuTable()
        ' The tip-layer sentence relies on cj from the layer search; with cj = 0 it reports layer
        ' 0.
        WriteZW("由于桩的入土深度为" & jcss & "m,所以桩端是在第" & cj & "层土层。", True, False)
        WriteZW("最大压力验算:", True, False)

        ' Re-reads thickness, side resistance and names from the same keys so the printed Ra
        ' expression uses the same per-layer values as the calculation.
        StrTu = Data.getdata(Data.FindValue("桩式基础第i层土的厚度", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuHou(i) = Val(GetSubStr(StrTu, i, ","))
        Next

        StrTu = Data.getdata(Data.FindValue("桩式基础极限侧阻力", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuCi(i) = Val(GetSubStr(StrTu, i, ","))
        Next

        StrTu = Data.getdata(Data.FindValue("桩式基础土名称", ""))
        NumTu = getNumStr(StrTu, ",")
        For i = 1 To NumTu
            TuMC(i) = GetSubStr(StrTu, i, ",")
        Next
        WSpace(3, False)
        ' Prints Ra as u × (Σ li·qsik for full layers + partial length × tip-layer value) +
        ' qpa·Ap, which mirrors the terms summed into R.
        WriteS_U_D("R&a&=" & Format(ld1, "0.00") & "×(", False, False)
        For i = 1 To cj
            If i <> cj Then
                InsertStringEx("" & TuHou(i) & "×" & (TuCi(i) * Us) & "+", False)
            End If
        Next
        InsertStringEx("" & lssn2 & "×" & TuCi(cj) * Us, False)
        InsertStringEx(")", False) : InsertStringEx("+" & Format(TuHouS(cj), "0.00") * Us & "×" & Format(aZJ, "0.00"), False)

        WriteZW("=" & Format(R, "0.00") & "kN", True, False)
        ' Two bearing conditions: Ra ≥ Qk for axial load and 1.2·Ra ≥ Qkmax for eccentric load.
        ' Either failure clears gblnOpt.
        If R >= Max(Qk, Qk8) Then
            WriteW("由于: R&a &= " & Format(R, "0.00") & " > Q&k& = " & Format(Max(Qk, Qk8), "0.00") & ",最大压力验算满足要求!", True, True, False)
        Else
            WriteW("由于: R&a &= " & Format(R, "0.00") & " < Q&k& = " & Format(Max(Qk, Qk8), "0.00") & ",最大压力验算不满足要求!", False, True, True)
            gblnOpt = False
        End If

        If 1.2 * R >= Ss Then
            WriteW("由于: 1.2R&a& = " & Format(1.2 * R, "0.00") & " > Q&kmax& = " & Format(Ss, "0.00") & ",最大压力验算满足要求!", True, True, False)
        Else
            WriteW("由于: 1.2R&a& = " & Format(1.2 * R, "0.00") & " < Q&kmax& = " & Format(Ss, "0.00") & ",最大压力验算不满足要求!", False, True, True)
            gblnOpt = False
        End If

        ' Uplift is checked only when the governing minimum force is negative. Otherwise the
        ' report states that all piles are in compression.
        If Sx < 0 Then
            '抗拔承载力验算************************************************************************
            LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True, False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(Sx, "0.00") & "kN", True, False)
            WriteZW("桩基竖向承载力抗拔必须满足以下两式：", True, False)
            WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10g.bmp", 100, 100, True, False)
            WSpace(3, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10h.bmp", 100, 100, True, False)

            InsertStringEx("式中 G", False) : WriteDownNote("p", False) : WriteZW("──桩身的重力标准值，水下部分按浮重度计；", True, False) : WSpace(5, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False) : WriteDownNote("i", False) : WriteZW("──抗拔系数；", True, False)
            WriteS_U_D("R&a&=" & Format(ld1, "0.00") & "×(", False, False)
            Pc7 = 0
            ' The uplift factor λ starts from slenderness l/d (<20 gives 0.5, else 0.7). For
            ' example, 10/0.6 ≈ 16.7 gives 0.5. It is then overridden by the layer name, so clay
            ' and silt give 0.7/0.75 and the two sand group types give 0.5/0.6 or 0.5/0.7. A blank
            ' name is treated as clay.
            For i = 1 To cj
                If jcss / lssn < 20 Then
                    Lamda = 0.5
                Else
                    Lamda = 0.7
                End If
                ldhgfh = TuMC(i)
                If ldhgfh = "粘性土" Or ldhgfh = "" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.7
                    Else
                        Lamda = 0.75
                    End If
                ElseIf ldhgfh = "粉土或砂土" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.7
                    Else
                        Lamda = 0.75
                    End If
                ElseIf ldhgfh = "非饱和粘性土" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.7
                    Else
                        Lamda = 0.75
                    End If
                ElseIf ldhgfh = "松散粉土" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.7
                    Else
                        Lamda = 0.75
                    End If
                ElseIf ldhgfh = "砂类土中挤土群桩" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.5
                    Else
                        Lamda = 0.6
                    End If
                ElseIf ldhgfh = "密实粉土" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.7
                    Else
                        Lamda = 0.75
                    End If
                ElseIf ldhgfh = "砂类土中的群桩" Then
                    If jcss / lssn < 20 Then
                        Lamda = 0.5
                    Else
                        Lamda = 0.7
                    End If
                End If
                If i <> cj Then
                    InsertStringEx(Format(Lamda, "0.000") & "×" & TuHou(i) & "×" & (TuCi(i) * Us) & "+", False)
                    Pc7 = Pc7 + TuHou(i) * TuCi(i) * Us * Lamda
                End If
            Next
            ' The tip layer's term uses λ from the last loop pass, which is the tip layer itself.
            ' Pc7 = u × Σ λ·li·qsik·factor.
            InsertStringEx(Format(Lamda, "0.000") & "×" & lssn2 & "×" & TuCi(cj) * Us, False)
            Pc7 = Pc7 + lssn2 * TuCi(cj) * Us * Lamda
            Pc7 = Pc7 * ld1
            WriteZW(")=" & Format(Pc7, "#0.000") & "kN", True, False)
            '桩身自重，水下部分按浮重度计
            WSpace(3, False)
            ' Submerged pile length = embedment + cap thickness - (cap top - water level), limited
            ' to the pile length and not below 0. For example, 10 + 1.4 - 3 = 8.4 m.
            lsa = Min(Barr + jcss - (Barrd - Barrz), jcss)
            If lsa < 0 Then lsa = 0
            ' Pile self-weight uses 25 kN/m³ over the full length minus 10 kN/m³ over the
            ' submerged part. For example, 0.283×(250 - 84) ≈ 47 kN.
            GFZ = A_ZJ / 1000000 * jcss * 25 - A_ZJ / 1000000 * lsa * 10
            InsertStringEx("G", False) : WriteDownNote("p", False)
            If lsa <> 0 Then
                WriteZW("=" & Format(A_ZJ / 1000000, "0.000") & "×(" & jcss & "×25-" & lsa & "×10)=" & Format(GFZ, "0.000") & "kN", True, False)
            Else
                WriteZW("=" & Format(A_ZJ / 1000000, "0.00") & "×" & jcss & "×25=" & Format(GFZ, "0.000") & "kN", True, False)
            End If
            ' Uplift passes when side uplift resistance plus pile weight is at least |Qkmin|.
            If GFZ + Pc7 >= Abs(Sx) Then
                WriteW("由于:  " & Format(Pc7, "0.00") & "+" & Format(GFZ, "0.00") & " >= " & Format(Abs(Sx), "0.00") & "，抗拔承载力满足要求!", True, True, False)
            Else
                WriteW("由于:  " & Format(Pc7, "0.00") & "+" & Format(GFZ, "0.00") & " < " & Format(Abs(Sx), "0.00") & "，抗拔承载力不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            '抗拔承载力验算************************************************************************
            LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True, False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(Sx, "0.00") & "kN ", True, False)
            WriteS_U_D("由于Q&kmin& > 0，所以所有桩都为受压作用，无需验收桩的抗拔承载力。", True, False)
        End If

        If Supporting_Steel_Frame = 1 Then
            '格构柱计算
            LiNum = LiNum + 1 : WriteT2(Change2Num(LiNum) & ". 桩式基础格构柱计算", False)
            WriteZW("依据《钢结构设计标准》(GB50017-2017)。", True, False)
            ' The lattice-column section receives the design pile force 1.35·Ss and the cap
            ' thickness.
            WriteSection_GG(Ss * 1.35, Barr)
        End If

    End Sub

End Class
