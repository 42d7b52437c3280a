''' <summary>
''' Builds a blasting safety calculation report inside frmTestMyControl.MyRechTxt1, reading each
''' input through Data.FindValue and Data.getdata and converting it with c2dbl. WriteBaoPoSafe is
''' the entry point: it writes the title, reads six section switches, and calls a section writer for
''' each switch equal to "1", always in the same order. Each writer reads its own inputs, computes
''' one formula, inserts a formula image from the "bmp" folder under the application directory,
''' lists the parameters, and then prints the formula again with the numbers filled in and the
''' result. The vibration and flying-rock sections also look up a limit in a code table (Get_Vmax,
''' Get_Lmin) and print a red verdict line. The writers share the PowerBmp helper made in the
''' constructor and the path that WriteBaoPoSafe computes.
''' </summary>
Public Class BaoPoSafe
    Inherits ClsBK

    Dim PowerBmp As PowerPro.InsertBmp
    Dim ComMB_Fun As PowerPro.AppSlabJH

    ''' <summary>
    ''' Both helpers are created here, so the section writers can call PowerBmp.Pow_InsertBmpFile
    ''' without checking for Nothing.
    ''' </summary>
    Public Sub New()
        PowerBmp = New PowerPro.InsertBmp
        ComMB_Fun = New PowerPro.AppSlabJH
    End Sub
    '2、计算生成WORD文件
    Public Sub WriteBaoPoSafe(ByRef strPath$, ByRef strWork$)
        ' Index 0 of strJsType is never used. Entries 1 to 6 hold the switch for the vibration
        ' section and for the five distance sections. Each switch is compared with the text "1",
        ' so any other value skips its section.
        Dim i As Integer, strJsType(6) As String
        ' strPath is passed ByRef, so whatever the caller passed in is replaced, and the caller
        ' gets the application directory back.
        strPath = My.Application.Info.DirectoryPath
        ' This guarantees a trailing backslash, because every writer builds image paths as strPath
        ' & "bmp\" & name. Without it, "C:\App" would become "C:\Appbmp\...".
        If Right(strPath, 1) = "\" Then strPath = strPath Else strPath = strPath & "\"
        strJsType(1) = c2dbl(Data.getdata(Data.FindValue("爆破振速对建筑物影响S0", "")))
        strJsType(2) = c2dbl(Data.getdata(Data.FindValue("飞石安全距离S1", "")))
        strJsType(3) = c2dbl(Data.getdata(Data.FindValue("爆破地震安全距离S2", "")))
        strJsType(4) = c2dbl(Data.getdata(Data.FindValue("爆破防毒气安全距离S3", "")))
        strJsType(5) = c2dbl(Data.getdata(Data.FindValue("殉爆安全距离S4", "")))
        strJsType(6) = c2dbl(Data.getdata(Data.FindValue("爆破防冲击波安全距离S5", "")))
        ' The title and the source line are written before any section, so they appear even when
        ' every switch is off.
        WriteTitle("爆破安全计算书", False)
        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据路桥施工计算手册(周水兴、何兆益、邹毅松等编著)", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)

        If strJsType(1) = "1" Then '1、爆破振速与爆破塌落振速对建筑物影响计算:
            WriteT2("爆破振速与爆破塌落振速对建筑物影响计算:", True)
            WriteBaoPoCal_11(i, strWork$, strPath)
            InsertStringEx("——————————————————————————————————", False)
            InsertLineStringEx("————————————", False)
            InsertLineStringEx("", False)
            SetDefault(False)
        End If
        ' The shared heading for the distance sections is written once, and only when at least one
        ' of switches 2 to 6 is on, so that it sits above whichever sub-sections follow.
        If strJsType(2) = "1" Or strJsType(3) = "1" Or strJsType(4) = "1" Or strJsType(5) = "1" Or strJsType(6) = "1" Then
            WriteT2("爆破安全距离计算:", True)
            InsertLineStringEx("", False)
        End If
        ' The distance sub-sections follow in a fixed order: flying rock, seismic, toxic gas,
        ' sympathetic detonation, then air shock wave. Each is indented by WriteSpace and followed
        ' by a blank line.
        If strJsType(2) = "1" Then '飞石安全距离计算
            WriteSpace(4, False)
            WriteT2(" * 飞石安全距离计算", True)
            WriteBaoPoCal_21(i, strWork$, strPath)
            InsertLineStringEx("", False)
        End If
        If strJsType(3) = "1" Then '爆破地震安全距离计算
            WriteSpace(4, False)
            WriteT2(" * 爆破地震安全距离计算", True)
            WriteBaoPoCal_22(i, strWork$, strPath)
            InsertLineStringEx("", False)
        End If
        If strJsType(4) = "1" Then '爆破防毒气安全距离计算
            WriteSpace(4, False)
            WriteT2(" * 爆破防毒气安全距离计算", True)
            WriteBaoPoCal_23(i, strWork$, strPath)
            InsertLineStringEx("", False)
        End If
        If strJsType(5) = "1" Then '殉爆安全距离计算
            WriteSpace(4, False)
            WriteT2(" * 殉爆安全距离计算", True)
            WriteBaoPoCal_24(i, strWork$, strPath)
            InsertLineStringEx("", False)
        End If
        If strJsType(6) = "1" Then '爆破防冲击波安全距离计算
            WriteSpace(4, False)
            WriteT2(" * 爆破防冲击波安全距离计算", True)
            WriteBaoPoCal_25(i, strWork$, strPath)
            InsertLineStringEx("", False)
        End If
    End Sub
    ''' <summary>
    ''' Computes the vibration velocity v = K·(Q^(1/3)/R)^α, writes the explanation and the
    ''' filled-in formula, and then prints the limit and a verdict for the building class. nFileNum
    ''' and strWork are accepted but not read here.
    ''' </summary>
    Private Sub WriteBaoPoCal_11(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        Dim fQ!, fV!, fK!, fA!, fR!, fTmp!, strLab1$, strLab1_1$, strVmaxLab1$
        ' Both limits start at 0. If the class code matches no case in Get_Vmax, they stay 0 and
        ' the strings stay empty.
        Dim fVmax1! = 0.0, fVmax2! = 0.0
        strLab1 = "" : strLab1_1 = "" : strVmaxLab1 = ""
        ' The building class is kept as text because Get_Vmax selects by comparing strings "0" to
        ' "4".
        strLab1_1 = c2dbl(Data.getdata(Data.FindValue("建筑物类别S0", "")))
        fQ = c2dbl(Data.getdata(Data.FindValue("炸药重量S0", "")))
        fK = c2dbl(Data.getdata(Data.FindValue("岩土相关系数S0", "")))
        fA = c2dbl(Data.getdata(Data.FindValue("爆破地震波衰减系数S0", "")))
        fR = c2dbl(Data.getdata(Data.FindValue("爆源到建筑物距离S0", "")))

        Get_Vmax(strLab1_1, strLab1$, strVmaxLab1, fVmax1, fVmax2)

        ' Example: Q = 1000 kg and R = 100 m give 1000^(1/3)/100 = 0.1. Then K = 150 and α = 1.5
        ' give v = 150 × 0.1^1.5 ≈ 4.74 mm/s.
        fTmp = fQ ^ (1 / 3) / fR
        fV = fK * fTmp ^ fA
        With frmTestMyControl.MyRechTxt1
            WriteSpace(8, False)
            .InsertString("在爆破工程中，一般多以振速来衡量爆破振动强度，并作为划", False)
            .InsertLineString("", False)
            WriteSpace(4, False)
            .InsertString("分破坏程度的指标，我国也用质点垂直振动速度值作为判断、评价", False)
            .InsertLineString("", False)
            WriteSpace(4, False)
            .InsertString("爆破点周围建筑物安全程度的标准，其计算公式如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_01.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            ' The "###0.00" format always shows two decimals and at least one integer digit, so
            ' 0.5 prints as "0.50" and 1234.567 as "1234.57".
            .InsertString("其中 Q —— 炸药重量，这里取" & Format(fQ, "###0.00") & "kg；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(" R —— 爆源到建筑物的距离，这里取" & Format(fR, "###0.00") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(" α—— 爆破地震波随距离衰减的系数，这里取" & Format(fA, "###0.00") & "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(" K", False)
            WriteDownNote("k", False)
            .InsertString("—— 与岩石、地势、爆破方法和条件有关的系数，这里取" & Format(fK, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("由上式可求得爆破振速为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("v ＝ ", False)
            ' The printed equation rebuilds the same expression as the calculation. The 1/3
            ' exponent and the α value are passed to WriteUpNote instead of being written inline.
            .InsertString(Format(fK, "###0.00") & " × (" & Format(fQ, "###0.00"), False)
            WriteUpNote("1/3", False)
            .InsertString(" / " & Format(fR, "###0.00") & ")", False)
            WriteUpNote(Format(fA, "###0.00"), False)
            .InsertString(" ＝ " & Format(fV, "###0.00") & "mm/s.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            ' The colour is set to red before the limit line and again before the verdict.
            ' SetDefault is called only after the verdict is written.
            .SelColor = RGB(255, 0, 0)
            .InsertString(strLab1$ & "爆破振动速度临界值为" & strVmaxLab1 & ".", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .SelColor = RGB(255, 0, 0)
            ' fVmax1 and fVmax2 are the lower and upper bounds from Get_Vmax. Example: class "1"
            ' gives 50 and 70, so v = 60 takes the middle branch and v = 80 takes the last one.
            ' Classes with a single limit have equal bounds, so for them the middle branch can
            ' never match.
            If fV < fVmax1 And fV < fVmax2 Then
                .InsertLineString("此爆破振动振速小于临界值，故对建筑物影响是安全的！", True)
            ElseIf fV > fVmax1 And fV < fVmax2 Then
                .InsertLineString("此爆破振动振速在临界值范围内，故对建筑物影响视实际情况而定！", True)
            ElseIf fV > fVmax1 And fV > fVmax2 Then
                .InsertLineString("此爆破振动振速大于临界值，故对建筑物影响是不安全的！", True)
            End If
            SetDefault(False)
        End With
    End Sub

    '查最大速度和临界范围
    Private Sub Get_Vmax(ByRef strIn$, ByRef strOut1$, ByRef strOut2$, ByRef fV1!, ByRef fV2!)
        ' This maps a building-class code to a label, a printable limit text, and the lower and
        ' upper velocity bounds in mm/s. Any code outside "0" to "4" leaves all four outputs as
        ' the caller set them.
        If strIn$ = "0" Then
            strOut1 = "安装有电子仪器设备的建筑物" : strOut2 = " ≤35 mm/s" : fV1 = 35 : fV2 = 35
        ElseIf strIn$ = "1" Then
            strOut1 = "质量差的古、旧房屋" : strOut2 = " 50～70 mm/s" : fV1 = 50 : fV2 = 70
        ElseIf strIn$ = "2" Then
            strOut1 = "质量较好的砖石建筑物" : strOut2 = " 100～120 mm/s" : fV1 = 100 : fV2 = 120
        ElseIf strIn$ = "3" Then
            strOut1 = "坚固的混凝土建筑物、构筑物" : strOut2 = " ≤200 mm/s" : fV1 = 200 : fV2 = 200
        ElseIf strIn$ = "4" Then
            strOut1 = "土质边坡" : strOut2 = " ≤50 mm/s" : fV1 = 50 : fV2 = 50
        End If
    End Sub

    '2.1、飞石安全距离计算
    Private Sub WriteBaoPoCal_21(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        ' Computes the flying-rock distance R_F = K_F × 20 × n² × W and compares it with the table
        ' value for the chosen blasting method.
        Dim fK!, fN!, fW!, fFei_Length!, fTmp!, strLab1$, strLab2$
        ' fLmin starts at 0. It keeps that value when Get_Lmin finds no matching method code.
        Dim fLmin! = 0
        strLab1 = "" : strLab2 = ""
        strLab1 = c2dbl(Data.getdata(Data.FindValue("爆破方法S1", "")))
        fK = c2dbl(Data.getdata(Data.FindValue("安全系数S1", "")))
        fN = c2dbl(Data.getdata(Data.FindValue("爆破作用指数S1", "")))
        fW = c2dbl(Data.getdata(Data.FindValue("最小抵抗线长度S1", "")))

        Get_Lmin(strLab1, strLab2, fLmin)
        ' n is squared by multiplying it by itself. Example: K = 1.5, n = 1 and W = 2 m give 1.5 ×
        ' 20 × 1 × 2 = 60 m.
        fFei_Length = fK * 20 * fN * fN * fW
        With frmTestMyControl.MyRechTxt1
            WriteSpace(12, False)
            .InsertString("一般抛掷爆破个别飞石安全距离 R", False)
            WriteDownNote("F", False)
            .InsertString(" 可按下面公式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_02.bmp", 100, 100, True, False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 W —— 最小抵抗线距离，这里取" & Format(fW, "###0.00") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" n —— 爆破作用指数，这里取" & Format(fN, "###0.00") & "；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" K", False)
            WriteDownNote("F", False)
            .InsertString("—— 与地形、地质、气候、及药包埋置深度相关的安全系数，这里取" & Format(fK, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("由上式可求得个别飞石安全距离为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", False)
            WriteDownNote("F", False)
            .InsertString(" ＝ ", False)
            .InsertString(Format(fK, "###0.00") & " × 20 × " & Format(fN, "###0.00"), False)
            WriteUpNote("2", False)
            .InsertString(" × " & Format(fW, "###0.00"), False)
            .InsertString(" ＝ " & Format(fFei_Length, "###0.00") & "m.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .SelColor = RGB(255, 0, 0)
            .InsertString(strLab2$ & "不受飞石击伤的安全距离为" & Format(fLmin, "###0.00") & "m.", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .SelColor = RGB(255, 0, 0)
            ' This compares the computed distance with the table value. Example: 60 m against
            ' method "1" (200 m) takes the second branch and prints the second message.
            If fFei_Length > fLmin Then
                .InsertLineString("此抛掷爆破是安全的！", True)
            ElseIf fFei_Length < fLmin Then
                .InsertLineString("此抛掷爆破是不安全的！", True)
            End If
            SetDefault(False)
        End With
    End Sub
    '查不受飞石击伤的安全距离
    Private Sub Get_Lmin(ByRef strIn$, ByRef strOut$, ByRef fL_Out!)
        ' This maps a blasting-method code "0" to "7" to its label and a distance in metres.
        ' Several methods share 200 m or 100 m. Other codes leave both outputs unchanged.
        If strIn$ = "0" Then
            strOut = "裸露爆破法" : fL_Out = 300
        ElseIf strIn$ = "1" Then
            strOut = "浅孔爆破法及深孔爆破法" : fL_Out = 200
        ElseIf strIn$ = "2" Then
            strOut = "药室法或大孔径松动爆破" : fL_Out = 200
        ElseIf strIn$ = "3" Then
            strOut = "药壶法、小峒室法(抛掷爆破)" : fL_Out = 400
        ElseIf strIn$ = "4" Then
            strOut = "扩大药壶" : fL_Out = 50
        ElseIf strIn$ = "5" Then
            strOut = "扩大炮孔或深孔" : fL_Out = 100
        ElseIf strIn$ = "6" Then
            strOut = "炸倒建筑物或破碎设备基础" : fL_Out = 100
        ElseIf strIn$ = "7" Then
            strOut = "导洞与隧道中爆破" : fL_Out = 100
        End If
    End Sub
    '2.2、爆破地震安全距离计算
    Private Sub WriteBaoPoCal_22(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        ' fKc is declared with $, so the soil-type code stays a string for the Select Case in
        ' Get_Kc. The other values are Single.
        Dim fKc$ = c2dbl(Data.getdata(Data.FindValue("建筑地基土类型S2", ""))), fA!, fN2!, fK22!, fQt!, fAnQuan2!
        fQt = c2dbl(Data.getdata(Data.FindValue("炸药总质量S2", "")))
        fN2 = c2dbl(Data.getdata(Data.FindValue("爆破作用指数S2", "")))

        fK22 = Get_Kc(fKc)
        ' α depends on the blasting action index n in pieces that join up at the boundaries. n ≤
        ' 0.5 gives 1.2, n = 1 gives 1.0 from both neighbouring formulas, n = 2 gives 0.8 from
        ' both, and n = 3 gives 0.7.
        If fN2 <= 0.5 Then
            fA = 1.2
        ElseIf fN2 <= 1 Then
            fA = 1.4 - 0.4 * fN2
        ElseIf fN2 <= 2 Then
            fA = 1.2 - 0.2 * fN2
        Else
            fA = 1.0 - 0.1 * fN2
        End If

        ' Example: K_c = 5 (soil code "1"), α = 1.0 and Q_T = 1000 kg give 5 × 1.0 × 10 = 50 m.
        fAnQuan2 = fK22 * fA * fQt ^ (1 / 3)

        With frmTestMyControl.MyRechTxt1
            WriteSpace(12, False)
            .InsertString("建筑物防爆破地震波影响的安全距离 R", False)
            WriteDownNote("c", False)
            .InsertString(" 可按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_03.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 Q", False)
            WriteDownNote("T", False)
            .InsertString("—— 一次起爆的炸药总质量，这里取" & Format(fQt, "###0.00") & "kg；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" K", False)
            WriteDownNote("c", False)
            .InsertString("—— 依所保护的建筑物地基土而定的系数，这里取" & Format(fK22, "###0.00") & "；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" α—— 依爆破作用而定的系数，这里取" & Format(fA, "###0.00") & "；", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("可求得建筑物防爆破地震波影响安全距离为:", True)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", True)
            WriteDownNote("c", True)
            .InsertString(" ＝ ", False)
            .InsertString(Format(fK22, "###0.00") & " × " & Format(fA, "###0.00"), False)
            .InsertString(" × " & Format(fQt, "###0.00"), False)
            WriteUpNote("1/3", False)
            .InsertLineString(" ＝ " & Format(fAnQuan2, "###0.00") & "m.", True)
        End With
    End Sub
    '2.3、爆破防毒气安全距离计算
    Private Sub WriteBaoPoCal_23(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        ' Computes the toxic-gas range R_g = K_g × Q_g^(1/3). Q_g is printed in tonnes.
        Dim fTmp!, fAnQuan3!, fR3!, fZhuanYao3!, strFengXiang3$
        strFengXiang3 = c2dbl(Data.getdata(Data.FindValue("风向影响S3", "")))
        fZhuanYao3 = c2dbl(Data.getdata(Data.FindValue("爆破总炸药量S3", "")))
        ' Only the text "0" selects 160. Any other wind-direction value, including an empty one,
        ' selects 320.
        If strFengXiang3 = "0" Then
            fTmp = 160
        Else : fTmp = 320
        End If
        ' Example: with the code "0" and 8 t of explosive, 160 × 8^(1/3) = 160 × 2 = 320 m.
        fAnQuan3 = fTmp * fZhuanYao3 ^ (1 / 3)

        With frmTestMyControl.MyRechTxt1
            WriteSpace(12, False)
            .InsertString("爆破时有毒气体的影响范围，一般按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_04.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 Q", False)
            WriteDownNote("g", False)
            .InsertString("—— 爆破总炸药量，这里取" & Format(fZhuanYao3, "###0.00") & "t；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" K", False)
            WriteDownNote("g", False)
            .InsertString("—— 相关系数，这里取" & Format(fTmp, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("由上式可求得有毒气体影响范围为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", True)
            WriteDownNote("g", True)
            .InsertString(" ＝ ", False)
            .InsertString(Format(fTmp, "###0.00") & " × " & Format(fZhuanYao3, "###0.00"), False)
            WriteUpNote("1/3", False)
            .InsertLineString(" ＝ " & Format(fAnQuan3, "###0.00") & "m.", True)
        End With
    End Sub
    '2.4、殉爆安全距离计算
    Private Sub WriteBaoPoCal_24(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        ' Produces two results: the sympathetic-detonation distance K·Q^(1/2) between explosive
        ' stores, and the distance 0.06·n^(1/2) from a detonator store to an explosive store.
        Dim fTmp!, fRaoYao4!, fRaoYao41!, fAn_Quan4!, fZhuanYaoZhong!
        Dim fLeiGuanShu As Long
        fZhuanYaoZhong = c2dbl(Data.getdata(Data.FindValue("炸药重量S4", "")))
        fTmp = c2dbl(Data.getdata(Data.FindValue("炸药种类影响系数S4", "")))
        ' The count is held in a Long, and a fractional count is rounded when stored.
        fLeiGuanShu = c2dbl(Data.getdata(Data.FindValue("贮存雷管数目S4", "")))
        ' Example: K = 2 and Q = 100 kg give 2 × 10 = 20 m.
        fRaoYao4 = fTmp * fZhuanYaoZhong ^ (1 / 2)   '殉爆安全距离
        ' The factor 0.06 is fixed. Example: 10000 detonators give 0.06 × 100 = 6 m.
        fRaoYao41 = 0.06 * fLeiGuanShu ^ (1 / 2)    '雷管仓库到炸药仓库的安全距离

        With frmTestMyControl.MyRechTxt1
            WriteSpace(12, False)
            .InsertString("1. 为保证不使仓库内一处贮存的炸药爆炸而引起仓库内另一处贮存的", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("炸药发生爆炸的殉爆安全距离 R", False)
            WriteDownNote("s", False)
            .InsertString(" 可按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_05.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 Q", False)
            .InsertString("—— 炸药重量，这里取" & Format(fZhuanYaoZhong, "###0.00") & "kg；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" K", False)
            WriteDownNote("s", False)
            .InsertString("—— 相关系数，这里取" & Format(fTmp, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("由上式可求得殉爆安全距离为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", False)
            WriteDownNote("s", False)
            .InsertString(" ＝ ", False)
            .InsertString(Format(fTmp, "###0.00") & " × " & Format(fZhuanYaoZhong, "###0.00"), False)
            WriteUpNote("1/2", False)
            .InsertString(" ＝ " & Format(fRaoYao4, "###0.00") & "m.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("2. 在药库中，雷管与炸药必须分开贮存，雷管仓库到炸药仓库的安", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("全距离 R 可按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_06.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 n", False)
            WriteDownNote("0", False)
            ' The detonator count is printed with "###0", so it shows as a whole number with no
            ' decimals.
            .InsertString("—— 贮存雷管数目，这里取" & Format(fLeiGuanShu, "###0") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("由上式可求得雷管仓库到炸药仓库的安全距离为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", True)
            .InsertString(" ＝ 0.06 × ", False)
            .InsertString(Format(fLeiGuanShu, "###0"), False)
            WriteUpNote("1/2", False)
            .InsertLineString(" ＝ " & Format(fRaoYao41, "###0.00") & "m.", True)
        End With
    End Sub
    '2.5、爆破防空气冲击波安全距离计算
    Private Sub WriteBaoPoCal_25(ByRef nFileNum%, ByRef strWork$, ByRef strPath$)
        ' Computes the air shock-wave distance R_B = K_B × Q^(1/2).
        Dim fQ5!, fK5!, fR5!
        fQ5 = c2dbl(Data.getdata(Data.FindValue("药包总重量S5", "")))
        fK5 = c2dbl(Data.getdata(Data.FindValue("装药条件相关系数S5", "")))

        ' Example: K = 5 and Q = 400 kg give 5 × 20 = 100 m.
        fR5 = fK5 * fQ5 ^ (1 / 2)
        With frmTestMyControl.MyRechTxt1
            WriteSpace(12, False)
            .InsertString("爆破防空气冲击波的安全距离可按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "BaoPo_Safe_07.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("其中 Q", False)
            WriteDownNote("0", False)
            .InsertString("—— 药包总重量，这里取" & Format(fQ5, "###0.00") & "kg；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString(" K", False)
            WriteDownNote("B", False)
            .InsertString("—— 相关系数，这里取" & Format(fK5, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("由上式可求得冲击波的安全距离为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("R", True)
            WriteDownNote("B", True)
            .InsertString(" ＝ ", False)
            .InsertString(Format(fK5, "###0.00") & " × " & Format(fQ5, "###0.00"), False)
            WriteUpNote("1/2", False)
            .InsertLineString(" ＝ " & Format(fR5, "###0.00") & "m.", True)
        End With
    End Sub
    ''' <summary>
    ''' Maps an explosive-type code "0" to "8" to a factor. In each case comment, the figure at the
    ''' end is the value returned, and it lies inside the range that comment gives. Any other code
    ''' leaves func at its default of 0.
    ''' </summary>
    Private Function Dynamite(ByRef str_Renamed As String) As Single
        Dim func As Single
        Dim str$
        str = str_Renamed
        Select Case str
            Case "0"   '铵梯炸药示，0.85～1.00之间            0.90
                func = 0.9
            Case "1"   '铵梯炸药示，0.9～1.00之间             1.00
                func = 1.0
            Case "2"    '铵油炸药示，1.07～1.22之间           1.14
                func = 1.14
            Case "3"    '铵油锯末炸药示，0.84～0.94之间       0.89
                func = 0.89
            Case "4"    '铵油黑索一号1.02～1.10之间           1.06
                func = 1.06
            Case "5"    '硝铵炸药示，1.00左右                 1.00
                func = 1.0
            Case "6"    '乳化炸药示                           1.10
                func = 1.1
            Case "7"    '浆状炸药                             1.25
                func = 1.25
            Case "8"    '露天装填的铵油                       1.28
                func = 1.28
        End Select
        Dynamite = func
    End Function
    ''' <summary>
    ''' Gives the soil coefficient K_c for the seismic-distance formula. Codes "0" to "5" give 3, 5,
    ''' 7, 8, 9 and 15. Any other code returns 0, which makes the computed distance 0.
    ''' </summary>
    Private Function Get_Kc(ByRef str_Renamed As String) As Single
        Dim func As Single
        Dim strKc As String
        strKc = str_Renamed
        Select Case strKc
            Case "0"       '岩层，风化物充填的岩层               3
                func = 3
            Case "1"       '砂土狭，卵石，砂砾土                 5
                func = 5
            Case "2"       '软土凹，冲击粘土                     7
                func = 7
            Case "3"       '软土层的岩洞，大峡的小岛             8
                func = 8
            Case "4"       '软岩层洞上的小岛，沙漠               9
                func = 9
            Case "5"       '特殊地质条件                         15
                func = 15
        End Select
        Get_Kc = func
    End Function
End Class
