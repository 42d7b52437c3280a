' Computes the final settlement of a pile foundation and writes it as a formatted calculation
' report into the rich-text control. The pile group is treated as a footing at the pile tip, and
' the settlement is summed layer by layer. Inputs come from Data by key, and the soil layers
' arrive as comma-separated strings read per index. The calculation runs first: base pressure,
' slicing the soil below the tip, and adding up slice settlements with coefficients from yTable
' until the Δz check passes. The report is written afterwards from the same arrays and the stop
' index IntZN.
Imports GarlaVik
Imports SGJSnet.Data
Partial Public Class Jss_Base
    Inherits SGJSnet.ClsBK


    ''' <summary>
    ''' Reads every input itself and writes straight to frmTestMyControl.MyRechTxt1, so it has no
    ''' parameters or return value; all intermediate values live in the locals below.
    ''' </summary>
    Private Sub WritePegSeMentationByDej()
        Dim PES, eszs, z1, z2 As Double
        Dim IntZN As Integer
        Dim FaiS As Double
        Dim Q2 As Double
        Dim ScE(), Table_Temp() As Double
        Dim maxA, maxB, H_d, L01 As Double
        Dim temp2P(), ScE2(), ScE_2(), temp3P() As Double
        Dim bExist As Boolean
        Dim Q1 As Object
        Dim Isexist As Boolean
        Dim minA, minB, ratioA, ratioB As Double
        Dim TPz() As Double
        Dim W, topSum As Double
        Dim ES() As Double
        Dim FXL_J, NY0, FF0, H_Z, FF, m As Double
        Dim jj As Integer
        Dim Temp_Z, H10, roubi, flagENDi, t, nNUMtop, DEP, B0, DcP, Pgs0 As Double
        Dim NPz(), NPpi(), TTP(), NpZ1() As Double
        Dim YSMTc, topTc, Tcdcxs, zCdTc As String
        Dim zb As Double
        Dim Temp(), ES0() As Double
        Dim NpZi() As Double = Nothing
        Dim NpZ2() As Double
        Dim L0 As Double
        Dim ScE1(), ScE_1() As Double
        Dim g, H0 As Double
        Dim NS() As Double = Nothing
        Dim BoLiKao As Double
        Dim ice As Integer

        ' The arrays start as Nothing so the first ReDim Preserve creates them from index 0; index
        ' 0 of ES0 is therefore 0, which later formulas use as depth z0 = 0.
        ES0 = Nothing : Temp = Nothing
        ES = Nothing : ScE = Nothing : TTP = Nothing : NPpi = Nothing : NpZ1 = Nothing : temp2P = Nothing : TPz = Nothing : ScE_2 = Nothing
        Table_Temp = Nothing : ScE2 = Nothing : temp3P = Nothing : NpZ2 = Nothing : ScE1 = Nothing : NPz = Nothing : ScE_1 = Nothing

        '' 荷载
        FXL_J = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降上部结构传至基础顶面的竖向力", "")))
        ' Both unit weights are in kN/m³ and multiply the full depth FF + L0, so the equivalent
        ' footing sits at the pile tip.
        g = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底以上填土的平均重度", "")))
        H0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降基础与填土的平均重度", "")))
        FF = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降基础埋深", "")))
        W = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降相邻基础的距离", "")))
        Dim tmpValue As Double = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底以下的下水标高", "")))
        NY0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降基底处地基承载力特征值", "")))
        H_Z = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降计算土层厚度", "")))
        ''土层厚度
        topTc = Data.getdata(Data.FindValue("土层参数表土层的厚度", ""))
        ''土层重度
        zCdTc = Data.getdata(Data.FindValue("土层参数表土层的重度", ""))
        ''土层压缩模量
        YSMTc = Data.getdata(Data.FindValue("土层参数表土层的压缩模量", ""))
        ' Pile length is used twice: to deepen the weight and self-weight terms, and to find which
        ' soil layer contains the pile tip.
        L0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩基础沉降桩长", "")))
        Q1 = Data.getdata(Data.FindValue("桩基础沉降是否考虑相邻基础影响", ""))
        Tcdcxs = Data.getdata(Data.FindValue("土层参数表土层的静力触探侧阻", ""))
        ' Isexist only switches the cited standard in the report heading; the calculation below is
        ' the same either way.
        Isexist = CBool(Data.getdata(Data.FindValue("桩基础沉降依据建筑桩基技术规范计算", "")))
        Q2 = CDbl(Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的长", "")))
        L01 = CDbl(Data.getdata(Data.FindValue("桩基础沉降桩群边缘矩形面积的宽", "")))

        bExist = CBool(Data.getdata(Data.FindValue("桩基础沉降桩基础采用放大脚", "")))
        Dim roubi3 As Double = CDbl(Data.getdata(Data.FindValue("桩基础沉降放大脚放大角度", "")))

        ' With an enlarged foot, each side of the pile-group rectangle spreads by L0·tan(angle),
        ' with degrees converted using 3.14/180. Example: Q2 = 4, L0 = 10, 5° gives 4 +
        ' 2·10·tan(0.0872) ≈ 5.749 m.
        If bExist = True Then
            H10 = Q2 + 2 * L0 * Math.Tan(roubi3 * 3.14 / 180)
            H_d = L01 + 2 * L0 * Math.Tan(roubi3 * 3.14 / 180)
        Else
            H10 = Q2
            H_d = L01
        End If

        ' G = average unit weight × base area × depth to pile tip. Example: H0 = 20, 5 × 4 m base,
        ' FF + L0 = 12 gives G = 4800 kN.
        FF0 = H0 * H_d * (FF + L0) * H10          ' 基础与土的重量G
        ' Continuing the example with F = 5000 kN, P = (5000 + 4800) / 20 = 490 kPa.
        B0 = (FF0 + FXL_J) / (H_d * H10)             ' 基础底面压力P
        ' With g = 18, the self-weight pressure is 18 × 12 = 216 kPa.
        Pgs0 = g * (FF + L0)                   ' 基础底处土的自重应力
        ' This gives P0 = 490 − 216 = 274 kPa. P0 scales every slice settlement below.
        DcP = B0 - Pgs0            ' 基础底面的附加压力P0

        ' Δz, the thickness of the bottom band used in the stop check, is chosen from the width: b
        ' ≤ 2 gives 0.3, ≤ 4 gives 0.6, ≤ 8 gives 0.8, otherwise 1.0. For example, b = 3 gives
        ' 0.6.
        If (H_d <= 2) Then
            BoLiKao = 0.3
        ElseIf (H_d <= 4) Then
            BoLiKao = 0.6
        ElseIf (H_d <= 8) Then
            BoLiKao = 0.8
        Else
            BoLiKao = 1
        End If

        ' The count comes from the thickness string. The weight, modulus and side-resistance
        ' strings are read with the same indices, so they need at least as many entries in the
        ' same order.
        nNUMtop = mdlPublic.getNumStr(topTc, ",")  ''总层数
        ReDim TPz(nNUMtop)
        ReDim NS(nNUMtop)
        ReDim ES(nNUMtop)
        ReDim NPz(nNUMtop)
        topSum = 0.0
        ' Finds the first layer whose cumulative bottom passes the pile tip. If none does, Temp_Z
        ' ends at count + 1, nothing is copied, TPz stays all zero and no slices result.
        For Temp_Z = 1.0 To nNUMtop
            topSum = topSum + CDbl(mdlPublic.GetSubStr(topTc, Temp_Z, ","))
            If topSum > L0 Then    ''求第几项
                Exit For
            End If
        Next
        ' Copies the tip layer and everything below it, reindexed from 1; the entries after the
        ' copied ones stay 0.
        For jj = Temp_Z To nNUMtop
            TPz(jj - Temp_Z + 1) = CDbl(mdlPublic.GetSubStr(topTc, jj, ","))
            NS(jj - Temp_Z + 1) = CDbl(mdlPublic.GetSubStr(zCdTc, jj, ","))
            ES(jj - Temp_Z + 1) = CDbl(mdlPublic.GetSubStr(YSMTc, jj, ","))
            NPz(jj - Temp_Z + 1) = CDbl(mdlPublic.GetSubStr(Tcdcxs, jj, ","))
        Next
        ' Only the part of the tip layer below the tip counts. Example: thicknesses 5, 8, 6 and L0
        ' = 10 give Temp_Z = 2, topSum = 13, so TPz becomes 3, 6.
        If topSum > L0 Then TPz(1) = topSum - L0  ''修改第一层土厚度

        ' t is the next free slice index and ends one past the last slice; m is the running depth
        ' below the tip.
        t = 1
        m = 0
        For jj = 1 To UBound(TPz)
            ' A layer no thicker than H_Z (with 0.001 tolerance) becomes one slice. Zero entries
            ' fall to the Else branch, where DEP and flagENDi are 0, so they add nothing.
            If TPz(jj) < H_Z + 0.001 And TPz(jj) <> 0 Then
                ReDim Preserve ES0(t)
                ReDim Preserve Temp(t)
                ReDim Preserve ScE1(t)
                ReDim Preserve ScE_1(t)
                m = m + TPz(jj)
                ES0(t) = m
                Temp(t) = ES(jj)
                ScE_1(t) = NS(jj)
                ScE1(t) = NPz(jj)
                t = t + 1
            Else
                ' A thicker layer is cut into whole H_Z slices plus a remainder. Example: 2.5 m
                ' with H_Z = 1 gives slices ending at depths +1, +2 and +2.5.
                DEP = Int(TPz(jj) / H_Z)   ''处在整数深度上累加
                flagENDi = TPz(jj) - DEP * H_Z
                For Temp_Z = 1 To DEP
                    ReDim Preserve ES0(t)
                    ReDim Preserve Temp(t)
                    ReDim Preserve ScE1(t)
                    ReDim Preserve ScE_1(t)
                    m = m + H_Z
                    ES0(t) = m
                    Temp(t) = ES(jj)
                    ScE_1(t) = NS(jj)
                    ScE1(t) = NPz(jj)
                    t = t + 1
                Next
                ' A remainder of 0.001 m or less is dropped, so the sliced depth can fall short of
                ' the layer by at most that much.
                If flagENDi > 0.001 Then
                    ReDim Preserve ES0(t)
                    ReDim Preserve Temp(t)
                    ReDim Preserve ScE1(t)
                    ReDim Preserve ScE_1(t)
                    m = m + flagENDi
                    ES0(t) = m
                    Temp(t) = ES(jj)
                    ScE_1(t) = NS(jj)
                    ScE1(t) = NPz(jj)
                    t = t + 1
                End If
            End If
        Next
        ' The length/width ratio, together with the depth ratio, is what yTable.GetYliXShu is
        ' looked up with.
        roubi = H10 / H_d
        zb = 0
        ReDim ScE(0)
        ReDim Table_Temp(0)
        ReDim NPpi(0)
        NPpi(0) = 0
        ' Coefficient at zero depth; it fills index 0 of ScE and Table_Temp, which the depth loop
        ' reads when building differences.
        ScE(0) = yTable.GetYliXShu(roubi, zb)
        Table_Temp(0) = yTable.GetYliXShu(roubi, zb)

        ' For adjacent influence, two rectangles are built from the distance W. The effect of the
        ' adjacent footing is taken as 4 × (coefficient A − coefficient B) and added to the centre
        ' term.
        If CBool(Q1) Then
            ReDim temp2P(0)
            ReDim ScE_2(0)
            ReDim ScE2(0)
            ReDim temp3P(0)
            ReDim NpZ2(0)
            maxA = mdlPublic.Max(W + H_d / 2, H10 / 2)
            minA = mdlPublic.Min(W + H_d / 2, H10 / 2)
            ratioA = maxA / minA
            ' Rectangle B uses W − b/2, so minB and ratioB are positive only when W exceeds half
            ' the width.
            maxB = mdlPublic.Max(W - H_d / 2, H10 / 2)
            minB = mdlPublic.Min(W - H_d / 2, H10 / 2)
            ratioB = maxB / minB
            zb = 0
            temp2P(0) = yTable.GetYliXShu(ratioA, zb)
            ScE_2(0) = yTable.GetYliXShu(ratioB, zb)
            ScE2(0) = yTable.GetYliXShu(ratioA, zb)
            temp3P(0) = yTable.GetYliXShu(ratioB, zb)
            ' The adjacent-case total at zero depth, used as the i−1 term of the first Δz band.
            NpZ2(0) = 4 * Table_Temp(0) + 4 * (ScE2(0) - temp3P(0))
        End If
        ' One pass per slice from the top down. The arrays are grown to t on every pass, with
        ' contents kept.
        For jj = 1 To t - 1
            ReDim Preserve ScE(t)
            ReDim Preserve TTP(t)
            ReDim Preserve NPpi(t)
            ReDim Preserve Table_Temp(t)
            ReDim Preserve NpZ1(t)
            ' Depth is divided by half the width, and the coefficient is multiplied by 4, matching
            ' the rectangle split into four quarters that meet at its centre.
            zb = ES0(jj) / (H_d / 2)
            ScE(jj) = yTable.GetYliXShu(roubi, zb)
            If CBool(Q1) Then
                ReDim Preserve temp2P(t)
                ReDim Preserve ScE_2(t)
                ReDim Preserve NpZi(t)
                zb = ES0(jj) / minA
                temp2P(jj) = yTable.GetYliXShu(ratioA, zb)
                zb = ES0(jj) / minB
                ScE_2(jj) = yTable.GetYliXShu(ratioB, zb)
                NpZi(jj) = 4 * ScE(jj) + 4 * (temp2P(jj) - ScE_2(jj))
            Else
                ReDim Preserve NpZi(t)
                NpZi(jj) = 4 * ScE(jj)
            End If
            ' Slice settlement Δs_i = P0·(z_i·a_i − z_{i−1}·a_{i−1}) / E_i. Since kPa·m / MPa =
            ' mm, the result is in mm. Example: P0 = 274, a1 = 0.98, z1 = 1, E = 10 gives 26.85
            ' mm.
            TTP(jj) = DcP * (ES0(jj) * NpZi(jj) - ES0(jj - 1) * NpZi(jj - 1)) / Temp(jj)
            ' Running total S′ down to this slice.
            NPpi(jj) = NPpi(jj - 1) + TTP(jj)
            ' The stop check needs a full Δz band above the current depth, so slices shallower
            ' than Δz can never end the loop.
            If ES0(jj) - BoLiKao > 0 Then
                ' Coefficient at z − Δz, used for the settlement of the bottom band alone.
                zb = (ES0(jj) - BoLiKao) / (H_d / 2)
                Table_Temp(jj) = yTable.GetYliXShu(roubi, zb)
                If CBool(Q1) Then
                    ReDim Preserve ScE2(t)
                    ReDim Preserve temp3P(t)
                    ReDim Preserve NpZ2(t)
                    zb = (ES0(jj) - BoLiKao) / minA
                    ScE2(jj) = yTable.GetYliXShu(ratioA, zb)
                    zb = (ES0(jj) - BoLiKao) / minB
                    temp3P(jj) = yTable.GetYliXShu(ratioB, zb)
                    NpZ2(jj) = 4 * Table_Temp(jj) + 4 * (ScE2(jj) - temp3P(jj))
                Else
                    ReDim Preserve NpZ2(t)
                    NpZ2(jj) = 4 * Table_Temp(jj)
                End If
                ' Settlement of the Δz band ending at this depth, found by the same difference
                ' formula with z − Δz as the upper bound.
                NpZ1(jj) = DcP * (ES0(jj) * NpZi(jj) - (ES0(jj) - BoLiKao) * NpZ2(jj)) / Temp(jj)
                ' Stops at the first depth where the band settlement is at most 2.5% of the total
                ' so far. IntZN keeps the slice index and stays 0 if no depth qualifies.
                If NpZ1(jj) / NPpi(jj) <= 0.025 Then
                    IntZN = jj
                    Exit For
                End If
            End If
        Next
        ' The final settlement is computed only when a stop depth was found; otherwise FaiS, z1
        ' and z2 stay 0 and the report omits section 3.
        If IntZN <> 0 Then
            For jj = 1 To IntZN
                ' The sum of A_i telescopes to z_n·a_n because z0 = 0.
                PES = PES + (NpZi(jj) * ES0(jj) - NpZi(jj - 1) * ES0(jj - 1))
                eszs = eszs + (NpZi(jj) * ES0(jj) - NpZi(jj - 1) * ES0(jj - 1)) / Temp(jj)
            Next
            ' Equivalent modulus = ΣA_i / Σ(A_i/E_i). Example: A = 0.98 at 10 MPa and 0.6 at 20
            ' MPa give 1.58 / 0.128 ≈ 12.34 MPa.
            z1 = PES / eszs
            ' The empirical coefficient comes from yTable.GetFaiys, looked up with the equivalent
            ' modulus and the ratio P0 / fak. It divides by NY0, so fak must be nonzero.
            z2 = yTable.GetFaiys(z1, DcP / NY0)
            FaiS = NPpi(IntZN) * z2
        End If
        ' Everything below only writes the report from values already computed.
        WriteTitle("桩基础最终沉降量计算书")
        InsertLineStringEx("")
        WriteSpaceEx(4)
        If Isexist = False Then
            InsertLineStringEx("依据《建筑地基基础设计规范》(GB5007-2011)5.3地基变形计算。")
        Else
            InsertLineStringEx("依据《建筑桩基技术规范》(JGJ94-2008)5.3桩基沉降计算。")
        End If
        ' Headings set font size and colour directly on the control before InsertLineString; the
        ' Ex helpers are used for body text.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("一. 参数信息")
        InsertLineStringEx("")
        WriteSpaceEx(4)
        InsertLineStringEx("上部结构传至基础顶面的竖向力 F=" & FXL_J & "kN；")
        WriteSpaceEx(4)
        InsertStringEx("基底以上填土的平均重度 ")
        Call PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        InsertStringEx("=" & g & "kN/m")
        Call WriteUpNote("3")
        InsertLineStringEx("；")
        WriteSpaceEx(4)
        InsertStringEx("基础与填土的平均重度 ")
        Call PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        Call WriteDownNote("0")
        InsertStringEx("=" & H0 & "kN/m")
        Call WriteUpNote("3")
        InsertLineStringEx("；")
        WriteSpaceEx(4)
        ' The printed angle is the radian value after the 3.14/180 conversion, matching what
        ' Math.Tan received.
        If bExist = True Then
            InsertLineStringEx("考虑放大脚之后，基底截面长度 l=" & Q2 & "+2×" & L0 & "tag" & Format(roubi3 * 3.14 / 180, "0.00") & "=" & Format(H10, "0.000") & "m；")
            WriteSpaceEx(4)
            InsertLineStringEx("考虑放大脚之后，基底截面宽度 B=" & L01 & "+2×" & L0 & "tag" & Format(roubi3 * 3.14 / 180, "0.00") & "=" & Format(H_d, "0.000") & "m；")
        Else
            InsertLineStringEx("基底截面长度 l=" & H10 & "m；")
            WriteSpaceEx(4)
            InsertLineStringEx("基底截面宽度 b=" & H_d & "m；　")
        End If
        WriteSpaceEx(4)
        InsertStringEx("基础埋深 H")
        Call WriteDownNote("d")
        InsertLineStringEx("=" & FF & "m；")
        If CBool(Q1) Then
            WriteSpaceEx(4)
            InsertLineStringEx("考虑相邻基础影响,相邻基础的距离 D=" & W & "m；")
        End If

        WriteSpaceEx(4)
        InsertLineStringEx("桩长 L=" & L0 & "m；")
        WriteSpaceEx(4)
        InsertStringEx("基底处地基承载力特征值 f")
        Call WriteDownNote("ak")
        InsertLineStringEx("=" & NY0 & "kPa；")
        WriteSpaceEx(4)
        InsertStringEx("计算土层厚度 h")
        Call WriteDownNote("0")
        InsertLineStringEx("=" & H_Z & "m。")
        WriteSpaceEx(4)
        InsertLineStringEx("土层参数：")

        WriteSpaceEx(4)
        InsertLineStringEx("──────────────────────────────────────────")
        WriteSpaceEx(4)
        InsertStringEx("序号")
        WriteSpaceEx(4)
        InsertStringEx("层土厚度h")
        Call WriteDownNote("i")
        InsertStringEx("(m)")
        WriteSpaceEx(4)
        InsertStringEx("重度")
        Call PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        Call WriteDownNote("i")
        InsertStringEx("(kN/m")
        Call WriteUpNote("3")
        InsertStringEx(")")
        WriteSpaceEx(4)
        InsertStringEx("桩侧阻q")
        Call WriteDownNote("saik")
        InsertStringEx("(kPa)")
        WriteSpaceEx(4)
        InsertStringEx("压缩模量E")
        Call WriteDownNote("i")
        InsertLineStringEx("(MPa)")
        WriteSpaceEx(4)
        InsertLineStringEx("──────────────────────────────────────────")
        ' This table lists every input layer, including those above the pile tip, as raw strings
        ' padded to fixed column widths.
        For ice = 1 To mdlPublic.getNumStr(topTc, ",")
            Call InsertStringEx(mdlPublic.formatStr(ice, 6, " ", False), False)
            Call InsertStringEx(mdlPublic.formatStr(GetSubStr(topTc, ice, ","), 12, " ", False), False)
            Call InsertStringEx(mdlPublic.formatStr(GetSubStr(zCdTc, ice, ","), 16, " ", False), False)
            Call InsertStringEx(mdlPublic.formatStr(GetSubStr(Tcdcxs, ice, ","), 18, " ", False), False)
            Call InsertLineStringEx(mdlPublic.formatStr(GetSubStr(YSMTc, ice, ","), 18, " ", False), False)
            WriteSpaceEx(4)
            InsertLineStringEx("──────────────────────────────────────────")
        Next
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("二. 沉降计算")
        WriteSpaceEx(4)
        InsertStringEx("1. 基底平均附加压力P")
        WriteDownNote("0")
        InsertLineStringEx("计算:")
        WriteSpaceEx(8)
        InsertLineStringEx("基础与填土的总重量 G=" & H0 & "×" & Format(H10, "0.000") & "×" & Format(H_d, "0.000") & "×(" & FF & "+" & L0 & ")=" & Format(FF0, "0.00") & "kN；")
        WriteSpaceEx(8)
        InsertStringEx("基底的平均压力 P=(" & FXL_J & "+" & Format(FF0, "0.000") & ")/(" & Format(H10, "0.000") & "×" & Format(H_d, "0.000") & ")=" & Format(B0, "0.00") & "kN/m")
        WriteUpNote("2")
        InsertLineStringEx("；")
        WriteSpaceEx(8)
        InsertStringEx("基底处的土中自重压力 P")
        WriteDownNote("1")
        InsertStringEx("=" & g & "×(" & FF & "+" & L0 & ")=" & Format(Pgs0, "0.00") & "kN/m")
        WriteUpNote("2")
        InsertLineStringEx("；")
        WriteSpaceEx(8)
        InsertStringEx("基底平均附加压力 P")
        WriteDownNote("0")
        InsertStringEx("=" & Format(B0, "0.00") & "-" & Format(Pgs0, "0.00") & "=" & Format(DcP, "0.00") & "kN/m")
        WriteUpNote("2")
        InsertLineStringEx("。")
        WriteSpaceEx(4)
        InsertLineStringEx("2.分层地基变形量计算:")
        ' The separator length changes with the two extra adjacent-influence columns.
        If CBool(Q1) Then
            InsertLineStringEx("─────────────────────────────────────")
        Else
            InsertLineStringEx("────────────────────────────────────")
        End If
        InsertStringEx("z(m)")
        WriteSpaceEx(2)
        InsertStringEx("基础计算中点a")
        Call WriteDownNote("i")
        InsertStringEx("")
        If CBool(Q1) Then
            WriteSpaceEx(2)
            InsertStringEx("相邻基础影响a")
            Call WriteDownNote("i")
            InsertStringEx("")
            WriteSpaceEx(4)
            InsertStringEx("考虑影响总a")
            Call WriteDownNote("i")
            InsertStringEx("")
        End If
        WriteSpaceEx(4)
        InsertStringEx("Z")
        Call WriteDownNote("1")
        InsertStringEx("(m)")
        WriteSpaceEx(4)
        InsertStringEx("Z")
        Call WriteDownNote("2")
        InsertStringEx("(m)")
        WriteSpaceEx(4)
        InsertStringEx("E")
        Call WriteDownNote("si")
        InsertStringEx("(mPa)")
        WriteSpaceEx(4)
        InsertStringEx("S")
        WriteDownNote("i")
        InsertStringEx("(mm)")
        WriteSpaceEx(4)
        InsertStringEx("∑S")
        WriteDownNote("i")
        InsertLineStringEx("(mm)")
        If CBool(Q1) Then
            InsertLineStringEx("─────────────────────────────────────")
        Else
            InsertLineStringEx("────────────────────────────────────")
        End If
        ' One row per slice. The columns are depth, coefficients, z·a, A_i, E, slice settlement
        ' and running total.
        For ice = 1 To t - 1
            InsertStringEx(mdlPublic.formatStr(Format(ES0(ice), "0.00"), 5, " ", False))
            InsertStringEx(mdlPublic.formatStr("4×" & Format(ScE(ice), "0.0000"), 12, " ", False))
            If CBool(Q1) Then
                ' Shows the two rectangle coefficients whose difference, times 4, is the adjacent
                ' term.
                InsertStringEx(mdlPublic.formatStr("4×(" & Format(temp2P(ice), "0.0000") & "-" & Format(ScE_2(ice), "0.0000") & ")", 20, " ", False))
                InsertStringEx(mdlPublic.formatStr(Format(NpZi(ice), "0.0000"), 10, " ", False))
            End If
            InsertStringEx(mdlPublic.formatStr(Format(NpZi(ice) * ES0(ice), "0.0000"), 10, " ", False))
            InsertStringEx(mdlPublic.formatStr(Format(NpZi(ice) * ES0(ice) - NpZi(ice - 1) * ES0(ice - 1), "0.0000"), 10, " ", False))
            InsertStringEx(mdlPublic.formatStr(Format(Temp(ice), "0.00"), 10, " ", False))
            InsertStringEx(mdlPublic.formatStr(Format(TTP(ice), "0.00"), 10, " ", False))
            InsertLineStringEx(mdlPublic.formatStr(Format(NPpi(ice), "0.00"), 10, " ", False))
            ' At the stop slice the Δz check is printed with the same numbers that produced NpZ1,
            ' and the table ends there.
            If IntZN = ice Then
                WriteSpaceEx(8)
                InsertLineStringEx("查表取 △z=" & Format(BoLiKao, "0.00") & "m；则当前深度向上取厚度为△z的土层深度: Hd=" & Format(ES0(IntZN), "0.00") & "-" & Format(BoLiKao, "0.00") & "=" & Format(ES0(IntZN) - BoLiKao, "0.00") & "m；")
                WriteSpaceEx(8)
                InsertLineStringEx("该深度下土的变形值：")
                WriteSpaceEx(12)
                InsertStringEx("△s")
                Call WriteUpNote("'")
                Call WriteDownNote("n")
                InsertLineStringEx("=" & Format(DcP, "0.00") & "×[" & Format(ES0(ice), "0.00") & "×" & Format(NpZi(ice), "0.0000") & "-(" & Format(ES0(ice), "0.00") & "-" & Format(BoLiKao, "0.00") & ")×" & Format(NpZ2(ice), "0.0000") & "]/" & Temp(ice) & "=" & Format(NpZ1(ice), "0.000") & "mm")
                WriteSpaceEx(12)
                InsertStringEx("△s")
                Call WriteUpNote("'")
                Call WriteDownNote("n")
                InsertStringEx("/∑S")
                Call WriteDownNote("" & ice)
                Call InsertStringEx("=" & Format(NpZ1(ice), "0.000") & "/" & Format(NPpi(ice), "0.00"))
                InsertStringEx("=" & Format(NpZ1(ice) / NPpi(ice), "0.0000"))
                InsertLineStringEx("≤0.025,所以本层土已满足要求!")
                WriteSpaceEx(8)
                InsertStringEx("按分层总和法计算出的地基变形量为: S")
                Call WriteUpNote("'")
                InsertLineStringEx("=" & Format(NPpi(ice), "0.00") & "mm。")
                If CBool(Q1) Then
                    InsertLineStringEx("─────────────────────────────────────'")
                Else
                    InsertLineStringEx("────────────────────────────────────")
                End If
                ' Leaving here keeps ice equal to IntZN, which the final settlement line reads.
                Exit For
            End If
            ' The warning appears only on the last slice and only when no depth passed the check.
            If ice = t - 1 And IntZN = 0 Then
                WriteSpaceEx(8)
                frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                frmTestMyControl.MyRechTxt1.InsertLineString("最后一层土层仍不满足要求，土层厚度不够!")
            End If
            If CBool(Q1) Then
                InsertLineStringEx("─────────────────────────────────────'")
            Else
                InsertLineStringEx("────────────────────────────────────")
            End If
        Next
        WriteSpaceEx(8)
        InsertStringEx("注：表中　Z")

        WriteDownNote("1")
        InsertStringEx("=z")
        WriteDownNote("i")
        InsertStringEx("×a")
        WriteDownNote("i")
        InsertStringEx(",Z")
        WriteDownNote("2")
        InsertStringEx("=z")
        WriteDownNote("i")
        InsertStringEx("×a")
        WriteDownNote("i")
        InsertStringEx("-z")
        WriteDownNote("i-1")
        InsertStringEx("×a")
        WriteDownNote("i-1")
        InsertLineStringEx("。")
        ' This section is printed only when a stop depth exists, matching the calculation guard
        ' above.
        If IntZN <> 0 Then
            ''最终沉降量
            WriteSpaceEx(4)
            InsertLineStringEx("3.地基最终变形量计算:")
            WriteSpaceEx(8)
            InsertLineStringEx("最终沉降计算公式如下:")
            WriteSpaceEx(25)
            ' Formula images are loaded by file name from strBmpPath.
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.1.bmp", 100, 100, True)
            WriteSpaceEx(8)
            InsertStringEx("其中 S")
            Call WriteUpNote("'")
            InsertLineStringEx("──按分层总和法计算出的地基变形量；")
            WriteSpaceEx(12)
            Call PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1)
            InsertLineStringEx("──变形计算深度范围内压缩模量的当量值：")
            WriteSpaceEx(25)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "21.0.0.bmp", 100, 100, True)
            WriteSpaceEx(8)
            InsertStringEx("式中 ")
            Call PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 2)
            InsertLineStringEx("──第i层地附加应力系数沿土层厚度的积分值；")
            WriteSpaceEx(16)
            Call PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1)
            InsertLineStringEx("=" & Format(PES, "0.000") & "/" & Format(eszs, "0.000") & "=" & Format(z1, "0.00") & "Mpa；")
            WriteSpaceEx(12)
            Call PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 17)
            Call WriteDownNote("s")
            InsertStringEx("──沉降计算经验系数,根据")
            Call PowerBmp.InsertTeSu(My.Application.Info.DirectoryPath & "/", 1)
            InsertStringEx("查规范表5.3.5,得 ")
            Call PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 17)
            Call WriteDownNote("s")
            InsertLineStringEx("=" & Format(z2, "0.00") & "；")
            WriteSpaceEx(12)
            ' NPpi(ice) is S′ at the stop depth, because the table loop exited with ice = IntZN.
            InsertLineStringEx("经计算最终沉降量: S=" & Format(z2, "0.00") & "×" & Format(NPpi(ice), "0.00") & "=" & Format(FaiS, "0.00") & "mm。")
        End If
    End Sub
End Class
