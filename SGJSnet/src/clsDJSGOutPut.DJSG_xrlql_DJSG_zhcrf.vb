Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks

Imports VB = Microsoft.VisualBasic
Imports TxTextControl


Partial Public Class clsDJSGOutPut
    Inherits ClsBK
    '*************************************************
    '冬季施工部分输出
    '*************************************************
    Private Sub DJSG_xrlql(ByVal strCurMbNm As String)
        ' Writes the heat-storage chapter. strCurMbNm picks the formula set: "yWSYR" gives the
        ' non-steady heat-transfer method, and any other value gives the steady-state formula with
        ' its symbol list. The same test also picks the field layout of both temporary files, so
        ' those files must have been written for the same choice.
        Dim tmpMytxtOutPut As MyRechTxt2
        ' All text goes into the rich-text control on frmTestMyControl, so the report reads in the
        ' exact order of the calls below.
        tmpMytxtOutPut = frmTestMyControl.MyRechTxt1
        ' SetHead_2 and SetDefault bracket every section heading. Keep the heading text between
        ' the two calls.
        SetHead_2(False)
        ' InsertLineString writes the title and ends the line, so the chapter title stands alone
        ' on a line in the heading format set just before it.
        tmpMytxtOutPut.InsertLineString("一、蓄热法", False)
        SetDefault(False)
        ' An empty InsertLineString only ends the current line. Here, right after a full title
        ' line, it leaves one blank line in the default format.
        tmpMytxtOutPut.InsertLineString("", False)
        ' WriteSpace indents the text that follows. Most lines in this method use 8 for numbered
        ' item headings, 12 for body paragraphs and 16 for images and symbol lines.
        WriteSpace(8, False)
        ' InsertString adds text to the current line without ending it. The empty InsertLineString
        ' that follows closes the line, so every item heading takes two calls.
        tmpMytxtOutPut.InsertString("1、蓄热法的定义", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        ' A long paragraph is split across several InsertString calls. They join into one run of
        ' text with no space added between them, so the split points carry no meaning and can move
        ' freely.
        tmpMytxtOutPut.InsertString("混凝土浇筑后，利用原材料加热及水泥水化热的热量，通过适当保温延缓混凝土冷却，", False)
        tmpMytxtOutPut.InsertString("使混凝土冷却到0℃以前达到预期要求强度的施工方法。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("2、蓄热法的适用范围", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("蓄热法施工比较简单，混凝土养护不需要外加热源，冬施费用比较低廉，故在冬期施", False)
        tmpMytxtOutPut.InsertString("工时应优先考虑采用。只有技术上不易满足热工计算要求或施工期限紧迫时才采用其", False)
        tmpMytxtOutPut.InsertString("它方法。一般初冬或早春季节日平均气温为-10℃，最低气温不低于-15℃的期间，混", False)
        tmpMytxtOutPut.InsertString("凝土表面系数不大于5或地面以下结构都适宜采用蓄热法施工。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("3、蓄热法养护", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("蓄热法施工的混凝土养护，其关键是需要计算设计和确定混凝土冷却到0℃时所需要的保温材料、", False)
        tmpMytxtOutPut.InsertString("冷却时间和所达到的强度。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        ' Items (1) to (3) each get their own indent and line break. A new item needs the same
        ' WriteSpace, InsertString, InsertLineString triple.
        tmpMytxtOutPut.InsertString("(1)、根据既定的保温模板、混凝土入模温度及室外气温来计算混凝土 降到0℃时所需要的时间。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("(2)、根据混凝土模温降至0℃这段时间及其平均气温来计算混凝土是否达到要求的强度。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("(3)、如满足不了要求，再采取增加或改变保温材料品种或厚度，改变水泥品种或提高入模温度", False)
        tmpMytxtOutPut.InsertString("等措施，使之达到要求。", False)
        ' This break ends section one. The next heading starts on a fresh line because of it.
        tmpMytxtOutPut.InsertLineString("", False)
        '----二、计算公式----
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("二、计算公式", False)
        SetDefault(False)
        ' As in section one, a blank default-format line separates the heading from the body.
        tmpMytxtOutPut.InsertLineString("", False)

        '(1) 非稳定传热理论计算方法
        If strCurMbNm = "yWSYR" Then
            WriteSpace(8, False)
            ' This branch writes only a short description and one formula image. It has no symbol
            ' list, unlike the steady-state branch.
            tmpMytxtOutPut.InsertString("非稳定传热理论计算方法", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("本法为国家行业标准《建筑工程冬期施工规程》(JGJ/T104-2011)推荐的方法，", False)
            tmpMytxtOutPut.InsertString("计算公式采用我国吴振东教授所提出并经修正而成，系根据非稳定传热理论推导", False)
            tmpMytxtOutPut.InsertString("而得，适用于非大体积混凝土的计算方法。", False)
            tmpMytxtOutPut.InsertLineString("", False)

            ' The blank line places the formula image on its own line below the paragraph, at the
            ' indent set next.
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            ' Formula images are loaded by name from the image path. A missing bitmap stops the
            ' chapter partway through.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "d1.0.1.1.bmp", 100, 100, True, False)
            ' SetDefault after the image returns to the default format before the section-two text
            ' ends and section three begins.
            SetDefault(False)
        Else
            '稳定传热假设计算方法
            WriteSpace(8, False)
            ' This branch writes a description, a formula image and its symbol list. It then
            ' writes three more formula images, each with its own explanation.
            tmpMytxtOutPut.InsertString("稳定传热假设计算方法", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("可用于蓄热法计算的斯克拉姆塔耶夫公式，采用单向稳定传热假设，计算简便，我国冬期施工曾长期沿用这个公式", False)
            tmpMytxtOutPut.InsertLineString("", False)

            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)

            ' The image path is built by plain concatenation with no separator added, so
            ' strBmpPath has to end with a path separator for the file to be found.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "xrfyh_1.bmp", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("式中：", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            ' Each symbol line is written in pieces: the letter as plain text, then its note, then
            ' the dash and description, then the line break.
            tmpMytxtOutPut.InsertString("t", False)
            ' Each note call comes straight after the letter it belongs to. Keep that order for
            ' every symbol in this list.
            WriteDownNote(0, False)
            tmpMytxtOutPut.InsertString("——混凝土的冷却时间(h)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("C", False)
            WriteDownNote("c", False)
            ' The unit is split around WriteUpNote(3) so that the 3 sits after "m", giving a
            ' cubic-metre unit. The remaining text resumes after the note.
            tmpMytxtOutPut.InsertString("——混凝土的热容量(kJ/m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString("·K)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("T", False)
            WriteDownNote(0, False)
            tmpMytxtOutPut.InsertString("——混凝土浇筑完毕时的温度(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("m", False)
            WriteDownNote("ce", False)
            tmpMytxtOutPut.InsertString("——每立方米混凝土所用的水泥量(kg/m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("C", False)
            WriteDownNote("ce", False)
            tmpMytxtOutPut.InsertString("——每千克水泥的水化热(kJ/kg)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            ' M and R have no note call. A trailing space inside the letter string stands in its
            ' place before the dash.
            tmpMytxtOutPut.InsertString("M ", False)
            tmpMytxtOutPut.InsertString("——结构的表面系数(m", False)
            WriteUpNote("-1", False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("T", False)
            WriteDownNote("m", False)
            tmpMytxtOutPut.InsertString("——混凝土养护期间的平均温度(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("T", False)
            WriteDownNote("m,a", False)
            tmpMytxtOutPut.InsertString("——混凝土养护期间的室外平均温度(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("R ", False)
            tmpMytxtOutPut.InsertString("——模板及保温材料的总热阻(m", False)
            WriteUpNote(2, False)
            tmpMytxtOutPut.InsertString("·K/W)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("α", False)
            ' α has no note, so SetDefault is called directly before the dash text. This keeps the
            ' description in default format.
            SetDefault(False)
            tmpMytxtOutPut.InsertString("——保温材料的透风系数。", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(12, False)
            ' This line introduces the surface-coefficient formula. The formula itself is the
            ' image inserted below, and its symbol list follows.
            tmpMytxtOutPut.InsertString("结构表面系数M", False)
            tmpMytxtOutPut.InsertLineString("", False)

            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            ' The second formula image uses the same size and flag arguments as the others in this
            ' chapter. Only the file name changes.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "xrfyh_2.bmp", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("式中：", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("M", False)
            tmpMytxtOutPut.InsertString("——结构表面系数(m", False)
            WriteUpNote("-1", False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("A", False)
            WriteDownNote("c", False)
            tmpMytxtOutPut.InsertString("——结构的冷却表面积(m", False)
            WriteUpNote(2, False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            tmpMytxtOutPut.InsertString("V", False)
            WriteDownNote("c", False)
            tmpMytxtOutPut.InsertString("——结构的体积(m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString(")。", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(12, False)
            ' The average-temperature heading ends with T, its note and a full stop. The formula
            ' for it is the xrfyh_3 image that follows.
            tmpMytxtOutPut.InsertString("混凝土养护期间的平均温度T", False)
            WriteDownNote("m", False)
            tmpMytxtOutPut.InsertString("。", False)
            tmpMytxtOutPut.InsertLineString("", False)

            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "xrfyh_3.bmp", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(12, False)
            ' The sentence is broken across two lines by the empty InsertLineString below. The
            ' text resumes at indent 12 on the next line.
            tmpMytxtOutPut.InsertString("保温材料的传热系数及热阻。蓄热法的保温外套一般由两层或多层不同的材料组成，其总传热系数为K，", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("热阻为R，因热阻与传热系数成反比，故可用下式计算。", False)
            tmpMytxtOutPut.InsertLineString("", False)

            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "xrfyh_4.bmp", 100, 100, True, False)
            WriteSpace(12, False)
            tmpMytxtOutPut.InsertString("式中：", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(16, False)
            ' Here the letter, dash and description come in one string, since R needs only a
            ' raised note on its unit.
            tmpMytxtOutPut.InsertString("R ——模板或保温材料的热阻(m", False)
            WriteUpNote(2, False)
            tmpMytxtOutPut.InsertString("·K/W)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(8, False)
            ' λ with note 1, an ellipsis, then λ with note n, shows the series of layers one to n.
            ' The thickness line below follows the same pattern with d.
            tmpMytxtOutPut.InsertString("λ", False)
            WriteDownNote(1, False)
            tmpMytxtOutPut.InsertString("……λ", False)
            WriteDownNote("n", False)
            tmpMytxtOutPut.InsertString("——模板或保温材料的导热系数(W/m·℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("d", False)
            WriteDownNote(1, False)
            tmpMytxtOutPut.InsertString("……d", False)
            WriteDownNote("n", False)
            tmpMytxtOutPut.InsertString("——模板或保温材料的厚度(m)。", False)
            tmpMytxtOutPut.InsertLineString("", False)
        End If
        '----三、计算参数----
        strFileName = strDataPath & "tmppara.tmp"
        ' FileOpen raises an error if the parameter file is absent. That happens before the
        ' section heading is written, so none of section three appears.
        intFileNum = FreeFile()
        ' strFileName, intFileNum and strPara are not declared in this method, so they are class
        ' fields shared with other members. Each call overwrites their previous values. FreeFile
        ' gives an unused number, so the open file does not clash with other open files.
        FileOpen(intFileNum, strFileName, OpenMode.Input)
        ' The heading is written only after the open succeeds. Sections one and two are already in
        ' the control if the open fails.
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("三、计算参数 ", False)
        SetDefault(False)
        tmpMytxtOutPut.InsertLineString("", False)
        ' The field layout read below must match the layout written for this same strCurMbNm
        ' value.
        If strCurMbNm = "yWSYR" Then
            WriteSpace(8, False)
            ' Each parameter line is built as label, then " = " and the value read, then a fixed
            ' unit, then a break. The file must therefore hold numbers already in these units.
            tmpMytxtOutPut.InsertString("T3 - 混凝土浇筑完成时温度 ", False)
            ' Each Input reads the next comma- or line-delimited field, so the reads must stay in
            ' the order the file was written. This branch reads 11 fields, from T3 through Mce.
            Input(intFileNum, strPara)
            ' The value is inserted exactly as read, with no numeric check or rounding. An empty
            ' field prints as " =  (℃)".
            tmpMytxtOutPut.InsertString(" = " & strPara & " (℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("t3 - 混凝土养护时间 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (h)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Tm,a - 养护时间内平均气温 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Cc - 混凝土比热容 ", False)
            Input(intFileNum, strPara)
            ' The unit text is fixed here and not taken from the file. Changing a unit means
            ' changing this string and the writer of the file together.
            tmpMytxtOutPut.InsertString(" = " & strPara & " (kJ/(kg.K))；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Pc - 混凝土质量密度 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (kg/m3)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("w - 透风系数 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " ；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Ms - 结构表面系数 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (1/m)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("K - 围护层传热系数 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (kJ/(m2.h.K))；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Qce - 水泥水化放热量 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (kJ/kg)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Vce - 水泥水化放热速度系数 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (1/h)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("Mce - 每立方米混凝土水泥用量 ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & " (kg/m3).", False)
            tmpMytxtOutPut.InsertLineString("", False)
        Else
            WriteSpace(8, False)
            ' The labels (1) to (10) follow the same order as the ten reads below. Inserting a new
            ' item means inserting its read at the matching place in the file.
            tmpMytxtOutPut.InsertString("(1) 结构的冷却表面积A", False)
            WriteDownNote("c", False)
            ' This branch reads ten fields in the listed order. A shorter file makes Input raise
            ' an end-of-file error, and then the FileClose below is never reached.
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(m", False)
            WriteUpNote(2, False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(2) 结构体积V", False)
            WriteDownNote("c", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(3) 混凝土浇筑完毕时的温度T", False)
            WriteDownNote(0, False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(4) 每千克水泥的水化热C", False)
            WriteDownNote("ce", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(kJ/kg)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(5) 每立方米的水泥用量m", False)
            WriteDownNote("ce", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(kg/m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(6) 混凝土的热容重C", False)
            WriteDownNote("c", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(kJ/m", False)
            WriteUpNote(3, False)
            tmpMytxtOutPut.InsertString("·K)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(7) 室外平均气温T", False)
            WriteDownNote("m,a", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara, False)
            ' The value and its unit are written in two calls here. The result is the same text as
            ' the single-call form used on the other lines.
            tmpMytxtOutPut.InsertString("(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            SetDefault(False)
            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(8) 保温材料透风系数α", False)
            SetDefault(False)
            ' This read follows the α label directly, with no note call between them.
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(9) 保温材料各层厚度d", False)
            WriteDownNote("i", False)
            ' All layer thicknesses come from one field, so several values must be stored as one
            ' quoted string. An unquoted comma would split them and shift every later value by
            ' one.
            Input(intFileNum, strPara)
            ' The joined thickness string is printed as one value followed by a single unit for
            ' all layers.
            tmpMytxtOutPut.InsertString(" = " & strPara & "(m)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(10) 保温材料各层导热系数λ", False)
            WriteDownNote("i", False)
            ' As with thickness, all layer conductivities share a single field.
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(W/m·℃)。", False)
            tmpMytxtOutPut.InsertLineString("", False)
        End If
        ' The file is closed before the result file is opened, so the same number field can be
        ' reused.
        FileClose(intFileNum)

        '----四、计算结果----
        strFileName = strDataPath & "tmpresult.tmp"
        intFileNum = FreeFile()
        ' tmpresult.tmp is read in the same sequential way, and its layout also depends on
        ' strCurMbNm.
        FileOpen(intFileNum, strFileName, OpenMode.Input)
        ' The result heading comes after the second open. If tmpresult.tmp is missing, sections
        ' one to three stay in the control but no section four heading is written.
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("四、计算结果 ", False)
        SetDefault(False)
        tmpMytxtOutPut.InsertLineString("", False)
        ' This is the third use of the same test. All three must agree with how the two files were
        ' written, or labels and values will be paired wrongly.
        If strCurMbNm = "yWSYR" Then
            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(1) 综合参数分别为：", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(12, False)
            ' This branch reads five fields in order: θ, φ, η, then T4 and Tm.
            Input(intFileNum, strPara)
            ' The three combined parameters are labelled only by their Greek letters. Their values
            ' are printed as read, with no unit.
            tmpMytxtOutPut.InsertString("θ = " & strPara & "；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(12, False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString("φ = " & strPara & "；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(12, False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString("η = " & strPara & "；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            ' T4 and Tm labels refer to the time t3 that was read as a parameter above. The values
            ' themselves come from the result file.
            tmpMytxtOutPut.InsertString("(2) 养护开始到t3时刻温度 T4", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "℃；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(3) 养护开始到t3时间段平均温度 Tm", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "℃；", False)
            tmpMytxtOutPut.InsertLineString("", False)

        Else
            WriteSpace(8, False)
            ' The four steady-state results keep the same symbols and units as the formula symbol
            ' list written earlier in this branch.
            tmpMytxtOutPut.InsertString("(1) 结构的表面系数M", False)
            ' This branch reads four fields in order: M, Tm, R, then the cooling time t0.
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(m", False)
            WriteUpNote("-1", False)
            tmpMytxtOutPut.InsertString(")；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(2)  混凝土养护期间的平均温度T", False)
            WriteDownNote("m", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara & "(℃)；", False)
            tmpMytxtOutPut.InsertLineString("", False)

            WriteSpace(8, False)
            ' Here " = " is part of the label, so the value that follows is inserted without it.
            ' The printed text matches the other lines.
            tmpMytxtOutPut.InsertString("(3) 模板及保温材料总热阻R = ", False)
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(strPara & "(m", False)
            WriteUpNote(2, False)
            tmpMytxtOutPut.InsertString("·K/W)；", False)
            tmpMytxtOutPut.InsertLineString("", False)
            WriteSpace(8, False)
            tmpMytxtOutPut.InsertString("(4) 混凝土冷却时间t", False)
            WriteDownNote(0, False)
            ' The cooling time is the last field read in this branch.
            Input(intFileNum, strPara)
            tmpMytxtOutPut.InsertString(" = " & strPara, False)
            tmpMytxtOutPut.InsertString("(h)。", False)
            tmpMytxtOutPut.InsertLineString("", False)
        End If
        ' An error from any earlier Input leaves this close unreached and the file number still
        ' open.
        FileClose(intFileNum)
        ' Only the local reference is cleared; the control on the form keeps the written text.
        tmpMytxtOutPut = Nothing
    End Sub
    '*************************************************
    '综合蓄热法
    '*************************************************
    Private Sub DJSG_zhcrf(ByVal strCurMbNm As String)
        ' Writes the combined heat-storage chapter. strCurMbNm is not read here, so both files
        ' have a single layout: five parameter fields and four result fields.
        Dim tmpMytxtOutPut As MyRechTxt2
        ' Both chapter methods write into the same control. Calling one after the other appends
        ' the second chapter after the first.
        tmpMytxtOutPut = frmTestMyControl.MyRechTxt1

        '一、综合蓄热法
        SetHead_2(False)
        ' Unlike the first chapter, no blank line follows this heading. The first item starts on
        ' the next line.
        tmpMytxtOutPut.InsertLineString("一、综合蓄热法", False)
        SetDefault(False)
        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("1、综合蓄热法的定义", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("掺化学外加剂的混凝土浇筑后，利用原材料加热及水泥水化热的热量，通过适当保温延缓", False)
        ' InsertLineString with text ends the line itself, so no empty InsertLineString follows
        ' here.
        tmpMytxtOutPut.InsertLineString("混凝土冷却，使混凝土温度降到0℃或设计规定温度前，达到预期要求强度的施工方法。", False)
        ' SetDefault is called again after the definition line. The current format is default
        ' either way before item 2.
        SetDefault(False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("2、综合蓄热法的适用范围", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        ' Range values such as M＝5－15 and －15℃ are fixed text here. Nothing in this method checks
        ' the parameters against them.
        tmpMytxtOutPut.InsertString("一般适用于表面系数M＝5－15，最低气温－15℃以上地区的", False)
        tmpMytxtOutPut.InsertString("全冬期阶段施工，亦适用于较寒冷地区在上述气温期间的施工。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("3、材料要求", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("水泥宜选用硅酸盐水泥，普通硅酸盐水泥，或其它R型(早强型)水泥。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        '----二、计算公式----
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("二、计算公式", False)
        SetDefault(False)

        WriteSpace(8, False)
        ' Indent then InsertLineString with text writes one indented line and ends it, with no
        ' separate empty call.
        tmpMytxtOutPut.InsertLineString("对于一般混凝土结构(M＝5－15)，在最低气温－15℃以上的条件下，可有效地采用综合蓄热法施工。", False)

        WriteSpace(12, False)
        ' For example, K = 3 and M = 10 give L = 30.
        tmpMytxtOutPut.InsertString("散热系数：   L=K.M", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        tmpMytxtOutPut.InsertString("M ", False)
        tmpMytxtOutPut.InsertString("——表面系数(M", False)
        WriteUpNote(-1, False)
        tmpMytxtOutPut.InsertString(")；", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        tmpMytxtOutPut.InsertString("K ", False)
        tmpMytxtOutPut.InsertString("——总传热系数(kJ/(m", False)

        WriteUpNote(2, False)
        ' For example, a total resistance R of 0.25 gives K = 1/0.25 = 4.
        tmpMytxtOutPut.InsertString("·h·K))； K=1/R", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(12, False)
        ' Here both halves of the sentence go on one line, unlike the first chapter, which breaks
        ' after K.
        tmpMytxtOutPut.InsertString("保温材料的传热系数及热阻。蓄热法的保温外套一般由两层或多层不同的材料组成，其总传热系数为K，", False)
        tmpMytxtOutPut.InsertString("热阻为R，因热阻与传热系数成反比，故可用下式计算。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        ' This is the only formula image in this chapter. A missing file stops the chapter before
        ' the parameter section.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "zhxr_2.bmp", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(12, False)
        tmpMytxtOutPut.InsertString("式中：", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        ' The symbol list for the thermal-resistance image matches the one in the steady-state
        ' branch of the first chapter.
        tmpMytxtOutPut.InsertString("R ——模板或保温材料的热阻(m", False)
        WriteUpNote(2, False)
        tmpMytxtOutPut.InsertString("·K/W)；", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        tmpMytxtOutPut.InsertString("λ", False)
        WriteDownNote(1, False)
        tmpMytxtOutPut.InsertString("……λ", False)
        WriteDownNote("n", False)
        tmpMytxtOutPut.InsertString("——模板或保温材料的导热系数(W/m·℃)；", False)
        tmpMytxtOutPut.InsertLineString("", False)
        WriteSpace(16, False)
        tmpMytxtOutPut.InsertString("d", False)
        WriteDownNote(1, False)
        tmpMytxtOutPut.InsertString("……d", False)
        WriteDownNote("n", False)
        tmpMytxtOutPut.InsertString("——模板或保温材料的厚度(m)。", False)
        tmpMytxtOutPut.InsertLineString("", False)
        '----三、计算参数----
        strFileName = strDataPath & "tmppara.tmp"
        intFileNum = FreeFile()
        ' Both chapters read tmppara.tmp and tmpresult.tmp from strDataPath. Whichever calculation
        ' last wrote those files decides the values shown here.
        FileOpen(intFileNum, strFileName, OpenMode.Input)
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("三、计算参数 ", False)
        SetDefault(False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        ' Five fields are read in order: T0, M, layer names, thicknesses and conductivities.
        tmpMytxtOutPut.InsertString("(1) 最低气温　T0", False)
        ' T0 is the first field. It is printed with a ℃ suffix and a trailing space.
        Input(intFileNum, strPara)
        tmpMytxtOutPut.InsertString(" = " & strPara & "℃ ", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertLineString("(2) 结构的表面系数计算公式：", False)
        WriteSpace(10, False)
        ' For example, a 0.4 m by 0.5 m beam gives M = 2(0.9)/0.2 = 9, and a 0.2 m slab gives M =
        ' 2/0.2 = 10.
        tmpMytxtOutPut.InsertLineString("矩形梁或柱：M=2(B+H)/BH,   楼板或墙: M = 2/D (冷却面按单面计算时 M=1/D)", False)
        WriteSpace(10, False)
        tmpMytxtOutPut.InsertString("M", False)
        ' M is read from the file. The formula line above is fixed text and is not evaluated here.
        Input(intFileNum, strPara)
        tmpMytxtOutPut.InsertString(" = " & strPara & "(m", False)
        WriteUpNote("-1", False)
        tmpMytxtOutPut.InsertString(")；", False)

        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(3) 保温材料各层名称: ", False)
        ' All layer names come from one field. Names joined by commas must be quoted in the file,
        ' or the read splits them and shifts the thickness and conductivity values.
        Input(intFileNum, strPara)
        ' Appending an empty string leaves the names unchanged, so they print exactly as read.
        tmpMytxtOutPut.InsertString(strPara & "", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(4) 保温材料各层厚度(m): d", False)
        WriteDownNote("i", False)
        ' Thickness and conductivity are also single fields, each holding the values for every
        ' layer.
        Input(intFileNum, strPara)
        ' Thicknesses print exactly as read. The unit is already given in the label, so none is
        ' appended.
        tmpMytxtOutPut.InsertString(" = " & strPara & "", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(5) 保温材料各层导热系数(W/m·℃): λ", False)
        WriteDownNote("i", False)
        Input(intFileNum, strPara)
        tmpMytxtOutPut.InsertString(" = " & strPara & "", False)
        tmpMytxtOutPut.InsertLineString("", False)

        ' The parameter file is closed before the result file is opened on a new free number.
        FileClose(intFileNum)

        '----四、计算结果----
        strFileName = strDataPath & "tmpresult.tmp"
        intFileNum = FreeFile()
        ' Section four follows the same open, heading and read sequence as section three.
        FileOpen(intFileNum, strFileName, OpenMode.Input)
        SetHead_2(False)
        tmpMytxtOutPut.InsertLineString("四、计算结果 ", False)
        SetDefault(False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        ' Four fields are read in order: K, R, L, then a conclusion text.
        tmpMytxtOutPut.InsertString("(1) 模板总传热系数 K = ", False)
        ' K is printed as read, with no conversion. Its unit text is fixed in the next call.
        Input(intFileNum, strPara)
        tmpMytxtOutPut.InsertString(strPara & "(W/m", False)
        WriteUpNote(2, False)
        tmpMytxtOutPut.InsertString("·K)；", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(2) 模板及保温材料总热阻R = ", False)
        Input(intFileNum, strPara)
        tmpMytxtOutPut.InsertString(strPara & "(m", False)
        WriteUpNote(2, False)
        tmpMytxtOutPut.InsertString("·K/W)；", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(3) 散热系数 L = ", False)
        ' L is read from the file, not computed here from K and M. Whether it equals K times M
        ' depends on whatever wrote the result file.
        Input(intFileNum, strPara)
        ' L = K·M, so its unit is K's kJ/(m²·h·K) multiplied by M's 1/m.
        tmpMytxtOutPut.InsertString(strPara & " kJ/m3·h·K", False)
        tmpMytxtOutPut.InsertLineString("", False)

        WriteSpace(8, False)
        tmpMytxtOutPut.InsertString("(4) 结论： ", False)
        ' The conclusion is printed exactly as read. If it contains commas, it must be quoted in
        ' the file to arrive in one read.
        Input(intFileNum, strPara)
        ' The conclusion text ends the chapter. It is followed by one line break.
        tmpMytxtOutPut.InsertString(strPara, False)
        tmpMytxtOutPut.InsertLineString("", False)

        FileClose(intFileNum)
        ' Clearing the local reference leaves the written chapter in the control, as in the first
        ' chapter.
        tmpMytxtOutPut = Nothing
    End Sub

End Class
