' Builds a calculation report for a scaffold wall tie. It reads stored inputs by their Chinese
' labels through getdata(FindValue(...)), prints an input summary and a diagram, then derives the
' tie's axial force N_l and prints each design check with its numbers. N_l is computed once and
' feeds every check: the member strength check or the tool-capacity check, the buckling check, the
' fastener-slip check against the scaffold, and one structure-side connection check chosen by the
' connection-type code. A failed check writes a failure line and clears the shared gblnOpt flag,
' which this code never sets back to True. Text is written in statement order, so moving a block
' moves its text in the report.
Partial Public Class AppSlabJH
    Inherits ClsBK

    ''' <summary>
    ''' The result is set True at the start and never changed, so callers learn of failed checks
    ''' only through gblnOpt. fgama0 is the factor γ0 that scales N_l in the member and
    ''' connector-bar checks, and it defaults to 1.
    ''' </summary>
    Function y_LqjBook(blnIfNot As Integer, strPath As String, fWk As Double, Optional fgama0 As Double = 1) As Boolean

        Dim fS As Double
        Dim fA As Double, fi As Double, f0 As Double
        Dim fNd As Double, fNlw As Double, fW0 As Double
        Dim flambda As Double, fPhi As Double
        Dim fN1 As Integer, fFtwb As Double, ft As Double, nBK As Integer, nKouNum As Integer, nLimaNum As Integer
        Dim strBk As String
        Dim fAs As Double, fAs1 As Double
        Dim fFeS As Double, fAs_A As String, strImageName As String, fKouN As Double
        Dim fB As Double, fH As Double
        Dim fPhiφUse As Double
        Dim fT0 As Double, fL As Double, fN0 As Double, fS1 As Integer, fd As Double, ftb As Double
        Dim fFybs As Double, fdb As Double, fN6 As Integer, fdC As Double, fFy As Double, fpd As Double
        Dim fFtwbLW As Double, fhm As Double, fφs As Double, fNs As Double, fAw As Double
        Dim fσ As Double, fσUse As Double, fσh As Double, falfa As Double, fAsU As Double
        Dim fL1 As Double, fσL1 As Double, fla As Double, fdUse As Double, fAsU1 As Double
        Dim flwLW As Double, fAsU2 As Double, fsU2 As Double
        Dim ZhongL As Integer

        y_LqjBook = True
        ' fWk is overwritten with the stored wind-load value, so the argument passed in has no
        ' effect on any figure that follows.
        fWk = Val(getdata(FindValue("连墙件专用风荷载标准值", "")))

        Dim g_Rtf As MyRechTxt2
        g_Rtf = frmTestMyControl.MyRechTxt1
        Dim fW As Double, fH1 As Double '宽度高度

        fW = 100
        fH1 = 100
        strImageName = ""
        ' In the report strings, &…& wraps subscripts and #…# wraps superscripts, as in w&k& and
        ' mm#2#.
        WriteZW_U_D("连墙件水平间距" & getdata(FindValue("连墙件水平间距", "")) & "m，", False, False)
        WriteZWL_U_D("竖向间距" & getdata(FindValue("连墙件竖向间距", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件计算长度" & getdata(FindValue("连墙件计算长度", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件约束脚手架平面外变形轴向力" & getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")) & "kN，", True, False)
        WriteZW_U_D("连墙件与架体扣件连接类型选择" & getdata(FindValue("连墙件与架体扣件连接类型数值", "")) & "，", False, False)
        WriteZWL_U_D("扣件抗滑移折减系数" & getdata(FindValue("连墙件扣件抗滑移折减系数", "")) & "。", True, False)
        WriteZWL_U_D("连墙件与结构连接方式采用" & getdata(FindValue("连墙件连接方式数值", "")) & "，", True, False)
        Dim l_k As Integer
        ' This code chooses which connection inputs are printed and which diagram is inserted. The
        ' same code is read again into nLimaNum for the calculations. A value outside 0 to 5 falls
        ' back to the fastener text and image here, while the structure-side check prints an error
        ' line for it.
        l_k = Int(getdata(FindValue("连墙件连接方式", "")))
        Select Case l_k '不同连墙件连接方式

            Case 0
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strImageName = "Lian_KouJ.jpg"
            Case 1
                WriteZWL_U_D("对接焊缝抗拉抗压强度" & getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋件锚板厚度" & getdata(FindValue("连墙件预埋件锚板厚度", "")) & "mm，", True, False)
                WriteZWL_U_D("预埋件锚筋直径" & getdata(FindValue("连墙件预埋件锚筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("锚筋个数" & getdata(FindValue("连墙件预埋件锚筋个数", "")) & "，", True, False)
                WriteZWL_U_D("锚筋材料类型选用" & getdata(FindValue("连墙件预埋件锚筋材料类型数值", "")) & "，", True, False)
                strImageName = "Lian_HanF.jpg"
            Case 2
                WriteZWL_U_D("螺栓直径为" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                strImageName = "Lian_LuoS.jpg"
            Case 3
                WriteZWL_U_D("螺栓直径" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土与螺栓容许粘结强度τ=" & getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土强度等级" & getdata(FindValue("连墙件混凝土强度等级数值", "")) & "，", True, False)
                strImageName = "Lian_LuoS.jpg"
            Case 4
                WriteZWL_U_D("拉结柔性钢筋抗拉强度为" & getdata(FindValue("拉结柔性钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("柔性钢筋直径为" & getdata(FindValue("柔性钢筋直径", "")) & "mm，", True, False)
                strImageName = "Lian_LaJie.jpg"
            Case 5
                WriteZWL_U_D("既拉又撑连墙件形式为" & getdata(FindValue("连墙件既拉又撑类型数值", "")) & "，", True, False)
                WriteZWL_U_D("导接件钢筋直径为" & getdata(FindValue("导接件钢筋直径", "")) & "mm，钢筋抗拉强度为" & getdata(FindValue("导接件钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋钢筋直径为" & getdata(FindValue("V字型预埋螺纹钢筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("混凝土与钢筋容许粘结强度为" & getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("钢筋锚固深度为" & getdata(FindValue("螺纹钢筋锚固深度", "")) & "mm，", True, False)
                ' Only this type takes its image name from stored data, and it is drawn at 60 by
                ' 60 instead of the 100 by 100 set above.
                strImageName = getdata(FindValue("连墙件计算书配图", ""))
                fW = 60: fH1 = 60
            Case Else
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strImageName = "Lian_KouJ.jpg"
        End Select
        ' Material code 4 prints a single capacity instead of section properties. Every other
        ' code, including unknown ones, prints the area, the radius of gyration and the strength.
        Select Case CInt(Int(getdata(FindValue("连墙件材料类型", ""))))
            Case 0
                WriteZWL_U_D("连墙件材料：钢管Φ" & getdata(FindValue("连墙件钢管直径数值", "")) & "×" & getdata(FindValue("连墙件钢管壁厚数值", "")) & "mm", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 1
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 2
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 3
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            ' The tool-type material prints only its capacity, and the check further down
            ' compares γ0N&l& with it in place of the strength and stability checks.
            Case 4
                WriteZW_U_D("连墙件材料选择工具式连墙件，", False, False)
                WriteZWL_U_D("单个连墙件最大承载力为" & getdata(FindValue("连墙件单个连墙件最大承载力", "")) & "kN。", True, False)
            Case Else
                WriteZWL_U_D("连墙件材料选择自定义类型，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
        End Select


        Dim w0 As Integer
        Dim rtfTxt As MyRechTxt2
        ' Code 1 labels the wind value as user-defined, and any other value prints the w0·us·uz
        ' breakdown. In both branches the printed w_k is the stored value, not a product computed
        ' here.
        w0 = Int(getdata(FindValue("连墙件自定义风荷载标准值", "")))
        If w0 = 1 Then '自定义风荷载标准值
            WriteZWL_U_D("风荷载标准值采用自定义类型，", True, False)
            WriteZWL_U_D("风荷载标准值 w&k&=" & getdata(FindValue("连墙件风荷载标准值", "")) & "kN/m#2#", True, False)
        Else
            WriteZWL_U_D("基本风压 w&0&=" & getdata(FindValue("连墙件基本风压", "")) & "kN/m#2#", True, False)
            WriteZWL_U_D("风荷载体型系数 u&s&=" & getdata(FindValue("连墙件风荷载体型系数", "")), True, False)
            WriteZWL_U_D("风荷载高度变化系数 u&z&=" & getdata(FindValue("连墙件风荷载高度变化系数", "")), True, False)
            WriteZWL_U_D("风荷载标准值 w&k&=w&0&×u&s&×u&z&=" & getdata(FindValue("连墙件风荷载标准值", "")) & "kN/m#2#", True, False)
        End If
        WriteZWL_U_D("结构重要性系数 γ&0&=" & getdata(FindValue("连墙件结构重要性系数", "")), True, False)
        WriteSpace(6, False)
        ' strPath must end with a path separator, because the "bmp\" folder name is appended to it
        ' directly.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & strImageName, fW, fH1, True, False) '插入结构图
        WriteZWL_U_D("         图  连墙件示意图", True, False)
        SetDefault(False)
        g_Rtf = Nothing
        '脚手架相关信息
        ft = Val(getdata(FindValue("连墙件架体钢管直径数值", "")))
        fT0 = Val(getdata(FindValue("连墙件架体钢管壁厚数值", "")))
        fS = Val(getdata(FindValue("连墙件水平间距", "")))
        f0 = Val(getdata(FindValue("连墙件竖向间距", "")))
        fL = Val(getdata(FindValue("连墙件计算长度", "")))
        fN0 = Val(getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")))
        nBK = CInt(getdata(FindValue("连墙件与架体扣件连接类型", "")))

        fKouN = Val(getdata(FindValue("连墙件扣件抗滑移折减系数", ""))) '扣件抗力取值

        nLimaNum = CInt(getdata(FindValue("连墙件连接方式", "")))
        nKouNum = CInt(getdata(FindValue("连墙件与结构扣件连接类型", "")))
        fFeS = Val(getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")))
        fB = Val(getdata(FindValue("连墙件预埋件锚板厚度", "")))
        fH = Val(getdata(FindValue("连墙件预埋件锚筋直径", "")))
        fS1 = CInt(getdata(FindValue("连墙件预埋件锚筋个数", "")))
        fAs_A = getdata(FindValue("连墙件预埋件锚筋材料类型", ""))
        fd = Val(getdata(FindValue("连墙件螺栓直径", "")))
        fN1 = CInt(getdata(FindValue("连墙件螺栓数量", "")))
        fFtwb = Val(getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")))
        ftb = Val(getdata(FindValue("连墙件螺栓抗拉强度设计值", "")))
        strBk = getdata(FindValue("连墙件混凝土强度等级", ""))
        fFybs = Val(getdata(FindValue("拉结柔性钢筋抗拉强度", "")))
        fdb = Val(getdata(FindValue("柔性钢筋直径", "")))
        fN6 = CInt(getdata(FindValue("连墙件既拉又撑类型", "")))
        fdC = Val(getdata(FindValue("导接件钢筋直径", "")))
        fFy = Val(getdata(FindValue("导接件钢筋抗拉强度", "")))
        fpd = Val(getdata(FindValue("V字型预埋螺纹钢筋直径", "")))
        fFtwbLW = Val(getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")))
        fhm = Val(getdata(FindValue("螺纹钢筋锚固深度", "")))

        ' ZhongL repeats the material code used for the printout above; a value of 4 switches the
        ' member checks to the tool-capacity comparison.
        ZhongL = CInt(getdata(FindValue("连墙件材料类型", "")))
        fA = Val(getdata(FindValue("连墙件截面积", "")))

        fi = Val(getdata(FindValue("连墙件回转半径", "")))
        fφs = Val(getdata(FindValue("连墙件抗压强度设计值", "")))
        fNs = Val(getdata(FindValue("连墙件单个连墙件最大承载力", "")))
        ' Spacings in m give A_w in m², and w_k in kN/m² then gives N_lw in kN. For example, 1.8 m
        ' by 3.6 m gives A_w = 6.48 m², and w_k = 0.5 gives N_lw = 1.5×0.5×6.48 = 4.86 kN. With
        ' N_0 = 3 kN, N_l is 7.86 kN.
        fW0 = fWk
        fAw = fS * f0
        fNlw = 1.5 * fW0 * fAw
        fNd = fNlw + fN0
        ' The length is stored in m and the radius of gyration in mm, hence the ×1000. For
        ' example, 0.6 m with i = 15.9 mm gives λ = 600/15.9 ≈ 37.74. Because the operands are
        ' Double, a zero radius yields Infinity rather than an exception.
        flambda = fL * 1000 / fi
        ' φ is looked up from λ through yTable and divides the stress only in the stability value
        ' fσUse.
        fPhi = yTable.Getφ3(flambda, -1)


        ' N_l in kN ×1000, divided by A in mm², gives N/mm². For example, γ0 = 1, N_l = 7.86 kN
        ' and A = 424 mm² give σ ≈ 18.54 N/mm². fσUse is the same stress further divided by φ.
        fσ = fgama0 * fNd * 1000 / fA
        fσUse = fgama0 * fNd * 1000 / fA / fPhi
        ' Both member checks compare against 0.85 times the stored design strength; for example, f
        ' = 205 gives an allowable of 174.25 N/mm².
        fPhiφUse = 0.85 * fφs


        '计算连墙件与主体结构连接：
        Select Case nLimaNum


            ' Only the values for the chosen connection type are computed here. Type 0 needs none,
            ' because its fastener check uses N_l directly.
            Case 0 '扣件连接

            Case 1 '焊接连接
                ' The weld stress uses the tie's own section area A and N_l without γ0.
                fσh = fNd * 1000 / fA

                ' For example, 4 bars of 12 mm give A_s = 4×π×144/4 ≈ 452.4 mm². A 10 mm plate
                ' gives α_b = 0.6+0.25×10/12 ≈ 0.808. With N_l = 7.86 kN, the required area is
                ' 7860/(0.8×0.808×300) ≈ 40.5 mm². The 300 is the fixed bar strength that the
                ' printed text states.
                fAs = fS1 * 3.1415925F * fH * fH / 4
                falfa = 0.6 + 0.25 * fB / fH
                fAsU = fNd * 1000 / (0.8 * falfa * 300)

            Case 2 '螺栓连接
                ' This is the total tensile area of fN1 bolts of diameter d; for example, 2 bolts
                ' of 12 mm give about 226.2 mm².
                fL1 = fN1 * 3.1415925F * fd * fd / 4
                fσL1 = fNd * 1000 / fL1


            Case 3 '膨胀螺栓
                ' The required embedment depth comes from bond as N_l×1000/(π·d·τ). For example,
                ' 7.86 kN, d = 12 mm and τ = 1.5 N/mm² give about 139 mm. No embedment depth is
                ' read for this type, so the value is only printed as a requirement.
                fla = fNd * 1000 / (3.141592502593994 * fd * fFtwb)
                fL1 = fN1 * 3.1415925F * fd * fd / 4
                fσL1 = fNd * 1000 / fL1

            Case 4 '拉结柔性钢筋
                ' This solves N/(πd²/4) ≤ f_y for the smallest diameter d. For example, 7.86 kN
                ' with f_y = 210 gives √(4×7860/(π×210)) ≈ 6.90 mm.
                fdUse = (4 * fNd * 1000 / fFybs / 3.141592502593994) ^ 0.5


            Case 5 '既拉又撑
                ' The connector-bar stress includes γ0, while the embedded-bar depth and stress
                ' below use N_l alone.
                fAs1 = 3.141592502593994 * fdC * fdC / 4
                fAsU1 = fgama0 * fNd * 1000 / fAs1 '钢筋使用面积

                ' This uses the same bond formula as the expansion bolt, but with the embedded bar
                ' diameter fpd and its bond strength. The result is later compared with the stored
                ' actual depth fhm.
                flwLW = fNd * 1000 / (3.141592502593994 * fpd * fFtwbLW)

                ' fsU2 is later compared with fFy, the connector-bar strength, because no separate
                ' strength is read for the embedded bar.
                fAsU2 = 3.141592502593994 * fpd * fpd / 4 '拉环钢筋使用面积
                fsU2 = fNd * 1000 / fAsU2

        End Select

        rtfTxt = frmTestMyControl.MyRechTxt1
        ' This part walks through N_l = N_lw + N_0 using the values computed above. The "###0.000"
        ' format prints three decimals with at least one integer digit.
        WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
        WriteZWL_U_D("     N&l& = N&lw& + N&0&", True, False)
        WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
        WriteZWL_U_D("               N&lw& = 1.5 × w&k& × A&w&", True, False)
        WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(fW0, "###0.000") & "kN/m#2#；", True, False)
        WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
        WriteSpace(21, False)
        WriteZWL_U_D(" A&w& = " & Format(fS, "###0.00") & "×" & Format(f0, "###0.00") & " = " & Format(fAw, "###0.000") & "m#2#；", True, False)
        WriteZWL_U_D("      N&0& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&0& = " & Format(fN0, "###0.0"), True, False)
        WriteZWL_U_D("经计算得到 N&lw& = 1.5×" & Format(fW0, "###0.000") & "×" & Format(fAw, "###0.000") & "=" & Format(fNlw, "###0.000") & "kN，", True, False)
        WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(fNd, "###0.000") & "kN", True, False)

        ' For example, with γ0 = 1.1 and N_l = 7.86 kN, the product 8.646 kN passes against a
        ' stored capacity of 10 kN and fails against 8 kN.
        If ZhongL = 4 Then
            WriteZWL_U_D("根据工具式连墙件承载力要求，轴向力设计值需满足：", True, False)
            WriteZWL_U_D("      γ&0&N&l& = " & Format(fgama0, "###0.00") & "×" & Format(fNd, "###0.000") & " = " & Format(fgama0 * fNd, "###0.000") & "kN；", True, False)
            If fgama0 * fNd <= fNs Then
                WriteW("      γ&0&N&l&≤" & Format(fNs, "###0.000") & "kN，工具式连墙件承载力满足要求!", True, True, False)
            Else
                WriteW("      γ&0&N&l&＞" & Format(fNs, "###0.000") & "kN，工具式连墙件承载力不满足要求!", False, True, True)
                ' gblnOpt is only ever cleared in this code, so a single failure anywhere in the
                ' report leaves it False.
                gblnOpt = False
            End If
        Else
        WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值需满足： ", True, False)
        WriteZWL_U_D("      σ=γ&0&N&l& / A&c& ≤ 0.85f=" & Format(fPhiφUse, "###0.000") & "N/mm#2#；", True, False)
        WriteZWL_U_D("      σ = " & Format(fgama0, "###0.00") & "×" & Format(fNd, "###0.000") & "×1000/" & Format(fA, "###0.000") & " = " & Format(fσ, "###0.000") & "N/mm#2#；", True, False)
        ' The strength check uses σ without φ; the running example, 18.54 against 174.25 N/mm²,
        ' passes.
        If fσ <= fPhiφUse Then
            WriteW("      σ≤0.85f，连墙件的设计计算满足强度设计要求!", True, True, False)
        Else
            WriteW("      σ＞0.85f，连墙件的设计计算不满足强度设计要求!", False, True, True)
            gblnOpt = False
        End If
        End If
        ' This extra check depends only on the connection type and runs whatever the material
        ' code. Its allowable is 0.85 times the connector-bar strength fFy.
        If nLimaNum = 5 Then '既拉又撑类型连墙件还需验算导接件钢筋受拉强度
            WriteZWL_U_D("既拉又撑螺栓连接类型连墙件还需验算导接件钢筋受拉强度，轴向力设计值需满足： ", True, False)
            WriteZWL_U_D("      σ=γ&0&N&l& / A&0& ≤ 0.85f=" & Format(fFy * 0.85, "###0.000") & "N/mm#2#；", True, False)
            WriteZWL_U_D("      A&0& = π×" & Format(fdC, "###0.00") & "#2#/4 = " & Format(fAs1, "###0.00") & "mm#2#；", True, False)
            WriteZWL_U_D("      σ = " & Format(fgama0, "###0.00") & "×" & Format(fNd, "###0.000") & "×1000/" & Format(fAs1, "###0.000") & " = " & Format(fAsU1, "###0.000") & "N/mm#2#；", True, False)
            If fAsU1 <= fFy * 0.85 Then
                WriteW("      σ≤0.85f，导接件钢筋满足强度设计要求!", True, True, False)
            Else
                WriteW("      σ＞0.85f，导接件钢筋不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        ' The buckling check runs only for non-tool materials. The printed formula puts φA in the
        ' denominator, which matches fσUse.
        If ZhongL <> 4 Then
        WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值需满足：", True, False)
        WriteZWL_U_D("      σ=γ&0&N&l& / φA ≤ 0.85f=" & Format(fPhiφUse, "###0.000") & "N/mm#2#；", True, False)
        WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数", True, False)
        WriteZWL_U_D("由长细比 l/i=" & Format(fL * 1000, "###0") & "/" & Format(fi, "###0.00") & "=" & Format(flambda, "###0.00") & "的结果查表得到φ=" & Format(fPhi, "###0.00") & "；", True, False)
        WriteZWL_U_D("      σ = " & Format(fgama0, "###0.00") & "×" & Format(fNd, "###0.000") & "×1000/(" & Format(fPhi, "###0.000") & "×" & Format(fA, "###0.000") & ") = " & Format(fσUse, "###0.000") & "N/mm#2#；", True, False)
        If fσUse <= fPhiφUse Then
            WriteW("      σ≤0.85f，连墙件的设计计算满足稳定性设计要求!", True, True, False)
        Else
            WriteW("      σ＞0.85f，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
            gblnOpt = False
        End If
        End If
        WriteZWL_U_D("", True, False)


        ' The slip checks compare N_l without γ0 against 8 kN for a single fastener (code 0) and
        ' 12 kN for any other code. For example, 7.86 kN passes as single, while 9 kN fails as
        ' single and would pass as double.
        If nBK = 0 Then
            WriteZWL_U_D("连墙件杆件采用单扣件与架体连接。", True, False)
            If fNd <= 8 Then
                WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                WriteW("连墙件与架体连接单扣件满足要求!", True, True, False)
            Else
                WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                WriteW("连墙件与架体连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                gblnOpt = False

            End If
        Else
            WriteZWL_U_D("连墙件杆件采用双扣件与架体连接。", True, False)
            If fNd <= 12 Then
                WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                WriteW("连墙件与架体连接双扣件满足要求!", True, True, False)
            Else
                WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                WriteW("连墙件与架体连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                gblnOpt = False

            End If
        End If
        WriteZWL_U_D("", True, False)
        '***********************结构相关部分开始****************

        Select Case nLimaNum
            ' The structure-side fastener check repeats the same 8 kN and 12 kN limits, selected
            ' by its own code nKouNum.
            Case 0 '扣件连接
                WriteZW_U_D("连墙件杆件与结构部分采用扣件连接方式，", False, False)
                If nKouNum = 0 Then
                    WriteZWL_U_D("采用单扣件。", True, False)
                    If fNd <= 8 Then
                        WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件与结构连接单扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                        WriteW("连墙件与结构连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                        gblnOpt = False


                    End If
                Else
                    WriteZW_U_D("采用双扣件。", False, False)
                    If fNd <= 12 Then
                        WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        WriteW("连墙件与结构连接双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(fNd, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        WriteW("连墙件与结构连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False


                    End If
                End If
                WriteZWL_U_D("", True, False)

            Case 1 '焊接连接
                WriteZWL_U_D("连墙件杆件采用焊接方式与结构部分连接，对接焊缝强度计算公式如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  σ = " & Format(fNd, "###0.000") & "×1000/" & Format(fA, "###0.000") & " = " & Format(fσh, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(fFeS, "###0.000") & "N/mm#2#；", True, False)
                ' The weld stress computed before the report is compared directly with the stored
                ' weld strength, with no 0.85 factor.
                If fσh <= fFeS Then
                    WriteW("      σ≤f&t&，连墙件对接焊缝的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件对接焊缝的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False

                End If

                WriteZWL_U_D("锚板锚筋计算公式如下", True, False)
                WriteZWL_U_D("      As ≥ N/(0.8α&b&f&y&)", True, False)
                WriteZWL_U_D("  其中As -- 锚筋的总截面面积", True, False)
                WriteZWL_U_D("     α&b& -- 锚板的弯曲变形折减系数，α&b&=0.6+0.25t/d", True, False)
                WriteZWL_U_D("     f&y& -- 锚筋的抗拉强度设计值，依据规范GB50010不应大于300N/mm#2#，故取值300N/mm#2#", True, False)
                WriteZWL_U_D("  As = " & Format(fS1, "###0") & "×π×" & Format(fH, "###0.00") & "#2#/4 = " & Format(fAs, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  α&b& = 0.6+0.25×" & Format(fB, "###0.00") & "/" & Format(fH, "###0.00") & " = " & Format(falfa, "###0.00"), True, False)
                WriteZWL_U_D("  As1 = " & Format(fNd, "###0.000") & "×1000/(0.8×" & Format(falfa, "###0.00") & "×300) = " & Format(fAsU, "###0.00") & "mm#2#；", True, False)
                ' The check passes when the provided area is at least the required one; in the
                ' example, 452.4 ≥ 40.5 mm².
                If fAs >= fAsU Then
                    WriteW("      As ≥ As1，锚板锚筋验算满足要求!", True, True, False)
                Else
                    WriteW("      As ＜ As1，锚板锚筋验算不满足要求!", False, True, True)
                    gblnOpt = False

                End If


            Case 2 '螺栓连接
                WriteZWL_U_D("连墙件采用普通螺栓与结构部分连接，普通螺栓计算如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  螺栓总面积 A = " & Format(fN1, "###0") & "×π×" & Format(fd, "###0.00") & "#2#/4 = " & Format(fL1, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(fNd, "###0.000") & "×1000/" & Format(fL1, "###0.00") & " = " & Format(fσL1, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(ftb, "###0.000") & "N/mm#2#；", True, False)
                ' For example, 7860/226.2 ≈ 34.75 N/mm² is compared with the stored bolt tensile
                ' strength.
                If fσL1 <= ftb Then
                    WriteW("      σ≤f&t&，连墙件普通螺栓的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件普通螺栓的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False

                End If

            Case 3 '膨胀螺栓
                WriteZWL_U_D("连墙件采用膨胀螺栓与结构部分连接，膨胀螺栓计算如下", True, False)
                WriteZWL_U_D(" (1)螺栓锚固深度     h ≥ N&l&/(πdτ)", True, False)
                WriteZWL_U_D(" (2)螺栓抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  N&l&/(πdτ) = " & Format(fNd, "###0.000") & "×1000/(π×" & Format(fd, "###0.00") & "×" & Format(fFtwb, "###0.00") & ") = " & Format(fla, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  螺栓锚固深度需满足 h ≥ " & Format(fla, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  螺栓总面积 A = " & Format(fN1, "###0") & "×π×" & Format(fd, "###0.00") & "#2#/4 = " & Format(fL1, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(fNd, "###0.000") & "×1000/" & Format(fL1, "###0.00") & " = " & Format(fσL1, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(ftb, "###0.000") & "N/mm#2#；", True, False)
                ' Expansion bolts pass or fail only on bolt stress; the depth fla above is printed
                ' without a comparison.
                If fσL1 <= ftb Then
                    WriteW("      σ≤f&t&，连墙件膨胀螺栓的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件膨胀螺栓的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False

                End If

            Case 4 '软连接，拉结柔性钢筋
                WriteZWL_U_D("连墙件采用软拉硬撑方式与结构部分连接，拉接柔性钢筋计算如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&y&，" & "   A = πd#2#/4", True, False)
                WriteZWL_U_D("所以钢筋直径需满足：d ≥ (4×" & Format(fNd, "###0.000") & "×1000/π/" & Format(fFybs, "###0.00") & ")#0.5# = " & Format(fdUse, "###0.000") & "mm.", True, False)
                WriteZWL_U_D("实际选用钢筋直径为：d&0& = " & Format(fdb, "###0.00") & "mm；", True, False)
                ' The chosen diameter must be at least the required one; in the example, an 8 mm
                ' bar passes against 6.90 mm.
                If fdUse <= fdb Then
                    WriteW("      柔性钢筋直径选择满足要求!", True, True, False)
                Else
                    WriteW("      柔性钢筋直径选择偏小，不满足要求!", False, True, True)
                    gblnOpt = False

                End If
            Case 5 '钢筋预埋
                WriteZWL_U_D("连墙件采用钢筋预埋杆件与结构部分连接，螺纹钢筋计算如下", True, False)
                WriteZWL_U_D(" (1)钢筋锚固深度     h ≥ N&l&/(πdτ)", True, False)
                WriteZWL_U_D(" (2)钢筋抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  N&l&/(πdτ) = " & Format(fNd, "###0.000") & "×1000/(π×" & Format(fpd, "###0.00") & "×" & Format(fFtwbLW, "###0.00") & ") = " & Format(flwLW, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  钢筋实际锚固深度 h = " & Format(fhm, "###0.00") & "mm；", True, False)
                ' The required depth from bond is compared with the stored actual depth. For
                ' example, a required 139 mm fails against a 120 mm anchorage.
                If flwLW <= fhm Then
                    WriteW("      h ≥ N&l&/(πdτ)，钢筋锚固深度验算满足要求!", True, True, False)
                Else
                    WriteW("      h ＜ N&l&/(πdτ)，钢筋锚固深度验算不满足要求!", False, True, True)
                    gblnOpt = False

                End If

                WriteZWL_U_D("  钢筋面积 A = π×" & Format(fpd, "###0.00") & "#2#/4 = " & Format(fAsU2, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(fNd, "###0.000") & "×1000/" & Format(fAsU2, "###0.00") & " = " & Format(fsU2, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(fFy, "###0.000") & "N/mm#2#；", True, False)
                If fsU2 <= fFy Then
                    WriteW("      σ≤f&t&，钢筋抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，钢筋抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False

                End If
                ' Only subtype code 2 adds the fixed 40 kN limit on N_l, again without γ0.
                If fN6 = 2 Then
                    WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(fNd, "###0.000") & "kN", True, False)
                    If fNd <= 40 Then
                        WriteW("      N&l&≤40kN，节点连接盘抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      N&l&＞40kN，节点连接盘抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False

                    End If
                End If
            ' An unknown connection code prints an error line but leaves gblnOpt unchanged.
            Case Else
                WriteZWL_U_D("类型选择错误，或数据转换错误，请与开发者联系！", True, False)
        End Select
        rtfTxt = Nothing

    End Function

End Class
