' Builds Word calculation reports for two kinds of site work: a climbing-formwork hanging-bolt
' report, in two variants, and a cantilevered unloading-platform report. Each method looks up its
' inputs with FindValue and getdata, starts a document with WordApp.initDoc, inserts the header
' template and project info from WriteProInfo, then adds more templates and computed text, and
' ends with SaveDoc. The calls are written in the order the content should appear, so reordering
' them changes the report layout. The methods share the class members WordApp, yTable and strFile1
' to strFile3, which are not assigned in this file.
Imports UniteText
Imports TXTextControl
Imports Xceed.Document.NET
Imports Xceed.Words.NET
Partial Public Class clsCalcuOutPutOffice

    ''' <summary>
    ''' Reads six numeric inputs and a concrete grade, prints them as a summary, then works through
    ''' five numbered checks, and saves the result under a fixed name. Each check writes its formula
    ''' symbol by symbol, then the substituted numbers, then the result. As printed, the load is in
    ''' kN and is converted to N, h and a are in m, and the diameter and thickness are in mm.
    ''' </summary>
    Private Sub WritePaMO()
        ' ls is a Short, so the Double from Val is converted on assignment: a fractional count is
        ' rounded, and a value above 32767 raises an overflow error.
        Dim P1, a, h, d1, d, N As Double, ls As Short
        Dim Nv, Nt, Nvb, Ntb, Efficient, R1, R2, b3 As Double

        ' Val returns 0 for text that does not start with a number, so a missing entry becomes
        ' zero. The kN input is multiplied by 1000 so that every later force is in N; the summary
        ' divides by 1000 again to show kN.
        P1 = Val(getdata(FindValue("爬模作用于悬挂点的荷载", ""))) * 1000
        h = Val(getdata(FindValue("爬模上下两排螺栓的距离", "")))
        a = Val(getdata(FindValue("爬模荷载重心至结构表面距离", "")))

        d1 = Val(getdata(FindValue("爬模螺栓螺纹杆直径", "")))        '螺栓螺纹杆直径2
        d = Val(getdata(FindValue("爬模混凝土结构厚度", "")))        '混凝土厚度3
        ls = Val(getdata(FindValue("爬模每排螺栓数", "")))        '每排螺栓数

        ' Only the tensile capacity Ntb uses this diameter from GetEfficientD; the shear capacity
        ' Nvb uses d1 directly.
        Efficient = GetEfficientD(d1, 0)     '有效面积直径

        ' The document must be started before any insertion. The header template, project info and
        ' section templates come first, and the input summary goes between the 401 and 402
        ' templates.
        WordApp.initDoc("")
        WordApp.InsertTemplateFile("101.docx")
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102爬模.docx")
        WordApp.InsertTemplateFile("201爬模.docx")
        WordApp.InsertTemplateFile("301爬模.docx")
        WordApp.InsertTemplateFile("401.docx")

        WordApp.SetDefault()
        WordApp.InsertLineString("爬模作用于悬挂点的荷载为" & Format(P1 / 1000, "0.00") & "kN")
        WordApp.InsertLineString("爬模上下两排螺栓的距离为" & Format(h, "0.00") & "m")
        WordApp.InsertLineString("爬模荷载重心至结构表面距离为" & Format(a, "0.00") & "m")
        WordApp.InsertLineString("爬模螺栓螺纹杆直径为" & Format(d1, "0.00") & "mm")
        WordApp.InsertLineString("爬模混凝土结构厚度为" & Format(d, "0.00") & "mm")
        ' The "0.00" format also applies to the integer bolt count, so 2 prints as 2.00.
        WordApp.InsertLineString("爬模每排螺栓数为" & Format(ls, "0.00") & "个")
        WordApp.SetDefault()

        WordApp.InsertTemplateFile("402爬模.docx")
        WordApp.InsertTemplateFile("501爬模.docx")
        WordApp.InsertTemplateFile("601.docx")
        WordApp.InsertTemplateFile("701.docx")
        WordApp.InsertTemplateFile("801.docx")
        WordApp.InsertTemplateFile("901.docx")

        WordApp.SetTitle3()
        WordApp.InsertLineString("计算书：")
        WordApp.SetDefault()
        WordApp.InsertLineString("爬模施工计算书：")
        ' This grade text is what is later passed to yTable.GetFc to get the concrete strength
        ' used in check 5.
        Dim strcf As String = getdata(FindValue("爬模混凝土强度等级", ""))

        WordApp.SetTitle4()
        WordApp.InsertLineString("爬模支架悬挂结构计算")
        '1.计算上下两排螺栓的拉力和剪力PV

        WordApp.SetTitle4()
        WordApp.InsertLineString("1、单个螺栓所受拉力和剪力：")
        ' Each symbol is written in pieces: the base letter, then a font-switching call with the
        ' subscript or superscript characters, then SetDefault before plain text resumes. Moving
        ' one SetDefault call changes which characters get the alternate font.
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        ' The tension per bolt is the moment P·a shared by ls bolts over the lever arm h. Example:
        ' 20 kN gives P1 = 20000 N; with a = 0.5, ls = 2 and h = 1, Nt = 20000×0.5/2 = 5000 N. If
        ' ls or h is zero, floating-point division gives Infinity or NaN instead of an error, and
        ' that value is printed.
        Nt = P1 * a / (ls * h)
        ' The raw inputs are concatenated without Format, so they print in default numeric form,
        ' for example 20000 and 0.5, while the result gets two decimals.
        WordApp.InsertLineString("=P×a/(n×h)=" & P1 & "×" & a & "/(" & ls & "×" & h & ")=" & Format(Nt, "0.00") & "N")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()

        ' The shear load is split evenly over the bolts in a row: 20000/2 = 10000 N in the
        ' example.
        Nv = P1 / ls
        WordApp.InsertLineString("=P/n=" & P1 & "/" & ls & "=" & Format(Nv, "0.00") & "N")

        WordApp.SetDefault()

        '2.计算单个螺栓受拉和受剪承载力设计值
        WordApp.InsertLineString("2、单个螺栓受拉和受剪承载力设计值：")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString("=3.14×d")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("0")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        ' The tensile capacity is the area of a circle of diameter Efficient times 170, with π
        ' taken as 3.14. Example: if Efficient were 17, 3.14×289×170/4 = 38567.05 N.
        Ntb = 3.14 * Efficient ^ 2 * 170 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(Efficient ^ 2, "0.00") & "×170/4=" & Format(Ntb, "0.00") & "N")

        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString("=3.14×d")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()

        ' The shear capacity uses the nominal diameter d1 and 130: for d1 = 20, 3.14×400×130/4 =
        ' 40820 N.
        Nvb = 3.14 * d1 ^ 2 * 130 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(d1 ^ 2, "0.00") & "×130/4=" & Format(Nvb, "0.00") & "N")

        WordApp.SetDefault()

        '3.验算上下两排螺栓同时受拉和受剪是否满足要求
        WordApp.InsertLineString("3、验算同时受拉又受剪是否满足要求：")
        WordApp.InsertString("[(N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()
        WordApp.InsertString("/N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString(")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+")
        WordApp.InsertString("(N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        WordApp.InsertString("/N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString(")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        WordApp.InsertString("=[(" & Format(Nv, "0.00") & "/" & Format(Nvb, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+(" & Format(Nt, "0.00") & "/" & Format(Ntb, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        Dim N1 As Double
        ' This is the square root of the sum of the squared load-to-capacity ratios. With the
        ' numbers above, sqrt((10000/40820)² + (5000/38567.05)²) ≈ sqrt(0.0600 + 0.0168) ≈ 0.28,
        ' which passes. A zero capacity produces Infinity or NaN, and both fail the ≤ 1 test, so
        ' the else branch prints the failure text.
        N1 = ((Nv / Nvb) ^ 2 + (Nt / Ntb) ^ 2) ^ 0.5
        WordApp.InsertString("=" & Format(N1, "0.00"))
        ' A ratio of exactly 1 counts as passing.
        If N1 <= 1 Then
            WordApp.InsertLineString("≤1。　　满足要求。")
        Else
            WordApp.InsertLineString(">1。　　不满足要求。")
        End If
        WordApp.SetDefault()

        '4.计算悬挂螺栓孔混凝土承压力强度
        WordApp.InsertLineString("4、悬挂螺栓孔混凝土承压力强度验算：")
        ' The three equilibrium equations below are printed as text only; the code does not
        ' evaluate them and instead computes b3, R2 and R1 from closed-form expressions.
        WordApp.InsertString("螺栓孔壁所承受压力 R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString(",R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("以及孔壁外边沿承压长度b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("应满足下列公式:")
        WordApp.SetDefault()
        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("b-P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        WordApp.InsertString("(b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("+c)=0")
        WordApp.SetDefault()
        WordApp.WriteSpace(10)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("-R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("-P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        WordApp.InsertString("=0")
        WordApp.SetDefault()
        WordApp.WriteSpace(10)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("(b-b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString(")-R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=0")
        WordApp.WriteSpace(12)
        WordApp.InsertString("联立以上三式，其中 P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        ' Pi in the printed equations is the per-bolt shear Nv.
        WordApp.InsertLineString("=" & Format(Nv, "") & "N" & "     解得：")

        ' b3 is the positive root of 2·b² + 80·b − d² − 40·d = 0, obtained by applying the
        ' quadratic formula to that equation. Example: for d = 200, sqrt(1600 + 80000 + 16000) =
        ' sqrt(97600) ≈ 312.41, so b3 ≈ 136.2 mm.
        b3 = (((1600 + 2 * d ^ 2 + 80 * d) ^ 0.5 - 40) / 2)
        ' With d = 200, b3 ≈ 136.2 and Nv = 10000: R2 = (−63.8×10000)/(200−272.4) ≈ 8810 N. For d
        ' = 0, b3 is 0 and this becomes 0/0, so NaN flows into R1 and the final check.
        R2 = ((b3 - d) * Nv) / (d - 2 * b3)

        ' This matches the second printed equation, R1 − R2 − Pi = 0, with Pi = Nv; in the example
        ' R1 ≈ 18810 N.
        R1 = Nv + R2

        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(R1, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(R2, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(b3, "0.00") & "mm")

        WordApp.SetDefault()

        '5. 计算螺栓孔壁局部受压承载力
        WordApp.WriteSpace(7)
        WordApp.InsertLineString("5、螺栓孔壁局部受压承载力验算：")

        ' 2.598 is 1.5×1.732, printed below as 1.5×β. The bearing area b3·3.14·d1/2 is half the
        ' hole circumference times b3. Example: with a GetFc value of 14.3, b3 = 136.2 and d1 =
        ' 20, N ≈ 2.598×14.3×136.2×31.4 ≈ 158,900 N, which passes against R1 ≈ 18810.
        N = 2.598 * yTable.GetFc(strcf) * b3 * 3.14 * d1 / 2

        WordApp.WriteSpace(12)
        WordApp.InsertString("F")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")

        WordApp.SetDefault()
        WordApp.InsertString("=1.5×β×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("c")
        WordApp.SetDefault()
        WordApp.InsertString("×A")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("in")
        WordApp.SetDefault()
        ' GetFc is called again here for the printed figure, and that value is concatenated
        ' without formatting.
        WordApp.InsertString("=1.5×1.732×" & yTable.GetFc(strcf) & "×" & Format(b3 * 3.14 * d1 / 2, "0.00"))
        WordApp.InsertString("=" & Format(N, "0.00") & "N")

        ' The check passes when N is at least R1, and equality passes. A NaN in N or R1 makes the
        ' comparison false, so the failure text is printed.
        If N >= R1 Then
            WordApp.InsertLineString(">=R1=" & Format(R1, "0.00") & "N" & "      满足要求!")
        Else
            WordApp.InsertLineString("<R1=" & Format(R1, "0.00") & "N" & "      不满足要求!")
        End If
        WordApp.SetDefault()
        ' The document is saved under a fixed name, the same one WritePaMONew uses.
        WordApp.SaveDoc("爬模施工方案")
    End Sub

    ''' <summary>
    ''' Uses the same inputs, calculations and pass/fail checks as WritePaMO. It differs only in the
    ''' document skeleton: the template names come from the fields strFile1, strFile2 and strFile3
    ''' instead of a fixed list. Each method holds its own copy of the formulas and report text, so
    ''' a change to one is not reflected in the other.
    ''' </summary>
    Private Sub WritePaMONew()
        Dim P1, a, h, d1, d, N As Double, ls As Short
        Dim Nv, Nt, Nvb, Ntb, Efficient, R1, R2, b3 As Double

        P1 = Val(getdata(FindValue("爬模作用于悬挂点的荷载", ""))) * 1000
        h = Val(getdata(FindValue("爬模上下两排螺栓的距离", "")))
        a = Val(getdata(FindValue("爬模荷载重心至结构表面距离", "")))

        d1 = Val(getdata(FindValue("爬模螺栓螺纹杆直径", "")))        '螺栓螺纹杆直径2
        d = Val(getdata(FindValue("爬模混凝土结构厚度", "")))        '混凝土厚度3
        ls = Val(getdata(FindValue("爬模每排螺栓数", "")))        '每排螺栓数

        Efficient = GetEfficientD(d1, 0)     '有效面积直径

        WordApp.initDoc("")
        ' strFile1 to strFile3 are not assigned in this method, so their values at call time
        ' decide which templates frame the report.
        WordApp.InsertTemplateFile(strFile1)
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile(strFile2)
        WordApp.SetDefault()
        WordApp.InsertLineString("爬模作用于悬挂点的荷载为" & Format(P1 / 1000, "0.00") & "kN")
        WordApp.InsertLineString("爬模上下两排螺栓的距离为" & Format(h, "0.00") & "m")
        WordApp.InsertLineString("爬模荷载重心至结构表面距离为" & Format(a, "0.00") & "m")
        WordApp.InsertLineString("爬模螺栓螺纹杆直径为" & Format(d1, "0.00") & "mm")
        WordApp.InsertLineString("爬模混凝土结构厚度为" & Format(d, "0.00") & "mm")
        WordApp.InsertLineString("爬模每排螺栓数为" & Format(ls, "0.00") & "个")
        WordApp.SetDefault()

        WordApp.InsertTemplateFile(strFile3)

        WordApp.SetTitle3()
        WordApp.InsertLineString("计算书：")
        WordApp.SetDefault()
        WordApp.InsertLineString("爬模施工计算书：")
        Dim strcf As String = getdata(FindValue("爬模混凝土强度等级", ""))

        WordApp.SetTitle4()
        WordApp.InsertLineString("爬模支架悬挂结构计算")
        '1.计算上下两排螺栓的拉力和剪力PV

        WordApp.SetTitle4()
        WordApp.InsertLineString("1、单个螺栓所受拉力和剪力：")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        ' This uses the same force split as WritePaMO: 20000 N, a = 0.5, ls = 2 and h = 1 give Nt
        ' = 5000 N, and Nv = 10000 N below.
        Nt = P1 * a / (ls * h)
        WordApp.InsertLineString("=P×a/(n×h)=" & P1 & "×" & a & "/(" & ls & "×" & h & ")=" & Format(Nt, "0.00") & "N")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()

        Nv = P1 / ls
        WordApp.InsertLineString("=P/n=" & P1 & "/" & ls & "=" & Format(Nv, "0.00") & "N")

        WordApp.SetDefault()

        '2.计算单个螺栓受拉和受剪承载力设计值
        WordApp.InsertLineString("2、单个螺栓受拉和受剪承载力设计值：")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString("=3.14×d")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("0")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        Ntb = 3.14 * Efficient ^ 2 * 170 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(Efficient ^ 2, "0.00") & "×170/4=" & Format(Ntb, "0.00") & "N")

        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString("=3.14×d")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()

        Nvb = 3.14 * d1 ^ 2 * 130 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(d1 ^ 2, "0.00") & "×130/4=" & Format(Nvb, "0.00") & "N")

        WordApp.SetDefault()

        '3.验算上下两排螺栓同时受拉和受剪是否满足要求
        WordApp.InsertLineString("3、验算同时受拉又受剪是否满足要求：")
        WordApp.InsertString("[(N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()
        WordApp.InsertString("/N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString(")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+")
        WordApp.InsertString("(N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        WordApp.InsertString("/N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        WordApp.InsertString(")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        WordApp.InsertString("=[(" & Format(Nv, "0.00") & "/" & Format(Nvb, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+(" & Format(Nt, "0.00") & "/" & Format(Ntb, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        Dim N1 As Double
        ' The combined ratio is the same as in WritePaMO, with a pass threshold of 1 inclusive; a
        ' NaN fails.
        N1 = ((Nv / Nvb) ^ 2 + (Nt / Ntb) ^ 2) ^ 0.5
        WordApp.InsertString("=" & Format(N1, "0.00"))
        If N1 <= 1 Then
            WordApp.InsertLineString("≤1。　　满足要求。")
        Else
            WordApp.InsertLineString(">1。　　不满足要求。")
        End If
        WordApp.SetDefault()

        '4.计算悬挂螺栓孔混凝土承压力强度
        WordApp.InsertLineString("4、悬挂螺栓孔混凝土承压力强度验算：")
        WordApp.InsertString("螺栓孔壁所承受压力 R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString(",R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("以及孔壁外边沿承压长度b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("应满足下列公式:")
        WordApp.SetDefault()
        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("b-P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        WordApp.InsertString("(b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("+c)=0")
        WordApp.SetDefault()
        WordApp.WriteSpace(10)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("-R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("-P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        WordApp.InsertString("=0")
        WordApp.SetDefault()
        WordApp.WriteSpace(10)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("(b-b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString(")-R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=0")
        WordApp.WriteSpace(12)
        WordApp.InsertString("联立以上三式，其中 P")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(Nv, "") & "N" & "     解得：")

        ' This is the same positive quadratic root; d = 200 gives b3 ≈ 136.2 mm.
        b3 = (((1600 + 2 * d ^ 2 + 80 * d) ^ 0.5 - 40) / 2)
        R2 = ((b3 - d) * Nv) / (d - 2 * b3)

        R1 = Nv + R2

        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(R1, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(R2, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(b3, "0.00") & "mm")

        WordApp.SetDefault()

        '5. 计算螺栓孔壁局部受压承载力
        WordApp.WriteSpace(7)
        WordApp.InsertLineString("5、螺栓孔壁局部受压承载力验算：")

        ' The bearing capacity is 1.5×1.732×fc over an area of b3 times half the hole
        ' circumference, compared against R1 below.
        N = 2.598 * yTable.GetFc(strcf) * b3 * 3.14 * d1 / 2

        WordApp.WriteSpace(12)
        WordApp.InsertString("F")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("i")

        WordApp.SetDefault()
        WordApp.InsertString("=1.5×β×f")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("c")
        WordApp.SetDefault()
        WordApp.InsertString("×A")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("in")
        WordApp.SetDefault()
        WordApp.InsertString("=1.5×1.732×" & yTable.GetFc(strcf) & "×" & Format(b3 * 3.14 * d1 / 2, "0.00"))
        WordApp.InsertString("=" & Format(N, "0.00") & "N")

        If N >= R1 Then
            WordApp.InsertLineString(">=R1=" & Format(R1, "0.00") & "N" & "      满足要求!")
        Else
            WordApp.InsertLineString("<R1=" & Format(R1, "0.00") & "N" & "      不满足要求!")
        End If
        WordApp.SetDefault()
        ' This saves under the same fixed name as WritePaMO.
        WordApp.SaveDoc("爬模施工方案")
    End Sub
    ''' <summary>
    ''' Builds the unloading-platform report with no calculations. It reads the channel-steel types
    ''' and opening orientations of the main and secondary beams as text and writes them into the
    ''' materials paragraph between the section templates. It then adds a detail drawing if one is
    ''' present in the work folder.
    ''' </summary>
    Private Sub WriteXuanTiao()
        Dim UpwardZ As String 'Z槽朝向
        Dim GL1 As String 'G槽钢号1
        Dim UpwardC As String 'C槽朝向
        Dim GL2 As String
        UpwardZ = getdata(FindValue("卸料平台主梁槽钢槽口朝向T", ""))
        GL1 = getdata(FindValue("卸料平台主梁槽钢型号T", ""))
        UpwardC = getdata(FindValue("卸料平台次梁槽钢槽口朝向T", ""))
        GL2 = getdata(FindValue("卸料平台次梁槽钢型号T", ""))
        WordApp.initDoc("")
        WordApp.InsertTemplateFile("101.docx")
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("201悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("301悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("401.docx")
        WordApp.SetDefault()
        ' Each type and orientation are joined with no separator, so an empty lookup leaves only
        ' the label text.
        WordApp.InsertLineString("主梁采用" & GL1 & UpwardZ)
        WordApp.InsertLineString(" 次梁采用" & GL2 & UpwardC)
        WordApp.InsertLineString("其材质应符合JGJ80-01的技术条件；")
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("402悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("501悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("601.docx")
        WordApp.InsertTemplateFile("701.docx")
        WordApp.InsertTemplateFile("801.docx")
        WordApp.InsertTemplateFile("901.docx")

        WordApp.SetTitle3()
        WordApp.InsertLineString("施工详图：")

        ' Dir returns an empty string when no file matches, so the drawing is inserted only if
        ' XieLiao1.WMF exists in the work folder. Otherwise the heading is followed directly by
        ' the save.
        If Dir(getWorkPath() & "\XieLiao1.WMF") <> "" Then
            WordApp.InsertBmpFile(getWorkPath() & "\XieLiao1.WMF", 0, 0, True, True)
        End If

        WordApp.SetDefault()
        ' This saves under a fixed name, so each run targets the same document name.
        WordApp.SaveDoc("悬挑式卸料平台方案")
    End Sub
End Class
