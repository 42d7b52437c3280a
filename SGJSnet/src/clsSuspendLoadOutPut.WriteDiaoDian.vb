' Produces a lifting-point calculation report for a precast column or beam slab, picking one
' procedure from a stored calculation type. WriteDiaoDian first reads that procedure's inputs from
' Data by key, converting each raw value with c2dbl. It then sets the steel strength, allowable
' stress and modulus from the steel-grade code. Type 4 is sent to path 8 when its placement flag
' is 0, so path 8 runs on the inputs that type 4 read. Each path computes its values and then
' writes a numbered parameter section and calculation sections, inserting formula bitmaps from
' strBmpPath. The report ends with pass or fail lines for the lifting-point, strength or cracking
' checks.
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK

    '吊点计算
    Private Sub WriteDiaoDian()
        ' Many locals are reused with different meanings and units from path to path. EM, ZAV and
        ' ALs start as steel properties from the grade switch, but paths 2 and 8 overwrite them as
        ' scratch values. Check every Case that touches a variable before renaming it, retyping it
        ' or moving its assignment.
        Dim SRCSJ, SRCSJ1, JSLXSPL, JSLXHM, JSLXSPL1 As Double
        Dim JSLXBDJLZD As Integer
        Dim JSLXHC As String = ""
        Dim JSLXDLXSPB As Integer
        Dim EM, ZAV, ZCC, JSLXKM, JSLXEM, JSLXEM1, YnL, FM, Ki, JSLXLA, JSLXX, JSLXX12, JSLXPh3, JSLXL3 As Double
        Dim JSLXFTC As Integer
        Dim TIDX As Long
        Dim JSLX As Integer
        Dim JSLXBQ, ALJFC, YXB, JSLXSPL2, ZCP, ALs, JSLXZCP, JSLXDLXSL, GC, Mb, Mc, Md, SPL As Double
        Dim JSLXX0, JSLXLmr, JSLXxB, JSLXDBA, JSLXLmaxab, JSLXKDL, JSLXKDLX, JSLXHa, JSLXKDLXX, JSLXLMC, JSLXLmd, JSLXLACDL, JSLXLAV, JSLXLMAB As Double
        Dim JSLXB, JSLXA, JSLXD, JSLXH, JSLXLMa, JSLXLMn, JSLXLMb, JSLXLMe, JSLXLMx As Double
        Dim Qia, fst, bbyzl, BBLx, Qb, Qc, Qd, JSLXCb, JSLXCc, JSLXKima, JSLXKimb, JSLXPh2, JSLXPh1, FX, BBXM, MAB, BBV As Double

        ' JSLX picks the procedure: 0 one-point column, 1 two-point column, 2 three-point column,
        ' 3 stepped column with one point, 4 second point of a stepped column, 5 beam slab. A
        ' stored 8 is also matched by the second Select, but it reads nothing in the first one.
        ' Any other value matches no Case in either Select, so only the title lines are written.
        JSLX = CInt(c2dbl(Data.getdata(Data.FindValue("吊点计算计算类型", ""))))

        Select Case JSLX
            Case 0 '均布荷载吊装计算(格式0)
                ' Paths 0, 1, 2 and 5 read length and section size in millimetres here. Paths 3, 4
                ' and 8 read their geometry inside the second Select and divide it by 1000 to work
                ' in metres.
                JSLXLA = c2dbl(Data.getdata(Data.FindValue("吊点计算柱长度", "")))
                JSLXSPL = c2dbl(Data.getdata(Data.FindValue("吊点计算柱截面宽度", "")))
                JSLXKM = c2dbl(Data.getdata(Data.FindValue("吊点计算柱截面高度", "")))
            Case 1 '均布荷载吊装抗裂度计算(格式1)
                JSLXLA = c2dbl(Data.getdata(Data.FindValue("吊点计算两点柱长度", "")))
                JSLXSPL = c2dbl(Data.getdata(Data.FindValue("吊点计算两点柱截面宽度", "")))
                JSLXKM = c2dbl(Data.getdata(Data.FindValue("吊点计算两点柱截面高度", "")))
                ' JSLXFTC is the steel-grade code. The grade Select below reads it, and so do the
                ' 160 or 200 N/mm² stress limits printed by paths 3 and 4.
                JSLXFTC = CInt(c2dbl(Data.getdata(Data.FindValue("吊点计算柱受拉钢筋型号", ""))))
                ' Cover stays in millimetres as read. Path 3 divides it by 1000, path 4 subtracts
                ' it from a height already scaled to mm, and path 8 divides it by 10 to get
                ' centimetres.
                JSLXZCP = c2dbl(Data.getdata(Data.FindValue("吊点计算混凝土保护层厚度", "")))
            Case 2 '三吊点吊装计算(格式2)
                JSLXLA = c2dbl(Data.getdata(Data.FindValue("吊点计算三点柱长度", "")))
                JSLXSPL = c2dbl(Data.getdata(Data.FindValue("吊点计算三点柱截面宽度", "")))
                JSLXKM = c2dbl(Data.getdata(Data.FindValue("吊点计算三点柱截面高度", "")))
            Case 3 '变截面吊点吊装(格式3)
                ' For path 3 only the grade and cover are read here. Its geometry, steel areas and
                ' dynamic factor are read inside its own branch below.
                JSLXFTC = CInt(c2dbl(Data.getdata(Data.FindValue("吊点计算变截面单点钢筋型号", ""))))
                JSLXZCP = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面单点保护层厚度", "")))
            Case 4 '起吊验算中求第二吊点格式4
                JSLXFTC = CInt(c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点钢筋型号", ""))))
                ' The concrete grade is kept as a string and only path 8 uses it, passing it to
                ' yTable.GetEc and yTable.GetFtk.
                JSLXHC = Data.getdata(Data.FindValue("吊点计算混凝土强度", ""))
                JSLXZCP = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点保护层厚度", "")))
                ' The raw string goes through c2dbl before CInt, like the other numeric reads. A
                ' value of 0 sends the calculation down path 8 below.
                JSLXBDJLZD = CInt(c2dbl(Data.getdata(Data.FindValue("吊点计算一吊点是否设置在牛腿位置", ""))))
            Case 5
                JSLXLA = c2dbl(Data.getdata(Data.FindValue("吊点计算梁板长度", "")))
                JSLXSPL = c2dbl(Data.getdata(Data.FindValue("吊点计算梁板截面宽度", "")))
                JSLXKM = c2dbl(Data.getdata(Data.FindValue("吊点计算梁板截面高度", "")))
        End Select

        ' The redirect happens after the first Select on purpose. Path 8 then inherits the grade
        ' code, concrete string and cover read under case 4, and it reads the same geometry keys
        ' that path 4 uses.
        If JSLX = 4 And JSLXBDJLZD = 0 Then JSLX = 8
        ' Every type reads this value, but only path 1 uses it as read. Paths 3, 4 and 8 overwrite
        ' SRCSJ with the steel area of their large section.
        SRCSJ = c2dbl(Data.getdata(Data.FindValue("吊点计算柱受拉钢筋面积", "")))
        ' Self-weight is stored in kN and multiplied by 1000 so the later formulas work in N. Path
        ' 2 replaces the value with its own key.
        ZCC = c2dbl(Data.getdata(Data.FindValue("吊点计算柱自重", ""))) * 1000
        ' Grade 0 gives fy 210, allowable steel stress 160 and modulus 210000. Grade 1 gives 300,
        ' 200 and 200000. Every other code, including negatives and values never set (left at 0
        ' only when unread), falls to Case Else with 360, 200 and 200000.
        Select Case JSLXFTC
            Case 0
                ZAV = 210
                ALs = 160
                EM = 210000
            Case 1
                ZAV = 300
                ALs = 200
                EM = 200000
            Case Else
                ZAV = 360
                ALs = 200
                EM = 200000
        End Select

        ' The title block is written for every type before the path-specific sections. Headings
        ' are numbered through Change2Num(TIDX), and TIDX is incremented before each later heading
        ' so the numbers run in order.
        InsertLineStringEx("", False)
        WriteT1("柱绑扎吊点位置计算书", False)
        InsertLineStringEx("", False)
        TIDX = 1
        Select Case JSLX
            Case 0
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("柱长度 l=" & JSLXLA & "mm", False)
                WriteSpaceEx(8, False)
                InsertStringEx("柱截面宽度 b=" & JSLXSPL & "mm", False)
                WriteSpaceEx(8, False)
                InsertLineStringEx("柱截面高度 h=" & JSLXKM & "mm", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 一点绑扎起吊吊点位置计算", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' The one-point position is a fixed 0.3 of the column length, printed in mm before
                ' rounding.
                InsertLineStringEx("一点绑扎起吊合理吊点位置为：0.3l=0.3×" & JSLXLA & "=" & 0.3 * JSLXLA & "mm", False)

                WriteSpaceEx(4, False)
                ' Rounds 0.3l up to the next multiple of 100 mm. For l = 6100, 0.3l = 1830,
                ' Int(18.3) = 18, which differs from 18.3, so the point becomes 1900 mm. For l =
                ' 6000 the quotient is exactly 18 and the point stays at 1800 mm.
                JSLXDLXSPB = CInt(Int(0.3 * JSLXLA / 100))
                If JSLXDLXSPB <> 0.3 * JSLXLA / 100 Then
                    JSLXDLXSPB = (JSLXDLXSPB + 1) * 100
                Else
                    JSLXDLXSPB = JSLXDLXSPB * 100
                End If
                InsertLineStringEx("故吊点位置在离柱一端" & JSLXDLXSPB & "mm 处。", False)
            Case 1
                '根据承载能力极限状态控制下选择吊点位置
                ZCP = ZCC / JSLXLA
                ' Bending capacity 0.57·fy·As·(h − 2as) in N·mm, using fy from the grade switch
                ' and the cover in mm.
                ALJFC = 0.57 * ZAV * SRCSJ * (JSLXKM - 2 * JSLXZCP)
                ' Crack-controlled moment 0.87·As·(h − as)·σs/1.4, in N·mm. σs is ALs from the
                ' grade switch: 160 for grade 0, 200 otherwise.
                YnL = 0.87 * SRCSJ * (JSLXKM - JSLXZCP) * ALs / 1.4
                ' The smaller of the two moments governs. l1 = sqrt(2M/q) is the end overhang at
                ' which q·l1²/2 reaches that moment. For example, M = 2×10⁷ N·mm and q = 5 N/mm
                ' give l1 = sqrt(8×10⁶) ≈ 2828 mm.
                YXB = Min(ALJFC, YnL)
                JSLXX12 = Sqrt(2 * YXB / ZCP)
                ' m = l(l − 2l1) and n = l − l1 are the intermediate terms printed below. They
                ' feed the l3 expression, whose formula the 20.5.1 bitmap shows.
                JSLXBQ = JSLXLA * (JSLXLA - 2 * JSLXX12)
                JSLXSPL2 = JSLXLA - JSLXX12
                ' l3 is the distance of the second lifting point. The branches at the end of this
                ' path compare it with 0 and with l1 to report one point, two points, or failure.
                JSLXL3 = (JSLXSPL2 * (JSLXBQ - 2 * JSLXX12 * JSLXX12) - 1.414 * JSLXBQ * JSLXX12) / (2 * (JSLXBQ - JSLXX12 * JSLXX12))
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("柱长度 l=" & JSLXLA & "mm", False)
                WriteSpaceEx(8, False)
                InsertStringEx("柱截面宽度 b=" & JSLXSPL & "mm", False)
                WriteSpaceEx(8, False)
                InsertLineStringEx("柱截面高度 h=" & JSLXKM & "mm", False)
                WriteSpaceEx(4, False)
                ' The superscript 2 written after this text follows the "mm", so the unit reads as
                ' square millimetres.
                InsertStringEx("柱受拉钢筋面积 As=" & SRCSJ & "mm", False)
                WriteUpNote("2", False)
                WriteSpaceEx(8, False)
                InsertStringEx("混凝土保护层厚度 αs=" & JSLXZCP & "mm", False)
                WriteSpaceEx(8, False)
                ' G is printed in kN by dividing ZCC back by 1000. The q line below prints ZCC
                ' itself, in N.
                InsertLineStringEx("柱自重 G=" & ZCC / 1000 & "kN", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 两点绑扎起吊吊点位置计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("q", False)
                WriteDownNote("0", False)
                InsertLineStringEx("=G/l=" & ZCC & "/" & JSLXLA & "=" & Format(ZCP, "0.00") & "N/mm", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("M", False)
                WriteDownNote("抗弯", False)
                InsertStringEx("=0.57×f", False)
                WriteDownNote("y", False)
                InsertStringEx("A", False)
                WriteDownNote("s", False)
                InsertStringEx("(h", False)
                WriteDownNote("0", False)
                InsertStringEx("-α", False)
                WriteDownNote("s", False)
                ' VB evaluates arithmetic before &, so JSLXKM − 2·JSLXZCP is computed first and
                ' printed as one number. The same holds for the h − as factor in the next formula.
                InsertLineStringEx(")=0.57×" & ZAV & "×" & SRCSJ & "×" & JSLXKM - 2 * JSLXZCP & "=" & ALJFC & "N.mm=" & Format(ALJFC / 1000000, "0.00") & "kN.m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("M", False)
                WriteDownNote("抗裂", False)
                InsertStringEx("=0.87×A", False)
                WriteDownNote("s", False)
                InsertStringEx("h", False)
                WriteDownNote("0", False)
                InsertStringEx("σ", False)
                WriteDownNote("s", False)
                InsertLineStringEx("/K=0.87×" & SRCSJ & "×" & JSLXKM - JSLXZCP & "×" & ALs & "/1.4=" & YnL & "N.mm=" & Format(YnL / 1000000, "0.00") & "kN.m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' Both values are formatted in kN·m, but the l1 line below prints YXB in N·mm so
                ' that it matches q in N/mm.
                InsertLineStringEx("比较可知取小值 " & Format(YXB / 1000000, "0.00") & "kN.m作为截面的控制弯矩，即 Mcon=" & Format(YXB / 1000000, "0.00") & "kN.m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("由 Mcon=q", False)
                WriteDownNote("0", False)
                InsertStringEx("l", False)
                WriteDownNote("1", False)
                WriteUpNote("2", False)
                InsertStringEx("得:", False)
                WriteSpaceEx(4, False)
                InsertStringEx("l", False)
                WriteDownNote("1", False)
                InsertStringEx("=(2M", False)
                WriteDownNote("con", False)
                InsertStringEx("/q", False)
                WriteDownNote("0", False)
                InsertStringEx(")", False)
                WriteUpNote("0.5", False)
                InsertStringEx("=(2×" & Format(YXB, "0.00") & "/" & Format(ZCP, "0.00") & ")", False)
                WriteUpNote("0.5", False)
                InsertLineStringEx("=" & Format(JSLXX12, "0.00") & "mm", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("又             m=l(l-2l", False)
                WriteDownNote("1", False)
                InsertStringEx(")=" & JSLXLA & "×(" & JSLXLA & "-2×" & Format(JSLXX12, "0.00") & ")=" & Format(JSLXBQ, "0.00") & "mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("               n=l-l", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & JSLXLA & "-" & JSLXX12 & "=" & Format(JSLXSPL2, "0.00") & "mm", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(19, False)
                ' The bitmap shows the l3 formula. The number printed after it is JSLXL3 from the
                ' computation above, not a value taken from the image.
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.1.bmp", 100, 100, True, False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("                  =" & Format(JSLXL3, "0.00") & "mm", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' The order of the tests matters. l3 ≤ 0 is checked first, so a zero result
                ' reports one-point lifting at l1. l3 equal to l1 still counts as a valid
                ' two-point case; only l3 > l1 reports failure.
                If JSLXL3 <= 0 Then
                    InsertStringEx("由于l", True)
                    WriteDownNote("3", True)
                    InsertStringEx("<0", True)
                    InsertLineStringEx("，所以可用一点距离端点" & Format(JSLXX12, "0.00") & "mm 吊起", True)
                ElseIf JSLXL3 <= JSLXX12 Then
                    InsertStringEx("由于l", True)
                    WriteDownNote("3", True)
                    InsertStringEx("<l", True)
                    WriteDownNote("1", True)
                    InsertLineStringEx(",所以可距离柱端" & Format(JSLXL3, "0.00") & "mm和" & Format(JSLXX12, "0.00") & "mm两点吊起", True)
                Else
                    InsertStringEx("由于l", True)
                    WriteDownNote("3", True)
                    InsertStringEx(">l", True)
                    WriteDownNote("1", True)
                    InsertLineStringEx("，所以，两点吊起不能满足要求!", True)
                End If

            Case 2
                ' Path 2 takes l1 directly as input instead of deriving it, and reads its own
                ' self-weight key, replacing the value read for every type.
                JSLXX12 = c2dbl(Data.getdata(Data.FindValue("吊点计算绑扎吊点位置距离柱端", "")))
                ZCC = c2dbl(Data.getdata(Data.FindValue("吊点计算三吊点柱自重", ""))) * 1000
                ZCP = ZCC / JSLXLA
                ' K = (l − l1)/l1, so l1 must be nonzero. For l = 12000 mm and l1 = 3000 mm, K =
                ' 3.
                YnL = (JSLXLA - JSLXX12) / JSLXX12
                ' FM and EM are the two bounds printed after the 20.5.2 and 20.5.3 bitmaps,
                ' labelled K1 and K3. Ki is their mean. EM is overwritten here; the steel modulus
                ' is not used on this path. With K = 3: FM = (25 − sqrt(301))/18 ≈ 0.425, EM =
                ' −0.167 + sqrt(7.028) ≈ 2.484, and Ki ≈ 1.455.
                FM = (3 * YnL * YnL - 2 - Sqrt(60 * YnL * YnL + 4 - 3 * YnL * YnL * YnL * YnL)) / (6 * YnL)
                EM = 1 / YnL - 1.5 * YnL + 4 + Sqrt(3.25 * YnL * YnL + 1 / (YnL * YnL) - 12 * YnL + 8 / YnL + 11)
                Ki = (FM + EM) / 2
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("柱长度 l=" & JSLXLA & "mm", False)
                WriteSpaceEx(8, False)
                InsertStringEx("柱截面宽度 b=" & JSLXSPL & "mm", False)
                WriteSpaceEx(8, False)
                InsertLineStringEx("柱截面高度 h=" & JSLXKM & "mm", False)
                WriteSpaceEx(4, False)
                InsertStringEx("绑扎吊点位置距离柱端 l", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXX12 & "mm", False)
                WriteSpaceEx(8, False)
                InsertLineStringEx("柱自重 G=" & ZCC / 1000 & "kN", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 三点绑扎起吊吊点位置计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("q", False)
                WriteDownNote("0", False)
                InsertLineStringEx("=G/l=" & ZCC & "/" & JSLXLA & "=" & Format(ZCP, "0.00") & "N/mm", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("K=(l-l", False)
                WriteDownNote("1", False)
                InsertStringEx(")/", False)
                InsertStringEx("l", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=(" & JSLXLA & "-" & JSLXX12 & ")/" & Format(JSLXX12, "0.00") & "=" & Format(YnL, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.2.bmp", 100, 100, True, False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("  =" & Format(FM, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.3.bmp", 100, 100, True, False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("  =" & Format(EM, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("K", False)
                WriteDownNote("i", False)
                InsertStringEx("任取K", False)
                WriteDownNote("1", False)
                InsertStringEx("与K", False)
                WriteDownNote("3", False)
                InsertLineStringEx("之间的一个值，本列取其平均值：" & Format(Ki, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("则　x", False)
                WriteDownNote("i", False)
                InsertStringEx("=K", False)
                WriteDownNote("i", False)
                InsertStringEx("l", False)
                WriteDownNote("1", False)
                ' x is printed rounded to whole millimetres, and then rounded up to a multiple of
                ' 100 mm in the next step.
                InsertLineStringEx("=" & Format(Ki, "0.00") & "×" & Format(JSLXX12, "0.00") & "=" & Format(JSLXX12 * Ki, "0") & "mm", False)
                ' Same round-up-to-100-mm rule as path 0. Continuing the example, x = 1.455 × 3000
                ' ≈ 4364 mm, Int(43.64) = 43, so the actual point is 4400 mm. The printed Ki is
                ' then recomputed from the rounded distance: 4400/3000 ≈ 1.47.
                JSLXDLXSPB = CInt(Int(JSLXX12 * Ki / 100))
                If JSLXDLXSPB <> JSLXX12 * Ki / 100 Then
                    JSLXDLXSPB = (JSLXDLXSPB + 1) * 100
                Else
                    JSLXDLXSPB = JSLXDLXSPB * 100
                End If
                WriteSpaceEx(4, False)
                InsertStringEx("实际取值" & JSLXDLXSPB & "mm，此时 K", True)
                WriteDownNote("i", True)
                InsertLineStringEx("=" & Format(JSLXDLXSPB / JSLXX12, "0.00"), True)
            Case 3
                ' All lengths and section sizes are converted from mm to metres here. The trailing
                ' notes give the symbol each value stands for in the formulas.
                JSLXX12 = c2dbl(Data.getdata(Data.FindValue("吊点计算大断面部分柱子长度", ""))) / 1000 'GM
                JSLXHM = c2dbl(Data.getdata(Data.FindValue("吊点计算大断面截面宽度", ""))) / 1000 'HM
                JSLXEM = c2dbl(Data.getdata(Data.FindValue("吊点计算大断面截面高度", ""))) / 1000 'EM
                SRCSJ = c2dbl(Data.getdata(Data.FindValue("吊点计算大断面受弯钢筋配筋面积", "")))
                JSLXPh3 = c2dbl(Data.getdata(Data.FindValue("吊点计算小断面部分柱子长度", ""))) / 1000 'GM1
                JSLXSPL1 = c2dbl(Data.getdata(Data.FindValue("吊点计算小断面截面宽度", ""))) / 1000 'HM1
                JSLXEM1 = c2dbl(Data.getdata(Data.FindValue("吊点计算小断面截面高度", ""))) / 1000 'EM1
                SRCSJ1 = c2dbl(Data.getdata(Data.FindValue("吊点计算小断面受弯钢筋配筋面积", "")))
                JSLXX = c2dbl(Data.getdata(Data.FindValue("吊点计算吊点位置距离小断面柱顶", ""))) / 1000 ' LX
                ' The dynamic factor multiplies both distributed loads, so every moment on this
                ' path already includes it.
                JSLXDLXSL = c2dbl(Data.getdata(Data.FindValue("吊点计算动力系数", ""))) '动力系数
                ' The cover is converted to metres so it can be subtracted from the section
                ' heights, which are also in metres.
                JSLXZCP = JSLXZCP / 1000
                ' The loads come out in N/m: the section area in m², times 25000, times the
                ' dynamic factor.
                ZCP = JSLXHM * JSLXEM * 25000 * JSLXDLXSL '均布荷载（大断面）
                GC = JSLXSPL1 * JSLXEM1 * 25000 * JSLXDLXSL '均布荷载(小断面)
                ' Mb is the moment at the lifting point from the load on the small-section side.
                ' It is the small segment's resultant q2·l2 at lever x − l2/2, plus q1 acting over
                ' the remaining length x − l2.
                Mb = GC * JSLXPh3 * (JSLXX - JSLXPh3 / 2) + ZCP * (JSLXX - JSLXPh3) * (JSLXX - JSLXPh3) / 2 'Mb
                ' Mc takes q1 over the length l1 + l2 − x left on the other side of the lifting
                ' point, as q1·L²/8, and subtracts half of Mb. Md is the small segment alone,
                ' q2·l2²/2.
                Mc = ZCP * (JSLXX12 + JSLXPh3 - JSLXX) * (JSLXX12 + JSLXPh3 - JSLXX) / 8 - Mb / 2 'Mc
                Md = GC * JSLXPh3 * JSLXPh3 / 2 'Md
                ' Capacity As·fy·(h − 2as). Here h and as are in metres, multiplied by 1000 to get
                ' mm, so the result is in N·mm. It is divided by 1000 before being compared with
                ' the moments in N·m.
                SPL = SRCSJ * ZAV * (JSLXEM - 2 * JSLXZCP) * 1000 '大断面处

                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面部分柱子长度 l", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXX12 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面宽度 b", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXHM & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面高度 h", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & JSLXEM & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面部分柱子长度 l", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXPh3 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面宽度 b", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXSPL1 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面高度 h", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & JSLXEM1 & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ & "mm", False)
                WriteUpNote("2", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ1 & "mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 控制点弯矩计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大柱均布荷载： q", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & Format(JSLXHM, "0.00") & "×" & Format(JSLXEM, "0.00") & "×25000×" & Format(JSLXDLXSL, "0.00") & "=" & ZCP & "N/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小柱均布荷载： q", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & Format(JSLXSPL1, "0.00") & "×" & Format(JSLXEM1, "0.00") & "×25000×" & Format(JSLXDLXSL, "0.00") & "=" & GC & "N/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("起吊时应对最危险的截面进行验算，各截面弯矩值为：", False)
                WriteSpaceEx(8, False)
                InsertStringEx("       M", False)
                WriteDownNote("B", False)
                InsertStringEx("=" & Mb & "N.m", False)
                InsertStringEx("       M", False)
                WriteDownNote("C", False)
                InsertStringEx("=" & Mc & "N.m", False)
                InsertStringEx("       M", False)
                WriteDownNote("d", False)
                InsertStringEx("=" & Md & "N.m", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 抗弯强度验算", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' Only the wording depends on which moment is larger; a tie names section C. The
                ' capacity check below compares against Max(Mb, Mc), which picks the same section.
                If Mb > Mc Then
                    InsertLineStringEx("由于B和C的截面尺寸和配筋相同，故只验算弯矩大的B截面：", False)
                Else
                    InsertLineStringEx("由于B和C的截面尺寸和配筋相同，故只验算弯矩大的C截面：", False)
                End If
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("吊装时的强度验算按受弯构件考虑。按双筋梁计算截面强度：", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(8, False)
                InsertStringEx("M=" & SRCSJ & "×" & ZAV & "×" & (JSLXEM - 2 * JSLXZCP) * 1000 & "=" & SPL & "N.mm=" & SPL / 1000 & "N.m", True)
                ' The test is strict, so a capacity exactly equal to the moment is reported as not
                ' satisfying the requirement.
                If SPL / 1000 > Max(Mb, Mc) Then
                    InsertLineStringEx(">" & Max(Mb, Mc) & "N.m" & "     强度满足要求！", True)
                Else
                    InsertLineStringEx("<=" & Max(Mb, Mc) & "N.m" & "     强度不满足要求！", True)
                End If

                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' SPL is reused for section D, with the small section's steel area and height.
                SPL = SRCSJ1 * ZAV * (JSLXEM1 - 2 * JSLXZCP) * 1000
                InsertLineStringEx("截面D：", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(8, False)
                InsertStringEx("M=" & SRCSJ1 & "×" & ZAV & "×" & (JSLXEM1 - 2 * JSLXZCP) * 1000 & "=" & SPL & "N.mm=" & SPL / 1000 & "N.m", True)
                If SPL / 1000 > Md Then
                    InsertLineStringEx(">" & Md & "N.m" & "     强度满足要求！", True)
                Else
                    InsertLineStringEx("<=" & Md & "N.m" & "     强度不满足要求！", True)
                End If

                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 裂缝宽度(抗裂度)验算", True)
                InsertLineStringEx("", False)
                ' σs = M/(0.87·(h − as)·As). M in N·m and (h − as) in m leave N per mm² of steel.
                ' The limit is 160 for grade 0 and 200 otherwise; these match ALs from the grade
                ' switch but are written out as literals.
                ALJFC = Mb / (0.87 * (JSLXEM - JSLXZCP) * SRCSJ)
                WriteSpaceEx(4, False)
                InsertStringEx("截面B", True)
                InsertStringEx("    σ", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Mb * 1000 & "/0.87×" & (JSLXEM - JSLXZCP) * 1000 & "×" & SRCSJ & "=" & Format(ALJFC, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                If JSLXFTC = 0 Then
                    If ALJFC <= 160 Then
                        InsertStringEx("≤160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                Else
                    If ALJFC <= 200 Then
                        InsertStringEx("≤200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                End If
                ' Section C uses the large section's height and steel, the same as section B, as
                ' the printed text before the strength check states.
                ALJFC = Mc / (0.87 * (JSLXEM - JSLXZCP) * SRCSJ)
                WriteSpaceEx(4, False)
                InsertStringEx("截面C", True)
                InsertStringEx("   σ", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Mc * 1000 & "/0.87×" & (JSLXEM - JSLXZCP) * 1000 & "×" & SRCSJ & "=" & Format(ALJFC, "0.00") & "N/mm", False)
                WriteUpNote("2", True)
                If JSLXFTC = 0 Then
                    If ALJFC <= 160 Then
                        InsertStringEx("≤160N/mm", False)
                        WriteUpNote("2", True)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                Else
                    If ALJFC <= 200 Then
                        InsertStringEx("≤200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                End If


                ' Section D uses the small section's height and steel area with Md.
                ALJFC = Md / (0.87 * (JSLXEM1 - JSLXZCP) * SRCSJ1)
                WriteSpaceEx(4, False)
                InsertStringEx("截面D", True)
                InsertStringEx(" σ", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Md * 1000 & "/0.87×" & (JSLXEM1 - JSLXZCP) * 1000 & "×" & SRCSJ1 & "=" & Format(ALJFC, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                If JSLXFTC = 0 Then
                    If ALJFC <= 160 Then
                        InsertStringEx("≤160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                Else
                    If ALJFC <= 200 Then
                        InsertStringEx("≤200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                End If
                InsertLineStringEx("", False)
            Case 4
                JSLXX12 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面部分柱子长度", ""))) / 1000 'GM
                JSLXHM = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面截面宽度", ""))) / 1000 'HM
                JSLXEM = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面截面高度", ""))) / 1000 'EM
                SRCSJ = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面受弯钢筋配筋面积", "")))
                JSLXPh3 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面部分柱子长度", ""))) / 1000 'GM1
                JSLXSPL1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面截面宽度", ""))) / 1000 'HM1
                JSLXEM1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面截面高度", ""))) / 1000 'EM1
                SRCSJ1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面受弯钢筋配筋面积", "")))
                JSLXDLXSL = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点动力系数", "")))

                '第一次近似根 x0=0.26l
                JSLXX0 = 0.26 * JSLXX12
                ' Loads are in kN/m, b·h·25, without the dynamic factor. On this path the factor
                ' is applied only in the stress checks further down.
                JSLXLmr = JSLXHM * JSLXEM * 25
                JSLXxB = JSLXSPL1 * JSLXEM1 * 25
                ' α = (q1·l1² − q2·l2²)/2 and β = α/q1 are the coefficients of the quartic f(x)
                ' shown by the 20.5.4 bitmap. JSLXKDL is f at x0, and JSLXKDLX is its derivative
                ' with respect to x evaluated at x0.
                JSLXDBA = (JSLXLmr * JSLXX12 * JSLXX12 - JSLXxB * JSLXPh3 * JSLXPh3) / 2
                JSLXLmaxab = JSLXDBA / JSLXLmr
                JSLXKDL = JSLXLmr * (JSLXX0 ^ 4) - 2 * JSLXX12 * JSLXLmr * JSLXX0 ^ 3 + (JSLXLmr * JSLXX12 * JSLXX12 - 2 * JSLXDBA) * JSLXX0 ^ 2 + 2 * JSLXDBA * JSLXX12 * JSLXX0 + JSLXLmaxab * (JSLXLmr * JSLXLmaxab - 2 * JSLXDBA)
                JSLXKDLX = 4 * JSLXLmr * JSLXX0 ^ 3 - 6 * JSLXX12 * JSLXLmr * JSLXX0 ^ 2 + 2 * (JSLXLmr * JSLXX12 ^ 2 - 2 * JSLXDBA) * JSLXX0 + 2 * JSLXDBA * JSLXX12
                ' A single Newton step: x = x0 − f(x0)/f'(x0), starting from x0 = 0.26·l1. There
                ' is no further iteration, and f'(x0) must be nonzero.
                JSLXHa = -1 * JSLXKDL / JSLXKDLX ' f(x0)比f'(x0)
                JSLXKDLXX = JSLXX0 + JSLXHa
                ' MA = q1·x²/2 at the new lifting point, and MB = q2·l2²/2 at the step. MAB is the
                ' span moment built from α, β and x, and it is printed only.
                JSLXLMC = JSLXLmr * (JSLXKDLXX ^ 2) / 2
                JSLXLmd = JSLXxB * (JSLXPh3 ^ 2) / 2
                JSLXLACDL = (JSLXLmr * JSLXX12 * JSLXX12 - JSLXxB * JSLXPh3 * JSLXPh3) / (2 * (JSLXX12 - JSLXKDLXX))
                JSLXLAV = JSLXLmaxab / (JSLXX12 - JSLXKDLXX) - JSLXKDLXX
                JSLXLMAB = JSLXDBA * (JSLXLmaxab / (JSLXX12 - JSLXKDLXX) - JSLXKDLXX) / (JSLXX12 - JSLXKDLXX) - JSLXLmr * ((JSLXLmaxab / (JSLXX12 - JSLXKDLXX)) ^ 2) / 2
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面部分柱子长度 l", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXX12 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面宽度 b", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXHM & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面高度 h", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & JSLXEM & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面部分柱子长度 l", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXPh3 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面宽度 b", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXSPL1 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面高度 h", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & JSLXEM1 & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ & "mm", False)
                WriteUpNote("2", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ1 & "mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 第二吊点位置计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大柱均布荷载： q", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & Format(JSLXHM, "0.00") & "×" & Format(JSLXEM, "0.00") & "×25×1=" & JSLXLmr & "kN/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小柱均布荷载： q", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & Format(JSLXSPL1, "0.00") & "×" & Format(JSLXEM1, "0.00") & "×25×1=" & JSLXxB & "kN/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("按下式求解x:", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(8, False)
                ' The 20.5.4 bitmap shows the equation being solved. The 20.5.5 bitmap further
                ' down shows the α expression, which is followed by its evaluated numbers.
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.4.bmp", 100, 100, True, False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("设第一次近似根: x", False)
                WriteDownNote("0", False)
                InsertLineStringEx("=0.26l=0.26×" & Format(JSLXX12, "0.00") & "=" & Format(JSLXX0, "0.000") & "m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.5.bmp", 100, 100, True, False)
                WriteSpaceEx(6, False)
                InsertStringEx("=(" & Format(JSLXLmr, "0.00") & "×" & Format(JSLXX12, "0.00"), False)
                WriteUpNote("2", False)
                InsertStringEx("-" & Format(JSLXxB, "0.00") & "×" & Format(JSLXPh3, "0.00"), False)
                WriteUpNote("2", False)
                InsertLineStringEx(")/2=" & Format(JSLXDBA, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("β=α/q", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & Format(JSLXDBA, "0.00") & "/" & Format(JSLXLmr, "0.00"), False)
                InsertLineStringEx("=" & Format(JSLXLmaxab, "0.00"), False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("解得：", False)

                InsertLineStringEx("", False)
                WriteSpaceEx(8, False)
                InsertStringEx("f(x", False)
                WriteDownNote("0", False)
                InsertStringEx(")=" & Format(JSLXKDL, "0.00"), False)
                WriteSpaceEx(8, False)
                InsertStringEx("f", False)
                WriteUpNote("'", False)
                InsertStringEx("(x", False)
                WriteDownNote("0", False)
                InsertStringEx(")=" & Format(JSLXKDLX, "0.00"), False)
                WriteSpaceEx(8, False)
                InsertStringEx("h", False)
                WriteDownNote("a", False)
                InsertStringEx("=f(x", False)
                WriteDownNote("0", False)
                InsertStringEx(")/f", False)
                WriteUpNote("'", False)
                InsertStringEx("(x", False)
                WriteDownNote("0", False)
                InsertLineStringEx(")=" & Format(JSLXHa, "0.000"), False)
                InsertLineStringEx("", False)

                WriteSpaceEx(4, False)
                InsertStringEx("故选用吊点A为距柱脚端 x=x", True)
                WriteDownNote("0", True)
                InsertStringEx("+h", True)
                WriteDownNote("a", True)
                InsertLineStringEx("=" & Format(JSLXKDLXX, "0.00") & "m处", True)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 裂缝宽度(裂缝度)验算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("起吊时应对最危险的截面进行验算，各截面弯矩值为：", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(8, False)
                InsertStringEx("       M", False)
                WriteDownNote("A", False)
                InsertStringEx("=" & Format(JSLXLMC, "0.00") & "kN.m", False)
                InsertStringEx("       M", False)
                WriteDownNote("B", False)
                InsertStringEx("=" & Format(JSLXLmd, "0.00") & "kN.m", False)
                InsertStringEx("       M", False)
                WriteDownNote("AB", False)
                InsertLineStringEx("=" & Format(JSLXLMAB, "0.00") & "kN.m", False)
                InsertLineStringEx("", False)
                ' σs = factor × M × 10⁶ (kN·m to N·mm) / (0.87·(h·1000 − as)·As). The cover is
                ' still in mm on this path, because it was never divided by 1000.
                ALJFC = JSLXDLXSL * JSLXLMC * 1000000 / (0.87 * (JSLXEM * 1000 - JSLXZCP) * SRCSJ)
                WriteSpaceEx(4, False)
                InsertStringEx("截面A", True)
                InsertStringEx("  σ", False)
                WriteDownNote("s", False)
                ' As in path 1, the subtraction JSLXEM·1000 − JSLXZCP is evaluated before the
                ' surrounding & concatenation.
                InsertStringEx("=" & Format(JSLXDLXSL, "0.00") & "×" & Format(JSLXLMC * 1000000, "0.00") & "/0.87×" & JSLXEM * 1000 - JSLXZCP & "×" & Format(SRCSJ, "0.00") & "=" & Format(ALJFC, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                If JSLXFTC = 0 Then
                    If ALJFC <= 160 Then
                        InsertStringEx("≤160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                Else
                    If ALJFC <= 200 Then
                        InsertStringEx("≤200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                End If

                ' Section B uses the small section's moment, height and steel area, with the same
                ' grade-dependent limit.
                ALJFC = JSLXDLXSL * JSLXLmd * 1000000 / (0.87 * (JSLXEM1 * 1000 - JSLXZCP) * SRCSJ1)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("截面B", True)
                InsertStringEx("  σ", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & Format(JSLXDLXSL, "0.00") & "×" & Format(JSLXLmd * 1000000, "0.00") & "/0.87×" & JSLXEM1 * 1000 - JSLXZCP & "×" & Format(SRCSJ1, "0.00") & "=" & Format(ALJFC, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                If JSLXFTC = 0 Then
                    If ALJFC <= 160 Then
                        InsertStringEx("≤160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">160N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                Else
                    If ALJFC <= 200 Then
                        InsertStringEx("≤200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     满足抗裂缝(抗裂度)要求!", True)
                    Else
                        InsertStringEx(">200N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx("     不满足抗裂缝(抗裂度)要求!", True)
                    End If
                End If


            Case 5
                ' The sling angle is read in degrees. It is converted to radians with 3.142/180
                ' inside Tan.
                JSLXB = c2dbl(Data.getdata(Data.FindValue("吊点计算梁板钢绳与梁板身的夹角", "")))
                ' The slab length, width and height read in the first Select are converted from mm
                ' to metres.
                JSLXA = JSLXLA / 1000
                JSLXD = JSLXSPL / 1000
                JSLXH = JSLXKM / 1000
                JSLXLMa = JSLXA
                ' n = −a·((h/2 − h/6)/tan α + a/4), and the equation solved is x² + a·x + n = 0,
                ' with JSLXLMa = a as the linear coefficient. For a = 10 m, h = 0.5 m and 45°, n ≈
                ' −26.67.
                JSLXLMn = -1 * (JSLXA * ((JSLXH / 2 - JSLXH / 6) / Tan(JSLXB * 3.142 / 180) + JSLXA / 4))
                ' When the discriminant is not positive, both roots keep their initial 0.
                If JSLXLMa ^ 2 > 4 * JSLXLMn Then
                    JSLXLMb = (-1 * JSLXLMa + Math.Sqrt(JSLXLMa ^ 2 - 4 * JSLXLMn)) / 2
                    JSLXLMe = (-1 * JSLXLMa - Math.Sqrt(JSLXLMa ^ 2 - 4 * JSLXLMn)) / 2
                End If
                ' A root is accepted when its magnitude lies strictly between 0.207a and a/2; the
                ' + root is tried first. In the example the roots are about 2.19 and −12.19, and
                ' 2.19 lies in (2.07, 5), so x ≈ 2.19 m. If neither root qualifies, JSLXLMx stays
                ' 0.
                If Abs(JSLXLMb) > 0.207 * JSLXA And Abs(JSLXLMb) < JSLXA / 2 Then
                    JSLXLMx = Abs(JSLXLMb)
                ElseIf Abs(JSLXLMe) > 0.207 * JSLXA And Abs(JSLXLMe) < JSLXA / 2 Then
                    JSLXLMx = Abs(JSLXLMe)
                End If
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                ' The metre values are multiplied back by 1000 so the parameters print in
                ' millimetres.
                InsertStringEx("柱长度 l=" & JSLXA * 1000 & "mm", False)
                WriteSpaceEx(8, False)
                InsertStringEx("柱截面宽度 b=" & JSLXD * 1000 & "mm", False)
                WriteSpaceEx(8, False)
                InsertLineStringEx("柱截面高度 h=" & JSLXH * 1000 & "mm", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("拉绳与梁板之间的夹角 α=" & JSLXB & "度", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 吊点位置计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("梁板起吊点位置按下式计算：", False)
                WriteSpaceEx(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.9.bmp", 100, 100, True, False)
                ' The fallback text is printed when the discriminant is negative or no root passed
                ' the range test. It then prints x = 0.207·l instead of a root.
                If JSLXLMa ^ 2 < 4 * JSLXLMn Or JSLXLMx = 0 Then
                    WriteSpaceEx(4, False)
                    InsertLineStringEx("上式无解，采用不考虑吊索水平力影响计算：", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(8, False)
                    InsertStringEx("x=0.207×l=0.207×" & Format(JSLXA, "0.00"), True)
                    InsertStringEx("=" & Format(0.207 * JSLXA, "0.00") & "m", True)
                Else
                    WriteSpaceEx(4, False)
                    InsertStringEx("解上式得两解：x", False)
                    InsertStringEx("=" & Format(JSLXLMb, "0.00") & "m      x", False)
                    WriteDownNote("2", False)
                    InsertLineStringEx("=" & Format(JSLXLMe, "0.00") & "m", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(4, False)
                    InsertStringEx("实际取：x", True)
                    InsertStringEx("=" & Format(JSLXLMx, "0.00") & "m", True)
                End If
            Case 8
                ' Path 8 reads the same geometry keys as path 4 and adds the sling angle. The
                ' cover and concrete grade come from the case 4 reads in the first Select.
                JSLXX12 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面部分柱子长度", ""))) / 1000 'GM
                JSLXHM = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面截面宽度", ""))) / 1000 'HM
                JSLXEM = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面截面高度", ""))) / 1000 'EM
                SRCSJ = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点大断面受弯钢筋配筋面积", "")))
                JSLXPh3 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面部分柱子长度", ""))) / 1000 'GM1
                JSLXSPL1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面截面宽度", ""))) / 1000 'HM1
                JSLXEM1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面截面高度", ""))) / 1000 'EM1
                SRCSJ1 = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点小断面受弯钢筋配筋面积", "")))
                JSLXDLXSL = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面两点动力系数", "")))
                Qia = c2dbl(Data.getdata(Data.FindValue("吊点计算变截面钢绳与桩身的夹角", "")))

                ' fst is EM, the modulus set by the grade switch, divided by the value
                ' yTable.GetEc returns for the concrete string. It scales the steel area in the
                ' transformed moments of inertia below. YnL takes GetFtk's value for the same
                ' string and enters the 1.75·ftk·W limits.
                fst = EM / yTable.GetEc(JSLXHC)
                YnL = yTable.GetFtk(JSLXHC)
                ' Loads are in kN/m, b·h·25, without the dynamic factor. The factor is applied
                ' only in the cracking comparisons.
                ZCP = JSLXHM * JSLXEM * 25
                GC = JSLXSPL1 * JSLXEM1 * 25
                ' SPL = (l1 + l2)/(1 + 3.82·sqrt(q2/q1)) is compared with l2 to choose between the
                ' long-arm and short-arm formulas. For example, q1 = 10, q2 = 2.5 and l1 + l2 = 12
                ' m give 12/(1 + 1.91) ≈ 4.12 m; with l2 = 5 m this takes the long-arm branch.
                SPL = (JSLXX12 + JSLXPh3) / (1 + 3.82 * Sqrt(GC / ZCP))
                If SPL < JSLXPh3 Then
                    ' λ = q2/q1 and BBLx is the ratio of b·h² between the two sections, so φ =
                    ' sqrt(λ·ratio). x2 solves x² + Cb·x + Cc = 0, and the accepted root must lie
                    ' strictly between 0 and l2.
                    bbyzl = GC / ZCP ' bbylz 公式11
                    BBLx = JSLXHM * (JSLXEM ^ 2) / (JSLXSPL1 * (JSLXEM1 ^ 2)) '公式中符号
                    Qb = Sqrt(bbyzl * BBLx)
                    Qc = 1 + Qb
                    Qd = 1 - bbyzl
                    JSLXLA = JSLXX12 + JSLXPh3
                    JSLXCb = -1 * (JSLXLA / Qc + (bbyzl * JSLXLA + Qd * JSLXX12) / (2.41 * Qb * Qc))
                    JSLXCc = (bbyzl * (JSLXLA ^ 2) + Qd * JSLXX12 * (2 * JSLXLA - JSLXX12)) / (4.82 * Qb * Qc)
                    If JSLXCb ^ 2 > 4 * JSLXCc Then
                        JSLXKima = (-1 * JSLXCb + Sqrt(JSLXCb ^ 2 - 4 * JSLXCc)) / 2
                        JSLXKimb = (-1 * JSLXCb - Sqrt(JSLXCb ^ 2 - 4 * JSLXCc)) / 2
                    End If
                    ' The + root is tried first. If neither root is in range, JSLXPh2 stays 0, and
                    ' the report later stops with the no-solution message.
                    If JSLXKima > 0 And JSLXKima < JSLXPh3 Then
                        JSLXPh2 = JSLXKima
                    ElseIf JSLXKimb > 0 And JSLXKimb < JSLXPh3 Then
                        JSLXPh2 = JSLXKimb
                    End If
                    ' x1 = φ·x2. ALs is reused as RA = 2.41·q1·x1. FX = RA·cot(angle)·(h1/2 −
                    ' h1/6) is printed as M'c, and ZAV is reused as Mc = q1·x1²/2. Their sum MAB
                    ' is the moment checked on the large section.
                    JSLXPh1 = Qb * JSLXPh2
                    ALs = 2.41 * ZCP * JSLXPh1
                    FX = ALs * (1 / Tan(Qia * 3.142 / 180)) * (JSLXEM / 2 - JSLXEM / 6)
                    ZAV = ZCP * (JSLXPh1 ^ 2) / 2
                    ' I0 is in cm⁴: b·h³/12 with b and h converted from m to cm, plus fst times As
                    ' (mm² to cm² via /100) times (h/2 − as/10)², with the cover converted from mm
                    ' to cm. Dividing by h/2 gives W in cm³, and the 10⁻⁶ factor turns it into m³.
                    ALJFC = JSLXSPL1 * 100 * (JSLXEM1 * 100) ^ 3 / 12 + fst * SRCSJ1 / 100 * ((JSLXEM1 * 100) / 2 - JSLXZCP / 10) ^ 2
                    BBXM = ALJFC / (JSLXEM1 * 100 / 2) * 0.000001
                    Mb = GC * (JSLXPh2 ^ 2) / 2
                    MAB = ZAV + FX
                    ' The same transformed-section properties are computed for the large section.
                    ' YXB and BBV are set only on the long-arm branch, which is the only branch
                    ' that prints them.
                    YXB = JSLXHM * 100 * (JSLXEM * 100) ^ 3 / 12 + fst * SRCSJ / 100 * ((JSLXEM * 100) / 2 - JSLXZCP / 10) ^ 2
                    BBV = YXB / (JSLXEM * 100 / 2) * 0.000001
                Else
                    ' Short arm: Cb and Cc depend on l1 + l2, l2 and 1 − λ, and the accepted root
                    ' must be greater than l2. Then x1 = (l1 + l2 − x2)/3.83, and ALs holds
                    ' q1·x1²/2. ALJFC and BBXM describe the large section on this branch.
                    bbyzl = GC / ZCP
                    Qd = 1 - bbyzl
                    JSLXCb = 0.146 * (JSLXX12 + JSLXPh3) - 2.15 * JSLXPh3 * Qd
                    JSLXCc = -1 * (0.073 * (JSLXX12 + JSLXPh3) * (JSLXX12 + JSLXPh3) - 1.07 * JSLXPh3 ^ 2 * Qd)
                    If JSLXCb ^ 2 > 4 * JSLXCc Then
                        JSLXKima = (-1 * JSLXCb + Sqrt(JSLXCb ^ 2 - 4 * JSLXCc)) / 2
                        JSLXKimb = (-1 * JSLXCb - Sqrt(JSLXCb ^ 2 - 4 * JSLXCc)) / 2
                    End If
                    If JSLXKima > 0 And JSLXKima > JSLXPh3 Then
                        JSLXPh2 = JSLXKima
                    ElseIf JSLXKimb > 0 And JSLXKimb > JSLXPh3 Then
                        JSLXPh2 = JSLXKimb
                    End If
                    JSLXPh1 = (JSLXX12 + JSLXPh3 - JSLXPh2) / 3.83
                    ALs = ZCP * (JSLXPh1 ^ 2) / 2
                    ALJFC = JSLXHM * 100 * (JSLXEM * 100) ^ 3 / 12 + fst * SRCSJ / 100 * ((JSLXEM * 100) / 2 - JSLXZCP / 10) ^ 2
                    BBXM = ALJFC / (JSLXEM * 100 / 2) * 0.000001
                End If
                WriteT2(Change2Num(TIDX) & ". 参数信息", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面部分柱子长度 l", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXX12 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面宽度 b", False)
                WriteDownNote("1", False)
                InsertStringEx("=" & JSLXHM & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("大断面截面高度 h", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & JSLXEM & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面部分柱子长度 l", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXPh3 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面宽度 b", False)
                WriteDownNote("2", False)
                InsertStringEx("=" & JSLXSPL1 & "m", False)
                WriteSpaceEx(8, False)
                InsertStringEx("小断面截面高度 h", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & JSLXEM1 & "m", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ & "mm", False)
                WriteUpNote("2", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小断面受弯钢筋配筋面积 A", False)
                WriteDownNote("s", False)
                InsertStringEx("=" & SRCSJ1 & "mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("", False)
                InsertLineStringEx("", False)
                TIDX = TIDX + 1
                WriteT2(Change2Num(TIDX) & ". 吊点位置计算", True)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("大柱均布荷载： q", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & Format(JSLXHM, "0.00") & "×" & Format(JSLXEM, "0.00") & "×25×1=" & ZCP & "kN/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertStringEx("小柱均布荷载： q", False)
                WriteDownNote("2", False)
                InsertLineStringEx("=" & Format(JSLXSPL1, "0.00") & "×" & Format(JSLXEM1, "0.00") & "×25×1=" & GC & "kN/m", False)
                InsertLineStringEx("", False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("判断变截面悬臂是属于'长臂'还是'短臂'", False)
                WriteSpaceEx(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.6.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False)
                InsertStringEx("=" & Format(SPL, "0.00") & "m", False)
                ' Only the wording is chosen here. The branch below repeats the strict SPL < l2
                ' test used in the computation, so the printed formulas match the values computed
                ' for that branch.
                If SPL <= JSLXPh3 Then
                    InsertStringEx("≤l", False)
                    WriteDownNote("2", False)
                    InsertStringEx("=" & Format(JSLXPh3, "0.00") & "m", False)
                    InsertLineStringEx("     按长臂柱计算!", False)
                Else
                    InsertStringEx(">l", False)
                    WriteDownNote("2", False)
                    InsertStringEx("=" & Format(JSLXPh3, "0.00") & "m", False)
                    InsertLineStringEx("     按短臂柱计算!", False)
                End If
                InsertLineStringEx("", False)
                If SPL < JSLXPh3 Then
                    InsertStringEx("     长臂柱按下式计算x", False)
                    WriteDownNote("2", False)
                    InsertLineStringEx(":", False)
                    WriteSpaceEx(8, False)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.7.bmp", 100, 100, True, False)
                    InsertLineStringEx("", False)
                    ' A zero discriminant fails both the > test during solving and the < test
                    ' here, so both roots stay 0. The JSLXPh2 = 0 test catches that case as well
                    ' as an out-of-range root. Exit Sub ends the report without the cracking
                    ' checks.
                    If JSLXCb ^ 2 < 4 * JSLXCc Or JSLXPh2 = 0 Then
                        WriteSpaceEx(4, False)
                        InsertLineStringEx("上式无解，请重新调整参数!", False)
                        Exit Sub
                    Else
                        WriteSpaceEx(4, False)
                        InsertStringEx("解上式得两解：x", False)
                        WriteDownNote("2", False)
                        InsertStringEx("=" & Format(JSLXKima, "0.00") & "m      x", False)
                        WriteDownNote("2", False)
                        InsertLineStringEx("=" & Format(JSLXKimb, "0.00") & "m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("实际取：x", True)
                        WriteDownNote("2", True)
                        InsertStringEx("=" & Format(JSLXPh2, "0.00") & "m", True)
                        WriteSpaceEx(4, True)
                        InsertStringEx("x", True)
                        WriteDownNote("1", True)
                        InsertStringEx("=φx", True)
                        WriteDownNote("2", True)
                        InsertLineStringEx("=" & Format(JSLXPh1, "0.00") & "m", True)
                        InsertLineStringEx("", False)
                        TIDX = TIDX + 1
                        WriteT2(Change2Num(TIDX) & ". 抗裂度验算", True)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("R", False)
                        WriteDownNote("A", False)
                        InsertStringEx("=2.41q", False)
                        WriteDownNote("1", False)
                        InsertStringEx("x", False)
                        WriteDownNote("1", False)
                        ' ALs printed here is RA from the long-arm computation, not the allowable
                        ' steel stress set by the grade switch.
                        InsertLineStringEx("=" & Format(ALs, "0.00") & "kN", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("Mc=M", False)
                        WriteDownNote("A", False)
                        InsertStringEx("=q", False)
                        WriteDownNote("1", False)
                        InsertStringEx("x", False)
                        WriteUpNote("2", False)
                        WriteDownNote("1", False)
                        InsertLineStringEx("/2=" & Format(ZAV, "0.00") & "kN.m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("M", False)
                        WriteUpNote("'", False)
                        WriteDownNote("c", False)
                        InsertLineStringEx("=" & Format(FX, "0.00") & "kN.m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("吊点A最大正弯矩：M", False)
                        WriteDownNote("max", False)
                        InsertStringEx("=Mc+M", False)
                        WriteUpNote("'", False)
                        WriteDownNote("c", False)
                        InsertLineStringEx("=" & Format(MAB, "0.00") & "kN.m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertLineStringEx("1.小截面抗裂度验算", True)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("I", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(ALJFC, "0.00") & "cm", False)
                        WriteUpNote("4", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("W", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(BBXM * 1000000, "0.00") & "cm", False)
                        WriteUpNote("3", False)
                        InsertLineStringEx("", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        ' The left side is factor × Mb × 1000 (kN·m to N·m). The right side is
                        ' 1.75·YnL·10⁶·W with W in m³. The test is strict, so equal values are
                        ' reported as failing.
                        If JSLXDLXSL * Mb * 1000 < 1.75 * YnL * 1000000 * BBXM Then
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("B", False)
                            InsertStringEx("=" & Format(Mb * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx("<1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertStringEx("=" & Format(1.75 * YnL * 1000000 * BBXM, "0.00") & "N.m       ", False)
                            InsertLineStringEx("满足抗裂度要求!", True)
                        Else
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("B", False)
                            InsertStringEx("=" & Format(Mb * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx(">1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertLineStringEx("=" & Format(1.75 * YnL * 1000000 * BBXM, "0.00") & "N.m       ", False)
                            InsertLineStringEx("不满足抗裂度要求!", True)
                        End If
                        InsertLineStringEx("", False)

                        WriteSpaceEx(4, False)
                        ' The large section is checked with the combined moment MAB and its own W,
                        ' BBV, under the same strict comparison.
                        InsertLineStringEx("2.大截面抗裂度验算", True)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("I", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(YXB, "0.00") & "cm", False)
                        WriteUpNote("4", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("W", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(BBV * 1000000, "0.00") & "cm", False)
                        WriteUpNote("3", False)
                        InsertLineStringEx("", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        If JSLXDLXSL * MAB * 1000 < 1.75 * YnL * 1000000 * BBV Then
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("max", False)
                            InsertStringEx("=" & Format(MAB * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx("<1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertStringEx("=" & Format(1.75 * YnL * 1000000 * BBV, "0.00") & "N.m       ", False)
                            InsertLineStringEx("满足抗裂度要求!", True)
                        Else
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("max", False)
                            InsertStringEx("=" & Format(MAB * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx(">1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertStringEx("=" & Format(1.75 * YnL * 1000000 * BBV, "0.00") & "N.m       ", False)
                            InsertLineStringEx("不满足抗裂度要求!", True)
                        End If
                    End If
                Else
                    InsertStringEx("     短臂柱按下式计算x", False)
                    WriteDownNote("2", False)
                    InsertLineStringEx(":", False)
                    WriteSpaceEx(8, False)
                    ' The 20.5.8 bitmap shows the short-arm equation. The roots printed below come
                    ' from the quadratic solved in the short-arm computation.
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.5.8.bmp", 100, 100, True, False)
                    InsertLineStringEx("", False)
                    ' The same no-solution exit applies, with the accepted root required to exceed
                    ' l2 instead of lying below it.
                    If JSLXCb ^ 2 < 4 * JSLXCc Or JSLXPh2 = 0 Then
                        WriteSpaceEx(4, False)
                        InsertLineStringEx("上式无解，请重新调整参数!", False)
                        Exit Sub
                    Else
                        WriteSpaceEx(4, False)
                        InsertStringEx("解上式得两解：x", False)
                        WriteDownNote("2", False)
                        InsertStringEx("=" & Format(JSLXKima, "0.00") & "m      x", False)
                        WriteDownNote("2", False)
                        InsertLineStringEx("=" & Format(JSLXKimb, "0.00") & "m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("实际取：x", True)
                        WriteDownNote("2", True)
                        InsertStringEx("=" & Format(JSLXPh2, "0.00") & "m", True)
                        WriteSpaceEx(4, True)
                        InsertStringEx("x", True)
                        WriteDownNote("1", True)
                        InsertStringEx("=(l-x", True)
                        WriteDownNote("2", True)
                        InsertLineStringEx(")/3.83=" & Format(JSLXPh1, "0.00") & "m", True)
                        InsertLineStringEx("", False)
                        TIDX = TIDX + 1
                        WriteT2(Change2Num(TIDX) & ". 抗裂度验算", True)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertStringEx("M", False)
                        WriteDownNote("A", False)
                        InsertStringEx("=M", False)
                        WriteDownNote("B", False)
                        InsertStringEx("=M", False)
                        WriteDownNote("C", False)
                        InsertStringEx("=q", False)
                        WriteDownNote("1", False)
                        InsertStringEx("x", False)
                        WriteUpNote("2", False)
                        WriteDownNote("1", False)
                        ' On the short-arm branch a single moment q1·x1²/2, stored in ALs, is
                        ' reported for A, B and C together.
                        InsertLineStringEx("/2=" & Format(ALs, "0.00") & "kN.m", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(4, False)
                        InsertLineStringEx("截面抗裂度验算:", True)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("I", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(ALJFC, "0.00") & "cm", False)
                        WriteUpNote("4", False)
                        WriteSpaceEx(8, False)
                        InsertStringEx("W", False)
                        WriteDownNote("0", False)
                        InsertStringEx("=" & Format(BBXM * 1000000, "0.00") & "cm", False)
                        WriteUpNote("3", False)
                        InsertLineStringEx("", False)
                        InsertLineStringEx("", False)
                        WriteSpaceEx(8, False)
                        ' A single check against the large section's W, with the same strict
                        ' comparison of factor × M × 1000 against 1.75·YnL·10⁶·W.
                        If JSLXDLXSL * ALs * 1000 < 1.75 * YnL * 1000000 * BBXM Then
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("A", False)
                            InsertStringEx("=" & Format(ALs * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx("<1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertStringEx("=" & Format(1.75 * YnL * 1000000 * BBXM, "0.00") & "N.m       ", False)
                            InsertLineStringEx("满足抗裂度要求!", True)
                        Else
                            InsertStringEx("经计算　" & Format(JSLXDLXSL, "0.00") & "M", False)
                            WriteDownNote("A", False)
                            InsertStringEx("=" & Format(ALs * 1000 * JSLXDLXSL, "0.00") & "N.m", False)
                            InsertStringEx(">1.75f", False)
                            WriteDownNote("tk", False)
                            InsertStringEx("W", False)
                            WriteDownNote("0", False)
                            InsertStringEx("=" & Format(1.75 * YnL * 1000000 * BBXM, "0.00") & "N.m       ", False)
                            InsertLineStringEx("不满足抗裂度要求!", True)
                        End If
                    End If
                End If
        End Select
    End Sub
End Class
