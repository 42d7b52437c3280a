' Computes the final settlement of a pile group by the layered-summation method and writes the
' full calculation sheet to the report control. Inputs are read by key from Data. The soil strata
' below the pile tip are cut into sublayers no thicker than the set calculation thickness. For
' each sublayer the code finds a table-lookup coefficient, the additional stress and the
' self-weight stress. The first sublayer whose additional stress falls below 0.2 times its
' self-weight stress sets the limit index ewc, and settlement is summed only down to it. The
' report echoes the inputs, prints the per-sublayer table from the same arrays, and shows the
' final settlement only when such a limit was found.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class Jss_Base
	Inherits ClsBK
	
	
    '桩基础沉降分层总和法
    Private Sub WritePegSeMentationByZhuangj()
        Dim GH As Double
        Dim GL As Double
        Dim ni As Integer
        Dim a As Double
        Dim Ke As Double
        Dim gamak As Double
        ' nia is the next free sublayer index, so once subdivision is done the sublayers run from
        ' 1 to nia - 1.
        Dim nia As Double
        Dim pex As Double
        Dim c0 As Double
        Dim c1 As Double
        Dim c2 As Double
        Dim h0 As Double
        Dim h As Double
        Dim h1 As Double
        Dim h2 As Double
        Dim ookko As Double
        Dim llll As Double
        Dim XX As Double
        Dim mian As Double
        Dim df2 As Double
        Dim DF As Double
        Dim io As Double
        Dim ho As Double
        Dim z As Double
        Dim wwz As Double
        Dim djh As Double
        Dim hzjh As Double
        Dim ewl As Double
        Dim ewk1 As Boolean
        Dim ewk2 As Double
        Dim EWL1 As Boolean
        Dim ewsi As Double
        ' ewc stays 0 unless the stress-ratio check passes; every later branch reads 0 as meaning
        ' no sublayer met the limit.
        Dim ewc As Integer
        Dim syow As Double
        Dim zzl As Double
        Dim shen As Double
        Dim theta As Double
        Dim e0 As Double
        Dim b0 As Double
        Dim n1 As Double
        Dim syyS As Double
        Dim HZl As Double
        Dim dHKk As Double
        Dim izw As Double
        Dim ezxkk As Boolean
        Dim fjk As Double
        Dim d0 As Double
        Dim d1 As Double
        Dim d2 As Double
        Dim p0 As Double
        Dim sad As Double
        Dim bzz As Double
        Dim bh As Double
        Dim syyy As Double
        Dim dhhz As Double
        Dim hll As Double
        Dim wbo As String
        Dim siz As String
        Dim xbox As String
        Dim afx As String
        Dim dbz() As Double
        Dim bmp() As Double
        Dim xbax() As Double
        Dim siz1() As Double
        ' li holds the depth of each sublayer's bottom, measured from the pile tip; li(0) stays 0
        ' and acts as the top of the first sublayer.
        Dim li() As Double
        Dim HGl() As Double
        Dim gama() As Double
        Dim qsk() As Double
        Dim ls() As Double
        Dim L() As Double
        Dim leio0() As Double
        Dim lb() As Double
        Dim Ll() As Double
        Dim yok() As Double
        Dim yok1() As Double
        Dim le() As Double
        Dim le1() As Double
        Dim kk() As Double
        ' kak is the summed coefficient per sublayer; kak(0) is never assigned and stays 0, so the
        ' first settlement increment is li(1)*kak(1).
        Dim kak() As Double
        ' dHKwz and zzz are the additional and self-weight stresses at each sublayer bottom,
        ' indexed the same way as li.
        Dim dHKwz() As Double
        Dim zzz() As Double

        ' Numeric inputs pass through c2dbl; the layer-table entries stay as comma-separated
        ' strings and are split later with GetSubStr by 1-based position.
        syyS = c2dbl(Data.getdata(Data.FindValue("桩基础沉降上部结构传至基础顶面的竖向力", "")))
        gamak = c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底以上填土的平均重度", "")))
        ewl = c2dbl(Data.getdata(Data.FindValue("桩基础沉降基础与填土的平均重度", "")))
        DF = c2dbl(Data.getdata(Data.FindValue("桩基础沉降基础埋深", "")))
        XX = c2dbl(Data.getdata(Data.FindValue("桩基础沉降相邻基础的距离", "")))
        wwz = c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底以下的下水标高", "")))
        ewsi = c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底处地基承载力特征值", "")))
        hzjh = c2dbl(Data.getdata(Data.FindValue("桩基础沉降计算土层厚度", "")))
        wbo = Data.getdata(Data.FindValue("土层参数表土层的厚度", ""))
        siz = Data.getdata(Data.FindValue("土层参数表土层的重度", ""))
        xbox = Data.getdata(Data.FindValue("土层参数表土层的压缩模量", ""))
        a = c2dbl(Data.getdata(Data.FindValue("桩基础沉降桩长", "")))
        ' Flags and several dimensions are assigned straight from getdata without c2dbl, relying
        ' on the implicit conversions that Option Strict Off permits.
        EWL1 = Data.getdata(Data.FindValue("桩基础沉降是否考虑相邻基础影响", ""))
        afx = Data.getdata(Data.FindValue("土层参数表土层的静力触探侧阻", ""))
        ezxkk = Data.getdata(Data.FindValue("桩基础沉降依据建筑桩基技术规范计算", ""))

        GH = Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的长", ""))
        GL = Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的宽", ""))
        ewk1 = Data.getdata(Data.FindValue("桩基础沉降桩基础采用放大脚", ""))
        ewk2 = Data.getdata(Data.FindValue("桩基础沉降放大脚放大角度", ""))

        ' With an enlarged foot, the base grows by a×tan(angle) on each side over the pile length
        ' a, with degrees converted using 3.14. Example: GH = 3, a = 10 and an angle of 5 give 3 +
        ' 2×10×0.0874 ≈ 4.75 m.
        If ewk1 Then
            io = GH + 2 * a * Math.Tan(ewk2 * 3.14 / 180)
            llll = GL + 2 * a * Math.Tan(ewk2 * 3.14 / 180)
        Else
            io = GH
            llll = GL
        End If

        ' shen is the number of layers in the thickness list; the four per-layer arrays are sized
        ' to it and used from index 1.
        shen = getNumStr(wbo, ",")
        ReDim dbz(shen)
        ReDim bmp(shen)
        ReDim xbax(shen)
        ReDim siz1(shen)

        ho = 0

        ' Finds the layer that contains the pile tip: z stops at the first layer whose cumulative
        ' bottom depth ho exceeds a, and ho keeps that bottom depth. Example: thicknesses 3, 4, 6
        ' with a = 5 give z = 2 and ho = 7.
        For z = 1 To shen
            ho += CDbl(GetSubStr(wbo, z, ","))
            If ho > a Then
                Exit For
            End If
        Next

        ' Copies the tip layer and each layer below it to the front of the arrays, starting at
        ' index 1; slots past the copied layers keep 0.
        For ni = z To shen
            dbz(ni - z + 1) = CDbl(GetSubStr(wbo, ni, ","))
            bmp(ni - z + 1) = CDbl(GetSubStr(siz, ni, ","))
            xbax(ni - z + 1) = CDbl(GetSubStr(xbox, ni, ","))
            siz1(ni - z + 1) = CDbl(GetSubStr(afx, ni, ","))
        Next

        ' The tip layer counts only from the tip down, so its thickness becomes ho - a; in the
        ' example above, 7 - 5 = 2 m.
        dbz(1) = ho - a
        nia = 1
        ookko = 0
        ' A layer up to hzjh + 0.001 thick stays whole. A zero-thickness slot falls to the else
        ' branch, where b0 and e0 are both 0, so it adds no sublayer. Every sublayer records its
        ' cumulative depth, modulus, unit weight and side resistance.
        For ni = 1 To UBound(dbz)
            If dbz(ni) < hzjh + 0.001 And dbz(ni) <> 0 Then
                ReDim Preserve li(nia)
                ReDim Preserve HGl(nia)
                ReDim Preserve qsk(nia)
                ReDim Preserve gama(nia)
                ookko = ookko + dbz(ni)
                li(nia) = ookko
                HGl(nia) = xbax(ni)
                gama(nia) = bmp(ni)
                qsk(nia) = siz1(ni)
                nia = nia + 1
            Else
                ' A thicker layer gives b0 full sublayers of hzjh, plus a remainder e0 when that
                ' exceeds 0.001. Example: 5 m with hzjh = 2 gives b0 = 2 and e0 = 1, adding depths
                ' +2, +4 and +5.
                b0 = Int(dbz(ni) / hzjh)
                e0 = dbz(ni) - b0 * hzjh
                For z = 1 To b0
                    ReDim Preserve li(nia)
                    ReDim Preserve HGl(nia)
                    ReDim Preserve qsk(nia)
                    ReDim Preserve gama(nia)
                    ookko = ookko + hzjh
                    li(nia) = ookko
                    HGl(nia) = xbax(ni)
                    gama(nia) = bmp(ni)
                    qsk(nia) = siz1(ni)
                    nia = nia + 1
                Next
                If e0 > 0.001 Then
                    ReDim Preserve li(nia)
                    ReDim Preserve HGl(nia)
                    ReDim Preserve qsk(nia)
                    ReDim Preserve gama(nia)
                    ookko = ookko + e0
                    li(nia) = ookko
                    HGl(nia) = xbax(ni)
                    gama(nia) = bmp(ni)
                    qsk(nia) = siz1(ni)
                    nia = nia + 1
                End If
            End If
        Next

        ' n1 is the base length-to-width ratio and is the first key of the main lookups; the
        ' second key is a depth ratio, here 0 for the base level.
        n1 = io / llll
        pex = 0
        ReDim ls(0)
        ReDim L(0)
        ReDim leio0(0)

        leio0(0) = 0

        ls(0) = yTable.GetYliXShu(n1, pex)
        L(0) = yTable.GetYliXShu(n1, pex)

        ' For a neighbouring foundation at distance XX, two extra rectangles are built from io/2
        ' with XX + llll/2 and with |XX - llll/2|. Each ratio is the larger side over the smaller
        ' one, and the smaller sides h and h2 later normalise depth.
        If EWL1 Then
            ReDim yok(0)
            ReDim yok1(0)
            ReDim le(0)
            ReDim le1(0)
            ReDim kk(0)

            h0 = Max(XX + llll / 2, io / 2)
            h = Min(XX + llll / 2, io / 2)
            mian = h0 / h

            h1 = Max(Abs(XX - llll / 2), io / 2)
            h2 = Min(Abs(XX - llll / 2), io / 2)
            df2 = h1 / h2

            pex = 0
            yok(0) = yTable.GetYliXShu(mian, pex)
            yok1(0) = yTable.GetYliXShu(df2, pex)
            le(0) = yTable.GetYliXShu(mian, pex)
            le1(0) = yTable.GetYliXShu(df2, pex)
            kk(0) = 4 * L(0) + 4 * (le(0) - le1(0))
        End If

        ' At each sublayer bottom, the depth ratio is li divided by half the width, looked up
        ' together with n1; the arrays are resized to nia so that index nia - 1 is valid.
        For ni = 1 To nia - 1
            ReDim Preserve ls(nia)
            ReDim Preserve lb(nia)
            ReDim Preserve leio0(nia)
            ReDim Preserve L(nia)
            ReDim Preserve Ll(nia)

            pex = li(ni) / (llll / 2)
            ls(ni) = yTable.GetYliXShu(n1, pex)

            ' With the neighbour included, kak adds four times the difference between the two
            ' extra rectangles' lookups to four times ls; without it, kak is just 4×ls.
            If EWL1 Then
                ReDim Preserve yok(nia)
                ReDim Preserve yok1(nia)
                ReDim Preserve kak(nia)

                pex = li(ni) / h
                yok(ni) = yTable.GetYliXShu(mian, pex)
                pex = li(ni) / h2
                yok1(ni) = yTable.GetYliXShu(df2, pex)
                kak(ni) = 4 * ls(ni) + 4 * (yok(ni) - yok1(ni))
            Else
                ReDim Preserve kak(nia)
                kak(ni) = 4 * ls(ni)
            End If
        Next

        ' These inputs feed the stress check and the pile-group coefficient. GH and GL are read
        ' again from the same keys, so they hold the pile-group rectangle, not the widened base
        ' io×llll.
        syow = c2dbl(Data.getdata(Data.FindValue("桩基础沉降总桩数量", "")))
        izw = c2dbl(Data.getdata(Data.FindValue("桩基础沉降桩直径", "")))
        fjk = c2dbl(Data.getdata(Data.FindValue("桩基础沉降桩形状", "")))
        zzl = Data.getdata(Data.FindValue("桩基础沉降建筑桩基重要性系数", ""))
        GH = Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的长", ""))
        GL = Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的宽", ""))
        theta = Data.getdata(Data.FindValue("桩基础沉降桩端硬持力层压力扩散角", ""))
        djh = Data.getdata(Data.FindValue("桩基础沉降矩形布桩时的短边布桩数", ""))
        Ke = Data.getdata(Data.FindValue("桩基础沉降桩基沉降计算经验系数", ""))

        ' d0 is the weight of foundation plus fill: ewl × base area × (DF + a). Example: ewl = 20,
        ' a 4×3 m base and DF + a = 12 give 2880 kN.
        d0 = ewl * io * (DF + a) * llll

        ' d1 is (F + G) over the base area, d2 is the self-weight pressure gamak×(DF + a), and p0
        ' is their difference. Example continued: F = 3000 gives d1 = 490; gamak = 18 gives d2 =
        ' 216, so p0 = 274.
        d1 = (d0 + syyS) / (io * llll)
        d2 = gamak * (DF + a)
        p0 = d1 - d2
        HZl = 0
        dHKk = 0

        ReDim dHKwz(0)
        ReDim zzz(0)
        dHKwz(0) = 0
        zzz(0) = ewl * (a + DF)
        ' Sums thickness times side resistance over the layers down to the pile tip. In the tip
        ' layer only the part above the tip counts, because a - dHKk + thickness equals a minus
        ' that layer's top depth. Example: thicknesses 3, 4 with a = 5 add 3×q1 and then 2×q2.
        For z = 1 To getNumStr(wbo, ",")
            dHKk += CDbl(GetSubStr(wbo, z, ","))
            If dHKk > a Then
                HZl += (a - dHKk + CDbl(GetSubStr(wbo, z, ","))) * CDbl(GetSubStr(afx, z, ","))
                Exit For
            Else
                HZl += CDbl(GetSubStr(wbo, z, ",")) * CDbl(GetSubStr(afx, z, ","))
            End If
        Next

        ' The additional stress is the factored load zzl(F + G), less the perimeter side
        ' resistance 2(A0 + B0)×HZl, spread over the group rectangle widened by 2·li·tanθ in each
        ' direction. Self-weight stress starts from ewl(a + DF) and adds gama times each sublayer
        ' thickness.
        For ni = 1 To nia - 1
            ReDim Preserve dHKwz(ni)
            ReDim Preserve zzz(ni)
            dHKwz(ni) = (zzl * (syyS + d0) - 2 * (GH + GL) * HZl) / ((GH + 2 * li(ni) * Tan(theta * 3.14 / 180)) * (GL + 2 * li(ni) * Tan(theta * 3.14 / 180)))  '土中附加应力
            zzz(ni) = zzz(ni - 1) + gama(ni) * (li(ni) - li(ni - 1))        '土中自重应力
            ' The loop stops at the first sublayer where additional stress falls below 0.2 ×
            ' self-weight stress; the stress arrays are not filled past that index, and the report
            ' table exits at the same index.
            If 0.2 * zzz(ni) > dHKwz(ni) Then
                ewc = ni
                Exit For
            End If
        Next

        ' Settlement is computed only when a limit was found; otherwise sad, the C values, syyy,
        ' dhhz and hll keep their defaults, and section 3 of the report is skipped.
        If Not (ewc = 0) Then
            ' sad is √area/(√n × d), with area = io×llll; a nonzero shape code multiplies it by
            ' 0.886. Example: a 12 m² base, 16 piles and d = 0.5 give 3.464/2 ≈ 1.732.
            If fjk = 0 Then
                sad = (io * llll) ^ 0.5 / (syow ^ 0.5 * izw)
            Else
                sad = 0.886 * (io * llll) ^ 0.5 / (syow ^ 0.5 * izw)
            End If
            bzz = a / izw   '桩身入土的长径比
            bh = io / llll    '承台平面长宽比
            ' The lookup is keyed by sad, the length ratio bzz and the aspect ratio bh, and is
            ' passed c0, c1 and c2, whose values after the call feed syyy and the report.
            Call yTable.GetCiValue(sad, bzz, bh, c0, c1, c2)
            ' Example: c0 = 0.1, c1 = 1.5, c2 = 8 and nb = 5 give 0.1 + 4/(6 + 8) ≈ 0.386; with nb
            ' = 1 the fraction is 0 and the result is c0.
            syyy = c0 + (djh - 1) / (c1 * (djh - 1) + c2)   '桩等效系数

            dhhz = 0
            ' Sums each sublayer's increment of depth×coefficient divided by its modulus, down to
            ' ewc only; the first term is li(1)kak(1)/HGl(1). With p0 in kPa, depth in m and
            ' modulus in MPa, the product comes out in mm, matching the printed unit.
            For ni = 1 To ewc
                dhhz = dhhz + (li(ni) * kak(ni) - li(ni - 1) * kak(ni - 1)) / HGl(ni)
            Next

            ' The factors here and the report's "s=" line must stay in step.
            hll = Ke * syyy * p0 * dhhz
        End If

        WriteTitle("桩基础最终沉降量计算书", False)

        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        ' ezxkk changes only the cited standard in this line; every computed number is the same
        ' either way.
        If Not ezxkk Then
            InsertLineStringEx("依据《建筑地基基础设计规范》(GB5007-2011)5.3地基变形计算。", False)
        Else
            InsertLineStringEx("依据《建筑桩基技术规范》(JGJ94-2008)5.3桩基沉降计算。", False)
        End If

        ' Section headings set size 12 and blue on the control's selection, then write directly to
        ' MyRechTxt1.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With

        frmTestMyControl.MyRechTxt1.InsertLineString("一. 参数信息", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)


        InsertLineStringEx("上部结构传至基础顶面的竖向力 F=" & syyS & "kN；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("基底以上填土的平均重度 ", False)

        ' InsertLaDing places item 3 from the application folder before the value, and WriteUpNote
        ' adds the cube exponent to kN/m.
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        InsertStringEx("=" & gamak & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(4, False)

        InsertStringEx("基础与填土的平均重度 ", False)

        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("0", False)
        InsertStringEx("=" & ewl & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(4, False)

        If ewk1 Then

            ' The value printed after "tag" is the angle in radians, ewk2×3.14/180, the same
            ' conversion used for io and llll.
            InsertLineStringEx("考虑放大脚之后，基底截面长度 l=" & GH & "+2×" & a & "tag" & Format(ewk2 * 3.14 / 180, "0.00") & "=" & Format(io, "0.000") & "m；", False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("考虑放大脚之后，基底截面宽度 B=" & GL & "+2×" & a & "tag" & Format(ewk2 * 3.14 / 180, "0.00") & "=" & Format(llll, "0.000") & "m；", False)
        Else
            InsertLineStringEx("基底截面长度 l=" & io & "m；", False)
            WriteSpaceEx(4, False)

            InsertLineStringEx("基底截面宽度 b=" & llll & "m；　", False)
        End If
        WriteSpaceEx(4, False)
        InsertStringEx("基础埋深 H", False)
        WriteDownNote("d", False)
        InsertLineStringEx("=" & DF & "m；", False)
        If EWL1 Then

            WriteSpaceEx(4, False)
            InsertLineStringEx("考虑相邻基础影响,相邻基础的距离 D=" & XX & "m；", False)
        End If

        WriteSpaceEx(4, False)
        InsertLineStringEx("总桩数量 N=" & syow & "；桩长 L=" & a & "m；", False)
        WriteSpaceEx(4, False)

        InsertStringEx("建筑桩基重要性系数 ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("1", False)
        InsertLineStringEx("=" & zzl & "；", False)


        WriteSpaceEx(4, False)
        InsertStringEx("桩群边缘矩形面积的长 A", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & GH & "m；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("桩群边缘矩形面积的宽 B", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & GL & "m；", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("桩端硬持力层压力扩散角 θ=" & theta & "(度)；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("矩形布桩时的短边布桩数 n", False)
        WriteDownNote("b", False)
        InsertLineStringEx("=" & djh & "；", False)

        WriteSpaceEx(4, False)
        InsertLineStringEx("桩基沉降计算经验系数 φ=" & Ke & "；", False)

        WriteSpaceEx(4, False)
        ' fjk = 0 is reported as a round pile and any other value as square, the same test that
        ' chose the 0.886 factor in sad.
        If fjk = 0 Then
            InsertLineStringEx("桩截面为圆形，桩直径 d=" & izw & "m；", False)
        Else
            InsertLineStringEx("桩截面为方形,桩边长 d=" & izw & "m；", False)
        End If

        WriteSpaceEx(4, False)
        InsertStringEx("基底处地基承载力特征值 f", False)
        WriteDownNote("ak", False)
        InsertLineStringEx("=" & ewsi & "kPa；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("计算土层厚度 h", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & hzjh & "m。", False)

        WriteSpaceEx(4, False)
        InsertLineStringEx("土层参数：", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("─────────────────────────────────────────", False)
        WriteSpaceEx(4, False)
        InsertStringEx("序号", False)
        WriteSpaceEx(4, False)
        InsertStringEx("层土厚度h", False)
        WriteDownNote("i", False)
        InsertStringEx("(m)", False)
        WriteSpaceEx(4, False)
        InsertStringEx("重度", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("i", False)
        InsertStringEx("(kN/m", False)
        WriteUpNote("3", False)
        InsertStringEx(")", False)
        WriteSpaceEx(4, False)

        InsertStringEx("桩侧阻q", False)
        WriteDownNote("saik", False)
        InsertStringEx("(kPa)", False)
        WriteSpaceEx(4, False)
        InsertStringEx("压缩模量E", False)
        WriteDownNote("i", False)
        InsertLineStringEx("(MPa)", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("─────────────────────────────────────────", False)

        ' The layer table lists every input layer as entered, not the sublayers below the tip, and
        ' pads each field to a fixed width with formatStr.
        For ni = 1 To getNumStr(wbo, ",")
            InsertStringEx(formatStr(CStr(ni), 6, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(wbo, ni, ","), 12, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(siz, ni, ","), 16, " ", False), False)
            InsertStringEx(formatStr(GetSubStr(afx, ni, ","), 18, " ", False), False)
            InsertLineStringEx(formatStr(GetSubStr(xbox, ni, ","), 18, " ", False), False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("─────────────────────────────────────────", False)
        Next

        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With

        frmTestMyControl.MyRechTxt1.InsertLineString("二. 沉降计算", False)

        WriteSpaceEx(4, False)


        InsertStringEx("1. 基底平均附加压力P", False)
        WriteDownNote("0", False)
        InsertLineStringEx("计算:", False)
        WriteSpaceEx(8, False)

        InsertLineStringEx("基础与填土的总重量 G=" & ewl & "×" & Format(io, "0.000") & "×" & Format(llll, "0.000") & "×(" & DF & "+" & a & ")=" & Format(d0, "0.00") & "kN；", False)

        WriteSpaceEx(8, False)

        InsertStringEx("基底的平均压力 P=(" & syyS & "+" & Format(d0, "0.000") & ")/(" & Format(io, "0.000") & "×" & Format(llll, "0.000") & ")=" & Format(d1, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基底处的土中自重压力 P", False)
        WriteDownNote("1", False)

        InsertStringEx("=" & gamak & "×(" & DF & "+" & a & ")=" & Format(d2, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基底平均附加压力 P", False)
        WriteDownNote("0", False)
        InsertStringEx("=" & Format(d1, "0.00") & "-" & Format(d2, "0.00") & "=" & Format(p0, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)

        WriteSpaceEx(4, False)

        InsertLineStringEx("2.分层地基变形量计算:", False)
        ' The rule lines are one character longer when the neighbour columns appear; each later
        ' rule repeats this EWL1 choice so the table borders match.
        If EWL1 Then
            InsertLineStringEx("─────────────────────────────────────", False)
        Else
            InsertLineStringEx("────────────────────────────────────", False)
        End If

        InsertStringEx("z(m)", False)
        WriteSpaceEx(2, False)
        InsertStringEx("基础计算中点a", False)
        WriteDownNote("i", False)
        InsertStringEx("", False)

        If EWL1 Then
            WriteSpaceEx(2, False)
            InsertStringEx("相邻基础影响a", False)
            WriteDownNote("i", False)
            InsertStringEx("", False)
            WriteSpaceEx(4, False)
            InsertStringEx("考虑影响总a", False)
            WriteDownNote("i", False)
            InsertStringEx("", False)
        End If


        WriteSpaceEx(4, False)
        InsertStringEx("Z", False)
        WriteDownNote("1", False)
        InsertStringEx("(m)", False)

        WriteSpaceEx(4, False)
        InsertStringEx("Z", False)
        WriteDownNote("2", False)
        InsertStringEx("(m)", False)

        WriteSpaceEx(4, False)
        InsertStringEx("E", False)
        WriteDownNote("si", False)
        InsertStringEx("(mPa)", False)

        WriteSpaceEx(2, False)
        InsertStringEx("σ", False)
        WriteDownNote("c", False)
        InsertStringEx("(kN/m", False)
        WriteUpNote("2", False)
        InsertStringEx(")", False)

        WriteSpaceEx(2, False)
        InsertStringEx("σ", False)
        WriteDownNote("z", False)
        InsertStringEx("(kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx(")", False)

        If EWL1 Then
            InsertLineStringEx("─────────────────────────────────────", False)
        Else
            InsertLineStringEx("────────────────────────────────────", False)
        End If

        ' Each row shows depth, 4×ls, the neighbour terms when used, Z1 = kak×li, Z2 as Z1's
        ' increase over the previous row, then modulus, self-weight stress and additional stress.
        ' Each Z2 divided by its modulus, summed over the rows, gives dhhz.
        For ni = 1 To nia - 1
            InsertStringEx(formatStr(Format(li(ni), "0.00"), 5, " ", False), False)
            InsertStringEx(formatStr("4×" & Format(ls(ni), "0.0000"), 12, " ", False), False)
            If EWL1 Then

                InsertStringEx(formatStr("4×(" & Format(yok(ni), "0.0000") & "-" & Format(yok1(ni), "0.0000") & ")", 20, " ", False), False)
                InsertStringEx(formatStr(Format(kak(ni), "0.0000"), 10, " ", False), False)
            End If

            InsertStringEx(formatStr(Format(kak(ni) * li(ni), "0.0000"), 10, " ", False), False)
            InsertStringEx(formatStr(Format(kak(ni) * li(ni) - kak(ni - 1) * li(ni - 1), "0.0000"), 10, " ", False), False)
            InsertStringEx(formatStr(Format(HGl(ni), "0.00"), 10, " ", False), False)
            InsertStringEx(formatStr(Format(zzz(ni), "0.00"), 10, " ", False), False)
            InsertLineStringEx(formatStr(Format(dHKwz(ni), "0.00"), 10, " ", False), False)

            ' At the limit row the ratio σz/σc is printed and the loop exits, so the table ends
            ' where the settlement sum stops; if no row qualified, the last row gets a red warning
            ' instead.
            If ewc = ni Then
                WriteSpaceEx(8, False)
                InsertStringEx("σ", False)
                WriteDownNote("z", False)
                InsertStringEx("/σ", False)
                WriteDownNote("c", False)
                InsertLineStringEx("=" & Format(dHKwz(ewc) / zzz(ewc), "0.000") & "≤0.2,所以本层土已满足要求!", False)
                If EWL1 Then
                    InsertLineStringEx("─────────────────────────────────────", False)
                Else
                    InsertLineStringEx("────────────────────────────────────", False)
                End If
                Exit For
            ElseIf ni = nia - 1 And ewc = 0 Then
                WriteSpaceEx(8, False)
                frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                frmTestMyControl.MyRechTxt1.InsertLineString("最后一层土层仍不满足要求，土层厚度不够!", False)
            End If
            If EWL1 Then
                InsertLineStringEx("─────────────────────────────────────", False)
            Else
                InsertLineStringEx("────────────────────────────────────", False)
            End If

        Next

        WriteSpaceEx(8, False)
        ' The footnote defines Z1 and Z2 exactly as the table's two computed columns.
        InsertStringEx("注：① 表中　Z", False)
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

        WriteSpaceEx(8, False)

        InsertLineStringEx("    ② 表中　土的自重应力：", False)
        WriteSpaceEx(25, False)
        ' Formula images are loaded by file name from strBmpPath.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.6.bmp", 100, 100, True, False)

        WriteSpaceEx(8, False)
        InsertStringEx("    ③ 表中　土的自重应力", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 9, False)
        ' Advances the caret one position past the item just inserted before the subscript is
        ' written; the same step follows item 17 in section 3.
        frmTestMyControl.MyRechTxt1.SelStart += 1

        WriteDownNote("z", False)
        InsertLineStringEx(":", False)

        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.2.bmp", 100, 100, True, False)

        ' Repeats the condition of the computation, because without a limit index there are no C
        ' values or settlement to print.
        If Not ewc = 0 Then
            WriteSpaceEx(4, False)

            InsertLineStringEx("3.地基最终变形量计算:", False)
            WriteSpaceEx(8, False)

            InsertLineStringEx("最终沉降计算公式如下:", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.3.bmp", 100, 100, True, False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.4.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False)
            InsertStringEx("其中 n", False)
            WriteDownNote("b", False)
            InsertStringEx("──矩形布桩时的短边布桩数，取 n", False)
            WriteDownNote("b", False)
            InsertLineStringEx("=" & djh & "。", False)
            WriteSpaceEx(13, False)
            InsertStringEx("C", False)
            WriteDownNote("0", False)
            InsertStringEx(",C", False)
            WriteDownNote("1", False)
            InsertStringEx(",C", False)
            WriteDownNote("2", False)
            InsertStringEx("──根据群桩不同距径比S", False)
            WriteDownNote("a", False)
            InsertStringEx("/d=" & Format(sad, "0.000"), False)
            InsertStringEx(",长径比L/d=" & Format(bzz, "0.000"), False)
            InsertStringEx(",及基础长宽比L", False)
            WriteDownNote("c", False)
            InsertStringEx("/B", False)
            WriteDownNote("c", False)
            InsertStringEx("=" & Format(bh, "0.000"), False)
            InsertLineStringEx(" 由规范附录H查得：", False)
            WriteSpaceEx(25, False)
            InsertStringEx("C", False)
            WriteDownNote("0", False)
            InsertStringEx("=" & Format(c0, "0.000"), False)
            WriteSpaceEx(8, False)
            InsertStringEx("C", False)
            WriteDownNote("1", False)
            InsertStringEx("=" & Format(c1, "0.000"), False)
            WriteSpaceEx(8, False)
            InsertStringEx("C", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & Format(c2, "0.000"), False)
            WriteSpaceEx(8, False)
            InsertStringEx("经计算桩等效系数: ", False)
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 17, False)
            frmTestMyControl.MyRechTxt1.SelStart += 1

            WriteDownNote("e", False)
            InsertLineStringEx("=" & Format(c0, "0.000") & "+(" & djh & "-1)/[" & Format(c1, "0.000") & "×(" & djh & "-1)+" & Format(c2, "0.000") & "]=" & Format(syyy, "0.000") & "。", False)
            WriteSpaceEx(12, False)

            InsertStringEx("桩最终沉降量: ", False)
            ' Each factor is printed to three decimals while hll uses unrounded values, so
            ' multiplying the shown numbers can differ slightly in the last digit from the printed
            ' result.
            InsertLineStringEx("s=" & Ke & "×" & Format(syyy, "0.000") & "×" & Format(p0, "0.000") & "×" & Format(dhhz, "0.000") & "=" & Format(hll, "0.000") & "mm。", False)

        End If
    End Sub

End Class
