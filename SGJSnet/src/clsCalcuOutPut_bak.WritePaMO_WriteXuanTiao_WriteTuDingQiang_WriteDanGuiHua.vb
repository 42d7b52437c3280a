' Produces Word construction-plan documents for climbing formwork, a cantilevered unloading
' platform, a soil-nailed wall and a diaphragm wall through the shared WordApp object. Each writer
' starts a new document with initDoc and inserts the "101.doc" cover. It then calls WriteProInfo
' and inserts the numbered section templates from 102 to 901 in a fixed order, with its own
' parameter text after the 401 template, and finishes by saving under a fixed name. Parameters
' come from FindValue/getdata lookups keyed by Chinese labels. The climbing-formwork writer also
' carries out and prints a bolt and bolt-hole check, and GetPicture maps two indices to a bitmap
' path.
Partial Public Class clsCalcuOutPut_bak

    ''' <summary>
    ''' Reads the climbing-formwork inputs, writes them into the document, then prints a five-step
    ''' check: bolt tension and shear, bolt capacities, a combined interaction ratio, the hole-wall
    ''' reactions, and local bearing of the concrete against the largest reaction.
    ''' </summary>
    Private Sub WritePaMO()
        Dim v_dblX As Double, v_dblX0 As Double, v_dblX1 As Double
        Dim v_dblV0 As Double, v_dblV1 As Double, v_dblV As Double, v_dblN As Double
        Dim v_dblL As Double
        Dim strFcu As String
        Dim PM_P As Double, PM_a As Double, PM_L As Double, PM_LL As Double, PM_dd As Double
        Dim PM_N As Short
        ' The load is entered in kN and converted to N here; the printed parameter line divides it
        ' back by 1000. Val gives 0 for text that does not start with a number, so a missing entry
        ' becomes 0 instead of raising an error.
        PM_P = Val(getdata(FindValue("爬模作用于悬挂点的荷载", ""))) * 1000
        PM_LL = Val(getdata(FindValue("爬模上下两排螺栓的距离", "")))
        PM_a = Val(getdata(FindValue("爬模荷载重心至结构表面距离", "")))
        PM_dd = Val(getdata(FindValue("爬模螺栓螺纹杆直径", "")))
        PM_L = Val(getdata(FindValue("爬模混凝土结构厚度", "")))
        ' The count is stored as a Short. Because VB's / is floating-point division, a zero count
        ' or a zero row spacing yields Infinity or NaN in the later ratios rather than an
        ' exception, and those values are printed as results.
        PM_N = Val(getdata(FindValue("爬模每排螺栓数", "")))
        Dim PM_d As Double
        Dim subv As Double
        subv = 0
        ' PM_d, the diameter returned by GetEfficientD for the nominal diameter, is used only in
        ' the tensile capacity; the shear capacity and the hole bearing area use the nominal
        ' PM_dd.
        PM_d = GetEfficientD(PM_dd, subv)
        ' The call order builds the document top to bottom, so moving a template insert or a
        ' parameter line changes where its text appears in the saved file.
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102爬模.doc")
            .InsertTemplateFile("201爬模.doc")
            .InsertTemplateFile("301爬模.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString("爬模作用于悬挂点的荷载为" & Format(PM_P / 1000, "0.00") & "kN")
            .InsertLineString("爬模上下两排螺栓的距离为" & Format(PM_LL, "0.00") & "m")
            .InsertLineString("爬模荷载重心至结构表面距离为" & Format(PM_a, "0.00") & "m")
            .InsertLineString("爬模螺栓螺纹杆直径为" & Format(PM_dd, "0.00") & "mm")
            .InsertLineString("爬模混凝土结构厚度为" & Format(PM_L, "0.00") & "mm")
            .InsertLineString("爬模每排螺栓数为" & Format(PM_N, "0.00") & "个")
            .SetDefault()
            .InsertTemplateFile("402爬模.doc")
            .InsertTemplateFile("501爬模.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("计算书：")
            .SetDefault()
            .InsertLineString("爬模施工计算书：")
            ' The strength grade is kept as text and turned into a value by GetFc only in step 5.
            strFcu = getdata(FindValue("爬模混凝土强度等级", ""))
            .SetTitle4()
            .InsertLineString("爬模支架悬挂结构计算")
            .SetTitle4()
            .InsertLineString("1、单个螺栓所受拉力和剪力：")
            ' Each symbol is built from pieces: the base letter, then the suffix after
            ' SetDownNoteFont or SetUpNoteFont, then SetDefault before plain text resumes.
            ' Dropping a SetDefault would leave the following characters in the note font.
            .InsertString("N")
            .SetDownNoteFont() ''t
            .InsertString("t")
            .SetDefault()
            'N = P*a / (n * h)
            v_dblV0 = PM_P * PM_a / (PM_N * PM_LL)
            ' The tension per bolt just computed is P·a/(n·h), in N. For example, P = 20 kN (20000
            ' N), a = 0.5, n = 2 and h = 1 give 20000×0.5/(2×1) = 5000 N. P and h are concatenated
            ' unformatted, so they print with full precision.
            .InsertLineString("=P×a/(n×h)=" & PM_P & "×" & PM_a & "/(" & CInt(PM_N) & "×" & PM_LL & ")=" & Format(v_dblV0, "0.00") & "N")
            .InsertString("N")
            .SetDownNoteFont() ''v
            .InsertString("v")
            .SetDefault()
            ' Shear per bolt is the load shared equally by the n bolts; with the same inputs,
            ' 20000/2 = 10000 N.
            v_dblV1 = PM_P / (PM_N)
            .InsertLineString("=P/n=" & PM_P & "/" & CInt(PM_N) & "=" & Format(v_dblV1, "0.00") & "N")
            .SetDefault()
            .InsertLineString("2、单个螺栓受拉和受剪承载力设计值：")
            .InsertString("N")
            .SetDownNoteFont() ''tb
            .InsertString("t")
            .SetUpNoteFont()
            .InsertString("b")
            .SetDefault()
            ' The printed symbols describe the tensile capacity that follows, and 170 is the value
            ' written in place of the strength symbol in both the text and the arithmetic.
            .InsertString("=3.14×d")
            .SetDownNoteFont() ''0
            .InsertString("0")
            .SetUpNoteFont() ''2
            .InsertString("2")
            .SetDefault()      ''f
            .InsertString("×f")
            .SetDownNoteFont() ''tb
            .InsertString("t")
            .SetUpNoteFont()
            .InsertString("b")
            .SetDefault()
            ' The tensile capacity is 3.14·d²·170/4 in N with d from GetEfficientD; for d = 20 mm
            ' this is 3.14×400×170/4 = 53380 N.
            v_dblV = 3.14 * PM_d ^ 2 * 170 / 4
            .InsertLineString("/4=3.14×" & Format(PM_d ^ 2, "0.00") & "×170/4=" & Format(v_dblV, "0.00") & "N")
            .InsertString("N")
            .SetDownNoteFont() ''vb
            .InsertString("v")
            .SetUpNoteFont()
            .InsertString("b")
            .SetDefault()
            .InsertString("=3.14×d")
            .SetUpNoteFont() ''2
            .InsertString("2")
            .SetDefault()      ''f
            .InsertString("×f")
            .SetDownNoteFont() ''v
            .InsertString("v")
            .SetUpNoteFont()   ''b
            .InsertString("b")
            .SetDefault()
            ' The shear capacity uses the nominal diameter and 130: 3.14×400×130/4 = 40820 N for
            ' 20 mm. v_dblN is reused in step 5, so after that point it no longer holds this
            ' value.
            v_dblN = 3.14 * PM_dd ^ 2 * 130 / 4
            .InsertLineString("/4=3.14×" & Format(PM_dd ^ 2, "0.00") & "×130/4=" & Format(v_dblN, "0.00") & "N")
            .SetDefault()
            .InsertLineString("3、验算同时受拉又受剪是否满足要求：")
            ' Writes the symbolic form of the interaction check, square root of (Nv/Nvb)² +
            ' (Nt/Ntb)², before the numeric substitution.
            .InsertString("[(N")
            .SetDownNoteFont()
            .InsertString("v")
            .SetDefault()
            .InsertString("/N")
            .SetDownNoteFont()
            .InsertString("v")
            .SetUpNoteFont()
            .InsertString("b")
            .SetDefault()
            .InsertString(")")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("+")
            .InsertString("(N")
            .SetDownNoteFont()
            .InsertString("t")
            .SetDefault()
            .InsertString("/N")
            .SetDownNoteFont()
            .InsertString("t")  ''t
            .SetUpNoteFont()
            .InsertString("b")
            .SetDefault()
            .InsertString(")")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("]")
            .SetUpNoteFont()
            .InsertString("0.5")
            .SetDefault()
            .InsertString("=[(" & Format(v_dblV1, "0.00") & "/" & Format(v_dblN, "0.00") & ")")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("+(" & Format(v_dblV0, "0.00") & "/" & Format(v_dblV, "0.00") & ")")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("]")
            .SetUpNoteFont()
            .InsertString("0.5")
            .SetDefault()
            ' With the example numbers, (10000/40820)² + (5000/53380)² ≈ 0.0600 + 0.0088 = 0.0688,
            ' whose square root is about 0.26.
            v_dblL = ((v_dblV1 / v_dblN) ^ 2 + (v_dblV0 / v_dblV) ^ 2) ^ 0.5
            .InsertString("=" & Format(v_dblL, "0.00"))
            ' A ratio of exactly 1 still counts as satisfied.
            If v_dblL <= 1 Then

                .InsertLineString("≤1。　　满足要求。")
            Else

                .InsertLineString(">1。　　不满足要求。")
            End If
            .SetDefault()
            .InsertLineString("4、悬挂螺栓孔混凝土承压力强度验算：")
            ' The three equilibrium equations printed next are display only; the code uses the
            ' closed-form values computed after them.
            .InsertString("螺栓孔壁所承受压力 R")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString(",R")
            .SetDownNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("以及孔壁外边沿承压长度b")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertLineString("应满足下列公式:")
            .SetDefault()
            .WriteSpace(20)
            .InsertString("R")
            .SetDownNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("b-P")
            .SetDownNoteFont()
            .InsertString("i")
            .SetDefault()
            .InsertString("(b")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("+c)=0")
            .SetDefault()
            .WriteSpace(10)
            .InsertString("R")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("-R")
            .SetDownNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("-P")
            .SetDownNoteFont()
            .InsertString("i")
            .SetDefault()
            .InsertString("=0")
            .SetDefault()
            .WriteSpace(10)
            .InsertString("R")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("(b-b")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString(")-R")
            .SetDownNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("b")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertLineString("=0")
            .WriteSpace(12)
            .InsertString("联立以上三式，其中 P")
            .SetDownNoteFont()
            .InsertString("i")
            .SetDefault()
            ' Pi is the per-bolt shear v_dblV1 from step 1.
            .InsertLineString("=" & Format(v_dblV1, "") & "N     解得：")
            ' b1 depends only on the wall thickness L. For L = 200 mm, sqrt(1600 + 80000 + 16000)
            ' = sqrt(97600) ≈ 312.41, so b1 = (312.41 − 40)/2 ≈ 136.20 mm.
            v_dblX1 = ((1600 + 2 * PM_L ^ 2 + 80 * PM_L) ^ 0.5 - 40) / 2
            ' R2 = (b1 − L)·Pi/(L − 2·b1). For L = 200 and Pi = 10000, this is
            ' (−63.80×10000)/(−72.41) ≈ 8811 N. The denominator is zero only when L = 0, which
            ' gives 0/0 = NaN.
            v_dblX0 = ((v_dblX1 - PM_L) * v_dblV1) / (PM_L - 2 * v_dblX1)
            ' R1 is Pi plus R2, so in the example 10000 + 8811 = 18811 N, and this larger reaction
            ' is the one checked in step 5.
            v_dblX = v_dblV1 + v_dblX0
            .WriteSpace(20)
            .InsertString("R")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertString("=" & Format(v_dblX, "0.00") & "N")
            .WriteSpace(12)
            .InsertString("R")
            .SetDownNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertString("=" & Format(v_dblX0, ("0.00")) & "N")
            .WriteSpace(12)
            .InsertString("b")
            .SetDownNoteFont()
            .InsertString("1")
            .SetDefault()
            .InsertLineString("=" & Format(v_dblX1, "0.00") & "mm")
            .SetDefault()
            .WriteSpace(7)
            .InsertLineString("5、螺栓孔壁局部受压承载力验算：")
            ' The capacity is 2.598·fc·b1·3.14·d/2, where 2.598 equals the 1.5×1.732 shown in the
            ' printed formula and b1·3.14·d/2 is the bearing area. With b1 = 136.2 and d = 20 the
            ' area is about 4277 mm², so the capacity is about 11111·fc.
            v_dblN = 2.598 * GetFc(strFcu) * v_dblX1 * 3.14 * PM_dd / 2
            .WriteSpace(12)
            .InsertString("F")
            .SetDownNoteFont()
            .InsertString("i")
            .SetDefault()
            .InsertString("=1.5×β×f")
            .SetDownNoteFont()
            .InsertString("c")
            .SetDefault()
            .InsertString("×A")
            .SetDownNoteFont()
            .InsertString("in")
            .SetDefault()
            ' GetFc is called again here, so the printed fc and the one used in the arithmetic
            ' both come from the same grade text.
            .InsertString("=1.5×1.732×" & GetFc(strFcu) & "×" & Format(v_dblX1 * 3.14 * PM_dd / 2, "0.00"))
            .InsertString("=" & Format(v_dblN, "0.00") & "N")
            ' The comparison is against R1 (v_dblX), and equality passes.
            If v_dblN >= v_dblX Then
                .InsertLineString(">=R1=" & Format(v_dblX, "0.00") & "N      满足要求!")
            Else
                .InsertLineString("<R1=" & Format(v_dblX, "0.00") & "N      不满足要求!")
            End If
            .SetDefault()
            ' Every run saves under the same fixed name.
            .SaveDoc("爬模施工方案")
        End With
    End Sub

    ''' <summary>
    ''' Writes the cantilevered unloading platform plan; unlike the formwork writer, it only inserts
    ''' text and optionally a drawing, with no calculation.
    ''' </summary>
    Private Sub WriteXuanTiao()
        Dim strZK As String, strLC As String, strS1 As String, strL1 As String
        ' The four values are inserted as raw text, so whatever is stored under each key,
        ' including an empty lookup result, appears unchanged in the beam lines.
        strZK = getdata(FindValue("卸料平台主梁槽钢槽口朝向T", ""))
        strLC = getdata(FindValue("卸料平台主梁槽钢型号T", ""))
        strS1 = getdata(FindValue("卸料平台次梁槽钢槽口朝向T", ""))
        strL1 = getdata(FindValue("卸料平台次梁槽钢型号T", ""))
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102悬挑卸料平台.doc")
            .InsertTemplateFile("201悬挑卸料平台.doc")
            .InsertTemplateFile("301悬挑卸料平台.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            ' Section type and opening direction are concatenated without a separator, in that
            ' order.
            .InsertLineString("主梁采用" & strLC & strZK)
            .InsertLineString(" 次梁采用" & strL1 & strS1)
            .InsertLineString("其材质应符合JGJ80-01的技术条件；")
            .SetDefault()
            .InsertTemplateFile("402悬挑卸料平台.doc")
            .InsertTemplateFile("501悬挑卸料平台.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            ' Dir returns an empty string when the file does not exist, so the drawing is inserted
            ' only if it has already been produced in the work folder. It is left in place after
            ' use.
            If Dir(getWorkPath() + "\XieLiao1.WMF") <> "" Then
                .InsertBmpFile(getWorkPath() + "\XieLiao1.WMF", 0, 0, True, True)
            End If
            .SetDefault()
            .SaveDoc("悬挑式卸料平台方案")
        End With
    End Sub

    ''' <summary>
    ''' Writes the soil-nailed wall plan: elevations, then a soil-layer table built from
    ''' comma-separated lists, then an optional section drawing.
    ''' </summary>
    Private Sub WriteTuDingQiang()
        Dim strID As String
        Dim intI As Integer
        Dim strText As String
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑TDQ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString("本工程采用土钉墙作为深基坑支护的挡土结构。")
            .InsertLineString("地面标高" & getdata(FindValue("土钉墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("土钉墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("土钉墙方案地下水标高", "")) & "m.")
            .InsertLineString("地质勘探数据表：")
            strID = getdata(FindValue("土钉墙方案土名称", ""))
            ' The list of soil names sets the table size: one header row plus one row per item
            ' counted by getNumStr. The loop below uses the same expression, so every table row is
            ' filled.
            .InsertTable(CShort(getNumStr(strID, ",") + 1), 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")
            ' Row intI holds item intI − 1 of every list. The thickness, unit-weight, cohesion and
            ' friction-angle lists must therefore match the names list in order and length, or
            ' values land in the wrong rows.
            For intI = 2 To getNumStr(strID, ",") + 1
                .WritCellText(1, intI, 1, CStr(intI - 1))
                .WritCellText(1, intI, 2, GetSubStr(strID, intI - 1, ","))
                ' Each list is looked up again on every pass; the value does not change within the
                ' loop, so the lookups could move above it without changing output.
                strText = getdata(FindValue("土钉墙方案土层厚度", ""))
                .WritCellText(1, intI, 3, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("土钉墙方案重度", ""))
                .WritCellText(1, intI, 4, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("土钉墙方案内聚力", ""))
                .WritCellText(1, intI, 5, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("土钉墙方案内摩擦角", ""))
                .WritCellText(1, intI, 6, GetSubStr(strText, intI - 1, ","))
            Next
            ' An empty line after the table keeps the next template from running into it.
            .InsertLineString("")
            .SetDefault()
            .InsertTemplateFile("402基坑TDQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            ' The config path and the file name are joined with no separator, unlike the work-path
            ' check in WriteXuanTiao.
            If Dir(getCFGPath() + "TUDING.WMF") <> "" Then
                .SetTitle4()
                .InsertLineString("土钉墙剖面图")
                .InsertBmpFile(getCFGPath() + "TUDING.WMF", 0, 0, True, True)
                ' The drawing is deleted after insertion, so a second call without regenerating it
                ' skips the caption and picture.
                Kill(getCFGPath() + "TUDING.WMF")
            End If
            .SetDefault()
            .SaveDoc("土钉墙施工方案")
        End With
    End Sub
    ''' <summary>
    ''' Writes the diaphragm wall plan with the same layout as WriteTuDingQiang but reads its own
    ''' keys and adds wall dimensions; the soil table is built the same way.
    ''' </summary>
    Private Sub WriteDanGuiHua()
        Dim strID As String
        Dim intI
        Dim strText As String
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑DLQ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString("本工程采用地下连续墙作为深基坑支护的挡土结构,又作为永久性的地下室承重外墙。")
            .InsertLineString("连续墙总长度:" & getdata(FindValue("地连墙方案连续墙总长度", "")) & "m;")
            .InsertLineString("墙厚度:" & getdata(FindValue("地连墙方案连续墙厚度", "")) & "m;")
            .InsertLineString("墙深度:" & getdata(FindValue("地连墙方案连续墙深度", "")) & "m;")
            .InsertLineString("混凝土强度等级:" & getdata(FindValue("地连墙方案连续墙混凝土强度等级", "")) & "。")
            .InsertLineString("地面标高" & getdata(FindValue("地连墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("地连墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下连续墙顶标高" & getdata(FindValue("地连墙方案地下连续墙顶标高", "")) & "m;")
            .InsertLineString("嵌入深度" & getdata(FindValue("地连墙方案嵌入深度", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("地连墙方案地下水标高", "")) & "m.")
            .InsertLineString("")
            .InsertLineString("地质勘探数据表：")
            strID = getdata(FindValue("地连墙方案土名称", ""))
            ' As in the soil-nailed wall writer, the name list's count plus one header row sizes
            ' the table, and the other lists are indexed by the same position.
            .InsertTable(CShort(getNumStr(strID, ",") + 1), 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")
            ' intI is declared with no type, so it is an Object holding the loop counter.
            For intI = 2 To getNumStr(strID, ",") + 1
                .WritCellText(1, intI, 1, CStr(intI - 1))
                .WritCellText(1, intI, 2, GetSubStr(strID, intI - 1, ","))
                strText = getdata(FindValue("地连墙方案土层厚度", ""))
                .WritCellText(1, intI, 3, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("地连墙方案重度", ""))
                .WritCellText(1, intI, 4, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("地连墙方案内聚力", ""))
                .WritCellText(1, intI, 5, GetSubStr(strText, intI - 1, ","))
                strText = getdata(FindValue("地连墙方案内摩擦角", ""))
                .WritCellText(1, intI, 6, GetSubStr(strText, intI - 1, ","))
            Next
            .SetDefault()
            .InsertTemplateFile("402基坑DLQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("地下连续墙施工方案")
        End With
    End Sub

    ''' <summary>
    ''' Returns a path under the application's "bmp" folder. m selects a group and p selects the
    ''' figure within groups 0 to 2, while groups 3 and 4 ignore p.
    ''' </summary>
    Private Function GetPicture(m As Integer, p As Integer, Optional ByRef lngT As Long = 0) As String
        Dim strFname As Object = ""
        Dim strFname2 As String = ""
        Select Case m
            Case 0
                Select Case p
                    Case 0
                        strFname = "a9.0.1.bmp"
                        strFname2 = "9.0.1.bmp"
                    Case 1
                        strFname = "a9.0.2.bmp"
                        strFname2 = "9.0.2.bmp"
                    Case 2
                        strFname = "a9.0.3.bmp"
                        strFname2 = "9.0.3.bmp"
                    Case 3
                        strFname = "a9.0.4.bmp"
                        strFname2 = "9.0.4.bmp"
                End Select
            Case 1
                Select Case p
                    Case 0
                        strFname = "a9.1.1.bmp"
                        strFname2 = "9.1.1.bmp"
                    Case 1
                        strFname = "a9.1.2.bmp"
                        strFname2 = "9.1.2.bmp"
                    Case 2
                        strFname = "a9.1.3.bmp"
                        strFname2 = "9.1.3.bmp"
                    Case 3
                        strFname = "a9.1.3.bmp"
                        strFname2 = "9.1.4.bmp"
                End Select
            Case 2
                Select Case p
                    Case 0
                        strFname = "a9.2.1.bmp"
                        strFname2 = "9.2.1.bmp"
                    Case 1
                        strFname = "a9.2.2.bmp"
                        strFname2 = "9.2.2.bmp"
                    Case 2
                        strFname = "a9.2.3.bmp"
                        strFname2 = "9.2.3.bmp"
                End Select
            Case 3
                strFname = "a9.3.1.bmp"
                strFname2 = "9.3.1.bmp"
            Case 4
                strFname = "a9.4.1.bmp"
                strFname2 = "9.4.1.bmp"
        End Select
        ' A zero lngT (the default) selects the "a"-prefixed file of the pair; any other value
        ' selects the plain-named file.
        If lngT = 0 Then
            GetPicture = My.Application.Info.DirectoryPath & "\bmp\" & strFname
        Else
            GetPicture = My.Application.Info.DirectoryPath & "\bmp\" & strFname2
        End If
    End Function

    ''' <summary>
    ''' Releases the class's reference to the shared WordApp object.
    ''' </summary>
    Private Sub Class_Terminate_Renamed()
        WordApp = Nothing


    End Sub

End Class
