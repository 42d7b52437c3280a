' Reads the gantry hoist inputs through FindValue, checks its lattice columns, lacing bars and guy
' ropes, and writes the calculation report into a Word document through WordApp. The first half
' builds section properties and loads. It then fills comma-separated strings with one value per
' guy-rope level (rope self-tension, column axial force, lacing forces and stresses). The report
' half reads those strings back by position, so the fill order and the read order must stay
' matched. Internally forces are in N and lengths in mm, and they are divided by 1000 only when
' printed in kN or m.
Imports DevExpress.Tutorials
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class clsCalcuOutPut
    ''' <summary>
    ''' Takes no arguments and returns nothing; its outputs are the document saved under a fixed
    ''' name at the end and a timer line written to the debug output.
    ''' </summary>
    Private Sub WriteLongMen()
        '龙门架相关
        Dim nTitle As Integer
        Dim sigma As Double
        Dim A1 As Double, Az As Double, Ad As Double, A As Double, alpha As Double, B0 As Double, Lb As Double, i As Double
        Dim Dz As Double, tz As Double, Dc As Double, tc As Double, fd As Double, f0 As Double, Fg As Double, FgAllow As Double, fy As Double, G As Double, H0 As Double, H As Double
        Dim iRope As Integer
        Dim Ix As Double, Iy As Double, rzx As Double, rzy As Double, I1x As Double, I1y As Double, r1x As Double, r1y As Double
        Dim jRope As Integer
        Dim kLoad As Double, Ksafe As Double, a3 As Double, w0 As Double
        Dim iLacing As Integer, iColumnSec As Integer, iColumnForm As Integer, iSteel As Integer, iLacingSec As Integer
        Dim MomX As Double, MomY As Double, Nz As Double, NEx As Double
        Dim nRope As Integer
        Dim G1 As Double, Fw1 As Double, Fw As Double, S As Double
        Dim Jstr As String, sglstr As String, Nstr As String, Nhstr As String, Ndstr As String, Fxstr As String, Tsstr As String, Vstr As String, sgdstr As String, sgstr As String, sgHstr As String, sgCstr As String, sgWstr As String
        Dim sgXstr As String = ""

        sgstr = ""
        Tsstr = ""
        Nhstr = ""
        Jstr = ""
        Ndstr = ""
        Nstr = ""
        Vstr = ""
        sgWstr = ""
        sgHstr = ""
        sgCstr = ""
        Fxstr = ""
        sglstr = ""
        sgdstr = ""
        Nstr = ""
        Nhstr = ""
        Ndstr = ""
        Vstr = ""
        sgstr = ""
        sgHstr = ""

        ' Inputs entered in kN (self-weights, lifting load) or m (height, step, triangle side) are
        ' multiplied by 1000 here, so every later formula works in N and mm.
        H0 = c2dbl(getdata(FindValue("龙门架龙门架自重", ""))) * 1000
        Fw = c2dbl(getdata(FindValue("龙门架最大起重荷载", ""))) * 1000
        G1 = c2dbl(getdata(FindValue("龙门架吊篮自重", ""))) * 1000
        H = c2dbl(getdata(FindValue("龙门架架设高度", ""))) * 1000
        Lb = c2dbl(getdata(FindValue("龙门架龙门架步距", ""))) * 1000
        B0 = c2dbl(getdata(FindValue("龙门架三角形边长", ""))) * 1000
        ' These four inputs keep their entered units; the basket length and width and the wind
        ' load are not scaled, and the wind load is only echoed in kN/m in the report.
        a3 = c2dbl(getdata(FindValue("龙门架吊篮尺寸长", "")))
        w0 = c2dbl(getdata(FindValue("龙门架吊篮尺寸宽", "")))
        f0 = c2dbl(getdata(FindValue("龙门架滑轮组引出绳拉力系数", "")))
        Fw1 = c2dbl(getdata(FindValue("龙门架风荷载", "")))
        Dim Vs As Double, Vc As Double, cw As Double, W1x As Double, Wx As Double, Wy As Double, z0 As Double
        ' The angle is in degrees; it is turned into radians with PI/180 wherever Cos or Sin is
        ' taken.
        Dim theta As Double = c2dbl(getdata(FindValue("龙门架揽风绳与井架夹角", "")))
        alpha = c2dbl(getdata(FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        ' A rope count of zero or less makes every per-rope loop below run zero times, so the
        ' per-rope strings stay empty and the report has no per-level lines.
        nRope = CInt(Int(Val(getdata(FindValue("龙门架缆风绳道数", "")))))
        Ksafe = c2dbl(getdata(FindValue("龙门架缆风绳试用安全系数", "")))
        ' Comma-separated rope heights in metres, one per rope. Loops read entry iRope from nRope
        ' down to 1, so the last entry is reported as level 1, the text's "from top to bottom"
        ' order.
        Jstr = getdata(FindValue("龙门架缆风绳的高度", ""))
        iColumnSec = CInt(Val(getdata(FindValue("龙门架立杆截面特征", ""))))
        sglstr = getdata(FindValue("龙门架立杆工字钢型号", ""))
        iLacing = CInt(Val(getdata(FindValue("龙门架缀条方案", ""))))
        iLacingSec = CInt(Val(getdata(FindValue("龙门架缀条截面特征", ""))))
        sgdstr = getdata(FindValue("龙门架缀条工字钢型号", ""))
        ' The stored steel selection is shifted up by one before it is passed as the steel grade
        ' to every GetSteelφ lookup.
        iSteel = CInt(Int(Val(getdata(FindValue("龙门架钢材", "")))) + 1)
        iColumnForm = CInt(Int(Val(getdata(FindValue("格构柱截面形式", "")))))
        Dim lambdaOx As Double, lambdaX As Double, phiX As Double

        '###########################################################################################################
        '型钢的计算
        '###########################################################################################################
        If iColumnSec <> 3 Then
            ' Rolled sections: area, radii of gyration, moments of inertia and the centroid offset
            ' z0 all come from the section table keyed by the designation string.
            A1 = yTable.GetModelSteelA(sglstr)
            r1x = yTable.GetModelSteelHuiZhuan(sglstr)
            r1y = yTable.GetModelSteelHuiZhuanY(sglstr)
            I1x = yTable.GetModelSteelGuanXinJu(sglstr)
            I1y = yTable.GetModelSteelGuanXinJuY(sglstr)
            z0 = yTable.GetModelSteelZhongXin(sglstr)
        Else
            ' Section code 3 is a round tube given as "D×t" in mm; the outer diameter and wall
            ' thickness are split out on the "×" separator.
            Dc = c2dbl(GetSubStr(sglstr, 1, "×"))
            tc = c2dbl(GetSubStr(sglstr, 2, "×"))
            ' Tube area is the outer disc minus the bore, e.g. 48×3.5 gives π/4·(48² − 41²) ≈
            ' 489.3 mm².
            A1 = PI * Dc ^ 2 / 4 - PI * (Dc - 2 * tc) ^ 2 / 4
            I1y = (Dc ^ 4 - (Dc - 2 * tc) ^ 4) * PI / 64
            I1x = I1y
            ' A tube's radius of gyration is √(D² + d²)/4 with d = D − 2t; for 48×3.5 that is
            ' √(2304 + 1681)/4 ≈ 15.78 mm, the same about both axes.
            r1x = Math.Sqrt(Dc * Dc + (Dc - 2 * tc) * (Dc - 2 * tc)) / 4
            r1y = r1x
            z0 = Dc / 2
        End If
        ' Lacing bars follow the same rule: table lookup unless the lacing section code is 3, in
        ' which case a "D×t" tube is parsed.
        If iLacingSec <> 3 Then
            Az = yTable.GetModelSteelA(sgdstr)
            rzx = yTable.GetModelSteelHuiZhuan(sgdstr)
            rzy = yTable.GetModelSteelHuiZhuanY(sgdstr)
        Else
            ' Only area and radius of gyration are needed for lacing, so no moment of inertia is
            ' computed here.
            Dz = c2dbl(GetSubStr(sgdstr, 1, "×"))
            tz = c2dbl(GetSubStr(sgdstr, 2, "×"))
            Az = PI * Dz ^ 2 / 4 - PI * (Dz - 2 * tz) ^ 2 / 4
            rzx = Math.Sqrt(Dz * Dz + (Dz - 2 * tz) * (Dz - 2 * tz)) / 4
            rzy = rzx
        End If
        ' Column form 0 has four limbs, any other value three. A is all limbs plus the lacing area
        ' Ad, so A − Ad is the limbs alone. A nonzero lacing scheme (crossed diagonals) doubles
        ' the lacing area.
        If iColumnForm = 0 Then
            If iLacing = 0 Then
                A = 4 * A1 + Az * 4
                Ad = Az * 4
            Else
                A = 4 * A1 + Az * 2 * 4
                Ad = Az * 4 * 2
            End If
        Else
            If iLacing = 0 Then
                A = 3 * A1 + Az * 3
                Ad = Az * 3
            Else
                A = 3 * A1 + Az * 2 * 3
                Ad = Az * 3 * 2
            End If
        End If
        ' A fixed design moment of 1,000,000 N·mm (1 kN·m) about x and none about y is used in
        ' every strength and stability check below.
        MomX = 1000000.0
        MomY = 0
        If iColumnForm = 0 Then
            ' Four-limb form: each limb's larger own inertia plus the parallel-axis term, with the
            ' limb centroid at B0/2 − z0 from the column axis. The section is treated as
            ' symmetric, so Iy = Ix.
            Ix = 4 * (Max(I1x, I1y) + A1 * (B0 / 2 - z0) ^ 2)
            Iy = Ix
            Wx = 2 * Ix / B0
            Wy = Wx
        Else
            ' Three-limb form: both parallel-axis terms equal A1·B0²/2. Here 6·A1·(B0√3/6)²
            ' reduces to A1·B0²/2, and so does 2·A1·(B0/2)².
            Ix = 3 * I1x + 6 * A1 * (B0 * Math.Sqrt(3) / 6) ^ 2
            Iy = 3 * I1y + 2 * A1 * (B0 / 2) ^ 2
            Wx = 2 * Ix / B0
            ' The y modulus divides by B0√3/3, the distance from the triangle's centroid to its
            ' apex limb.
            Wy = Iy / (Math.Sqrt(3) * B0 / 3)
        End If
        ' Design strength and yield are fixed at 205 N/mm². The report's pass/fail texts hard-code
        ' the same "205", so both must change together.
        fd = 205
        fy = 205
        cw = 0.45
        Fxstr = "10,15"
        kLoad = 1.2
        ' Basket plus lifting load, factored by 1.2; S is the pulley-block rope pull as the factor
        ' f0 times that load.
        G = kLoad * (G1 + Fw)
        S = f0 * G
        ' Computed shear of the lacing system from the limb area only, fd·(A − Ad)·√(fy/235)/85.
        ' The larger of this and the actual shear Vs drives all lacing forces.
        Vc = fd * (A - Ad) * Math.Sqrt(fy / 235) / 85
        ' Actual shear from a 0.45 coefficient times B0 and H, both in mm, divided by 2000, giving
        ' N as printed later divided by 1000.
        Vs = cw * B0 * H / 2000

        '###########################################################################################################
        '龙门架内力的计算
        '###########################################################################################################
        For iRope = nRope To 1 Step -1
            ' Rope self-tension Ts = q·l²/(8w) with q = 0.008 kN/m, l = h/cosθ and w = l/300,
            ' which reduces to q·l·300/8, times 1000 for N. For example h = 10 m and θ = 45° give
            ' 24000/(0.7071·8) ≈ 4243 N. The variable i is reused as scratch for several unrelated
            ' quantities later on.
            i = 0.008 * Val(GetSubStr(Jstr, iRope, ",")) * 1000 * 300 / (Math.Cos(theta * PI / 180) * 8)
            ' Tsstr is appended in top-first order, so its entry k belongs to report level k, i.e.
            ' Jstr entry nRope − k + 1.
            If Tsstr = "" Then
                Tsstr = Format(i, "0.00")
            Else
                Tsstr = Tsstr & "," & CStr(i)
            End If
            i = 0
            ' Sums the self-tension of this rope and every rope above it, Tsstr entries 1 to nRope
            ' − iRope + 1. With three ropes, the second level from the top adds Ts1 + Ts2.
            For jRope = nRope To iRope Step -1
                i += c2dbl(GetSubStr(Tsstr, nRope - jRope + 1, ","))
            Next
            ' Adds half of the factored load, rope pull and the frame weight above this height;
            ' H0/H is weight per mm and (H − h·1000) is the length above the rope in mm.
            i += (G + S + H0 / H * (H - Val(GetSubStr(Jstr, iRope, ",")) * 1000)) / 2
            If Nstr = "" Then
                Nstr = Format(i, "0.00")
            Else
                Nstr = Nstr & "," & CStr(i)
            End If
            ' Diagonal lacing force is V/(n·sinα) with α = atan(Lb/B0), n = 2 for single and 4 for
            ' crossed diagonals. For Lb = B0 = 1500 and V = 10000 N that is 7071 N or 3536 N. The
            ' value is the same at every level.
            If iLacing = 0 Then
                Nz = Max(Vs, Vc) / (2 * Math.Sin(Math.Atan(Lb / B0)))
            Else
                Nz = Max(Vs, Vc) / (4 * Math.Sin(Math.Atan(Lb / B0)))
            End If
            If Ndstr = "" Then
                Ndstr = Format(Nz, "0.00")
            Else
                Ndstr = Ndstr & "," & Format(Nz, "0.00")
            End If
            ' Horizontal lacing force is half the governing shear; it too does not vary by level.
            Nz = Max(Vs, Vc) / 2
            If Nhstr = "" Then
                Nhstr = CStr(Nz)
            Else
                Nhstr = Nhstr & "," & CStr(Nz)
            End If
        Next
        ' Overall radius of gyration approximated from the side length alone: 0.43·B0 for four
        ' limbs, B0/√6 for three.
        If iColumnForm = 0 Then
            i = 0.43 * B0
        Else
            i = B0 / 6 ^ 0.5
        End If
        ' Slenderness uses the full erection height H as the effective length, e.g. H = 30000 mm
        ' with four limbs and B0 = 1500 gives 30000/645 ≈ 46.5.
        lambdaX = H / i
        If iColumnForm = 0 Then
            ' Converted slenderness for a laced four-limb column, √(λx² + 40·A/A1x) with A1x taken
            ' as half the lacing area.
            lambdaOx = (lambdaX ^ 2 + 40 * A / (Ad / 2)) ^ 0.5
            W1x = Ix / (B0 / 2)
        Else
            ' Three-limb version with coefficient 42; at 30° the term 1.5 − cos²30° equals 0.75.
            lambdaOx = (lambdaX ^ 2 + 42 * A / (Ad * (1.5 - Math.Cos(PI / 6) ^ 2))) ^ 0.5
            W1x = A * B0
        End If
        ' A single stability factor for the whole column from the converted slenderness; it is
        ' reused at every rope level.
        phiX = yTable.GetSteelφ(iSteel, lambdaOx)
        ' Euler load π²·E·A/λox² with E = 2.1×10⁵ N/mm², giving N.
        NEx = PI ^ 2 * 2.1 * 10 ^ 5 * A / (lambdaOx * lambdaOx)
        For iRope = nRope To 1 Step -1
            ' Strength stress N/A + Mx/Wx + My/Wy, read per level from Nstr in the same top-first
            ' order and stored in sgstr.
            sigma = Val(GetSubStr(Nstr, nRope - iRope + 1, ",")) / A + MomX / Wx + MomY / Wy
            If sgstr = "" Then
                sgstr = CStr(sigma)
            Else
                sgstr = sgstr & "," & CStr(sigma)
            End If
            ' In-plane stability stress N/(φA) + Mx/[W1x·(1 − φN/NEx)]; the amplification term
            ' grows as N approaches NEx/φ.
            sigma = Val(GetSubStr(Nstr, nRope - iRope + 1, ",")) / (phiX * A) + MomX / (W1x * (1 - phiX * Val(GetSubStr(Nstr, nRope - iRope + 1, ",")) / NEx))
            If sgWstr = "" Then
                sgWstr = CStr(sigma)
            Else
                sgWstr = sgWstr & "," & CStr(sigma)
            End If
        Next
        For iRope = nRope To 1 Step -1
            ' Diagonal lacing: slenderness is the diagonal length √(Lb² + B0²) over the smaller
            ' lacing radius, and the stress is the force over φ·Az.
            sigma = Val(GetSubStr(Ndstr, nRope - iRope + 1, ",")) / (yTable.GetSteelφ(iSteel, (Lb ^ 2 + B0 ^ 2) ^ 0.5 / Min(rzx, rzy)) * Az)
            If sgXstr = "" Then
                sgXstr = CStr(sigma)
            Else
                sgXstr = sgXstr & "," & CStr(sigma)
            End If
            ' Horizontal lacing uses B0 as its length.
            sigma = Val(GetSubStr(Nhstr, nRope - iRope + 1, ",")) / (yTable.GetSteelφ(iSteel, B0 / Min(rzx, rzy)) * Az)
            If sgHstr = "" Then
                sgHstr = CStr(sigma)
            Else
                sgHstr = sgHstr & "," & CStr(sigma)
            End If
            ' A single limb between lacing points uses the step Lb and the limbs-only area A − Ad,
            ' with the full column axial force.
            sigma = Val(GetSubStr(Nstr, nRope - iRope + 1, ",")) / (yTable.GetSteelφ(iSteel, Lb / Min(r1x, r1y)) * (A - Ad))
            If sgCstr = "" Then
                sgCstr = CStr(sigma)
            Else
                sgCstr = sgCstr & "," & CStr(sigma)
            End If
        Next

        ' The document is assembled strictly in order: a new document, the fixed template chapters
        ' with project info written after the first one, then the generated calculation sections
        ' appended at the end.
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")
            ' WriteProInfo writes into the current document right after template 101, so it must
            ' stay between these two inserts.
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102龙门架.docx")
            .InsertTemplateFile("201龙门架.docx")
            .InsertTemplateFile("301龙门架.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertTemplateFile("402龙门架.docx")
            .InsertTemplateFile("501龙门架.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("计算书：")
            .SetTitle4()
            .SetBoltDefault()
            ' nTitle starts at 0, so each increment before Change2Num yields the next section
            ' ordinal for the four calculation headings.
            nTitle += 1
            .InsertLineString(Change2Num(nTitle) & "、荷载计算")
            .SetTitle4()
            .InsertLineString("1.吊篮或吊盘自重力")
            ' Values are divided by 1000 only for display, so the printed kN match the N used in
            ' the calculations.
            .InsertLineString("G=k(Q+q)=" & CStr(kLoad) & "×(" & CStr(G1 / 1000) & "+" & CStr(Fw / 1000) & ")=" & CStr(G / 1000) & "kN")
            .InsertLineString("2.提重物时滑轮组引起的钢丝绳拉力")
            .InsertString("S=f")
            ' The subscript is written between switching to the subscript font and back to
            ' default; the same pattern recurs for every subscript and superscript below.
            .SetDownNoteFont()
            .InsertString("0")
            .SetDefault()
            .InsertLineString("×G=" & CStr(f0) & "×" & CStr(G / 1000) & "=" & CStr(S / 1000) & "kN")
            .InsertString("3.龙门架自重 G")
            .SetDownNoteFont()
            .InsertString("0")
            .SetDefault()
            .InsertLineString("=" & CStr(H0 / 1000) & "kN")
            .InsertLineString("4.风荷载为 Qw=" & CStr(Fw1) & "kN/m")
            .InsertLineString("5.每根揽风绳的自重力")
            ' The formula image is loaded from the bmp folder beside the running executable; the
            ' symbol list that follows explains it.
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 0, 0, True, True)
            .InsertString("其中 Ts")
            .InsertLineString(" ── 每根缆风绳自重力产生的张力(kN)；")
            .InsertLineString("        q ── 缆风绳单位长度自重力，取0.008kN/m；")
            .InsertLineString("        l ── 每根缆风绳长度，H/cosθ确定(m)；")
            .InsertLineString("        H ── 缆风绳所在位置的相对地面高度(m)；")
            .InsertString("       θ── 缆风绳与井架的夹角；")
            .InsertLineString("")
            .InsertLineString("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。")
            .InsertLineString("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为")
            ' Lists each level's height and Ts, converting the stored N back to kN with two
            ' decimals.
            For iRope = nRope To 1 Step -1
                .InsertString("H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertString("=" & GetSubStr(Jstr, iRope, ",") & "m —— Ts")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                ' Reads Tsstr at position nRope − iRope + 1, the same position it was appended at,
                ' so the height and tension on one line refer to the same rope.
                .InsertLineString("=" & Format(Val(GetSubStr(Tsstr, nRope - iRope + 1, ",")) / 1000, "0.00") & "kN；")
            Next
            .SetTitle4()
            .SetBoltDefault()
            nTitle += 1
            .InsertLineString(Change2Num(nTitle) & "、龙门架内力计算")
            .SetTitle4()
            .SetDefault()
            .InsertLineString("龙门架的内力计算主要是立柱的计算")
            .InsertLineString("1. 揽风绳与龙门架连接点的截面轴向力计算")
            .InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为")
            For iRope = nRope To 1 Step -1
                .WriteSpace(12)
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                .InsertString("N")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                ' Recomputes the cumulative rope tension for this level so the printed breakdown
                ' shows the same first term that went into Nstr.
                i = 0
                For jRope = nRope To iRope Step -1
                    i += c2dbl(GetSubStr(Tsstr, nRope - jRope + 1, ","))
                Next
                ' The printed expression mirrors the Nstr formula, with the height taken from Jstr
                ' in metres and H shown in thousands.
                .InsertLineString("=" & Format(i / 1000, "0.00") & "+[" & Format(G / 1000, "0.00") & "+" & Format(S / 1000, "0.00") & "+" & Format(H0 / H, "0.00") & "×(" & Format(H / 1000, "0.00") & "-" & GetSubStr(Jstr, iRope, ",") & ")]/2=" & Format(Val(GetSubStr(Nstr, nRope - iRope + 1, ",")) / 1000, "0.00") & "kN")
            Next
            .InsertLineString("2. 缀条的内力计算")
            If iLacing = 0 Then
                .InsertLineString("斜缀条的内力按下式计算")
                .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 0, 0, True, True)
            Else
                .InsertLineString("交叉斜缀条的内力按下式计算")
                .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 0, 0, True, True)
            End If
            .InsertLineString("水平缀条的内力按下式计算")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 0, 0, True, True)
            .InsertLineString("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 0, 0, True, True)
            .InsertString("     ")
            .InsertString("A──全部柱肢的毛截面面积(mm")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString(")")
            ' Prints the computed shear formula with the same numbers used for Vc.
            .InsertString("缀条 计算剪力 V=" & Format(fd, "0.00") & "×" & Format(A - Ad, "0.00") & "×(" & Format(fy, "0.00") & "/235)")
            .SetUpNoteFont()
            .InsertString("0.5")
            .SetDefault()
            .InsertLineString("/85=" & Format(Vc, "0.00") & "N=" & Format(Vc / 1000, "0.00") & "kN")
            .InsertString("实际剪力 V")
            .SetDownNoteFont()
            .InsertString(Format(nRope, "###0"))
            .SetDefault()
            .InsertString("=" & Format(cw, "0.00") & "×" & Format(B0, "0.00") & "×" & Format(H, "0.00") & "/(2×1000)")
            .InsertLineString("=" & Format(Vs / 1000, "0.00") & "kN")
            .InsertLineString("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:")
            For iRope = nRope To 1 Step -1
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                If iLacing = 0 Then
                    .InsertString("斜缀条 N")
                    .SetDownNoteFont()
                    .InsertString(Format(nRope - iRope + 1, "###0"))
                    .SetDefault()
                    ' The angle is printed in degrees after converting atan(Lb/B0) from radians.
                    .InsertString("=" & Format(Max(Vs, Vc) / 1000, "0.00") & "/(2×sin" & Format(Math.Atan(Lb / B0) * 180 / PI, "0.00") & "°)")
                Else
                    .InsertString("交叉斜缀条 N")
                    .SetDownNoteFont()
                    .InsertString(Format(nRope - iRope + 1, "###0"))
                    .SetDefault()
                    .InsertString("=" & Format(Max(Vs, Vc) / 1000, "0.00") & "/(4×sin" & Format(Math.Atan(Lb / B0) * 180 / PI, "0.00") & "°)")
                End If
                .InsertLineString("=" & Format(Val(GetSubStr(Ndstr, nRope - iRope + 1, ",")) / 1000, "0.00") & "kN")
                .InsertString("横缀条 N")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertString("=" & Format(Max(Vs, Vc) / 1000, "0.00") & "/2")
                .InsertLineString("=" & Format(Val(GetSubStr(Nhstr, nRope - iRope + 1, ",")) / 1000, "0.00") & "kN")
            Next
            .InsertLineString("")
            .SetTitle4()
            .SetBoltDefault()
            nTitle += 1
            .InsertLineString("")
            .InsertLineString(Change2Num(nTitle) & "、龙门架截面验算")
            .SetTitle4()
            .InsertLineString("1. 格构式构件强度按下式验算")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 0, 0, True, True)
            ' Strength check per level: prints the formula with Nstr, A, the fixed moments and
            ' moduli, then compares sgstr with fd.
            For iRope = nRope To 1 Step -1
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                .InsertString("σ")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertString("=" & Format(GetSubStr(Nstr, nRope - iRope + 1, ","), "0.00") & "/" & Format(A, "0.00") & "+" & Format(MomX, "0.00") & "/" & Format(Wx, "0.00") & "+" & Format(MomY, "0.00") & "/" & Format(Wy, "0.00"))
                .InsertString("=" & Format(GetSubStr(sgstr, nRope - iRope + 1, ","), "0.00") & "N/mm")
                .SetUpNoteFont()
                .InsertString("2")
                .InsertLineString("")
                .SetDefault()
                ' A stress strictly above fd fails; a stress equal to fd is reported as passing.
                If c2dbl(GetSubStr(sgstr, nRope - iRope + 1, ",")) > fd Then
                    .InsertString("计算强度大于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("不满足要求！")
                Else
                    .InsertString(" 计算强度小于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("满足要求！")
                End If
                .SetDefault()
            Next
            .InsertLineString("")
            .InsertLineString("2. 格构式构件整体稳定性验算")
            .InsertLineString("先根据立柱截面特征按下式计算几何特征:")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 0, 0, True, True)
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 0, 0, True, True)
            .InsertString("经过计算,立柱的折算长细比 ")
            .InsertString("λ")
            .SetDownNoteFont()
            .InsertString("ox")
            .SetDefault()
            .InsertLineString("=" & Format(lambdaOx, "0.00"))
            .InsertString("构件稳定系数由折算长细比,由")
            .InsertString("λ")
            .SetDownNoteFont()
            .InsertString("ox")
            .SetDefault()
            .InsertString("查表得：")
            .InsertString("φ")
            .SetDownNoteFont()
            .InsertString("x")
            .SetDefault()
            .InsertLineString("=" & Format(phiX, "0.0000"))
            .InsertLineString("根据下式验算构件整体稳定性:")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 0, 0, True, True)
            .InsertLineString("式中  N──所计算段范围内的轴心压力(N)")
            .InsertString("     φ")
            .SetDownNoteFont()
            .InsertString("x")
            .SetDefault()
            .InsertLineString("     ──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定")
            .InsertString("     M")
            .SetDownNoteFont()
            .InsertString("x")
            .SetDefault()
            .InsertLineString("     ──所计算构件段范围内的最大弯矩(N.mm)")
            .InsertString("     W")
            .SetDownNoteFont()
            .InsertString("1x")
            .SetDefault()
            .InsertString("     ──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得:W")
            .SetDownNoteFont()
            .InsertString("1x")
            .SetDefault()
            ' W1x is printed in mm³; for four limbs it equals Wx, for three limbs it is A·B0.
            .InsertString("=" & Format(W1x, "0.00") & "mm")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            .InsertLineString("")
            .InsertString("     N")
            .SetDownNoteFont()
            .InsertString("Ex")
            .SetDefault()
            .InsertString("──欧拉临界力  N")
            .SetDownNoteFont()
            .InsertString("Ex")
            .SetDefault()
            ' π² is printed rounded to two decimals, while NEx used the full value, so a hand
            ' check of the printed numbers differs slightly in the last digits.
            .InsertString("=" & Format(PI ^ 2, "0.00") & "×2.1×10")
            .SetUpNoteFont()
            .InsertString("5")
            .SetDefault()
            .InsertString("×" & Format(A, "0.00") & "/" & Format(lambdaOx, "0.00"))
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString("=" & Format(NEx / 1000, "0.00") & "kN")
            .InsertString("     E──钢材弹性模量,取 2.1×10")
            .SetUpNoteFont()
            .InsertString("5")
            .SetDefault()
            .InsertString("N/mm")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString("")
            .InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为")
            For iRope = nRope To 1 Step -1
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                .InsertString("σ")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                ' The printed φ is rounded to two decimals here, while sgWstr was computed with
                ' the unrounded phiX.
                .InsertString("=" & Format(GetSubStr(Nstr, nRope - iRope + 1, ","), "0.00") & "/(" & Format(phiX, "0.00") & "×" & Format(A, "0.00") & ")+" & Format(MomX, "0.00") & "/[" & Format(W1x, "0.00") & "×(1-" & Format(phiX, "0.00") & "×" & Format(GetSubStr(Nstr, nRope - iRope + 1, ","), "0.00") & "/" & Format(NEx, "0.00") & ")]")
                .InsertString("=" & Format(GetSubStr(sgWstr, nRope - iRope + 1, ","), "0.00") & "N/mm")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertLineString("")
                If c2dbl(GetSubStr(sgWstr, nRope - iRope + 1, ",")) > fd Then
                    .InsertString(" 计算强度大于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("不满足要求！")
                Else
                    .InsertString("计算强度小于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("满足要求！")
                End If
                .SetDefault()
            Next
            .InsertLineString("")
            .InsertLineString("3. 缀条的稳定性和刚度按下式验算")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
            .InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
            For iRope = nRope To 1 Step -1
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                If iLacing = 0 Then
                    .InsertString("斜缀条 σ")
                Else
                    .InsertString("交叉缀条 σ")
                End If
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                ' The stability factor is looked up again for display with the same arguments as
                ' in the stress loop, so it matches the value used for sgXstr.
                .InsertString("=" & Format(GetSubStr(Ndstr, nRope - iRope + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(iSteel, (Lb ^ 2 + B0 ^ 2) ^ 0.5 / Min(rzx, rzy)), "0.00") & "×" & Format(Az, "0.00"))
                .InsertString(")=" & Format(GetSubStr(sgXstr, nRope - iRope + 1, ","), "0.00") & "N/mm")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertLineString("")
                If c2dbl(GetSubStr(sgXstr, nRope - iRope + 1, ",")) > fd Then
                    .InsertString("计算强度大于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("不满足强度要求！")
                Else
                    .InsertString(" 计算强度小于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("满足强度要求！")
                End If
                .SetDefault()
                .InsertLineString("")
                ' Stiffness check: slenderness above 150 fails, exactly 150 passes.
                If (Lb ^ 2 + B0 ^ 2) ^ 0.5 / Min(rzx, rzy) > 150 Then
                    .InsertString("λ=" & Format((Lb ^ 2 + B0 ^ 2) ^ 0.5 / Min(rzx, rzy), "0.00") & "大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",不满足刚度度要求！")
                Else
                    .InsertString("λ=" & Format((Lb ^ 2 + B0 ^ 2) ^ 0.5 / Min(rzx, rzy), "0.00") & "不大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",满足刚度度要求！")
                End If
                .SetDefault()
                .InsertString("横缀条 σ")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .SetDefault()
                .InsertString("=" & Format(GetSubStr(Nhstr, nRope - iRope + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(iSteel, B0 / Min(rzx, rzy)), "0.00") & "×" & Format(Az, "0.00"))
                .InsertString(")=" & Format(GetSubStr(sgHstr, nRope - iRope + 1, ","), "0.00") & "N/mm")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertLineString("")
                If c2dbl(GetSubStr(sgHstr, nRope - iRope + 1, ",")) > fd Then
                    .InsertString("计算强度大于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("不满足强度要求！")
                Else
                    .InsertString("计算强度小于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("满足强度要求！")
                End If
                .SetDefault()
                .InsertLineString("")
                ' The horizontal lacing slenderness is B0 over the smaller lacing radius, checked
                ' against the same limit of 150.
                If B0 / Min(rzx, rzy) > 150 Then
                    .InsertString("λ=" & Format(B0 / Min(rzx, rzy), "0.00") & "大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",不满足刚度度要求！")
                Else
                    .InsertString("λ=" & Format(B0 / Min(rzx, rzy), "0.00") & "不大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",满足刚度度要求！")
                End If
                .SetDefault()
            Next
            .InsertLineString("4. 立柱中单根立杆的稳定性和刚度按下式验算")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
            .InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
            For iRope = nRope To 1 Step -1
                .InsertString("第")
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .InsertString("道 H")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                .InsertLineString("=" & GetSubStr(Jstr, iRope, ",") & "m ")
                .InsertString("σ")
                .SetDownNoteFont()
                .InsertString(Format(nRope - iRope + 1, "###0"))
                .SetDefault()
                ' Single-limb check: axial force over φ·(A − Ad), with φ from Lb over the smaller
                ' limb radius.
                .InsertString("=" & Format(GetSubStr(Nstr, nRope - iRope + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(iSteel, Lb / Min(r1x, r1y)), "0.00") & "×" & Format(A - Ad, "0.00"))
                .InsertString(")=" & Format(GetSubStr(sgCstr, nRope - iRope + 1, ","), "0.00") & "N/mm")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertLineString("")
                If c2dbl(GetSubStr(sgCstr, nRope - iRope + 1, ",")) > fd Then
                    .InsertString("计算强度大于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("不满足强度要求！")
                Else
                    .InsertString("计算强度小于205N/mm")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString("，")
                    .SetColorDefault()
                    .InsertLineString("满足强度要求！")
                End If
                .SetDefault()
                .InsertLineString("")
                ' Limb slenderness uses only the step Lb, so a larger step or a smaller limb
                ' section raises it.
                If Lb / Min(r1x, r1y) > 150 Then
                    .InsertString("λ=" & Format(Lb / Min(r1x, r1y), "0.00") & "大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",不满足刚度度要求！")
                Else
                    .InsertString("λ=" & Format(Lb / Min(r1x, r1y), "0.00") & "不大于允许长细比150")
                    .SetColorDefault()
                    .InsertLineString(",满足刚度度要求！")
                End If
                .SetDefault()
            Next
            nTitle += 1
            .SetTitle4()
            .SetBoltDefault()
            .InsertLineString("")
            .InsertLineString(Change2Num(nTitle) & "、缆风绳受力计算")
            .SetTitle4()
            .InsertLineString("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为")
            ' Design rope force is the largest horizontal support force in the fixed list "10,15"
            ' in kN, scanning only the first nRope entries; with one rope only 10 is considered.
            i = 0
            For iRope = 1 To nRope
                If i < c2dbl(GetSubStr(Fxstr, iRope, ",")) Then i = c2dbl(GetSubStr(Fxstr, iRope, ","))
            Next
            ' The rope force is the horizontal force over sinθ, e.g. 15/sin45° ≈ 21.21 kN.
            Fg = i / Math.Sin(theta * PI / 180)
            ' Allowable force is Fg·α/K, e.g. 21.21·0.85/3.5 ≈ 5.15 kN.
            FgAllow = Fg * alpha / Ksafe
            .InsertLineString("    Fg=" & Format(i, "0.00") & "/sin" & Format(theta, "0.00") & "°=" & Format(Fg, "0.00") & "kN")
            .InsertLineString("缆风绳的允许应力按下式计算")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 0, 0, True, True)
            .InsertLineString("其中 [Fg]──缆风绳的容许拉力(kN)；")
            .InsertLineString("     Fg──缆风绳的钢丝破断拉力总和(kN)；")
            .InsertString("     计算中可以近似计算Fg=0.5d")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("，d为缆风绳直径(mm)；")
            .InsertLineString("")
            .InsertString("     α──缆风绳之间的荷载不均匀系数,取" & Format(alpha, "0.00"))
            .InsertLineString("")
            .InsertLineString("     K──缆风绳使用安全系数,取" & Format(Ksafe, "0.00"))
            .InsertLineString("经过计算: [Fg]=" & Format(FgAllow, "0.00") & "kN")
            ' The minimum diameter comes from a breaking force 0.5·d² of at least K·Fg/α, so d =
            ' √(2·K·Fg/α). With Fg = 21.21 kN, K = 3.5 and α = 0.85, d = 13.22 mm.
            .InsertLineString("缆风绳的最小直径必须大于" & Format((Fg * Ksafe / alpha * 2) ^ 0.5, "0.00") & "mm,才能满足要求")
            .InsertLineString("")
            .SetDefault()
            .SetDefault()
            ' The finished document is saved under a fixed name, so each run produces the same
            ' file name.
            .SaveDoc("龙门架施工方案")
        End With
        ' Writes the elapsed-seconds timer to the debug output after saving.
        Debug.Print("b:" & CStr(DateAndTime.Timer))
    End Sub
End Class
