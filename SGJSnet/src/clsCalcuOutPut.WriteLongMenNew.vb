' Builds a strength calculation report for a 龙门架 (gantry hoist) lattice column and its guy ropes.
' Inputs come from Data, are scaled to N and mm, and feed section properties for a three- or
' four-chord column. From these the code works out, for each guy rope, the axial force, batten
' forces, stresses and slenderness. Results are kept per stay as comma-joined strings ordered from
' the top stay down. The report part reads them back by position E1 - i_no + 1 as it writes a Word
' document through WordApp, so every calculation loop has to finish before the writing starts. All
' stress checks compare against EA (205) and all slenderness checks against 150.
Partial Public Class clsCalcuOutPut
    ''' <summary>
    ''' Takes no arguments; it reads Data, yTable and the template paths strFile1 to strFile3, and
    ''' its result is the document saved at the end.
    ''' </summary>
    Private Sub WriteLongMenNew()
        Dim i_no As Integer
        Dim secNo As Integer
        Dim XB_1 As Double
        Dim IED As Integer
        Dim fai, N, L, Nx, Nw, Nss, Afg, Qw, NOL1, NOV2, NOV3 As Double
        Dim M_top, M_mid, yF1, yF2 As Double
        ' These strings each hold one value per stay, separated by commas; positions are filled in
        ' top-to-bottom order, and GetSubStr reads them back by that position.
        Dim t2, dfg, te, tel, te1, t3, t1, tv, dfg2, tle, hjk, hjkul, yai As String
        Dim hgw As String = ""
        ' Each list has to start empty, because every append step checks for "" to decide whether
        ' to add a leading comma.
        tle = ""
        t1 = ""
        tel = ""
        t2 = ""
        te1 = ""
        te = ""
        tv = ""
        yai = ""
        hjk = ""
        hjkul = ""
        te = ""
        tel = ""
        te1 = ""
        tv = ""
        tle = ""
        hjk = ""
        ' Weights read here are multiplied by 1000 just below, and the report divides by 1000
        ' again before printing them with "kN".
        N = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架自重", "")))
        Nx = c2dbl(Data.getdata(Data.FindValue("龙门架最大起重荷载", "")))
        Nw = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮自重", "")))
        L = c2dbl(Data.getdata(Data.FindValue("龙门架架设高度", "")))
        NOL1 = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架步距", "")))
        ' From here on N, Nw and Nx are in N; every later force formula and every /1000 in the
        ' report depends on this scaling, e.g. a frame weight of 30 becomes 30000.
        N = N * 1000
        Nw = Nw * 1000
        Nx = Nx * 1000
        Dim YYZ1, YYZ2, YYZ4 As Double
        Dim kaish As Integer
        YYZ1 = c2dbl(Data.getdata(Data.FindValue("龙门架三角形边长", "")))
        ' L, NOL1 and YYZ1 are scaled to mm here, while the heights in t2 stay in m and are
        ' multiplied by 1000 only where they enter a formula.
        L = L * 1000
        NOL1 = NOL1 * 1000
        YYZ1 = YYZ1 * 1000
        NOV2 = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸长", "")))
        NOV3 = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸宽", "")))
        Dim li1, Nou1, f As Double
        Dim E1, ks, off1, gjzmk, jiaj As Integer

        ' f multiplies the factored basket load Phl to give the rope pull Pxf.
        f = c2dbl(Data.getdata(Data.FindValue("龙门架滑轮组引出绳拉力系数", "")))
        Qw = c2dbl(Data.getdata(Data.FindValue("龙门架风荷载", "")))
        ' YYZ2 is an angle in degrees; it is converted with PI / 180 everywhere it reaches Cos or
        ' Sin.
        YYZ2 = c2dbl(Data.getdata(Data.FindValue("龙门架揽风绳与井架夹角", "")))
        li1 = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        ' E1 sets how many entries of t2 are used and how many times each per-stay loop runs; with
        ' 0, every loop is skipped, the lists stay empty and the report prints no stay rows.
        E1 = Int(Val(Data.getdata(Data.FindValue("龙门架缆风绳道数", ""))))
        YYZ4 = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳试用安全系数", "")))
        ' t2 is kept as the raw comma-separated height list and read at index i_no, so the last
        ' height in the list is treated as stay 1, the top one.
        t2 = Data.getdata(Data.FindValue("龙门架缆风绳的高度", ""))
        ' ks (chords) and off1 (battens) choose how the section is obtained: 3 means dfg or dfg2
        ' holds a tube given as D×t, and any other value means a yTable lookup by model name.
        ks = Val(Data.getdata(Data.FindValue("龙门架立杆截面特征", "")))
        dfg = Data.getdata(Data.FindValue("龙门架立杆工字钢型号", ""))
        ' kaish 0 gives a single diagonal batten per face; any other value means crossed battens,
        ' which doubles the batten area and halves the diagonal force.
        kaish = Val(Data.getdata(Data.FindValue("龙门架缀条方案", "")))
        off1 = Val(Data.getdata(Data.FindValue("龙门架缀条截面特征", "")))
        dfg2 = Data.getdata(Data.FindValue("龙门架缀条工字钢型号", ""))

        ' gjzmk is the steel entry plus one; it is passed to every GetSteelφ call, both for the
        ' column and for each member.
        gjzmk = Int(Val(Data.getdata(Data.FindValue("龙门架钢材", "")))) + 1
        '//格构式构件截面形式:
        jiaj = Int(Val(Data.getdata(Data.FindValue("格构柱截面形式", ""))))
        ' jiaj (read just above) decides whether the section has four chords (0) or three
        ' (anything else); this choice switches the area, inertia and slenderness formulas below.
        Dim E3, Afy, Dz, Tz, Afz, Rzx, Rzy, A1Zy, Aly, A1Zx, A1Lx, A1jh As Double

        ' For table sections, Afg is the area, A1Zx and A1Zy are the radii, A1Lx and Aly the
        ' inertias, and A1Jh is the offset subtracted at the inertia step below.
        If ks <> 3 Then
            Afg = yTable.GetModelSteelA(dfg)
            A1Zx = yTable.GetModelSteelHuiZhuan(dfg)
            A1Zy = yTable.GetModelSteelHuiZhuanY(dfg)
            A1Lx = yTable.GetModelSteelGuanXinJu(dfg)
            Aly = yTable.GetModelSteelGuanXinJuY(dfg)
            A1jh = yTable.GetModelSteelZhongXin(dfg)
        Else
            ' dfg is split on "×" into outer diameter and wall. For 48×3.5 the inner diameter is
            ' 41, the area is π(48²−41²)/4 ≈ 489.3 and the radius is √(48²+41²)/4 ≈ 15.78, used
            ' for both axes; A1jh becomes 24.
            E3 = c2dbl(GetSubStr(dfg, 1, "×"))
            Afy = c2dbl(GetSubStr(dfg, 2, "×"))
            Afg = PI * E3 ^ 2 / 4 - PI * (E3 - 2 * Afy) ^ 2 / 4
            Aly = (E3 ^ 4 - (E3 - 2 * Afy) ^ 4) * PI / 64
            A1Lx = Aly
            A1Zx = Math.Sqrt(E3 * E3 + (E3 - 2 * Afy) * (E3 - 2 * Afy)) / 4
            A1Zy = A1Zx
            A1jh = E3 / 2
        End If
        ' Battens need only the area and the radii, because each one is checked as a single
        ' member; a tube here is parsed just like the chord above.
        If off1 <> 3 Then
            Afz = yTable.GetModelSteelA(dfg2)
            Rzx = yTable.GetModelSteelHuiZhuan(dfg2)
            Rzy = yTable.GetModelSteelHuiZhuanY(dfg2)
        Else
            Dz = c2dbl(GetSubStr(dfg2, 1, "×"))
            Tz = c2dbl(GetSubStr(dfg2, 2, "×"))
            Afz = PI * Dz ^ 2 / 4 - PI * (Dz - 2 * Tz) ^ 2 / 4
            Rzx = Math.Sqrt(Dz * Dz + (Dz - 2 * Tz) * (Dz - 2 * Tz)) / 4
            Rzy = Rzx
        End If

        ' Nou1 is the whole section area and Nss the batten part of it, so Nou1 − Nss is the chord
        ' area alone. With four faces, Afg 489.3, Afz 300 and crossed battens: Nou1 = 1957.2 +
        ' 2400 = 4357.2 and Nss = 2400.
        If jiaj = 0 Then
            If kaish = 0 Then
                Nou1 = 4 * Afg + Afz * 4   '//揽风绳与立柱连接处横截面的面
                Nss = Afz * 4   '//揽风绳与立柱连接处横截面的缀条总面积
            Else
                Nou1 = 4 * Afg + Afz * 2 * 4   '//揽风绳与立柱连接处横截面的面
                Nss = Afz * 4 * 2   '//揽风绳与立柱连接处横截面的缀条总面积
            End If
        Else
            If kaish = 0 Then
                Nou1 = 3 * Afg + Afz * 3   '//揽风绳与立柱连接处横截面的面
                Nss = Afz * 3   '//揽风绳与立柱连接处横截面的缀条总面积
            Else
                Nou1 = 3 * Afg + Afz * 2 * 3   '//揽风绳与立柱连接处横截面的面
                Nss = Afz * 3 * 2   '//揽风绳与立柱连接处横截面的缀条总面积
            End If
        End If
        Dim NkJx As Double
        Dim NKSG As Double
        ' NkJx is a fixed bending term, the same for every stay; the strength check divides it by
        ' yF1 and the stability check by Q234.
        NkJx = 1000000   '//堆物荷载
        ' With NKSG at 0, the NKSG / yF2 term adds nothing to the strength result, yet it is still
        ' printed in the formula.
        NKSG = 0
        If jiaj = 0 Then            '//截面形状
            ' YYZ1 / 2 − A1jh is the lever arm of each chord; for a 48 tube on a 500 side it is
            ' 250 − 24 = 226, and each chord adds its own inertia plus Afg × 226².
            M_top = 4 * (Max(A1Lx, Aly) + Afg * (YYZ1 / 2 - A1jh) ^ 2) '//截面对 7轴的惯性矩=各个角钢的惯性矩+各个角钢的面积乘以各个角钢到7轴的距离的平方
            M_mid = M_top   '//截面对 8轴的惯性矩=各个角钢的惯性矩+各个角钢的面积乘以各个角钢到8轴的距离的平方

            ' Dividing by half the side gives the modulus used in the strength check; for example,
            ' M_top 1.0e8 on a side of 500 gives yF1 = 4.0e5.
            yF1 = 2 * M_top / YYZ1   '//截面 7轴的惯性矩
            yF2 = yF1   '//截面 8轴的惯性矩

        Else
            ' In the three-chord branch the two axes differ, so yF1 and yF2 are worked out
            ' separately, each with its own distance to the extreme chord.
            M_top = 3 * A1Lx + 6 * Afg * (YYZ1 * Math.Sqrt(3) / 6) ^ 2  ' //截面对主轴的惯性矩
            M_mid = 3 * Aly + 2 * Afg * (YYZ1 / 2) ^ 2  '//截面对虚轴 8轴的惯性矩
            yF1 = 2 * M_top / YYZ1   '//截面 7轴的惯性矩
            yF2 = M_mid / (Math.Sqrt(3) * YYZ1 / 3)    '//截面 8轴的惯性矩

        End If
        Dim EA As Double
        Dim Nd As Double
        Dim Pt As Double
        Dim hui1 As Double
        Dim Plx As Double
        Dim Phl As Double
        Dim Nzt As Double

        ' EA is also the limit in every verdict below, while the "205" in the printed verdict text
        ' is a literal, so changing EA does not change that text.
        EA = 205   '//钢材的抗拉强度
        Nd = 205   '//钢材的抗拉强度
        ' hui1 is the coefficient in the actual shear Pt below.
        hui1 = 0.45
        Dim f1 As Double
        Dim Pxf As Double
        ' t3 is a fixed two-entry list; only the guy rope section reads it, and there it takes the
        ' largest entry as the horizontal force.
        t3 = "10,15"
        f1 = 1.2   '安全系数	
        ' Phl is the factored basket and load weight: Nw 5 kN and Nx 10 kN give 1.2 × 15000 =
        ' 18000 N, and with f = 1.1, Pxf becomes 19800 N.
        Phl = f1 * (Nw + Nx)
        Pxf = f * Phl

        ' Plx is the computed shear, based on the chord area only. With a chord area of 1957.2 and
        ' Nd 205: 205 × 1957.2 × √(205/235) / 85 ≈ 4409 N.
        Plx = EA * (Nou1 - Nss) * Math.Sqrt(Nd / 235) / 85
        ' Pt is the actual shear: with YYZ1 500 and L 30000 it is 0.45 × 500 × 30000 / 2000 = 3375
        ' N. The batten forces use the larger of Pt and Plx.
        Pt = hui1 * YYZ1 * L / 2000
        ' Counting i_no down from E1 makes position E1 − i_no + 1 run 1, 2, …, so the first value
        ' stored belongs to the last height in t2.
        For i_no = E1 To 1 Step -1
            ' This is the rope self-weight tension for this stay: 0.008 × H × 1000 × 300 / (8 cos
            ' θ). For H 20 m and θ 45°, 48000 / 5.657 ≈ 8485 N, later printed as 8.49 kN.
            fai = 0.008 * Val(GetSubStr(t2, i_no, ",")) * 1000 * 300 / (Math.Cos((YYZ2) * PI / 180) * 8) '//计算第n道自牵引力
            If t1 = "" Then
                t1 = Format(fai, "0.00")
            Else
                t1 = t1 & "," & fai
            End If
            ' fai is reset and then gets the t1 entries 1 to E1 − i_no + 1, which are this stay
            ' and every stay above it. With t2 "10,20", the first pass sums only H 20, and the
            ' second pass sums H 20 and H 10.
            fai = 0
            For IED = E1 To i_no Step -1
                fai = fai + c2dbl(GetSubStr(t1, E1 - IED + 1, ","))
            Next

            ' This adds half of Phl + Pxf plus the frame weight above the stay, N / L × (L − H ×
            ' 1000). N 30000, L 30000 and H 20 give 10000, so the added term is (18000 + 19800 +
            ' 10000) / 2 = 23900.
            fai = fai + (Phl + Pxf + N / L * (L - Val(GetSubStr(t2, i_no, ",")) * 1000)) / 2 '//计算每一道上的各道缆风力总和

            If te = "" Then
                te = Format(fai, "0.00")
            Else
                te = te & "," & fai
            End If
            ' The diagonal force does not depend on the stay, so every entry of te1 is the same.
            ' With NOL1 1000 and YYZ1 500 the angle is atan 2 ≈ 63.43°, and 4409 / (2 × 0.894) ≈
            ' 2465 N.
            If kaish = 0 Then
                Nzt = Max(Pt, Plx) / (2 * Math.Sin((Math.Atan(NOL1 / YYZ1))))
            Else
                Nzt = Max(Pt, Plx) / (4 * Math.Sin(Math.Atan(NOL1 / YYZ1)))
            End If

            If te1 = "" Then
                te1 = Format(Nzt, "0.00")
            Else
                te1 = te1 & "," & Format(Nzt, "0.00")
            End If

            ' The horizontal batten takes half of the larger shear, e.g. 4409 / 2 ≈ 2204 N; this
            ' too is the same for every stay.
            Nzt = Max(Pt, Plx) / 2

            If tel = "" Then
                tel = Nzt
            Else
                tel = tel & "," & Nzt
            End If
        Next

        ' fai is reused here as the column's radius of gyration for lamb; for four chords on a 500
        ' side it is 215, which gives lamb = 30000 / 215 ≈ 139.5.
        If jiaj = 0 Then
            '//截面为四边形
            fai = 0.43 * YYZ1
        Else
            '//截面为三角形 
            '//计算柱高
            '//交叉柱间距
            fai = YYZ1 / ((2.449489742783178))
        End If


        Dim limi1 As Double
        Dim lamb As Double
        Dim faiX As Double
        Dim Nx_qz As Double
        Dim Q234 As Double
        lamb = L / fai

        If jiaj = 0 Then
            ' The converted slenderness adds the batten term to lamb². With Nou1 4357.2 and Nss
            ' 2400: 40 × 4357.2 / 1200 ≈ 145.2, and √(139.5² + 145.2) ≈ 140.0.
            limi1 = (lamb ^ 2 + 40 * Nou1 / (Nss / 2)) ^ 0.5
            ' In the four-chord case Q234 is M_top / (YYZ1 / 2), the same value as yF1; the
            ' three-chord branch uses Nou1 × YYZ1 instead.
            Q234 = M_top / (YYZ1 / 2)

        Else
            limi1 = (lamb ^ 2 + 42 * Nou1 / (Nss * (3 / 2 - Math.Cos(0.5235983333333333) ^ 2))) ^ 0.5
            Q234 = Nou1 * YYZ1
        End If

        '// 格构立柱的稳定系数
        faiX = yTable.GetSteelφ(gjzmk, limi1)
        ' Nx_qz is the Euler load in N, and its constant equals the product printed at the Euler
        ' line of the report. With Nou1 4357.2 and limi1 140.0 it is about 460600 N.
        Nx_qz = 2.0726134229010001E+06 * Nou1 / (limi1 * limi1)
        ' This loop turns each stay's axial force from te into a strength stress (tle) and a
        ' stability stress (yai), stored in the same top-down order.
        For i_no = E1 To 1 Step -1
            ' Strength is N / A + M / W + 0. For the top stay, N = 8485 + 23900 = 32385, which
            ' gives 32385 / 4357.2 + 1e6 / 4e5 ≈ 7.43 + 2.5 = 9.93.
            XB_1 = Val(GetSubStr(te, E1 - i_no + 1, ",")) / Nou1 + NkJx / yF1 + NKSG / yF2
            If tle = "" Then
                tle = XB_1
            Else
                tle = tle & "," & XB_1
            End If

            ' Stability is N / (φA) plus the moment amplified by 1 / (1 − φN / Nx_qz); that
            ' divisor shrinks toward zero as φN approaches Nx_qz, which makes the term grow
            ' without bound.
            XB_1 = Val(GetSubStr(te, E1 - i_no + 1, ",")) / (faiX * Nou1) + NkJx / (Q234 * (1 - (faiX * Val(GetSubStr(te, E1 - i_no + 1, ","))) / Nx_qz))
            If yai = "" Then
                yai = XB_1
            Else
                yai = yai & "," & XB_1
            End If
        Next

        '//计算揽风绳的轴力及缀条内力及刚度
        For i_no = E1 To 1 Step -1
            '// Pb.X1
            XB_1 = Val(GetSubStr(te1, E1 - i_no + 1, ",")) / (yTable.GetSteelφ(gjzmk, Math.Pow(NOL1 ^ 2 + YYZ1 ^ 2, 0.5) / Min(Rzx, Rzy)) * Afz)
            ' hgw holds the diagonal batten stress: the force from te1 over φ × Afz, where φ comes
            ' from the diagonal length √(NOL1² + YYZ1²) divided by the smaller batten radius.
            If hgw = "" Then
                hgw = XB_1
            Else
                hgw = hgw & "," & XB_1
            End If

            '// Pb.H1

            XB_1 = Val(GetSubStr(tel, E1 - i_no + 1, ",")) / (yTable.GetSteelφ(gjzmk, YYZ1 / Min(Rzx, Rzy)) * Afz)
            ' hjk holds the horizontal batten stress, with φ from slenderness YYZ1 over the
            ' smaller batten radius.
            If hjk = "" Then
                hjk = XB_1
            Else
                hjk = hjk & "," & XB_1
            End If

            '// Pb.P1
            XB_1 = Val(GetSubStr(te, E1 - i_no + 1, ",")) / (yTable.GetSteelφ(gjzmk, NOL1 / Min(A1Zx, A1Zy)) * (Nou1 - Nss))
            If hjkul = "" Then
                hjkul = XB_1
            Else
                hjkul = hjkul & "," & XB_1
            End If

        Next


        ' The order of these calls sets the order of content in the document: the first template,
        ' then the project information from WriteProInfo, then the other two templates, then the
        ' calculations.
        Dim o3 As clsWordNewApp = WordApp
        o3.initDoc("未命名专项方案")

        o3.InsertTemplateFile(strFile1)
        WriteProInfo()

        o3.SetDefault()

        o3.InsertTemplateFile(strFile2)


        o3.SetDefault()

        o3.InsertTemplateFile(strFile3)

        o3.SetTitle3()
        o3.InsertLineString(("计算书："))
        o3.SetTitle4()
        o3.SetBoltDefault()

        '---------------1、荷载计算-------------------------
        secNo = secNo + 1

        ' secNo is a local starting at 0, so the four sections are numbered 1 to 4 through
        ' Change2Num.
        o3.InsertLineString(Change2Num(secNo) + "、荷载计算")
        o3.SetTitle4()
        o3.InsertLineString("1.吊篮或吊盘自重力")

        ' Values are printed back in kN by dividing the N figures by 1000; f1 is printed as it is.
        o3.InsertLineString("G=k(Q+q)=" & f1 & "×(" & (Nw / 1000) & "+" & (Nx / 1000) & ")=" & (Phl / 1000) & "kN")

        o3.InsertLineString("2.提重物时滑轮组引起的钢丝绳拉力")
        ' Subscripts follow the pattern InsertString, SetDownNoteFont, the subscript text, then
        ' SetDefault; leaving out SetDefault would keep the text that follows in subscript.
        o3.InsertString("S=f")
        o3.SetDownNoteFont()
        o3.InsertString("0")
        o3.SetDefault()
        o3.InsertLineString("×G=" & (f) & "×" & (Phl / 1000) & "=" & (Pxf / 1000) & "kN")
        o3.InsertString("3.龙门架自重 G")
        o3.SetDownNoteFont()
        o3.InsertString("0")
        o3.SetDefault()
        o3.InsertLineString("=" & (N / 1000) & "kN")
        o3.InsertLineString("4.风荷载为 Qw=" & (Qw) & "kN/m")


        o3.InsertLineString("5.每根揽风绳的自重力")

        ' Formula pictures are loaded from the bmp folder under the application directory.
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 0, 0, True, True)
        o3.InsertString("其中 Ts")
        o3.InsertLineString(" ── 每根缆风绳自重力产生的张力(kN)；")
        o3.InsertLineString("        q ── 缆风绳单位长度自重力，取0.008kN/m；")
        o3.InsertLineString("        l ── 每根缆风绳长度，H/cosθ确定(m)；")
        o3.InsertLineString("        H ── 缆风绳所在位置的相对地面高度(m)；")
        o3.InsertString("       θ── 缆风绳与井架的夹角；")
        o3.InsertLineString("")
        o3.InsertLineString("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。")
        o3.InsertLineString("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为")
        ' Each row uses the label E1 − i_no + 1 and the height at t2 index i_no, matching the
        ' position at which that stay's t1 value was stored.
        For i_no = E1 To 1 Step -1
            o3.InsertString("H")
            o3.SetDownNoteFont()
            o3.InsertString(Format(E1 - i_no + 1, "###0"))
            o3.SetDefault()
            o3.InsertString("=" & GetSubStr(t2, i_no, ",") & "m —— Ts")
            o3.SetDownNoteFont()
            o3.InsertString(Format(E1 - i_no + 1, "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & Format((Val(GetSubStr(t1, E1 - i_no + 1, ",")) / 1000), "0.00") & "kN；")
        Next
        o3.SetTitle4()
        o3.SetBoltDefault()
        secNo = secNo + 1
        o3.InsertLineString(Change2Num(secNo) + "、龙门架内力计算")
        o3.SetTitle4()
        o3.SetDefault()
        o3.InsertLineString("龙门架的内力计算主要是立柱的计算")
        o3.InsertLineString("1. 揽风绳与龙门架连接点的截面轴向力计算")
        o3.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为")

        ' The cable sum is recomputed in each row so that it can be shown as the first term; the
        ' final value is read from te rather than from this sum.
        For i_no = E1 To 1 Step -1
            o3.WriteSpace(12)
            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            o3.InsertString("N")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            fai = 0

            For IED = E1 To i_no Step -1
                fai = fai + c2dbl(GetSubStr(t1, E1 - IED + 1, ","))
            Next

            ' N / L is in N per mm, which is the same number in kN per m, so it pairs with the
            ' lengths printed here in m.
            o3.InsertLineString("=" & Format(fai / 1000, "0.00") & "+[" & Format((Phl / 1000), "0.00") & "+" & Format((Pxf / 1000), "0.00") & "+" & Format((N / L), "0.00") & "×(" & Format((L / 1000), "0.00") & "-" & GetSubStr(t2, i_no, ",") & ")]/2=" & Format((Val(GetSubStr(te, E1 - i_no + 1, ",")) / 1000), "0.00") & "kN")
        Next
        o3.InsertLineString("2. 缀条的内力计算")
        ' The picture is chosen by kaish, the same choice that set the divisor 2 or 4 in the
        ' diagonal force.
        If kaish = 0 Then
            o3.InsertLineString("斜缀条的内力按下式计算")
            o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 0, 0, True, True)
        Else
            o3.InsertLineString("交叉斜缀条的内力按下式计算")
            o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 0, 0, True, True)
        End If
        o3.InsertLineString("水平缀条的内力按下式计算")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 0, 0, True, True)
        o3.InsertLineString("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 0, 0, True, True)

        o3.InsertString("     ")
        o3.InsertString("A──全部柱肢的毛截面面积(mm")
        o3.SetUpNoteFont()
        o3.InsertString("2")
        o3.SetDefault()

        o3.InsertLineString(")")
        ' The printed shear uses the chord area Nou1 − Nss, with the 0.5 exponent set as a
        ' superscript before "/85".
        o3.InsertString("缀条 计算剪力 V=" & Format((EA), "0.00") & "×" & Format((Nou1 - Nss), "0.00") & "×(" & Format((Nd), "0.00") & "/235)")

        o3.SetUpNoteFont()
        o3.InsertString("0.5")
        o3.SetDefault()

        o3.InsertLineString("/85=" & Format(Plx, "0.00") & "N=" & Format(Plx / 1000, "0.00") & "kN")
        o3.InsertString("实际剪力 V")
        o3.SetDownNoteFont()
        o3.InsertString(Format(E1, "###0"))
        o3.SetDefault()

        ' Pt is printed with the scaled YYZ1 and L values, which is why the expression divides by
        ' 2 × 1000.
        o3.InsertString("=" & Format(hui1, "0.00") & "×" & Format(YYZ1, "0.00") & "×" & Format(L, "0.00") & "/(2×1000)")
        o3.InsertLineString("=" & Format(Pt / 1000, "0.00") & "kN")
        o3.InsertLineString("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:")

        For i_no = E1 To 1 Step -1

            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            If kaish = 0 Then
                o3.InsertString("斜缀条 N")
                o3.SetDownNoteFont()
                o3.InsertString(Format((E1 - i_no + 1), "###0"))
                o3.SetDefault()
                ' The angle is printed in degrees, atan(NOL1 / YYZ1) × 180 / π, which is 63.43° in
                ' the example above.
                o3.InsertString("=" & Format(Max(Pt, Plx) / 1000, "0.00") & "/(2×sin" & Format(((Math.Atan(NOL1 / YYZ1)) * 180 / PI), "0.00") & "°)")
            Else
                o3.InsertString("交叉斜缀条 N")
                o3.SetDownNoteFont()
                o3.InsertString(Format((E1 - i_no + 1), "###0"))
                o3.SetDefault()
                o3.InsertString("=" & Format(Max(Pt, Plx) / 1000, "0.00") & "/(4×sin" & Format(((Math.Atan(NOL1 / YYZ1)) * 180 / PI), "0.00") & "°)")
            End If

            o3.InsertLineString("=" & Format((Val(GetSubStr(te1, E1 - i_no + 1, ",")) / 1000), "0.00") & "kN")
            o3.InsertString("横缀条 N")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertString("=" & Format(Max(Pt, Plx) / 1000, "0.00") & "/2")
            o3.InsertLineString("=" & Format((Val(GetSubStr(tel, E1 - i_no + 1, ",")) / 1000), "0.00") & "kN")

        Next

        o3.InsertLineString("")

        o3.SetTitle4()

        o3.SetBoltDefault()
        secNo = secNo + 1
        o3.InsertLineString("")
        o3.InsertLineString(Change2Num(secNo) + "、龙门架截面验算")
        o3.SetTitle4()
        o3.InsertLineString("1. 格构式构件强度按下式验算")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 0, 0, True, True)

        For i_no = E1 To 1 Step -1

            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            o3.InsertString("σ")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()

            o3.InsertString("=" & Format(GetSubStr(te, E1 - i_no + 1, ","), "0.00") & "/" & Format(Nou1, "0.00") & "+" & Format(NkJx, "0.00") & "/" & Format(yF1, "0.00") & "+" & Format(NKSG, "0.00") & "/" & Format(yF2, "0.00"))
            o3.InsertString("=" & Format(GetSubStr(tle, E1 - i_no + 1, ","), "0.00") & "N/mm")
            o3.SetUpNoteFont()
            o3.InsertString("2")
            o3.InsertLineString("")
            o3.SetDefault()
            ' A stress above EA fails; a stress equal to it passes. SetColorDefault is called just
            ' before the verdict words are written.
            If (c2dbl(GetSubStr(tle, E1 - i_no + 1, ",")) > EA) Then
                o3.InsertString("计算强度大于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("不满足要求！")
            Else
                o3.InsertString(" 计算强度小于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("满足要求！")
            End If
            o3.SetDefault()

        Next
        o3.InsertLineString("")
        o3.InsertLineString("2. 格构式构件整体稳定性验算")

        o3.InsertLineString("先根据立柱截面特征按下式计算几何特征:")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 0, 0, True, True)
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 0, 0, True, True)
        ' limi1 is the slenderness used to look up faiX for all stays.
        o3.InsertString("经过计算,立柱的折算长细比 ")
        o3.InsertString("λ")
        o3.SetDownNoteFont()
        o3.InsertString("ox")
        o3.SetDefault()
        o3.InsertLineString("=" & Format((limi1), "0.00"))

        o3.InsertString("构件稳定系数由折算长细比,由")
        o3.InsertString("λ")
        o3.SetDownNoteFont()
        o3.InsertString("ox")
        o3.SetDefault()
        o3.InsertString("查表得：")
        o3.InsertString("φ")
        o3.SetDownNoteFont()
        o3.InsertString("x")
        o3.SetDefault()
        o3.InsertLineString("=" & Format((faiX), "0.0000"))
        o3.InsertLineString("根据下式验算构件整体稳定性:")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 0, 0, True, True)
        o3.InsertLineString("式中  N──所计算段范围内的轴心压力(N)")

        o3.InsertString("     φ")
        o3.SetDownNoteFont()
        o3.InsertString("x")
        o3.SetDefault()

        o3.InsertLineString("     ──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定")


        o3.InsertString("     M")
        o3.SetDownNoteFont()
        o3.InsertString("x")
        o3.SetDefault()
        o3.InsertLineString("     ──所计算构件段范围内的最大弯矩(N.mm)")


        o3.InsertString("     W")
        o3.SetDownNoteFont()
        o3.InsertString("1x")
        o3.SetDefault()
        o3.InsertString("     ──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得:W")
        o3.SetDownNoteFont()
        o3.InsertString("1x")
        o3.SetDefault()
        ' The modulus printed here is Q234, the value used in the stability formula, not yF1.
        o3.InsertString("=" & Format((Q234), "0.00") & "mm")
        o3.SetUpNoteFont()
        o3.InsertString("3")
        o3.SetDefault()
        o3.InsertLineString("")
        o3.InsertString("     N")
        o3.SetDownNoteFont()
        o3.InsertString("Ex")
        o3.SetDefault()

        o3.InsertString("──欧拉临界力  N")
        o3.SetDownNoteFont()
        o3.InsertString("Ex")
        o3.SetDefault()

        ' These printed constants have to agree with the constant at the Euler load step, or the
        ' printed Nx_qz will not match its formula.
        o3.InsertString("=" & Format((9.869587728099999), "0.00") & "×2.1×10")
        o3.SetUpNoteFont()
        o3.InsertString("5")
        o3.SetDefault()
        o3.InsertString("×" & Format((Nou1), "0.00") & "/" & Format(limi1, "0.00"))
        o3.SetUpNoteFont()
        o3.InsertString("2")
        o3.SetDefault()
        o3.InsertLineString("=" & Format((Nx_qz / 1000), "0.00") & "kN")

        o3.InsertString("     E──钢材弹性模量,取 2.1×10")
        o3.SetUpNoteFont()
        o3.InsertString("5")
        o3.SetDefault()
        o3.InsertString("N/mm")
        o3.SetUpNoteFont()
        o3.InsertString("2")
        o3.SetDefault()

        o3.InsertLineString("")
        o3.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为")
        For i_no = E1 To 1 Step -1
            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            o3.InsertString("σ")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()

            o3.InsertString("=" & Format(GetSubStr(te, E1 - i_no + 1, ","), "0.00") & "/(" & Format(faiX, "0.00") & "×" & Format(Nou1, "0.00") & ")+" & Format(NkJx, "0.00") & "/[" & Format(Q234, "0.00") & "×(" & "1-" & Format(faiX, "0.00") & "×" & Format(GetSubStr(te, E1 - i_no + 1, ","), "0.00") & "/" & Format(Nx_qz, "0.00") & ")]")
            o3.InsertString("=" & Format(GetSubStr(yai, E1 - i_no + 1, ","), "0.00") & "N/mm")
            o3.SetUpNoteFont()
            o3.InsertString("2")
            o3.SetDefault()
            o3.InsertLineString("")
            ' The stability verdict uses the same rule as the strength one: above EA fails.
            If (c2dbl(GetSubStr(yai, E1 - i_no + 1, ",")) > EA) Then
                o3.InsertString(" 计算强度大于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("不满足要求！")
            Else
                o3.InsertString("计算强度小于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("满足要求！")
            End If
            o3.SetDefault()

        Next
        o3.InsertLineString("")

        o3.InsertLineString("3. 缀条的稳定性和刚度按下式验算")

        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        o3.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")

        For i_no = E1 To 1 Step -1
            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            If kaish = 0 Then
                o3.InsertString("斜缀条 σ")
            Else
                o3.InsertString("交叉缀条 σ")
            End If
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            ' φ is computed again for the printout with the same arguments used for hgw, so the
            ' printed and stored values match.
            o3.InsertString("=" & Format(GetSubStr(te1, E1 - i_no + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(gjzmk, Math.Pow(NOL1 ^ 2 + YYZ1 ^ 2, 0.5) / Min(Rzx, Rzy)), "0.00") & "×" & Format(Afz, "0.00"))
            o3.InsertString(")=" & Format(GetSubStr(hgw, E1 - i_no + 1, ","), "0.00") & "N/mm")
            o3.SetUpNoteFont()
            o3.InsertString("2")
            o3.SetDefault()
            o3.InsertLineString("")
            If (c2dbl(GetSubStr(hgw, E1 - i_no + 1, ",")) > EA) Then
                o3.InsertString("计算强度大于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("不满足强度要求！")
            Else
                o3.InsertString(" 计算强度小于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("满足强度要求！")
            End If
            o3.SetDefault()
            o3.InsertLineString("")
            ' The diagonal slenderness is its length over the smaller batten radius: √(1000² +
            ' 500²) ≈ 1118, and over 15.78 that gives about 70.9, under the limit of 150.
            If Math.Pow(NOL1 ^ 2 + YYZ1 ^ 2, 0.5) / Min(Rzx, Rzy) > 150 Then
                o3.InsertString("λ=" & Format(Math.Pow(NOL1 ^ 2 + YYZ1 ^ 2, 0.5) / Min(Rzx, Rzy), "0.00") & "大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",不满足刚度度要求！")
            Else
                o3.InsertString("λ=" & Format(Math.Pow(NOL1 ^ 2 + YYZ1 ^ 2, 0.5) / Min(Rzx, Rzy), "0.00") & "不大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",满足刚度度要求！")
            End If
            o3.SetDefault()

            o3.InsertString("横缀条 σ")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.SetDefault()

            o3.InsertString("=" & Format(GetSubStr(tel, E1 - i_no + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(gjzmk, YYZ1 / Min(Rzx, Rzy)), "0.00") & "×" & Format(Afz, "0.00"))
            o3.InsertString(")=" & Format(GetSubStr(hjk, E1 - i_no + 1, ","), "0.00") & "N/mm")
            o3.SetUpNoteFont()
            o3.InsertString("2")
            o3.SetDefault()
            o3.InsertLineString("")

            If (c2dbl(GetSubStr(hjk, E1 - i_no + 1, ",")) > EA) Then
                o3.InsertString("计算强度大于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("不满足强度要求！")
            Else
                o3.InsertString("计算强度小于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("满足强度要求！")
            End If
            o3.SetDefault()

            o3.InsertLineString("")
            ' The horizontal batten slenderness is YYZ1 over the smaller radius, e.g. 500 / 15.78
            ' ≈ 31.7.
            If YYZ1 / Min(Rzx, Rzy) > 150 Then
                o3.InsertString("λ=" & Format((YYZ1 / Min(Rzx, Rzy)), "0.00") & "大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",不满足刚度度要求！")
            Else
                o3.InsertString("λ=" & Format((YYZ1 / Min(Rzx, Rzy)), "0.00") & "不大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",满足刚度度要求！")
            End If
            o3.SetDefault()
        Next
        o3.InsertLineString("4. 立柱中单根立杆的稳定性和刚度按下式验算")
        ' This reuses the picture from the batten check, because the chord check follows the same
        ' form.
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        o3.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")

        For i_no = E1 To 1 Step -1

            o3.InsertString("第")
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.InsertString("道 H")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            o3.InsertLineString("=" & GetSubStr(t2, i_no, ",") & "m ")
            o3.InsertString("σ")
            o3.SetDownNoteFont()
            o3.InsertString(Format((E1 - i_no + 1), "###0"))
            o3.SetDefault()
            ' The chord slenderness is the step over the smaller chord radius, e.g. 1000 / 15.78 ≈
            ' 63.4.
            o3.InsertString("=" & Format(GetSubStr(te, E1 - i_no + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(gjzmk, NOL1 / Min(A1Zx, A1Zy)), "0.00") & "×" & Format((Nou1 - Nss), "0.00"))
            o3.InsertString(")=" & Format(GetSubStr(hjkul, E1 - i_no + 1, ","), "0.00") & "N/mm")
            o3.SetUpNoteFont()
            o3.InsertString("2")
            o3.SetDefault()
            o3.InsertLineString("")
            If (c2dbl(GetSubStr(hjkul, E1 - i_no + 1, ",")) > EA) Then
                o3.InsertString("计算强度大于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("不满足强度要求！")
            Else
                o3.InsertString("计算强度小于205N/mm")
                o3.SetUpNoteFont()
                o3.InsertString("2")
                o3.SetDefault()
                o3.InsertString("，")
                o3.SetColorDefault()
                o3.InsertLineString("满足强度要求！")
            End If
            o3.SetDefault()
            o3.InsertLineString("")
            If NOL1 / Min(A1Zx, A1Zy) > 150 Then
                o3.InsertString("λ=" & Format(NOL1 / Min(A1Zx, A1Zy), "0.00") & "大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",不满足刚度度要求！")
            Else
                o3.InsertString("λ=" & Format(NOL1 / Min(A1Zx, A1Zy), "0.00") & "不大于允许长细比150")
                o3.SetColorDefault()
                o3.InsertLineString(",满足刚度度要求！")
            End If
            o3.SetDefault()

        Next

        ' The guy rope section works from the fixed t3 list and the rope angle, not from the
        ' per-stay forces above.
        secNo = secNo + 1
        o3.SetTitle4()
        o3.SetBoltDefault()
        o3.InsertLineString("")
        o3.InsertLineString(Change2Num(secNo) + "、缆风绳受力计算")
        o3.SetTitle4()
        o3.InsertLineString("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为")
        Dim Fg As Double
        Dim Fgy As Double
        fai = 0
        ' fai becomes the largest of the t3 entries 1 to E1; with E1 at 0 it stays 0, and so Fg
        ' and [Fg] both print as 0.
        For i_no = 1 To E1
            If (fai < c2dbl(GetSubStr(t3, i_no, ","))) Then fai = c2dbl(GetSubStr(t3, i_no, ","))
        Next
        ' Fg is the horizontal force divided by sin θ, and [Fg] is Fg × α / K. For example, 10 at
        ' 30° gives Fg 20, and with α 0.8 and K 4 this gives [Fg] 4.0.
        Fg = fai / Math.Sin((YYZ2) * PI / 180)
        Fgy = Fg * li1 / YYZ4

        o3.InsertLineString("    Fg=" & Format((fai), "0.00") & "/sin" & Format(YYZ2, "0.00") & "°=" & Format((Fg), "0.00") & "kN")
        o3.InsertLineString("缆风绳的允许应力按下式计算")
        o3.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 0, 0, True, True)
        o3.InsertLineString("其中 [Fg]──缆风绳的容许拉力(kN)；")
        o3.InsertLineString("     Fg──缆风绳的钢丝破断拉力总和(kN)；")
        o3.InsertString("     计算中可以近似计算Fg=0.5d")
        o3.SetUpNoteFont()
        o3.InsertString("2")
        o3.SetDefault()
        o3.InsertString("，d为缆风绳直径(mm)；")
        o3.InsertLineString("")
        o3.InsertString("     α──缆风绳之间的荷载不均匀系数,取" & Format(li1, "0.00"))
        o3.InsertLineString("")
        o3.InsertLineString("     K──缆风绳使用安全系数,取" & Format(YYZ4, "0.00"))
        o3.InsertLineString("经过计算: [Fg]=" & Format((Fgy), "0.00") & "kN")
        ' Inverts a breaking force 0.5d² of K·Fg/α, so d = √(2K·Fg/α). Fg 21.21 kN, K 3.5 and α
        ' 0.85 need d above 13.22 mm.
        o3.InsertLineString("缆风绳的最小直径必须大于" & Format(((Fg * YYZ4 / li1 * 2) ^ 0.5), "0.00") & "mm,才能满足要求")

        o3.InsertLineString("")


        o3.SetDefault()
        o3.SetDefault()
        ' The document is saved under this fixed name each time.
        o3.SaveDoc("龙门架施工方案")

        ' Only this local reference is cleared; WordApp still refers to the same object.
        o3 = Nothing

        ' The timer value goes only to the debug output, not into the document.
        Debug.Print("b:" & DateAndTime.Timer())
    End Sub

End Class
