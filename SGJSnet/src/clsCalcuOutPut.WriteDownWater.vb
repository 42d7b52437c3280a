' Builds the light well-point dewatering construction plan as a Word document through WordApp and
' saves it. It reads the entered site, aquifer, pit and pump parameters, derives drawdown, aquifer
' thickness and an equivalent pit radius, then writes the template chapters, a parameter summary
' and a step-by-step calculation sheet. The calculations form a chain: pipe length check, inflow Q
' chosen by well type and pit location, single-well yield q, well count and spacing, a
' centre-drawdown check for two well types, and pump power. Each step reuses results from earlier
' steps, so the order of the computations must stay as written.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.Math

Partial Public Class clsCalcuOutPut
    Private Sub WriteDownWater()
        Dim idx As Short

        Dim groundElev, bottomImpervElev, confinedImpervElev, permeability, exposedLength, firstStageElev, pipeDiameter, waterTableElev As Double
        Dim waterDist, secondWaterDist, wellSpacing, pitPerimeter, temp, aquiferThickness, pipeLength, lowerDist, depthH1, requiredLength, avgH, suctionHeight, waterH, waterSlope As Double
        ' pitArea and pitPerimeter change meaning with pitShape. For a rectangle (0) they hold
        ' length and width, for an irregular pit (1) the real area and perimeter, and for a circle
        ' the diameter is in pitArea. Every formula and printed line below follows this
        ' convention.
        Dim pitArea, filterLength, centerDist, pitBottomElev, layerM, wellCount, pumpPower, inflow, singleYield, influenceRadius, equivRadius, drawdown As Double
        Dim pumpEfficiency, motorEfficiency As Double
        Dim centerDrawdown As Double
        Dim distList As String
        Dim pitShape, wellType, pitLocation, wellStages As Integer

        ' All numeric inputs are read once, up front, and looked up by their labels. The values
        ' are then only read, apart from the reuse of temp, layerM, waterH and wellCount further
        ' down.
        groundElev = c2dbl(getdata(FindValue("井点降水地面标高", "")))
        bottomImpervElev = c2dbl(getdata(FindValue("井点降水底部不透水层标高", "")))
        confinedImpervElev = c2dbl(getdata(FindValue("井点降水承压不透水层底面标高", "")))
        permeability = c2dbl(getdata(FindValue("井点降水渗透系数", "")))
        lowerDist = c2dbl(getdata(FindValue("井点降水降低后地下水位至基坑底距离", "")))
        waterSlope = c2dbl(getdata(FindValue("井点降水地下水降落坡度", "")))
        pitArea = c2dbl(getdata(FindValue("井点降水基坑面积", "")))
        waterDist = c2dbl(getdata(FindValue("井点降水基坑到水体的距离", "")))
        pitPerimeter = c2dbl(getdata(FindValue("井点降水基坑周长", "")))
        pitBottomElev = c2dbl(getdata(FindValue("井点降水基坑底标高", "")))
        secondWaterDist = c2dbl(getdata(FindValue("井点降水基坑到第二水体间距", "")))
        firstStageElev = c2dbl(getdata(FindValue("井点降水一级井点地面标高", "")))
        pipeLength = c2dbl(getdata(FindValue("井点降水井点管长度", "")))
        pipeDiameter = c2dbl(getdata(FindValue("井点降水井点管直径", "")))
        waterTableElev = c2dbl(getdata(FindValue("井点降水地下水标高", "")))
        filterLength = c2dbl(getdata(FindValue("井点降水过滤器长度", "")))
        exposedLength = c2dbl(getdata(FindValue("井点降水井管露出地面部分长度", "")))
        centerDist = c2dbl(getdata(FindValue("井点降水降水井至群井中心的水平距离", "")))
        suctionHeight = c2dbl(getdata(FindValue("井点降水允许吸上真空高度", "")))
        pumpEfficiency = c2dbl(getdata(FindValue("井点降水水泵效率", "")))
        motorEfficiency = c2dbl(getdata(FindValue("井点降水动力机械效率", "")))

        ' Val turns non-numeric text into 0, and Int drops any fraction before CInt. A missing or
        ' unreadable selector therefore falls back to option 0 of that choice.
        wellType = CInt(Int(Val(getdata(FindValue("井点降水水井类型", "")))))
        pitShape = CInt(Int(Val(getdata(FindValue("井点降水基坑形状", "")))))
        pitLocation = CInt(Int(Val(getdata(FindValue("井点降水基坑位置", "")))))
        wellStages = CInt(Int(Val(getdata(FindValue("井点降水井点降水级数", "")))))

        ' H1 is the excavation depth below ground. With ground 0.00 and pit bottom −5.00, H1 =
        ' 5.00 m.
        depthH1 = groundElev - pitBottomElev

        ' H0 = H1 + h1 + I·L is the pipe length the drawdown cone needs. With H1 = 5, h1 = 0.5, I
        ' = 0.1 and L = 10, H0 = 6.5 m, and the calculation sheet compares this against the
        ' entered pipe length.
        requiredLength = depthH1 + lowerDist + waterSlope * centerDist
        ' The required drawdown S takes the water table down to h1 below the pit bottom. With the
        ' water table at −1.0, the pit bottom at −5.0 and h1 = 0.5, S = 4.5 m. Later steps use S
        ' as the target.
        drawdown = waterTableElev - pitBottomElev + lowerDist

        ' The aquifer thickness H is measured from the water table down to the bottom impervious
        ' layer. With −1.0 and −15.0, H = 14 m.
        aquiferThickness = waterTableElev - bottomImpervElev

        ' The equivalent radius r0 is set only for shapes 0–2. A rectangle uses length and width,
        ' so 0.29 × (20 + 10) = 8.7 m. An irregular pit uses √(A/3.14), so A = 314 gives 10 m. A
        ' circle uses half the diameter held in pitArea.
        If pitShape = 0 Then
            equivRadius = 0.29 * (pitArea + pitPerimeter)
        ElseIf pitShape = 1 Then
            equivRadius = (pitArea / 3.14) ^ 0.5
        ElseIf pitShape = 2 Then
            equivRadius = pitArea / 2
        End If

        ' Content goes into the document strictly in call order, so the template inserts fix the
        ' chapter sequence. WriteProInfo runs between the first template and SetDefault, which
        ' brings the formatting back to default before the next chapter.
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102井点降水.docx")
            .InsertTemplateFile("201井点降水.docx")
            .InsertTemplateFile("301井点降水.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString("地面标高：" & Format(groundElev, "0.00") & "m；")
            .InsertLineString("基坑底标高:" & Format(pitBottomElev, "0.00") & "m；")
            .InsertLineString("地下水标高:" & Format(waterTableElev, "0.00") & "m；")

            ' The well type chosen here must match the later Select Case in number. Confined types
            ' 2–4 print both impervious elevations, because their layer thickness M is taken from
            ' their difference.
            Select Case wellType
                Case 0
                    .InsertLineString("均质含水层潜水完整井，不透水层面标高:" & Format(bottomImpervElev, "0.00") & "m")
                Case 1
                    .InsertLineString("均质含水层潜水非完整井，不透水层面标高" & Format(bottomImpervElev, "0.00") & "m")
                Case 2
                    .InsertLineString("均质含水层承压完整井，两层不透水层面标高分别为:" & Format(confinedImpervElev, "0.00") & "m、" & Format(bottomImpervElev, "0.00") & "m")
                Case 3
                    .InsertLineString("均质含水层承压非完整井，两层不透水层面标高分别为:" & Format(confinedImpervElev, "0.00") & "m、" & Format(bottomImpervElev, "0.00") & "m")
                Case 4
                    .InsertLineString("均质含水层承压～潜水非完整井，两层不透水层面标高分别为:" & Format(confinedImpervElev, "0.00") & "m、" & Format(bottomImpervElev, "0.00") & "m")
            End Select

            ' Any nonzero stage value is reported as two-stage dewatering. Only 0 gives one stage.
            If wellStages = 0 Then
                .InsertLineString("采用－级降水井降水;")
            Else
                .InsertLineString("采用二级降水井降水;")
            End If
            .InsertLineString("井点管长度" & Format(pipeLength, "0.00") & "m；")
            .InsertLineString("降水井地面以上高度" & Format(exposedLength, "0.00") & "m；")
            ' The reported total length adds the part above ground to the pipe length. The pipe
            ' length check at H0 uses the pipe length alone.
            .InsertLineString("总长度" & Format(exposedLength + pipeLength, "0.00") & "m;")
            .InsertLineString("降水井直径" & Format(pipeDiameter, "0") & "mm；")
            .InsertLineString("过滤器长度" & Format(filterLength, "0.00") & "m;")
            If pitShape = 0 Then
                .InsertString("基坑形状为矩形基坑，")
            ElseIf pitShape = 1 Then
                .InsertString("基坑形状为不规则块状基坑，")
            Else
                .InsertString("基坑形状为圆形基坑，")
            End If

            If pitLocation = 0 Then
                .InsertString("位置在基坑远离边界，")
            ElseIf pitLocation = 1 Then
                .InsertString("岸边降水，")
            ElseIf pitLocation = 2 Then
                .InsertString("基坑位于两地表水体间，")
            ElseIf pitLocation = 3 Then
                .InsertString("基坑靠近隔水边界，")
            End If
            .InsertLineString("")
            ' The perimeter and area in the summary are recomputed from the shape fields. For a
            ' rectangle of 20 × 10 this gives 60 m and 200 m²; for a circle of diameter 10, 31.40
            ' m and 78.50 m². The "2" printed between SetUpNoteFont and SetDefault is the exponent
            ' of m².
            If pitShape = 0 Then
                .InsertLineString("基坑长度:" & Format(pitArea, "0.00") & "m，基坑宽度:" & Format(pitPerimeter, "0.00") & "m；")
                .InsertString("基坑周长:" & Format(2 * pitPerimeter + 2 * pitArea, "0.00") & "m，基坑面积:" & Format(pitArea * pitPerimeter, "0.00") & "m")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertString(";")
            ElseIf pitShape = 1 Then
                .InsertString("基坑周长:" & Format(pitPerimeter, "0.00") & "m，基坑面积:" & Format(pitArea, "0.00") & "m")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertString(";")
            Else
                .InsertLineString("基坑直径:" & Format(pitArea, "0.00") & "m；")
                .InsertString("基坑周长:" & Format(3.14 * pitArea, "0.00") & "m，基坑面积:" & Format(3.14 * pitArea * pitArea / 4, "0.00") & "m")
                .SetUpNoteFont()
                .InsertString("2")
                .SetDefault()
                .InsertString(";")
            End If

            .InsertLineString("")
            .InsertLineString("渗透系数k：" & Format(permeability, "0.00") & "m/d，" & "降低后地下水位至基坑底距离:" & Format(lowerDist, "0.00") & "m")
            .InsertLineString("地下水降落坡度I:" & Format(waterSlope, "0.00") & "，" & "降水井至群井中心的水平距离：" & Format(centerDist, "0.00") & "m。")
            ' Dir returns an empty string when the section drawing is absent, so the figure and
            ' its caption appear only if the file exists. The file is deleted after it is
            ' inserted, so a later run includes it only if the file is written again.
            If Dir(getCFGPath() & "TUDING.WMF") <> "" Then
                WordApp.InsertBmpFile(getCFGPath() & "TUDING.WMF", 0, 0, True, True)
                Kill(getCFGPath() & "TUDING.WMF")
                .InsertLineString("轻型井点降水布置剖面图")
            End If
            .SetDefault()
            .InsertTemplateFile("402井点降水.docx")
            .InsertTemplateFile("501井点降水.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("计算书：")
            .SetTitle4()
            .InsertLineString("轻型井点降水计算书")


            .InsertLineString("")
            .InsertLineString("1.井点管长度计算:")
            ' H1, H0 and h1 are built piece by piece, with each subscript digit written between
            ' SetDownNoteFont and SetDefault. A new symbol needs the same bracketing so that the
            ' text after it stays in the default font.
            .InsertString("H")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertLineString("=" & Format(depthH1, "0.00") & "m")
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
            .InsertString("＋IL=" & Format(depthH1, "0.00") & "+" & Format(lowerDist, "0.00"))
            .InsertString("+" & Format(waterSlope, "0.00") & "×" & Format(centerDist, "0.00"))
            ' The check passes when H0 equals the pipe length exactly. The printed verdict depends
            ' only on this comparison.
            If requiredLength <= pipeLength Then
                .InsertLineString("=" & Format(requiredLength, "0.00") & "<=" & Format(pipeLength, "0.00") & "m　　满足要求!")
            Else
                .InsertLineString("=" & Format(requiredLength, "0.00") & ">" & Format(pipeLength, "0.00") & "m　　不满足要求!")
            End If

            .InsertLineString("2.基坑涌水量计算")
            .InsertBmpFile(GetPicture(wellType, pitLocation, 0), 0, 0, True, True)
            .InsertLineString(" 轻型井点降水计算图")
            .InsertLineString("")
            ' The sign of the pit bottom elevation decides how the subtraction is printed, so a
            ' negative elevation reads "+5.00" rather than "- -5.00". The value shown after the
            ' "=" is always drawdown, whichever branch prints.
            If pitBottomElev > 0 Then
                .InsertString("降低水位深度：S=" & Format(waterTableElev, "0.00") & "-" & Format(pitBottomElev, "0.00") & "+" & Format(lowerDist, "0.00"))
            Else
                .InsertString("降低水位深度：S=" & Format(waterTableElev, "0.00") & "+" & Format(-1 * pitBottomElev, "0.00") & "+" & Format(lowerDist, "0.00"))
            End If
            .InsertLineString("=" & Format(drawdown, "0.00") & "m")
            ' The same sign handling is used for the bottom impervious elevation in the H
            ' expression.
            If bottomImpervElev < 0 Then
                .InsertString("含水层厚度：H=" & Format(waterTableElev, "0.00") & "+" & Format(-1 * bottomImpervElev, "0.00"))
            Else
                .InsertString("含水层厚度：H=" & Format(waterTableElev, "0.00") & "-" & Format(bottomImpervElev, "0.00"))
            End If
            .InsertLineString("=" & Format(aquiferThickness, "0.00") & "m")


            .InsertString("等效半径：r")
            .SetDownNoteFont()
            .InsertString("0")
            .SetDefault()
            ' The printed r0 expression mirrors the branch that computed equivRadius. A shape
            ' value outside 0–2 prints no expression after "r0".
            If pitShape = 0 Then
                .InsertLineString("=0.29×(" & Format(pitArea, "0.00") & "+" & Format(pitPerimeter, "0.00") & ")=" & Format(equivRadius, "0.00") & "m")
            ElseIf pitShape = 1 Then
                .InsertString("=(" & Format(pitArea, "0.00") & "/3.14)")
                .SetUpNoteFont()
                .InsertString("0.5")
                .SetDefault()
                .InsertLineString("=" & Format(equivRadius, "0.00") & "m")
            ElseIf pitShape = 2 Then
                .InsertLineString("=" & Format(pitArea, "0.00") & "/2=" & Format(equivRadius, "0.00") & "m")
            End If
            .InsertLineString("涌水量计算公式如下：")
            .InsertBmpFile(GetPicture(wellType, pitLocation, 1), 0, 0, True, True)


            ' Q is chosen first by well type and then, for types 0–2, by pit location. Types 3 and
            ' 4 ignore the location. Any combination not listed leaves inflow at its default of 0.
            ' Every Log(x)/Log(10) converts VB's natural logarithm to base 10.
            Select Case wellType
                Case 0
                    Select Case pitLocation
                        Case 0
                            ' For unconfined wells the influence radius is R = 2S√(kH). With S =
                            ' 4.5, k = 5 and H = 14, R = 2 × 4.5 × 8.37 ≈ 75.3 m. This R is also
                            ' used in the centre-drawdown check further down.
                            influenceRadius = 2 * drawdown * (permeability * aquiferThickness) ^ 0.5
                            ' Q = 1.366k(2H − S)S / log10(1 + R/r0). With the values above and r0
                            ' = 8.7, (2H − S)S = 105.75, log10(9.66) ≈ 0.985, and Q ≈ 733 m³/d.
                            inflow = 1.366 * permeability * (2 * aquiferThickness - drawdown) * drawdown / (Log(1 + influenceRadius / equivRadius) / Log(10))
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(influenceRadius, "0.00") & "m；")
                        Case 1
                            influenceRadius = 2 * drawdown * (permeability * aquiferThickness) ^ 0.5
                            ' For a bank position the denominator uses the distance to the water
                            ' body, log10(2b/r0), in place of R.
                            inflow = 1.366 * permeability * (2 * aquiferThickness - drawdown) * drawdown / (Log(2 * waterDist / equivRadius) / Log(10))
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(influenceRadius, "0.00") & "m；")
                        Case 2
                            influenceRadius = 2 * drawdown * (permeability * aquiferThickness) ^ 0.5
                            ' Between two water bodies, temp is built in three steps: the cosine
                            ' term from both distances, then the scaling by 2(b1 + b2)/(π·r0),
                            ' then the base-10 log that divides the common numerator.
                            temp = Cos(PI * (waterDist - secondWaterDist) / (2 * (waterDist + secondWaterDist)))
                            temp = 2 * (waterDist + secondWaterDist) / (PI * equivRadius) * temp
                            temp = Log(temp) / Log(10)
                            inflow = 1.366 * permeability * (2 * aquiferThickness - drawdown) * drawdown / temp

                        Case 3
                            influenceRadius = 2 * drawdown * (permeability * aquiferThickness) ^ 0.5
                            ' Near a barrier, the denominator is 2·log10(R + r0) − log10(r0·(2b +
                            ' r0)).
                            temp = Log(equivRadius * (2 * waterDist + equivRadius)) / Log(10)
                            temp = 2 * Log(influenceRadius + equivRadius) / Log(10) - temp
                            inflow = 1.366 * permeability * (2 * aquiferThickness - drawdown) * drawdown / temp
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：R=" & Format(influenceRadius, "0.00") & "m；")

                    End Select

                Case 1
                    Select Case pitLocation
                        Case 0
                            ' h is the height of the pipe bottom above the bottom impervious
                            ' layer. hm, the mean of H and h, is the effective depth used in the
                            ' partially penetrating formula.
                            waterH = groundElev - bottomImpervElev - pipeLength
                            avgH = (aquiferThickness + waterH) / 2
                            influenceRadius = 2 * drawdown * (permeability * aquiferThickness) ^ 0.5
                            temp = Log(1 + 0.2 * avgH / equivRadius) / Log(10)
                            temp = (avgH - filterLength) / filterLength * temp
                            temp = Log(1 + influenceRadius / equivRadius) / Log(10) + temp
                            temp = (aquiferThickness ^ 2 - avgH ^ 2) / temp
                            inflow = 1.366 * permeability * temp
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                            .InsertString("经计算得：h=" & Format(waterH, "0.00") & "m；hm=" & Format(avgH, "0.00") & "m；" & "R=" & Format(influenceRadius, "0.00") & "m；")
                        Case 1
                            ' For a bank position, layerM is reused as H minus the pipe length
                            ' minus half the filter length, and it then feeds the log term and
                            ' divides the correction term.
                            layerM = aquiferThickness - pipeLength - filterLength / 2
                            temp = Log(waterDist ^ 2 / (layerM ^ 2 - 0.14 * filterLength ^ 2)) / Log(10)
                            temp = 0.25 * filterLength * temp / layerM
                            temp = Log(0.66 * filterLength / equivRadius) / Log(10) + temp
                            temp = (filterLength + drawdown) / (Log(2 * waterDist / equivRadius) / Log(10)) + filterLength / temp
                            inflow = 1.366 * permeability * drawdown * temp
                            .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m")
                        Case 2
                            ' The branch depends on whether the water-body distance exceeds the
                            ' filter length. Log(x + √(x² + 1)) / Log(10) is the inverse
                            ' hyperbolic sine of x = 0.44l/b, expressed in base 10.
                            If waterDist > filterLength Then
                                temp = 0.44 * filterLength / waterDist
                                temp = Log(temp + Sqrt(temp ^ 2 + 1)) / Log(10)
                                temp = Log(0.66 * filterLength / equivRadius) / Log(10) - 0.22 * temp
                                temp = (filterLength + drawdown) / (Log(2 * waterDist / equivRadius) / Log(10)) + filterLength / temp
                                inflow = 1.366 * permeability * drawdown * temp
                            Else
                                temp = Log(0.66 * filterLength / equivRadius) / Log(10) - 0.11 * filterLength / waterDist
                                temp = (filterLength + drawdown) / (Log(2 * waterDist / equivRadius) / Log(10)) + filterLength / temp
                                inflow = 1.366 * permeability * drawdown * temp
                            End If
                    End Select

                Case 2
                    Select Case pitLocation
                        Case 0
                            ' For confined wells, M is the thickness between the two impervious
                            ' layers and R = 10S√k. With S = 4.5 and k = 5, R ≈ 100.6 m. Q then
                            ' uses 2.73kMS instead of the unconfined numerator.
                            layerM = confinedImpervElev - bottomImpervElev
                            influenceRadius = 10 * drawdown * permeability ^ 0.5
                            inflow = 2.73 * permeability * layerM * drawdown / (Log(1 + influenceRadius / equivRadius) / Log(10))
                            .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m；R=" & Format(influenceRadius, "0.00") & "m；")
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
                        Case 1
                            layerM = (confinedImpervElev - bottomImpervElev)
                            influenceRadius = 10 * drawdown * permeability ^ 0.5
                            inflow = 2.73 * permeability * layerM * drawdown / (Log(2 * waterDist / equivRadius) / Log(10))
                            .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m；R=" & Format(influenceRadius, "0.00") & "m；")
                            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
                        Case 2
                            layerM = (confinedImpervElev - bottomImpervElev)
                            influenceRadius = 10 * drawdown * permeability ^ 0.5
                            temp = Cos(PI * (waterDist - secondWaterDist) / (2 * (waterDist + secondWaterDist)))
                            temp = Log(2 * (waterDist + secondWaterDist) / (PI * equivRadius) * temp) / Log(10)
                            inflow = 2.73 * permeability * layerM * drawdown / temp
                            .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m；")
                    End Select


                Case 3
                    ' Confined partially penetrating wells add a correction term to log10(1 +
                    ' R/r0): (M − l)/l × log10(1 + 0.2M/r0).
                    layerM = confinedImpervElev - bottomImpervElev
                    influenceRadius = 10 * drawdown * permeability ^ 0.5
                    temp = (layerM - filterLength) * Log(1 + 0.2 * layerM / equivRadius) / Log(10) / filterLength
                    temp = Log(1 + influenceRadius / equivRadius) / Log(10) + temp
                    inflow = 2.73 * permeability * layerM * drawdown / temp
                    .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
                    .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m；R=" & Format(influenceRadius, "0.00") & "m；")
                Case 4
                    layerM = confinedImpervElev - bottomImpervElev
                    influenceRadius = 10 * drawdown * permeability ^ 0.5
                    ' For the confined-to-unconfined case, h is the same pipe-bottom height as in
                    ' type 1, and Q uses (2H − M)M − h².
                    waterH = groundElev - bottomImpervElev - pipeLength
                    inflow = 1.366 * permeability * ((2 * aquiferThickness - layerM) * layerM - waterH ^ 2) / (Log(1 + influenceRadius / equivRadius) / Log(10))
                    .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
                    .InsertString("经计算得：M=" & Format(layerM, "0.00") & "m；" & "h=" & Format(waterH, "0.00") & "m；R=" & Format(influenceRadius, "0.00") & "m；")
            End Select

            ' Q is printed in m³/d with the superscript 3. A negative Q only adds a warning line,
            ' and the later steps still run with that value.
            .InsertString("Q=" & Format(inflow, "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            .InsertLineString("/d")
            If inflow < 0 Then
                .WriteSpace(16)
                .InsertWarnlineString("涌水量小于零，录入参数不合理!")
            End If
            .SetDefault()
            .InsertLineString("3. 计算单井出水量")
            ' The constant 376.9908 is 120 × π. The printed line writes 120 × 3.14, with d/2000 as
            ' the pipe radius in metres from a diameter in millimetres. With d = 50, l = 1.0 and k
            ' = 5, q = 376.99 × 50 × 1.0 × 1.71 / 2000 ≈ 16.1 m³/d.
            singleYield = 376.9908 * pipeDiameter * filterLength * permeability ^ (1 / 3) / 2000
            .InsertString("q=120×3.14×" & Format(pipeDiameter / 2000, "0.000"))
            .InsertString("×" & Format(filterLength, "0.00") & "×" & Format(permeability ^ (1 / 3), "0.00") & "=" & Format(singleYield, "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            .InsertLineString("/d")
            .InsertLineString("4. 计算井点管数量")
            ' The well count includes a 10% margin. Q = 733 and q = 16.1 give n ≈ 50.1, and this
            ' fractional value feeds straight into the spacing without rounding.
            wellCount = 1.1 * inflow / singleYield
            .InsertString("n=1.1×Q/q=1.1×" & Format(inflow, "0.00") & "/" & Format(singleYield, "0.00"))
            .InsertLineString("=" & Format(wellCount, "0.00") & "根")
            .InsertLineString("5. 井点间距D")
            ' The perimeter follows the shape fields: 2 × (length + width) for a rectangle, the
            ' entered perimeter for an irregular pit and 3.14 × diameter for a circle. 2 × (20
            ' + 10) / 58.36 ≈ 1.03 m.
            If pitShape = 0 Then
                wellSpacing = 2 * (pitArea + pitPerimeter) / wellCount
                .InsertString("D=L/n=2×(" & Format(pitArea, "0.00") & "+" & Format(pitPerimeter, "0.00") & ")/" & Format(wellCount, "0.00"))
            ElseIf pitShape = 1 Then
                wellSpacing = pitPerimeter / wellCount
                .InsertString("D=L/n=" & Format(pitPerimeter, "0.00") & "/" & Format(wellCount, "0.00"))
            Else
                wellSpacing = 3.14 * pitArea / wellCount
                .InsertString("D=L/n=3.14×" & Format(pitArea, "0.00") & "/" & Format(wellCount, "0.00"))
            End If
            .InsertLineString("=" & Format(wellSpacing, "0.00") & "m")
            .InsertString("考虑到井管间距应符合0.4m的模数，并且四角井管应加密，最后可取井点管间距在四周中间部分")
            ' The spacing is rounded down to a multiple of 0.4 m, and the corners are set one
            ' module closer. 1.03 / 0.4 → 2, which gives 0.80 m in the middle and 0.40 m at the
            ' corners. When the quotient is 1 or less, both are set to 0.40 m, so neither drops to
            ' 0 or below.
            If Int(wellSpacing / 0.4) > 1 Then
                .InsertLineString("为" & Format(Int(wellSpacing / 0.4) * 0.4, "0.00") & "m，角部分适当")
                .InsertLineString("加密至" & Format((Int(wellSpacing / 0.4) - 1) * 0.4, "0.00") & "m。")
            Else
                .InsertLineString("为" & Format(0.4, "0.00") & "m，角部分适当")
                .InsertLineString("加密至" & Format(0.4, "0.00") & "m。")
            End If
            ' Only well types 0 and 2 get the centre-point drawdown check, which also moves pump
            ' selection from section 6 to 7. Here wellCount is overwritten with the entered number
            ' of wells, so the check uses that count rather than n from step 4.
            If wellType = 0 Or wellType = 2 Then
                wellCount = c2dbl(getdata(FindValue("井点降水井点数", "")))
                distList = getdata(FindValue("井点降水井点至基坑中心距离", ""))
                temp = 1
                ' The comma-separated distances from each well to the pit centre are multiplied
                ' together. An empty list leaves the product at 1, so its log term is 0.
                For idx = 1 To getNumStr(distList, ",")
                    temp = temp * Val(GetSubStr(distList, idx, ","))
                Next idx
                ' temp = log10(r0 + R) − log10(x1·…·xn)/n, using the R and r0 from step 2.
                temp = Log(equivRadius + influenceRadius) / Log(10) - Log(temp) / Log(10) / wellCount
                If wellType = 0 Then
                    ' For unconfined wells, S = H − √(H² − Q·temp/(1.366k)). For confined wells, S
                    ' = 0.366·Q·temp/(M·k), with the M from the Q branch.
                    temp = aquiferThickness ^ 2 - inflow * temp / (1.366 * permeability)
                    centerDrawdown = aquiferThickness - temp ^ 0.5
                Else
                    centerDrawdown = 0.366 * inflow * temp / (layerM * permeability)
                End If

                .InsertLineString("6. 校核基坑中心点降深")
                .InsertLineString("计算公式如下：")
                If wellType = 0 Then
                    .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.1.bmp", 0, 0, True, True)
                Else
                    .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.2.bmp", 0, 0, True, True)
                End If

                ' The check passes when the centre drawdown reaches the required drawdown S from
                ' the top of the routine. Equality counts as a pass.
                If centerDrawdown >= drawdown Then
                    .InsertLineString("计算得：S=" & Format(centerDrawdown, "0.00") & "≥" & Format(drawdown, "0.00") & "m       满足要求")
                Else
                    .InsertLineString("计算得：S=" & Format(centerDrawdown, "0.00") & "<" & Format(drawdown, "0.00") & "m       不满足要求")
                End If
                .InsertLineString("7. 抽水设备选择")
            Else
                .InsertLineString("6. 抽水设备选择")
            End If
            .InsertString("涌水量: Q=" & Format(inflow, "0.00") & "m")
            .SetUpNoteFont()
            .InsertString("3")
            .SetDefault()
            ' Dividing by 86.4 converts m³/d to L/s, since one day has 86 400 s and one m³ is 1000
            ' L. So 864 m³/d gives 10.00 L/s.
            .InsertLineString("/d=" & Format(inflow / 86.4, "0.00") & "L/s")
            .SetDefault()
            .InsertLineString("水泵功率用下式计算:")
            .InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.0.1.bmp", 0, 0, True, True)
            ' 8812.8 = 102 × 86.4, so Q can stay in m³/d; the printed formula shows both factors. Q
            ' = 864, H = 6 and both efficiencies 0.8 give N = 10368 / 5640.19 ≈ 1.84 kW.
            pumpPower = 2 * inflow * suctionHeight / (8812.8 * pumpEfficiency * motorEfficiency)
            .InsertString("解得水泵功率　N=2×" & Format(inflow, "0.00") & "×" & suctionHeight & "/(102×86.4×" & pumpEfficiency & "×" & motorEfficiency & ")")
            .InsertLineString("=" & Format(pumpPower, "0.00") & "kW")
            .SetDefault()
            ' The document is saved only after every section has been written. An exception
            ' earlier in the routine leaves it unsaved.
            .SaveDoc("轻型井点降水施工方案")
        End With
    End Sub
End Class
