' These partial-class methods read numeric results from an already open sequential file with VB's
' Input statement and turn them into report text. The text combines fixed Chinese labels,
' subscripts (WriteDownNote), superscripts (WriteUpNote), symbol glyphs from PowerBmp.InsertLaDing
' and formula images under strPath. Only Write_Stability_SZ computes a value itself (Kr); the
' other methods print the numbers exactly as read and compare stored safety factors against fixed
' thresholds. The methods share two things: the file position behind nFileNum and the text
' formatting switched by SetRed_Color and SetDefault. Each method consumes a fixed count of
' values, so the caller must invoke them in the same order the file was written.
Imports TxTextControl


Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase


    ''////////////////////////////重力式挡墙////////////////////////////////////////////////
    Private Sub Write_QingFu_SZ(ByRef nFileNum As Integer)
        WriteZWL("", True)
        ' Overturning check. It reads seven Singles and prints them, but never recomputes the
        ' safety factor. The verdict depends only on the stored Ziqing.
        Dim Ea, Vb, Wp, h0, Bb, Zh0, Ziqing As Single

        ' Each Input takes the next delimited value from the file and advances the position, so
        ' the order Ea, Vb, Wp, Bb, Zh0, h0, Ziqing must match the writer. Reading past the end of
        ' the file raises a runtime error.
        Input(nFileNum, Ea)
        Input(nFileNum, Vb)
        Input(nFileNum, Wp)
        Input(nFileNum, Bb)
        Input(nFileNum, Zh0)
        Input(nFileNum, h0)
        Input(nFileNum, Ziqing)

        ' In the symbolic formula line, each WriteDownNote puts the subscript a or p on the letter
        ' written just before it.
        WriteSpace(8)
        WriteZW("计算公式:   ", False)
        WriteZW("K", False)
        WriteDownNote("a")
        WriteZW("=(E", False)
        WriteDownNote("p")
        WriteZW("h", False)
        WriteDownNote("p")
        WriteZW("+WB/2)/", False)
        WriteZW("E", False)
        WriteDownNote("a")
        WriteZW("h", False)
        WriteDownNote("a")
        WriteZW("", False)

        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("其中 h", False)
        WriteDownNote("p ")
        WriteZW(" —— 被动土压力合力点至墙底的距离，取", False)
        ' The "###0.00" pattern always shows at least one integer digit and two decimals, so 0.5
        ' prints as 0.50 and 12.3 as 12.30.
        WriteZW(Format(Bb, "###0.00") + "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h", False)
        WriteDownNote("a ")
        WriteZW(" —— 主动土压力合力点至墙底的距离，取", False)
        WriteZW(Format(h0, "###0.00") + "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 B", False)
        WriteZW(" —— 墙体厚度，取", False)
        WriteZW(Format(Vb, "###0.00") + "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到墙体的抗倾覆安全系数", False)
        WriteZWL("", True)

        ' In the substituted formula the numbers appear in the order Ea, Vb, Wp, Bb, Zh0, h0. The
        ' value after "=" is the stored Ziqing, not an evaluation of the shown expression.
        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("a")
        WriteZW("=(", False)
        WriteZW(Format(Ea, "###0.00") + "×", False)
        WriteZW(Format(Vb, "###0.00") + "/2.0+", False)
        WriteZW(Format(Wp, "###0.00") + "×", False)
        WriteZW(Format(Bb, "###0.00") + ")/(", False)
        WriteZW(Format(Zh0, "###0.00") + "×", False)
        WriteZW(Format(h0, "###0.00") + ")=", False)
        WriteZW(Format(Ziqing, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)

        ' The verdict is written between SetRed_Color and SetDefault, so only this sentence
        ' carries the highlight colour.
        SetRed_Color()

        WriteSpace(8)
        ' The boundary is inclusive: Ziqing = 1.30 passes and 1.29 fails.
        If Ziqing >= 1.3 Then
            WriteZW("抗倾覆安全系数大于或等于1.3，满足要求！", False)
        Else
            WriteZW("抗倾覆安全系数小于1.3，不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()

    End Sub

    ''/////////////////////////////////地基承载力验算//////////////////////////

    Private Sub Write_Force_SZ(ByRef nFileNum As Integer, ByRef strPath As String)
         WriteZWL("", True)
        ' Bearing and stress check. The six variables serve as reusable buffers for four groups
        ' read from the file: six, six, five and five values, 22 in total. Each group overwrites
        ' the previous values just before it is printed, and nothing is calculated here.
        Dim Delta_max, Delta_min, e, W, f, B As Single
        Input(nFileNum, Delta_max)
        Input(nFileNum, Delta_min)
        Input(nFileNum, e)
        Input(nFileNum, f)
        Input(nFileNum, W)
        Input(nFileNum, B)

        WriteSpace(16)
        ' Image paths are built by plain concatenation, so strPath must already end with a
        ' directory separator for "bmp\E_3_1.bmp" to land inside it.
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\E_3_1.bmp", 100.0#, 100.0#, True, False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("要求满足：", False)
        WriteZWL("", True)


        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\E_3_2.bmp", 100.0#, 100.0#, True, False)
        SetDefault()
        WriteZWL("", True)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\E_3_3.bmp", 100.0#, 100.0#, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 ", False)
        ' Symbol index 6 is used for both the legend and the numeric lines below, so the max and
        ' min stresses show the same glyph throughout.
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("—— 基底边缘的最大压力(kPa)；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("—— 基底边缘的最小压力(kPa)；", False)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("　　 e —— 荷载在墙基底面上的偏心距(m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 f —— 经深度(从基坑开挖深度算起）修正后墙底地基土承载力(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 W —— 墙体自重(kN/m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 B —— 墙体宽度(m)。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("1.基坑坑底部位墙身应力验算：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("边缘最大应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("=", False)
        ' The expression takes its numbers from the first group by position: Delta_max, then f, e
        ' and f again, with W as the result. The minimum line below reuses the same operands and
        ' ends with B.
        WriteZW(Format(Delta_max, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + "×(1+6×", False)
        WriteZW(Format(e, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + ")/", False)
        WriteZW(Format(f, "###0.00") + "=", False)
        WriteZW(Format(W, "###0.00") + "kPa", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最小应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("=", False)
        WriteZW(Format(Delta_max, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + "×(1-6×", False)
        WriteZW(Format(e, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + ")/", False)
        WriteZW(Format(f, "###0.00") + "=", False)
        WriteZW(Format(B, "###0.00") + "kPa", False)
        WriteZWL("", True)

        ' The second group of six values replaces the first. Section 2 prints it with exactly the
        ' same layout as section 1.
        Input(nFileNum, Delta_max)
        Input(nFileNum, Delta_min)
        Input(nFileNum, e)
        Input(nFileNum, f)
        Input(nFileNum, W)
        Input(nFileNum, B)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("2.挡墙基底地基承载力验算：", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最大应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("=", False)
        WriteZW(Format(Delta_max, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + "×(1+6×", False)
        WriteZW(Format(e, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + ")/", False)
        WriteZW(Format(f, "###0.00") + "=", False)
        WriteZW(Format(W, "###0.00") + "kPa", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最小应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("=", False)
        WriteZW(Format(Delta_max, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + "×(1-6×", False)
        WriteZW(Format(e, "###0.00") + "/", False)
        WriteZW(Format(f, "###0.00") + ")/", False)
        WriteZW(Format(f, "###0.00") + "=", False)
        WriteZW(Format(B, "###0.00") + "kPa", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("剪应力验算", False)
        WriteZWL("", True)
        WriteSpace(16)
        ' The shear formula is an image. Its symbols are explained by the legend lines that
        ' follow, one symbol per line.
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\E_3_4.bmp", 100.0#, 100.0#, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中： ", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote("ai")
        WriteZW("—— 验算截面以上的主动土压力合力", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("W", False)
        WriteDownNote("i")
        WriteZW("—— 验算截面以上的墙体重力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 10, False)
        WriteDownNote("1")
        ' The 0.4 coefficient is fixed text here and reappears as a literal ×0.4 in both shear
        ' lines. It is never read from the file.
        WriteZW("—— 墙体材料抗剪断系数,取0.4", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("B", False)
        WriteDownNote("i")
        WriteZW("—— 验算截面宽度", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("q", False)
        WriteDownNote("j")
        WriteZW("—— 水泥土28天抗剪强度设计值", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("3.基坑坑底部位剪应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' Each shear section reads only five values. B is not read, so it keeps its section-2
        ' value and is not printed. Adding or dropping a read here shifts every later value in the
        ' file.
        Input(nFileNum, Delta_max)
        Input(nFileNum, Delta_min)
        Input(nFileNum, e)
        Input(nFileNum, f)
        Input(nFileNum, W)

        PowerBmp.InsertLaDing(strPath, 104, False)
        SetDefault()
        WriteDownNote("1")
        ' The whole expression is one string, (Delta_max − Delta_min × e × 0.4)/f, with W shown as
        ' the result in kPa.
        WriteZW("=(" + Format(Delta_max, "###0.00") + "-" + Format(Delta_min, "###0.00") + "×" + Format(e, "###0.00") + "×0.4)/" + Format(f, "###0.00") + "=" + Format(W, "###0.00") + "(kPa)", False)

        WriteZWL("", True)
        WriteZWL("", True)


         WriteSpace(8)
        WriteZW("4.墙底附近部位剪应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' This last group mirrors section 3, with subscript 2. These five reads are the method's
        ' final ones, leaving the file position at whatever the caller reads next.
        Input(nFileNum, Delta_max)
        Input(nFileNum, Delta_min)
        Input(nFileNum, e)
        Input(nFileNum, f)
        Input(nFileNum, W)

        PowerBmp.InsertLaDing(strPath, 104, False)
        SetDefault()
        WriteDownNote("2")
        WriteZW("=(" + Format(Delta_max, "###0.00") + "-" + Format(Delta_min, "###0.00") + "×" + Format(e, "###0.00") + "×0.4)/" + Format(f, "###0.00") + "=" + Format(W, "###0.00") + "(kPa)", False)
        WriteZWL("", True)
    End Sub

    '/////////////////////////////////////////  抗隆起稳定性验算//////////////////////
    Private Sub Write_Stability_SZ(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)
        ' Basal heave check. It reads nine values and computes Kr from eight of them. Phi is only
        ' displayed, and Nq and Nc are shown as read rather than derived.
        Dim Xishu, Gama_1, Gama_2, h, q, Ck, Phi, Nq, Nc As Single

        ' Xishu is read first. The legend shows it as the embedment depth h_d, and it enters Kr
        ' both in the numerator and inside the depth sum.
        Input(nFileNum, Xishu)
        Input(nFileNum, Phi)
        Input(nFileNum, Gama_1)
        Input(nFileNum, h)
        Input(nFileNum, q)
        Input(nFileNum, Gama_2)
        Input(nFileNum, Nq)
        Input(nFileNum, Nc)
        Input(nFileNum, Ck)

        Dim Kr As Single
        ' Example: Gama_2 = 18, Xishu = 5, Nq = 10, Ck = 10, Nc = 20, Gama_1 = 18, h = 5, q = 20
        ' gives (900 + 200)/(180 + 20) = 5.50. Single division by a zero denominator gives
        ' infinity or NaN rather than an exception.
        Kr = (Gama_2 * Xishu * Nq + Ck * Nc) / (Gama_1 * (h + Xishu) + q)
        WriteSpace(8)
        WriteZW("计算公式:   ", False)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\E_1_1.bmp", 100.0#, 100.0#, True, False)
        SetDefault()
        WriteSpace(8)
        WriteZW("其中 Kr", False)
        WriteZW(" —— 坑底抗隆起稳定验算安全系数", False)
        ' The legend prints the same Kr as the final line, both taken from the computation above.
        ' No pass/fail threshold is applied in this method.
        WriteZW(Format(Kr, "###0.00") + "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("1")
        WriteZW(" —— 非开挖侧土的重度，取", False)
        WriteZW(Format(Gama_1, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("2")
        WriteZW(" —— 基坑开挖面以下土的重度，取", False)
        WriteZW(Format(Gama_2, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h", False)
        WriteZW(" —— 基坑开挖面深度，取h=", False)
        WriteZW(Format(h, "###0.00") + "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h", False)
        WriteDownNote("d")
        WriteZW(" —— 水泥土墙嵌固深度，取h", False)
        WriteDownNote("d")
        WriteZW("=", False)
        WriteZW(Format(Xishu, "###0.00") + "m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 q", False)
        WriteZW(" —— 地面超载，取", False)
        WriteZW(Format(q, "###0.00") + "kN/m", False)
        WriteUpNote("2")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 C", False)
        WriteDownNote("k")
        WriteZW(" —— 墙底土的凝聚力，取", False)
        WriteZW(Format(Ck, "###0.00") + "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW(" —— 墙底土的内摩擦角，取", False)
        WriteZW(Format(Phi, "###0.00") + "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 N", False)
        WriteDownNote("q")
        WriteZW(" —— 承载力系数；", False)
        WriteZWL("", True)
        WriteSpace(12)
        WriteZW("N", False)
        WriteDownNote("q")
        ' The Nq formula is typeset with Phi substituted. The number after "=" is the Nq read from
        ' the file, and nothing here recomputes it from Phi.
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45", False)
        WriteUpNote("o")
        WriteZW("+" + Format(Phi, "###0.00"), False)
        WriteUpNote("o")
        WriteZW("/2)×e", False)
        ' The whole exponent, including the formatted Phi and the degree mark, goes into a single
        ' superscript run.
        WriteUpNote("πtg" + Format(Phi, "###0.00") + "o")
        WriteZW("=" + Format(Nq, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 N", False)
        WriteDownNote("c")
        WriteZW(" ——承载力系数；", False)
        WriteZWL("", True)
        WriteSpace(12)
        WriteZW("N", False)
        WriteDownNote("c")
        WriteZW("=(N", False)
        WriteDownNote("q")
        WriteZW("-1)/tg", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        ' Nc is treated the same way: the formula shows Nq and Phi, but the result is the file
        ' value of Nc.
        WriteZW("=(" + Format(Nq, "###0.00") + "-1)/tg" + Format(Phi, "###0.00"), False)
        WriteUpNote("o")
        WriteZW("=" + Format(Nc, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("r")
        WriteZW("=(" + Format(Gama_2, "###0.00") + "×", False)
        WriteZW(Format(Xishu, "###0.00") + "×", False)
        WriteZW(Format(Nq, "###0.00") + "+", False)
        WriteZW(Format(Ck, "###0.00") + "×", False)
        WriteZW(Format(Nc, "###0.00") + ")/[", False)
        ' In this line h and Xishu use "###0.0", so h = 5.24 appears as 5.2 here but as 5.24 in
        ' the legend.
        WriteZW(Format(Gama_1, "###0.00") + "×(" + Format(h, "###0.0") + "+" + Format(Xishu, "###0.0") + ")", False)
        WriteZW("+" + Format(q, "###0.00") + "]", False)
        WriteZW("=" + Format(Kr, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)

    End Sub

    '/////////////////////////////////////////////////抗滑///////////////////////////////////////////////////

    Private Sub Write_Hd_Earth(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)
        ' Embedment and sliding summary. It reads only hd and the factor Xishu, then prints both
        ' in each of two clauses.
        Dim hd, Xishu As Single
        Input(nFileNum, hd)
        Input(nFileNum, Xishu)
        WriteSpace(8)
        WriteZW("按照规范5.1.1水泥土墙嵌固深度按照圆弧条分法计算，当h", False)
        WriteDownNote("d")
        WriteZW("=" + Format(hd, "###0.00") + "时，h", False)
        WriteDownNote("0")
        ' h_0 is derived only for display, as hd / 1.1: hd = 5.50 prints h_0 = 5.00, and hd itself
        ' is left unchanged.
        WriteZW("=" + Format(hd / 1.1, "###0.00") + "，安全系数K=", False)
        WriteZW(Format(Xishu, "###0.00") + "。", False)
        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(4)
        ' The comparison is strict, so a factor of exactly 1.0 takes the failing branch. The
        ' overturning check, by contrast, uses an inclusive 1.3 test.
        If Xishu > 1.0# Then
            WriteZW("抗滑安全系数>1.0,满足要求！", False)
        Else
            WriteZW("抗滑安全系数<1.0,不满足要求！", False)

        End If
        SetDefault()
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        ' The second clause repeats hd, hd/1.1 and Xishu without reading again, so the method
        ' consumes exactly two values.
        WriteZW("按照规范5.1.2当基坑底为碎石土及砂土、基坑内排水且作用有渗透水压里时，", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("水泥土墙嵌固深度要满足抗渗透稳定计算条件，即h", False)
        WriteDownNote("d")
        WriteZW("=" + Format(hd, "###0.00") + "时，h", False)
        WriteDownNote("0")
        WriteZW("=" + Format(hd / 1.1, "###0.00") + "，安全系数K=", False)
        WriteZW(Format(Xishu, "###0.00") + "。", False)
        WriteZWL("", True)

        WriteZWL("", True)

    End Sub

    '/////////////////////////////////////截面设计的估算公式///////////////////////////////////
    Private Sub Write_JieMian_SZ(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("水泥土墙截面呈格栅状布置时，每个格内的土体面积应满足下式", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        ' This formula line is literal text. The 0.5–0.7 range is never applied to any number in
        ' this method.
        WriteZW("           F ≤ (0.5~0.7)cU/Y", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("其中 F ——  每个格内的土体面积(m", False)
        WriteUpNote("2")
        WriteZW(")；", False)
        WriteZWL("", True)

        ' U is reused for three quantities in turn: perimeter, cohesion c and unit weight Y. Each
        ' is printed right after its Input, so moving a print below the next read would show the
        ' wrong number.
        Dim F1, F2, U As Single
        Input(nFileNum, U)
        WriteSpace(8)
        WriteZW("　　 U —— 每个格子周长(m),其平行于格仓内侧搅拌体的连心线，往格仓内各距", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　　　　　连心线桩径d/4围成的格子周长，U=" + Format(U, "###0.00") + "m；", False)
        WriteZWL("", True)


        Input(nFileNum, U)
        WriteSpace(8)
        WriteZW("　　 c —— 格子内土体直剪固结快剪粘聚力强度指标，取加权平均 c=", False)
        WriteZW(Format(U, "###0.00") + "kPa；", False)
        WriteZWL("", True)

         Input(nFileNum, U)
        WriteSpace(8)
        WriteZW("　　 Y —— 格子内土体的平均重度，取加权平均 Y=", False)
        WriteZW(Format(U, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)
        ' F1 and F2 are printed as the range F1~F2. The method reads five values in total and
        ' derives none of them.
        Input(nFileNum, F1)
        Input(nFileNum, F2)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到 F ≤ " + Format(F1, "###0.00"), False)
        WriteZW("~" + Format(F2, "###0.00") + "m", False)
        WriteUpNote("2")
        WriteZW("。", False)
        WriteZWL("", True)
        WriteZWL("", True)
    End Sub
    '/////////////////////////////////////变形计算估算公式////////////////////////////////////////////////
    Private Sub Write_MoveXY_SZ(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Hei, t, B, s1, s2 As Single
        ' Wall-top displacement estimate. Unlike the other methods, it reads all five values (h,
        ' t, B, s1, s2) before writing anything.
        Input(nFileNum, Hei)
        Input(nFileNum, t)
        Input(nFileNum, B)
        Input(nFileNum, s1)
        Input(nFileNum, s2)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("墙顶最大位移的估算公式", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("           s = h", False)
        WriteUpNote("2") : WriteZW("L", False)
        WriteDownNote("max") : WriteZW("k/Bt", False) '这个是公式
        WriteZWL("", True)
        WriteZWL("", True)


        WriteSpace(8)
        WriteZW("其中 s ——  墙顶最大位移估算值(cm)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 L", False) : WriteDownNote("max") : WriteZW(" —— 基坑的最大边长(m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' The 0.8–1.5 range for k is fixed text; k is not read from the file.
        WriteZW("　　 k —— 施工质量系数，取0.8~1.5；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 h —— 基坑开挖深度，取", False) : WriteZW(Format(Hei, "###0.00") + "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 t —— 墙体嵌入基坑底面以下深度，取", False) : WriteZW(Format(t, "###0.00") + "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 B —— 深层搅拌桩墙体宽度，取", False) : WriteZW(Format(B, "###0.00") + "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)


        WriteSpace(8)
        ' The result shows s1~s2 followed by the L_max symbol, so s1 and s2 are coefficients that
        ' still need multiplying by the longest pit side. The method does not evaluate h²L_max
        ' k/(B t) itself.
        WriteZW("经过计算得到 s = " + Format(s1, "###0.00"), False)
        WriteZW("~" + Format(s2, "###0.00") + "L", False) : WriteDownNote("max") : WriteZW(" (cm)。", False)
        WriteZWL("", True)
        WriteZWL("", True)

    End Sub


     
End Class
