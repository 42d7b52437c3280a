''' <summary>
''' Produces dewatering calculation reports for four cases: foundation-pit water inflow, filter
''' intake length, water-level drawdown at the pit centre, and the number of dewatering wells.
''' WriteBook stores the image folder in a field and then calls one private writer, chosen by the
''' upper-cased Name of the form object passed in. Each writer reads its inputs through
''' getdata(FindValue(key, "")) and computes the result before writing anything. It then emits the
''' title, headings, formula bitmaps, a parameter legend and the result line, using the text-writing
''' members inherited from ClsBK. The writers read strBmpPath, so WriteBook has to set it before any
''' writer runs.
''' </summary>
Public Class clsWaterOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Inserts the formula and sketch bitmaps. Every call builds the file path as strBmpPath
    ''' followed by the bare file name, with no separator added, so the folder path must already end
    ''' with one.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Private strDataPath As String
    Private strBmpPath As String
    Private DJSGtem As Integer
    Private strFileName As String
    Private intFileNum As Integer
    Private strPara As String
    Private mclsForm As Object
    ''' <summary>
    ''' strCFG_Path becomes the bitmap folder used by every writer. clsForm is typed Object, so its
    ''' Name is resolved late at run time. A form name that matches none of the four cases writes
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' UCase makes the match case-insensitive. For example, a form named "frmWellNumber" still
        ' reaches WriteWeelNumber.
        Select Case UCase(clsForm.Name)
            Case "FRMYONGWATER"
                WriteYongWater()
            Case "FRMFILTERLONGCALCU"
                WriteFilterLong()
            Case "FRMWATERDOWNLONG"
                WriteWaterDown()
            Case "FRMWELLNUMBER"
                WriteWeelNumber()
        End Select

    End Sub


    ''' <summary>
    ''' Computes the required well count n = 1.1·Q/q and rounds it up to a whole well. q is either
    ''' an entered per-well yield or, for tube wells, a yield derived from the filter radius, intake
    ''' length and permeability. The report then shows the chosen well type, the formula images, the
    ''' legend values and the count.
    ''' </summary>
    Private Sub WriteWeelNumber()
        Dim n, R0 As Double
        ' The input keys of this form all end in "3", while the other reports use the suffixes "2"
        ' and "1", or none. The values come back through getdata, and the type codes are stored in
        ' Long variables.
        Dim jingdianleixin As Long = getdata(FindValue("井点类型3", ""))
        Dim Fashejing As Long = getdata(FindValue("喷射井型号3", ""))
        Dim qPoint, Qfashe, Rs, L, k, Q As Double
        qPoint = getdata(FindValue("一般井点出水量3", ""))
        Qfashe = getdata(FindValue("喷射井点出水量3", ""))
        Rs = getdata(FindValue("过滤器半径3", ""))
        L = getdata(FindValue("过滤器进水部分长度3", ""))
        k = getdata(FindValue("含水层渗透系数3", ""))
        Q = getdata(FindValue("基坑总涌水量3", ""))

        ' Type 0 divides by the entered point-well yield, and type 1 divides by the jet-well
        ' yield. Type 2 derives the yield itself. Any other value leaves n at 0, so the report
        ' prints 0 wells.
        Select Case jingdianleixin
            Case 0
                n = 1.1 * Q / qPoint
            Case 1
                n = 1.1 * Q / Qfashe
            Case 2
                ' Computes the tube-well yield as 120·π·rs·l·∛k. For example, rs=0.15, l=2 and k=8
                ' give ∛8=2, so R0 ≈ 120·3.1416·0.15·2·2 ≈ 226.2. With Q=1000, this gives n =
                ' 1100/226.2 ≈ 4.86.
                R0 = 120 * Math.PI * Rs * L * k ^ (1 / 3)
                n = 1.1 * Q / R0
        End Select

        ' Rounds up to the next whole well whenever n has a fractional part. For example, Q=1000
        ' and q=60 give n = 18.33, which becomes 19, and 4.86 becomes 5. An exact integer is left
        ' unchanged.
        If n <> Int(n) Then n = Int(n) + 1

        WriteT1("降水井数量计算书", False)
        WriteZWL_U_D("计算依据：", True, False)
        WriteZWL_U_D("  1.《建筑基坑支护技术规程》JGJ120-2012", True, False)
        WriteZWL_U_D("  2.《简明深基坑工程设计施工手册》赵志缙、应惠清主编，中国建筑工业出版社", True, False)
        WriteZWL_U_D("  3.《建筑施工计算手册》(第四版)江正荣编著，中国建筑工业出版社", True, False)

        ' The description mirrors the calculation branches, except that the final Else covers
        ' every type code other than 0 and 1. The jet-well sub-model code Fashejing affects only
        ' this text and never the count.
        WriteT2("一.井点类型：", False)
        WriteSpaceEx(4, False)
        If jingdianleixin = 0 Then
            WriteSpaceEx(10, False)
            WriteZWL_U_D("类型选择：一般井点。", True, False)
        ElseIf jingdianleixin = 1 Then
            If Fashejing = 0 Then
                WriteSpaceEx(10, False)
                WriteZWL_U_D("类型选择：1.5型并列式真空喷射井点。", True, False)
            ElseIf Fashejing = 1 Then
                WriteSpaceEx(10, False)
                WriteZWL_U_D("类型选择：2.5型圆心式真空喷射井点。", True, False)
            ElseIf Fashejing = 2 Then
                WriteSpaceEx(10, False)
                WriteZWL_U_D("类型选择：4.0型型圆心式真空喷射井点。", True, False)
            Else
                WriteSpaceEx(10, False)
                WriteZWL_U_D("类型选择：6.0型型圆心式真空喷射井点。", True, False)
            End If
        Else
            WriteSpaceEx(10, False)
            WriteZWL_U_D("类型选择：管井。", True, False)
        End If

        WriteT2("二.计算公式：", False)
        WriteSpaceEx(25, False)
        ' The general formula image is always inserted. The tube-well yield formula image is added
        ' only for type 2, the only case where q is computed rather than entered.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.0.1.bmp", 100, 100, True, False)
        If jingdianleixin = 2 Then
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.2.2.bmp", 100, 100, True, False)
        End If

        WriteSpaceEx(4, False)
        ' In these strings, #…# surrounds superscript text and &…& surrounds subscript text. The
        ' other reports get the same effect with explicit WriteUpNote and WriteDownNote calls.
        WriteZWL_U_D("其中  Q── 基坑的总涌水量。Q=" & Format(Q, "####0.00") & "m#3#/d", True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("n──降水井数量。", True, False)
        If jingdianleixin = 0 Then
            WriteSpaceEx(10, False)
            WriteZWL_U_D("q──设计真空井点单井出水量，q=" & Format(qPoint, "####0.00") & "m#3#/d", True, False)
        ElseIf jingdianleixin = 1 Then
            WriteSpaceEx(10, False)
            WriteZWL_U_D("q──设计真空喷射井点单井出水量，q=" & Format(Qfashe, "####0.00") & "m#3#/d", True, False)
        Else
            WriteSpaceEx(10, False)
            WriteZWL_U_D("q──设计管井单井出水量，按上式计算；  ", True, False)
            WriteSpaceEx(10, False)
            WriteZWL_U_D("r&s&──过滤器半径(m)，r&s&=" & Format(Rs, "####0.00") & "m；", True, False)
            WriteSpaceEx(10, False)
            WriteZWL_U_D("l──设计管井单井出水量，l=" & Format(L, "####0.00") & "m；", True, False)
            WriteSpaceEx(10, False)
            WriteZWL_U_D("k──含水层的渗透系数(m/d)，k=" & Format(k, "####0.00") & "m/d", True, False)

        End If

        WriteT2("三.计算结果：", False)
        WriteSpaceEx(4, False)
        WriteZWL_U_D("降水井数量 n=" & Format(n, "###0") & " 个", True, True)

    End Sub

    ''' <summary>
    ''' Computes the drawdown at the pit centre from the well count and each well's distance to the
    ''' centre. Both aquifer cases share a logarithmic distance term. A negative square-root
    ''' argument or a negative drawdown in the unconfined case shows a message and exits before any
    ''' report text is written.
    ''' </summary>
    Private Sub WriteWaterDown()
        Dim jingdianleixin As Long
        Dim R, R0, hd, h, k, n, Q, S, Ss, Sr, j As Double
        Dim nWell, n1 As Long
        Dim strst As String = ""
        jingdianleixin = getdata(FindValue("井点类型2", ""))
        R = getdata(FindValue("降水影响半径2", ""))
        R0 = getdata(FindValue("基坑等效半径2", ""))
        hd = getdata(FindValue("潜水含水层厚度2", ""))
        h = getdata(FindValue("承压含水层厚度2", ""))
        k = getdata(FindValue("渗透系数2", ""))
        n = getdata(FindValue("降水井数量2", ""))
        Q = getdata(FindValue("基坑涌水量2", ""))
        ' The distances arrive as one delimited string. Full-width Chinese commas are replaced
        ' with ASCII commas before DealStr and getNumStr process the list, so either separator is
        ' accepted.
        Dim chuangqishuiweijis, StrListListNow As String
        chuangqishuiweijis = getdata(FindValue("各井距基坑中点的距离2", ""))
        StrListListNow = chuangqishuiweijis
        StrListListNow = Replace(StrListListNow, "，", ",")
        StrListListNow = DealStr(StrListListNow, 0)
        ' Assigning the Double n to the Long nWell rounds it to the nearest whole number, with
        ' halves going to the even neighbour. Further down, the legend prints the entered n, not
        ' the possibly reduced nWell.
        nWell = n
        n1 = getNumStr(StrListListNow, ",")
        ' When the entered count and the number of listed distances differ, only the first Min(n,
        ' n1) distances are used in the product below.
        If nWell <> n1 Then
            MsgBox("降水井数量与各井距基坑中点的距离数据不匹配，按数据较小者计算。")
            nWell = Min(n, n1)
        End If
        ' Ss starts at 1 and accumulates the product of the selected distances, taken one by one
        ' from the comma list by index.
        Ss = 1
        For j = 1 To nWell
            Ss = Ss * GetSubStr(StrListListNow, j, ",")
        Next
        ' Computes log10(R0+R) − log10(r1·…·rn)/n, that is, the log of R0+R minus the log of the
        ' distances' geometric mean. For example, R0+R=100 with distances 10 and 10 gives 2 −
        ' log10(100)/2 = 2 − 1 = 1.
        S = Math.Log(R0 + R) / Math.Log(10) - Math.Log(Ss) / Math.Log(10) / nWell

        If jingdianleixin = 0 Then
            ' S is reused here: it now holds H² − Q·S/(1.366·k). For example, H=10, Q=136.6, k=10
            ' and a log term of 1 give 100 − 136.6/13.66 = 90.
            S = hd ^ 2 - Q * S / (1.366 * k)
            If S < 0 Then
                MsgBox("根号下的结果出现负值" & Format(S, "####0.00") & "，请检查输入参数是否正确！")
                Exit Sub
            End If
            ' The drawdown is H minus the new water depth √S. Continuing the example, 10 − √90 ≈
            ' 0.51 m.
            Sr = hd - S ^ 0.5
            If Sr < 0 Then
                MsgBox("水位降深出现负值" & Format(Sr, "####0.00") & "，请检查输入参数是否正确！")
                Exit Sub
            End If
        Else
            ' For the confined case (any type other than 0), drawdown is linear in the log term,
            ' with no square root and no sign check. For example, Q=100, M=10, k=3.66 and a term
            ' of 1 give 0.366·100/36.6 = 1.0 m.
            Sr = 0.366 * Q * S / (h * k)
        End If

        ' Only types 0 and 1 get a description. Any other value leaves strst empty, although the
        ' confined formula above was still applied.
        Select Case jingdianleixin
            Case 0
                strst = "块状基坑，且属于澘水完整井稳定流"
            Case 1
                strst = "块状基坑，且属于承压完整井稳定流"
        End Select

        WriteT1("基坑中心点水位降深计算书", False)
        WriteZWL_U_D("计算依据：", True, False)
        WriteZWL_U_D("  1.《建筑基坑支护技术规程》JGJ120-2012", True, False)
        WriteZWL_U_D("  2.《简明深基坑工程设计施工手册》赵志缙、应惠清主编，中国建筑工业出版社", True, False)
        WriteZWL_U_D("  3.《建筑施工计算手册》(第四版)江正荣编著，中国建筑工业出版社", True, False)

        WriteT2("一.基坑类型：", False)
        WriteSpaceEx(4, False)
        WriteZWL_U_D("基坑属于" & strst, True, False)

        WriteT2("二.计算公式：", False)
        If jingdianleixin = 0 Then
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.2.1.bmp", 100, 100, True, False)
        Else
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.2.2.bmp", 100, 100, True, False)
        End If

        WriteSpaceEx(4, False)
        WriteZWL_U_D("其中  r&0&── 基坑的等效半径。r&0&=" & Format(R0, "####0.00"), True, False)
        WriteSpaceEx(10, False)
        If jingdianleixin = 0 Then
            WriteZWL_U_D("H──澘水含水层厚度，H=" & Format(hd, "####0.00") & "m", True, False)
        Else
            WriteZWL_U_D("M──承压含水层厚度，M=" & Format(h, "####0.00") & "m", True, False)
        End If
        WriteSpaceEx(10, False)
        WriteZWL_U_D("k──渗透系数，k=" & Format(k, "####0.00"), True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("R──降水影响半径，R=" & Format(R, "####0.00") & "m", True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("R&0&──基坑等效半径与降水井影响半径之和，R&0&=" & Format(R + R0, "####0.00") & "m", True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("Q──基坑涌水量，Q=" & Format(Q, "####0.00") & "m#3#/d", True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("n──降水井的数量，n=" & Format(n, "####0"), True, False)
        WriteSpaceEx(10, False)
        WriteZWL_U_D("r&1&,r&2&,……r&n&──各井距基坑中心或各井中心处的距离。", True, False)

        WriteT2("三.计算结果：", False)
        WriteSpaceEx(4, False)
        WriteZWL_U_D("基坑中心点水位降深 S=" & Format(Sr, "0.00") & "m", True, True)

    End Sub
    ''' <summary>
    ''' Computes the intake length of a single well's filter. First it forms a logarithmic term from
    ''' the well count, the equivalent pit radius and the well radius. It then applies either the
    ''' unconfined square-root form or the confined linear form. This method has no sign check, so a
    ''' radicand below zero makes hs NaN.
    ''' </summary>
    Private Sub WriteFilterLong()
        Dim jingdianleixin As Long
        Dim R, R0, Rs, hd, hds, h, k, n, Q, Sr, hs As Double
        Dim strst As String = ""
        jingdianleixin = getdata(FindValue("井点类型1", ""))

        R = getdata(FindValue("降水影响半径1", ""))
        R0 = getdata(FindValue("基坑等效半径1", ""))
        Rs = getdata(FindValue("管井半径1", ""))
        hd = getdata(FindValue("潜水含水层厚度1", ""))
        hds = getdata(FindValue("底板的距离1", ""))
        h = getdata(FindValue("承压含水层厚度1", ""))
        k = getdata(FindValue("渗透系数1", ""))
        n = getdata(FindValue("降水井数量1", ""))
        Q = getdata(FindValue("基坑涌水量1", ""))

        ' Computes log10(n·r0^(n−1)·rw)/n. For example, n=4, r0=10 and rw=0.25 give 4·1000·0.25 =
        ' 1000, so log10 = 3, and 3/4 = 0.75.
        Sr = Math.Log(n * R0 ^ (n - 1) * Rs) / Math.Log(10) / n
        ' The log term becomes log10(R0+R) minus the value above. With R0+R=100, this is 2 − 0.75
        ' = 1.25.
        Sr = Math.Log(R0 + R) / Math.Log(10) - Sr
        If jingdianleixin = 0 Then
            ' In the unconfined case, the term is scaled by 0.732·Q/k and subtracted from H²
            ' before the square root. For example, Q=100 and k=7.32 give 1.25·10 = 12.5. With
            ' H=10, y0 = √87.5 ≈ 9.35 m.
            Sr = Sr * 0.732 * Q / k
            hs = (hd ^ 2 - Sr) ^ 0.5
        Else
            ' In the confined case, the scaled term is subtracted directly from H', the value read
            ' under the key ending in "底板的距离1". H (hd) is not used here.
            Sr = Sr * 0.366 * Q / (k * h)
            hs = hds - Sr

        End If

        Select Case jingdianleixin
            Case 0
                strst = "澘水完整井"
            Case 1
                strst = "承压完整井"
        End Select

        WriteT1("过滤器长度计算书", False)
        WriteZWL_U_D("计算依据：", True, False)
        WriteZWL_U_D("  1.《建筑基坑支护技术规程》JGJ120-2012", True, False)
        WriteZWL_U_D("  2.《简明深基坑工程设计施工手册》赵志缙、应惠清主编，中国建筑工业出版社", True, False)
        WriteZWL_U_D("  3.《建筑施工计算手册》(第四版)江正荣编著，中国建筑工业出版社", True, False)

        WriteT2("一.基坑类型：", False)
        WriteSpaceEx(4, False)
        WriteZWL_U_D("基坑属于" & strst, True, False)

        WriteT2("二.计算公式：", False)

        If jingdianleixin = 0 Then
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.1.1.bmp", 100, 100, True, False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.1.2.bmp", 100, 100, True, False)
        Else
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "11.1.3.bmp", 100, 100, True, False)
        End If

        ' Subscripts and superscripts in this legend are written with separate WriteDownNote and
        ' WriteUpNote calls between InsertStringEx fragments. InsertLineStringEx ends each line.
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertStringEx("其中  r", False)
        WriteDownNote("0", False)
        InsertStringEx("── 基坑的等效半径。r", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(R0, "####0.00") & " m", False)
        WriteSpaceEx(10, False)
        InsertStringEx("r", False)
        WriteDownNote("w", False)
        InsertStringEx("──管井半径，r", False)
        WriteDownNote("w", False)
        InsertLineStringEx("=" & Format(Rs, "####0.00") & " m", False)
        WriteSpaceEx(10, False)
        If jingdianleixin = 0 Then
            InsertLineStringEx("H──澘水含水层厚度，H=" & Format(hd, "####0.00") & "m", False)
        Else
            InsertLineStringEx("H'──承压水位至该承压含水层底板的距离，H'=" & Format(hds, "####0.00") & "m", False)
        End If
        WriteSpaceEx(10, False)
        InsertLineStringEx("R──降水影响半径，R=" & Format(R, "####0.00") & "m", False)
        WriteSpaceEx(10, False)
        InsertStringEx("R", False)
        WriteDownNote("0", False)
        InsertStringEx("──基坑等效半径与降水井影响半径之和，R", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(R + R0, "####0.00") & "m", False)
        WriteSpaceEx(10, False)
        InsertStringEx("Q──基坑涌水量，Q=" & Format(Q, "####0.00") & "m", False)
        WriteUpNote("3", False)
        InsertLineStringEx("/d", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("n──降水井的数量，n=" & Format(n, "####0"), False)
        InsertLineStringEx("", False)
        WriteT2("三.计算结果：", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        WriteS_U_D("单井井管进水长度 y&0&=" & Format(hs, "####0.00") & "m", True, True)

    End Sub
    ''' <summary>
    ''' Computes the foundation-pit inflow Q for five aquifer and well cases, using natural
    ''' logarithms throughout. It picks a sketch and a formula image matching the case, and writes a
    ''' report. The legend always lists k, H, Sd, R and r0, even in cases whose formula uses the
    ''' filter-position lengths instead.
    ''' </summary>
    Private Sub WriteYongWater()
        Dim Qs As Double
        Dim lifangsj As Double
        Dim jingdianleixin As Long
        Dim hd, Sr, R, R0, k, hds, dijiaddds, dijiaddsz As Double
        Dim strst As String = ""
        Dim Pic As String = ""
        Dim PicS As String = ""

        jingdianleixin = getdata(FindValue("基坑类型", ""))
        hd = getdata(FindValue("潜水含水层厚度", ""))
        Sr = getdata(FindValue("基坑水位降深", ""))
        R = getdata(FindValue("降水影响半径", ""))
        R0 = getdata(FindValue("基坑等效半径", ""))
        k = getdata(FindValue("渗透系数", ""))
        hds = getdata(FindValue("底面到过滤器中点的长度", ""))
        dijiaddds = getdata(FindValue("底板到过滤器低点的长度", ""))
        dijiaddsz = getdata(FindValue("底板到过滤器中点的长度", ""))
        ' Any type code outside 0–4 leaves Qs at 0. The description Select below then also leaves
        ' Pic and PicS empty, so the image path passed on is just the folder.
        Select Case jingdianleixin
            Case 0
                ' Computes the unconfined fully penetrating case: c·k·(2H − Sd)·Sd / ln(1 + R/r0).
                ' For example, H=10 and Sd=4 give (20 − 4)·4 = 64 in the numerator.
                Qs = 3.141592502593994 * k * (2 * hd - Sr) * Sr / Math.Log(1 + R / R0)
            Case 1
                ' In the unconfined partially penetrating case, (hd+hds)/2 serves as the mean
                ' depth. The correction term ((mean − dijiaddds)/dijiaddds)·ln(1 + 0.2·mean/r0) is
                ' added to ln(1 + R/r0) before dividing hd² − hds² by the sum.
                lifangsj = Math.Log(1 + 0.2 * (hd + hds) / 2 / R0)
                lifangsj = ((hd + hds) / 2 - dijiaddds) / dijiaddds * lifangsj
                lifangsj = Math.Log(1 + R / R0) + lifangsj
                lifangsj = (hd ^ 2 - hds ^ 2) / lifangsj
                Qs = 3.141592502593994 * k * lifangsj
            Case 2
                ' Computes the confined fully penetrating case, which is linear in the drawdown:
                ' c·k·dijiaddsz·Sd / ln(1 + R/r0). hd is not used.
                Qs = 6.283185005187988 * k * dijiaddsz * Sr / Math.Log(1 + R / R0)
            Case 3
                ' Computes the confined partially penetrating case. It uses the same base
                ' logarithm plus a correction scaled by (dijiaddsz − dijiaddds)/dijiaddds, and
                ' both lengths must be nonzero.
                lifangsj = (dijiaddsz - dijiaddds) * Math.Log(1 + 0.2 * dijiaddsz / R0) / dijiaddds
                lifangsj = Math.Log(1 + R / R0) + lifangsj
                Qs = 6.283185005187988 * k * dijiaddsz * Sr / lifangsj
            Case 4
                ' The confined-to-unconfined case has no drawdown term. The numerator is (2H −
                ' dijiaddsz)·dijiaddsz − hds².
                Qs = 3.141592502593994 * k * ((2 * hd - dijiaddsz) * dijiaddsz - hds ^ 2) / Math.Log(1 + R / R0)
        End Select

        ' Each case maps to a sketch bitmap prefixed with "a" and a formula bitmap with the same
        ' number. Both are resolved under strBmpPath.
        Select Case jingdianleixin
            Case 0

                strst = "均质含水层澘水完整井基坑。"
                Pic = "a9.0.1.bmp"
                PicS = "9.0.1.bmp"
            Case 1
                strst = "均质含水层澘水非完整井基坑。"
                Pic = "a9.1.1.bmp"
                PicS = "9.1.1.bmp"
            Case 2
                strst = "均质含水层承压水完整井。"
                Pic = "a9.2.1.bmp"
                PicS = "9.2.1.bmp"
            Case 3
                strst = "均质含水层承压水非完整井。"
                Pic = "a9.3.1.bmp"
                PicS = "9.3.1.bmp"

            Case 4
                strst = "均质含水层承压～澘水非完整井。"
                Pic = "a9.4.1.bmp"
                PicS = "9.4.1.bmp"

        End Select
        WriteT1("基坑涌水量计算书", False)
        InsertLineStringEx("依据规范:《建筑基坑支护技术规程》JGJ120-2012", False)
        InsertLineStringEx("", False)

        WriteT2("一.基坑类型：", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("基坑属于" & strst, False)
        InsertLineStringEx("", False)

        WriteT2("二.基坑简图：", False)

        WriteSpaceEx(25, False)
        ' The sketch goes under heading two and the formula under heading three, each after a
        ' 25-space indent.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & Pic, 100, 100, True, False)
        InsertLineStringEx("", False)
        WriteT2("三.计算公式：", False)
        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & PicS, 100, 100, True, False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("其中  Q──基坑涌水量； ", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("k──渗透系数，k=" & Format(k, "####0.00") & "；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("H──澘水含水层厚度，H=" & Format(hd, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("Sd──基坑地下水位的设计降深，Sd=" & Format(Sr, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("R──降水影响半径，R=" & Format(R, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertStringEx("r", False)
        WriteDownNote("0", False)
        InsertStringEx("──基坑等效半径,r", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(R0, "####0.00") & "m。", False)
        InsertLineStringEx("", False)

        WriteT2("四.计算结果：", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        WriteS_U_D("基坑涌水量 Q=" & Format(Qs, "####0.00") & "m#3#/d", True, True)

    End Sub
    ''' <summary>
    ''' A variant of the inflow report that also reads a boundary-position code and two distances to
    ''' water bodies (L1, L2). It uses base-10 logarithms with different constants and inserts
    ''' position-specific images. WriteBook does not dispatch to it.
    ''' </summary>
    Private Sub WriteYongWater_bak()
        Dim Qs, L1, L2, Bd, LiFangsj As Double
        Dim jingdianleixin As Long
        Dim jingdianweizhi As Long
        Dim k, hds, Sr, R, R0, dijiaddds, dijiaddsz As Double
        Dim strst As String = ""
        Dim Pic As String = ""
        Dim PicS As String = ""

        jingdianleixin = getdata(FindValue("基坑类型", ""))
        jingdianweizhi = getdata(FindValue("基坑位置", ""))
        k = getdata(FindValue("渗透系数", ""))
        hds = getdata(FindValue("潜水含水层厚度", ""))
        Sr = getdata(FindValue("基坑水位降深", ""))
        R = getdata(FindValue("降水影响半径", ""))
        R0 = getdata(FindValue("基坑等效半径", ""))
        L1 = getdata(FindValue("基坑到第一水体的距离", ""))
        L2 = getdata(FindValue("基坑到第二水体的距离", ""))
        Bd = getdata(FindValue("底面到过滤器中点的长度", ""))
        dijiaddds = getdata(FindValue("底板到过滤器低点的长度", ""))
        dijiaddsz = getdata(FindValue("底板到过滤器中点的长度", ""))
        ' For type 1, position 3 is remapped to 2 before the calculation, so both positions go
        ' through the branch that splits on L1 versus dijiaddds.
        If jingdianleixin = 1 And jingdianweizhi = 3 Then jingdianweizhi = 2
        Select Case jingdianleixin
            Case 0
                Select Case jingdianweizhi
                    Case 0
                        ' Each Math.Log(x)/Math.Log(10) computes log10(x). Position 0 uses
                        ' ln(1+R/r0), position 1 uses log10(2·L1/r0), and position 3 uses
                        ' 2·log10(R+r0) − log10(r0·(2·L1+r0)).
                        Qs = 1.366 * k * (2 * hds - Sr) * Sr / (Math.Log(1 + R / R0) / Math.Log(10))
                    Case 1
                        Qs = 1.366 * k * (2 * hds - Sr) * Sr / (Math.Log(2 * L1 / R0) / Math.Log(10))
                    Case 2
                        ' Position 2 with two boundaries uses log10 of
                        ' (2·(L1+L2)/(π·r0))·cos(π·(L1−L2)/(2·(L1+L2))). When L1=L2, the cosine is
                        ' 1.
                        LiFangsj = Math.Cos(3.141592502593994 * (L1 - L2) / (2 * (L1 + L2)))
                        LiFangsj = 2 * (L1 + L2) / (3.141592502593994 * R0) * LiFangsj
                        LiFangsj = Math.Log(LiFangsj) / Math.Log(10)
                        Qs = 1.366 * k * (2 * hds - Sr) * Sr / LiFangsj
                    Case 3
                        LiFangsj = Math.Log(R0 * (2 * L1 + R0)) / Math.Log(10)
                        LiFangsj = 2 * Math.Log(R + R0) / Math.Log(10) - LiFangsj
                        Qs = 1.366 * k * (2 * hds - Sr) * Sr / LiFangsj
                End Select

            Case 1
                Select Case jingdianweizhi
                    Case 0
                        LiFangsj = Math.Log(1 + 0.2 * (hds + Bd) / 2 / R0) / Math.Log(10)
                        LiFangsj = ((hds + Bd) / 2 - dijiaddds) / dijiaddds * LiFangsj
                        LiFangsj = Math.Log(1 + R / R0) / Math.Log(10) + LiFangsj
                        LiFangsj = (hds ^ 2 - ((hds + Bd) / 2) ^ 2) / LiFangsj
                        Qs = 1.366 * k * LiFangsj
                    Case 1
                        ' Position 1 adds an entry resistance built from L1, dijiaddsz and
                        ' dijiaddds. The second term divides dijiaddds by that resistance, so it
                        ' must not be zero.
                        LiFangsj = Math.Log(L1 ^ 2 / (dijiaddsz ^ 2 - 0.14 * dijiaddds ^ 2)) / Math.Log(10)
                        LiFangsj = 0.25 * dijiaddds * LiFangsj / dijiaddsz
                        LiFangsj = Math.Log(0.66 * dijiaddds / R0) / Math.Log(10) + LiFangsj
                        LiFangsj = (dijiaddds + Sr) / (Math.Log(2 * L1 / R0) / Math.Log(10)) + dijiaddds / LiFangsj
                        Qs = 1.366 * k * Sr * LiFangsj
                    Case 2
                        ' The branch depends on whether L1 exceeds dijiaddds. This choice decides
                        ' which of the two entry-resistance corrections is used.
                        If L1 > dijiaddds Then
                            LiFangsj = 0.44 * dijiaddds / L1
                            ' log10(x + √(x²+1)) equals asinh(x)/ln 10, with x =
                            ' 0.44·dijiaddds/L1.
                            LiFangsj = Math.Log(LiFangsj + Math.Sqrt(LiFangsj ^ 2 + 1)) / Math.Log(10)
                            LiFangsj = Math.Log(0.66 * dijiaddds / R0) / Math.Log(10) - 0.22 * LiFangsj
                            LiFangsj = (dijiaddds + Sr) / (Math.Log(2 * L1 / R0) / Math.Log(10)) + dijiaddds / LiFangsj
                            Qs = 1.366 * k * Sr * LiFangsj
                        Else
                            ' When L1 ≤ dijiaddds, a linear correction 0.11·dijiaddds/L1 replaces
                            ' the asinh term.
                            LiFangsj = Math.Log(0.66 * dijiaddds / R0) / Math.Log(10) - 0.11 * dijiaddds / L1
                            LiFangsj = (dijiaddds + Sr) / (Math.Log(2 * L1 / R0) / Math.Log(10)) + dijiaddds / LiFangsj
                            Qs = 1.366 * k * Sr * LiFangsj
                        End If
                End Select

            Case 2
                Select Case jingdianweizhi
                    Case 0
                        ' The confined fully penetrating positions reuse the same three log
                        ' denominators as type 0, but with a linear numerator of
                        ' 2.73·k·dijiaddsz·S.
                        Qs = 2.73 * k * dijiaddsz * Sr / (Math.Log(1 + R / R0) / Math.Log(10))
                    Case 1
                        Qs = 2.73 * k * dijiaddsz * Sr / (Math.Log(2 * L1 / R0) / Math.Log(10))
                    Case 2
                        LiFangsj = Math.Cos(3.141592502593994 * (L1 - L2) / (2 * (L1 + L2)))
                        LiFangsj = Math.Log(2 * (L1 + L2) / (3.141592502593994 * R0) * LiFangsj) / Math.Log(10)
                        Qs = 2.73 * k * dijiaddsz * Sr / LiFangsj
                End Select
            Case 3
                ' Types 3 and 4 ignore the position code, and their descriptions below ignore it
                ' as well.
                LiFangsj = (dijiaddsz - dijiaddds) * Math.Log(1 + 0.2 * dijiaddsz / R0) / Math.Log(10) / dijiaddds
                LiFangsj = Math.Log(1 + R / R0) / Math.Log(10) + LiFangsj
                Qs = 2.73 * k * dijiaddsz * Sr / LiFangsj
            Case 4
                Qs = (1.366 * k * (2 * hds - dijiaddsz) * dijiaddsz - hds ^ 2) / (Math.Log(1 + R / R0) / Math.Log(10))
        End Select

        ' The descriptions and image names follow the remapped position. Type 1 at positions 2 and
        ' 3 share the sketch a9.1.3.bmp.
        Select Case jingdianleixin
            Case 0
                Select Case jingdianweizhi
                    Case 0
                        strst = "均质含水层澘水完整井基坑,且基坑远离边界。"
                        Pic = "a9.0.1.bmp"
                        PicS = "9.0.1.bmp"
                    Case 1
                        strst = "均质含水层澘水完整井基坑,且属于岸边降水。"
                        Pic = "a9.0.2.bmp"
                        PicS = "9.0.2.bmp"
                    Case 2
                        strst = "均质含水层澘水完整井基坑,且基坑位于两个地表水体之间或位于补给区与排泄区之间。"
                        Pic = "a9.0.3.bmp"
                        PicS = "9.0.3.bmp"
                    Case 3
                        strst = "均质含水层澘水完整井基坑,且基坑靠近隔水边界。"
                        Pic = "a9.0.4.bmp"
                        PicS = "9.0.4.bmp"
                End Select
            Case 1
                Select Case jingdianweizhi
                    Case 0
                        strst = "均质含水层澘水非完整井基坑，且基坑远离边界。"
                        Pic = "a9.1.1.bmp"
                        PicS = "9.1.1.bmp"
                    Case 1
                        strst = "均质含水层澘水非完整井基坑，且属于过河基坑降水，含水层厚度不大。"
                        Pic = "a9.1.2.bmp"
                        PicS = "9.1.2.bmp"
                    Case 2
                        strst = "均质含水层澘水非完整井基坑，且基坑位于两个地表水体之间或位于补给区与排泄区之间，b>l。"
                        Pic = "a9.1.3.bmp"
                        PicS = "9.1.3.bmp"
                    Case 3
                        strst = "均质含水层澘水非完整井基坑，且基坑位于两个地表水体之间或位于补给区与排泄区之间，b<l。"
                        Pic = "a9.1.3.bmp"
                        PicS = "9.1.4.bmp"
                End Select
            Case 2
                Select Case jingdianweizhi
                    Case 0
                        strst = "均质含水层承压水完整井，且基坑远离边界。"
                        Pic = "a9.2.1.bmp"
                        PicS = "9.2.1.bmp"
                    Case 1
                        strst = "均质含水层承压水完整井，且基坑位于河岸边。"
                        Pic = "a9.2.2.bmp"
                        PicS = "9.2.2.bmp"
                    Case 2
                        strst = "均质含水层承压水完整井，且基坑位于河岸边。"
                        Pic = "a9.2.3.bmp"
                        PicS = "9.2.3.bmp"
                End Select
            Case 3
                strst = "均质含水层承压水非完整井。"
                Pic = "a9.3.1.bmp"
                PicS = "9.3.1.bmp"
            Case 4
                strst = "均质含水层承压～澘水非完整井。"
                Pic = "a9.4.1.bmp"
                PicS = "9.4.1.bmp"
        End Select
        WriteT1("基坑涌水量计算书", False)
        InsertLineStringEx("", False)
        WriteT2("一.基坑类型：", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("基坑属于" & strst, False)
        InsertLineStringEx("", False)

        WriteT2("二.基坑简图：", False)

        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & Pic, 100, 100, True, False)
        InsertLineStringEx("", False)
        WriteT2("三.计算公式：", False)
        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & PicS, 100, 100, True, False)
        WriteSpaceEx(4, False)
        InsertLineStringEx("其中  Q──基坑涌水量； ", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("k──渗透系数，k=" & Format(k, "####0.00") & "；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("H──澘水含水层厚度，H=" & Format(hds, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("S──基坑水位降深，S=" & Format(Sr, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("R──降水影响半径，R=" & Format(R, "####0.00") & "m；", False)
        WriteSpaceEx(10, False)
        InsertStringEx("r", False)
        WriteDownNote("0", False)
        InsertStringEx("──基坑等效半径,r", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(R0, "####0.00") & "m。", False)
        InsertLineStringEx("", False)

        WriteT2("四.计算结果：", False)
        InsertLineStringEx("", False)
        WriteSpaceEx(4, False)
        WriteS_U_D("基坑涌水量 Q=" & Format(Qs, "####0.00") & "m#3#/d", True, True)

    End Sub
End Class
