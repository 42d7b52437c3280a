' Builds Word construction-plan documents: a climbing-formwork (爬模) hanging-structure plan with a
' bolt and concrete-bearing calculation sheet, and a cantilevered unloading-platform (悬挑卸料平台) plan
' without calculations. Each routine reads its inputs by label through Data.FindValue and
' Data.getdata, starts a document with WordApp.initDoc, and splices template .docx files in a
' fixed order, with WriteProInfo called right after the first template. It then writes parameter
' lines and result lines, and ends with SaveDoc. The formatting state lives in WordApp: every
' SetDownNoteFont or SetUpNoteFont run is closed with SetDefault so that the text after it returns
' to normal. WritePaMO and WritePaMONew run the same calculation and differ only in which
' templates they insert.
Imports SGJSnet.FormData
Imports PKPMMCODE
Imports TYCOMMON.TYFunc

Partial Public Class clsCalcuOutPut

    '定义一个word对象


    Private Sub WritePaMO()
        ' Writes the climbing-form plan from the fixed template names. Inputs are converted with
        ' Val, so a blank or non-numeric entry becomes 0. The load O is kept in N throughout,
        ' while the two lengths a and c only need to share a unit because they appear as a ratio.
        Dim O As Double
        Dim Fd As Double
        Dim Fc As String
        Dim FF As Double
        Dim FInCut As Double
        Dim FV As Double

        Dim b As Double
        Dim k As Double
        Dim a As Double
        Dim c As Double
        Dim FC1 As Double
        Dim D1 As Double
        Dim FBearing As Double
        Dim FT As Double, FRLB As Double
        Dim R As Short, FD_Bolt As Double
        ' The entered load is multiplied by 1000, so every force below is in N; for example, 20 kN
        ' becomes O = 20000.
        O = Val(Data.getdata(Data.FindValue("爬模作用于悬挂点的荷载", ""))) * 1000
        c = Val(Data.getdata(Data.FindValue("爬模上下两排螺栓的距离", "")))
        a = Val(Data.getdata(Data.FindValue("爬模荷载重心至结构表面距离", "")))
        k = Val(Data.getdata(Data.FindValue("爬模螺栓螺纹杆直径", "")))
        b = Val(Data.getdata(Data.FindValue("爬模混凝土结构厚度", "")))
        ' R is a Short, so the Double from Val is rounded when assigned and raises an overflow
        ' error above 32767. An R of 0 does not throw in the Double divisions below; FT and FV
        ' become infinite or NaN instead.
        R = Val(Data.getdata(Data.FindValue("爬模每排螺栓数", "")))
        ' FD_Bolt is the value mdlPublic.GetEfficientD returns for diameter k. Only the tension
        ' capacity in step 2 uses it; the shear capacity uses the nominal k.
        FD_Bolt = mdlPublic.GetEfficientD(k, 0)
        ' The order of the inserts is the order of sections in the output. SetDefault after
        ' WriteProInfo resets the formatting before the next templates are appended.
        WordApp.initDoc("未命名专项方案")
        WordApp.InsertTemplateFile("101.docx")
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102爬模.docx")
        WordApp.InsertTemplateFile("201爬模.docx")
        WordApp.InsertTemplateFile("301爬模.docx")
        WordApp.InsertTemplateFile("401.docx")
        WordApp.SetDefault()
        ' The load is divided back by 1000 so the report shows kN, even though the calculation
        ' works in N.
        WordApp.InsertLineString("爬模作用于悬挂点的荷载为" & Format(O / 1000, "0.00") & "kN")
        WordApp.InsertLineString("爬模上下两排螺栓的距离为" & Format(c, "0.00") & "m")
        WordApp.InsertLineString("爬模荷载重心至结构表面距离为" & Format(a, "0.00") & "m")
        WordApp.InsertLineString("爬模螺栓螺纹杆直径为" & Format(k, "0.00") & "mm")
        WordApp.InsertLineString("爬模混凝土结构厚度为" & Format(b, "0.00") & "mm")
        ' R is printed with the "0.00" pattern, so 4 bolts appear as "4.00个".
        WordApp.InsertLineString("爬模每排螺栓数为" & Format(R, "0.00") & "个")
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
        ' The concrete grade stays a string because yTable.GetFc takes the grade text in step 5.
        Fc = Data.getdata(Data.FindValue("爬模混凝土强度等级", ""))
        WordApp.SetTitle4()
        WordApp.InsertLineString("爬模支架悬挂结构计算")
        WordApp.SetTitle4()
        WordApp.InsertLineString("1、单个螺栓所受拉力和剪力：")
        ' The subscript pattern is the base letter, then SetDownNoteFont, then the subscript
        ' character, then SetDefault. Dropping the SetDefault leaves the rest of the line in
        ' subscript.
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        ' Tension per bolt is P·a/(n·h). With O = 20000 N, a = 0.5, R = 2 and c = 1, FT =
        ' 20000·0.5/(2·1) = 5000 N.
        FT = O * a / (R * c)
        ' O, a, R and c are concatenated without a format pattern, so they appear in default
        ' number formatting, with O in N.
        WordApp.InsertLineString("=P×a/(n×h)=" & O & "×" & a & "/(" & R & "×" & c & ")=" & Format(FT, "0.00") & "N")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()
        ' Shear per bolt is the load shared equally by R bolts: 20000/2 = 10000 N in the example.
        FV = O / R
        WordApp.InsertLineString("=P/n=" & O & "/" & R & "=" & Format(FV, "0.00") & "N")
        WordApp.SetDefault()

        WordApp.InsertLineString("2、单个螺栓受拉和受剪承载力设计值：")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("b")
        WordApp.SetDefault()
        ' The printed formula uses d with subscript 0, squared, to match the effective diameter
        ' used in the FInCut line below.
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

        ' FInCut is the tension capacity labelled N_t^b: 3.14·d²·170/4 using FD_Bolt. For FD_Bolt
        ' = 20, this gives 3.14·400·170/4 = 53380 N.
        FInCut = 3.14 * (FD_Bolt ^ 2) * 170 / 4

        ' The displayed d² is FD_Bolt squared, so the printed arithmetic reproduces FInCut.
        WordApp.InsertLineString("/4=3.14×" & Format(FD_Bolt ^ 2, "0.00") & "×170/4=" & Format(FInCut, "0.00") & "N")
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

        ' FF is the shear capacity labelled N_v^b, computed from the nominal diameter k with 130.
        ' For k = 24, this gives 3.14·576·130/4 = 58780.8 N.
        FF = 3.14 * (k ^ 2) * 130 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(k ^ 2, "0.00") & "×130/4=" & Format(FF, "0.00") & "N")
        WordApp.SetDefault()


        WordApp.InsertLineString("3、验算同时受拉又受剪是否满足要求：")
        ' Builds the display form of the interaction formula [(Nv/Nv^b)² + (Nt/Nt^b)²]^0.5 run by
        ' run, with the exponents as superscripts.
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

        ' Repeats the formula with numbers substituted: shear is paired with FF and tension with
        ' FInCut, in the same order as in FRLB.
        WordApp.InsertString("=[(" & Format(FV, "0.00") & "/" & Format(FF, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+(" & Format(FT, "0.00") & "/" & Format(FInCut, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        ' With the example values, (10000/58780.8)² + (5000/53380)² is about 0.0289 + 0.0088 =
        ' 0.0377. Its square root, about 0.19, is printed as "0.19".
        FRLB = (((FV / FF) ^ 2 + (FT / FInCut) ^ 2) ^ 0.5)
        WordApp.InsertString("=" & Format(FRLB, "0.00"))
        ' A ratio of exactly 1 passes. A NaN ratio, which comes from 0/0 when an input is 0, fails
        ' the <= test and lands in the failure branch.
        If FRLB <= 1 Then
            WordApp.InsertLineString("≤1。　　满足要求。")
        Else
            WordApp.InsertLineString(">1。　　不满足要求。")
        End If
        WordApp.SetDefault()

        WordApp.InsertLineString("4、悬挂螺栓孔混凝土承压力强度验算：")
        ' Step 4 prints the three equilibrium equations that relate the hole-wall reactions R1 and
        ' R2 to the bearing length b1. WriteSpace supplies the indentation between them.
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
        ' First printed equation: R2·b − Pi·(b1 + c) = 0.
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
        ' Second printed equation: R1 − R2 − Pi = 0. This is the relation Fd = FV + FC1 uses
        ' below.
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
        ' Third printed equation: R1·(b − b1) − R2·b1 = 0.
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
        WordApp.InsertLineString("=" & Format(FV, "") & "N     解得：")
        ' D1, printed as b1, comes from a closed form in b alone: (√(1600 + 2b² + 80b) − 40)/2.
        ' For b = 200, √97600 ≈ 312.41, so D1 ≈ 136.20 mm. For any b > 0, D1 lies strictly between
        ' b/2 and b.
        D1 = (((1600 + 2 * (b ^ 2) + 80 * b) ^ 0.5) - 40) / 2
        ' Because b/2 < D1 < b, both the numerator and the denominator are negative for any b > 0,
        ' so FC1 (R2) is positive. For b = 200 and FV = 10000, FC1 = (−63.8·10000)/(−72.41) ≈ 8810
        ' N. With b = 0, D1 is 0 and FC1 is 0/0, which gives NaN.
        FC1 = (D1 - b) * FV / (b - 2 * D1)
        ' R1 follows the second equation, R1 = Pi + R2; in the example this is about 18810 N.
        Fd = FV + FC1
        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        ' R1, R2 and b1 go on one line, separated by WriteSpace gaps, each with its own subscript
        ' run.
        WordApp.InsertString("=" & Format(Fd, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(FC1, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(D1, "0.00") & "mm")
        WordApp.SetDefault()
        WordApp.WriteSpace(7)

        WordApp.InsertLineString("5、螺栓孔壁局部受压承载力验算：")
        ' The local bearing capacity is 1.5·1.732·fc·A, where 2.598 is the product 1.5·1.732 shown
        ' in the printed formula. A = D1·3.14·k/2; for D1 = 136.2 and k = 24, A ≈ 5132, so
        ' FBearing ≈ 13333·fc.
        FBearing = 2.598 * yTable.GetFc(Fc) * D1 * 3.14 * k / 2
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
        ' GetFc is called again for display. The printed fc is the same lookup as the one in
        ' FBearing, but it appears unformatted.
        WordApp.InsertString("=1.5×1.732×" & yTable.GetFc(Fc) & "×" & Format(D1 * 3.14 * k / 2, "0.00"))
        WordApp.InsertString("=" & Format(FBearing, "0.00") & "N")
        ' Equal capacity and demand count as satisfying the check. R1 is printed with the verdict
        ' so the comparison can be read on one line.
        If FBearing >= Fd Then
            WordApp.InsertLineString(">=R1=" & Format(Fd, "0.00") & "N      满足要求!")
        Else
            WordApp.InsertLineString("<R1=" & Format(Fd, "0.00") & "N      不满足要求!")
        End If
        WordApp.SetDefault()

        ' The document is saved under a fixed name, the same name WritePaMONew uses.
        WordApp.SaveDoc("爬模施工方案")
    End Sub

    ''' <summary>
    ''' Same inputs, formulas and result lines as WritePaMO. Only the template inserts differ: the
    ''' file names come from strFile1, strFile2 and strFile3 instead of literals. A change to the
    ''' calculation has to be made in both routines, or the two reports will disagree.
    ''' </summary>
    Private Sub WritePaMONew()
        Dim O As Double
        Dim Fd As Double
        Dim Fc As String
        Dim FF As Double
        Dim FInCut As Double
        Dim FV As Double

        Dim b As Double
        Dim k As Double
        Dim a As Double
        Dim c As Double
        Dim FC1 As Double
        Dim D1 As Double
        Dim FBearing As Double
        Dim FT As Double, FRLB As Double
        Dim R As Short, FD_Bolt As Double
        O = Val(Data.getdata(Data.FindValue("爬模作用于悬挂点的荷载", ""))) * 1000
        c = Val(Data.getdata(Data.FindValue("爬模上下两排螺栓的距离", "")))
        a = Val(Data.getdata(Data.FindValue("爬模荷载重心至结构表面距离", "")))
        k = Val(Data.getdata(Data.FindValue("爬模螺栓螺纹杆直径", "")))
        b = Val(Data.getdata(Data.FindValue("爬模混凝土结构厚度", "")))
        R = Val(Data.getdata(Data.FindValue("爬模每排螺栓数", "")))
        ' As in WritePaMO, the effective diameter feeds only the tension capacity.
        FD_Bolt = mdlPublic.GetEfficientD(k, 0)
        WordApp.initDoc("未命名专项方案")
        ' strFile1 takes the place of 101.docx, ahead of WriteProInfo.
        WordApp.InsertTemplateFile(strFile1)
        WriteProInfo()
        WordApp.SetDefault()
        ' One strFile2 insert covers what WritePaMO builds from the 102, 201, 301 and 401
        ' templates before the parameter list.
        WordApp.InsertTemplateFile(strFile2)
        WordApp.SetDefault()
        WordApp.InsertLineString("爬模作用于悬挂点的荷载为" & Format(O / 1000, "0.00") & "kN")
        WordApp.InsertLineString("爬模上下两排螺栓的距离为" & Format(c, "0.00") & "m")
        WordApp.InsertLineString("爬模荷载重心至结构表面距离为" & Format(a, "0.00") & "m")
        WordApp.InsertLineString("爬模螺栓螺纹杆直径为" & Format(k, "0.00") & "mm")
        WordApp.InsertLineString("爬模混凝土结构厚度为" & Format(b, "0.00") & "mm")
        WordApp.InsertLineString("爬模每排螺栓数为" & Format(R, "0.00") & "个")
        WordApp.SetDefault()
        ' One strFile3 insert takes the place of the 402 to 901 template sequence, between the
        ' parameter list and the calculation sheet.
        WordApp.InsertTemplateFile(strFile3)

        WordApp.SetTitle3()
        WordApp.InsertLineString("计算书：")
        WordApp.SetDefault()
        WordApp.InsertLineString("爬模施工计算书：")
        Fc = Data.getdata(Data.FindValue("爬模混凝土强度等级", ""))
        WordApp.SetTitle4()
        WordApp.InsertLineString("爬模支架悬挂结构计算")
        WordApp.SetTitle4()
        WordApp.InsertLineString("1、单个螺栓所受拉力和剪力：")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("t")
        WordApp.SetDefault()
        ' FT = P·a/(n·h), as in WritePaMO; with O = 20000, a = 0.5, R = 2 and c = 1, this is again
        ' 5000 N.
        FT = O * a / (R * c)
        WordApp.InsertLineString("=P×a/(n×h)=" & O & "×" & a & "/(" & R & "×" & c & ")=" & Format(FT, "0.00") & "N")
        WordApp.InsertString("N")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("v")
        WordApp.SetDefault()
        FV = O / R
        WordApp.InsertLineString("=P/n=" & O & "/" & R & "=" & Format(FV, "0.00") & "N")
        WordApp.SetDefault()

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

        ' The tension capacity uses FD_Bolt with 170, and the shear capacity below uses k with
        ' 130, the same pairing as WritePaMO.
        FInCut = 3.14 * (FD_Bolt ^ 2) * 170 / 4

        WordApp.InsertLineString("/4=3.14×" & Format(FD_Bolt ^ 2, "0.00") & "×170/4=" & Format(FInCut, "0.00") & "N")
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

        FF = 3.14 * (k ^ 2) * 130 / 4
        WordApp.InsertLineString("/4=3.14×" & Format(k ^ 2, "0.00") & "×130/4=" & Format(FF, "0.00") & "N")
        WordApp.SetDefault()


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

        WordApp.InsertString("=[(" & Format(FV, "0.00") & "/" & Format(FF, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("+(" & Format(FT, "0.00") & "/" & Format(FInCut, "0.00") & ")")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("]")
        WordApp.SetUpNoteFont()
        WordApp.InsertString("0.5")
        WordApp.SetDefault()
        ' The interaction ratio and its <= 1 verdict mirror WritePaMO, including NaN falling into
        ' the failure branch.
        FRLB = (((FV / FF) ^ 2 + (FT / FInCut) ^ 2) ^ 0.5)
        WordApp.InsertString("=" & Format(FRLB, "0.00"))
        If FRLB <= 1 Then
            WordApp.InsertLineString("≤1。　　满足要求。")
        Else
            WordApp.InsertLineString(">1。　　不满足要求。")
        End If
        WordApp.SetDefault()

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
        WordApp.InsertLineString("=" & Format(FV, "") & "N     解得：")
        ' The same closed form as WritePaMO: D1 depends only on b, and b = 0 makes FC1 NaN.
        D1 = (((1600 + 2 * (b ^ 2) + 80 * b) ^ 0.5) - 40) / 2
        FC1 = (D1 - b) * FV / (b - 2 * D1)
        Fd = FV + FC1
        WordApp.WriteSpace(20)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(Fd, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("R")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("2")
        WordApp.SetDefault()
        WordApp.InsertString("=" & Format(FC1, "0.00") & "N")
        WordApp.WriteSpace(12)
        WordApp.InsertString("b")
        WordApp.SetDownNoteFont()
        WordApp.InsertString("1")
        WordApp.SetDefault()
        WordApp.InsertLineString("=" & Format(D1, "0.00") & "mm")
        WordApp.SetDefault()
        WordApp.WriteSpace(7)

        WordApp.InsertLineString("5、螺栓孔壁局部受压承载力验算：")
        ' Bearing capacity 2.598·fc·D1·3.14·k/2, compared with R1 = FV + FC1 below.
        FBearing = 2.598 * yTable.GetFc(Fc) * D1 * 3.14 * k / 2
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
        WordApp.InsertString("=1.5×1.732×" & yTable.GetFc(Fc) & "×" & Format(D1 * 3.14 * k / 2, "0.00"))
        WordApp.InsertString("=" & Format(FBearing, "0.00") & "N")
        If FBearing >= Fd Then
            WordApp.InsertLineString(">=R1=" & Format(Fd, "0.00") & "N      满足要求!")
        Else
            WordApp.InsertLineString("<R1=" & Format(Fd, "0.00") & "N      不满足要求!")
        End If
        WordApp.SetDefault()

        ' Saved under the same fixed name as WritePaMO, so running one routine after the other
        ' targets the same document name.
        WordApp.SaveDoc("爬模施工方案")
    End Sub

    ''' <summary>
    ''' Writes the unloading-platform plan without any calculation. The four inputs are text fields
    ''' describing the main and secondary beams, and they are placed between the 401 and 402
    ''' templates.
    ''' </summary>
    Private Sub WriteXuanTiao()
        Dim FAngleSize As String, FAngleSizeL As String
        Dim FAngleSize1 As String, FAngleSizeL1 As String
        FAngleSize = Data.getdata(Data.FindValue("卸料平台主梁槽钢槽口朝向T", ""))
        FAngleSizeL = Data.getdata(Data.FindValue("卸料平台主梁槽钢型号T", ""))

        FAngleSize1 = Data.getdata(Data.FindValue("卸料平台次梁槽钢槽口朝向T", ""))
        FAngleSizeL1 = Data.getdata(Data.FindValue("卸料平台次梁槽钢型号T", ""))
        WordApp.initDoc("未命名专项方案")
        WordApp.InsertTemplateFile("101.docx")
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("201悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("301悬挑卸料平台.docx")
        WordApp.InsertTemplateFile("401.docx")
        WordApp.SetDefault()

        ' Model and opening direction are joined with no separator; a blank entry leaves only the
        ' label, such as "主梁采用".
        WordApp.InsertLineString("主梁采用" & FAngleSizeL & FAngleSize)
        WordApp.InsertLineString(" 次梁采用" & FAngleSizeL1 & FAngleSize1)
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
        ' Dir returns an empty string when the drawing file is absent, so the image step is
        ' skipped instead of passing a missing path to InsertBmpFile.
        If Dir(getWorkPath() & "\XieLiao1.WMF") <> "" Then
            WordApp.InsertBmpFile(getWorkPath() & "\XieLiao1.WMF", 0, 0, True, True)
        End If
        WordApp.SetDefault()
        ' This plan is saved under its own fixed name, separate from the climbing-form plans.
        WordApp.SaveDoc("悬挑式卸料平台方案")
    End Sub
End Class
