' Builds the light well-point dewatering scheme as a Word document. It reads every input through
' FindValue and getdata, then derives the drawdown, the aquifer thickness and the pit's equivalent
' radius. Through WordApp it writes the template sections, a parameter summary and a numbered
' calculation sheet. The sheet runs in a fixed chain: pipe length check, inflow Q by well type M1
' and position P, single-well yield q, pipe count, spacing, an optional centre drawdown check and
' pump power. Values set early (R, ha0, hm0, H0) feed later steps, so the inflow branch must run
' first.
Imports DevExpress
Imports DevExpress.XtraBars.Utils
Partial Public Class clsCalcuOutPut
    ''' <summary>
    ''' Reads all inputs afresh on each call and ends by saving the document. Unreasonable inputs do
    ''' not stop it: a failing pipe length, a negative Q or a failing centre drawdown is only
    ''' reported in the text.
    ''' </summary>
    Private Sub WriteDownWaterNew()
        '一：基本参数输入
        Dim X As Short
        ' The integer codes pick branches: M1 well type 0 to 4, MP pit shape 0 to 2, P position 0
        ' to 3, and nLevel, where 0 means one level and any other value two.
        Dim M1%, MP%, P%, nLevel%
        Dim HD#, HA#, H1#, Hdist#, h2#, h3#, L#, hm#, Dp#, ll#, Hwl#, Hk#, Hv#, r01#, r02#, H0#, H11#, H111#, H1111#, Hw#, Hn#, Hmin#
        Dim A#, h20#, n#, n1#, d#, hOut#, H1g#, hm0#, hf#, L0#, ha0#
        Dim Hm1#, Hm2#, H10#, D0#, a1#
        Dim [As] As Double
        Dim sParam$
        ' HD, HA, H1, Hk and Hwl are elevations and may be negative. Depths and thicknesses are
        ' formed from them by subtraction below.
        HD = c2dbl(getdata(FindValue("井点降水地面标高", "")))
        HA = c2dbl(getdata(FindValue("井点降水底部不透水层标高", "")))
        H1 = c2dbl(getdata(FindValue("井点降水承压不透水层底面标高", "")))
        L = c2dbl(getdata(FindValue("井点降水渗透系数", "")))
        Hdist = c2dbl(getdata(FindValue("井点降水降低后地下水位至基坑底距离", "")))
        Hw = c2dbl(getdata(FindValue("井点降水地下水降落坡度", "")))
        A = c2dbl(getdata(FindValue("井点降水基坑面积", "")))
        h2 = c2dbl(getdata(FindValue("井点降水基坑到水体的距离", "")))
        n = c2dbl(getdata(FindValue("井点降水基坑周长", "")))
        Hk = c2dbl(getdata(FindValue("井点降水基坑底标高", "")))
        h20 = c2dbl(getdata(FindValue("井点降水基坑到第二水体间距", "")))
        H1g = c2dbl(getdata(FindValue("井点降水一级井点地面标高", "")))
        ll = c2dbl(getdata(FindValue("井点降水井点管长度", "")))
        Dp = c2dbl(getdata(FindValue("井点降水井点管直径", "")))
        Hwl = c2dbl(getdata(FindValue("井点降水地下水标高", "")))
        hm = c2dbl(getdata(FindValue("井点降水过滤器长度", "")))
        hOut = c2dbl(getdata(FindValue("井点降水井管露出地面部分长度", "")))
        d = c2dbl(getdata(FindValue("井点降水降水井至群井中心的水平距离", "")))
        Hv = c2dbl(getdata(FindValue("井点降水允许吸上真空高度", "")))
        r01 = c2dbl(getdata(FindValue("井点降水水泵效率", "")))
        r02 = c2dbl(getdata(FindValue("井点降水动力机械效率", "")))
        ' Val of non-numeric or empty text is 0, so an unset choice falls into the first branch of
        ' each Select.
        M1 = Int(Val(getdata(FindValue("井点降水水井类型", ""))))
        MP = Int(Val(getdata(FindValue("井点降水基坑形状", ""))))
        P = Int(Val(getdata(FindValue("井点降水基坑位置", ""))))
        nLevel = Int(Val(getdata(FindValue("井点降水井点降水级数", ""))))
        ' Hmin is the ground-to-pit-bottom depth, printed as H1. h3 is the required pipe depth H1
        ' + h1 + I·L, with d as the horizontal run. Example: ground 0, pit bottom -5, Hdist 0.5,
        ' slope 0.1 and d 10 give 5 + 0.5 + 1.0 = 6.50 m.
        Hmin = HD - Hk
        h3 = Hmin + Hdist + Hw * d
        ' [As] is the drawdown S from groundwater level down to Hdist below the pit bottom. Hn is
        ' the aquifer thickness H above HA. Example: Hwl -1, Hk -5 and Hdist 0.5 give S = 4.5; HA
        ' -15 gives H = 14.
        [As] = Hwl - Hk + Hdist
        Hn = Hwl - HA

        ' For a rectangle, A and n are length and width, so 40 by 20 gives 0.29×60 = 17.4 m. For
        ' an irregular pit A is the area; for a circle A is the diameter. Any other MP leaves R at
        ' 0, which makes the later divisions by R non-finite.
        Dim R#
        If MP = 0 Then
            R = 0.29 * (A + n)
        ElseIf MP = 1 Then
            R = (A / 3.14) ^ 0.5
        ElseIf MP = 2 Then
            R = A / 2
        End If
        ' Content is appended in order: template 1, project info, template 2 with the layout
        ' summary, then template 3 with the calculation sheet.
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)
            '工程概况
            WriteProInfo()
            '井点布置
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("地面标高：" & Format(HD, "0.00") & "m；")
            .InsertLineString("基坑底标高:" & Format(Hk, "0.00") & "m；")
            .InsertLineString("地下水标高:" & Format(Hwl, "0.00") & "m；")
            ' H1 is printed only for the confined types 2 to 4, as the upper of the two
            ' impermeable levels.
            Select Case M1
                Case 0
                    .InsertLineString("均质含水层潜水完整井，不透水层面标高:" & Format(HA, "0.00") & "m")
                Case 1
                    .InsertLineString("均质含水层潜水非完整井，不透水层面标高" & Format(HA, "0.00") & "m")
                Case 2
                    .InsertLineString("均质含水层承压完整井，两层不透水层面标高分别为:" & Format(H1, "0.00") & "m、" & Format(HA, "0.00") & "m")
                Case 3
                    .InsertLineString("均质含水层承压非完整井，两层不透水层面标高分别为:" & Format(H1, "0.00") & "m、" & Format(HA, "0.00") & "m")
                Case 4
                    .InsertLineString("均质含水层承压～潜水非完整井，两层不透水层面标高分别为:" & Format(H1, "0.00") & "m、" & Format(HA, "0.00") & "m")
            End Select
            ' Any nonzero nLevel is reported as two-level dewatering.
            If nLevel = 0 Then
                .InsertLineString("采用－级降水井降水;")
            Else
                .InsertLineString("采用二级降水井降水;")
            End If
            .InsertLineString("井点管长度" & Format(ll, "0.00") & "m；")
            .InsertLineString("降水井地面以上高度" & Format(hOut, "0.00") & "m；")
            .InsertLineString("总长度" & Format(hOut + ll, "0.00") & "m;")
            .InsertLineString("降水井直径" & Format(Dp, "0") & "mm；")
            .InsertLineString("过滤器长度" & Format(hm, "0.00") & "m;")
            ' The shape text treats every MP above 1 as circular, while R above is set only for MP
            ' 2.
            If MP = 0 Then
                .InsertString("基坑形状为矩形基坑，")
            ElseIf MP = 1 Then
                .InsertString("基坑形状为不规则块状基坑，")
            Else
                .InsertString("基坑形状为圆形基坑，")
            End If
            ' A P value outside 0 to 3 writes no position text.
            If P = 0 Then
                .InsertString("位置在基坑远离边界，")
            ElseIf P = 1 Then
                .InsertString("岸边降水，")
            ElseIf P = 2 Then
                .InsertString("基坑位于两地表水体间，")
            ElseIf P = 3 Then
                .InsertString("基坑靠近隔水边界，")
            End If
            ' Ends the paragraph built from the InsertString fragments above.
            .InsertLineString("")
            If MP = 0 Then
                .InsertLineString("基坑长度:" & Format(A, "0.00") & "m，基坑宽度:" & Format(n, "0.00") & "m；")
                ' Perimeter and area come from length A and width n, so 40 and 20 give 120.00 m
                ' and 800.00. The unit's 2 is written in superscript and the font is reset after
                ' it.
                .InsertString("基坑周长:" & Format(2 * n + 2 * A, "0.00") & "m，基坑面积:" & Format(A * n, "0.00") & "m")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertString(";")
            Else
                If MP = 1 Then
                    .InsertString("基坑周长:" & Format(n, "0.00") & "m，基坑面积:" & Format(A, "0.00") & "m")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString(";")
                Else
                    .InsertLineString("基坑直径:" & Format(A, "0.00") & "m；")
                    ' A is the diameter here, so perimeter is 3.14·A and area 3.14·A²/4.
                    .InsertString("基坑周长:" & Format(3.14 * A, "0.00") & "m，基坑面积:" & Format(3.14 * A * A / 4, "0.00") & "m")
                    .SetUpNoteFont()
                    .InsertString("2")
                    .SetDefault()
                    .InsertString(";")
                End If
            End If
            .InsertLineString("")
            .InsertLineString("渗透系数k：" & Format(L, "0.00") & "m/d，降低后地下水位至基坑底距离:" & Format(Hdist, "0.00") & "m")
            .InsertLineString("地下水降落坡度I:" & Format(Hw, "0.00") & "，降水井至群井中心的水平距离：" & Format(d, "0.00") & "m。")
            ' Dir returns an empty string when the file is absent, which makes this drawing
            ' optional. The file is deleted after insertion, so it appears only in the run that
            ' finds it.
            If Dir(getCFGPath() + "TUDING.WMF") <> "" Then
                WordApp.InsertBmpFile(getCFGPath() + "TUDING.WMF", 0, 0, True, True)
                Kill(getCFGPath() + "TUDING.WMF")
                .InsertLineString("轻型井点降水布置剖面图")
            End If
            '计算书
            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("计算书：")
            .SetTitle4()
            .InsertLineString("轻型井点降水计算书")
            .InsertLineString("")
            .InsertLineString("1.井点管长度计算:")
            ' Each subscript switches to SetDownNoteFont for one character and returns with
            ' SetDefault. Without the reset, the rest of the line would stay subscripted.
            .InsertString("H")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertLineString("=" & Format(Hmin, "0.00") & "m")
            .InsertString("H")
            .SetDownNoteFont()
            .InsertString("0")
            .SetDefault()
            .InsertString("=H")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("＋h")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("＋IL=" & Format(Hmin, "0.00") & "+" & Format(Hdist, "0.00"))
            .InsertString("+" & Format(Hw, "0.00") & "×" & Format(d, "0.00"))
            ' Equality passes. With the 6.50 m example, a 6.00 m pipe fails.
            If h3 <= ll Then
                .InsertLineString("=" & Format(h3, "0.00") & "<=" & Format(ll, "0.00") & "m　　满足要求!")
            Else
                .InsertLineString("=" & Format(h3, "0.00") & ">" & Format(ll, "0.00") & "m　　不满足要求!")
            End If
            .InsertLineString("2.基坑涌水量计算")
            ' GetPicture picks an image by well type and position. Third argument 0 goes with the
            ' diagram caption here, and 1 with the formula heading below.
            .InsertBmpFile(GetPicture(M1, P, 0), 0, 0, True, True)
            .InsertLineString(" 轻型井点降水计算图")
            .InsertLineString("")
            ' Only the display depends on the sign of Hk, folding a negative level into a plus.
            ' With Hk -5 the line reads S=-1.00+5.00+0.50.
            If Hk > 0 Then
                .InsertString("降低水位深度：S=" & Format(Hwl, "0.00") & "-" & Format(Hk, "0.00") & "+" & Format(Hdist, "0.00"))
            Else
                .InsertString("降低水位深度：S=" & Format(Hwl, "0.00") & "+" & Format(-1 * Hk, "0.00") & "+" & Format(Hdist, "0.00"))
            End If
            .InsertLineString("=" & Format([As], "0.00") & "m")

            ' Same sign folding for HA, so H = -1.00+15.00 in the example.
            If HA < 0 Then
                .InsertString("含水层厚度：H=" & Format(Hwl, "0.00") & "+" & Format(-1 * HA, "0.00"))
            Else
                .InsertString("含水层厚度：H=" & Format(Hwl, "0.00") & "-" & Format(HA, "0.00"))
            End If

            .InsertLineString("=" & Format(Hn, "0.00") & "m")

            .InsertString("等效半径：r")
            .SetDownNoteFont()
            .InsertString("0")
            .SetDefault()
            If MP = 0 Then
                .InsertLineString("=0.29×(" & Format(A, "0.00") & "+" & Format(n, "0.00") & ")=" & Format(R, "0.00") & "m")
            ElseIf MP = 1 Then
                .InsertString("=(" & Format(A, "0.00") & "/3.14)")
                .SetUpNoteFont()
                .InsertString("0.5")
                .SetDefault()
                .InsertLineString("=" & Format(R, "0.00") & "m")
            Else
                If MP = 2 Then
                    .InsertLineString("=" & Format(A, "0.00") & "/2=" & Format(R, "0.00") & "m")
                End If
            End If

            .InsertLineString("涌水量计算公式如下：")
            .InsertBmpFile(GetPicture(M1, P, 1), 0, 0, True, True)

            ' Q (H0) is chosen by M1, then P. Each log is base 10, formed as
            ' Math.Log(x)/Math.Log(10). Where set, ha0 is the influence radius printed as R:
            ' 2·S·√(kH) for phreatic types, 10·S·√k for confined ones. A combination with no
            ' branch, such as M1 1 with P 3, leaves H0 at 0.
            Select Case M1
                Case 0
                    Select Case P
                        Case 0
                            ' Example: S 4.5, k 5, H 14 and r0 17.4 give R = 9×√70 ≈ 75.30 and
                            ' log10(1 + 75.30/17.4) ≈ 0.7265. Then Q ≈ 1.366×5×23.5×4.5/0.7265 ≈
                            ' 994 m³/d.
                            ha0 = 2 * [As] * Math.Pow(L * Hn, 0.5)
                            H0 = 1.366 * L * (2 * Hn - [As]) * [As] / (Math.Log(1 + ha0 / R) / Math.Log(10))
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(ha0, "0.00") & "m；")
                        Case 1
                            ha0 = 2 * [As] * Math.Pow(L * Hn, 0.5)
                            ' At a shore the log term uses 2·h2/r0 in place of the influence
                            ' radius, though R is still printed.
                            H0 = 1.366 * L * (2 * Hn - [As]) * [As] / (Math.Log(2 * h2 / R) / Math.Log(10))
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(ha0, "0.00") & "m；")
                        Case 2
                            ' n1 builds the log term in steps: the cosine of π(h2 - h20)/(2(h2 +
                            ' h20)), scaled by 2(h2 + h20)/(π·r0), then log10.
                            n1 = Math.Cos(PI * (h2 - h20) / (2 * (h2 + h20)))
                            n1 = 2 * (h2 + h20) / (PI * R) * n1
                            n1 = Math.Log(n1) / Math.Log(10)
                            ' For a pit between two water bodies, h2 and h20 are the distances to
                            ' each. The influence radius is not needed here and not printed; it is
                            ' kept for the centre drawdown check.
                            ha0 = 2 * [As] * Math.Pow(L * Hn, 0.5)
                            H0 = 1.366 * L * (2 * Hn - [As]) * [As] / n1
                        Case 3
                            ha0 = 2 * [As] * Math.Pow(L * Hn, 0.5)

                            ' The term is 2·log10(R + r0) - log10(r0(2h2 + r0)), so ha0 must be
                            ' set before n1.
                            n1 = Math.Log(R * (2 * h2 + R)) / Math.Log(10)
                            n1 = 2 * Math.Log(ha0 + R) / Math.Log(10) - n1

                            H0 = 1.366 * L * (2 * Hn - [As]) * [As] / n1
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(ha0, "0.00") & "m；")
                    End Select
                Case 1
                    Select Case P
                        Case 0
                            ' hf is the height of the pipe foot above HA (ground - HA - pipe
                            ' length). L0 is the mean of H and hf, printed as hm.
                            hf = HD - HA - ll
                            L0 = (Hn + hf) / 2
                            ha0 = 2 * [As] * Math.Pow(L * Hn, 0.5)
                            n1 = Math.Log(1 + 0.2 * L0 / R) / Math.Log(10)
                            n1 = (L0 - hm) / hm * n1
                            n1 = Math.Log(1 + ha0 / R) / Math.Log(10) + n1
                            n1 = (Hn ^ 2 - L0 ^ 2) / n1
                            H0 = 1.366 * L * n1
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：h=" & Format(hf, "0.00") & "m；hm=" & Format(L0, "0.00") & "m；R=" & Format(ha0, "0.00") & "m；")
                        Case 1
                            ' hm0 is H minus pipe length minus half the filter length, printed as
                            ' M.
                            hm0 = Hn - ll - hm / 2
                            n1 = Math.Log(((h2 ^ 2) / (hm0 ^ 2 - 0.14 * hm ^ 2))) / Math.Log(10)
                            n1 = 0.25 * hm * n1 / hm0
                            n1 = Math.Log(0.66 * hm / R) / Math.Log(10) + n1
                            n1 = (hm + [As]) / (Math.Log(2 * h2 / R) / Math.Log(10)) + (hm / n1)
                            H0 = 1.366 * L * [As] * n1
                            .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m")
                        Case 2
                            ' When h2 exceeds the filter length, the term uses log10(n1 +
                            ' √(n1²+1)) with n1 = 0.44·hm/h2. Otherwise it uses the linear
                            ' 0.11·hm/h2.
                            If h2 > hm Then
                                n1 = 0.44 * hm / h2
                                n1 = Math.Log(n1 + Math.Sqrt(n1 ^ 2 + 1)) / Math.Log(10)
                                n1 = Math.Log(0.66 * hm / R) / Math.Log(10) - 0.22 * n1
                                n1 = (hm + [As]) / (Math.Log(2 * h2 / R) / Math.Log(10)) + (hm / n1)
                                H0 = 1.366 * L * [As] * n1
                            Else
                                n1 = Math.Log(0.66 * hm / R) / Math.Log(10) - 0.11 * hm / h2
                                n1 = (hm + [As]) / (Math.Log(2 * h2 / R) / Math.Log(10)) + (hm / n1)
                                H0 = 1.366 * L * [As] * n1
                            End If
                    End Select
                Case 2
                    Select Case P
                        Case 0
                            ' M = H1 - HA is the confined layer thickness. hm0 keeps it for the
                            ' centre drawdown check when M1 is 2.
                            hm0 = H1 - HA
                            ha0 = 10 * [As] * Math.Pow(L, 0.5)
                            H0 = 2.73 * L * hm0 * [As] / (Math.Log(1 + ha0 / R) / Math.Log(10))
                            .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m；R=" & Format(ha0, "0.00") & "m；")
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0, 0, True, True)
                        Case 1
                            hm0 = H1 - HA
                            ha0 = 10 * [As] * Math.Pow(L, 0.5)
                            H0 = 2.73 * L * hm0 * [As] / (Math.Log(2 * h2 / R) / Math.Log(10))
                            .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m；R=" & Format(ha0, "0.00") & "m；")
                            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0, 0, True, True)
                        Case 2
                            hm0 = H1 - HA
                            ha0 = 10 * [As] * Math.Pow(L, 0.5)
                            n1 = Math.Cos(PI * (h2 - h20) / (2 * (h2 + h20)))
                            n1 = Math.Log(2 * (h2 + h20) / (PI * R) * n1) / Math.Log(10)
                            H0 = 2.73 * L * hm0 * [As] / n1
                            .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m；")
                    End Select
                Case 3
                    ' Every P uses this one formula. Partial penetration adds (M - filter)/filter
                    ' × log10(1 + 0.2M/r0) to the log term.
                    hm0 = H1 - HA
                    ha0 = 10 * [As] * Math.Pow(L, 0.5)
                    n1 = (hm0 - hm) * Math.Log(1 + 0.2 * hm0 / R) / Math.Log(10) / hm
                    n1 = Math.Log(1 + ha0 / R) / Math.Log(10) + n1
                    H0 = 2.73 * L * hm0 * [As] / n1
                    .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0, 0, True, True)
                    .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m；R=" & Format(ha0, "0.00") & "m；")
                Case 4
                    ' Mixed flow combines the confined thickness M with the pipe-foot height hf in
                    ' (2H - M)·M - hf².
                    hm0 = H1 - HA
                    ha0 = 10 * [As] * Math.Pow(L, 0.5)
                    hf = HD - HA - ll
                    H0 = 1.366 * L * ((2 * Hn - hm0) * hm0 - hf ^ 2) / (Math.Log(1 + ha0 / R) / Math.Log(10))
                    .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0, 0, True, True)
                    .InsertString("经计算得：M=" & Format(hm0, "0.00") & "m；h=" & Format(hf, "0.00") & "m；R=" & Format(ha0, "0.00") & "m；")
            End Select

            .InsertString("Q=" & Format(H0, "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            .InsertLineString("/d")
            ' A negative Q gets a warning indented by 16 spaces, but the later steps still use it.
            If H0 < 0 Then
                .WriteSpace(16)
                .InsertWarnlineString("涌水量小于零，录入参数不合理!")
            End If
            .SetDefault()

            .InsertLineString("3. 计算单井出水量")
            ' Dp is in mm, so Dp/2000 is the radius in metres; the printed text shows the factor
            ' as 120×3.14. Example: Dp 50, filter 1.0 and k 5 give 376.9908×50×1.71/2000 ≈ 16.12
            ' m³/d.
            Hm1 = 376.9908 * Dp * hm * L ^ (1 / 3) / 2000 '=q
            .InsertString("q=120×3.14×" & Format((Dp / 2000), "0.000"))
            .InsertString("×" & Format(hm, "0.00") & "×" & Format((L ^ (1 / 3)), "0.00") & "=" & Format((Hm1), "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            .InsertLineString("/d")

            .InsertLineString("4. 计算井点管数量")
            ' The count carries a 10% margin and is not rounded: 1.1×994/16.12 ≈ 67.9. A zero q,
            ' from zero diameter, filter or k, gives a non-finite Double instead of an error.
            H10 = 1.1 * H0 / Hm1
            .InsertString("n=1.1×Q/q=1.1×" & Format(H0, "0.00") & "/" & Format((Hm1), "0.00"))
            .InsertLineString("=" & Format(H10, "0.00") & "根")

            .InsertLineString("5. 井点间距D")
            ' Spacing is the perimeter over the pipe count, with the perimeter taken as 2(A + n)
            ' for a rectangle, n for an irregular pit and 3.14·A for a circle.
            If MP = 0 Then
                ' Example: 2×(40+20)/67.9 ≈ 1.77 m.
                D0 = 2 * (A + n) / H10
                .InsertString("D=L/n=2×(" & Format(A, "0.00") & "+" & Format(n, "0.00") & ")/" & Format(H10, "0.00"))
            ElseIf MP = 1 Then
                D0 = n / H10
                .InsertString("D=L/n=" & Format(n, "0.00") & "/" & Format(H10, "0.00"))
            Else
                D0 = 3.14 * A / H10
                .InsertString("D=L/n=3.14×" & Format(A, "0.00") & "/" & Format(H10, "0.00"))
            End If
            .InsertLineString("=" & Format(D0, "0.00") & "m")
            .InsertString("考虑到井管间距应符合0.4m的模数，并且四角井管应加密，最后可取井点管间距在四周中间部分")
            ' Spacing is floored to the 0.4 m module, and corners get one module less. When the
            ' floor is one module or less, both spacings are set to 0.40 so neither prints 0.00
            ' or below. Example: D0 1.75 gives Int(4.375) = 4, so 1.60 m midway and 1.20 m at the
            ' corners.
            If Int(D0 / 0.4) > 1 Then
                .InsertLineString("为" & Format(Int(D0 / 0.4) * 0.4, "0.00") & "m，角部分适当")
                .InsertLineString("加密至" & Format((Int(D0 / 0.4) - 1) * 0.4, "0.00") & "m。")

            Else
                .InsertLineString("为" & Format(0.4, "0.00") & "m，角部分适当")
                .InsertLineString("加密至" & Format(0.4, "0.00") & "m。")
            End If

            ' The check is written only for types 0 and 2, so the pump section is numbered 7 there
            ' and 6 otherwise.
            If M1 = 0 Or M1 = 2 Then

                ' The entered number of well points replaces the count from step 4 for the rest of
                ' the routine.
                H10 = c2dbl(getdata(FindValue("井点降水井点数", "")))

                ' The distances come as one comma-separated string. a1 is their product, starting
                ' from 1, so an empty list leaves log10(a1) = 0.
                sParam = getdata(FindValue("井点降水井点至基坑中心距离", ""))
                a1 = 1
                For X = 1 To getNumStr(sParam, ",")
                    a1 = a1 * Val(GetSubStr(sParam, X, ","))
                Next X
                ' ha0 is the influence radius R set in the inflow branch above.
                H11 = Math.Log(R + ha0) / Math.Log(10) - Math.Log(a1) / Math.Log(10) / H10
                ' H11 is log10(R + r0) minus the mean log distance. Type 0 uses S = H - √(H² -
                ' Q·H11/(1.366k)). Type 2 uses S = 0.366·Q·H11/(M·k), with M taken from the inflow
                ' branch.
                If M1 = 0 Then
                    H111 = Hn ^ 2 - H0 * H11 / (1.366 * L)
                    H1111 = Hn - H111 ^ 0.5
                Else
                    H1111 = 0.366 * H0 * H11 / (hm0 * L)
                End If
                .InsertLineString("6. 校核基坑中心点降深")
                .InsertLineString("计算公式如下：")
                If M1 = 0 Then
                    .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\11.2.1.bmp", 0, 0, True, True)
                Else
                    .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\11.2.2.bmp", 0, 0, True, True)
                End If
                ' Passes when the centre drawdown reaches the required S; equality passes.
                If H1111 >= [As] Then
                    .InsertLineString("计算得：S=" & Format(H1111, "0.00") & "≥" & Format([As], "0.00") & "m       满足要求")
                Else
                    .InsertLineString("计算得：S=" & Format(H1111, "0.00") & "<" & Format([As], "0.00") & "m       不满足要求")
                End If
                .InsertLineString("7. 抽水设备选择")
            Else
                .InsertLineString("6. 抽水设备选择")
            End If

            .InsertString("涌水量: Q=" & Format(H0, "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            ' m³/d divided by 86.4 gives L/s (86400 s per day, 1000 L per m³), so 994 m³/d ≈ 11.51
            ' L/s.
            .InsertLineString("/d" & "=" & Format((H0 / 86.4), "0.00") & "L/s")
            .SetDefault()
            .InsertLineString("水泵功率用下式计算:")
            .InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\z1.0.1.bmp", 0, 0, True, True)
            ' N = 2·Q·Hv/(102·86.4·η1·η2), where 86.4 converts Q to L/s. Hv, r01 and r02 are
            ' joined without Format, so they print in default Double text.
            Hm2 = 2 * H0 * Hv / (102 * 86.4 * r01 * r02)
            .InsertString("解得水泵功率　N=2×" & Format(H0, "0.00") & "×" & Hv & "/(102×86.4×" & r01 & "×" & r02 & ")")
            .InsertLineString("=" & Format(Hm2, "0.00") & "kW")
            .SetDefault()
            ' Saved under the same fixed title on every run.
            .SaveDoc("轻型井点降水施工方案")
        End With
    End Sub
End Class
