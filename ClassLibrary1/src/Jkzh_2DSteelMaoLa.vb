' Produces a steel sheet pile anchor-tie check report by reading numbers in sequence from
' DangXXXX.TXT in the work folder and writing formatted text, symbols and formula images through
' the ReportWriterBase writers and PowerBmp. The header values come first: a design-code selector,
' the number of anchor levels, a coefficient, a friction angle and two heights. Each anchor level
' then supplies eight more values. For each level the report derives the required bar area, a
' minimum tie length from tangent terms of the friction angle, and a ratio K that it checks
' against 1.8. Input is positional, so the order of the Input calls fixes the file layout, and
' moving one read shifts every later value.
Imports System.Math

Imports TXTextControl


Public Class Jkzh_2DSteelMaoLa
    Inherits ReportWriterBase

    ''' <summary>
    ''' Inserts formula images and inline symbols from strPath. WriteJiSuanShu sets it to Nothing
    ''' when it finishes, so calling Write_Book again on the same instance fails on the first
    ''' PowerBmp call.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    ''' <summary>
    ''' Writes the title before the body, so the title heads the document.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        WriteT1("钢板桩锚拉验算书")
    End Sub

    ''' <summary>
    ''' strWork and strPath are joined directly to file names such as "DangXXXX.TXT" and "bmp\...",
    ''' so both must already end with a path separator.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)

        Dim NodeNum As Integer

        Dim value As String, OutStr1 As String, OutStr2 As String
        Dim phi As Single
        Dim z1 As Single, z2 As Single, z3 As Single, z4 As Single, z5 As Single
        Dim jkd As Single
        Dim temp As Single
        Dim L1 As Single, L2 As Single
        Dim n1 As Short, n2 As Short
        Dim N As Short
        Dim tt1 As Single, tt2 As Single
        Dim pi As Single


        pi = 3.1415927
        Dim strFile As String
        strFile = strWork & "DangXXXX.TXT"
        ' FreeFile returns an unused file number. The Try/Finally closes it even when Input throws
        ' because the data is short or malformed.
        NodeNum = FreeFile()
        FileOpen(NodeNum, strFile, OpenMode.Input)
        Try

        Call SetDefault()

        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' The first value selects which design-code sentence is written. Values with no branch,
        ' such as 7, write nothing.
        Input(NodeNum, n1)
        If n1 = 0 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf n1 = 1 Then
            Call WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf n1 = 2 Then
            Call WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf n1 = 3 Then
            Call WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-09)。", False)
        ElseIf n1 = 4 Then
            Call WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf n1 = 5 Then
            Call WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》", False)
        ElseIf n1 = 6 Then
            Call WriteZW("本计算依据《北京市建筑基坑支护技术规程》(DB11/489-2007)", False)
            n1 = 0
        ElseIf n1 = 8 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If

        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' n2 is the loop count for anchor levels. jkd multiplies the area formula, and phi is in
        ' degrees.
        Input(NodeNum, n2)

        Input(NodeNum, jkd)

        Input(NodeNum, phi)

        ' A format made only of # placeholders prints nothing for 0, so n2 = 0 shows an empty
        ' count.
        OutStr1 = Format(n2, "#####")
        OutStr2 = Format(jkd, "###0.0")
        value = Format(phi, "###0.0")
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("验算的支点层数为 " + OutStr1 + "层，基坑侧壁重要性系数为" & OutStr2, False)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("从地面到坑底的土体加权平均内摩擦角为", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Call WriteZW("=" & value & "°", False)

        Call WriteZWL("", True)

        Call WriteZWL("", True)

        Input(NodeNum, L1) '开挖深度
        Input(NodeNum, L2) '支锚处距地面高
        ' If n2 is zero or negative, the body has no levels and reads no per-level data.
        For N = 1 To n2

            If N = 1 Then
                value = "一、第一阶段,"
            ElseIf N = 2 Then
                value = "二、第二阶段,"
            ElseIf N = 3 Then
                value = "三、第三阶段,"
            ElseIf N = 4 Then
                value = "四、第四阶段,"
            ElseIf N = 5 Then
                value = "五、第五阶段,"
            ElseIf N = 6 Then
                value = "六、第六阶段,"
            ElseIf N = 7 Then
                value = "七、第七阶段,"
            ElseIf N = 8 Then
                value = "八、第八阶段,"
            ElseIf N = 9 Then
                value = "九、第九阶段,"
            ElseIf N = 10 Then
                value = "十、第十阶段,"
            End If

            Call SetHead_2()
            Call WriteZW(value & "第" & Format(N, "###") & "层锚拉杆计算：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)

            Call SetDefault()
            Call WriteZW("(1)锚拉杆钢筋面积按下式确定：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "bmp\SteelPileMaoLa1.bmp", 100, 100, True, False)
            Call SetDefault()
            Call WriteZWL("", True)
            Call WriteSpace(4)


            ' The first five per-level values are z1 (the tie force), z2 and z4 (used in the
            ' length formula), z3 (a material code) and z5 (a divisor in the area formula).
            Input(NodeNum, z1) '水平锚拉力 T(kN)
            Input(NodeNum, z2)
            Input(NodeNum, z3)
            Input(NodeNum, z4)
            Input(NodeNum, z5)

            ' Adding 0.1 before Int floors the value to the intended integer even when the stored
            ' value falls just short. For example, 2.95 + 0.1 gives Int(3.05) = 3.
            GetAnchorMaterialFy(Int(z3 + 0.1), temp)
            ' As = jkd·T·1000/(z5·temp). For example, 1.0 × 100 × 1000 / (1.0 × 300) = 333.33 mm².
            tt1 = jkd * z1 * 1000 / (z5 * temp)
            value = Format(z1, "###0.00")

            Call WriteZW("As≥" + Format(jkd, "###0.0") + "×" + Format(z1, "###0.00") + "×1000/(" + Format(z5, "###0.00") + "×" + Format(temp, "###0.0") + ")=" + Format(tt1, "###0.00") + "(mm", False)
            ' The superscript "2" turns the unit into mm². SetDefault then restores normal style
            ' before the closing parenthesis, and the same pairing follows every WriteUpNote and
            ' WriteDownNote.
            Call WriteUpNote("2")
            Call SetDefault()
            Call WriteZW(")", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("(2)计算lmin：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "bmp\SteelPileMaoLa2.bmp", 100, 100, True, False)
            Call SetDefault()
            Call WriteSpace(4)
            ' th = L1 − (z2 − z4/2). For example, 8 − (6 − 1/2) = 2.50 m.
            tt1 = L1 - (z2 - z4 / 2)
            Call WriteZW("t", False)
            Call WriteDownNote("h")
            Call SetDefault()
            Call WriteZW("=" + Format(L1, "###0.00") + "-(" + Format(z2, "###0.00") + "-" + Format(z4, "###0.00") + "/2)=" + Format(tt1, "###0.00") + "(m)", False)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("h=" + Format(L2, "###0.00") + "(m)", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("从而有：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            ' Degrees are converted to radians to get tan(45° + φ/2) and tan(45° − φ/2). With φ =
            ' 30, th = 2.5 and L2 = 1.5, this gives 2.5 × 1.732 + 1.5 × 0.577 = 5.20 m.
            tt2 = tt1 * Tan(pi / 4.0 + phi / 180.0 * pi / 2.0) + L2 * Tan(pi / 4.0 - phi / 180.0 * pi / 2.0)
            Call WriteZW("lmin≥" + Format(tt1, "###0.00") + "×tg(45", False)
            ' A superscript "o" stands in for the degree sign after 45 and after φ.
            Call WriteUpNote("o")
            Call SetDefault()
            Call WriteZW("+" & Format(phi, "###0.00"), False)
            Call WriteUpNote("o")
            Call SetDefault()
            Call WriteZW("/2)+" + Format(L2, "###0.00") + "×tg(45", False)
            Call WriteUpNote("o")
            Call SetDefault()
            Call WriteZW("-" + Format(phi, "###0.00"), False)
            Call WriteUpNote("o")
            Call SetDefault()
            Call WriteZW("/2)=" + Format(tt2, "###0.00") + "(m)", False)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("(3)验算锚碇板前的被动土压力：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "bmp\SteelPileMaoLa3.bmp", 100, 100, True, False)
            Call SetDefault()
            Call WriteSpace(4)
            ' The next three values are Tcj, Ea and Ep. They overwrite z1–z3, so the earlier
            ' values of this level are no longer available.
            Input(NodeNum, z1)
            Input(NodeNum, z2)
            Input(NodeNum, z3)
            Call WriteZW("Tcj=" + Format(z1, "###0.00") + "(kN/m)", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("Ea=" + Format(z2, "###0.00") + "(kN/m)", False)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("Ep=" + Format(z3, "###0.00") + "(kN/m)", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("从而有：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            ' K = Ep/(Tcj + Ea). For example, 300/(100 + 50) = 2.00, which passes the 1.8 check. A
            ' zero denominator does not throw with Single arithmetic: it gives Infinity, which
            ' passes, or NaN for 0/0, which is reported as failing.
            tt1 = z3 / (z1 + z2)
            Call WriteZW("K=Ep/(Tcj+Ea)=" + Format(z3, "###0.00") + "/(" + Format(z1, "###0.00") + "+" + Format(z2, "###0.00") + ")=" + Format(tt1, "###0.00"), False)
            Call WriteZWL("", True)
            Call WriteSpace(4)

            If tt1 >= 1.8 Then
                Call WriteZW("锚碇板安全系数达到1.8,合格!", False)
            Else
                Call WriteZW("锚碇板安全系数小于1.8,不合格!", False)
            End If

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            Call WriteZWL("", True)

        Next N

        Finally
        FileClose(NodeNum)
        End Try

    End Sub
    ''' <summary>
    ''' Maps the material code to the value used as the divisor temp: 0 gives 1320, 1 gives 300, and
    ''' 2 and 3 give 360. Any other code leaves fy exactly as the caller passed it in.
    ''' </summary>
    Private Sub GetAnchorMaterialFy(ByRef MatKind As Integer, ByRef fy As Single)
        If MatKind = 0 Then
            fy = 1320
        ElseIf MatKind = 1 Then
            fy = 300
        ElseIf MatKind = 2 Then
            fy = 360
        ElseIf MatKind = 3 Then
            fy = 360
        End If
    End Sub

End Class
