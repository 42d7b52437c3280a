' Computes the loads, internal forces and member checks for a lattice gantry hoist held by guy
' ropes, and writes them as a formatted calculation report into a new document through WordApp.
' WriteLongMen reads every input from Data by its label, converts kN to N and m to mm, and takes
' section properties for the chord and lacing members either from yTable or from a round-tube
' "D×t" string. It then fills comma-separated strings with one value per guy-rope tier. The
' printing loops read those strings back by tier index, so the order set by the first loops must
' match the index arithmetic in every printing loop. The report is written in a fixed order:
' templates, loads, internal forces, section checks, then guy-rope sizing, and it is saved at the
' end.
Imports System.Math
Imports SGJSnet.mdlPublic
Imports DevExpress.XtraEditors
Imports SGJSnet.clsWordEdit
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes




Partial Public Class clsCalcuOutPut_bak
    ''' <summary>
    ''' All work runs in one pass with no return value. Forces are kept in N, lengths in mm and
    ''' stresses in N/mm², and values are divided by 1000 only when printed as kN or m.
    ''' </summary>
    Private Sub WriteLongMen()
        Dim Nx As Integer
        Dim bo As Double
        Dim num As Integer
        Dim i, j, t, D2, w, L, k, h, L1, B, B1, N1, MC, AY, D1, A1, A2, ba As Double
        Dim Wt, Q, P, Cb, Ck, Cafa, caf As Double
        Dim N0, N3, N4, AS1, Pb, guanxingjieming, zhuijieming As Integer
        Dim C1, C2, JDfy, JDfx, λ1, λ2, S1, r1, r2, w2, f2, j1, j2, jwj As Double
        Dim modelGA, modelGAix, modelGAiy, modelGAx, modelGAy, modelZZ As Double
        Dim model501A, modelAIX, medelAIY As Double
        Dim gt1 As String
        Dim LGANGSJ, ZGANGSJ As String
        Dim lv As String = ""
        Dim tmp, l2 As String
        Dim Tye, Tyb, Tyo As String
        Dim Tyf, Tyk, Tyd, Tyv As String
        Dim TYP As String
        Tyo = ""
        Tyb = ""
        Tyd = ""
        Tye = ""
        Tyf = ""
        TYP = ""
        Tyv = ""
        Tyk = ""
        tmp = ""
        l2 = ""
        TYP = ""
        Tyd = ""
        Tyf = ""
        Tyv = ""
        Tyo = ""
        tmp = ""

        ' These inputs are entered in kN and m and are scaled by 1000 here, so B1, B and h are in
        ' N and L1, L and k are in mm. The remaining inputs are used as entered.
        B1 = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架自重", ""))) * 1000
        B = c2dbl(Data.getdata(Data.FindValue("龙门架最大起重荷载", ""))) * 1000
        h = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮自重", ""))) * 1000
        L1 = c2dbl(Data.getdata(Data.FindValue("龙门架架设高度", ""))) * 1000
        L = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架步距", ""))) * 1000
        k = c2dbl(Data.getdata(Data.FindValue("龙门架三角形边长", ""))) * 1000
        i = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸长", "")))
        j = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸宽", "")))
        ' Cafa scales the basket weight into the rope pull from the pulley block (Q = Cafa·Wt). P
        ' is the rope-to-mast angle in degrees, and Cb and Ck are the load-imbalance and safety
        ' factors used in the rope sizing at the end.
        Cafa = c2dbl(Data.getdata(Data.FindValue("龙门架滑轮组引出绳拉力系数", "")))
        N1 = c2dbl(Data.getdata(Data.FindValue("龙门架风荷载", "")))
        P = c2dbl(Data.getdata(Data.FindValue("龙门架揽风绳与井架夹角", "")))
        Cb = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        ' N0 is the number of guy-rope tiers and sets the length of every per-tier loop. When it
        ' is zero, the loops are skipped and the tier strings stay empty. Tye holds the rope
        ' heights in m as a comma-separated list.
        N0 = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架缆风绳道数", "")))))
        Ck = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳试用安全系数", "")))
        Tye = Data.getdata(Data.FindValue("龙门架缆风绳的高度", ""))



        ' A section code of 3 means a round tube whose size string is split on "×". Any other code
        ' looks the section up in yTable by its name string.
        guanxingjieming = CInt(Val(Data.getdata(Data.FindValue("龙门架立杆截面特征", ""))))
        LGANGSJ = Data.getdata(Data.FindValue("龙门架立杆工字钢型号", ""))

        N4 = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条方案", ""))))
        zhuijieming = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条截面特征", ""))))
        ZGANGSJ = Data.getdata(Data.FindValue("龙门架缀条工字钢型号", ""))

        ' The steel-grade index is offset by one before it is passed as the first argument of
        ' every yTable.GetSteelφ lookup. N3 = 0 selects a square four-chord column, and any other
        ' value selects a triangular three-chord column.
        Pb = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架钢材", "")))) + 1)
        N3 = CInt(Int(Val(Data.getdata(Data.FindValue("格构柱截面形式", "")))))
        Dim XJZGJ As Double
        If guanxingjieming <> 3 Then
            modelGA = yTable.GetModelSteelA(LGANGSJ)
            modelGAix = yTable.GetModelSteelHuiZhuan(LGANGSJ)
            modelGAiy = yTable.GetModelSteelHuiZhuanY(LGANGSJ)
            modelGAx = yTable.GetModelSteelGuanXinJu(LGANGSJ)
            modelGAy = yTable.GetModelSteelGuanXinJuY(LGANGSJ)
            modelZZ = yTable.GetModelSteelZhongXin(LGANGSJ)
        Else '圆钢管
            ' The tube size string is split on "×" into the outside diameter D2 and the wall
            ' thickness t. Example: "48×3.5" gives an annulus area of π/4·(48²−41²) ≈ 489.3 mm²
            ' and a radius of gyration of √(48²+41²)/4 ≈ 15.78 mm.
            D2 = c2dbl(GetSubStr(LGANGSJ, 1, "×"))
            t = c2dbl(GetSubStr(LGANGSJ, 2, "×"))
            modelGA = PI * D2 ^ 2 / 4 - PI * (D2 - 2 * t) ^ 2 / 4
            modelGAy = (D2 ^ 4 - (D2 - 2 * t) ^ 4) * PI / 64 '实腹算法
            modelGAx = modelGAy
            modelGAix = Sqrt(D2 * D2 + (D2 - 2 * t) * (D2 - 2 * t)) / 4
            modelGAiy = modelGAix
            modelZZ = D2 / 2
        End If
        ' The lacing members follow the same rule, but only their area and radii of gyration are
        ' needed, because they are checked only as axial struts.
        If zhuijieming <> 3 Then
            model501A = yTable.GetModelSteelA(ZGANGSJ)
            modelAIX = yTable.GetModelSteelHuiZhuan(ZGANGSJ)
            medelAIY = yTable.GetModelSteelHuiZhuanY(ZGANGSJ)
        Else
            D2 = c2dbl(GetSubStr(ZGANGSJ, 1, "×"))
            t = c2dbl(GetSubStr(ZGANGSJ, 2, "×"))
            model501A = PI * D2 ^ 2 / 4 - PI * (D2 - 2 * t) ^ 2 / 4
            modelAIX = Sqrt(D2 * D2 + (D2 - 2 * t) * (D2 - 2 * t)) / 4
            medelAIY = modelAIX
        End If
        '计算A截面面积的计算
        If N3 = 0 Then
            ' A1 is the gross area of all chords plus lacing, and A2 is the lacing area alone, so
            ' A1−A2 is the total chord area used in later checks. Cross lacing (N4 ≠ 0) doubles
            ' the lacing count. Example: a square column with 489.3 mm² tube chords and single
            ' lacing of the same tube gives A1 = 3914.4 mm², A2 = 1957.2 mm² and A1−A2 = 1957.2
            ' mm².
            If N4 = 0 Then
                A1 = 4 * modelGA + model501A * 4
                A2 = 4 * model501A
            Else
                A1 = 4 * modelGA + model501A * 2 * 4
                A2 = 4 * model501A * 2
            End If
        Else
            If N4 = 0 Then
                A1 = 3 * modelGA + model501A * 3
                A2 = 3 * model501A
            Else
                A1 = 3 * modelGA + model501A * 2 * 3
                A2 = 3 * model501A * 2
            End If
        End If

        ' C1 is a fixed bending moment of 1×10⁶ N·mm used in both the strength and stability
        ' checks. C2 is zero, so the second-axis bending term adds nothing.
        C1 = 1000000
        C2 = 0
        '弯矩计算
        If N3 = 0 Then
            ' The column's second moment of area comes from the parallel-axis rule. Each of the
            ' four chords contributes its own larger inertia plus its area times the squared
            ' distance k/2 − modelZZ from the column centre.
            JDfy = 4 * (Max(modelGAx, modelGAy) + modelGA * (k / 2 - modelZZ) ^ 2)

            ' The square column is symmetric, so both axes share one inertia. Dividing by half the
            ' side k gives the section moduli that serve as divisors in the strength check.
            JDfx = JDfy
            λ1 = 2 * JDfy / k
            λ2 = λ1
        Else
            ' In an equilateral triangle of side k, k√3/6 is the distance from the centroid to a
            ' side and k/2 is half a side, which feed the two parallel-axis sums.
            JDfy = 3 * modelGAx + 6 * modelGA * (k * Sqrt(3) / 6) ^ 2
            ' λ2 divides JDfx by k√3/3, the centroid-to-vertex distance, so λ1 and λ2 are section
            ' moduli, not slenderness ratios.
            JDfx = 3 * modelGAy + 2 * modelGA * (k / 2) ^ 2
            λ1 = 2 * JDfy / k
            λ2 = JDfx / (Sqrt(3) * k / 3)
        End If
        ' r1 is the design strength of 205 N/mm² that every stress check compares against. r2 is
        ' the yield value used in the √(r2/235) factor of the computed shear.
        r1 = 205
        r2 = 205
        ba = 0.45
        gt1 = "10,15"
        caf = 1.2
        ' The basket load is factored by 1.2 over the basket weight plus the maximum lifted load.
        ' Example: h = 5000 N and B = 10000 N give Wt = 18000 N.
        Wt = caf * (h + B)
        Q = Cafa * Wt


        ' S1 is the computed shear f·A·√(fy/235)/85, taken over the chord area A1−A2. Example:
        ' with A1−A2 = 1957.2 mm², S1 = 205·1957.2·0.934/85 ≈ 4409 N.
        S1 = r1 * (A1 - A2) * Sqrt(r2 / 235) / 85
        ' MC is the actual shear 0.45·k·L1/2000. Example: k = 600 mm and L1 = 30000 mm give 4050
        ' N, so Max(MC, S1) in the lacing formulas picks S1 in this case.
        MC = ba * k * L1 / 2000
        ' The loop counts down from N0 but reads height entry num of Tye. The value it appends
        ' sits at position N0−num+1 of Tyb, TYP, Tyf and Tyd, so report tier 1 corresponds to the
        ' last Tye entry.
        num = N0
        Do While num >= 1
            ' This is the rope self-weight tension q·l²/(8w) with q = 0.008 kN/m, l = H/cosθ and w
            ' = l/300, which reduces to q·H·300/(8·cosθ), then scaled by 1000 to N. Example: H =
            ' 10 m and θ = 45° give about 4243 N.
            w = 0.008 * Val(GetSubStr(Tye, num, ",")) * 1000 * 300 / (Cos(P * PI / 180) * 8)
            ' The first value gets two decimals and later values are appended unformatted. Either
            ' way they are read back with c2dbl or Val.
            If Tyb = "" Then
                Tyb = Format(w, "0.00")
            Else
                Tyb = Tyb & "," & w
            End If
            w = 0
            ' This sums the rope weights of all tiers appended so far, including the current one.
            ' Example: N0 = 3 and num = 2 run AS1 = 3, 2 and read Tyb entries 1 and 2.
            For AS1 = N0 To num Step -1
                w = w + c2dbl(GetSubStr(Tyb, N0 - AS1 + 1, ","))
            Next
            ' The axial force adds half of the basket load, the rope pull and the mast self-weight
            ' above height H. B1/L1 is the weight per mm. Example: B1 = 20000 N, L1 = 30000 mm and
            ' H = 10 m give 13333 N of mast weight above the tier.
            w = w + (Wt + Q + B1 / L1 * (L1 - Val(GetSubStr(Tye, num, ",")) * 1000)) / 2

            If TYP = "" Then
                TYP = Format(w, "0.00")
            Else
                TYP = TYP & "," & w
            End If
            ' Diagonal lacing force is V/(n·sinα), where α = atan(L/k) and n is 2 for single
            ' lacing or 4 for cross lacing. Example: V = 4409 N, L = 1000 mm and k = 600 mm give
            ' sinα ≈ 0.857 and 2571 N. The value does not depend on the tier, so every tier stores
            ' the same number.
            If N4 = 0 Then
                w2 = Max(MC, S1) / (2 * Sin(Atan(L / k)))
            Else
                w2 = Max(MC, S1) / (4 * Sin(Atan(L / k)))
            End If

            If Tyf = "" Then
                Tyf = Format(w2, "0.00")
            Else
                Tyf = Tyf & "," & Format(w2, "0.00")
            End If
            ' Horizontal lacing carries half the governing shear, which is also the same for every
            ' tier.
            w2 = Max(MC, S1) / 2
            If Tyd = "" Then
                Tyd = w2
            Else
                Tyd = Tyd & "," & w2
            End If

            num = num - 1
        Loop
        ' This approximates the radius of gyration of the whole lattice: 0.43k for the square
        ' column and k/√6 for the triangle. Example: k = 600 mm gives 258 mm for the square
        ' column.
        If N3 = 0 Then
            w = 0.43 * k
        Else
            w = k / 2.449489742783178
        End If

        '构件长细比的计算
        j2 = L1 / w
        ' j2 is the overall slenderness L1/w (about 116 for L1 = 30000 mm and w = 258 mm). j1 is
        ' the converted slenderness, which adds a lacing-shear term under the square root, with
        ' A2/2 standing for the lacing area per plane.
        If N3 = 0 Then
            j1 = ((j2 ^ 2 + 40 * A1 / (A2 / 2)) ^ 0.5)
            f2 = JDfy / (k / 2)
        Else
            ' The triangular form uses 42·A1/(A2·(1.5−cos²θ)) with θ = 0.5236 rad, which is 30°,
            ' so the bracket evaluates to 0.75.
            j1 = ((j2 ^ 2 + 42 * A1 / (A2 * (1.5 - Cos(0.5235983333333333) ^ 2))) ^ 0.5)
            f2 = A1 * k
        End If
        ' jwj is the stability coefficient φ looked up from the converted slenderness and steel
        ' grade. It is used in both the overall stability stress and the printed value.
        jwj = yTable.GetSteelφ(Pb, j1)
        ' XJZGJ is the Euler load π²·E·A1/λ². The constant equals the printed 9.8696 × 2.1×10⁵, so
        ' the printed formula and the computed value agree.
        XJZGJ = 2072613.4229010001 * A1 / (j1 * j1)
        num = N0
        Do While num >= 1
            ' The strength stress is N/A1 + C1/λ1 + C2/λ2, and N is read back from TYP at the same
            ' reversed index that filled it.
            bo = Val(GetSubStr(TYP, N0 - num + 1, ",")) / A1 + C1 / λ1 + C2 / λ2
            If Tyo = "" Then
                Tyo = bo
            Else
                Tyo = Tyo & "," & bo
            End If
            ' The overall stability stress is N/(φA) + M/(W·(1 − φN/NE)). It is stored in Tyk for
            ' the second check section.
            bo = Val(GetSubStr(TYP, N0 - num + 1, ",")) / (jwj * A1) + C1 / (f2 * (1 - jwj * Val(GetSubStr(TYP, N0 - num + 1, ",")) / XJZGJ))
            If Tyk = "" Then
                Tyk = bo
            Else
                Tyk = Tyk & "," & bo
            End If
            num = num - 1
        Loop
        num = N0
        Do While num >= 1
            ' Diagonal lacing stress uses φ for the slenderness √(L²+k²)/r_min, the diagonal
            ' length over the smaller lacing radius of gyration, applied to one lacing member's
            ' area.
            bo = Val(GetSubStr(Tyf, N0 - num + 1, ",")) / (yTable.GetSteelφ(Pb, (L ^ 2 + k ^ 2) ^ 0.5 / Min(modelAIX, medelAIY)) * model501A)
            If lv = "" Then
                lv = bo
            Else
                lv = lv & "," & bo
            End If
            ' Horizontal lacing is checked over length k, and a single chord is checked over the
            ' step L on the total chord area A1−A2.
            bo = Val(GetSubStr(Tyd, N0 - num + 1, ",")) / (yTable.GetSteelφ(Pb, k / Min(modelAIX, medelAIY)) * model501A)
            If tmp = "" Then
                tmp = bo
            Else
                tmp = tmp & "," & bo
            End If
            bo = Val(GetSubStr(TYP, N0 - num + 1, ",")) / (yTable.GetSteelφ(Pb, L / Min(modelGAix, modelGAiy)) * (A1 - A2))
            If l2 = "" Then
                l2 = bo
            Else
                l2 = l2 & "," & bo
            End If
            num = num - 1
        Loop

        ' A new document is started, and the fixed template sections are inserted in the order
        ' they must appear. Project information is written after the first template, before the
        ' numbered calculation sections begin.
        WordApp.initDoc("")
        WordApp.InsertTemplateFile("101.doc")

        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102龙门架.doc")
        WordApp.InsertTemplateFile("201龙门架.doc")
        WordApp.InsertTemplateFile("301龙门架.doc")
        WordApp.InsertTemplateFile("401.doc")
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("402龙门架.doc")
        WordApp.InsertTemplateFile("501龙门架.doc")
        WordApp.InsertTemplateFile("601.doc")
        WordApp.InsertTemplateFile("701.doc")
        WordApp.InsertTemplateFile("801.doc")
        WordApp.InsertTemplateFile("901.doc")

        WordApp.SetTitle3()
        WordApp.InsertLineString("计算书：")

        WordApp.SetTitle4()
        WordApp.SetBoltDefault()

        ' Nx numbers the calculation headings. It starts at zero and is incremented before each of
        ' the four section titles, so Change2Num receives 1 to 4 in order.
        Nx += 1
        WordApp.InsertLineString(Change2Num(Nx) & "、荷载计算")
        WordApp.SetTitle4()
        WordApp.InsertLineString("1.吊篮或吊盘自重力")
        ' Printed values are converted back to kN by dividing by 1000 and shown unformatted here,
        ' so long decimals appear as computed.
        WordApp.InsertLineString("G=k(Q+q)=" & caf & "×(" & h / 1000 & "+" & B / 1000 & ")=" & Wt / 1000 & "kN")

        WordApp.InsertLineString("2.提重物时滑轮组引起的钢丝绳拉力")
        ' SetDownNoteFont switches to subscript text, and SetDefault must follow to return to
        ' normal text before the rest of the line. The same pairing is repeated for every
        ' subscript and superscript below.
        WordApp.InsertString("S=f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("0")
        WordApp.SetDefault()
        WordApp.InsertLineString("×G=" & Cafa & "×" & Wt / 1000 & "=" & Q / 1000 & "kN")
        WordApp.InsertString("3.龙门架自重 G")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("0")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & B1 / 1000 & "kN")

        WordApp.InsertLineString("4.风荷载为 Qw=" & N1 & "kN/m")

        WordApp.InsertLineString("5.每根揽风绳的自重力")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 0, 0, True, True)

        WordApp.InsertString("其中 Ts")
        WordApp.InsertLineString(" ── 每根缆风绳自重力产生的张力(kN)；")
        WordApp.InsertLineString("        q ── 缆风绳单位长度自重力，取0.008kN/m；")
        WordApp.InsertLineString("        l ── 每根缆风绳长度，H/cosθ确定(m)；")
        WordApp.InsertLineString("        H ── 缆风绳所在位置的相对地面高度(m)；")
        WordApp.InsertString("       θ── 缆风绳与井架的夹角；")
        WordApp.InsertLineString("")
        WordApp.InsertLineString("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。")


        WordApp.InsertLineString("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为")
        ' Heights are printed from Tye entry num, and tensions from Tyb entry N0−num+1, the
        ' pairing created in the first loop.
        num = N0
        Do While num >= 1
            WordApp.InsertString("H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.SetDefault()
            WordApp.InsertString("=" & GetSubStr(Tye, num, ",") & "m —— Ts")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertLineString("=" & Format(Val(GetSubStr(Tyb, N0 - num + 1, ",")) / 1000, "0.00") & "kN；")
            num = num - 1
        Loop

        WordApp.SetTitle4()
        WordApp.SetBoltDefault()
        Nx += 1
        WordApp.InsertLineString(Change2Num(Nx) & "、龙门架内力计算")
        WordApp.SetTitle4()
        WordApp.SetDefault()
        WordApp.InsertLineString("龙门架的内力计算主要是立柱的计算")

        WordApp.InsertLineString("1. 揽风绳与龙门架连接点的截面轴向力计算")
        WordApp.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为")

        num = N0
        Do While num >= 1
            WordApp.WriteSpace(12)
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")


            WordApp.InsertString("N")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            ' The rope-weight sum is recomputed here the same way as in the first loop, so the
            ' printed first term matches the force stored in TYP.
            w = 0
            For AS1 = N0 To num Step -1
                w = w + c2dbl(GetSubStr(Tyb, N0 - AS1 + 1, ","))
            Next

            ' B1/L1 is in N/mm, which is numerically the same as kN/m, so it pairs correctly with
            ' the height and L1 printed in metres.
            WordApp.InsertLineString("=" & Format(w / 1000, "0.00") & "+[" & Format(Wt / 1000, "0.00") _
                                     & "+" & Format(Q / 1000, "0.00") & "+" & Format(B1 / L1, "0.00") _
                                     & "×(" & Format(L1 / 1000, "0.00") & "-" _
                                     & GetSubStr(Tye, num, ",") & ")]/2=" & Format(Val(GetSubStr(TYP, N0 - num + 1, ",")) / 1000, "0.00") & "kN")
            num = num - 1
        Loop

        WordApp.InsertLineString("2. 缀条的内力计算")
        ' The formula image and the wording follow the lacing choice N4, which must match the
        ' divisor (2 or 4) used when Tyf was filled.
        If N4 = 0 Then
            WordApp.InsertLineString("斜缀条的内力按下式计算")
            WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 0, 0, True, True)
        Else
            WordApp.InsertLineString("交叉斜缀条的内力按下式计算")
            WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 0, 0, True, True)
        End If

        WordApp.InsertLineString("水平缀条的内力按下式计算")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 0, 0, True, True)
        WordApp.InsertLineString("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 0, 0, True, True)
        WordApp.InsertString("     ")

        WordApp.InsertString("A──全部柱肢的毛截面面积(mm")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertLineString(")")

        ' The computed shear is printed term by term, with the square root shown as a superscript
        ' 0.5, to match S1.
        WordApp.InsertString("缀条 计算剪力 V=" & Format(r1, "0.00") & "×" & Format(A1 - A2, "0.00") & "×(" & Format(r2, "0.00") & "/235)")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()

        WordApp.InsertLineString("/85=" & Format(S1, "0.00") & "N=" & Format(S1 / 1000, "0.00") & "kN")
        WordApp.InsertString("实际剪力 V")
        WordApp.SetDownNoteFont()
        WordApp.InsertString(Format(N0, "###0"))
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(ba, "0.00") & "×" & Format(k, "0.00") & "×" & Format(L1, "0.00") & "/(2×1000)")
        WordApp.InsertLineString("=" & Format(MC / 1000, "0.00") & "kN")
        WordApp.InsertLineString("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:")


        num = N0
        Do While num >= 1
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")

            If N4 = 0 Then
                WordApp.InsertString("斜缀条 N")
                WordApp.SetDownNoteFont()
                WordApp.InsertString(Format(N0 - num + 1, "###0"))
                WordApp.SetDefault()
                ' The angle is shown in degrees by converting Atan(L/k) from radians.
                WordApp.InsertString("=" & Format(Max(MC, S1) / 1000, "0.00") & "/(2×sin" & Format(Atan(L / k) * 180 / PI, "0.00") & "°)")
            Else
                WordApp.InsertString("交叉斜缀条 N")
                WordApp.SetDownNoteFont()
                WordApp.InsertString(Format(N0 - num + 1, "###0"))
                WordApp.SetDefault()
                WordApp.InsertString("=" & Format(Max(MC, S1) / 1000, "0.00") _
                                   & "/(4×sin" & Format(Atan(L / k) * 180 / PI, "0.00") & "°)")
            End If
            WordApp.InsertLineString("=" & Format(Val(GetSubStr(Tyf, N0 - num + 1, ",")) / 1000, "0.00") & "kN")
            WordApp.InsertString("横缀条 N")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertString("=" & Format(Max(MC, S1) / 1000, "0.00") & "/2")
            WordApp.InsertLineString("=" & Format(Val(GetSubStr(Tyd, N0 - num + 1, ",")) / 1000, "0.00") & "kN")
            num = num - 1
        Loop

        WordApp.InsertLineString("")
        WordApp.SetTitle4()
        WordApp.SetBoltDefault()
        Nx += 1
        WordApp.InsertLineString("")
        WordApp.InsertLineString(Change2Num(Nx) & "、龙门架截面验算")

        WordApp.SetTitle4()
        WordApp.InsertLineString("1. 格构式构件强度按下式验算")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 0, 0, True, True)

        num = N0
        Do While num >= 1
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")

            WordApp.InsertString("σ")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            ' Every stress check compares the stored stress with r1. The verdict text states 205
            ' literally and does not read r1.
            WordApp.InsertString("=" & Format(GetSubStr(TYP, N0 - num + 1, ","), "0.00") & "/" & Format(A1, "0.00") & "+" & Format(C1, "0.00") & "/" & Format(λ1, "0.00") & "+" & Format(C2, "0.00") & "/" & Format(λ2, "0.00"))
            WordApp.InsertString("=" & Format(GetSubStr(Tyo, N0 - num + 1, ","), "0.00") & "N/mm")
            WordApp.SetUpNoteFont()
            WordApp.InsertString("2")
            WordApp.InsertLineString("")
            WordApp.SetDefault()
            If c2dbl(GetSubStr(Tyo, N0 - num + 1, ",")) > r1 Then
                WordApp.InsertString("计算强度大于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("不满足要求！")
            Else
                WordApp.InsertString(" 计算强度小于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("满足要求！")
            End If
            WordApp.SetDefault()
            num = num - 1
        Loop


        WordApp.InsertLineString("")


        WordApp.InsertLineString("2. 格构式构件整体稳定性验算")
        WordApp.InsertLineString("先根据立柱截面特征按下式计算几何特征:")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 0, 0, True, True)
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 0, 0, True, True)

        WordApp.InsertString("经过计算,立柱的折算长细比 ")
        WordApp.InsertString("λ")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("ox")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(j1, "0.00"))

        WordApp.InsertString("构件稳定系数由折算长细比,由")
        WordApp.InsertString("λ")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("ox")
        WordApp.SetDefault()
        WordApp.InsertString("查表得：")
        WordApp.InsertString("φ")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("x")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(jwj, "0.0000"))

        WordApp.InsertLineString("根据下式验算构件整体稳定性:")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 0, 0, True, True)
        WordApp.InsertLineString("式中  N──所计算段范围内的轴心压力(N)")
        WordApp.InsertString("     φ")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("x")
        WordApp.SetDefault()
        WordApp.InsertLineString("     ──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定")
        WordApp.InsertString("     M")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("x")
        WordApp.SetDefault()
        WordApp.InsertLineString("     ──所计算构件段范围内的最大弯矩(N.mm)")
        WordApp.InsertString("     W")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1x")
        WordApp.SetDefault()
        WordApp.InsertString("     ──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得:W")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1x")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(f2, "0.00") & "mm")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("3")

        WordApp.SetDefault()
        WordApp.InsertLineString("")
        WordApp.InsertString("     N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("Ex")
        WordApp.SetDefault()
        WordApp.InsertString("──欧拉临界力  N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("Ex")
        WordApp.SetDefault()
        ' The Euler load line prints the same factors as the constant used in XJZGJ, followed by
        ' the result in kN.
        WordApp.InsertString("=" & Format(9.869587728099999, "0.00") & "×2.1×10")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("5")
        WordApp.SetDefault()
        WordApp.InsertString("×" & Format(A1, "0.00") & "/" & Format(j1, "0.00"))
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(XJZGJ / 1000, "0.00") & "kN")
        WordApp.InsertString("     E──钢材弹性模量,取 2.1×10")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("5")
        WordApp.SetDefault()
        WordApp.InsertString("N/mm")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()

        WordApp.InsertLineString("")

        WordApp.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为")
        num = N0
        Do While num >= 1
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")
            WordApp.InsertString("σ")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()
            WordApp.InsertString("=" & Format(GetSubStr(TYP, N0 - num + 1, ","), "0.00") _
                                 & "/(" & Format(jwj, "0.00") _
                                 & "×" & Format(A1, "0.00") & ")+" & Format(C1, "0.00") _
                                 & "/[" & Format(f2, "0.00") & "×(1-" & Format(jwj, "0.00") _
                                 & "×" & Format(GetSubStr(TYP, N0 - num + 1, ","), "0.00") _
                                 & "/" & Format(XJZGJ, "0.00") & ")]")
            WordApp.InsertString("=" & Format(GetSubStr(Tyk, N0 - num + 1, ","), "0.00") & "N/mm")
            WordApp.SetUpNoteFont()
            WordApp.InsertString("2")
            WordApp.SetDefault()

            WordApp.InsertLineString("")

            ' The stability verdict uses the Tyk value at the same tier index that was printed
            ' just above.
            If c2dbl(GetSubStr(Tyk, N0 - num + 1, ",")) > r1 Then
                WordApp.InsertString(" 计算强度大于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("不满足要求！")
            Else
                WordApp.InsertString("计算强度小于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("满足要求！")
            End If
            WordApp.SetDefault()
            num = num - 1
        Loop


        WordApp.InsertLineString("")
        WordApp.InsertLineString("3. 缀条的稳定性和刚度按下式验算")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        WordApp.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        num = N0
        Do While num >= 1
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")


            If N4 = 0 Then
                WordApp.InsertString("斜缀条 σ")
            Else
                WordApp.InsertString("交叉缀条 σ")
            End If

            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()

            ' φ is looked up again with the same arguments used for lv, so the printed factor
            ' matches the stored stress.
            WordApp.InsertString("=" & Format(GetSubStr(Tyf, N0 - num + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(Pb, (L ^ 2 + k ^ 2) ^ 0.5 / Min(modelAIX, medelAIY)), "0.00") & "×" & Format(model501A, "0.00"))
            WordApp.InsertString(")=" & Format(GetSubStr(lv, N0 - num + 1, ","), "0.00") & "N/mm")
            WordApp.SetUpNoteFont()
            WordApp.InsertString("2")
            WordApp.SetDefault()
            WordApp.InsertLineString("")


            If c2dbl(GetSubStr(lv, N0 - num + 1, ",")) > r1 Then
                WordApp.InsertString("计算强度大于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("不满足强度要求！")
            Else
                WordApp.InsertString(" 计算强度小于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("满足强度要求！")
            End If
            WordApp.SetDefault()

            WordApp.InsertLineString("")
            ' The stiffness check limits lacing slenderness to 150. The slenderness is recomputed
            ' inline each tier rather than stored, and it is the same for every tier.
            If (L ^ 2 + k ^ 2) ^ 0.5 / Min(modelAIX, medelAIY) > 150 Then
                WordApp.InsertString("λ=" & Format((L ^ 2 + k ^ 2) ^ 0.5 / Min(modelAIX, medelAIY), "0.00") & "大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",不满足刚度度要求！")
            Else
                WordApp.InsertString("λ=" & Format((L ^ 2 + k ^ 2) ^ 0.5 / Min(modelAIX, medelAIY), "0.00") & "不大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",满足刚度度要求！")
            End If
            WordApp.SetDefault()

            WordApp.InsertString("横缀条 σ")
            WordApp.SetDownNoteFont()

            WordApp.InsertString(Format(N0 - num + 1, "###0"))
            WordApp.SetDefault()

            WordApp.SetDefault()
            WordApp.InsertString("=" & Format(GetSubStr(Tyd, N0 - num + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(Pb, k / Min(modelAIX, medelAIY)), "0.00") & "×" & Format(model501A, "0.00"))
            WordApp.InsertString(")=" & Format(GetSubStr(tmp, N0 - num + 1, ","), "0.00") & "N/mm")
            WordApp.SetUpNoteFont()
            WordApp.InsertString("2")
            WordApp.SetDefault()

            WordApp.InsertLineString("")

            If c2dbl(GetSubStr(tmp, N0 - num + 1, ",")) > r1 Then
                WordApp.InsertString("计算强度大于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("不满足强度要求！")
            Else
                WordApp.InsertString("计算强度小于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("满足强度要求！")
            End If
            WordApp.SetDefault()

            WordApp.InsertLineString("")
            ' Horizontal lacing uses the slenderness k/r_min, the same value that selected φ for
            ' tmp.
            If k / Min(modelAIX, medelAIY) > 150 Then
                WordApp.InsertString("λ=" & Format(k / Min(modelAIX, medelAIY), "0.00") & "大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",不满足刚度度要求！")
            Else
                WordApp.InsertString("λ=" & Format(k / Min(modelAIX, medelAIY), "0.00") & "不大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",满足刚度度要求！")
            End If
            WordApp.SetDefault()
            num = num - 1
        Loop

        WordApp.InsertLineString("4. 立柱中单根立杆的稳定性和刚度按下式验算")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        WordApp.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        num = N0
        Do While num >= 1
            WordApp.InsertString("第")
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.InsertString("道 H")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.SetDefault()
            WordApp.InsertLineString("=" & GetSubStr(Tye, num, ",") & "m ")


            WordApp.InsertString("σ")
            WordApp.SetDownNoteFont()
            WordApp.InsertString(Format(N0 - num + 1, "###0"))

            WordApp.SetDefault()

            ' The single-chord check divides N by φ(L/r_min) times the total chord area, matching
            ' how l2 was filled.
            WordApp.InsertString("=" & Format(GetSubStr(TYP, N0 - num + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(Pb, L / Min(modelGAix, modelGAiy)), "0.00") & "×" & Format(A1 - A2, "0.00"))
            WordApp.InsertString(")=" & Format(GetSubStr(l2, N0 - num + 1, ","), "0.00") & "N/mm")
            WordApp.SetUpNoteFont()
            WordApp.InsertString("2")
            WordApp.SetDefault()
            WordApp.InsertLineString("")
            If c2dbl(GetSubStr(l2, N0 - num + 1, ",")) > r1 Then
                WordApp.InsertString("计算强度大于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("不满足强度要求！")
            Else
                WordApp.InsertString("计算强度小于205N/mm")
                WordApp.SetUpNoteFont()
                WordApp.InsertString("2")
                WordApp.SetDefault()
                WordApp.InsertString("，")
                WordApp.SetColorDefault()
                WordApp.InsertLineString("满足强度要求！")
            End If
            WordApp.SetDefault()

            WordApp.InsertLineString("")
            ' Chord slenderness is the step L over the smaller chord radius of gyration, and it is
            ' limited to 150.
            If L / Min(modelGAix, modelGAiy) > 150 Then
                WordApp.InsertString("λ=" & Format(L / Min(modelGAix, modelGAiy), "0.00") & "大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",不满足刚度度要求！")
            Else
                WordApp.InsertString("λ=" & Format(L / Min(modelGAix, modelGAiy), "0.00") & "不大于允许长细比150")
                WordApp.SetColorDefault()
                WordApp.InsertLineString(",满足刚度度要求！")
            End If
            WordApp.SetDefault()
            num = num - 1
        Loop

        Nx += 1
        WordApp.SetTitle4()
        WordApp.SetBoltDefault()
        WordApp.InsertLineString("")
        WordApp.InsertLineString(Change2Num(Nx) & "、缆风绳受力计算")
        WordApp.SetTitle4()
        WordApp.InsertLineString("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为")

        w = 0
        ' The design horizontal force is the largest entry of the fixed list gt1 (in kN), scanned
        ' for N0 entries, not the tier forces computed above.
        For num = 1 To N0
            If w < c2dbl(GetSubStr(gt1, num, ",")) Then w = c2dbl(GetSubStr(gt1, num, ","))
        Next
        ' Fg is the horizontal force over sinθ. Example: 15 kN at θ = 45° gives about 21.21 kN.
        ' The allowable pull then divides by Ck and multiplies by Cb.
        AY = w / Sin(P * PI / 180)
        D1 = AY * Cb / Ck
        WordApp.InsertLineString("    Fg=" & Format(w, "0.00") & "/sin" & Format(P, "0.00") & "°=" & Format(AY, "0.00") & "kN")
        WordApp.InsertLineString("缆风绳的允许应力按下式计算")
        WordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 0, 0, True, True)
        WordApp.InsertLineString("其中 [Fg]──缆风绳的容许拉力(kN)；")
        WordApp.InsertLineString("     Fg──缆风绳的钢丝破断拉力总和(kN)；")
        WordApp.InsertString("     计算中可以近似计算Fg=0.5d")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("，d为缆风绳直径(mm)；")
        WordApp.InsertLineString("")
        WordApp.InsertString("     α──缆风绳之间的荷载不均匀系数,取" & Format(Cb, "0.00"))
        WordApp.InsertLineString("")
        WordApp.InsertLineString("     K──缆风绳使用安全系数,取" & Format(Ck, "0.00"))
        WordApp.InsertLineString("经过计算: [Fg]=" & Format(D1, "0.00") & "kN")
        ' Solves 0.5·d² = K·Fg/α for d. Example: Fg = 20 kN, α = 0.85 and K = 3.5 give d ≈ 12.83
        ' mm.
        WordApp.InsertLineString("缆风绳的最小直径必须大于" & Format((AY * Ck / Cb * 2) ^ 0.5, "0.00") & "mm,才能满足要求")
        WordApp.InsertLineString("")
        WordApp.SetDefault()
        WordApp.SetDefault()

        ' The finished document is saved under the report name after all sections have been
        ' written.
        WordApp.SaveDoc("龙门架施工方案")

        ' DateAndTime.Timer gives seconds since midnight, printed only to the debug output.
        Debug.Print("b:" & DateAndTime.Timer)
    End Sub

End Class
