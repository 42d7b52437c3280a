' Builds a structural calculation report for a gantry frame and writes it to Word. Input values
' are read through Data, and steel properties come from yTable or from an "a×b" pipe size string.
' Per guy-rope-level results (rope tension, axial force, lacing forces and four checked stresses)
' are stored as comma-separated strings, where entry k is the k-th pass of a loop running
' FPosition from LanFengNum down to 1. The report loops later read those strings back with the
' same index k = LanFengNum - FPosition + 1, so every calculation loop must finish before the
' report is written. System.Math is imported so PI, Sqrt, Max, Min, Sin, Cos and Atan can be used
' unqualified.
Imports System.Math

Partial Public Class clsCalcuOutPutOffice

    ''' <summary>
    ''' 龙门架
    ''' </summary>
    Private Sub WriteLongMenNew()
        ' Starts at 0 and is incremented just before each top-level heading, so the four sections
        ' are numbered 1 to 4 in output order through Change2Num.
        Dim titlenumber As Integer
        Dim dResult As Double
        Dim a As Double, b As Double, A0 As Double, A1 As Double, AllA As Double, ZtA As Double
        ' lszz, LJZP, Qd, e, j and d are multiplied by 1000 when read, and the report divides them
        ' back and labels them kN or m, so forces are held in N and lengths in mm from here on.
        Dim lszz As Double, LJZP As Double, Qd As Double, e As Double, j As Double, d As Double
        Dim Lq As Double, Bd As Double, L4 As Double, Qw As Double
        Dim hj As Double, qhhfjjz As Double, FJ1 As Double
        Dim LanFengNum As Integer, iJGCM As Integer, XTXZDF As Integer, ShijiFlKlx As Integer
        Dim LLXSMSZ As Integer, XTXZDF2 As Integer
        Dim r11 As Double, r13 As Double, r14 As Double, r16 As Double, MaxDistance As Double
        Dim rZ1 As Double, rZ2 As Double
        Dim xgPosition As Double, JGetPosition As Double, anglePosition As Double, lxPosition As Double
        Dim zxPosition As Double, fyPosition As Double
        Dim RFlKlx As Double, fyy As Double, Xitafs As Double, L3 As Double, G As Double, L4x As Double
        Dim VPosition As Double, NwPosition As Double
        Dim FPosition As Integer, [iN] As Integer
        Dim dTemp As Double, qY As Double, r1 As Double
        Dim ItPosition As Double, gamma0Position As Double, sigmaZX As Double, NEPosition As Double
        Dim Fg As Double, FgAllow As Double
        Dim Wd As clsWordApp

        '有关常量
        Dim strLFSZGD As String, LGXYZ As String, StrB As String, StrC As String, StrD As String
        Dim StrE As String, StrG As String, StrTs As String, strliGGSH As String
        Dim StrJGF1 As String, StrJ As String, StrN As String, StrJGF2 As String
        ' StrF is declared already empty, while the other accumulators are emptied below, because
        ' every append tests for "" to decide whether a comma separator is needed.
        Dim StrF As String = ""

        ' Each list must start empty so that its first append writes a bare value and entry k
        ' lines up with the k-th loop pass; a leftover value would shift every index read later by
        ' GetSubStr.
        StrJGF1 = ""
        StrD = ""
        strLFSZGD = ""
        StrC = ""
        StrB = ""
        StrE = ""
        StrJGF2 = ""
        StrJ = ""
        StrTs = ""
        StrN = ""
        StrB = ""
        StrD = ""
        StrC = ""
        StrE = ""
        StrJGF1 = ""
        StrJ = ""

        lszz = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架自重", ""))) * 1000
        LJZP = c2dbl(Data.getdata(Data.FindValue("龙门架最大起重荷载", ""))) * 1000
        Qd = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮自重", ""))) * 1000
        e = c2dbl(Data.getdata(Data.FindValue("龙门架架设高度", ""))) * 1000
        j = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架步距", ""))) * 1000
        d = c2dbl(Data.getdata(Data.FindValue("龙门架三角形边长", ""))) * 1000
        Lq = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸长", "")))
        Bd = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸宽", "")))
        L4 = c2dbl(Data.getdata(Data.FindValue("龙门架滑轮组引出绳拉力系数", "")))
        Qw = c2dbl(Data.getdata(Data.FindValue("龙门架风荷载", "")))

        ' hj is an angle in degrees, and it is converted with PI / 180 wherever Cos or Sin uses
        ' it.
        hj = c2dbl(Data.getdata(Data.FindValue("龙门架揽风绳与井架夹角", "")))
        qhhfjjz = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        ' LanFengNum is the number of rope levels and the start of every per-level loop; a value
        ' of 0 or less skips every loop, leaving all lists empty and printing no per-level rows.
        LanFengNum = Int(Val(Data.getdata(Data.FindValue("龙门架缆风绳道数", ""))))
        FJ1 = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳试用安全系数", "")))
        ' strLFSZGD stays a comma-separated list of heights in metres, read by 1-based position;
        ' it is scaled by 1000 only where a value enters a formula.
        strLFSZGD = Data.getdata(Data.FindValue("龙门架缆风绳的高度", ""))

        iJGCM = Val(Data.getdata(Data.FindValue("龙门架立杆截面特征", "")))
        LGXYZ = Data.getdata(Data.FindValue("龙门架立杆工字钢型号", ""))

        XTXZDF = Val(Data.getdata(Data.FindValue("龙门架缀条方案", "")))
        ShijiFlKlx = Val(Data.getdata(Data.FindValue("龙门架缀条截面特征", "")))
        strliGGSH = Data.getdata(Data.FindValue("龙门架缀条工字钢型号", ""))

        ' The stored index is shifted by one before it is passed to GetSteelφ as the steel
        ' selector.
        LLXSMSZ = Int(Val(Data.getdata(Data.FindValue("龙门架钢材", "")))) + 1

        ' A value of 0 selects a four-limb section, and any other value selects a three-limb one,
        ' as the 4 and 3 multipliers below show.
        XTXZDF2 = Int(Val(Data.getdata(Data.FindValue("格构柱截面形式", ""))))

        ' For a rolled section (any choice except 3), area, radii of gyration, second moments and
        ' the centroid distance MaxDistance all come from yTable, keyed by the section name.
        If iJGCM <> 3 Then
            A0 = yTable.GetModelSteelA(LGXYZ)
            r16 = yTable.GetModelSteelHuiZhuan(LGXYZ)
            r11 = yTable.GetModelSteelHuiZhuanY(LGXYZ)
            r13 = yTable.GetModelSteelGuanXinJu(LGXYZ)
            r14 = yTable.GetModelSteelGuanXinJuY(LGXYZ)
            MaxDistance = yTable.GetModelSteelZhongXin(LGXYZ)
        Else
            ' For choice 3 the name is parsed as "a×b", with outer diameter a and wall thickness b
            ' of a tube. For example, 48×3.5 gives an inner diameter of 41, A0 = π(48² − 41²)/4 ≈
            ' 489.3 mm² and r = √(48² + 41²)/4 ≈ 15.78 mm.
            a = c2dbl(GetSubStr(LGXYZ, 1, "×"))
            b = c2dbl(GetSubStr(LGXYZ, 2, "×"))
            A0 = PI * a ^ 2 / 4 - PI * (a - 2 * b) ^ 2 / 4
            r14 = (a ^ 4 - (a - 2 * b) ^ 4) * PI / 64
            r13 = r14
            r16 = Sqrt(a * a + (a - 2 * b) * (a - 2 * b)) / 4
            r11 = r16
            MaxDistance = a / 2
        End If

        ' The lacing section is found the same way, but only its area and two radii are needed;
        ' the smaller radius later sets the lacing slenderness.
        If ShijiFlKlx <> 3 Then
            A1 = yTable.GetModelSteelA(strliGGSH)
            rZ1 = yTable.GetModelSteelHuiZhuan(strliGGSH)
            rZ2 = yTable.GetModelSteelHuiZhuanY(strliGGSH)
        Else
            a = c2dbl(GetSubStr(strliGGSH, 1, "×"))
            b = c2dbl(GetSubStr(strliGGSH, 2, "×"))
            A1 = PI * a ^ 2 / 4 - PI * (a - 2 * b) ^ 2 / 4
            rZ1 = Sqrt(a * a + (a - 2 * b) * (a - 2 * b)) / 4
            rZ2 = rZ1
        End If

        ' AllA is the gross area of the limbs plus the lacing, and ZtA is the lacing share, so
        ' AllA − ZtA is the limb area used for shear and single-limb checks. A nonzero XTXZDF
        ' doubles the lacing count per face.
        If XTXZDF2 = 0 Then
            If XTXZDF = 0 Then
                AllA = 4 * A0 + A1 * 4
                ZtA = A1 * 4
            Else
                AllA = 4 * A0 + A1 * 2 * 4
                ZtA = A1 * 4 * 2
            End If
        Else
            If XTXZDF = 0 Then
                AllA = 3 * A0 + A1 * 3
                ZtA = A1 * 3
            Else
                AllA = 3 * A0 + A1 * 2 * 3
                ZtA = A1 * 3 * 2
            End If
        End If

        ' zxPosition is a fixed bending moment fed into both limb stress formulas. fyPosition is
        ' zero, so the third strength term always adds nothing.
        zxPosition = 1000000
        fyPosition = 0
        If XTXZDF2 = 0 Then
            ' For the four-limb case, the parallel-axis rule adds each limb's larger own second
            ' moment to A0 times the squared offset of its centroid from the section centre (d/2 −
            ' MaxDistance). The section modulus is that value over d/2, and both axes take the
            ' same values.
            xgPosition = 4 * (Max(r13, r14) + A0 * (d / 2 - MaxDistance) ^ 2)
            JGetPosition = xgPosition
            anglePosition = 2 * xgPosition / d
            lxPosition = anglePosition
        Else
            ' For the three-limb case, the two axes get different second moments from limb offsets
            ' of d·√3/6 and d/2, so lxPosition divides by √3·d/3 instead of d/2.
            xgPosition = 3 * r13 + 6 * A0 * (d * Sqrt(3) / 6) ^ 2
            JGetPosition = 3 * r14 + 2 * A0 * (d / 2) ^ 2
            anglePosition = 2 * xgPosition / d
            lxPosition = JGetPosition / (Sqrt(3) * d / 3)
        End If

        ' RFlKlx is the allowable stress that every check compares against, and fyy enters the
        ' √(fy/235) factor in the shear formula.
        RFlKlx = 205
        fyy = 205
        Xitafs = 0.45
        StrG = "10,15"
        L3 = 1.2
        ' G is the basket load raised by the factor L3. For example, Qd = 1 kN and LJZP = 10 kN
        ' give 1.2 × 11000 = 13200 N, printed as 13.2 kN; L4x then scales G by the pulley
        ' coefficient.
        G = L3 * (Qd + LJZP)
        L4x = L4 * G
        ' This is the calculated shear V = f·A·√(fy/235)/85 over the limb area only. For example,
        ' 2000 mm² gives 205 × 2000 × 0.934 / 85 ≈ 4505 N.
        VPosition = RFlKlx * (AllA - ZtA) * Sqrt(fyy / 235) / 85
        ' This is the "actual" shear. For example, d = 1000 mm and e = 20000 mm give 0.45 × 1000 ×
        ' 20000 / 2000 = 4500 N. The larger of the two shears drives the lacing forces.
        NwPosition = Xitafs * d * e / 2000

        FPosition = LanFengNum

        ' The first pass handles the last height in strLFSZGD and stores its results at list index
        ' 1; the report prints them in that same order.
        Do While FPosition >= 1
            ' Rope self-weight tension q·l·300/8 with q = 0.008, l = H/cosθ and sag l/300, times
            ' 1000 to give N. For example, H = 10 m and θ = 45° give 24000 / (0.7071 × 8) ≈ 4243
            ' N.
            dTemp = 0.008 * Val(GetSubStr(strLFSZGD, FPosition, ",")) * 1000 * 300 / (Cos(hj * PI / 180) * 8)
            If StrTs = "" Then
                StrTs = Format(dTemp, "0.00")
            Else
                StrTs = StrTs & "," & CStr(dTemp)
            End If

            dTemp = 0
            ' The inner loop sums list entries 1 through the current index, that is, the Ts of
            ' this level and of every level already processed. The current Ts must therefore be
            ' appended before this sum runs.
            For [iN] = LanFengNum To FPosition Step -1
                dTemp = dTemp + c2dbl(GetSubStr(StrTs, LanFengNum - [iN] + 1, ","))
            Next [iN]
            ' The axial force adds half of G, half of the rope pull and half of the mast
            ' self-weight above height H, proportioned by (e − H)/e, to the cumulative rope
            ' tension. It is stored in StrB at the same index as Ts.
            dTemp = dTemp + (G + L4x + lszz / e * (e - Val(GetSubStr(strLFSZGD, FPosition, ",")) * 1000)) / 2
            If StrB = "" Then
                StrB = Format(dTemp, "0.00")
            Else
                StrB = StrB & "," & CStr(dTemp)
            End If

            If XTXZDF = 0 Then
                ' The diagonal force is the governing shear over 2·sin of the lacing angle
                ' atan(j/d), or over 4 for crossed lacing. No term depends on the level, so every
                ' entry of StrC is equal; StrD below is half the shear.
                qY = Max(NwPosition, VPosition) / (2 * Sin(Atan(j / d)))
            Else
                qY = Max(NwPosition, VPosition) / (4 * Sin(Atan(j / d)))
            End If
            If StrC = "" Then
                StrC = Format(qY, "0.00")
            Else
                StrC = StrC & "," & Format(qY, "0.00")
            End If

            qY = Max(NwPosition, VPosition) / 2
            If StrD = "" Then
                StrD = CStr(qY)
            Else
                StrD = StrD & "," & CStr(qY)
            End If

            FPosition = FPosition - 1

        Loop

        ' The divisor scales d by a shape-dependent factor, and r1 is the whole mast height e over
        ' it, the slenderness that the equivalent slenderness starts from.
        If XTXZDF2 = 0 Then
            dTemp = 0.43 * d
        Else
            dTemp = d / 2.449489742783178
        End If
        r1 = e / dTemp
        If XTXZDF2 = 0 Then
            ' The equivalent slenderness adds an area-ratio term to r1². Each shape uses its own
            ' constant and its own lacing area term in the denominator, so ZtA must not be zero.
            ItPosition = (r1 ^ 2 + 40 * AllA / (ZtA / 2)) ^ 0.5
            gamma0Position = xgPosition / (d / 2)
        Else
            ItPosition = (r1 ^ 2 + 42 * AllA / (ZtA * (1.5 - Cos(0.5235983333333333) ^ 2))) ^ 0.5
            gamma0Position = AllA * d
        End If
        ' The stability factor is looked up once for the whole mast, so one φ serves every level
        ' below.
        sigmaZX = yTable.GetSteelφ(LLXSMSZ, ItPosition)
        ' The constant equals the 9.8696 × 2.1×10⁵ printed at the Euler force line, so NEx = that
        ' product × AllA / λox². The two must be kept in step if either changes.
        NEPosition = 2072613.422901 * AllA / (ItPosition * ItPosition)
        FPosition = LanFengNum

        Do While FPosition >= 1
            ' Strength stress = N/A + Mx/Wx + My/Wy, with N read back from StrB by the same index
            ' the first loop wrote it with.
            dResult = Val(GetSubStr(StrB, LanFengNum - FPosition + 1, ",")) / AllA + zxPosition / anglePosition + fyPosition / lxPosition
            If StrJGF1 = "" Then
                StrJGF1 = CStr(dResult)
            Else
                StrJGF1 = StrJGF1 & "," & CStr(dResult)
            End If

            ' Stability stress = N/(φA) + Mx / (W1x·(1 − φN/NEx)). If φN reaches NEx, the bracket
            ' becomes zero or negative and the result blows up or flips sign.
            dResult = Val(GetSubStr(StrB, LanFengNum - FPosition + 1, ",")) / (sigmaZX * AllA) + zxPosition / (gamma0Position * (1 - sigmaZX * Val(GetSubStr(StrB, LanFengNum - FPosition + 1, ",")) / NEPosition))
            If StrJGF2 = "" Then
                StrJGF2 = CStr(dResult)
            Else
                StrJGF2 = StrJGF2 & "," & CStr(dResult)
            End If

            FPosition = FPosition - 1
        Loop

        FPosition = LanFengNum

        Do While FPosition >= 1
            ' Diagonal stress uses the diagonal length √(j² + d²) over the smaller lacing radius
            ' as its slenderness, and the horizontal stress below uses d instead. Both divide by
            ' one lacing area A1.
            dResult = Val(GetSubStr(StrC, LanFengNum - FPosition + 1, ",")) / (yTable.GetSteelφ(LLXSMSZ, (j ^ 2 + d ^ 2) ^ 0.5 / Min(rZ1, rZ2)) * A1)
            If StrF = "" Then
                StrF = CStr(dResult)
            Else
                StrF = StrF & "," & CStr(dResult)
            End If
            dResult = Val(GetSubStr(StrD, LanFengNum - FPosition + 1, ",")) / (yTable.GetSteelφ(LLXSMSZ, d / Min(rZ1, rZ2)) * A1)
            If StrJ = "" Then
                StrJ = CStr(dResult)
            Else
                StrJ = StrJ & "," & CStr(dResult)
            End If
            ' The single-limb check uses the step j over the smaller limb radius as its
            ' slenderness, but divides by the total limb area AllA − ZtA.
            dResult = Val(GetSubStr(StrB, LanFengNum - FPosition + 1, ",")) / (yTable.GetSteelφ(LLXSMSZ, j / Min(r16, r11)) * (AllA - ZtA))
            If StrN = "" Then
                StrN = CStr(dResult)
            Else
                StrN = StrN & "," & CStr(dResult)
            End If
            FPosition = FPosition - 1
        Loop

        ' From here on only output happens, and every value printed must already be in the
        ' variables and lists filled above.
        Wd = WordApp
        Wd.initDoc("")
        ' The three template files and the project information go in first, in this order, so the
        ' calculation text follows them.
        Wd.InsertTemplateFile(strFile1)
        WriteProInfo()
        Wd.SetDefault()
        Wd.InsertTemplateFile(strFile2)
        Wd.SetDefault()
        Wd.InsertTemplateFile(strFile3)
        Wd.SetTitle3()
        Wd.InsertLineString("计算书：")
        Wd.SetTitle4()
        Wd.SetBoltDefault()
        titlenumber = titlenumber + 1
        Wd.InsertLineString(Change2Num(titlenumber) & "、荷载计算")
        Wd.SetTitle4()
        Wd.InsertLineString("1.吊篮或吊盘自重力")
        Wd.InsertLineString("G=k(Q+q)=" & CStr(L3) & "×(" & CStr(Qd / 1000) & "+" & CStr(LJZP / 1000) & ")=" & CStr(G / 1000) & "kN")
        Wd.InsertLineString("2.提重物时滑轮组引起的钢丝绳拉力")
        ' Subscripts and superscripts are written by switching the font with SetDownNoteFont or
        ' SetUpNoteFont, inserting the characters and calling SetDefault. Without SetDefault the
        ' following text would stay shifted.
        Wd.InsertString("S=f")
        Wd.SetDownNoteFont()
        Wd.InsertString("0")
        Wd.SetDefault()
        Wd.InsertLineString("×G=" & CStr(L4) & "×" & CStr(G / 1000) & "=" & CStr(L4x / 1000) & "kN")
        Wd.InsertString("3.龙门架自重 G")
        Wd.SetDownNoteFont()
        Wd.InsertString("0")
        Wd.SetDefault()
        Wd.InsertLineString("=" & CStr(lszz / 1000) & "kN")
        Wd.InsertLineString("4.风荷载为 Qw=" & CStr(Qw) & "kN/m")
        Wd.InsertLineString("5.每根揽风绳的自重力")
        ' Formula images are loaded from the bmp folder beside the executable; the path is built
        ' from the application directory at run time.
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 0, 0, True, True)
        Wd.InsertString("其中 Ts")
        Wd.InsertLineString(" ── 每根缆风绳自重力产生的张力(kN)；")
        Wd.InsertLineString("        q ── 缆风绳单位长度自重力，取0.008kN/m；")
        Wd.InsertLineString("        l ── 每根缆风绳长度，H/cosθ确定(m)；")
        Wd.InsertLineString("        H ── 缆风绳所在位置的相对地面高度(m)；")
        Wd.InsertString("       θ── 缆风绳与井架的夹角；")
        Wd.InsertLineString("")
        Wd.InsertLineString("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。")
        Wd.InsertLineString("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为")
        ' Report rows walk FPosition the same way as the calculation loops, so
        ' GetSubStr(strLFSZGD, FPosition) and list index LanFengNum − FPosition + 1 refer to the
        ' same level.
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m —— Ts")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' Ts is stored in N, so it is divided by 1000 to print kN.
            Wd.InsertLineString("=" & Format(Val(GetSubStr(StrTs, LanFengNum - FPosition + 1, ",")) / 1000, "0.00") & "kN；")
        Next FPosition

        Wd.SetTitle4()
        Wd.SetBoltDefault()
        titlenumber = titlenumber + 1
        Wd.InsertLineString(Change2Num(titlenumber) & "、龙门架内力计算")
        Wd.SetTitle4()
        Wd.SetDefault()
        Wd.InsertLineString("龙门架的内力计算主要是立柱的计算")
        Wd.InsertLineString("1. 揽风绳与龙门架连接点的截面轴向力计算")
        Wd.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为")
        For FPosition = LanFengNum To 1 Step -1
            Wd.WriteSpace(12)
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            Wd.InsertString("N")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' The cumulative Ts sum is rebuilt here because only the total in StrB was stored; the
            ' printed terms then add up to that total.
            dTemp = 0
            For [iN] = LanFengNum To FPosition Step -1
                dTemp = dTemp + c2dbl(GetSubStr(StrTs, LanFengNum - [iN] + 1, ","))
            Next [iN]
            Wd.InsertLineString("=" & Format(dTemp / 1000, "0.00") & "+[" & Format(G / 1000, "0.00") & "+" & Format(L4x / 1000, "0.00") & "+" & Format(lszz / e, "0.00") & "×(" & Format(e / 1000, "0.00") & "-" & GetSubStr(strLFSZGD, FPosition, ",") & ")]/2=" & Format(Val(GetSubStr(StrB, LanFengNum - FPosition + 1, ",")) / 1000, "0.00") & "kN")
        Next FPosition

        Wd.InsertLineString("2. 缀条的内力计算")
        ' The formula image and its label follow the lacing scheme, using the same test that chose
        ' the 2 or 4 divisor for StrC.
        If XTXZDF = 0 Then
            Wd.InsertLineString("斜缀条的内力按下式计算")
            Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 0, 0, True, True)
        Else
            Wd.InsertLineString("交叉斜缀条的内力按下式计算")
            Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 0, 0, True, True)
        End If
        Wd.InsertLineString("水平缀条的内力按下式计算")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 0, 0, True, True)
        Wd.InsertLineString("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 0, 0, True, True)
        Wd.InsertString("     ")
        Wd.InsertString("A──全部柱肢的毛截面面积(mm")
        Wd.SetUpNoteFont()
        Wd.InsertString("2")
        Wd.SetDefault()
        Wd.InsertLineString(")")
        ' V is printed with each factor shown; the 0.5 superscript renders the √ of (fy/235).
        Wd.InsertString("缀条 计算剪力 V=" & Format(RFlKlx, "0.00") & "×" & Format(AllA - ZtA, "0.00") & "×(" & Format(fyy, "0.00") & "/235)")
        Wd.SetUpNoteFont()
        Wd.InsertString("0.5")
        Wd.SetDefault()
        Wd.InsertLineString("/85=" & Format(VPosition, "0.00") & "N=" & Format(VPosition / 1000, "0.00") & "kN")
        Wd.InsertString("实际剪力 V")
        Wd.SetDownNoteFont()
        ' The For loop above leaves FPosition at 0, so this subscript prints LanFengNum.
        Wd.InsertString(Format(LanFengNum - FPosition, "###0"))
        Wd.SetDefault()
        Wd.InsertString("=" & Format(Xitafs, "0.00") & "×" & Format(d, "0.00") & "×" & Format(e, "0.00") & "/(2×1000)")
        Wd.InsertLineString("=" & Format(NwPosition / 1000, "0.00") & "kN")
        Wd.InsertLineString("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:")
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            If XTXZDF = 0 Then
                Wd.InsertString("斜缀条 N")
                Wd.SetDownNoteFont()
                Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
                Wd.SetDefault()
                ' The lacing angle atan(j/d) is converted to degrees only for display, while the
                ' calculation used radians.
                Wd.InsertString("=" & Format(Max(NwPosition, VPosition) / 1000, "0.00") & "/(2×sin" & Format(Atan(j / d) * 180 / PI, "0.00") & "°)")
            Else
                Wd.InsertString("交叉斜缀条 N")
                Wd.SetDownNoteFont()
                Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
                Wd.SetDefault()
                Wd.InsertString("=" & Format(Max(NwPosition, VPosition) / 1000, "0.00") & "/(4×sin" & Format(Atan(j / d) * 180 / PI, "0.00") & "°)")
            End If
            Wd.InsertLineString("=" & Format(Val(GetSubStr(StrC, LanFengNum - FPosition + 1, ",")) / 1000, "0.00") & "kN")
            Wd.InsertString("横缀条 N")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertString("=" & Format(Max(NwPosition, VPosition) / 1000, "0.00") & "/2")
            Wd.InsertLineString("=" & Format(Val(GetSubStr(StrD, LanFengNum - FPosition + 1, ",")) / 1000, "0.00") & "kN")
        Next FPosition

        Wd.InsertLineString("")
        Wd.SetTitle4()
        Wd.SetBoltDefault()
        titlenumber = titlenumber + 1
        Wd.InsertLineString("")
        Wd.InsertLineString(Change2Num(titlenumber) & "、龙门架截面验算")
        Wd.SetTitle4()
        Wd.InsertLineString("1. 格构式构件强度按下式验算")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 0, 0, True, True)
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            Wd.InsertString("σ")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' The row shows each operand of the strength formula, then the stored result from
            ' StrJGF1 at the same index.
            Wd.InsertString("=" & Format(GetSubStr(StrB, LanFengNum - FPosition + 1, ","), "0.00") & "/" & Format(AllA, "0.00") & "+" & Format(zxPosition, "0.00") & "/" & Format(anglePosition, "0.00") & "+" & Format(fyPosition, "0.00") & "/" & Format(lxPosition, "0.00"))
            Wd.InsertString("=" & Format(GetSubStr(StrJGF1, LanFengNum - FPosition + 1, ","), "0.00") & "N/mm")
            Wd.SetUpNoteFont()
            Wd.InsertString("2")
            Wd.InsertLineString("")
            Wd.SetDefault()
            ' The pass test is strict, so a stress exactly equal to RFlKlx passes. The literal 205
            ' in the message does not follow RFlKlx and must be edited along with it.
            If c2dbl(GetSubStr(StrJGF1, LanFengNum - FPosition + 1, ",")) > RFlKlx Then
                Wd.InsertString("计算强度大于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("不满足要求！")
            Else
                Wd.InsertString(" 计算强度小于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("满足要求！")
            End If
            Wd.SetDefault()
        Next FPosition

        Wd.InsertLineString("")
        Wd.InsertLineString("2. 格构式构件整体稳定性验算")
        Wd.InsertLineString("先根据立柱截面特征按下式计算几何特征:")
        ' Two images show the geometric property formulas before the single slenderness and φ
        ' values computed for the whole mast.
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 0, 0, True, True)
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 0, 0, True, True)
        Wd.InsertString("经过计算,立柱的折算长细比 ")
        Wd.InsertString("λ")
        Wd.SetDownNoteFont()
        Wd.InsertString("ox")
        Wd.SetDefault()
        Wd.InsertLineString("=" & Format(ItPosition, "0.00"))
        Wd.InsertString("构件稳定系数由折算长细比,由")
        Wd.InsertString("λ")
        Wd.SetDownNoteFont()
        Wd.InsertString("ox")
        Wd.SetDefault()
        Wd.InsertString("查表得：")
        Wd.InsertString("φ")
        Wd.SetDownNoteFont()
        Wd.InsertString("x")
        Wd.SetDefault()
        Wd.InsertLineString("=" & Format(sigmaZX, "0.0000"))
        Wd.InsertLineString("根据下式验算构件整体稳定性:")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 0, 0, True, True)
        Wd.InsertLineString("式中  N──所计算段范围内的轴心压力(N)")
        Wd.InsertString("     φ")
        Wd.SetDownNoteFont()
        Wd.InsertString("x")
        Wd.SetDefault()
        Wd.InsertLineString("     ──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定")
        Wd.InsertString("     M")
        Wd.SetDownNoteFont()
        Wd.InsertString("x")
        Wd.SetDefault()
        Wd.InsertLineString("     ──所计算构件段范围内的最大弯矩(N.mm)")
        Wd.InsertString("     W")
        Wd.SetDownNoteFont()
        Wd.InsertString("1x")
        Wd.SetDefault()
        Wd.InsertString("     ──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得:W")
        Wd.SetDownNoteFont()
        Wd.InsertString("1x")
        Wd.SetDefault()
        Wd.InsertString("=" & Format(gamma0Position, "0.00") & "mm")
        Wd.SetUpNoteFont()
        Wd.InsertString("3")
        Wd.SetDefault()
        Wd.InsertLineString("")
        Wd.InsertString("     N")
        Wd.SetDownNoteFont()
        Wd.InsertString("Ex")
        Wd.SetDefault()
        Wd.InsertString("──欧拉临界力  N")
        Wd.SetDownNoteFont()
        Wd.InsertString("Ex")
        Wd.SetDefault()
        ' The printed factor and 2.1×10⁵ reproduce the constant used for NEPosition, so the line
        ' reads consistently with the stored result.
        Wd.InsertString("=" & Format(9.869587728099999, "0.00") & "×2.1×10")
        Wd.SetUpNoteFont()
        Wd.InsertString("5")
        Wd.SetDefault()
        Wd.InsertString("×" & Format(AllA, "0.00") & "/" & Format(ItPosition, "0.00"))
        Wd.SetUpNoteFont()
        Wd.InsertString("2")
        Wd.SetDefault()
        Wd.InsertLineString("=" & Format(NEPosition / 1000, "0.00") & "kN")
        Wd.InsertString("     E──钢材弹性模量,取 2.1×10")
        Wd.SetUpNoteFont()
        Wd.InsertString("5")
        Wd.SetDefault()
        Wd.InsertString("N/mm")
        Wd.SetUpNoteFont()
        Wd.InsertString("2")
        Wd.SetDefault()
        Wd.InsertLineString("")
        Wd.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为")
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            Wd.InsertString("σ")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' The row prints the stability formula with φ, AllA, Mx, W1x and NEx substituted, and
            ' ends with the stored StrJGF2 value.
            Wd.InsertString("=" & Format(GetSubStr(StrB, LanFengNum - FPosition + 1, ","), "0.00") & "/(" & Format(sigmaZX, "0.00") & "×" & Format(AllA, "0.00") & ")+" & Format(zxPosition, "0.00") & "/[" & Format(gamma0Position, "0.00") & "×(1-" & Format(sigmaZX, "0.00") & "×" & Format(GetSubStr(StrB, LanFengNum - FPosition + 1, ","), "0.00") & "/" & Format(NEPosition, "0.00") & ")]")
            Wd.InsertString("=" & Format(GetSubStr(StrJGF2, LanFengNum - FPosition + 1, ","), "0.00") & "N/mm")
            Wd.SetUpNoteFont()
            Wd.InsertString("2")
            Wd.SetDefault()
            Wd.InsertLineString("")
            If c2dbl(GetSubStr(StrJGF2, LanFengNum - FPosition + 1, ",")) > RFlKlx Then
                Wd.InsertString(" 计算强度大于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("不满足要求！")
            Else
                Wd.InsertString("计算强度小于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("满足要求！")
            End If
            Wd.SetDefault()
        Next FPosition

        Wd.InsertLineString("")
        Wd.InsertLineString("3. 缀条的稳定性和刚度按下式验算")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        Wd.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            If XTXZDF = 0 Then
                Wd.InsertString("斜缀条 σ")
            Else
                Wd.InsertString("交叉缀条 σ")
            End If
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' φ is recomputed here with the same arguments as in the calculation loop, so the
            ' printed factor matches the one behind StrF.
            Wd.InsertString("=" & Format(GetSubStr(StrC, LanFengNum - FPosition + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(LLXSMSZ, (j ^ 2 + d ^ 2) ^ 0.5 / Min(rZ1, rZ2)), "0.00") & "×" & Format(A1, "0.00"))
            Wd.InsertString(")=" & Format(GetSubStr(StrF, LanFengNum - FPosition + 1, ","), "0.00") & "N/mm")
            Wd.SetUpNoteFont()
            Wd.InsertString("2")
            Wd.SetDefault()
            Wd.InsertLineString("")
            If c2dbl(GetSubStr(StrF, LanFengNum - FPosition + 1, ",")) > RFlKlx Then
                Wd.InsertString("计算强度大于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("不满足强度要求！")
            Else
                Wd.InsertString(" 计算强度小于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("满足强度要求！")
            End If
            Wd.SetDefault()
            Wd.InsertLineString("")
            ' The lacing slenderness is checked against the fixed limit of 150, separately from
            ' the stress check; each of the two checks prints its own verdict.
            If (j ^ 2 + d ^ 2) ^ 0.5 / Min(rZ1, rZ2) > 150 Then
                Wd.InsertString("λ=" & Format((j ^ 2 + d ^ 2) ^ 0.5 / Min(rZ1, rZ2), "0.00") & "大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",不满足刚度度要求！")
            Else
                Wd.InsertString("λ=" & Format((j ^ 2 + d ^ 2) ^ 0.5 / Min(rZ1, rZ2), "0.00") & "不大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",满足刚度度要求！")
            End If
            Wd.SetDefault()
            Wd.InsertString("横缀条 σ")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.SetDefault()
            Wd.InsertString("=" & Format(GetSubStr(StrD, LanFengNum - FPosition + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(LLXSMSZ, d / Min(rZ1, rZ2)), "0.00") & "×" & Format(A1, "0.00"))
            Wd.InsertString(")=" & Format(GetSubStr(StrJ, LanFengNum - FPosition + 1, ","), "0.00") & "N/mm")
            Wd.SetUpNoteFont()
            Wd.InsertString("2")
            Wd.SetDefault()
            Wd.InsertLineString("")
            If c2dbl(GetSubStr(StrJ, LanFengNum - FPosition + 1, ",")) > RFlKlx Then
                Wd.InsertString("计算强度大于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("不满足强度要求！")
            Else
                Wd.InsertString("计算强度小于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("满足强度要求！")
            End If
            Wd.SetDefault()
            Wd.InsertLineString("")
            ' The horizontal lacing slenderness uses the face width d instead of the diagonal
            ' length.
            If d / Min(rZ1, rZ2) > 150 Then
                Wd.InsertString("λ=" & Format(d / Min(rZ1, rZ2), "0.00") & "大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",不满足刚度度要求！")
            Else
                Wd.InsertString("λ=" & Format(d / Min(rZ1, rZ2), "0.00") & "不大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",满足刚度度要求！")
            End If
            Wd.SetDefault()
        Next FPosition

        Wd.InsertLineString("4. 立柱中单根立杆的稳定性和刚度按下式验算")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        Wd.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        For FPosition = LanFengNum To 1 Step -1
            Wd.InsertString("第")
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.InsertString("道 H")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            Wd.InsertLineString("=" & GetSubStr(strLFSZGD, FPosition, ",") & "m ")
            Wd.InsertString("σ")
            Wd.SetDownNoteFont()
            Wd.InsertString(Format(LanFengNum - FPosition + 1, "###0"))
            Wd.SetDefault()
            ' The single-limb row shows the φ for j/min(r16, r11) and the limb area AllA − ZtA,
            ' matching how StrN was computed.
            Wd.InsertString("=" & Format(GetSubStr(StrB, LanFengNum - FPosition + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(LLXSMSZ, j / Min(r16, r11)), "0.00") & "×" & Format(AllA - ZtA, "0.00"))
            Wd.InsertString(")=" & Format(GetSubStr(StrN, LanFengNum - FPosition + 1, ","), "0.00") & "N/mm")
            Wd.SetUpNoteFont()
            Wd.InsertString("2")
            Wd.SetDefault()
            Wd.InsertLineString("")
            If c2dbl(GetSubStr(StrN, LanFengNum - FPosition + 1, ",")) > RFlKlx Then
                Wd.InsertString("计算强度大于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("不满足强度要求！")
            Else
                Wd.InsertString("计算强度小于205N/mm")
                Wd.SetUpNoteFont()
                Wd.InsertString("2")
                Wd.SetDefault()
                Wd.InsertString("，")
                Wd.SetColorDefault()
                Wd.InsertLineString("满足强度要求！")
            End If
            Wd.SetDefault()
            Wd.InsertLineString("")
            ' A single limb is also held to a slenderness of 150, with the step j as its length.
            If j / Min(r16, r11) > 150 Then
                Wd.InsertString("λ=" & Format(j / Min(r16, r11), "0.00") & "大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",不满足刚度度要求！")
            Else
                Wd.InsertString("λ=" & Format(j / Min(r16, r11), "0.00") & "不大于允许长细比150")
                Wd.SetColorDefault()
                Wd.InsertLineString(",满足刚度度要求！")
            End If
            Wd.SetDefault()
        Next FPosition

        titlenumber = titlenumber + 1
        Wd.SetTitle4()
        Wd.SetBoltDefault()
        Wd.InsertLineString("")
        Wd.InsertLineString(Change2Num(titlenumber) & "、缆风绳受力计算")
        Wd.SetTitle4()
        Wd.InsertLineString("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为")
        dTemp = 0
        ' The design horizontal force is the largest of the first LanFengNum entries of StrG, read
        ' as numbers.
        For FPosition = 1 To LanFengNum
            If dTemp < c2dbl(GetSubStr(StrG, FPosition, ",")) Then dTemp = c2dbl(GetSubStr(StrG, FPosition, ","))
        Next FPosition
        ' The rope force is that horizontal component over sin θ. For example, 15 kN at 45° gives
        ' 21.21 kN, and with α = 0.85 and K = 3.5 the allowable [Fg] is 21.21 × 0.85 / 3.5 ≈ 5.15
        ' kN.
        Fg = dTemp / Sin(hj * PI / 180)
        FgAllow = Fg * qhhfjjz / FJ1
        Wd.InsertLineString("    Fg=" & Format(dTemp, "0.00") & "/sin" & Format(hj, "0.00") & "°=" & Format(Fg, "0.00") & "kN")
        Wd.InsertLineString("缆风绳的允许应力按下式计算")
        Wd.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 0, 0, True, True)
        Wd.InsertLineString("其中 [Fg]──缆风绳的容许拉力(kN)；")
        Wd.InsertLineString("     Fg──缆风绳的钢丝破断拉力总和(kN)；")
        Wd.InsertString("     计算中可以近似计算Fg=0.5d")
        Wd.SetUpNoteFont()
        Wd.InsertString("2")
        Wd.SetDefault()
        Wd.InsertString("，d为缆风绳直径(mm)；")
        Wd.InsertLineString("")
        Wd.InsertString("     α──缆风绳之间的荷载不均匀系数,取" & Format(qhhfjjz, "0.00"))
        Wd.InsertLineString("")
        Wd.InsertLineString("     K──缆风绳使用安全系数,取" & Format(FJ1, "0.00"))
        Wd.InsertLineString("经过计算: [Fg]=" & Format(FgAllow, "0.00") & "kN")
        ' This inverts the approximation Fg ≈ 0.5·d² for the breaking force K·Fg/α, giving
        ' d = √(2·K·Fg/α). For example, 21.21 × 3.5/0.85 ≈ 87.34 kN gives ≈ 13.22 mm.
        Wd.InsertLineString("缆风绳的最小直径必须大于" & Format((Fg * FJ1 / qhhfjjz * 2) ^ 0.5, "0.00") & "mm,才能满足要求")
        Wd.InsertLineString("")
        Wd.SetDefault()
        Wd.SetDefault()
        ' The document is saved under the fixed name passed to SaveDoc, and the Word wrapper
        ' reference is then released.
        Wd.SaveDoc("龙门架施工方案")
        Wd = Nothing
        ' The elapsed-time value goes only to the debug output and does not affect the report.
        Debug.Print("b:" & CStr(DateAndTime.Timer))
    End Sub

End Class
