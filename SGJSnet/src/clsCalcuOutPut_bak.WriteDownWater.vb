' Builds a light well-point dewatering construction plan as a Word document from the entered site,
' aquifer and well parameters. It assembles fixed template sections around a summary of the
' inputs, then writes a calculation sheet. The sheet computes, in order, the required pipe length,
' the pit inflow Q (chosen by well type zQh and pit position H10), the yield of one well, the well
' count and spacing, an optional centre-drawdown check, and the pump power. Later steps reuse Q,
' the influence radius Ht and the equivalent radius zi, so those must be set first.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Math
Imports Xceed.Words.NET

Partial Public Class clsCalcuOutPut_bak


    ''' <summary>
    ''' Every superscript or subscript run written through wwline is followed by SetDefault so that
    ''' later text returns to the normal font.
    ''' </summary>
    Private Sub WriteDownWater()
        Dim Ha As Integer
        Dim xn As Double, z As Double, Ho As Double
        Dim Qz As Double, Zk As Double, Zw As Double
        Dim Zd As Double, Hc As Double
        Dim Lk As Double, Hs As Double, Zs As Double
        Dim L As Double, c As Double
        Dim h As Double, rw As Double
        Dim Dx As Double
        Dim Ht As Double, Zt As Double, Hw As Double
        Dim Di As Double, P As Double
        Dim hi As Double, Ks As Double
        Dim a As Object
        Dim zi As Double
        Dim S4 As Double, S6 As Double, S7 As Double
        Dim I As Short
        Dim S As Double, f As Double
        Dim H1 As Double, Zytd As Double
        Dim xm As Double, xx As Double
        Dim wwline As clsWordApp

        ' Each input is looked up by its label through FindValue and getdata, and the numeric ones
        ' pass through c2dbl, so the calculation works in Double throughout.
        Zd = c2dbl(getdata(FindValue("井点降水地面标高", "")))
        Hc = c2dbl(getdata(FindValue("井点降水底部不透水层标高", "")))
        Zs = c2dbl(getdata(FindValue("井点降水承压不透水层底面标高", "")))
        Ks = c2dbl(getdata(FindValue("井点降水渗透系数", "")))
        Hw = c2dbl(getdata(FindValue("井点降水降低后地下水位至基坑底距离", "")))
        S4 = c2dbl(getdata(FindValue("井点降水地下水降落坡度", "")))
        S7 = c2dbl(getdata(FindValue("井点降水基坑面积", "")))
        Qz = c2dbl(getdata(FindValue("井点降水基坑到水体的距离", "")))
        L = c2dbl(getdata(FindValue("井点降水基坑周长", "")))
        Zk = c2dbl(getdata(FindValue("井点降水基坑底标高", "")))
        c = c2dbl(getdata(FindValue("井点降水基坑到第二水体间距", "")))
        Ho = c2dbl(getdata(FindValue("井点降水一级井点地面标高", "")))
        Lk = c2dbl(getdata(FindValue("井点降水井点管长度", "")))
        rw = c2dbl(getdata(FindValue("井点降水井点管直径", "")))
        Zw = c2dbl(getdata(FindValue("井点降水地下水标高", "")))
        Dx = c2dbl(getdata(FindValue("井点降水过滤器长度", "")))
        hi = c2dbl(getdata(FindValue("井点降水井管露出地面部分长度", "")))
        xn = c2dbl(getdata(FindValue("井点降水降水井至群井中心的水平距离", "")))
        ' The allowed suction height is held as Object and is printed unformatted in the
        ' pump-power formula near the end.
        a = c2dbl(getdata(FindValue("井点降水允许吸上真空高度", "")))

        Dim η3 As Object = c2dbl(getdata(FindValue("井点降水水泵效率", "")))
        Dim η2 As Object = c2dbl(getdata(FindValue("井点降水动力机械效率", "")))

        Dim zQh As Object
        Dim H10 As Object
        Dim Qd As Object

        ' The selector codes go through Int(Val(...)), so fractional text is truncated. A code
        ' that matches no branch below leaves the value that depends on it at zero.
        zQh = Int(Val(getdata(FindValue("井点降水水井类型", ""))))
        Qd = Int(Val(getdata(FindValue("井点降水基坑形状", ""))))
        H10 = Int(Val(getdata(FindValue("井点降水基坑位置", ""))))
        Ha = Int(Val(getdata(FindValue("井点降水井点降水级数", ""))))
        ' S6 is the depth from ground to pit bottom. S adds the margin Hw and the slope drop S4
        ' over distance xn, giving the pipe length needed. Example: Zd 5.0, Zk 0.0, Hw 0.5, S4
        ' 0.1, xn 10 give S6 = 5.0 and S = 6.5 m, which is later compared with Lk.
        S6 = Zd - Zk
        S = S6 + Hw + S4 * xn

        ' h is the drawdown needed to bring the water table to Hw below the pit bottom, and Hs is
        ' the aquifer thickness down to the lower layer. Example: Zw -1, Zk -6, Hw 0.5 give h =
        ' 5.5 m.
        h = Zw - Zk + Hw
        Hs = Zw - Hc

        ' zi is the equivalent pit radius r0. A rectangle (S7 length, L width) uses 0.29 times
        ' their sum, so 40 and 20 give 17.4 m. An irregular pit uses the square root of area/3.14,
        ' so 314 m² gives 10 m. A circle treats S7 as the diameter and halves it.
        If Qd = 0 Then
            zi = 0.29 * (S7 + L)
        ElseIf Qd = 1 Then
            zi = (S7 / 3.14) ^ (1 / 2)
        ElseIf Qd = 2 Then
            zi = S7 / 2
        End If

        ' The document is initialised before template 101, and WriteProInfo then writes the
        ' project details directly after that first template.
        wwline = WordApp
        wwline.initDoc("")

        '先实现插入模板
        wwline.InsertTemplateFile("101.doc")
        WriteProInfo()

        ' The order of these template insertions fixes the order of the plan's sections ahead of
        ' the input summary.
        wwline.SetDefault()
        wwline.InsertTemplateFile("102井点降水.doc")
        wwline.InsertTemplateFile("201井点降水.doc")
        wwline.InsertTemplateFile("301井点降水.doc")
        wwline.InsertTemplateFile("401.doc")

        '设置默认数据
        wwline.SetDefault()
        wwline.InsertLineString("地面标高：" & Format(Zd, "0.00") & "m；")

        wwline.InsertLineString("基坑底标高:" & Format(Zk, "0.00") & "m；")
        wwline.InsertLineString("地下水标高:" & Format(Zw, "0.00") & "m；")
        ' Codes 0 to 4 select the five aquifer and well kinds. The confined kinds (2 to 4) print
        ' both layer elevations Zs and Hc.
        Select Case zQh
            Case 0
                wwline.InsertLineString("均质含水层潜水完整井，不透水层面标高:" & Format(Hc, "0.00") & "m")
            Case 1
                wwline.InsertLineString("均质含水层潜水非完整井，不透水层面标高" & Format(Hc, "0.00") & "m")
            Case 2
                wwline.InsertLineString("均质含水层承压完整井，两层不透水层面标高分别为:" & Format(Zs, "0.00") & "m、" & Format(Hc, "0.00") & "m")
            Case 3
                wwline.InsertLineString("均质含水层承压非完整井，两层不透水层面标高分别为:" & Format(Zs, "0.00") & "m、" & Format(Hc, "0.00") & "m")
            Case 4
                wwline.InsertLineString("均质含水层承压～潜水非完整井，两层不透水层面标高分别为:" & Format(Zs, "0.00") & "m、" & Format(Hc, "0.00") & "m")
        End Select

        ' A stage count of zero is reported as one stage, and any other value as two stages.
        If Ha = 0 Then
            wwline.InsertLineString("采用－级降水井降水;")
        Else
            wwline.InsertLineString("采用二级降水井降水;")
        End If
        wwline.InsertLineString("井点管长度" & Format(Lk, "0.00") & "m；")

        wwline.InsertLineString("降水井地面以上高度" & Format(hi, "0.00") & "m；")
        wwline.InsertLineString("总长度" & Format(hi + Lk, "0.00") & "m;")
        ' rw is entered in millimetres and printed with no decimals. The yield step later converts
        ' it to a radius in metres with rw/2000.
        wwline.InsertLineString("降水井直径" & Format(rw, "0") & "mm；")
        wwline.InsertLineString("过滤器长度" & Format(Dx, "0.00") & "m;")
        '设置标题
        If Qd = 0 Then
            wwline.InsertString("基坑形状为矩形基坑，")
        ElseIf Qd = 1 Then
            wwline.InsertString("基坑形状为不规则块状基坑，")
        Else
            wwline.InsertString("基坑形状为圆形基坑，")
        End If

        If H10 = 0 Then
            wwline.InsertString("位置在基坑远离边界，")
        ElseIf H10 = 1 Then
            wwline.InsertString("岸边降水，")
        ElseIf H10 = 2 Then
            wwline.InsertString("基坑位于两地表水体间，")
        ElseIf H10 = 3 Then
            wwline.InsertString("基坑靠近隔水边界，")
        End If

        wwline.InsertLineString("")
        ' For a rectangle, perimeter and area are derived from length S7 and width L. An irregular
        ' pit prints the entered values, and a circle derives both from diameter S7. The
        ' superscript "2" is a separate run to form m².
        If Qd = 0 Then
            wwline.InsertLineString("基坑长度:" & Format(S7, "0.00") & "m，基坑宽度:" & Format(L, "0.00") & "m；")
            wwline.InsertString("基坑周长:" & Format(2 * L + 2 * S7, "0.00") & "m，基坑面积:" & Format(S7 * L, "0.00") & "m")
            wwline.SetUpNoteFont()
            wwline.InsertString("2")
            wwline.SetDefault()
            wwline.InsertString(";")
        ElseIf Qd = 1 Then
            wwline.InsertString("基坑周长:" & Format(L, "0.00") & "m，基坑面积:" & Format(S7, "0.00") & "m")
            wwline.SetUpNoteFont()
            wwline.InsertString("2")
            wwline.SetDefault()
            wwline.InsertString(";")
        Else
            wwline.InsertLineString("基坑直径:" & Format(S7, "0.00") & "m；")
            wwline.InsertString("基坑周长:" & Format(3.14 * S7, "0.00") & "m，基坑面积:" & Format(3.14 * S7 * S7 / 4, "0.00") & "m")
            wwline.SetUpNoteFont()
            wwline.InsertString("2")
            wwline.SetDefault()
            wwline.InsertString(";")
        End If
        wwline.InsertLineString("")
        wwline.InsertLineString("渗透系数k：" & Format(Ks, "0.00") & "m/d，降低后地下水位至基坑底距离:" & Format(Hw, "0.00") & "m")
        wwline.InsertLineString("地下水降落坡度I:" & Format(S4, "0.00") & "，降水井至群井中心的水平距离：" & Format(xn, "0.00") & "m。")
        ' The section drawing is optional. It is inserted only when the file exists and is deleted
        ' after insertion, so it appears in this report only.
        If Not Dir$(getCFGPath() & "TUDING.WMF") = "" Then
            WordApp.InsertBmpFile(getCFGPath() & "TUDING.WMF", 0, 0, True, True)
            VB.FileSystem.Kill(getCFGPath() & "TUDING.WMF")
            wwline.InsertLineString("轻型井点降水布置剖面图")
        End If
        wwline.SetDefault()
        wwline.InsertTemplateFile("402井点降水.doc")
        wwline.InsertTemplateFile("501井点降水.doc")
        wwline.InsertTemplateFile("601.doc")
        wwline.InsertTemplateFile("701.doc")
        wwline.InsertTemplateFile("801.doc")
        wwline.InsertTemplateFile("901.doc")
        ' The calculation sheet begins after all template sections have been inserted.
        wwline.SetTitle3()
        wwline.InsertLineString("计算书：")
        wwline.SetTitle4()
        wwline.InsertLineString("轻型井点降水计算书")
        wwline.InsertLineString("")
        wwline.InsertLineString("1.井点管长度计算:")
        'H=H1+h1+I*L
        wwline.InsertString("H")
        wwline.SetDownNoteFont()
        wwline.InsertString("1")
        wwline.SetDefault()
        wwline.InsertLineString("=" & Format(S6, "0.00") & "m")

        '井点管长度计算
        wwline.InsertString("H")
        wwline.SetDownNoteFont()
        wwline.InsertString("0")
        wwline.SetDefault()

        wwline.InsertString("=H")
        wwline.SetDownNoteFont()
        wwline.InsertString("1")
        wwline.SetDefault()
        wwline.InsertString("＋h")
        wwline.SetDownNoteFont()
        wwline.InsertString("1")
        wwline.SetDefault()
        wwline.InsertString("＋I" & "L=" & Format(S6, "0.00") & "+" & Format(Hw, "0.00"))
        wwline.InsertString("+" & Format(S4, "0.00") & "×" & Format(xn, "0.00"))
        ' The required length S from the top of the method is checked against the entered pipe
        ' length Lk.
        If S <= Lk Then
            wwline.InsertLineString("=" & Format(S, "0.00") & "<=" & Format(Lk, "0.00") & "m　　满足要求!")
        Else
            wwline.InsertLineString("=" & Format(S, "0.00") & ">" & Format(Lk, "0.00") & "m　　不满足要求!")
        End If

        wwline.InsertLineString("2.基坑涌水量计算")
        ' GetPicture picks a diagram by well type and pit position. The third argument is 0 here
        ' for the layout picture and 1 further down for the formula picture.
        wwline.InsertBmpFile(GetPicture(zQh, H10, 0), 0, 0, True, True)
        wwline.InsertLineString(" 轻型井点降水计算图")
        wwline.InsertLineString("")
        ' The sign is handled so a negative elevation prints as plus its magnitude rather than a
        ' double minus. For example, Zk -6 prints as "+6.00".
        If Zk > 0 Then
            wwline.InsertString("降低水位深度：S=" & Format(Zw, "0.00") & "-" & Format(Zk, "0.00") & "+" & Format(Hw, "0.00"))
        Else
            wwline.InsertString("降低水位深度：S=" & Format(Zw, "0.00") & "+" & Format(-Zk, "0.00") & "+" & Format(Hw, "0.00"))
        End If
        wwline.InsertLineString("=" & Format(h, "0.00") & "m")

        If Hc < 0 Then
            wwline.InsertString("含水层厚度：H=" & Format(Zw, "0.00") & "+" & Format(-Hc, "0.00"))
        Else
            wwline.InsertString("含水层厚度：H=" & Format(Zw, "0.00") & "-" & Format(Hc, "0.00"))
        End If

        wwline.InsertLineString("=" & Format(Hs, "0.00") & "m")

        wwline.InsertString("等效半径：r")
        wwline.SetDownNoteFont()
        wwline.InsertString("0")
        wwline.SetDefault()
        ' The printed r0 formula mirrors the shape branch that computed zi above.
        If Qd = 0 Then
            wwline.InsertLineString("=0.29×(" & Format(S7, "0.00") & "+" & Format(L, "0.00") & ")=" & Format(zi, "0.00") & "m")

        ElseIf Qd = 1 Then
            wwline.InsertString("=(" & Format(S7, "0.00") & "/3.14)")
            wwline.SetUpNoteFont()
            wwline.InsertString("0.5")
            wwline.SetDefault()
            wwline.InsertLineString("=" & Format(zi, "0.00") & "m")

        ElseIf Qd = 2 Then
            wwline.InsertLineString("=" & Format(S7, "0.00") & "/2=" & Format(zi, "0.00") & "m")
        End If
        wwline.InsertLineString("涌水量计算公式如下：")
        wwline.InsertBmpFile(GetPicture(zQh, H10, 1), 0, 0, True, True)
        ' Each branch sets Ht (the radius R) and Zt (the inflow Q). Dividing Log by Log(10) gives
        ' a base-10 logarithm, because Math.Log is natural.
        Select Case zQh
            Case 0 '潜水完整井
                Select Case H10
                    Case 0 '基坑位于远离边界处
                        ' For an unconfined aquifer, R = 2h·sqrt(K·H). Example: h 5, Ks 4, Hs 25
                        ' give R = 100 m. With zi = 10, Q = 1.366·4·45·5 / log10(11) ≈
                        ' 1229.4/1.0414 ≈ 1180.5 m³/d.
                        Ht = 2 * h * (Ks * Hs) ^ 0.5
                        Zt = 1.366 * Ks * (2 * Hs - h) * h / (Log(1# + Ht / zi) / Log(10))

                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                        wwline.InsertString("经计算得：R=" & Format(Ht, "0.00") & "m；")

                    Case 1 '岸边降水
                        Ht = 2 * h * (Ks * Hs) ^ 0.5

                        ' Near a bank, the log(1+R/r0) denominator is replaced by log10(2·Qz/r0),
                        ' where Qz is the distance to the water body.
                        Zt = 1.366 * Ks * (2 * Hs - h) * h / (Log(2 * Qz / zi) / Log(10))
                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                        wwline.InsertString("经计算得：R=" & Format(Ht, "0.00") & "m；")

                    Case 2 '基坑位于两地表水体间
                        ' This position uses the distances to both water bodies instead of R, so
                        ' this branch does not print R; R is kept for the centre drawdown check.
                        Ht = 2 * h * (Ks * Hs) ^ 0.5
                        ' The denominator is log10 of (2(Qz+c)/(π·r0))·cos(π(Qz−c)/(2(Qz+c))).
                        ' Equal distances Qz = c make the cosine 1.
                        f = Cos(PI * (Qz - c) / (2 * (Qz + c)))
                        f = 2 * (Qz + c) / (PI * zi) * f

                        f = Log(f) / Log(10)
                        Zt = 1.366 * Ks * (2 * Hs - h) * h / f

                    Case 3 '基坑靠近隔水边界
                        Ht = 2 * h * (Ks * Hs) ^ 0.5
                        ' Next to an impervious boundary, the denominator becomes 2·log10(R+r0) −
                        ' log10(r0·(2Qz+r0)).
                        f = Log(zi * (2 * Qz + zi)) / Log(10)
                        f = 2 * Log(Ht + zi) / Log(10) - f
                        Zt = 1.366 * Ks * (2 * Hs - h) * h / f

                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                        wwline.InsertString("经计算得：R=" & Format(Ht, "0.00") & "m；")
                End Select
            Case 1 '潜水非完整井
                Select Case H10
                    Case 0 '基坑位于远离边界处
                        ' H1 is ground minus lower layer minus pipe length, printed as h, and Zytd
                        ' (printed hm) is the mean of Hs and H1. The denominator adds a screen
                        ' correction (hm−Dx)/Dx·log10(1+0.2·hm/r0), and Q uses Hs²−hm².
                        H1 = Zd - Hc - Lk
                        Zytd = (Hs + H1) / 2
                        Ht = 2 * h * (Ks * Hs) ^ 0.5
                        f = Log(1 + 0.2 * Zytd / zi) / Log(10)

                        f = (Zytd - Dx) / Dx * f
                        f = Log(1 + Ht / zi) / Log(10) + f

                        f = (Hs ^ 2 - Zytd ^ 2) / f
                        Zt = 1.366 * Ks * f
                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                        wwline.InsertString("经计算得：h=" & Format(H1, "0.00") & "m；hm=" & Format(Zytd, "0.00") & "m；R=" & Format(Ht, "0.00") & "m；")


                    Case 1 '岸边降水
                        ' H1 is Hs − Lk − Dx/2, printed as M. Q is 1.366·K·h multiplied by the sum
                        ' of two terms: (Dx+h)/log10(2Qz/r0), plus Dx divided by log10(0.66·Dx/r0)
                        ' + 0.25·Dx/M·log10(Qz²/(M²−0.14·Dx²)).
                        H1 = Hs - Lk - Dx / 2

                        f = Log(Qz ^ 2 / (H1 ^ 2 - 0.14 * Dx ^ 2)) / Log(10)
                        f = 0.25 * Dx * f / H1
                        f = Log(0.66 * Dx / zi) / Log(10) + f
                        f = (Dx + h) / (Log(2 * Qz / zi) / Log(10)) + (Dx) / f
                        Zt = 1.366 * Ks * h * f

                        wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m")
                    Case 2 '基坑位于两地表水体间
                        ' When Qz exceeds the screen length, the correction uses
                        ' Log(f+Sqrt(f²+1)), the inverse hyperbolic sine of f = 0.44·Dx/Qz, in
                        ' base 10. Otherwise it uses the linear term 0.11·Dx/Qz. Example: Dx 2 and
                        ' Qz 8 give f = 0.11.
                        If Qz > Dx Then
                            f = 0.44 * Dx / Qz
                            f = Log(f + Sqrt(f ^ 2 + 1)) / Log(10)
                            f = Log(0.66 * Dx / zi) / Log(10) - 0.22 * f
                            f = (Dx + h) / (Log(2 * Qz / zi) / Log(10)) + (Dx) / f
                            Zt = 1.366 * Ks * h * f
                        Else
                            f = Log(0.66 * Dx / zi) / Log(10) - 0.11 * Dx / Qz
                            f = (Dx + h) / (Log(2 * Qz / zi) / Log(10)) + (Dx) / f
                            Zt = 1.366 * Ks * h * f
                        End If
                End Select
            Case 2 '承压完整井
                Select Case H10
                    Case 0 '基坑位于远离边界处
                        ' For confined wells, M = Zs − Hc is the layer thickness and R =
                        ' 10h·sqrt(K). Example: h 5, Ks 4 give R = 100 m, and Q = 2.73·K·M·h /
                        ' log10(1+R/r0).
                        H1 = Zs - Hc
                        Ht = 10 * h * Ks ^ 0.5
                        Zt = 2.73 * Ks * H1 * h / (Log(1 + Ht / zi) / Log(10))

                        wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m；R=" & Format(Ht, "0.00") & "m；")
                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)

                    Case 1 '岸边降水
                        H1 = Zs - Hc
                        Ht = 10 * h * Ks ^ 0.5

                        Zt = 2.73 * Ks * H1 * h / (Log(2 * Qz / zi) / Log(10))

                        wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m；R=" & Format(Ht, "0.00") & "m；")
                        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)

                    Case 2 '基坑位于两地表水体间

                        H1 = Zs - Hc
                        Ht = 10 * h * Ks ^ 0.5
                        f = Cos(PI * (Qz - c) / (2 * (Qz + c)))

                        f = Log(2 * (Qz + c) / (PI * zi) * f) / Log(10)
                        Zt = 2.73 * Ks * H1 * h / f
                        wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m；")
                End Select

            Case 3 '承压非完整井
                ' This type ignores H10 entirely. It adds the screen correction
                ' (M−Dx)/Dx·log10(1+0.2·M/r0) to log10(1+R/r0).
                H1 = Zs - Hc
                Ht = 10 * h * Ks ^ 0.5
                f = (H1 - Dx) * Log(1 + 0.2 * H1 / zi) / Log(10) / Dx

                f = Log(1 + Ht / zi) / Log(10) + f
                Zt = 2.73 * Ks * H1 * h / f

                wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
                wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m；R=" & Format(Ht, "0.00") & "m；")

            Case 4 '承压～潜水非完整井
                ' Zytd is ground minus lower layer minus pipe length, printed as h. Q =
                ' 1.366·K·((2Hs−M)·M − h²) / log10(1+R/r0).
                H1 = Zs - Hc
                Ht = 10 * h * Ks ^ 0.5
                Zytd = Zd - Hc - Lk
                Zt = 1.366 * Ks * ((2 * Hs - H1) * H1 - Zytd ^ 2) / (Log(1 + Ht / zi) / Log(10))

                wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)

                wwline.InsertString("经计算得：M=" & Format(H1, "0.00") & "m；h=" & Format(Zytd, "0.00") & "m；R=" & Format(Ht, "0.00") & "m；")

        End Select

        wwline.InsertString("Q=" & Format(Zt, "0.00") & "m")
        wwline.SetUpNoteFont()
        wwline.InsertString("3")
        wwline.SetDefault()
        wwline.InsertLineString("/d")

        ' A negative Q adds a warning line, but the remaining steps still run with that value.
        If Zt < 0 Then
            wwline.WriteSpace(16)
            wwline.InsertWarnlineString("涌水量小于零，录入参数不合理!")
        End If

        wwline.SetDefault()
        wwline.InsertLineString("3. 计算单井出水量")
        ' The yield is q = 120·π·r·l·K^(1/3), with 376.9908 ≈ 120π and r = rw/2000 in metres.
        ' Example: rw 50, Dx 1, Ks 8 give 376.99·0.025·1·2 ≈ 18.85 m³/d. The printed line shows
        ' 3.14.
        z = 376.9908 * rw * Dx * Ks ^ (1 / 3) / 2000

        wwline.InsertString("q=120×3.14×" & Format(rw / 2000, "0.000"))

        wwline.InsertString("×" & Format(Dx, "0.00") & "×" & Format(Ks ^ (1 / 3), "0.00") & "=" & Format(z, "0.00") & "m")
        wwline.SetUpNoteFont()
        wwline.InsertString("3")
        wwline.SetDefault()
        wwline.InsertLineString("/d")

        wwline.InsertLineString("4. 计算井点管数量")
        ' The well count is n = 1.1·Q/q, which adds a 10% margin and is kept fractional. Example:
        ' 1180.5/18.85·1.1 ≈ 68.9.
        P = 1.1 * Zt / z
        wwline.InsertString("n=1.1×Q/q=1.1×" & Format(Zt, "0.00") & "/" & Format(z, "0.00"))
        wwline.InsertLineString("=" & Format(P, "0.00") & "根")
        wwline.InsertLineString("5. 井点间距D")
        ' Spacing is the perimeter divided by n, using the same perimeter per shape as in the
        ' summary.
        If Qd = 0 Then
            xm = 2 * (S7 + L) / P
            wwline.InsertString("D=L/n=2×(" & Format(S7, "0.00") & "+" & Format(L, "0.00") & ")/" & Format(P, "0.00"))
        ElseIf Qd = 1 Then
            xm = L / P
            wwline.InsertString("D=L/n=" & Format(L, "0.00") & "/" & Format(P, "0.00"))
        Else
            xm = 3.14 * S7 / P
            wwline.InsertString("D=L/n=3.14×" & Format(S7, "0.00") & "/" & Format(P, "0.00"))
        End If
        wwline.InsertLineString("=" & Format(xm, "0.00") & "m")
        wwline.InsertString("考虑到井管间距应符合0.4m的模数，并且四角井管应加密，最后可取井点管间距在四周中间部分")
        ' Spacing is floored to a 0.4 m module, and the corners go one module closer. Example: xm
        ' 1.35 gives Int(3.375) = 3, so 1.20 m with corners at 0.80 m. When the floor is one
        ' module or less, both are set to 0.40 m instead of dropping to zero or below.
        If Int(xm / 0.4) > 1 Then
            wwline.InsertLineString("为" & Format(Int(xm / 0.4) * 0.4, "0.00") & "m，角部分适当")
            wwline.InsertLineString("加密至" & Format((Int(xm / 0.4) - 1) * 0.4, "0.00") & "m。")
        Else
            wwline.InsertLineString("为" & Format(0.4, "0.00") & "m，角部分适当")
            wwline.InsertLineString("加密至" & Format(0.4, "0.00") & "m。")
        End If

        ' The centre-drawdown check runs only for the unconfined and confined complete wells. P is
        ' overwritten with the entered well count, and f becomes log10(R+r0) minus the mean log10
        ' of the entered well distances.
        If (zQh = 0 Or zQh = 2) Then

            P = c2dbl(getdata(FindValue("井点降水井点数", "")))
            Dim x0s As String = getdata(FindValue("井点降水井点至基坑中心距离", ""))

            f = 1
            ' The distances are a comma-separated list multiplied together through Val. An empty
            ' list leaves the product at 1, whose log is 0.
            For I = 1 To getNumStr(x0s, ",")
                f *= Val(GetSubStr(x0s, I, ","))
            Next

            f = Log(zi + Ht) / Log(10) - Log(f) / Log(10) / P

            ' Unconfined wells use S = H − sqrt(H² − Q·f/(1.366K)). Confined wells use S =
            ' 0.366·Q·f/(M·K), with H1 still holding M from the inflow branch.
            If zQh = 0 Then
                f = Hs ^ 2 - Zt * f / (1.366 * Ks)
                Di = Hs - f ^ 0.5
            Else
                Di = 0.366 * Zt * f / (H1 * Ks)
            End If
            wwline.InsertLineString("6. 校核基坑中心点降深")
            wwline.InsertLineString("计算公式如下：")
            If zQh = 0 Then '潜水完整井
                wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.1.bmp", 0, 0, True, True)

            Else
                wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.2.bmp", 0, 0, True, True)
            End If


            ' The check passes when the computed centre drawdown reaches at least the required
            ' drawdown h.
            If Di >= h Then
                wwline.InsertLineString("计算得：S=" & Format(Di, "0.00") & "≥" & Format(h, "0.00") & "m       满足要求")
            Else
                wwline.InsertLineString("计算得：S=" & Format(Di, "0.00") & "<" & Format(h, "0.00") & "m       不满足要求")
            End If
            ' Section numbers shift so that equipment selection is step 7 after the check and step
            ' 6 without it.
            wwline.InsertLineString("7. 抽水设备选择")
        Else
            wwline.InsertLineString("6. 抽水设备选择")
        End If
        wwline.InsertString("涌水量: Q=" & Format(Zt, "0.00") & "m")
        wwline.SetUpNoteFont()
        wwline.InsertString("3")
        wwline.SetDefault()
        ' Dividing by 86.4 converts m³/d to L/s (86,400 s per day, 1,000 L per m³). For example,
        ' 864 m³/d is 10 L/s.
        wwline.InsertLineString("/d=" & Format(Zt / 86.4, "0.00") & "L/s")
        wwline.SetDefault()
        wwline.InsertLineString("水泵功率用下式计算:")
        wwline.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.0.1.bmp", 0, 0, True, True)


        ' Pump power is N = 2·Q·a/(102·86.4·η3·η2), with the efficiencies printed unformatted.
        ' Example: Q 864, a 6, η3 0.8, η2 0.9 give 10368/6345.2 ≈ 1.63 kW.
        xx = 2 * Zt * a / (102 * 86.4 * η3 * η2)
        wwline.InsertString("解得水泵功率　N=2×" & Format(Zt, "0.00") & "×" & a & "/(102×86.4×" & η3 & "×" & η2 & ")")
        wwline.InsertLineString("=" & Format(xx, "0.00") & "kW")

        wwline.SetDefault()
        ' The document is saved under the plan's title before the local reference to the writer is
        ' released.
        wwline.SaveDoc("轻型井点降水施工方案")

        wwline = Nothing
    End Sub


End Class
