' Builds the blasting chapter of a calculation report in the shared editor
' frmTestMyControl.MyRechTxt1. Four stored flags decide which of four sections are written:
' smooth/presplit, directional, millisecond-delay and frozen-soil blasting. Each section writer
' reads its own inputs by key (keys ending in 10, 11, 12 and 13), computes its result, and then
' prints explanatory text, formula images and the formula with the input values substituted, with
' numbers formatted to two decimals. Small lookup functions turn stored option codes into
' coefficients. Output order is simply call order. Images are loaded from the bmp folder under
' strPath, so WriteBaoPoGeneral must add the trailing backslash before any writer runs.
Imports System.Object
Imports System.Math
'定向爆破术语的编写   一般爆破方法
''' <summary>
''' Writes the blasting chapter of the calculation report into the shared report editor, one section
''' per selected blasting type.
''' </summary>
Public Class BaoPoGeneral_1
    Inherits ClsBK
    ''' <summary>
    ''' Shared image inserter used by the directional, millisecond and frozen-soil writers to place
    ''' formula pictures from file paths built on strPath.
    ''' </summary>
    Dim PowerBmp As InsertBmp = New InsertBmp
    Dim ComMB_Fun As AppSlabJH = New AppSlabJH
    ''' <summary>
    ''' Entry point that overwrites strPath with the application directory, reads the four section
    ''' flags and writes each enabled section under the same title, citation and separator frame;
    ''' strWork and the still-unset nFileNum are only passed through to the writers.
    ''' </summary>
    Public Sub WriteBaoPoGeneral(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim strJB(4) As String
        ' strPath is ByRef, so whatever the caller passed is replaced and the caller gets the
        ' application directory back.
        strPath = My.Application.Info.DirectoryPath
        ' The trailing backslash is required because the writers append "bmp\..." directly;
        ' without it the folder and file names would run together.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath + "\"
        End If
        ' Each flag goes through c2dbl and is then stored as a string, so only a stored value of 1
        ' becomes "1" and enables its section; 0 or any other value skips it. Only indexes 1 to 4
        ' of strJB are used.
        strJB(1) = c2dbl(getdata(FindValue("爆破形式10", "")))
        strJB(2) = c2dbl(getdata(FindValue("爆破形式11", "")))
        strJB(3) = c2dbl(getdata(FindValue("爆破形式12", "")))
        strJB(4) = c2dbl(getdata(FindValue("爆破形式13", "")))
        ' The four checks are independent, so any combination of sections can be written, always
        ' in this fixed order.
        If strJB(1) = "1" Then
            WriteTitle("光面爆破和预裂爆破计算书")
            InsertLineStringEx()
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(": 爆破工程")
            WriteBaoPoGuangmian(nFileNum, strWork, strPath)
            ' Every section ends with the same separator and a SetDefault call, so each block
            ' leaves the editor in the same state before the next title.
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If
        If strJB(2) = "1" Then
            WriteTitle("定向爆破计算书")
            InsertLineStringEx()
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoDingxiang(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If
        If strJB(3) = "1" Then
            WriteTitle("微差爆破计算书")
            InsertLineStringEx()
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoWeicha(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If
        If strJB(4) = "1" Then
            WriteTitle("冻土爆破计算书")
            InsertLineStringEx()
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoDongtu(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If

    End Sub
    ''' <summary>
    ''' Writes the smooth and presplit blasting text and the charge per metre of hole, K = 9·d²,
    ''' from the hole diameter.
    ''' </summary>
    Private Sub WriteBaoPoGuangmian(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim MyRechTxt As MyRechTxt2
        Dim DD, W, K As Single
        DD = c2dbl(getdata(FindValue("炮孔直径10", "")))
        W = c2dbl(getdata(FindValue("最小抵抗线10", "")))
        K = c2dbl(getdata(FindValue("炮孔间距10", "")))
        ' The stored hole-spacing value read into K is discarded here, and only the diameter
        ' drives the result; e.g. d = 0.05 m gives K = 9 × 0.0025 = 0.0225, printed as
        ' "0.02kg/m.".
        K = 9 * DD * DD
        ' MyRechTxt only points at the shared editor on frmTestMyControl; setting it to Nothing at
        ' the end clears the local reference and leaves the editor's content in place.
        MyRechTxt = frmTestMyControl.MyRechTxt1

        WriteSpace(8)
        MyRechTxt.InsertString("光面爆破是在开挖限界的周边，适当排列一定间隔的炮孔，在", False)
        MyRechTxt.InsertString("有侧向临空面情况下，用控制抵抗线和药量的方法进行爆破，使之", False)
        MyRechTxt.InsertLineString("形成一个光滑平整的边坡。", False)
        MyRechTxt.InsertString("预裂爆破是指在开挖限界处，适当间隔排列炮孔，在无侧向临", False)
        MyRechTxt.InsertString("空面情况下，用控制药量方法预先炸出一条裂缝以保护开挖限界以", False)
        MyRechTxt.InsertString("外山体不受破坏。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("光面爆破和预裂爆破每米孔深装药量，按下式计算：", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("K = 9·d", False)
        ' The "2" note placed right after "9·d" is the exponent, so the printed formula shows d
        ' squared and matches DD*DD.
        WriteUpNote("2")
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 K —— 每米孔深装药量kg/m；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 d —— 炮孔直径，这里取" + Format(DD, "###0.00") + "m；", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(8)
        MyRechTxt.InsertString("可求得每米炮孔深装药量：", True)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("K ＝", True)
        MyRechTxt.InsertString(" 9 ×" + Format(DD, "###0.00"), False)
        WriteUpNote("2")
        MyRechTxt.InsertString(" ＝ ", False)
        MyRechTxt.InsertLineString(Format(K, "###0.00") + "kg/m.", True)
        MyRechTxt = Nothing
    End Sub
    ''' <summary>
    ''' Writes the directional blasting section: it computes the charge Q from the explosive factor
    ''' e, unit consumption q, burden W, ground slope α and the index n that Cal_n derives from the
    ''' throw rate.
    ''' </summary>
    Private Sub WriteBaoPoDingxiang(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim str As String = ""
        Dim MyRechTxt As MyRechTxt2
        Dim E, EE, Alfa, V, KC, KD, W, Q As Single
        ' The explosive type is kept as a code string; Dynamite maps codes "0" to "8" to a factor,
        ' and any other code gives 0, which makes Q zero.
        str = c2dbl(getdata(FindValue("炸药种类11", "")))
        E = Dynamite(str)
        W = c2dbl(getdata(FindValue("最小抵抗线11", "")))
        Alfa = c2dbl(getdata(FindValue("自然地面坡度11", "")))
        V = c2dbl(getdata(FindValue("抛掷率11", "")))
        KD = c2dbl(getdata(FindValue("炸药单位消耗量11", "")))
        ' The throw rate V is passed into Cal_n's parameter named EE, and the returned index n is
        ' what this method then holds in EE.
        EE = Cal_n(V, Alfa)
        ' An out-of-range slope only raises a message box and the calculation still runs. Above
        ' 90° the cosine is negative, so the square root below yields NaN.
        If (Alfa < 0) Or (Alfa > 90) Then
            MsgBox("自然地面坡度值不合理！")
        End If
        ' Example: n = 1, e = 1, q = 1.5, W = 10 gives KC = (0.4 + 0.6) × 1 × 1.5 × 1000 = 1500.
        KC = (0.4 + 0.6 * EE ^ 3) * E * KD * W ^ 3
        ' Below a burden of 25 only √cos α scales the charge; from 25 up the factor becomes
        ' √(W·cos α / 25). With W = 30, α = 0 and the values above, KC = 40500 and Q = 40500 ×
        ' √1.2 ≈ 44366.
        If W < 25 Then
            Q = KC * (Cos(Alfa * PI / 180)) ^ (1 / 2)
        Else
            Q = KC * (W * Cos(Alfa * PI / 180) / 25) ^ (1 / 2)
        End If
        MyRechTxt = frmTestMyControl.MyRechTxt1
        MyRechTxt.InsertString("定向爆破是一种加强抛掷爆破，它是人为利用辅助药包先爆，造", False)
        MyRechTxt.InsertString("成定向坑，隔2～3s后再起爆主药包。道路工程中，采用定向爆破可用", False)
        MyRechTxt.InsertString("于以借为填或移挖作填。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("定向爆破用药量，可按下式计算：", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Ding_03.bmp")
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 Q —— 药包用药量kg；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 e —— 炸药换算系数，这里取" + Format(E, "###0.00") + "；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 q —— 炸药单位消耗量，这里取" + Format(KD, "###0.00") + "kg/m3；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 W —— 药包最小抵抗线，这里取" + Format(W, "###0.00") + "m；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 α—— 自然地面坡度，这里取" + Format(Alfa, "###0.00") + "°；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 n —— 爆破作用指数，这里取" + Format(EE, "###0.00") + ".", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(8)
        MyRechTxt.InsertString("可求得定向爆破药包重量：", True)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("Q ＝ ", True)
        MyRechTxt.InsertString("（0.4 ＋ 0.6×", False)
        MyRechTxt.InsertString(Format(EE, "###0.00"), False)
        WriteUpNote("3")
        MyRechTxt.InsertString(")×", False)
        MyRechTxt.InsertString(Format(E, "###0.00") + "×" + Format(KD, "###0.00") + "×" + Format(W, "###0.00"), False)
        WriteUpNote("3")
        ' The printed expression picks its branch with the same W < 25 test as the calculation;
        ' both must change together or the shown formula will not match Q.
        If W < 25 Then
            MyRechTxt.InsertString("×(cos" + Format(Alfa, "###0.00") + ")", False)
        Else
            MyRechTxt.InsertString("×(" + Format(W, "###0.00") + "×cos" + Format(Alfa, "###0.00") + "/25)", False)
        End If
        WriteUpNote("1/2")
        MyRechTxt.InsertString(" ＝ ", False)
        MyRechTxt.InsertLineString(Format(Q, "###0.00") + "kg.", True)
        MyRechTxt = Nothing
    End Sub


    ''' <summary>
    ''' Returns the blasting index n from the throw rate (EE) and the slope in degrees. A rate of
    ''' exactly 60 uses a piecewise linear table; any other rate uses a cube-root formula.
    ''' </summary>
    Private Function Cal_n(ByRef EE As Single, ByRef alfa As Single) As Single
        Dim tt, n As Single
        ' The four pieces meet at their boundaries: α = 0 gives 2.25, 30 gives 1.5, 45 gives 1.25,
        ' 70 gives 1.0 and 90 gives 0.75. A slope outside 0 to 90 matches no piece, so n stays 0.
        If EE = 60 Then
            If ((alfa < 30) And (alfa >= 0)) Then
                n = 2.25 - 0.025 * alfa
            End If
            If ((alfa < 45) And (alfa >= 30)) Then
                n = 2 - 0.05 * alfa / 3
            End If
            If ((alfa < 70) And (alfa >= 45)) Then
                n = 1.7 - 0.01 * alfa
            End If
            If ((alfa >= 70) And (alfa <= 90)) Then
                n = 1.875 - 0.0125 * alfa
            End If
        Else
            ' tt is 1 on flat ground and falls as 1 − α²/7000 below 30°; from 30° up it is 26/α,
            ' e.g. 30° gives 0.867, close to the 0.871 the quadratic gives there.
            If alfa = 0 Then
                tt = 1
            ElseIf (alfa > 0 And alfa < 30) Then
                tt = 1 - alfa ^ 2 / 7000
            Else
                tt = 26 / alfa
            End If
            ' Example: rate 50 at α = 20 gives tt = 0.9429, cube root ≈ 0.9805, and n ≈ (0.9091 +
            ' 0.51) × 0.9805 ≈ 1.391.
            n = (EE / 55 + 0.51) * tt ^ (1 / 3)
        End If
        Return n
    End Function
    ''' <summary>
    ''' Writes the millisecond-delay section: delay interval Δt = K·W, single allowed charge Q1 =
    ''' (R/Kc/α)², and total allowed charge Qm = 0.65 × N × Q1.
    ''' </summary>
    Private Sub WriteBaoPoWeicha(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim MyRechTxt As MyRechTxt2
        Dim KK, W, K, l, N As Single
        Dim nYsXs As Short
        Dim str_jIs As String
        str_jIs = c2dbl(getdata(FindValue("岩石类型12", "")))
        l = c2dbl(getdata(FindValue("爆源距12", "")))
        W = c2dbl(getdata(FindValue("最小抵抗线12", "")))
        K = c2dbl(getdata(FindValue("场地系数12", "")))
        N = c2dbl(getdata(FindValue("爆破作用系数12", "")))
        ' The stage count is held in a Short, so the c2dbl result is rounded to a whole number
        ' when assigned.
        nYsXs = c2dbl(getdata(FindValue("开挖划分阶段数12", "")))
        ' The rock-type string is compared with numbers, so "0" gives coefficient 3 and "1" gives
        ' 6; any other code leaves KK at 0 and makes Δt zero.
        If str_jIs = 0 Then
            KK = 3
        End If
        If str_jIs = 1 Then
            KK = 6
        End If
        Dim t, QD, QM As Single
        ' Example: KK = 3, W = 2 gives Δt = 6 ms; R = 100, Kc = 2, α = 5 gives Q1 = (100/2/5)² =
        ' 100 kg; with N = 3, Qm = 0.65 × 3 × 100 = 195 kg. A zero Kc or α makes the Single
        ' division infinite.
        t = KK * W
        QD = (l / K / N) ^ 2
        QM = 0.65 * nYsXs * QD
        MyRechTxt = frmTestMyControl.MyRechTxt1
        WriteSpace(8)
        MyRechTxt.InsertString("微差爆破是一种应用特制的毫秒延期雷管、毫秒继爆管或微差", False)
        MyRechTxt.InsertString("起爆器，以毫秒(ms)级时差顺序起爆各个(组)药包的爆破技术。它", False)
        MyRechTxt.InsertString("能有效地控制冲击波、震动和噪声在最小限度内.", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("1. 计算最佳微差间隔时间△t：", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Wei_01.bmp")
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 K", False)
        WriteDownNote("1")
        MyRechTxt.InsertString(" —— 由岩石特性决定的系数；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 W —— 最小抵抗线(m)，这里取" + Format(W, "###0.00") + "m.", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        ' The printed Δt line shows the looked-up KK value instead of the rock code.
        MyRechTxt.InsertString("△t ＝ " + Format(KK, "###0.00") + " × " + Format(W, "###0.00"), False)
        MyRechTxt.InsertString(" ＝ " + Format(t, "###0.00") + "ms；", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("2. 计算爆破允许最大用药量：", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Wei_04.bmp")
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 R", False)
        WriteDownNote("d")
        MyRechTxt.InsertString(" —— 爆破点距建筑物的距离，这里取" + Format(l, "###0.00") + "m；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 K", False)
        WriteDownNote("c")
        MyRechTxt.InsertString(" —— 场地系数，这里取" + Format(K, "###0.00") + "；", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 1)
        MyRechTxt.InsertString(" —— 依爆破作用而定的系数，这里取" + Format(N, "###0.00") + "。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("Q", False)
        WriteDownNote("1")
        MyRechTxt.InsertString(" ＝ (" + Format(l, "###0.00") + " / " + Format(K, "###0.00"), False)
        MyRechTxt.InsertString(" / " + Format(N, "###0.00") + ")", False)
        WriteUpNote("2")
        MyRechTxt.InsertString(" ＝ " + Format(QD, "###0.00") + "kg。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("微差爆破允许最大用药量：", True)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Wei_05.bmp")
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 N —— 开挖划分阶段数，这里取" + Format(nYsXs, "###0") + ".", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("Q", True)
        WriteDownNote("m", True)
        MyRechTxt.InsertString(" ＝ 0.65 × " + Format(nYsXs, "###0") + " × " + Format(QD, "###0.00"), False)
        MyRechTxt.InsertLineString(" ＝ " + Format(QM, "###0.00") + "kg。", True)
        MyRechTxt = Nothing
    End Sub
    ''' <summary>
    ''' Writes the frozen-soil section with a diagram and the charge per hole Q = KU × NB × W³. KU
    ''' is 1 for standard blasting and 0.33 otherwise, and NB comes from the explosive and soil
    ''' codes.
    ''' </summary>
    Private Sub WriteBaoPoDongtu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim MyRechTxt As MyRechTxt2
        Dim h, L, W, Q, NB, K As Single
        Dim M As String
        Dim E, strE1 As String
        E = c2dbl(getdata(FindValue("炸药种类13", "")))
        h = c2dbl(getdata(FindValue("冻土层厚度13", "")))
        L = c2dbl(getdata(FindValue("炮孔深度13", "")))
        W = c2dbl(getdata(FindValue("最小抵抗线13", "")))
        K = c2dbl(getdata(FindValue("相邻炮孔间距13", "")))
        M = c2dbl(getdata(FindValue("爆破类型13", "")))
        strE1 = c2dbl(getdata(FindValue("土壤类别13", "")))
        ' Both codes are kept as strings converted from c2dbl results, so Cal_NB matches them
        ' against "0", "1" and so on.
        NB = Cal_NB(E, strE1)
        Dim KU As Single
        ' Only blast-type code "0" gives the full factor; every other code, not only "1", uses
        ' 0.33.
        If M = "0" Then
            KU = 1
        Else
            KU = 0.33
        End If
        ' Example: explosive "0" (1.0) and soil "1" (0.7) give NB = 0.7; W = 1.2 gives W³ = 1.728,
        ' so Q = 1.21 kg standard or 0.40 kg with the 0.33 factor.
        Q = KU * NB * W ^ 3
        MyRechTxt = frmTestMyControl.MyRechTxt1
        WriteSpace(4)
        ' The diagram and its caption go first, with SetDefault called between them, and the text
        ' and formula follow.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\Baopo_dongtu.bmp")
        SetDefault()
        WriteSpace(16)
        MyRechTxt.InsertString("冻土爆破示意图", False)

        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("冻土爆破适用于冻结土壤、厚度不大于2.0m的地区，炮孔直径", False)
        MyRechTxt.InsertString("30～75mm之间，孔深不应超过冻土厚度，以免爆炸力量消耗在炸软", False)
        MyRechTxt.InsertString("土而影响爆炸效果。", False)
        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertString("冻土爆破每个炮孔装药量 Q，按下式计算：", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)

        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Dong_01.bmp")
        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("其中 N", False)
        WriteDownNote("B")
        MyRechTxt.InsertString(" —— 与炸药品种、土壤类别有关的系数,这里取" + Format(NB, "###0.00") + "；", False)

        MyRechTxt.InsertLineString("", False)
        WriteSpace(12)
        MyRechTxt.InsertString("　　 W", False)
        MyRechTxt.InsertString(" —— 最小抵抗线，这里取" + Format(W, "###0.00") + "m.", False)

        MyRechTxt.InsertLineString("", False)
        MyRechTxt.InsertLineString("", False)
        WriteSpace(8)
        MyRechTxt.InsertString("可求得冻土爆破每一炮孔", True)
        ' The heading has wording only for codes "0" and "1"; for any other code no heading line
        ' is written even though the 0.33 factor is applied.
        If M = "0" Then
            MyRechTxt.InsertLineString("在标准爆破用药量：", True)
        ElseIf M = "1" Then
            MyRechTxt.InsertLineString("在松动爆破用药量：", True)
        End If
        WriteSpace(12)
        MyRechTxt.InsertString("Q ＝ ", True)
        ' "0.33×" is printed only for code "1", so the shown expression reproduces KU only for
        ' codes "0" and "1".
        If M = "1" Then
            MyRechTxt.InsertString("0.33×", False)
        End If
        MyRechTxt.InsertString(Format(NB, "###0.00") + "×" + Format(W, "###0.00"), False)
        WriteUpNote("3")
        MyRechTxt.InsertString(" ＝ ", False)
        MyRechTxt.InsertLineString(Format(Q, "###0.00") + "kg.", True)
        MyRechTxt = Nothing
    End Sub

    ''' <summary>
    ''' Multiplies an explosive factor (codes "0" to "3") by a soil factor (codes "0" to "2"); an
    ''' unmatched code leaves its factor at 0, so NB and Q become 0. Example: "3" and "2" give 2.1 ×
    ''' 0.5 = 1.05.
    ''' </summary>
    Private Function Cal_NB(ByRef str1 As String, ByRef str2 As String) As Single
        Dim kk1, kk2 As Single
        If str1 = "0" Then kk1 = 1
        If str1 = "1" Then kk1 = 0.68
        If str1 = "2" Then kk1 = 1.25
        If str1 = "3" Then kk1 = 2.1
        If str2 = "0" Then kk2 = 0.9
        If str2 = "1" Then kk2 = 0.7
        If str2 = "2" Then kk2 = 0.5
        Return kk1 * kk2
    End Function
    ''' <summary>
    ''' Maps explosive codes "0" to "8" to conversion factors; with no matching case the function
    ''' returns its default of 0.
    ''' </summary>
    Private Function Dynamite(ByRef str_Renamed As String) As Single
        Select Case str_Renamed
            Case "0"
                Dynamite = 0.9
            Case "1"
                Dynamite = 1
            Case "2"
                Dynamite = 1.14
            Case "3"
                Dynamite = 0.89
            Case "4"
                Dynamite = 1.06
            Case "5"
                Dynamite = 1
            Case "6"
                Dynamite = 1.1
            Case "7"
                Dynamite = 1.25
            Case "8"
                Dynamite = 1.28
        End Select
    End Function

End Class
