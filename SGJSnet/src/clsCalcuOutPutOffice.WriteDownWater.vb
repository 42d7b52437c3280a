' Writes the light well-point dewatering plan as a Word document through the shared wordapp
' object. It reads every input by its label and derives the pit depth, the required drawdown, the
' aquifer thickness and an equivalent pit radius. It then adds the template sections, a parameter
' summary and a step-by-step calculation sheet. The sheet checks the pipe length, computes pit
' inflow with a formula chosen by well type and pit position, then works out single-well yield,
' pipe count, spacing, an optional centre-drawdown check and pump power. Text is written in
' document order, so each value must be computed before the line that prints it.
Imports System.Math
Partial Public Class clsCalcuOutPutOffice
    ''' <summary>
    ''' Takes no arguments and returns nothing: every input comes from FindValue lookups, and the
    ''' only output is the saved document.
    ''' </summary>
    Private Sub WriteDownWater()
        '写井点降水
        Dim z As Double, q As Double
        Dim v As Double, w As Double, r1 As Double, r0 As Double
        Dim i As Int16
        Dim CS As Double, CF As Double, CL As Double
        Dim cc As Double
        Dim sd As Double, CO As Double

        CS = 0.0
        '输入参数
        z = c2dbl(getdata(FindValue("井点降水地面标高", "")))
        CF = c2dbl(getdata(FindValue("井点降水底部不透水层标高", "")))
        CL = c2dbl(getdata(FindValue("井点降水承压不透水层底面标高", "")))
        cc = c2dbl(getdata(FindValue("井点降水渗透系数", "")))
        q = c2dbl(getdata(FindValue("井点降水降低后地下水位至基坑底距离", "")))
        w = c2dbl(getdata(FindValue("井点降水地下水降落坡度", "")))
        Dim Ba As Double = c2dbl(getdata(FindValue("井点降水基坑面积", "")))
        Dim L2 As Double = c2dbl(getdata(FindValue("井点降水基坑到水体的距离", "")))
        Dim CC2 As Double = c2dbl(getdata(FindValue("井点降水基坑周长", "")))
        Dim CK2 As Double = c2dbl(getdata(FindValue("井点降水基坑底标高", "")))
        Dim m2 As Double = c2dbl(getdata(FindValue("井点降水基坑到第二水体间距", "")))
        Dim sw As Double = c2dbl(getdata(FindValue("井点降水一级井点地面标高", "")))
        Dim CG As Double = c2dbl(getdata(FindValue("井点降水井点管长度", "")))
        Dim cs1 As Double = c2dbl(getdata(FindValue("井点降水井点管直径", "")))
        Dim DG As Double = c2dbl(getdata(FindValue("井点降水地下水标高", "")))
        Dim QZ As Double = c2dbl(getdata(FindValue("井点降水过滤器长度", "")))
        Dim BZ As Double = c2dbl(getdata(FindValue("井点降水井管露出地面部分长度", "")))
        Dim h1 As Double = c2dbl(getdata(FindValue("井点降水降水井至群井中心的水平距离", "")))
        ' U1, n1 and n2 are held as Object. They feed only the pump power at the end, where they
        ' are concatenated with & and so print unformatted.
        Dim U1 As Object = c2dbl(getdata(FindValue("井点降水允许吸上真空高度", "")))
        Dim n1 As Object = c2dbl(getdata(FindValue("井点降水水泵效率", "")))
        Dim n2 As Object = c2dbl(getdata(FindValue("井点降水动力机械效率", "")))
        ' ct picks the well type (0–4), bk the pit shape (0–2), bp the pit position (0–3) and st
        ' the number of levels, matching the text branches below.
        Dim ct As Object = Int(Val(getdata(FindValue("井点降水水井类型", ""))))
        Dim bk As Object = Int(Val(getdata(FindValue("井点降水基坑形状", ""))))
        Dim bp As Object = Int(Val(getdata(FindValue("井点降水基坑位置", ""))))
        Dim st As Integer = Int(Val(getdata(FindValue("井点降水井点降水级数", ""))))

        ' Gives the pit depth H1, the pipe length needed H0 = H1 + h1 + I·L, the drawdown S to q
        ' below the pit bottom, and the aquifer thickness H down to the lower impermeable layer.
        ' Example: DG -1.00, CK2 -5.00, q 0.50 gives S = 4.50 m.
        r1 = z - CK2
        r0 = r1 + q + w * h1
        sd = DG - CK2 + q
        CO = DG - CF

        Dim R As Double, rb As Double, rm As Double, Qy As Double, h0 As Double, hm As Double
        Dim nw As Double, DJ As Double, PW As Double, SC As Double

        ' Equivalent radius r0 depends on shape: 0.29×(40+20) = 17.4 for a 40×20 rectangle,
        ' √(314/3.14) = 10 for an irregular pit of area 314, and 30/2 = 15 for a circle of
        ' diameter 30. A bk outside 0–2 matches no branch and leaves rb at 0.
        If bk = 0 Then
            '矩形
            rb = 0.29 * (Ba + CC2)
            GoTo c1
        End If

        If bk = 1 Then
            '不规则块状
            rb = (Ba / 3.14) ^ 0.5
            GoTo c1
        End If

        If bk = 2 Then
            '圆形
            rb = Ba / 2
            GoTo c1
        End If

' Template sections are inserted in this fixed order, with WriteProInfo filling project details
' after the first. SetDefault restores normal formatting after it.
c1:     wordapp.initDoc("")
        wordapp.InsertTemplateFile("101.docx")
        WriteProInfo()
        wordapp.SetDefault()
        wordapp.InsertTemplateFile("102井点降水.docx")
        wordapp.InsertTemplateFile("201井点降水.docx")
        wordapp.InsertTemplateFile("301井点降水.docx")
        wordapp.InsertTemplateFile("401.docx")

        wordapp.SetDefault()
        wordapp.InsertLineString("地面标高：" + Format(z, "0.00") + "m；")
        wordapp.InsertLineString("基坑底标高:" + Format(CK2, "0.00") + "m；")
        wordapp.InsertLineString("地下水标高:" + Format(DG, "0.00") + "m；")
        ' ct values outside 0–4 write no well-type line.
        Select Case ct
            Case 0
                wordapp.InsertLineString("均质含水层潜水完整井，不透水层面标高:" + Format(CF, "0.00") + "m")
            Case 1
                wordapp.InsertLineString("均质含水层潜水非完整井，不透水层面标高" + Format(CF, "0.00") + "m")
            Case 2
                wordapp.InsertLineString("均质含水层承压完整井，两层不透水层面标高分别为:" + Format(CL, "0.00") + "m、" + Format(CF, "0.00") + "m")
            Case 3
                wordapp.InsertLineString("均质含水层承压非完整井，两层不透水层面标高分别为:" + Format(CL, "0.00") + "m、" + Format(CF, "0.00") + "m")
            Case 4
                wordapp.InsertLineString("均质含水层承压～潜水非完整井，两层不透水层面标高分别为:" + Format(CL, "0.00") + "m、" + Format(CF, "0.00") + "m")
        End Select
        ' Only st = 0 prints a single level; any other value prints two levels.
        If st = 0 Then
            wordapp.InsertLineString("采用－级降水井降水;")
        Else
            wordapp.InsertLineString("采用二级降水井降水;")
        End If

        wordapp.InsertLineString("井点管长度" + Format(CG, "0.00") + "m；")
        wordapp.InsertLineString("降水井地面以上高度" + Format(BZ, "0.00") + "m；")
        wordapp.InsertLineString("总长度" + Format(BZ + CG, "0.00") + "m;")
        wordapp.InsertLineString("降水井直径" + Format(cs1, "0") + "mm；")

        wordapp.InsertLineString("过滤器长度" + Format(QZ, "0.00") + "m;")

        ' The Else branches mean any bk other than 0 or 1 is described as circular. A bp above 3
        ' adds no position text.
        If bk = 0 Then
            wordapp.InsertString("基坑形状为矩形基坑，")
        ElseIf bk = 1 Then
            wordapp.InsertString("基坑形状为不规则块状基坑，")
        Else
            wordapp.InsertString("基坑形状为圆形基坑，")
        End If

        If bp = 0 Then
            wordapp.InsertString("位置在基坑远离边界，")
        ElseIf bp = 1 Then
            wordapp.InsertString("岸边降水，")
        ElseIf bp = 2 Then
            wordapp.InsertString("基坑位于两地表水体间，")
        ElseIf bp = 3 Then
            wordapp.InsertString("基坑靠近隔水边界，")
        End If

        wordapp.InsertLineString("")
        ' Ba and CC2 change meaning with shape: length and width for a rectangle, area and
        ' perimeter for an irregular pit, and diameter (Ba only) for a circle. The "2" is raised
        ' with the superscript font to form m².
        If bk = 0 Then
            wordapp.InsertLineString("基坑长度:" + Format(Ba, "0.00") + "m，基坑宽度:" + Format(CC2, "0.00") + "m；")
            wordapp.InsertString("基坑周长:" + Format(2 * CC2 + 2 * Ba, "0.00") + "m，基坑面积:" + Format(Ba * CC2, "0.00") + "m")
            wordapp.SetUpNoteFont()
            wordapp.InsertString("2")
            wordapp.SetDefault()
            wordapp.InsertString(";")
        ElseIf bk = 1 Then
            wordapp.InsertString("基坑周长:" + Format(CC2, "0.00") + "m，基坑面积:" + Format(Ba, "0.00") + "m")
            wordapp.SetUpNoteFont()
            wordapp.InsertString("2")
            wordapp.SetDefault()
            wordapp.InsertString(";")
        Else
            wordapp.InsertLineString("基坑直径:" + Format(Ba, "0.00") + "m；")
            wordapp.InsertString("基坑周长:" + Format(3.14 * Ba, "0.00") + "m，基坑面积:" + Format(3.14 * Ba * Ba / 4, "0.00") + "m")
            wordapp.SetUpNoteFont()
            wordapp.InsertString("2")
            wordapp.SetDefault()
            wordapp.InsertString(";")
        End If
        wordapp.InsertLineString("")
        wordapp.InsertLineString("渗透系数k：" + Format(cc, "0.00") + "m/d，降低后地下水位至基坑底距离:" + Format(q, "0.00") + "m")
        wordapp.InsertLineString("地下水降落坡度I:" + Format(w, "0.00") + "，降水井至群井中心的水平距离：" + Format(h1, "0.00") + "m。")
        ' The section drawing is optional. It is inserted only if the file exists in the config
        ' folder and is then deleted, so it appears only in a document written after the file is
        ' created again.
        If Dir(getCFGPath() & "TUDING.WMF") <> "" Then
            wordapp.InsertBmpFile(getCFGPath() & "TUDING.WMF", 0.0, 0.0, True, True)
            Kill(getCFGPath() & "TUDING.WMF")
            wordapp.InsertLineString("轻型井点降水布置剖面图")
        End If
        wordapp.SetDefault()
        wordapp.InsertTemplateFile("402井点降水.docx")
        wordapp.InsertTemplateFile("501井点降水.docx")
        wordapp.InsertTemplateFile("601.docx")
        wordapp.InsertTemplateFile("701.docx")
        wordapp.InsertTemplateFile("801.docx")
        wordapp.InsertTemplateFile("901.docx")
        wordapp.SetTitle3()
        wordapp.InsertLineString("计算书：")
        wordapp.SetTitle4()
        wordapp.InsertLineString("轻型井点降水计算书")
        wordapp.InsertLineString("")
        wordapp.InsertLineString("1.井点管长度计算:")
        ' Subscripts are made by switching to the subscript font for a single character and
        ' restoring the default straight after.
        wordapp.InsertString("H")
        wordapp.SetDownNoteFont()
        wordapp.InsertString("1")
        wordapp.SetDefault()
        wordapp.InsertLineString("=" + Format(r1, "0.00") + "m")

        wordapp.InsertString("H")
        wordapp.SetDownNoteFont()
        wordapp.InsertString("0")
        wordapp.SetDefault()
        wordapp.InsertString("=H")
        wordapp.SetDownNoteFont()
        wordapp.InsertString("1")
        wordapp.SetDefault()
        wordapp.InsertString("＋h")
        wordapp.SetDownNoteFont()
        wordapp.InsertString("1")
        wordapp.SetDefault()
        wordapp.InsertString("＋IL=" + Format(r1, "0.00") + "+" + Format(q, "0.00"))
        wordapp.InsertString("+" + Format(w, "0.00") + "×" + Format(h1, "0.00"))
        ' The pipe is long enough when H0 does not exceed CG; equality counts as a pass.
        If r0 <= CG Then
            wordapp.InsertLineString("=" + Format(r0, "0.00") + "<=" + Format(CG, "0.00") + "m　　满足要求!")
        Else
            wordapp.InsertLineString("=" + Format(r0, "0.00") + ">" + Format(CG, "0.00") + "m　　不满足要求!")
        End If


        wordapp.InsertLineString("2.基坑涌水量计算")

        ' The last GetPicture argument selects the image: 0 here gives the layout diagram, and 1
        ' further down gives the inflow formula for the same ct and bp.
        wordapp.InsertBmpFile(GetPicture(ct, bp, 0), 0.0, 0.0, True, True)
        wordapp.InsertLineString(" 轻型井点降水计算图")
        wordapp.InsertLineString("")
        ' Only the printed form of S changes with the sign of CK2, so a negative elevation reads
        ' as "+5.00" rather than "--5.00". The value is always sd.
        If CK2 > 0 Then
            wordapp.InsertString("降低水位深度：S=" + Format(DG, "0.00") + "-" + Format(CK2, "0.00") + "+" + Format(q, "0.00"))
        Else
            wordapp.InsertString("降低水位深度：S=" + Format(DG, "0.00") + "+" + Format(-1 * CK2, "0.00") + "+" + Format(q, "0.00"))
        End If

        wordapp.InsertLineString("=" + Format(sd, "0.00") + "m")
        If CF < 0 Then
            wordapp.InsertString("含水层厚度：H=" + Format(DG, "0.00") + "+" + Format(-1 * CF, "0.00"))
        Else
            wordapp.InsertString("含水层厚度：H=" + Format(DG, "0.00") + "-" + Format(CF, "0.00"))
        End If

        wordapp.InsertLineString("=" + Format(CO, "0.00") + "m")
        wordapp.InsertString("等效半径：r")
        wordapp.SetDownNoteFont()
        wordapp.InsertString("0")
        wordapp.SetDefault()
        ' The printed working repeats the rb derivation. A bk outside 0–2 leaves only "r0" with no
        ' value.
        If bk = 0 Then
            wordapp.InsertLineString("=0.29×(" + Format(Ba, "0.00") + "+" + Format(CC2, "0.00") + ")=" + Format(rb, "0.00") + "m")
        ElseIf bk = 1 Then
            wordapp.InsertString("=(" + Format(Ba, "0.00") + "/3.14)")
            wordapp.SetUpNoteFont()
            wordapp.InsertString("0.5")
            wordapp.SetDefault()
            wordapp.InsertLineString("=" + Format(rb, "0.00") + "m")
        ElseIf bk = 2 Then
            wordapp.InsertLineString("=" + Format(Ba, "0.00") + "/2=" + Format(rb, "0.00") + "m")

        End If
        wordapp.InsertLineString("涌水量计算公式如下：")
        wordapp.InsertBmpFile(GetPicture(ct, bp, 1), 0.0, 0.0, True, True)

        ' Log is the natural logarithm, so each Log(x)/Log(10) is the base-10 log of the printed
        ' formulas. Combinations with no branch, such as ct 1 or 2 with bp 3, leave Qy and R at 0.
        Select Case ct
            Case 0
                Select Case bp
                    Case 0
                        ' Phreatic influence radius R = 2S√(kH). Worked example: S 4.5, k 5, H 10
                        ' and rb 17.4 give R 63.64, lg(1+R/rb) 0.668 and Qy ≈ 713 m³/d.
                        R = 2 * sd * (cc * CO) ^ 0.5
                        Qy = 1.366 * cc * (2 * CO - sd) * sd / (Log(1 + R / rb) / Log(10))
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0.0, 0.0, True, True)
                        wordapp.InsertString("经计算得：R=" + Format(R, "0.00") + "m；")
                    Case 1
                        R = 2 * sd * (cc * CO) ^ 0.5
                        ' At a bank, lg(2L/r0) replaces lg(1+R/r0), with L the distance to the
                        ' water. R is still computed and printed.
                        Qy = 1.366 * cc * (2 * CO - sd) * sd / (Log(2 * L2 / rb) / Log(10))
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0.0, 0.0, True, True)
                        wordapp.InsertString("经计算得：R=" + Format(R, "0.00") + "m；")
                    Case 2
                        ' Between two water bodies, the cosine term and 2(L+m)/(π·r0) set the log
                        ' denominator. R is computed afterwards, is not printed, and is used only
                        ' by the centre check.
                        rm = Cos(PI * (L2 - m2) / (2 * (L2 + m2)))
                        rm = 2 * (L2 + m2) / (PI * rb) * rm
                        rm = Log(rm) / Log(10)
                        Qy = 1.366 * cc * (2 * CO - sd) * sd / rm
                        R = 2 * sd * (cc * CO) ^ 0.5
                    Case 3
                        R = 2 * sd * (cc * CO) ^ 0.5
                        ' Near a barrier, the denominator is lg((R+r0)²/(r0(2L+r0))), built as
                        ' 2·lg(R+r0) minus lg(r0(2L+r0)).
                        rm = Log(rb * (2 * L2 + rb)) / Log(10)
                        rm = 2 * Log(R + rb) / Log(10) - rm
                        Qy = 1.366 * cc * (2 * CO - sd) * sd / rm
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0.0, 0.0, True, True)
                        wordapp.InsertString("经计算得：R=" + Format(R, "0.00") + "m；")
                End Select
            Case 1
                Select Case bp
                    Case 0
                        ' h0 is the ground elevation less the impermeable-layer elevation and pipe
                        ' length, and hm is the mean of H and h0. The partial-penetration term
                        ' lg(1+0.2hm/r0) is scaled by (hm−l)/l, where l is the filter length QZ.
                        h0 = z - CF - CG
                        hm = (CO + h0) / 2
                        R = 2 * sd * (cc * CO) ^ 0.5
                        rm = Log(1 + 0.2 * hm / rb) / Log(10)
                        rm = (hm - QZ) / QZ * rm

                        rm = Log(1 + R / rb) / Log(10) + rm
                        rm = (CO ^ 2 - hm ^ 2) / rm
                        Qy = 1.366 * cc * rm
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.1.bmp", 0.0, 0.0, True, True)
                        wordapp.InsertString("经计算得：h=" + Format(h0, "0.00") + "m；hm=" + Format(hm, "0.00") + "m；R=" + Format(R, "0.00") + "m；")
                    Case 1
                        ' M is H less the pipe length and half the filter. It enters
                        ' lg(L²/(M²−0.14l²)) scaled by 0.25l/M. No R is computed on this path.
                        CS = CO - CG - QZ / 2
                        rm = Log(L2 ^ 2 / (CS ^ 2 - 0.14 * QZ ^ 2)) / Log(10)
                        rm = 0.25 * QZ * rm / CS
                        rm = Log(0.66 * QZ / rb) / Log(10) + rm
                        rm = (QZ + sd) / (Log(2 * L2 / rb) / Log(10)) + QZ / rm
                        Qy = 1.366 * cc * sd * rm
                        wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m")
                    Case 2
                        ' The formula depends on whether L exceeds the filter length.
                        ' Log(x+√(x²+1)) is the inverse hyperbolic sine of x = 0.44l/L, turned
                        ' into base 10 by the division.
                        If L2 > QZ Then
                            rm = 0.44 * QZ / L2
                            rm = Log(rm + Sqrt(rm ^ 2 + 1)) / Log(10)
                            rm = Log(0.66 * QZ / rb) / Log(10) - 0.22 * rm
                            rm = (QZ + sd) / (Log(2 * L2 / rb) / Log(10)) + QZ / rm
                            Qy = 1.366 * cc * sd * rm

                        Else
                            rm = Log(0.66 * QZ / rb) / Log(10) - 0.11 * QZ / L2
                            rm = (QZ + sd) / (Log(2 * L2 / rb) / Log(10)) + QZ / rm
                            Qy = 1.366 * cc * sd * rm

                        End If
                End Select
            Case 2
                Select Case bp
                    Case 0
                        ' Confined cases use M = CL − CF between the two impermeable surfaces and
                        ' R = 10S√k. They use 2.73 (twice 1.366) with M·S in place of (2H−S)S.
                        CS = CL - CF
                        R = 10 * sd * cc ^ 0.5
                        Qy = 2.73 * cc * CS * sd / (Log(1 + R / rb) / Log(10))
                        wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m；R=" + Format(R, "0.00") + "m；")
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0.0, 0.0, True, True)
                    Case 1
                        CS = CL - CF
                        R = 10 * sd * cc ^ 0.5
                        Qy = 2.73 * cc * CS * sd / (Log(2 * L2 / rb) / Log(10))
                        wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m；R=" + Format(R, "0.00") + "m；")
                        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0.0, 0.0, True, True)
                    Case 2
                        CS = CL - CF
                        R = 10 * sd * cc ^ 0.5
                        rm = Cos(PI * (L2 - m2) / (2 * (L2 + m2)))
                        rm = Log(2 * (L2 + m2) / (PI * rb) * rm) / Log(10)
                        Qy = 2.73 * cc * CS * sd / rm
                        wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m；")
                End Select
            ' ct 3 ignores bp. The correction (M−l)/l·lg(1+0.2M/r0) is added to lg(1+R/r0).
            Case 3
                CS = CL - CF
                R = 10 * sd * cc ^ 0.5
                rm = (CS - QZ) * Log(1 + 0.2 * CS / rb) / Log(10) / QZ
                rm = Log(1 + R / rb) / Log(10) + rm
                Qy = 2.73 * cc * CS * sd / rm
                wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0.0, 0.0, True, True)
                wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m；R=" + Format(R, "0.00") + "m；")
            ' ct 4 ignores bp. It combines the confined R with the numerator (2H−M)M − h0².
            Case 4
                CS = CL - CF
                R = 10 * sd * cc ^ 0.5
                h0 = z - CF - CG
                Qy = 1.366 * cc * ((2 * CO - CS) * CS - h0 ^ 2) / (Log(1 + R / rb) / Log(10))
                wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\10.1.2.bmp", 0.0, 0.0, True, True)
                wordapp.InsertString("经计算得：M=" + Format(CS, "0.00") + "m；h=" + Format(h0, "0.00") + "m；R=" + Format(R, "0.00") + "m；")
        End Select
        wordapp.InsertString("Q=" + Format(Qy, "0.00") + "m")
        wordapp.SetUpNoteFont()
        wordapp.InsertString("3")
        wordapp.SetDefault()
        wordapp.InsertLineString("/d")
        ' A negative inflow is flagged with a warning, but the remaining steps still run with that
        ' value.
        If Qy < 0 Then
            wordapp.WriteSpace(16)
            wordapp.InsertWarnlineString("涌水量小于零，录入参数不合理!")
        End If
        wordapp.SetDefault()
        wordapp.InsertLineString("3. 计算单井出水量")
        ' 376.9908 is 120×π, and cs1/2000 turns a diameter in mm into a radius in m. Example: 50
        ' mm, filter 1.0 m and k 8 give 18.85 m³/d. The printout shows 3.14, so its factors
        ' multiply to slightly less.
        v = 376.9908 * cs1 * QZ * cc ^ (1 / 3) / 2000
        wordapp.InsertString("q=120×3.14×" + Format(cs1 / 2000, "0.000"))
        wordapp.InsertString("×" + Format(QZ, "0.00") + "×" + Format(cc ^ (1 / 3), "0.00") + "=" + Format(v, "0.00") + "m")
        wordapp.SetUpNoteFont()
        wordapp.InsertString("3")
        wordapp.SetDefault()
        wordapp.InsertLineString("/d")
        wordapp.InsertLineString("4. 计算井点管数量")
        ' A 10% margin is added and the count is not rounded, so spacing below divides by a
        ' fractional count. Example: 1.1×713/18.85 ≈ 41.6.
        nw = 1.1 * Qy / v
        wordapp.InsertString("n=1.1×Q/q=1.1×" + Format(Qy, "0.00") + "/" + Format(v, "0.00"))
        wordapp.InsertLineString("=" + Format(nw, "0.00") + "根")
        wordapp.InsertLineString("5. 井点间距D")
        ' The ring length follows the pit shape: 2×(Ba+CC2), the perimeter CC2, or 3.14×Ba.
        If bk = 0 Then
            DJ = 2 * (Ba + CC2) / nw
            wordapp.InsertString("D=L/n=2×(" + Format(Ba, "0.00") + "+" + Format(CC2, "0.00") + ")/" + Format(nw, "0.00"))
        ElseIf bk = 1 Then
            DJ = CC2 / nw
            wordapp.InsertString("D=L/n=" + Format(CC2, "0.00") + "/" + Format(nw, "0.00"))
        Else
            DJ = 3.14 * Ba / nw
            wordapp.InsertString("D=L/n=3.14×" + Format(Ba, "0.00") + "/" + Format(nw, "0.00"))
        End If
        wordapp.InsertLineString("=" + Format(DJ, "0.00") + "m")
        wordapp.InsertString("考虑到井管间距应符合0.4m的模数，并且四角井管应加密，最后可取井点管间距在四周中间部分")
        ' Spacing is rounded down to a 0.4 m module, and corners use one module less. DJ 1.5 gives
        ' 1.20 m and 0.80 m. When at most one module fits, both keep 0.40 m so they never drop to
        ' zero.
        If Int(DJ / 0.4) > 1 Then
            wordapp.InsertLineString("为" + Format(Int(DJ / 0.4) * 0.4, "0.00") + "m，角部分适当")
            wordapp.InsertLineString("加密至" + Format((Int(DJ / 0.4) - 1) * 0.4, "0.00") + "m。")
        Else
            wordapp.InsertLineString("为" + Format(0.4, "0.00") + "m，角部分适当")
            wordapp.InsertLineString("加密至" + Format(0.4, "0.00") + "m。")
        End If


        ' The centre drawdown is checked only for complete wells (ct 0 and 2). nw is overwritten
        ' by the entered well count, and the comma-separated distances are multiplied, so
        ' lg(product)/nw is the mean of their logs. Example: 10, 20 and 40 with nw 3 give lg
        ' 8000/3 = 1.301 = lg 20.
        If ct = 0 Or ct = 2 Then
            nw = c2dbl(getdata(FindValue("井点降水井点数", "")))
            Dim str1 As String = getdata(FindValue("井点降水井点至基坑中心距离", ""))

            rm = 1
            For i = 1 To getNumStr(str1, ",")
                rm = rm * Val(GetSubStr(str1, i, ","))
            Next
            rm = Log(rb + R) / Log(10) - Log(rm) / Log(10) / nw
            If ct = 0 Then
                ' Solves H² − y² = Q·rm/(1.366k) for y, and S = H − y. If the right side exceeds
                ' H², the square root gives NaN and the comparison below fails.
                rm = CO ^ 2 - Qy * rm / (1.366 * cc)
                SC = CO - rm ^ 0.5

            Else
                ' The confined form S = 0.366·Q·rm/(M·k) uses the M set in the ct 2 inflow branch.
                SC = 0.366 * Qy * rm / (CS * cc)
            End If
            wordapp.InsertLineString("6. 校核基坑中心点降深")
            wordapp.InsertLineString("计算公式如下：")
            If ct = 0 Then

                wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\11.2.1.bmp", 0.0, 0.0, True, True)
            Else
                wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\11.2.2.bmp", 0.0, 0.0, True, True)
            End If

            ' The check passes when the computed centre drawdown is at least the required S.
            If SC >= sd Then
                wordapp.InsertLineString("计算得：S=" + Format(SC, "0.00") + "≥" + Format(sd, "0.00") + "m       满足要求")
            Else
                wordapp.InsertLineString("计算得：S=" + Format(SC, "0.00") + "<" + Format(sd, "0.00") + "m       不满足要求")
            End If
            ' The pump step is numbered 7 after the check and 6 without it.
            wordapp.InsertLineString("7. 抽水设备选择")
        Else
            wordapp.InsertLineString("6. 抽水设备选择")
        End If
        wordapp.InsertString("涌水量: Q=" + Format(Qy, "0.00") + "m")
        wordapp.SetUpNoteFont()
        wordapp.InsertString("3")
        wordapp.SetDefault()
        ' Dividing m³/d by 86.4 gives L/s (1000 L per 86 400 s), so 713 m³/d is 8.25 L/s.
        wordapp.InsertLineString("/d=" + Format(Qy / 86.4, "0.00") + "L/s")
        wordapp.SetDefault()
        wordapp.InsertLineString("水泵功率用下式计算:")
        wordapp.InsertBmpFile(My.Application.Info.DirectoryPath + "\bmp\z1.0.1.bmp", 0.0, 0.0, True, True)
        ' Example: Qy 713, U1 6, n1 0.7 and n2 0.8 give 8556/(86.4×102×0.56) ≈ 1.73 kW.
        PW = 2 * Qy * U1 / (86.4 * 102 * n1 * n2)
        wordapp.InsertString("解得水泵功率　N=2×" + Format(Qy, "0.00") + "×" & U1 & "/(102×86.4×" & n1 & "×" & n2 & ")")

        wordapp.InsertLineString("=" + Format(PW, "0.00") + "kW")
        wordapp.SetDefault()
        ' The document is saved under a fixed name, whatever the inputs.
        wordapp.SaveDoc("轻型井点降水施工方案")
    End Sub

End Class
