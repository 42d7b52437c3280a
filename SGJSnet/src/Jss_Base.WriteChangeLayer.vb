' Generates the calculation report for a replacement-cushion foundation, covering the parameter
' list, a cushion thickness check and, when that check passes, the cushion width. Every input is
' read from the shared Data store by text key. The layered soil table is rewritten so the cushion
' replaces the top slz metres, and the result is written back to Data under new keys. The report
' is built by inserting text, sub/superscripts and formula bitmaps one after another at the caret
' of frmTestMyControl.MyRechTxt1, so the order of the calls fixes the layout.
' WriteBaseSeMentation(2) is called last.
Imports TxUtil
Partial Public Class Jss_Base
    Inherits ClsBK
    ''' <summary>
    ''' Works in three steps: read the inputs and derive the replaced layer table, compute the
    ''' thickness check, and then write the report. The check values (pz, Pcz, pz1, dz, fa2, paz)
    ''' are computed before the lines that print them. The width section depends on the check result
    ''' held in bqd2.
    ''' </summary>
    Private Sub WriteChangeLayer()
        Dim sAllThickNess As String = "" '换填后土层厚度
        Dim sAllBessy As String = "" '换填后土层重度
        Dim sAllE As String = "" '换填后土层压缩模量
        Dim Pb1 As Double '上部结构传至基础顶面的竖向力
        Dim fai As Double '基底以上填土的平均重度
        Dim fab As Double '基础与填土的平均重度
        Dim lb As Double '基础截面长度
        Dim b As Double '基础截面宽度
        Dim d1 As Double '基础埋深
        Dim dd2 As Double
        Dim fak1 As Double
        Dim pck As Double
        Dim pdtype As Integer
        Dim pztype As Integer
        Dim hs1 As String
        Dim fab1 As String
        Dim Es1 As String
        Dim eata_0 As Double
        Dim eata_b As Double
        Dim slz As Double '垫层厚度
        Dim Esz As Double
        Dim gammaz As Double
        Dim bxlj As Boolean
        Dim D As Double
        Dim G As Double
        Dim pz As Double
        Dim Pcz As Double
        Dim pj As Double
        Dim dz As Double
        Dim pz2 As Double
        Dim fa2 As Double
        Dim paz As Double
        Dim gammaw As Double
        Dim zsc As Double
        Dim bqd2 As Boolean
        ' Every scalar input goes through c2dbl. The three soil-table values stay as
        ' comma-separated strings and are indexed per layer with GetSubStr, using 1-based
        ' positions.
        Pb1 = c2dbl(Data.getdata(Data.FindValue("换填垫层法上部结构传至基础顶面的竖向力", "")))
        fai = c2dbl(Data.getdata(Data.FindValue("换填垫层法基底以上填土的平均重度", "")))
        fab = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础与填土的平均重度", "")))
        lb = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础截面长度", "")))
        b = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础截面宽度", "")))
        d1 = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础埋深", "")))
        dd2 = c2dbl(Data.getdata(Data.FindValue("换填垫层法基底以下的下水标高", "")))
        fak1 = c2dbl(Data.getdata(Data.FindValue("换填垫层法垫层土的承载力特征值", "")))
        pck = c2dbl(Data.getdata(Data.FindValue("换填垫层法垫层底面处地基承载力特征值", "")))
        ' CInt raises an exception if the stored text is not numeric. pdtype selects the strip (0)
        ' or rectangular (1) formulas and report text throughout the method.
        pdtype = CInt(Data.getdata(Data.FindValue("换填垫层法基础类型", ""))) '0--- 代表条形，1---矩形
        pztype = CInt(Data.getdata(Data.FindValue("换填垫层法垫层材料类型", ""))) '0--砂石、粉质、灰土 1--粉煤灰 2---矿渣
        hs1 = Data.getdata(Data.FindValue("土层参数表土层的厚度", ""))
        fab1 = Data.getdata(Data.FindValue("土层参数表土层的重度", ""))
        Es1 = Data.getdata(Data.FindValue("土层参数表土层的压缩模量", ""))

        eata_0 = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础埋深对地基承载力的修正系数", "")))
        eata_b = c2dbl(Data.getdata(Data.FindValue("换填垫层法基础宽度对地基承载力的修正系数", "")))
        slz = c2dbl(Data.getdata(Data.FindValue("换填垫层法沉降垫层厚度", "")))
        Esz = c2dbl(Data.getdata(Data.FindValue("换填垫层法垫层压的缩模量", "")))
        gammaz = c2dbl(Data.getdata(Data.FindValue("换填垫层法垫层重度", "")))

        ' The stored text is converted implicitly to Boolean. bxlj and D are only printed in the
        ' parameter list and do not enter any calculation below.
        bxlj = Data.getdata(Data.FindValue("换填垫层法是否考虑相邻基础影响", ""))
        D = c2dbl(Data.getdata(Data.FindValue("换填垫层法相邻基础的距离", "")))

        '算第几层垫层
        Dim Cn As Double

        Cn = 0
        ' Walks the cumulative thickness Cn down the layers. Layers that end above the cushion
        ' base (Cn < slz) are dropped. The first layer reaching slz is split into cushion plus
        ' remainder, and every later layer is copied whole. If the layers total less than slz, the
        ' three strings stay empty.
        For I As Integer = 1 To getNumStr(hs1, ",")
            Cn += GetSubStr(hs1, I, ",")
            If Cn >= slz Then
                If sAllThickNess = "" Then
                    ' Example: hs1 "1.0,2.0,3.0" with slz=1.5. At I=2, Cn=3 gives "1.5,1.5", the
                    ' cushion plus the 1.5 m left of layer 2. I=3 then appends 3.0, giving
                    ' "1.5,1.5,3.0".
                    If Cn - slz > 0 Then
                        sAllThickNess = CStr(slz) & "," & CStr(Cn - slz)
                        sAllE = CStr(Esz) & "," & GetSubStr(Es1, I, ",")
                        sAllBessy = CStr(gammaz) & "," & GetSubStr(fab1, I, ",")

                    Else
                        ' The cushion base falls exactly on a layer boundary, so only the cushion
                        ' row is written, using the cushion's own modulus and unit weight.
                        sAllThickNess = CStr(slz)
                        sAllE = CStr(Esz)
                        sAllBessy = CStr(gammaz)

                    End If
                Else
                    ' Reached only after the split row exists, because sAllThickNess is no longer
                    ' empty.
                    sAllThickNess = sAllThickNess & "," & GetSubStr(hs1, I, ",")
                    sAllE = sAllE & "," & GetSubStr(Es1, I, ",")
                    sAllBessy = sAllBessy & "," & GetSubStr(fab1, I, ",")
                End If
            End If

        Next
        ' The replaced table is stored under separate keys, so the original soil table in
        ' hs1/fab1/Es1 is still used unchanged for the report table and for the pressure sums
        ' below.
        Data.SetValue("换后土层参数表土层的厚度", sAllThickNess, "")
        Data.SetValue("换后土层参数表土层的重度", sAllBessy, "")
        Data.SetValue("换后土层参数表土层的压缩模量", sAllE, "")
        ' Folds the stored material code into the three table columns used by
        ' YTable.GetKuoDaValue: 0–2 become 0, 3 becomes 1 and 4 becomes 2. Any other value is
        ' passed through unchanged.
        If (pztype = 0) Or (pztype = 1) Or (pztype = 2) Then
            pztype = 0
        ElseIf pztype = 3 Then
            pztype = 1
        ElseIf pztype = 4 Then
            pztype = 2
        End If
        ' G uses only b·d1·fab, and pz divides by b, so for both base types the load is taken per
        ' metre of length. pz is the base pressure printed as pk.
        G = b * d1 * fab
        pz = (Pb1 + G) / b '计算基础底面处附加力
        '计算基础底面处土的自重压力值
        Pcz = fai * d1
        '开始验算过程
        Call WriteTitle("换填垫层法计算书", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("依据《建筑地基处理技术规范》(JGJ79-2002)4 换填垫层法。", False)
        ' The section heading is written straight through the control with 12-point blue selection
        ' formatting, set before the insert.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("一. 参数信息", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("上部结构传至基础顶面的竖荷载 F=" & CStr(Pb1) & "kN/m；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("基底以上填土的平均重度 ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        InsertStringEx("=" & CStr(fai) & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("基础与填土的平均重度 ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("0", False)
        InsertStringEx("=" & CStr(fab) & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("；", False)
        WriteSpaceEx(4, False)
        ' The rectangular branch also prints the length l, which the rectangular pz1 formula uses.
        If (pdtype = 1) Then
            InsertStringEx("基础类型: 矩形基础, ", False)
            InsertStringEx("基础截面长度 l=" & CStr(lb) & "m,宽度 b=" & CStr(b) & "m；", False)
        Else
            InsertStringEx("基础类型: 条形基础，宽度 b=" & CStr(b) & "m；", False)
        End If
        InsertStringEx("基础埋深 H", False)
        WriteDownNote("d", False)
        InsertLineStringEx("=" & CStr(d1) & "m；", False)
        If bxlj Then
            WriteSpaceEx(4, False)
            InsertLineStringEx("考虑相邻基础影响,相邻基础的距离 D=" & CStr(D) & "m；", False)
        End If
        WriteSpaceEx(4, False)
        InsertStringEx("换垫层材料重度:" & CStr(gammaz) & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("；压缩模量:" & CStr(Esz) & "MPa；承载力特征值:" & CStr(fak1) & "kPa，垫层厚度:" & CStr(slz) & "m。", False)
        WriteSpaceEx(4, False)
        InsertStringEx("垫层底面处地基承载力特征值 f", False)
        WriteDownNote("ak", False)
        InsertLineStringEx("=" & CStr(pck) & "kPa；", False)
        WriteSpaceEx(4, False)
        InsertStringEx("基础宽度对地基承载力的修正系数η", False)
        WriteDownNote("b", False)
        InsertStringEx("=" & CStr(eata_b) & "；", False)
        InsertStringEx("埋深对地基承载力的修正系数η", False)
        WriteDownNote("d", False)
        InsertLineStringEx("=" & CStr(eata_0) & "。", False)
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
        ' Moves the caret one character forward after the inserted symbol so the subscript "i"
        ' follows it.
        frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart + 1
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
        ' Prints the original layer table, one row per comma-separated entry of hs1. Rows are
        ' indexed against fab1 and Es1 by the same position.
        For I As Integer = 1 To getNumStr(hs1, ",")
            WriteSpaceEx(6, False)
            InsertStringEx(CStr(I), False)
            WriteSpaceEx(15, False)
            InsertStringEx(GetSubStr(hs1, I, ","), False)
            WriteSpaceEx(20, False)
            InsertStringEx(GetSubStr(fab1, I, ","), False)
            WriteSpaceEx(20, False)
            InsertLineStringEx(GetSubStr(Es1, I, ","), False)
            WriteSpaceEx(4, False)
            InsertLineStringEx("──────────────────────────────────", False)
        Next
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("二. 垫层厚度验算", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("1.厚度验算原理：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("换填垫层的厚度不宜小于0.5m，也不宜大于3m，且满足下式要求：", False)
        WriteSpaceEx(25, False)

        ' Formula images are loaded from strBmpPath by fixed file name. Each one is inserted at
        ' the current caret, between the surrounding text lines.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "22.0.1.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertStringEx("式中 p", False)
        WriteDownNote("z", False)
        InsertLineStringEx("──相应于荷载效应标准组合时，垫层底面处的附加压力值(kPa),按下式计算:", False)
        WriteSpaceEx(12, False)
        If (pdtype = 0) Then
            InsertLineStringEx("条形基础：", False)
            WriteSpaceEx(25, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "22.0.2.bmp", 100, 100, True, False)
        Else
            InsertLineStringEx("矩形基础：", False)
            WriteSpaceEx(25, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "22.0.3.bmp", 100, 100, True, False)
        End If

        WriteSpaceEx(8, False)
        InsertStringEx("p", False)
        WriteDownNote("cz", False)
        InsertLineStringEx("──垫层底面处土的自重压力值(kPa)；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("f", False)
        WriteDownNote("az", False)
        InsertLineStringEx("──垫层底面处经深度修正后的地基承载力特征值(kPa)：", False)
        WriteSpaceEx(25, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "22.0.4.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("式中 b──矩形基础或条形基础底面的宽度(m)；", False)
        If (pdtype = 1) Then
            WriteSpaceEx(12, False)
            InsertLineStringEx(" l──矩形基础底面的长度,取 l=" & CStr(lb) & "m；", False)
        End If
        WriteSpaceEx(12, False)
        InsertStringEx(" p", False)
        WriteDownNote("k", False)
        InsertLineStringEx("──相应于荷载效应标准组合时,基础底面处的平均压值(kPa)；", False)
        WriteSpaceEx(12, False)
        InsertStringEx(" p", False)
        WriteDownNote("c", False)
        InsertLineStringEx("──基础底面处土的自重压力值(kPa)；", False)
        WriteSpaceEx(12, False)
        InsertLineStringEx(" z──基础底面下垫层的厚度(m)；", False)
        WriteSpaceEx(12, False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 4, False)
        InsertLineStringEx("──垫层的压力扩散角(度)，由表查出。", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("2.荷载计算", False)

        WriteSpaceEx(8, False)
        InsertStringEx("基础底面压力          p", False)
        WriteDownNote("k", False)
        ' Prints the same arithmetic as pz, with b, d1 and fab rounded to two decimals.
        InsertStringEx("=(F+G)/b=(" & CStr(Pb1) & "+" & Format(b, "0.00") & "×" & Format(d1, "0.00") & "×" & Format(fab, "0.00") & ")/" & Format(b, "0.00") & "=" & Format(pz, "0.00") & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(8, False)
        InsertStringEx("基础底面处土的附加压力 p", False)
        WriteDownNote("c", False)
        InsertStringEx("=", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "\", 3, False)
        InsertStringEx("d=" & CStr(fai) & "×" & CStr(d1) & "=" & CStr(Pcz) & "kN/m", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("3.厚度验算：", False)
        Dim zysj As String = ""
        Dim pz1 As Double
        Dim Bxend As Boolean '是否有软土层
        pz1 = 0
        dz = 0
        pz2 = 0
        Cn = 0
        ' Looks up the spread angle θ in degrees from the ratio z/b and the folded material code.
        ' pj feeds both the pz1 formulas and the width formula later.
        pj = YTable.GetKuoDaValue(slz / b, pztype) '根据ht/b，查表得jd
        If (pdtype = 0) Then
            ' Strip base: pz = b(pk−pc)/(b+2z·tanθ), with degrees converted using 3.14. Example:
            ' b=2, z=1, θ=30 and pk−pc=100 give tan≈0.577, so pz1 ≈ 200/3.154 ≈ 63.4 kPa.
            pz1 = b * (pz - Pcz) / (b + 2 * slz * Math.Tan(pj * 3.14 / 180))
        Else
            ' Rectangular base: the load spreads in both directions, so the area b·l is divided by
            ' (b+2z·tanθ)(l+2z·tanθ).
            pz1 = b * lb * (pz - Pcz) / ((b + 2 * slz * Math.Tan(pj * 3.14 / 180)) * (lb + 2 * slz * Math.Tan(pj * 3.14 / 180)))
        End If
        ' Computes the self-weight pressure at the cushion base, dz. Layers lying wholly above slz
        ' add h·γ into pz2. The layer holding the base adds only its part above slz, and the loop
        ' exits there. If slz is never reached, dz and gammaw keep their initial values.
        For I As Integer = 1 To getNumStr(hs1, ",")
            Cn += GetSubStr(hs1, I, ",")
            If Cn < slz Then
                pz2 = pz2 + GetSubStr(hs1, I, ",") * GetSubStr(fab1, I, ",")
            Else
                ' Example: fai=18, d1=1.5, layers "1.0,2.0" with weights "18,19" and slz=1.5. This
                ' gives dz = 27+18+(1.5−1.0)×19 = 54.5 kPa, and gammaw=19 because Cn=3 exceeds
                ' slz.
                dz = fai * d1 + pz2 + (slz - (Cn - c2dbl(GetSubStr(hs1, I, ",")))) * c2dbl(GetSubStr(fab1, I, ","))
                ' gammaw is taken from the soil just below the cushion base: layer I when the base
                ' lies inside it, layer I+1 when the base is on the bottom of layer I.
                If Cn > slz Then
                    gammaw = c2dbl(GetSubStr(fab1, I, ","))
                Else
                    gammaw = c2dbl(GetSubStr(fab1, I + 1, ","))
                End If

                Exit For
            End If
            If Cn < slz And I = getNumStr(hs1, ",") Then
                Bxend = True
            End If
        Next
        ' fa2 is the average unit weight above the cushion base. With the example above,
        ' 54.5/(1.5+1.5) ≈ 18.17.
        fa2 = dz / (d1 + slz)
        ' Depth- and width-corrected capacity: fak + ηb·γ·(b−3) + ηd·γm·(d+z−0.5). Example:
        ' pck=100, ηb=0, ηd=1 and γm=18.17 with d+z=3 give 100+18.17×2.5 ≈ 145.4 kPa.
        paz = pck + eata_b * gammaw * (b - 3) + eata_0 * fa2 * (d1 + slz - 0.5)
        WriteSpaceEx(8, False)

        InsertLineStringEx("当垫层厚度 z=" & CStr(slz) & "m：查表得压力扩散角θ=" & CStr(pj) & "度。", False)
        WriteSpaceEx(8, False)
        If (pdtype = 0) Then
            InsertStringEx("经过计算得 p", False)
            WriteDownNote("z", False)
            ' The value printed after "tg" is the angle already converted to radians, not θ in
            ' degrees.
            InsertLineStringEx("=" & CStr(b) & "×(" & Format(pz, "0.00") & "-" & Format(Pcz, "0.00") & ")/(" & CStr(b) & "+2×" & CStr(slz) & "×tg" & Format(pj * 3.14 / 180, "0.00") & ")=" & Format(pz1, "0.00") & "kPa。", False)
        Else
            InsertStringEx("经过计算得 p", False)
            WriteDownNote("z", False)
            InsertLineStringEx("=" & CStr(b) & "×" & CStr(lb) & "×(" & Format(pz, "0.00") & "-" & Format(Pcz, "0.00") & ")/[(" & CStr(b) & "+2×" & CStr(slz) & "×tg" & Format(pj * 3.14 / 180, "0.00") & ")×(" & CStr(lb) & "+2×" & CStr(slz) & "×tg" & Format(pj * 3.14 / 180, "0.00") & ")]=" & Format(pz1, "0.00") & "kPa。", False)
        End If
        WriteSpaceEx(18, False)
        Cn = 0
        'CN --地基土的厚度之和
        For I As Integer = 1 To getNumStr(hs1, ",")
            Cn += GetSubStr(hs1, I, ",")
            If (Cn < slz) Then
                zysj = zysj + If(zysj = "", "", "+") + GetSubStr(hs1, I, ",") + "×" + GetSubStr(fab1, I, ",")
            Else
                If (zysj <> "") Then
                    ' Layers lying wholly above the cushion base exist, so their terms sit between
                    ' the fai×d1 term and the partial-layer term.
                    zysj = CStr(fai) & "×" & CStr(d1) & "+" & zysj & "+" & CStr(slz - (Cn - c2dbl(GetSubStr(hs1, I, ",")))) & "×" & CStr(c2dbl(GetSubStr(fab1, I, ",")))
                Else
                    ' The cushion base lies inside the first layer, so only fai×d1 and the
                    ' partial-layer term are printed.
                    zysj = CStr(fai) & "×" & CStr(d1) & "+" & CStr(slz - (Cn - c2dbl(GetSubStr(hs1, I, ",")))) & "×" & CStr(c2dbl(GetSubStr(fab1, I, ",")))
                End If
                Exit For
            End If
        Next
        InsertStringEx(" p", False)
        WriteDownNote("cz", False)

        InsertLineStringEx("=" & zysj & "=" & Format(dz, "0.00") & "kPa。", False)
        WriteSpaceEx(18, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        WriteDownNote("m", False)
        InsertStringEx("=p", False)
        WriteDownNote("cz", False)
        InsertStringEx("/(h", False)
        WriteDownNote("d", False)
        ' fa2 is printed with CStr and not with Format, so it appears unrounded, unlike dz.
        InsertStringEx("+z)=" & Format(dz, "0.00") & "/(" & CStr(d1) & "+" & CStr(slz) & ")=" & CStr(fa2) & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("。", False)
        WriteSpaceEx(18, False)
        InsertStringEx(" 垫层土下软土的重度 ", False)
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3, False)
        frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart
        WriteDownNote("0", False)
        InsertStringEx(" =" & CStr(gammaw) & "kN/m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("。", False)
        WriteSpaceEx(18, False)
        InsertStringEx(" f", False)
        ' Prints the terms of paz in the same order as the formula, with pck, gammaw and fa2
        ' rounded to two decimals.
        InsertLineStringEx("az=" & Format(pck, "0.00") & "+" & CStr(eata_b) & "×" & Format(gammaw, "0.00") & "×(" & CStr(b) & "-3)+" & CStr(eata_0) & "×" & Format(fa2, "0.00") & "×(" & CStr(d1) & "+" & CStr(slz) & "-0.5)=" & Format(paz, "0.00") & "kPa。", False)

        WriteSpaceEx(8, False)
        ' The check passes when pz+pcz < faz. bqd2 is set False on a pass and True on a failure,
        ' and only the False case goes on to the width section.
        If pz1 + dz < paz Then
            bqd2 = False
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("结论：由于 p", False)
            WriteDownNote("z", False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("+p", False)
            WriteDownNote("cz", False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(pz1 + dz, "0.00") & "<" & Format(paz, "0.00"), False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertLineString(",所以垫层厚度满足要求!", False)
        Else
            bqd2 = True
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("结论：由于 p", False)
            WriteDownNote("z", False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("+p", False)
            WriteDownNote("cz", False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(pz1 + dz, "0.00") & "≥" & Format(paz, "0.00"), False)
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            frmTestMyControl.MyRechTxt1.InsertLineString(",所以垫层厚度不满足要求!", False)

        End If
        ' The width section is written only when the thickness check has passed.
        If bqd2 = False Then
            WriteSpaceEx(4, False)
            InsertLineStringEx("4.垫层的宽度计算", False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("垫层底面宽度按下式计算：", False)
            WriteSpaceEx(25, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "22.0.5.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            ' Bottom width b' = b+2z·tanθ, using the same θ and the same 3.14 conversion as pz1.
            ' Example: b=2, z=1, θ=30 give ≈3.15 m.
            zsc = b + 2 * slz * Math.Tan(pj * 3.14 / 180)
            InsertStringEx("解得最小底面宽度  b", False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 3, False)
            InsertLineStringEx("=" & Format(b, "0.00") & "+2×" & CStr(slz) & "×tg" & Format(pj * 3.14 / 180, "0.00") & "=" & Format(zsc, "0.00") & "m", False)
            WriteSpaceEx(8, False)
            InsertStringEx("垫层顶面每边超出基础底边不宜小于300mm。所以最小顶面宽度  取 b", False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 3, False)
            PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 3, False)
            ' Top width adds 0.3 m on each side of the base, giving b+0.6.
            InsertStringEx("=" & Format(b + 0.6, "0.00") & "m。", False)
            InsertLineStringEx("", False)
        End If
        ' The settlement part of the report is handed to WriteBaseSeMentation with argument 2,
        ' after everything else has been written.
        WriteBaseSeMentation(2)

    End Sub
End Class
