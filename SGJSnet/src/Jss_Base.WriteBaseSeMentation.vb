' Computes the final settlement of a rectangular foundation by the layer-wise summation method and
' writes the step-by-step calculation into the rich-text report. WriteBaseSeMentation first reads
' loads, geometry and comma-separated soil layer strings from Data under one of two key sets. It
' derives the additional base pressure and splits the layers into rows no thicker than the
' calculation layer thickness. It then walks those rows, accumulating layer settlements until the
' settlement of the bottom Δz slice is at most 0.025 of the running total. The stopping row index
' links the numeric pass to the report pass: it limits the equivalent-modulus sums, marks where
' the printed table ends and decides whether the final-settlement section is written.
Imports System.Math

Partial Public Class Jss_Base
    Inherits ClsBK


#Region "成员函数"
    ''' <summary>
    ''' lngEntry is only read. A value of 1 selects the natural-foundation keys and the full report
    ''' with title and parameter section; 2 selects the replacement-cushion keys and starts the
    ''' report at its section-three heading; any other value leaves every input unread.
    ''' </summary>
    Private Sub WriteBaseSeMentation(ByRef lngEntry As Integer)
        '地基最终沉降量计算，按分层总和法逐层计算并输出计算书

        Dim dblSumNumerator As Double
        ' The two sums and dblAvgE rely on the default zero of local Doubles and are filled only
        ' when a stopping row is found.
        Dim dblSumDenominator, dblAvgE As Double

        Dim Db_Vk, Db_S, dblAk, dblDcx, dblDcy, dblZn As Double
        Dim IntChoose As Integer
        Dim Db_Ftzg, Db_Zxx As Double

        Dim Db_Hn As Double
        Dim strZsxx, strZmj, strTimehz As String
        Dim i As Integer ''''用于循环
        Dim Db_N As Double

        '基底以上填土的平均重度
        Dim Db_Wqjkzl As Double

        '变形计算经验系数
        Dim Db_ys As Double

        '地基最终变形量
        Dim Db_ShiZ As Double

        '基础与填土的平均重度
        Dim Db_zz As Double
        strZsxx = ""
        strZmj = ""
        strTimehz = ""

        Dim Array_Zjcz() As Double          '土层厚度
        Dim Array_Ksi1() As Double          '计算深度
        Dim Array_Ksi2() As Double          '计算层压缩模量

        ' Per calculation row i: Array_F holds the own-foundation coefficient at depth z_i and
        ' Array_YZhaozj the total coefficient at z_i. Array_YZlj holds the own coefficient at z_i
        ' − Δz, Array_Jici the row settlement, Array_Y the running settlement total and
        ' Array_CHDZ2 the settlement of the Δz slice above z_i.
        Dim Array_F() As Double
        Dim Array_Y() As Double
        Dim Array_YZlj() As Double
        Dim Array_YZhaozj() As Double
        Dim Array_Jici() As Double
        Dim Array_CHDZ2() As Double

        ' Neighbour counterparts: Ksilj and JiciN are the two helper-rectangle coefficients at
        ' z_i, and YZlj and Dai the same at z_i − Δz. YZhaozj is the total coefficient at z_i − Δz
        ' and is filled even when neighbours are ignored.
        Dim Ksilj() As Double
        Dim JiciN() As Double
        Dim YZlj() As Double
        Dim Dai() As Double
        Dim YZhaozj() As Double

        Dim Array_Dip() As Double
        Dim Array_Esi() As Double

        Dim Db_BL, Db_BLlj, Db_Lx As Double
        Dim Snglb As Double
        Dim Sngs1, Sngs2 As Double
        Dim T As Double

        Dim sngS1s, sngS2s As Double

        ' Both branches read the same quantities in the same order; only the key prefix and the
        ' soil table differ, and case 2 puts the cushion's bearing capacity into dblAk.
        Select Case lngEntry
            Case 1
                Db_Vk = c2dbl(Data.getdata(Data.FindValue("天然基础沉降上部结构传至基础顶面的竖向力", "")))
                Db_Wqjkzl = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基底以上填土的平均重度", "")))
                Db_zz = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基础与填土的平均重度", "")))
                Db_Ftzg = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基础截面长度", "")))
                Db_S = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基础截面宽度", "")))
                dblDcx = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基础埋深", "")))
                dblDcy = c2dbl(Data.getdata(Data.FindValue("天然基础沉降相邻基础的距离", "")))
                Db_Zxx = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基底以下的下水标高", "")))
                dblAk = c2dbl(Data.getdata(Data.FindValue("天然基础沉降基底处地基承载力特征值", "")))
                dblZn = c2dbl(Data.getdata(Data.FindValue("天然基础沉降计算土层厚度", "")))
                ' The three soil strings are parallel comma-separated lists, with item k of each
                ' describing the same layer, so they need the same item count.
                strZsxx = Data.getdata(Data.FindValue("土层参数表土层的厚度", ""))
                strZmj = Data.getdata(Data.FindValue("土层参数表土层的重度", ""))
                strTimehz = Data.getdata(Data.FindValue("土层参数表土层的压缩模量", ""))
                ' Any nonzero value switches on the neighbouring-foundation terms, both in the
                ' calculation and in the extra report columns.
                IntChoose = CInt(Data.getdata(Data.FindValue("天然基础沉降是否考虑相邻基础影响", "")))

            Case 2
                Db_Vk = c2dbl(Data.getdata(Data.FindValue("换填垫层法上部结构传至基础顶面的竖向力", "")))
                Db_Wqjkzl = c2dbl(Data.getdata(Data.FindValue("换填垫层法基底以上填土的平均重度", "")))
                Db_zz = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础与填土的平均重度", "")))
                Db_Ftzg = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础截面长度", "")))
                Db_S = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础截面宽度", "")))
                dblDcx = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础埋深", "")))
                dblDcy = c2dbl(Data.getdata(Data.FindValue("换填垫层法相邻基础的距离", "")))
                Db_Zxx = c2dbl(Data.getdata(Data.FindValue("换填垫层法基底以下的下水标高", "")))
                dblAk = c2dbl(Data.getdata(Data.FindValue("换填垫层法垫层土的承载力特征值", "")))
                dblZn = c2dbl(Data.getdata(Data.FindValue("换填垫层法沉降计算土层厚度", "")))
                strZsxx = Data.getdata(Data.FindValue("换后土层参数表土层的厚度", ""))
                strZmj = Data.getdata(Data.FindValue("换后土层参数表土层的重度", ""))
                strTimehz = Data.getdata(Data.FindValue("换后土层参数表土层的压缩模量", ""))
                IntChoose = CInt(Data.getdata(Data.FindValue("换填垫层法是否考虑相邻基础影响", "")))
        End Select


        Dim Db_Gdadcz1 As Double
        ' Weight of foundation plus backfill, G = γ·b·d·l; for example, 20 × 2 × 1.5 × 3 = 180 kN.
        Db_Gdadcz1 = Db_zz * Db_S * dblDcx * Db_Ftzg

        Dim Db_Flpjyl As Double
        ' Average base pressure over the plan area; continuing the example with F = 720 kN gives
        ' (180 + 720) / (3 × 2) = 150 kPa. Width and length must be nonzero.
        Db_Flpjyl = (Db_Gdadcz1 + Db_Vk) / (Db_S * Db_Ftzg)

        Dim Db_zjydljdczl As Double
        Dim Db_fgqjdpjyl As Double

        Db_zjydljdczl = Db_Wqjkzl * dblDcx
        ' The additional pressure p0 is the base pressure minus the overburden γm·d; with γm = 18
        ' and d = 1.5 the example gives 150 − 27 = 123 kPa. Every row settlement scales linearly
        ' with this value.
        Db_Fgqjdpjyl = (Db_Flpjyl - Db_zjydljdczl)

        '计算厚度△z
        Dim Db_Fzh As Double

        ' Δz, the slice thickness for the stopping check, steps with foundation width: b = 2 m
        ' gives 0.3 m, b = 3 m gives 0.6 m and b = 10 m gives 1 m.
        If Db_S <= 2 Then
            Db_Fzh = 0.3
        ElseIf Db_S <= 4 Then
            Db_Fzh = 0.6
        ElseIf Db_S <= 8 Then
            Db_Fzh = 0.8
        Else
            Db_Fzh = 1
        End If

        Dim i_cs As Double
        ' The layer count sets the upper bound of 1-based arrays; index 0 is left unused.
        i_cs = getNumStr(strZsxx, ",")
        ReDim Array_Zjcz(i_cs), Array_Dip(i_cs), Array_Esi(i_cs)
        '塞入数
        For i = 1 To i_cs
            ' The strings are converted implicitly to Double, so each list item must be numeric.
            Array_Zjcz(i) = GetSubStr(strZsxx, i, ",")
            Array_Dip(i) = GetSubStr(strZmj, i, ",")
            Array_Esi(i) = GetSubStr(strTimehz, i, ",")
        Next
        Dim Db_Hou As Double
        ' Db_Hou is the next free calculation row. After the split loop, rows run from 1 to Db_Hou
        ' − 1, and row 0 stays at depth zero.
        Db_Hou = 1
        '循环计算的累计深度
        Dim DbIndex1 As Double
        DbIndex1 = 0
        For i = 1 To i_cs
            ' A nonzero layer no thicker than dblZn becomes one row; the 0.001 tolerance keeps a
            ' layer exactly equal to dblZn whole. DbIndex1 accumulates, so each row stores the
            ' depth of its bottom rather than its thickness.
            If Array_Zjcz(i) < dblZn + 0.001 And Array_Zjcz(i) <> 0 Then
                ReDim Preserve Array_Ksi1(Db_Hou), Array_Ksi2(Db_Hou)
                DbIndex1 = DbIndex1 + Array_Zjcz(i)
                Array_Ksi1(Db_Hou) = DbIndex1
                Array_Ksi2(Db_Hou) = Array_Esi(i)
                Db_Hou = Db_Hou + 1
            Else
                ' Thicker layers are cut into whole dblZn pieces plus a remainder. A 5 m layer
                ' with dblZn = 2 gives N = 2 and Hn = 1, producing rows ending 2, 4 and 5 m below
                ' the previous bottom. A zero-thickness layer also lands here and, with N = 0 and
                ' Hn = 0, adds no row.
                Db_N = Int(Array_Zjcz(i) / dblZn)
                Db_Hn = Array_Zjcz(i) - Db_N * dblZn
                For T = 1 To Db_N
                    ReDim Preserve Array_Ksi1(Db_Hou), Array_Ksi2(Db_Hou)
                    DbIndex1 = DbIndex1 + dblZn
                    Array_Ksi1(Db_Hou) = DbIndex1
                    Array_Ksi2(Db_Hou) = Array_Esi(i)
                    Db_Hou = Db_Hou + 1
                Next
                ' Remainders of 0.001 m or less are dropped, so the summed depth can fall that
                ' much short of the layer thickness.
                If Db_Hn > 0.001 Then
                    ReDim Preserve Array_Ksi1(Db_Hou), Array_Ksi2(Db_Hou)
                    DbIndex1 = DbIndex1 + Db_Hn
                    Array_Ksi1(Db_Hou) = DbIndex1
                    Array_Ksi2(Db_Hou) = Array_Esi(i)
                    Db_Hou = Db_Hou + 1
                End If
            End If
        Next i

        ' The own foundation is looked up as a quarter rectangle of l/2 by b/2, whose aspect ratio
        ' equals l/b.
        Db_BL = Db_Ftzg / Db_S

        Sngs1 = 0
        ' Row 0 is the foundation base: zero depth, zero running settlement and coefficients at
        ' depth ratio 0. Because z_0 = 0, its coefficients drop out of every z·a product.
        ReDim Array_F(0), Array_YZlj(0), Array_Y(0)
        Array_Y(0) = 0

        Array_F(0) = CDbl(yTable.GetYliXShu(Db_BL, Sngs1))
        Array_YZlj(0) = CDbl(yTable.GetYliXShu(Db_BL, Sngs1))

        Dim Int_Hz_Sflag As Integer
        If IntChoose <> 0 Then
            ReDim Ksilj(0), JiciN(0), YZlj(0), Dai(0), YZhaozj(0)

            ' Two helper rectangles pair l/2 with D + b/2 and with D − b/2. Max and Min order the
            ' sides so each aspect ratio is at least 1, and the shorter side becomes the divisor
            ' for the depth ratios.
            Snglb = mdlPublic.Max(dblDcy + Db_S / 2, Db_Ftzg / 2)

            sngS1s = mdlPublic.Min(dblDcy + Db_S / 2, Db_Ftzg / 2)

            ''''''''''''''''''''
            ''''L/b 相邻基础
            ''''''''''''''
            Db_BLlj = Snglb / sngS1s

            ' D − b/2 must be positive, because sngS2s becomes a divisor for the depth ratios in
            ' the loop.
            Sngs2 = mdlPublic.Max(dblDcy - Db_S / 2, Db_Ftzg / 2)

            sngS2s = mdlPublic.Min(dblDcy - Db_S / 2, Db_Ftzg / 2)

            ''''''''''''''''''''
            ''''L/b
            ''''''''''''''

            Db_Lx = Sngs2 / sngS2s
            ' Sngs2 is reused here as depth ratio 0 for the row-0 neighbour coefficients.
            Sngs2 = 0


            Ksilj(0) = CDbl(yTable.GetYliXShu(Db_BLlj, Sngs2))

            JiciN(0) = CDbl(yTable.GetYliXShu(Db_Lx, Sngs2))

            YZlj(0) = CDbl(yTable.GetYliXShu(Db_BLlj, Sngs2))

            Dai(0) = CDbl(yTable.GetYliXShu(Db_Lx, Sngs2))
            YZhaozj(0) = 4 * Array_YZlj(0) + 4 * (YZlj(0) - Dai(0))
        End If
        ' Rows are processed top down, and the loop exits at the first row that passes the
        ' stopping check, so later rows keep no values.
        For i = 1 To Db_Hou - 1
            ' With Preserve, earlier rows survive each resize; after the first pass every call
            ' resizes to the same bound Db_Hou.
            ReDim Preserve Array_F(Db_Hou), Array_Jici(Db_Hou), Array_Y(Db_Hou), Array_YZlj(Db_Hou), Array_CHDZ2(Db_Hou)
            ' Depth is normalised by the half width, matching the quarter rectangle behind Db_BL;
            ' z = 3 m under b = 2 m gives a ratio of 3.
            Sngs1 = Array_Ksi1(i) / (Db_S / 2)

            Array_F(i) = CDbl(yTable.GetYliXShu(Db_BL, Sngs1))
            If IntChoose <> 0 Then
                ReDim Preserve Ksilj(Db_Hou), JiciN(Db_Hou), Array_YZhaozj(Db_Hou)
                Sngs2 = Array_Ksi1(i) / sngS1s
                Ksilj(i) = CDbl(yTable.GetYliXShu(Db_BLlj, Sngs2))
                Sngs2 = Array_Ksi1(i) / sngS2s
                JiciN(i) = CDbl(yTable.GetYliXShu(Db_Lx, Sngs2))
                ' The own coefficient counts four quarter rectangles around the centre, and the
                ' neighbour adds four times the difference between the D + b/2 and D − b/2
                ' rectangles.
                Array_YZhaozj(i) = 4 * Array_F(i) + 4 * (Ksilj(i) - JiciN(i))
            Else
                ReDim Preserve Array_YZhaozj(Db_Hou)
                Array_YZhaozj(i) = 4 * Array_F(i)
            End If

            ' Row settlement is p0 times the increase of z·a over the row, divided by the row's
            ' modulus; kPa·m/MPa comes out in mm. Example: p0 = 123, z1 = 2, a1 = 0.8 and Es = 5
            ' give 123 × 1.6 / 5 = 39.36 mm.
            Array_Jici(i) = Db_Fgqjdpjyl * (Array_Ksi1(i) * Array_YZhaozj(i) - Array_Ksi1(i - 1) * Array_YZhaozj(i - 1)) / Array_Ksi2(i)

            Array_Y(i) = Array_Y(i - 1) + Array_Jici(i)

            ' The slice check runs only when the row bottom lies deeper than Δz, so shallow rows
            ' can never end the loop.
            If Array_Ksi1(i) - Db_Fzh > 0 Then
                Sngs1 = (Array_Ksi1(i) - Db_Fzh) / (Db_S / 2)
                Array_YZlj(i) = CDbl(yTable.GetYliXShu(Db_BL, Sngs1))
                If IntChoose <> 0 Then
                    ReDim Preserve YZlj(Db_Hou), Dai(Db_Hou), YZhaozj(Db_Hou)

                    Sngs2 = (Array_Ksi1(i) - Db_Fzh) / sngS1s
                    YZlj(i) = CDbl(yTable.GetYliXShu(Db_BLlj, Sngs2))
                    Sngs2 = (Array_Ksi1(i) - Db_Fzh) / sngS2s
                    Dai(i) = CDbl(yTable.GetYliXShu(Db_Lx, Sngs2))
                    YZhaozj(i) = 4 * Array_YZlj(i) + 4 * (YZlj(i) - Dai(i))
                Else
                    ReDim Preserve YZhaozj(Db_Hou)
                    YZhaozj(i) = 4 * Array_YZlj(i)
                End If


                ' This uses the same formula as the row settlement, but over the slice from z_i −
                ' Δz to z_i, with the coefficient recomputed at the slice top.
                Array_CHDZ2(i) = Db_Fgqjdpjyl * (Array_Ksi1(i) * Array_YZhaozj(i) - (Array_Ksi1(i) - Db_Fzh) * YZhaozj(i)) / Array_Ksi2(i)
                ' Stopping rule: with 0.9 mm in the slice and 40 mm accumulated, the ratio is
                ' 0.0225, so this row ends the loop. If no row qualifies, Int_Hz_Sflag keeps its
                ' default of 0.
                If (Array_CHDZ2(i) / Array_Y(i)) <= 0.025 Then
                    Int_Hz_Sflag = i
                    Exit For
                End If
            End If
        Next i
        ' The sums run over rows 1 to the stopping row only, using the increments
        ' z_i·a_i − z_(i−1)·a_(i−1) and those increments divided by E_si.
        ' GetFaiys then takes their quotient and p0/fak, so dblAk must be nonzero.
        If Int_Hz_Sflag <> 0 Then
            For i = 1 To Int_Hz_Sflag
                dblSumNumerator = dblSumNumerator + (Array_YZhaozj(i) * Array_Ksi1(i) - Array_YZhaozj(i - 1) * Array_Ksi1(i - 1))
                dblSumDenominator = dblSumDenominator + (Array_YZhaozj(i) * Array_Ksi1(i) - Array_YZhaozj(i - 1) * Array_Ksi1(i - 1)) / Array_Ksi2(i)
            Next
            ' Example: increments of 1.6 at Es = 5 and 1.0 at Es = 10 give 2.6 / (0.32 + 0.1) ≈
            ' 6.19 MPa.
            dblAvgE = dblSumNumerator / dblSumDenominator
            ' ψs is looked up from Ē and the ratio p0/fak.
            Db_Ys = yTable.GetFaiys(dblAvgE, Db_Fgqjdpjyl / dblAk)
            ' Final settlement is the accumulated settlement down to the stopping row times ψs;
            ' without a stopping row, Db_ShiZ stays 0 and is never printed.
            Db_Shiz = Array_Y(Int_Hz_Sflag) * Db_Ys
        End If
        ' Only entry 1 writes the title, code reference and parameter section.
        If lngEntry = 1 Then
            WriteTitle("天然地基最终沉降量计算书", False)
            InsertLineStringEx("", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("依据《建筑地基基础设计规范》(GB5007-2011)5.3地基变形计算。", False)

            ' Font size 12 and blue apply to the heading inserted next at the caret.
            With frmTestMyControl.MyRechTxt1
                .SelFontSize = 12
                .SelColor = mdlPublic.RGB(0, 0, 255)

            End With
            frmTestMyControl.MyRechTxt1.InsertLineString("一. 参数信息", False)



            InsertLineStringEx("", False)
            WriteSpaceEx(4, False)

            ' Parameter lines echo the inputs as read, without rounding.
            InsertLineStringEx("上部结构传至基础顶面的竖向力 F=" & Db_Vk & "kN；", False)
            WriteSpaceEx(4, False)
            InsertStringEx("基底以上填土的平均重度 ", False)
            ' Symbols, superscripts and subscripts are inserted as separate pieces at the caret,
            ' so the order of these calls is the order in which they appear in the text.
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
            InsertStringEx("=" & Db_Wqjkzl & "kN/m", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)
            WriteSpaceEx(4, False)
            InsertStringEx("基础与填土的平均重度 ", False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
            WriteDownNote("0", False)
            InsertStringEx("=" & Db_zz & "kN/m", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("基础截面长度 l=" & Db_Ftzg & "m；", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("基础截面宽度 b=" & Db_S & "m；" & "　", False)
            WriteSpaceEx(4, False)
            InsertStringEx("基础埋深 H", False)
            WriteDownNote("d", False)
            InsertLineStringEx("=" & dblDcx & "m；", False)
            ' The neighbour distance line appears only when neighbour influence is on, matching
            ' the calculation.
            If IntChoose <> 0 Then
                WriteSpaceEx(4, False)
                InsertLineStringEx("考虑相邻基础影响,相邻基础的距离 D=" & dblDcy & "m；", False)
            End If
            WriteSpaceEx(4, False)
            InsertStringEx("基底处地基承载力特征值 f", False)
            WriteDownNote("ak", False)
            InsertLineStringEx("=" & dblAk & "kPa；", False)
            WriteSpaceEx(4, False)
            InsertStringEx("计算土层厚度 h", False)
            WriteDownNote("0", False)
            InsertLineStringEx("=" & dblZn & "m。", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("土层参数：", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("──────────────────────────────────", False)
            WriteSpaceEx(4, False)
            InsertStringEx("序号", False)
            WriteSpaceEx(8, False)
            InsertStringEx("层土厚度h", False)
            WriteDownNote("i", False)
            InsertStringEx("(m)", False)
            WriteSpaceEx(8, False)
            InsertStringEx("重度", False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
            WriteDownNote("i", False)
            InsertStringEx("(kN/m", False)
            WriteUpNote("3", False)
            InsertStringEx(")", False)
            WriteSpaceEx(8, False)
            InsertStringEx("压缩模量E", False)
            WriteDownNote("i", False)
            InsertLineStringEx("(MPa)", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("──────────────────────────────────", False)
            ' The soil table lists the layers as entered, not the subdivided calculation rows;
            ' formatStr pads each column to a fixed width.
            For i = 1 To getNumStr(strZsxx, ",")
                InsertStringEx(formatStr(CStr(i), 6, " ", False), False)
                InsertStringEx(formatStr(GetSubStr(strZsxx, i, ","), 16, " ", False), False)
                InsertStringEx(formatStr(GetSubStr(strZmj, i, ","), 22, " ", False), False)
                InsertLineStringEx(formatStr(GetSubStr(strTimehz, i, ","), 18, " ", False), False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("──────────────────────────────────", False)
            Next
        End If
        '''''''''''''
        With frmTestMyControl.MyRechTxt1
            ' The blue 12-point formatting is set for both entries before the section heading.
            .SelFontSize = 12
            .SelColor = mdlPublic.RGB(0, 0, 255)
        End With
        If lngEntry = 1 Then
            frmTestMyControl.MyRechTxt1.InsertLineString("二. 沉降计算", False)
        ElseIf lngEntry = 2 Then

            ' Entry 2 repeats the code reference and lists the replaced soil layers read from the
            ' cushion keys.
            frmTestMyControl.MyRechTxt1.InsertLineString("三. 沉降计算", False)

            WriteSpaceEx(4, False)
            InsertLineStringEx("依据《建筑地基基础设计规范》(GB5007-2011)5.3地基变形计算。", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("换层后的土层参数：", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("──────────────────────────────────", False)
            WriteSpaceEx(4, False)
            InsertStringEx("序号", False)
            WriteSpaceEx(8, False)
            InsertStringEx("层土厚度h", False)
            WriteDownNote("i", False)
            InsertStringEx("(m)", False)
            WriteSpaceEx(8, False)
            InsertStringEx("重度", False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
            frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart
            WriteDownNote("i", False)
            InsertStringEx("(kN/m", False)
            WriteUpNote("3", False)
            InsertStringEx(")", False)
            WriteSpaceEx(8, False)
            InsertStringEx("压缩模量E", False)
            WriteDownNote("i", False)
            InsertLineStringEx("(MPa)", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("──────────────────────────────────", False)
            For i = 1 To getNumStr(strZsxx, ",")
                InsertStringEx(formatStr(CStr(i), 6, " ", False), False)
                InsertStringEx(formatStr(GetSubStr(strZsxx, i, ","), 16, " ", False), False)
                InsertStringEx(formatStr(GetSubStr(strZmj, i, ","), 22, " ", False), False)
                InsertLineStringEx(formatStr(GetSubStr(strTimehz, i, ","), 18, " ", False), False)
                WriteSpaceEx(4, False)
                InsertLineStringEx("──────────────────────────────────", False)
            Next
        End If
        WriteSpaceEx(4, False)
        InsertStringEx("1. 基底平均附加压力P", False)
        WriteDownNote("0", False)
        InsertLineStringEx("计算:", False)

        WriteSpaceEx(8, False)
        ' Lines are printed from the same variables used in the calculation, so the printed
        ' arithmetic matches the computed results, with results rounded to two decimals.
        InsertLineStringEx("基础与填土的总重量 G=" & Db_zz & "×" & Db_Ftzg & "×" & Db_S & "×" & dblDcx & "=" & Format(Db_Gdadcz1, "0.00") & "kN；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基底的平均压力 P=(" & Db_Vk & "+" & Db_Gdadcz1 & ")/(" & Db_Ftzg & "×" & Db_S & ")=" & Format(Db_Flpjyl, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基底处的土中自重压力 P", False)
        WriteDownNote("1", False)
        InsertStringEx("=" & Db_Wqjkzl & "×" & dblDcx & "=" & Format(Db_zjydljdczl, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基底平均附加压力 P", False)
        WriteDownNote("0", False)
        InsertStringEx("=" & Format(Db_Flpjyl, "0.00") & "-" & Format(Db_zjydljdczl, "0.00") & "=" & Format(Db_Fgqjdpjyl, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("2.分层地基变形量计算:", False)

        ' The wider divider accounts for the two extra neighbour columns.
        If IntChoose <> 0 Then
            InsertLineStringEx("────────────────────────────────────────", False)
        Else
            InsertLineStringEx("────────────────────────────────────", False)

        End If
        ' Header columns follow the row output below: depth, own coefficient, then the optional
        ' neighbour and total coefficients, Z1, Z2, modulus, row settlement and running total.
        InsertStringEx("z(m)", False)

        WriteSpaceEx(1, False)
        InsertStringEx("基础计算中点a", False)
        WriteDownNote("i", False)
        InsertStringEx("", False)
        '''''''''''''''''''
        If IntChoose <> 0 Then
            WriteSpaceEx(1, False)
            InsertStringEx("相邻基础影响a", False)
            WriteDownNote("i", False)
            InsertStringEx("", False)

            WriteSpaceEx(1, False)
            InsertStringEx("考虑影响总a", False)
            WriteDownNote("i", False)
            InsertStringEx("", False)
        End If
        ''''''''''''
        WriteSpaceEx(1, False)
        InsertStringEx("Z", False)
        WriteDownNote("1", False)
        InsertStringEx("(m)", False)

        WriteSpaceEx(1, False)
        InsertStringEx("Z", False)
        WriteDownNote("2", False)
        InsertStringEx("(m)", False)

        WriteSpaceEx(1, False)
        InsertStringEx("E", False)
        WriteDownNote("si", False)
        InsertStringEx("(mPa)", False)

        WriteSpaceEx(1, False)
        InsertStringEx("S", False)
        WriteDownNote("i", False)
        InsertStringEx("(mm)", False)
        WriteSpaceEx(1, False)
        InsertStringEx("∑S", False)
        WriteDownNote("i", False)
        InsertLineStringEx("(mm)", False)
        If IntChoose <> 0 Then
            InsertLineStringEx("────────────────────────────────────────", False)
        Else
            InsertLineStringEx("────────────────────────────────────", False)

        End If
        ' Rows are printed from the arrays filled in the calculation pass, and the table ends at
        ' the same stopping row as that loop.
        For i = 1 To Db_Hou - 1
            InsertStringEx(formatStr(Format(Array_Ksi1(i), "0.00"), 5, " ", False), False)

            ' The own coefficient is shown as four times the quarter-rectangle value; with
            ' neighbours, the bracketed difference and the combined total follow.
            InsertStringEx(formatStr("4×" & Format(Array_F(i), "0.0000"), 10, " ", False), False)
            If IntChoose <> 0 Then
                InsertStringEx(formatStr("4×(" & Format(Ksilj(i), "0.0000") & "-" & Format(JiciN(i), "0.0000") & ")", 19, " ", False), False)
                InsertStringEx(formatStr(Format(Array_YZhaozj(i), "0.0000"), 8, " ", False), False)
            End If

            ' Z1 = z_i·a_i, and Z2 is its increase over the previous row, the quantity the row
            ' settlement uses.
            InsertStringEx(formatStr(Format(Array_YZhaozj(i) * Array_Ksi1(i), "0.0000"), 8, " ", False), False)

            InsertStringEx(formatStr(Format(Array_YZhaozj(i) * Array_Ksi1(i) - Array_YZhaozj(i - 1) * Array_Ksi1(i - 1), "0.0000"), 8, " ", False), False)

            InsertStringEx(formatStr(Format(Array_Ksi2(i), "0.00"), 7, " ", False), False)

            InsertStringEx(formatStr(Format(Array_Jici(i), "0.00"), 7, " ", False), False)

            InsertLineStringEx(formatStr(Format(Array_Y(i), "0.00"), 7, " ", False), False)

            ' At the stopping row the report spells out Δz, the slice top depth, the slice
            ' settlement and the 0.025 ratio check.
            If Int_Hz_Sflag = i Then
                WriteSpaceEx(8, False)
                InsertLineStringEx("查表取 △z=" & Format(Db_Fzh, "0.00") & "m；则当前深度向上取厚度为△z的土层深度: Hd=" & Format(Array_Ksi1(Int_Hz_Sflag), "0.00") & "-" & Format(Db_Fzh, "0.00") & "=" & Format(Array_Ksi1(Int_Hz_Sflag) - Db_Fzh, "0.00") & "m；", False)

                WriteSpaceEx(8, False)
                InsertLineStringEx("该深度下土的变形值：", False)

                WriteSpaceEx(12, False)
                InsertStringEx("△s", False)
                WriteUpNote("'", False)
                WriteDownNote("n", False)
                InsertLineStringEx("=" & Format(Db_Fgqjdpjyl, "0.00") & "×[" & Format(Array_Ksi1(i), "0.00") & "×" & Format(Array_YZhaozj(i), "0.0000") & "-(" & Format(Array_Ksi1(i), "0.00") & "-" & Format(Db_Fzh, "0.00") & ")×" & Format(YZhaozj(i), "0.0000") & "]/" & Array_Ksi2(i) & "=" & Format(Array_CHDZ2(i), "0.000") & "mm", False)
                WriteSpaceEx(12, False)
                InsertStringEx("△s", False)
                WriteUpNote("'", False)
                WriteDownNote("n", False)
                InsertStringEx("/∑S", False)
                WriteDownNote("" & i, False)
                InsertStringEx("=" & Format(Array_CHDZ2(i), "0.000") & "/" & Format(Array_Y(i), "0.00"), False)
                InsertStringEx("=" & Format(Array_CHDZ2(i) / Array_Y(i), "0.0000"), False)
                InsertLineStringEx("≤0.025,所以本层土已满足要求!", False)
                WriteSpaceEx(8, False)
                InsertStringEx("按分层总和法计算出的地基变形量为: S", False)
                WriteUpNote("'", False)
                InsertLineStringEx("=" & Format(Array_Y(i), "0.00") & "mm。", False)
                If IntChoose <> 0 Then
                    InsertLineStringEx("────────────────────────────────────────", False)
                Else
                    InsertLineStringEx("────────────────────────────────────", False)

                End If
                ' Exit For leaves i equal to the stopping row, which the final formula line relies
                ' on, and skips the trailing divider because one was just written.
                Exit For
            ElseIf i = Db_Hou - 1 And Int_Hz_Sflag = 0 Then
                WriteSpaceEx(8, False)
                frmTestMyControl.MyRechTxt1.SelColor = mdlPublic.RGB(255, 0, 0)
                frmTestMyControl.MyRechTxt1.InsertLineString("最后一层土层仍不满足要求，土层厚度不够!", False)

            End If
            If IntChoose <> 0 Then
                InsertLineStringEx("────────────────────────────────────────", False)
            Else
                InsertLineStringEx("────────────────────────────────────", False)

            End If
        Next
        ' The footnote defines the Z1 and Z2 columns used in the table.
        WriteSpaceEx(8, False)
        InsertStringEx("注：表中　Z", False)
        WriteDownNote("1", False)
        InsertStringEx("=z", False)
        WriteDownNote("i", False)
        InsertStringEx("×a", False)
        WriteDownNote("i", False)
        InsertStringEx(",Z", False)
        WriteDownNote("2", False)
        InsertStringEx("=z", False)
        WriteDownNote("i", False)
        InsertStringEx("×a", False)
        WriteDownNote("i", False)
        InsertStringEx("-z", False)
        WriteDownNote("i-1", False)
        InsertStringEx("×a", False)
        WriteDownNote("i-1", False)
        InsertLineStringEx("。", False)

        ' Section three appears only when a stopping row was found, so Ē, ψs and Db_ShiZ hold
        ' computed values here.
        If Int_Hz_Sflag <> 0 Then
            WriteSpaceEx(4, False)
            InsertLineStringEx("3.地基最终变形量计算:", False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("最终沉降计算公式如下:", False)

            WriteSpaceEx(25, False)

            ' Formula images are read as bitmap files from strBmpPath rather than written as text.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.1.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("其中 S", False)
            WriteUpNote("'", False)
            InsertLineStringEx("──按分层总和法计算出的地基变形量；", False)
            WriteSpaceEx(12, False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1, False)
            If lngEntry = 2 Then
            End If
            InsertLineStringEx("──变形计算深度范围内压缩模量的当量值：", False)

            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.0.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False)
            InsertStringEx("式中 ", False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 2, False)
            If lngEntry = 2 Then
                ' For entry 2, the caret is advanced one position after the inserted symbol before
                ' the text continues.
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart + 1
            End If

            InsertLineStringEx("──第i层地附加应力系数沿土层厚度的积分值；", False)

            WriteSpaceEx(16, False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1, False)

            ' Prints the two sums from the stopping-row pass and their quotient Ē.
            InsertLineStringEx("=" & Format(dblSumNumerator, "0.000") & "/" & Format(dblSumDenominator, "0.000") & "=" & Format(dblAvgE, "0.00") & "Mpa；", False)
            WriteSpaceEx(12, False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 17, False)
            WriteDownNote("s", False)
            InsertStringEx("──沉降计算经验系数,根据", False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1, False)
            If lngEntry = 2 Then
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart
            End If

            InsertStringEx("查规范表5.3.5,得 ", False)

            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 17, False)
            If lngEntry = 2 Then
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart + 1
            End If
            WriteDownNote("s", False)
            InsertLineStringEx("=" & Format(Db_Ys, "0.00") & "；", False)

            WriteSpaceEx(12, False)
            ' Array_Y(i) uses the loop variable left by the table's Exit For, which equals
            ' Int_Hz_Sflag.
            InsertLineStringEx("经计算最终沉降量: S=" & Format(Db_Ys, "0.00") & "×" & Format(Array_Y(i), "0.00") & "=" & Format(Db_ShiZ, "0.00") & "mm。", False)


        End If
    End Sub

#End Region

End Class
