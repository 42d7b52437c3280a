' Checks a lattice-column hoist frame held by guy ropes and writes the full calculation report
' into a Word document. WriteLongMen first reads every input through Data.FindValue and
' Data.getdata, turning metres into millimetres and kilonewtons into newtons. It then derives
' section properties, either from yTable lookups or from a tube's diameter and wall thickness.
' Per-rope-level results are stored as comma-separated strings, and the report-writing half reads
' them back by position with GetSubStr, so the computing loops and the printing loops must use the
' same index mapping. The document is assembled from template files, followed by numbered
' calculation sections, and is then saved.
Partial Public Class clsCalcuOutPutOffice
    ''' <summary>
    ''' Runs in two phases: all numbers are computed first, and only then is the Word document
    ''' opened and written, so every value the report prints already exists when printing starts.
    ''' </summary>
    Private Sub WriteLongMen()
        ' Starts at 0 and is incremented just before each top-level heading, so Change2Num
        ' receives 1, 2, 3 and 4 in order.
        Dim 章节号 As Integer
        ' Scratch stress value, reused for every strength, stability, lacing and chord stress
        ' before it is appended to its list.
        Dim 应力 As Double
        ' Lengths read from the data are multiplied by 1000, so 步距, 三角形边长 and 架设高度 are in mm;
        ' loads are multiplied by 1000, so they are in N. 临时值 is reused as scratch for several
        ' unrelated sums.
        Dim 立杆截面积, 缀条截面积, 缀条总面积, 总截面积, 不均匀系数, 三角形边长, 步距, 临时值, 缀条管径, 缀条壁厚, 立杆管径, 立杆壁厚, 强度设计值, 拉力系数, 缆风绳拉力, 容许拉力, 屈服强度, 吊篮荷载, 龙门架自重, 架设高度 As Double
        ' Loop counter over rope levels, always run from 缆风绳道数 down to 1 except in the
        ' horizontal-force maximum at the end.
        Dim 序号 As Integer
        ' Radii of gyration are in mm, and the smaller of the x and y values always sets the
        ' slenderness of a single member.
        Dim 截面惯性矩x, 截面惯性矩y, 缀条回转半径x, 缀条回转半径y, 立杆惯性矩x, 立杆惯性矩y, 立杆回转半径x, 立杆回转半径y As Double
        ' Inner counter used to add up the self-weights of the rope levels processed so far.
        Dim 内序号 As Integer
        ' 动力系数 is fixed at 1.2 below and scales the basket load; 安全系数 is read from the data and
        ' divides the rope force.
        Dim 动力系数, 安全系数, 吊篮长, 吊篮宽 As Double
        ' 缀条方案 0 means single lacing and any other value doubles the lacing members; 截面形式 0 means
        ' four chords and any other value means three; a section-feature value of 3 means the
        ' model string is a tube given as diameter×thickness; 钢材 holds the read value plus one and
        ' is passed to yTable.GetSteelφ.
        Dim 缀条方案, 立杆截面特征, 截面形式, 钢材, 缀条截面特征 As Integer
        ' 弯矩y stays 0, so its term adds nothing to the strength stress; 欧拉临界力 is in N and is used
        ' in the stability amplification term.
        Dim 弯矩x, 弯矩y, 缀条轴力, 欧拉临界力 As Double
        Dim 缆风绳道数 As Integer
        ' 风荷载 is read and printed in kN/m without conversion and does not enter any stress below.
        Dim 吊篮自重, 风荷载, 最大起重荷载, 钢丝绳拉力 As Double
        ' Every list is a comma-separated string. Element k of each per-level list belongs to rope
        ' level 缆风绳道数 − k + 1 of 缆风绳高度, so element 1 matches the last height entry, which the
        ' report prints first as the top level.
        Dim 缆风绳高度, 立杆型号, 轴力列表, 横缀条轴力列表, 斜缀条轴力列表, 水平分力列表, 绳自重列表, 交叉缀条列表, 缀条型号, 强度列表, 横缀条应力列表, 立杆应力列表, 稳定应力列表 As String
        ' All lists start empty because each append tests for "" to decide whether a comma is
        ' needed.
        Dim 斜缀条应力列表 As String = ""
        强度列表 = ""
        绳自重列表 = ""
        横缀条轴力列表 = ""
        缆风绳高度 = ""
        斜缀条轴力列表 = ""
        轴力列表 = ""
        交叉缀条列表 = ""
        稳定应力列表 = ""
        横缀条应力列表 = ""
        立杆应力列表 = ""
        轴力列表 = ""
        横缀条轴力列表 = ""
        斜缀条轴力列表 = ""
        交叉缀条列表 = ""
        强度列表 = ""
        横缀条应力列表 = ""
        龙门架自重 = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架自重", ""))) * 1000
        最大起重荷载 = c2dbl(Data.getdata(Data.FindValue("龙门架最大起重荷载", ""))) * 1000
        吊篮自重 = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮自重", ""))) * 1000
        架设高度 = c2dbl(Data.getdata(Data.FindValue("龙门架架设高度", ""))) * 1000
        步距 = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架步距", ""))) * 1000
        三角形边长 = c2dbl(Data.getdata(Data.FindValue("龙门架三角形边长", ""))) * 1000
        吊篮长 = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸长", "")))
        吊篮宽 = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸宽", "")))
        拉力系数 = c2dbl(Data.getdata(Data.FindValue("龙门架滑轮组引出绳拉力系数", "")))
        风荷载 = c2dbl(Data.getdata(Data.FindValue("龙门架风荷载", "")))
        ' 实际剪力 is 0.45 × side × height / 2000. 计算剪力 is 205 × chord area × √(205/235) / 85, where
        ' chord area is 总截面积 − 缀条总面积. The larger of the two drives every lacing force.
        Dim 实际剪力, 计算剪力, 剪力系数, 抵抗矩W1x, 抵抗矩Wx, 抵抗矩Wy, 形心距 As Double
        ' The rope angle is read in degrees and converted with PI/180 wherever Sin or Cos is used.
        Dim 夹角 As Double = c2dbl(Data.getdata(Data.FindValue("龙门架揽风绳与井架夹角", "")))
        不均匀系数 = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        缆风绳道数 = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架缆风绳道数", "")))))
        安全系数 = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳试用安全系数", "")))
        缆风绳高度 = Data.getdata(Data.FindValue("龙门架缆风绳的高度", ""))
        立杆截面特征 = CInt(Val(Data.getdata(Data.FindValue("龙门架立杆截面特征", ""))))
        立杆型号 = Data.getdata(Data.FindValue("龙门架立杆工字钢型号", ""))
        缀条方案 = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条方案", ""))))
        缀条截面特征 = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条截面特征", ""))))
        缀条型号 = Data.getdata(Data.FindValue("龙门架缀条工字钢型号", ""))
        钢材 = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架钢材", "")))) + 1)
        截面形式 = CInt(Int(Val(Data.getdata(Data.FindValue("格构柱截面形式", "")))))
        ' 稳定系数 is looked up once from the equivalent slenderness and shared by all rope levels.
        Dim 换算长细比, 长细比, 稳定系数 As Double
        ' Assigned from WordApp only after all calculations; set to Nothing after saving.
        Dim 文档 As clsWordApp
        ' For rolled sections the properties come from yTable by model name. For a tube, "D×t" is
        ' split on "×", area = π/4·(D² − d²) with d = D − 2t, and r = √(D² + d²)/4. Example:
        ' 48×3.5 gives d = 41, area ≈ 489.3 mm² and r ≈ 15.78 mm.
        If 立杆截面特征 <> 3 Then
            立杆截面积 = yTable.GetModelSteelA(立杆型号)
            立杆回转半径x = yTable.GetModelSteelHuiZhuan(立杆型号)
            立杆回转半径y = yTable.GetModelSteelHuiZhuanY(立杆型号)
            立杆惯性矩x = yTable.GetModelSteelGuanXinJu(立杆型号)
            立杆惯性矩y = yTable.GetModelSteelGuanXinJuY(立杆型号)
            形心距 = yTable.GetModelSteelZhongXin(立杆型号)
        Else
            立杆管径 = c2dbl(GetSubStr(立杆型号, 1, "×"))
            立杆壁厚 = c2dbl(GetSubStr(立杆型号, 2, "×"))
            立杆截面积 = PI * 立杆管径 ^ 2 / 4 - PI * (立杆管径 - 2 * 立杆壁厚) ^ 2 / 4
            立杆惯性矩y = (立杆管径 ^ 4 - (立杆管径 - 2 * 立杆壁厚) ^ 4) * PI / 64
            立杆惯性矩x = 立杆惯性矩y
            立杆回转半径x = Math.Sqrt(立杆管径 * 立杆管径 + (立杆管径 - 2 * 立杆壁厚) * (立杆管径 - 2 * 立杆壁厚)) / 4
            立杆回转半径y = 立杆回转半径x
            形心距 = 立杆管径 / 2
        End If
        ' Lacing properties follow the same rule as the chords, but no inertia or centroid
        ' distance is needed because lacing is checked only as an axial member.
        If 缀条截面特征 <> 3 Then
            缀条截面积 = yTable.GetModelSteelA(缀条型号)
            缀条回转半径x = yTable.GetModelSteelHuiZhuan(缀条型号)
            缀条回转半径y = yTable.GetModelSteelHuiZhuanY(缀条型号)
        Else
            缀条管径 = c2dbl(GetSubStr(缀条型号, 1, "×"))
            缀条壁厚 = c2dbl(GetSubStr(缀条型号, 2, "×"))
            缀条截面积 = PI * 缀条管径 ^ 2 / 4 - PI * (缀条管径 - 2 * 缀条壁厚) ^ 2 / 4
            缀条回转半径x = Math.Sqrt(缀条管径 * 缀条管径 + (缀条管径 - 2 * 缀条壁厚) * (缀条管径 - 2 * 缀条壁厚)) / 4
            缀条回转半径y = 缀条回转半径x
        End If
        ' 总截面积 counts chords plus lacing members; 缀条总面积 is kept separately because later the
        ' chord-only area is taken as their difference.
        If 截面形式 = 0 Then
            ' Single lacing counts one lacing area per chord; the Else branch counts two per
            ' chord.
            If 缀条方案 = 0 Then
                总截面积 = 4 * 立杆截面积 + 缀条截面积 * 4
                缀条总面积 = 缀条截面积 * 4
            Else
                总截面积 = 4 * 立杆截面积 + 缀条截面积 * 2 * 4
                缀条总面积 = 缀条截面积 * 4 * 2
            End If
        Else
            ' Three-chord section: the same counting as above, with 3 in place of 4.
            If 缀条方案 = 0 Then
                总截面积 = 3 * 立杆截面积 + 缀条截面积 * 3
                缀条总面积 = 缀条截面积 * 3
            Else
                总截面积 = 3 * 立杆截面积 + 缀条截面积 * 2 * 3
                缀条总面积 = 缀条截面积 * 3 * 2
            End If
        End If
        弯矩x = 1000000
        弯矩y = 0
        ' Four chords use the larger chord inertia plus a parallel-axis term with the distance
        ' (side/2 − 形心距). Three chords use separate x and y sums with offsets side·√3/6 and
        ' side/2. Wy for three chords divides by side·√3/3, the farthest-fibre distance used here.
        If 截面形式 = 0 Then
            截面惯性矩x = 4 * (Max(立杆惯性矩x, 立杆惯性矩y) + 立杆截面积 * (三角形边长 / 2 - 形心距) ^ 2)
            截面惯性矩y = 截面惯性矩x
            抵抗矩Wx = 2 * 截面惯性矩x / 三角形边长
            抵抗矩Wy = 抵抗矩Wx
        Else
            截面惯性矩x = 3 * 立杆惯性矩x + 6 * 立杆截面积 * (三角形边长 * Math.Sqrt(3) / 6) ^ 2
            截面惯性矩y = 3 * 立杆惯性矩y + 2 * 立杆截面积 * (三角形边长 / 2) ^ 2
            抵抗矩Wx = 2 * 截面惯性矩x / 三角形边长
            抵抗矩Wy = 截面惯性矩y / (Math.Sqrt(3) * 三角形边长 / 3)
        End If
        强度设计值 = 205
        屈服强度 = 205
        剪力系数 = 0.45
        水平分力列表 = "10,15"
        动力系数 = 1.2
        吊篮荷载 = 动力系数 * (吊篮自重 + 最大起重荷载)
        钢丝绳拉力 = 拉力系数 * 吊篮荷载
        计算剪力 = 强度设计值 * (总截面积 - 缀条总面积) * Math.Sqrt(屈服强度 / 235) / 85
        实际剪力 = 剪力系数 * 三角形边长 * 架设高度 / 2000
        ' For each level, the rope self-weight is 0.008 × H(m) × 1000 × 300 / (cosθ × 8). Example:
        ' H = 10 m and θ = 45° give about 4242.6 N, printed later as 4.24 kN.
        For 序号 = 缆风绳道数 To 1 Step -1
            临时值 = 0.008 * Val(GetSubStr(缆风绳高度, 序号, ",")) * 1000 * 300 / (Math.Cos(夹角 * PI / 180) * 8)
            ' Appends this level's self-weight; later loops look it up by the position 缆风绳道数 − 序号
            ' + 1.
            If 绳自重列表 = "" Then 绳自重列表 = Format(临时值, "0.00") Else 绳自重列表 = 绳自重列表 & "," & 临时值
            临时值 = 0
            ' Adds the self-weights of every level processed so far, including this one. With 3
            ' levels and 序号 = 2, 内序号 runs 3, 2 and reads list positions 1 and 2.
            For 内序号 = 缆风绳道数 To 序号 Step -1
                临时值 += c2dbl(GetSubStr(绳自重列表, 缆风绳道数 - 内序号 + 1, ","))
            Next
            临时值 += (吊篮荷载 + 钢丝绳拉力 + 龙门架自重 / 架设高度 * (架设高度 - Val(GetSubStr(缆风绳高度, 序号, ",")) * 1000)) / 2
            ' Axial force = accumulated rope weight + half of (basket load + rope pull + frame
            ' weight × (height − H)/height). So the frame's self-weight share shrinks at higher
            ' rope points.
            If 轴力列表 = "" Then 轴力列表 = Format(临时值, "0.00") Else 轴力列表 = 轴力列表 & "," & 临时值
            ' Diagonal force = V/(2 sinα) for single lacing, or V/(4 sinα) otherwise, with α =
            ' atan(步距/side). Example: 步距 = side gives α = 45°, so V = 10000 N yields about 7071 N
            ' single.
            If 缀条方案 = 0 Then 缀条轴力 = Max(实际剪力, 计算剪力) / (2 * Math.Sin(Math.Atan(步距 / 三角形边长))) Else 缀条轴力 = Max(实际剪力, 计算剪力) / (4 * Math.Sin(Math.Atan(步距 / 三角形边长)))
            ' The diagonal and horizontal lacing forces do not depend on 序号, so every level
            ' receives the same value; the per-level list only keeps the indexing uniform with the
            ' other lists.
            If 斜缀条轴力列表 = "" Then 斜缀条轴力列表 = Format(缀条轴力, "0.00") Else 斜缀条轴力列表 = 斜缀条轴力列表 & "," & Format(缀条轴力, "0.00")
            缀条轴力 = Max(实际剪力, 计算剪力) / 2
            ' Horizontal lacing force is half of the governing shear.
            If 横缀条轴力列表 = "" Then 横缀条轴力列表 = CStr(缀条轴力) Else 横缀条轴力列表 = 横缀条轴力列表 & "," & 缀条轴力
        Next
        ' Approximate radius of gyration of the whole column: 0.43 × side for four chords, or side
        ' divided by a fixed constant for three. Example: side 1000 mm and height 30000 mm give λ
        ' ≈ 69.77 for four chords.
        If 截面形式 = 0 Then 临时值 = 0.43 * 三角形边长 Else 临时值 = 三角形边长 / 2.449489742783178
        长细比 = 架设高度 / 临时值
        ' The equivalent slenderness adds a lacing-area term to λ². This is why 缀条总面积 must be
        ' nonzero, since it appears in the divisor.
        If 截面形式 = 0 Then
            换算长细比 = (长细比 ^ 2 + 40 * 总截面积 / (缀条总面积 / 2)) ^ 0.5
            抵抗矩W1x = 截面惯性矩x / (三角形边长 / 2)
        Else
            换算长细比 = (长细比 ^ 2 + 42 * 总截面积 / (缀条总面积 * (1.5 - Math.Cos(0.5235983333333333) ^ 2))) ^ 0.5
            抵抗矩W1x = 总截面积 * 三角形边长
        End If
        稳定系数 = yTable.GetSteelφ(钢材, 换算长细比)
        欧拉临界力 = 2072613.4229010001 * 总截面积 / (换算长细比 * 换算长细比)
        ' Strength stress = N/A + Mx/Wx + My/Wy, with Mx fixed at 1e6 N·mm. Stability stress =
        ' N/(φA) + Mx/(W1x(1 − φN/NEx)). The second form grows without bound as φN approaches the
        ' Euler force.
        For 序号 = 缆风绳道数 To 1 Step -1
            应力 = Val(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ",")) / 总截面积 + 弯矩x / 抵抗矩Wx + 弯矩y / 抵抗矩Wy
            If 强度列表 = "" Then 强度列表 = CStr(应力) Else 强度列表 = 强度列表 & "," & 应力
            应力 = Val(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ",")) / (稳定系数 * 总截面积) + 弯矩x / (抵抗矩W1x * (1 - 稳定系数 * Val(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ",")) / 欧拉临界力))
            If 稳定应力列表 = "" Then 稳定应力列表 = CStr(应力) Else 稳定应力列表 = 稳定应力列表 & "," & 应力
        Next
        ' Each member stress is N/(φ·A), with φ from yTable at the member's slenderness. The
        ' diagonal length is √(步距² + side²), the horizontal length is the side, and the chord uses
        ' 步距 over the chord-only area.
        For 序号 = 缆风绳道数 To 1 Step -1
            应力 = Val(GetSubStr(斜缀条轴力列表, 缆风绳道数 - 序号 + 1, ",")) / (yTable.GetSteelφ(钢材, (步距 ^ 2 + 三角形边长 ^ 2) ^ 0.5 / Min(缀条回转半径x, 缀条回转半径y)) * 缀条截面积)
            If 斜缀条应力列表 = "" Then 斜缀条应力列表 = CStr(应力) Else 斜缀条应力列表 = 斜缀条应力列表 & "," & 应力
            应力 = Val(GetSubStr(横缀条轴力列表, 缆风绳道数 - 序号 + 1, ",")) / (yTable.GetSteelφ(钢材, 三角形边长 / Min(缀条回转半径x, 缀条回转半径y)) * 缀条截面积)
            If 横缀条应力列表 = "" Then 横缀条应力列表 = CStr(应力) Else 横缀条应力列表 = 横缀条应力列表 & "," & 应力
            应力 = Val(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ",")) / (yTable.GetSteelφ(钢材, 步距 / Min(立杆回转半径x, 立杆回转半径y)) * (总截面积 - 缀条总面积))
            If 立杆应力列表 = "" Then 立杆应力列表 = CStr(应力) Else 立杆应力列表 = 立杆应力列表 & "," & 应力
        Next
        文档 = WordApp
        文档.initDoc("")
        文档.InsertTemplateFile("101.docx")
        ' Called between the first template and SetDefault, so whatever it writes lands after
        ' 101.docx and before the remaining templates.
        WriteProInfo()
        文档.SetDefault()
        文档.InsertTemplateFile("102龙门架.docx")
        文档.InsertTemplateFile("201龙门架.docx")
        文档.InsertTemplateFile("301龙门架.docx")
        文档.InsertTemplateFile("401.docx")
        文档.SetDefault()
        文档.InsertTemplateFile("402龙门架.docx")
        文档.InsertTemplateFile("501龙门架.docx")
        文档.InsertTemplateFile("601.docx")
        文档.InsertTemplateFile("701.docx")
        文档.InsertTemplateFile("801.docx")
        文档.InsertTemplateFile("901.docx")
        文档.SetTitle3()
        文档.InsertLineString("计算书：")
        文档.SetTitle4()
        文档.SetBoltDefault()
        章节号 += 1
        文档.InsertLineString(Change2Num(章节号) & "、荷载计算")
        文档.SetTitle4()
        文档.InsertLineString("1.吊篮或吊盘自重力")
        文档.InsertLineString("G=k(Q+q)=" & 动力系数 & "×(" & 吊篮自重 / 1000 & "+" & 最大起重荷载 / 1000 & ")=" & 吊篮荷载 / 1000 & "kN")
        文档.InsertLineString("2.提重物时滑轮组引起的钢丝绳拉力")
        文档.InsertString("S=f")
        文档.SetDownNoteFont()
        文档.InsertString("0")
        文档.SetDefault()
        文档.InsertLineString("×G=" & 拉力系数 & "×" & 吊篮荷载 / 1000 & "=" & 钢丝绳拉力 / 1000 & "kN")
        文档.InsertString("3.龙门架自重 G")
        文档.SetDownNoteFont()
        文档.InsertString("0")
        文档.SetDefault()
        文档.InsertLineString("=" & 龙门架自重 / 1000 & "kN")
        文档.InsertLineString("4.风荷载为 Qw=" & 风荷载 & "kN/m")
        文档.InsertLineString("5.每根揽风绳的自重力")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 0, 0, True, True)
        文档.InsertString("其中 Ts")
        文档.InsertLineString(" ── 每根缆风绳自重力产生的张力(kN)；")
        文档.InsertLineString("        q ── 缆风绳单位长度自重力，取0.008kN/m；")
        文档.InsertLineString("        l ── 每根缆风绳长度，H/cosθ确定(m)；")
        文档.InsertLineString("        H ── 缆风绳所在位置的相对地面高度(m)；")
        文档.InsertString("       θ── 缆风绳与井架的夹角；")
        文档.InsertLineString("")
        文档.InsertLineString("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。")
        文档.InsertLineString("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为")
        ' Prints rope levels top first. The subscript is 缆风绳道数 − 序号 + 1, and height 序号 is paired
        ' with list element 缆风绳道数 − 序号 + 1, mirroring the computing loop.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m —— Ts")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & Format(Val(GetSubStr(绳自重列表, 缆风绳道数 - 序号 + 1, ",")) / 1000, "0.00") & "kN；")
        Next
        文档.SetTitle4()
        文档.SetBoltDefault()
        章节号 += 1
        文档.InsertLineString(Change2Num(章节号) & "、龙门架内力计算")
        文档.SetTitle4()
        文档.SetDefault()
        文档.InsertLineString("龙门架的内力计算主要是立柱的计算")
        文档.InsertLineString("1. 揽风绳与龙门架连接点的截面轴向力计算")
        文档.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为")
        ' Prints each level's axial-force formula, showing the computed value from 轴力列表 beside its
        ' inputs.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.WriteSpace(12)
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            文档.InsertString("N")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            临时值 = 0
            ' Repeats the accumulation done in the computing loop so the printed first term
            ' matches; both loops must change together.
            For 内序号 = 缆风绳道数 To 序号 Step -1
                临时值 += c2dbl(GetSubStr(绳自重列表, 缆风绳道数 - 内序号 + 1, ","))
            Next
            文档.InsertLineString("=" & Format(临时值 / 1000, "0.00") & "+[" & Format(吊篮荷载 / 1000, "0.00") & "+" & Format(钢丝绳拉力 / 1000, "0.00") & "+" & Format(龙门架自重 / 架设高度, "0.00") & "×(" & Format(架设高度 / 1000, "0.00") & "-" & GetSubStr(缆风绳高度, 序号, ",") & ")]/2=" & Format(Val(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ",")) / 1000, "0.00") & "kN")
        Next
        文档.InsertLineString("2. 缀条的内力计算")
        ' The lacing scheme selects both the wording and the formula image, matching the 2-or-4
        ' divisor used in the force calculation.
        If 缀条方案 = 0 Then
            文档.InsertLineString("斜缀条的内力按下式计算")
            文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 0, 0, True, True)
        Else
            文档.InsertLineString("交叉斜缀条的内力按下式计算")
            文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 0, 0, True, True)
        End If
        文档.InsertLineString("水平缀条的内力按下式计算")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 0, 0, True, True)
        文档.InsertLineString("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 0, 0, True, True)
        文档.InsertString("     ")
        文档.InsertString("A──全部柱肢的毛截面面积(mm")
        文档.SetUpNoteFont()
        文档.InsertString("2")
        文档.SetDefault()
        文档.InsertLineString(")")
        文档.InsertString("缀条 计算剪力 V=" & Format(强度设计值, "0.00") & "×" & Format(总截面积 - 缀条总面积, "0.00") & "×(" & Format(屈服强度, "0.00") & "/235)")
        文档.SetUpNoteFont()
        文档.InsertString("0.5")
        文档.SetDefault()
        文档.InsertLineString("/85=" & Format(计算剪力, "0.00") & "N=" & Format(计算剪力 / 1000, "0.00") & "kN")
        文档.InsertString("实际剪力 V")
        文档.SetDownNoteFont()
        文档.InsertString(Format(缆风绳道数, "###0"))
        文档.SetDefault()
        文档.InsertString("=" & Format(剪力系数, "0.00") & "×" & Format(三角形边长, "0.00") & "×" & Format(架设高度, "0.00") & "/(2×1000)")
        文档.InsertLineString("=" & Format(实际剪力 / 1000, "0.00") & "kN")
        文档.InsertLineString("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:")
        ' Prints the lacing forces per level. Because these values are the same at every level,
        ' the lines differ only in the height and subscript.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            ' Divisor 2 for single lacing and 4 for crossed lacing, with the angle printed in
            ' degrees from atan(步距/side).
            If 缀条方案 = 0 Then
                文档.InsertString("斜缀条 N")
                文档.SetDownNoteFont()
                文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
                文档.SetDefault()
                文档.InsertString("=" & Format(Max(实际剪力, 计算剪力) / 1000, "0.00") & "/(2×sin" & Format(Math.Atan(步距 / 三角形边长) * 180 / PI, "0.00") & "°)")
            Else
                文档.InsertString("交叉斜缀条 N")
                文档.SetDownNoteFont()
                文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
                文档.SetDefault()
                文档.InsertString("=" & Format(Max(实际剪力, 计算剪力) / 1000, "0.00") & "/(4×sin" & Format(Math.Atan(步距 / 三角形边长) * 180 / PI, "0.00") & "°)")
            End If
            文档.InsertLineString("=" & Format(Val(GetSubStr(斜缀条轴力列表, 缆风绳道数 - 序号 + 1, ",")) / 1000, "0.00") & "kN")
            文档.InsertString("横缀条 N")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & Format(Max(实际剪力, 计算剪力) / 1000, "0.00") & "/2")
            文档.InsertLineString("=" & Format(Val(GetSubStr(横缀条轴力列表, 缆风绳道数 - 序号 + 1, ",")) / 1000, "0.00") & "kN")
        Next
        文档.InsertLineString("")
        文档.SetTitle4()
        文档.SetBoltDefault()
        章节号 += 1
        文档.InsertLineString("")
        文档.InsertLineString(Change2Num(章节号) & "、龙门架截面验算")
        文档.SetTitle4()
        文档.InsertLineString("1. 格构式构件强度按下式验算")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 0, 0, True, True)
        ' Strength check per level, printing the formula's inputs and the stored stress from 强度列表.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            文档.InsertString("σ")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & Format(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/" & Format(总截面积, "0.00") & "+" & Format(弯矩x, "0.00") & "/" & Format(抵抗矩Wx, "0.00") & "+" & Format(弯矩y, "0.00") & "/" & Format(抵抗矩Wy, "0.00"))
            文档.InsertString("=" & Format(GetSubStr(强度列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "N/mm")
            文档.SetUpNoteFont()
            文档.InsertString("2")
            文档.InsertLineString("")
            文档.SetDefault()
            ' A stress equal to 强度设计值 counts as satisfying, because only a strictly greater value
            ' fails. The "205" in the message is literal text, separate from 强度设计值.
            If c2dbl(GetSubStr(强度列表, 缆风绳道数 - 序号 + 1, ",")) > 强度设计值 Then
                文档.InsertString("计算强度大于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("不满足要求！")
            Else
                文档.InsertString(" 计算强度小于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("满足要求！")
            End If
            文档.SetDefault()
        Next
        文档.InsertLineString("")
        文档.InsertLineString("2. 格构式构件整体稳定性验算")
        文档.InsertLineString("先根据立柱截面特征按下式计算几何特征:")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 0, 0, True, True)
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 0, 0, True, True)
        文档.InsertString("经过计算,立柱的折算长细比 ")
        文档.InsertString("λ")
        文档.SetDownNoteFont()
        文档.InsertString("ox")
        文档.SetDefault()
        文档.InsertLineString("=" & Format(换算长细比, "0.00"))
        文档.InsertString("构件稳定系数由折算长细比,由")
        文档.InsertString("λ")
        文档.SetDownNoteFont()
        文档.InsertString("ox")
        文档.SetDefault()
        文档.InsertString("查表得：")
        文档.InsertString("φ")
        文档.SetDownNoteFont()
        文档.InsertString("x")
        文档.SetDefault()
        文档.InsertLineString("=" & Format(稳定系数, "0.0000"))
        文档.InsertLineString("根据下式验算构件整体稳定性:")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 0, 0, True, True)
        文档.InsertLineString("式中  N──所计算段范围内的轴心压力(N)")
        文档.InsertString("     φ")
        文档.SetDownNoteFont()
        文档.InsertString("x")
        文档.SetDefault()
        文档.InsertLineString("     ──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定")
        文档.InsertString("     M")
        文档.SetDownNoteFont()
        文档.InsertString("x")
        文档.SetDefault()
        文档.InsertLineString("     ──所计算构件段范围内的最大弯矩(N.mm)")
        文档.InsertString("     W")
        文档.SetDownNoteFont()
        文档.InsertString("1x")
        文档.SetDefault()
        文档.InsertString("     ──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得:W")
        文档.SetDownNoteFont()
        文档.InsertString("1x")
        文档.SetDefault()
        文档.InsertString("=" & Format(抵抗矩W1x, "0.00") & "mm")
        文档.SetUpNoteFont()
        文档.InsertString("3")
        文档.SetDefault()
        文档.InsertLineString("")
        文档.InsertString("     N")
        文档.SetDownNoteFont()
        文档.InsertString("Ex")
        文档.SetDefault()
        文档.InsertString("──欧拉临界力  N")
        文档.SetDownNoteFont()
        文档.InsertString("Ex")
        文档.SetDefault()
        文档.InsertString("=" & Format(9.869587728099999, "0.00") & "×2.1×10")
        文档.SetUpNoteFont()
        文档.InsertString("5")
        文档.SetDefault()
        文档.InsertString("×" & Format(总截面积, "0.00") & "/" & Format(换算长细比, "0.00"))
        文档.SetUpNoteFont()
        文档.InsertString("2")
        文档.SetDefault()
        文档.InsertLineString("=" & Format(欧拉临界力 / 1000, "0.00") & "kN")
        文档.InsertString("     E──钢材弹性模量,取 2.1×10")
        文档.SetUpNoteFont()
        文档.InsertString("5")
        文档.SetDefault()
        文档.InsertString("N/mm")
        文档.SetUpNoteFont()
        文档.InsertString("2")
        文档.SetDefault()
        文档.InsertLineString("")
        文档.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为")
        ' Overall stability check per level, reading 稳定应力列表 at the same position as 轴力列表.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            文档.InsertString("σ")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & Format(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/(" & Format(稳定系数, "0.00") & "×" & Format(总截面积, "0.00") & ")+" & Format(弯矩x, "0.00") & "/[" & Format(抵抗矩W1x, "0.00") & "×(1-" & Format(稳定系数, "0.00") & "×" & Format(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/" & Format(欧拉临界力, "0.00") & ")]")
            文档.InsertString("=" & Format(GetSubStr(稳定应力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "N/mm")
            文档.SetUpNoteFont()
            文档.InsertString("2")
            文档.SetDefault()
            文档.InsertLineString("")
            ' Same pass/fail rule as the strength check, applied to the amplified stability
            ' stress.
            If c2dbl(GetSubStr(稳定应力列表, 缆风绳道数 - 序号 + 1, ",")) > 强度设计值 Then
                文档.InsertString(" 计算强度大于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("不满足要求！")
            Else
                文档.InsertString("计算强度小于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("满足要求！")
            End If
            文档.SetDefault()
        Next
        文档.InsertLineString("")
        文档.InsertLineString("3. 缀条的稳定性和刚度按下式验算")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        文档.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        ' For each level, checks diagonal and horizontal lacing both for stress against 强度设计值 and
        ' for slenderness against 150.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            ' Only the label changes with the lacing scheme; the stress shown comes from the
            ' diagonal list either way.
            If 缀条方案 = 0 Then 文档.InsertString("斜缀条 σ") Else 文档.InsertString("交叉缀条 σ")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & Format(GetSubStr(斜缀条轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(钢材, (步距 ^ 2 + 三角形边长 ^ 2) ^ 0.5 / Min(缀条回转半径x, 缀条回转半径y)), "0.00") & "×" & Format(缀条截面积, "0.00"))
            文档.InsertString(")=" & Format(GetSubStr(斜缀条应力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "N/mm")
            文档.SetUpNoteFont()
            文档.InsertString("2")
            文档.SetDefault()
            文档.InsertLineString("")
            ' The diagonal lacing passes when its stress is at most 强度设计值.
            If c2dbl(GetSubStr(斜缀条应力列表, 缆风绳道数 - 序号 + 1, ",")) > 强度设计值 Then
                文档.InsertString("计算强度大于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("不满足强度要求！")
            Else
                文档.InsertString(" 计算强度小于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("满足强度要求！")
            End If
            文档.SetDefault()
            文档.InsertLineString("")
            ' Diagonal slenderness is its length over the smaller lacing radius, and exactly 150
            ' still passes.
            If (步距 ^ 2 + 三角形边长 ^ 2) ^ 0.5 / Min(缀条回转半径x, 缀条回转半径y) > 150 Then
                文档.InsertString("λ=" & Format((步距 ^ 2 + 三角形边长 ^ 2) ^ 0.5 / Min(缀条回转半径x, 缀条回转半径y), "0.00") & "大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",不满足刚度度要求！")
            Else
                文档.InsertString("λ=" & Format((步距 ^ 2 + 三角形边长 ^ 2) ^ 0.5 / Min(缀条回转半径x, 缀条回转半径y), "0.00") & "不大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",满足刚度度要求！")
            End If
            文档.SetDefault()
            文档.InsertString("横缀条 σ")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.SetDefault()
            文档.InsertString("=" & Format(GetSubStr(横缀条轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(钢材, 三角形边长 / Min(缀条回转半径x, 缀条回转半径y)), "0.00") & "×" & Format(缀条截面积, "0.00"))
            文档.InsertString(")=" & Format(GetSubStr(横缀条应力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "N/mm")
            文档.SetUpNoteFont()
            文档.InsertString("2")
            文档.SetDefault()
            文档.InsertLineString("")
            ' The horizontal lacing passes when its stress is at most 强度设计值.
            If c2dbl(GetSubStr(横缀条应力列表, 缆风绳道数 - 序号 + 1, ",")) > 强度设计值 Then
                文档.InsertString("计算强度大于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("不满足强度要求！")
            Else
                文档.InsertString("计算强度小于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("满足强度要求！")
            End If
            文档.SetDefault()
            文档.InsertLineString("")
            ' Horizontal lacing slenderness is the side length over the smaller lacing radius.
            If 三角形边长 / Min(缀条回转半径x, 缀条回转半径y) > 150 Then
                文档.InsertString("λ=" & Format(三角形边长 / Min(缀条回转半径x, 缀条回转半径y), "0.00") & "大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",不满足刚度度要求！")
            Else
                文档.InsertString("λ=" & Format(三角形边长 / Min(缀条回转半径x, 缀条回转半径y), "0.00") & "不大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",满足刚度度要求！")
            End If
            文档.SetDefault()
        Next
        文档.InsertLineString("4. 立柱中单根立杆的稳定性和刚度按下式验算")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 0, 0, True, True)
        文档.InsertLineString("经过计算由上至下揽风绳与龙门架各截面连接处")
        ' Single-chord check: axial force over φ(步距/r_min) times the chord-only area, plus the
        ' chord's slenderness limit.
        For 序号 = 缆风绳道数 To 1 Step -1
            文档.InsertString("第")
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.InsertString("道 H")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertLineString("=" & GetSubStr(缆风绳高度, 序号, ",") & "m ")
            文档.InsertString("σ")
            文档.SetDownNoteFont()
            文档.InsertString(Format(缆风绳道数 - 序号 + 1, "###0"))
            文档.SetDefault()
            文档.InsertString("=" & Format(GetSubStr(轴力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "/(" & Format(yTable.GetSteelφ(钢材, 步距 / Min(立杆回转半径x, 立杆回转半径y)), "0.00") & "×" & Format(总截面积 - 缀条总面积, "0.00"))
            文档.InsertString(")=" & Format(GetSubStr(立杆应力列表, 缆风绳道数 - 序号 + 1, ","), "0.00") & "N/mm")
            文档.SetUpNoteFont()
            文档.InsertString("2")
            文档.SetDefault()
            文档.InsertLineString("")
            ' Compares the chord stress with 强度设计值, using the same "greater than fails" rule.
            If c2dbl(GetSubStr(立杆应力列表, 缆风绳道数 - 序号 + 1, ",")) > 强度设计值 Then
                文档.InsertString("计算强度大于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("不满足强度要求！")
            Else
                文档.InsertString("计算强度小于205N/mm")
                文档.SetUpNoteFont()
                文档.InsertString("2")
                文档.SetDefault()
                文档.InsertString("，")
                文档.SetColorDefault()
                文档.InsertLineString("满足强度要求！")
            End If
            文档.SetDefault()
            文档.InsertLineString("")
            ' The chord's buckling length is one panel, 步距, divided by the smaller chord radius of
            ' gyration.
            If 步距 / Min(立杆回转半径x, 立杆回转半径y) > 150 Then
                文档.InsertString("λ=" & Format(步距 / Min(立杆回转半径x, 立杆回转半径y), "0.00") & "大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",不满足刚度度要求！")
            Else
                文档.InsertString("λ=" & Format(步距 / Min(立杆回转半径x, 立杆回转半径y), "0.00") & "不大于允许长细比150")
                文档.SetColorDefault()
                文档.InsertLineString(",满足刚度度要求！")
            End If
            文档.SetDefault()
        Next
        章节号 += 1
        文档.SetTitle4()
        文档.SetBoltDefault()
        文档.InsertLineString("")
        文档.InsertLineString(Change2Num(章节号) & "、缆风绳受力计算")
        文档.SetTitle4()
        文档.InsertLineString("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为")
        临时值 = 0
        ' Takes the largest horizontal force among the first 缆风绳道数 entries of 水平分力列表. Starting at
        ' 0 means the result is never negative.
        For 序号 = 1 To 缆风绳道数
            ' Rope force = max/sinθ, and the printed minimum diameter is √(2·Fg·K/α). Example: max
            ' 15 kN at 45° gives 21.21 kN; with K = 3.5 and α = 0.8 that is about 13.62 mm.
            If 临时值 < c2dbl(GetSubStr(水平分力列表, 序号, ",")) Then 临时值 = c2dbl(GetSubStr(水平分力列表, 序号, ","))
        Next
        缆风绳拉力 = 临时值 / Math.Sin(夹角 * PI / 180)
        容许拉力 = 缆风绳拉力 * 不均匀系数 / 安全系数
        文档.InsertLineString("    Fg=" & Format(临时值, "0.00") & "/sin" & Format(夹角, "0.00") & "°=" & Format(缆风绳拉力, "0.00") & "kN")
        文档.InsertLineString("缆风绳的允许应力按下式计算")
        文档.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 0, 0, True, True)
        文档.InsertLineString("其中 [Fg]──缆风绳的容许拉力(kN)；")
        文档.InsertLineString("     Fg──缆风绳的钢丝破断拉力总和(kN)；")
        文档.InsertString("     计算中可以近似计算Fg=0.5d")
        文档.SetUpNoteFont()
        文档.InsertString("2")
        文档.SetDefault()
        文档.InsertString("，d为缆风绳直径(mm)；")
        文档.InsertLineString("")
        文档.InsertString("     α──缆风绳之间的荷载不均匀系数,取" & Format(不均匀系数, "0.00"))
        文档.InsertLineString("")
        文档.InsertLineString("     K──缆风绳使用安全系数,取" & Format(安全系数, "0.00"))
        文档.InsertLineString("经过计算: [Fg]=" & Format(容许拉力, "0.00") & "kN")
        文档.InsertLineString("缆风绳的最小直径必须大于" & Format((缆风绳拉力 * 安全系数 / 不均匀系数 * 2) ^ 0.5, "0.00") & "mm,才能满足要求")
        文档.InsertLineString("")
        文档.SetDefault()
        文档.SetDefault()
        文档.SaveDoc("龙门架施工方案")
        文档 = Nothing
        ' Writes a timestamp to the debug output after the document is saved.
        Debug.Print("b:" & DateAndTime.Timer)
    End Sub
End Class
