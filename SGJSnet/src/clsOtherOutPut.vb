' Builds construction calculation reports for site heating, material storage and yard area, supply
' pipe diameter, local compression of concrete, steel or timber props, and slab punching shear.
' Each report reads named inputs, works out results and writes text, subscripts, superscripts and
' formula images into the report. WriteBook is the only public entry point: it stores the two
' paths and then picks one writer from the upper-cased Name of the form it is given. Each writer
' reads its inputs through getdata(FindValue(...)) with a fixed input name and writes lines in
' sequence, so the order of the calls is the order of the report. A failed check clears the shared
' gblnOpt flag, which WriteBook reads after three of the writers to decide whether to append an
' overall pass line.
Imports VB = Microsoft.VisualBasic

Public Class clsOtherOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Inserts formula images and symbol glyphs. Every image path is strBmpPath joined to a file
    ''' name, and every glyph call passes app.Path &amp; "/" with an index. The same index comes
    ''' back wherever the same symbol is printed in a formula.
    ''' </summary>
    Dim PowerBmp As New InsertBmp  '画图变量
    ''' <summary>
    ''' Both are set on every WriteBook call. strBmpPath is joined straight onto file names such as
    ''' "19.3.0.bmp" with no separator added, so it must already end with one.
    ''' </summary>
    Dim strDataPath, strBmpPath As String    '数据库文件
    Dim DJSGtem As Integer    '命令序号
    Dim strFileName As String    '要打开的数据文件名
    Dim intFileNum As Integer    '打开的数据文件号
    Dim strPara As String    '参数
    Dim mclsForm As Object   '窗体

    ''' <summary>
    ''' This PI drives every π computed in the class (bar and core areas, section properties, Euler
    ''' load). The water and steam pipe formulas instead use a literal 3.14, in both the arithmetic
    ''' and the printed text.
    ''' </summary>
    Const PI As Double = 3.1415926

    Dim nMark_SB As Integer
    Dim m_JsControl As System.Windows.Forms.Control

    ''' <summary>
    ''' Stores the two paths before dispatching, because every writer builds image paths from
    ''' strBmpPath. Only the writer that matches the form name runs. A name that matches no Case
    ''' writes nothing and leaves gblnOpt untouched.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' clsForm is typed Object, so .Name is bound at run time. An object without a Name member
        ' fails here, before any output is written.
        Select Case UCase(clsForm.Name)            '判断用哪种方法输出
            Case "FRMPOLEDICCALCU"
                Call WritePoleDicBook()
            Case "FRMCHONGQIE"
                Call WriteChongQie()
                ' Nothing in this class sets gblnOpt to True; the writers only clear it on a
                ' failed check. The caller must therefore set it before WriteBook, or this closing
                ' pass line can never appear.
                If gblnOpt Then WriteW("冲切计算满足要求！", True, True, True)
            Case "FRMSUPORTWARM"
                Call WriteSuportWarmBook()
            Case "FRMGANGMU"
                Call WriteGangMu() '钢木立柱
                If gblnOpt Then WriteW("钢(木)立柱计算满足要求！", True, True, True)
            Case "FRMJUBU"
                Call WriteJuBu()  '混凝土局部受压计算
                If gblnOpt Then WriteW("混凝土局部受压计算满足要求！", True, True, True)
            Case "FRMMATTERSTORE"
                Call WriteMatterStoreBook()

        End Select

    End Sub

    ''' <summary>
    ''' Writes the site heating report in up to three independent sections: heat loss, steam demand
    ''' and steam pipe diameter. Each section appears only when its own switch input is non-zero.
    ''' All inputs are read up front, whichever sections are switched on, and each section computes
    ''' only from its own inputs.
    ''' </summary>
    Private Sub WriteSuportWarmBook()


        Dim r12, r13 As Double
        r12 = c2dbl(getdata(FindValue("采暖所有围护结构的表面积之和", "")))
        r13 = c2dbl(getdata(FindValue("采暖围护结构的传热系数", "")))
        Dim t1, t2 As Double
        t1 = c2dbl(getdata(FindValue("采暖室内计算温度", "")))
        t2 = c2dbl(getdata(FindValue("采暖室外计算温度", "")))
        Dim Ha As Double
        Ha = c2dbl(getdata(FindValue("采暖透风系数", "")))
        Dim D1, I, d5, x1, x2, x3 As Double
        D1 = c2dbl(getdata(FindValue("采暖计算所需总热量", "")))
        I = c2dbl(getdata(FindValue("采暖在一定压力下蒸汽的含热量", "")))
        d5 = c2dbl(getdata(FindValue("采暖有效利用系数", "")))
        x1 = c2dbl(getdata(FindValue("采暖蒸汽用量", "")))
        x2 = c2dbl(getdata(FindValue("采暖蒸汽的比容", "")))
        ' Unlike the other inputs, x3 is assigned from getdata without c2dbl, so it relies on
        ' implicit conversion to Double under the project's option settings.
        x3 = getdata(FindValue("采暖蒸汽的速度", ""))

        Call WriteT1("工地临时供热计算书", False)

        Call WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（18.5 工地临时供热计算)。", False)
        ' The switch value is compared with zero, so any non-zero value turns the section on.
        If getdata(FindValue("采暖采暖耗热量计算", "")) <> 0 Then


            Call WriteSpaceEx(4, False)
            Call WriteT2("采暖耗热量计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("建筑物内部采暖耗热量按下式计算:", False)

            Call WriteSpaceEx(25, False)
            ' Formula images are named "19.3.<n>.bmp", one per section (0, 1 and 2). The file must
            ' exist under strBmpPath for the formula to appear.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.3." & "0" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("其中: Q──建筑物内部采暖所需热量(kJ/h)；", False)
            Call WriteSpaceEx(14, False)
            InsertStringEx("F──围护结构的表面积(m", False)
            WriteUpNote("2", False)
            InsertStringEx(")，所有表面积和取 " & r12 & "(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            Call WriteSpaceEx(14, False)
            InsertLineStringEx("K──围护结构的传热系数,取 K=" & r13 & "；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("T", False)
            WriteDownNote("n", False)
            InsertStringEx("──室内计算温度(℃)，T", False)
            WriteDownNote("n", False)
            InsertLineStringEx("=" & t1 & "(℃)", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("T", False)
            WriteDownNote("b", False)
            InsertStringEx("──室外计算温度(℃)，取 T", False)
            WriteDownNote("b", False)
            InsertLineStringEx("=" & t2 & "(℃)", False)

            Call WriteSpaceEx(14, False)
            ' Glyph 14 is the symbol for the air-leakage coefficient. It is inserted twice: once
            ' as the symbol being defined and once before the value.
            PowerBmp.InsertLaDing(app.Path & "/", 14, False)
            InsertStringEx("──根据缝隙和门窗等透风而采用的系数，取 ", False)
            PowerBmp.InsertLaDing(app.Path & "/", 14, False)
            InsertLineStringEx("=" & Ha & "。", False)

            Call WriteSpaceEx(8, False)
            Dim Q As Double    '建筑物内部采暖耗热量
            ' Example: F=100, K=2, Tn=18, Tb=-10, coefficient 1.1 give Q=3.6×100×2×28×1.1=22176.00
            ' kJ/h. The 3.6 factor is applied in the arithmetic as well as shown in the printed
            ' line.
            Q = 3.6 * r12 * r13 * (t1 - t2) * Ha
            ' The printed form depends on the sign of Tb. A positive Tb prints "(18-5)", while
            ' zero or a negative Tb prints its magnitude after a plus, e.g. Tb=-10 prints
            ' "(18+10)". The computed value is the same either way.
            If t2 > 0 Then InsertStringEx("经计算得 Q=3.6×" & r12 & "×" & r13 & "×(" & t1 & "-" & t2 & ")×" & Ha, False) _
        Else InsertStringEx("经计算得 Q=3.6×" & r12 & "×" & r13 & "×(" & t1 & "+" & -1 * t2 & ")×" & Ha, False)
            InsertLineStringEx("=" & Format(Q, "0.00") & "(kJ/h)。", False)
        End If

        ' This section uses its own total-heat input D1, not the Q computed in the heat-loss
        ' section above. The two sections can therefore show unrelated numbers.
        If getdata(FindValue("采暖蒸汽用量和锅炉选择计算", "")) <> 0 Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("蒸汽用量计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("蒸汽用量可按下式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.3." & "1" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("其中: W──蒸汽用量(kg/h)；", False)
            Call WriteSpaceEx(14, False)
            InsertLineStringEx("Q──计算所需总热量,取 Q=" & D1 & "(kJ/h)；", False)
            Call WriteSpaceEx(14, False)
            InsertLineStringEx("I──在一定压力下蒸汽的含热量(kJ/kg),取 I=" & I & "(kJ/kg)；", False)
            Call WriteSpaceEx(14, False)
            InsertLineStringEx("H──有效利用系数，取 H=" & Format(d5, "0.00") & "；", False)
            Call WriteSpaceEx(8, False)
            Dim w1 As Double    '蒸汽用量

            w1 = D1 / (I * d5)
            Call InsertLineStringEx("蒸汽用量 W=" & D1 & "/(" & I & "×" & Format(d5, "0.00") & ")=" & Format(w1, "0.00") & "(kg/h)。", True)
        End If

        ' The pipe section takes steam flow from input x1 and does not use the w1 computed in the
        ' steam-demand section.
        If getdata(FindValue("采暖蒸汽管道管径计算", "")) <> 0 Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("蒸汽管道管径计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("蒸汽管道需用管径按下式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.3." & "2" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("其中: d──蒸汽管道内径(m)；", False)
            Call WriteSpaceEx(14, False)
            InsertLineStringEx("W──蒸汽用量,取 W=" & x1 & "(kg/h)；", False)
            Call WriteSpaceEx(14, False)
            PowerBmp.InsertLaDing(app.Path & "/", 15, False)
            InsertStringEx("──蒸汽的比容(m", False)
            WriteUpNote("3", False)
            InsertStringEx("/kg),取 ", False)
            PowerBmp.InsertLaDing(app.Path & "/", 15, False)
            InsertStringEx("=" & x2 & "(m", False)
            WriteUpNote("3", False)
            InsertLineStringEx(")；", False)
            Call WriteSpaceEx(14, False)
            InsertLineStringEx("v──蒸汽的速度,取 v=" & x3 & "(m/s)。", False)

            Dim d6 As Double    '蒸汽管道管径
            ' Dividing by 3600 turns kg/h into kg/s. Example: W=1000 kg/h, specific volume 0.5
            ' m³/kg, v=25 m/s give sqrt(2000/282600)=sqrt(0.007077)=0.084 m.
            d6 = (4 * x1 * x2 / (3600 * 3.14 * x3)) ^ 0.5
            Call WriteSpaceEx(8, False)
            ' In WriteS_U_D text, "#0.5#" stands where other lines call WriteUpNote("0.5"), so the
            ' exponent is written inside one string.
            Call WriteS_U_D("蒸汽管道管径 d=(4×" & x1 & "×" & x2 & "/(3600×3.14×" & x3 & "))#0.5# =" & Format(d6, "0.000") & "(m)。", True, True)
        End If


    End Sub
    ''' <summary>
    ''' Writes the material storage report: total reserve, reserve for one unit project, warehouse
    ''' area and steel-member yard area. Each section is switched by its own input. All coefficients
    ''' are read before any section runs, and each section uses only its own subset of them.
    ''' </summary>
    Private Sub WriteMatterStoreBook()

        Dim strMatter, strKs, strMatterStr As String    '材料用量, 储备系数
        strMatter = ""
        strKs = ""
        strMatterStr = ""

        ' r1 is a Long, so the Double from c2dbl is rounded to a whole number of days when
        ' assigned.
        Dim r1 As Long    '储备天数
        Dim r3 As Double    '材料总储备量
        Dim K1, T1, K2, r2, F, P, Q1, r4, t3, K4, r5 As Double
        r1 = c2dbl(getdata(FindValue("材料储备储备天数", ""))) '储备天数
        r2 = c2dbl(getdata(FindValue("材料储备计划期内需用的材料数量", ""))) '计划期内需用的材料数量
        T1 = c2dbl(getdata(FindValue("材料储备需用该项材料的施工天数", ""))) '需用该项材料的施工天数
        K1 = c2dbl(getdata(FindValue("材料储备材料消耗量不均匀系数", ""))) '材料消耗量不均匀系数
        P = c2dbl(getdata(FindValue("材料储备材料储存量", ""))) '材料储存量
        K2 = c2dbl(getdata(FindValue("材料储备仓库面积利用系数", ""))) '仓库面积利用系数
        Q1 = c2dbl(getdata(FindValue("材料储备每平方米仓库面积上材料储备量", ""))) '每平方米仓库面积上材料储备量
        r4 = c2dbl(getdata(FindValue("材料储备经验用地指标", ""))) '经验用地指标
        t3 = c2dbl(getdata(FindValue("材料储备构件的月最大储存量", ""))) '构件的月最大储存量
        K4 = c2dbl(getdata(FindValue("材料储备综合系数", ""))) '综合系数
        ' Both inputs are comma-separated lists. Field i of strMatter pairs with field i of strKs:
        ' quantity i is multiplied by reserve factor i.
        strMatter = getdata(FindValue("材料储备材料用量", "")) '材料用量
        strKs = getdata(FindValue("材料储备储备系数", "")) '储备系数

        Call WriteTitle("工地材料储备计算书", False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（18.1 工地材料总储备量,仓库及堆场面积计算)。", False)

        ' The switch value is used directly as a Boolean condition, so any non-zero value turns
        ' the section on.
        If getdata(FindValue("工地材料总储备量计算", "")) Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("材料储备量计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("工地(建筑群)的材料总储备量，主要用于备料计划，一般按年(季)组织储备，按下式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.2." & "0" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertStringEx("其中: Q", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──材料总储备量；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("q", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──该项材料最高年(季)需要量；", False)
            Call WriteSpaceEx(14, False)
            InsertStringEx("K", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──储备系数。", False)
            Call WriteSpaceEx(8, False)
            Dim intNum, pd As Integer
            pd = 1
            ' The loop count comes from the quantity list only. The factor list is indexed with
            ' the same i, so it needs at least as many fields.
            intNum = getNumStr(strMatter, ",")
            Dim i As Integer
            For i = pd To intNum
                If strMatterStr <> "" Then strMatterStr = strMatterStr & "+"
                strMatterStr = strMatterStr & GetSubStr(strMatter, i, ",") & "×" & GetSubStr(strKs, i, ",")
                ' Example: quantities "100,200" and factors "1.2,1.5" build the text
                ' "100×1.2+200×1.5". They sum to r3=120+300=420.00 t. r3 starts at zero because it
                ' is a fresh local Double.
                r3 = r3 + c2dbl(GetSubStr(strMatter, i, ",")) * c2dbl(GetSubStr(strKs, i, ","))
            Next
            Call WriteS_U_D("材料储备量 Q&1& =" & strMatterStr & "=" & Format(r3, "0.00") & "t。", True, True)
        End If
        If getdata(FindValue("单位工程材料储备量计算", "")) Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("单位工程储备量计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("单位工程材料储备量应保证工程连续施工的需要，同时应与全工地材料储备量综合考虑，其储备量按下式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.2." & "1" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertStringEx("其中: Q", False)
            WriteDownNote("2", False)
            InsertLineStringEx("──单位工程材料储备量；", False)

            Call WriteSpaceEx(14, False)
            InsertLineStringEx("n──储备天数,取 n=" & r1 & "(d)；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("q", False)
            WriteDownNote("2", False)
            InsertStringEx("──计划期内需用的材料数量,取 q", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & r2 & "(t)；", False)

            Call WriteSpaceEx(14, False)
            InsertLineStringEx("T──需用该项材料的施工天数，取 T=" & T1 & "(d)；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("K", False)
            WriteDownNote("2", False)
            InsertStringEx("──材料消耗量不均匀系数,取 K", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & K1 & "；", False)

            Call WriteSpaceEx(8, False)
            Dim r26 As Double    '单位工程材料储备量
            ' Example: n=10 d, q=600 t, K=1.2, T=120 d give 10×600×1.2/120=60.00 t. A T of zero
            ' divides by zero.
            r26 = r1 * r2 * K1 / T1
            Call WriteS_U_D("单位工程储备量 Q&2&=" & r1 & "×" & r2 & "×" & K1 & "/" & T1 & "=" & Format(r26, "0.00") & "t。", True, True)

        End If
        If getdata(FindValue("仓库需要面积计算", "")) Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("仓库需要面积计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("仓库需要面积一般按材料储备量由下式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.2." & "2" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertStringEx("其中: F──仓库需要面积(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            Call WriteSpaceEx(14, False)
            ' The variable names are the reverse of the printed symbols here. P holds the stored
            ' quantity, printed as Q, and Q1 holds the load per square metre, printed as P.
            InsertLineStringEx("Q──材料储备量,取 Q=" & P & "(t)。", False)

            Call WriteSpaceEx(14, False)
            InsertLineStringEx("P──每平方米仓库面积上材料储存量,取 P=" & Q1 & "(t)；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("K", False)
            WriteDownNote("3", False)
            InsertStringEx("──仓库面积利用系数,取 K", False)
            WriteDownNote("3", False)
            ' Computed while the K line is still open, which is why the value follows on the next
            ' line. Example: Q=60 t, P=1.5 t/m², K=0.6 give F=60/0.9=66.67 m².
            F = P / (Q1 * K2)
            InsertLineStringEx("=" & K2 & "。", False)
            Call WriteSpaceEx(8, False)
            Call InsertStringEx("经计算得 F=" & P & "/(" & Q1 & "×" & K2 & ")=" & Format(F, "0.00") & "(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")。", False)
        End If

        If getdata(FindValue("堆场需要面积计算", "")) Then
            Call WriteSpaceEx(4, False)
            Call WriteT2("堆场面积计算:", False)

            Call WriteSpaceEx(8, False)
            InsertLineStringEx("钢结构构件堆场面积，可按以下经验公式计算:", False)

            Call WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.2." & "3" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteSpaceEx(8, False)
            InsertStringEx("其中: F──钢结构构件堆放场地总面积(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)

            Call WriteSpaceEx(14, False)
            InsertStringEx("Q", False)
            WriteDownNote("max", False)
            InsertStringEx("──构件的月最大储存量(t),取 Q", False)
            WriteDownNote("max", False)
            InsertLineStringEx("=" & t3 & "(t)；", False)
            Call WriteSpaceEx(14, False)
            InsertStringEx("α──经验用地指标(m", False)
            WriteUpNote("2", False)
            InsertStringEx("/t)", False)
            InsertStringEx("=" & r4 & "(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx("/t)；", False)
            Call WriteSpaceEx(14, False)
            InsertStringEx("K", False)
            WriteDownNote("4", False)
            InsertStringEx("──综合系数,取 K", False)
            WriteDownNote("4", False)
            ' Example: monthly peak 200 t, 2 m²/t, factor 1.2 give F=200×2×1.2=480.00 m².
            r5 = t3 * r4 * K4
            InsertLineStringEx("=" & K4 & "。", False)
            Call WriteSpaceEx(8, False)
            Call InsertStringEx("经计算得 F=" & t3 & "×" & r4 & "×" & K4 & "=" & Format(r5, "0.00") & "(m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")。", False)
        End If
    End Sub
    ''' <summary>
    ''' Writes the water supply pipe report from total demand Q in L/s and flow speed v in m/s. It
    ''' sizes the pipe from the continuity relation and prints the result in metres and millimetres.
    ''' </summary>
    Private Sub WritePoleDicBook()

        Dim W, v, d As Double
        W = c2dbl(getdata(FindValue("供水管径施工工地总用水量", ""))) '施工工地总用水量
        v = c2dbl(getdata(FindValue("供水管径管网中水流速度", ""))) '管网中水流速度
        Call WriteTitle("供水管径计算书", False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（18.3.2 供水管径计算)。", False)
        Call WriteSpaceEx(4, False)
        Call WriteT2("一.计算公式:", False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("工地临时网路需用管径，可按下式计算：", False)
        Call WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.1" & "." & "17" & ".bmp", 100, 100, True, False) '位图文件
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("其中: d──配水管直径(m)；", False)
        Call WriteSpaceEx(14, False)
        InsertLineStringEx("Q──施工工地总用水量(L/S),取 Q=" & Format(W, "0.00") & "(L/S)；", False)
        Call WriteSpaceEx(14, False)
        InsertLineStringEx("v──管网中水流速度(m/s),取 v=" & Format(v, "0.00") & "(m/s)。", False)
        Call WriteSpaceEx(4, False)
        Call WriteT2("二.管径计算", False)
        Call WriteSpaceEx(8, False)
        ' Dividing by 1000 turns L/s into m³/s. Example: Q=10 L/s, v=1.5 m/s give
        ' d=sqrt(40/4710)=sqrt(0.008493)=0.092 m.
        d = (4 * W / (3.14 * v * 1000)) ^ 0.5
        InsertStringEx("供水管径由计算公式:d=[4×" & W & "/(3.14×" & v & "×1000)]", False)
        WriteUpNote("0.5", False)
        ' The millimetre figure is the rounded metre string "0.092" multiplied by 1000, so it
        ' prints 92 and has 1 mm resolution, not the full-precision diameter.
        InsertLineStringEx("=" & Format(d, "0.000") & "m=" & Format(d, "0.000") * 1000 & "mm", False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("临时网路需用内径为" & Format(d, "0.000") * 1000 & "mm 供水管。", True)
    End Sub

    ''' <summary>
    ''' Checks local compression under a concentrated load. It always runs the section-limit check
    ''' 1.35βcβlfcAln ≥ N. When indirect reinforcement is switched on (kk=1) it also runs a capacity
    ''' check for a spiral (ImgJbSy6/7) or grid (ImgJbSy4/5) layout. All quantities are computed
    ''' first; the report is then written in numbered parts, and each failed check clears gblnOpt.
    ''' </summary>
    Private Sub WriteJuBu()


        '打印计算说明
        Dim LF1 As String, Lpl As String = "", c4 As Double, A1 As Long, PAN, PAB, PA2 As Double
        Dim bT As Double, r3 As Double
        Dim strHz As String = ""
        Dim Aln0, Aln1 As Double
        Dim eD, d1, Ab As Double, FG, Fgi As Long, EdBL, L2 As Long, Ld1 As Long, Ld2 As Long
        Dim p1 As Long, p2 As Long, P As Long
        Dim c5 As Integer, r2 As Double, PLX, StPD, StrFy As String, StrFy1 As String
        Dim fa1, z As Double, fyy, M1, v1 As Double  '材料强度设计值
        Dim PNO1 As Long, VClassIN As Integer, kk As Long

        '取值
        StPD = getdata(FindValue("局部截面参数", ""))
        ' StPD is a comma-separated record. Its first field is the section type code, and that
        ' code decides which later fields hold the dimensions and areas.
        PLX = getdata(FindValue("局部截面说明", ""))
        '方形、矩形面积

        r2 = c2dbl(getdata(FindValue("局部孔道凹槽部分面积", "")))
        ' The load is entered in kN and held in N, so every comparison with computed forces, which
        ' are in N, works in the same unit.
        fa1 = c2dbl(getdata(FindValue("局部局部压力设计值", ""))) * 1000     '局部压力设计值  (kN)
        ' c5 is an index passed to yTable, not the concrete grade itself. The grade printed as
        ' "C.." comes from yTable.GetConcreteDj(c5).
        c5 = Val(getdata(FindValue("局部混凝土强度等级", "")))
        Fgi = CInt(Val(getdata(FindValue("局部方格网沿L1方向的钢筋根数", ""))))
        FG = CInt(Val(getdata(FindValue("局部方格网沿L2方向的钢筋根数", ""))))
        EdBL = CInt(Val(getdata(FindValue("局部方格网沿L1方向的长度", ""))))
        L2 = CInt(Val(getdata(FindValue("局部方格网沿L2方向的长度", ""))))
        p1 = CInt(Val(getdata(FindValue("局部方格网沿L1方向的钢筋直径", ""))))
        p2 = CInt(Val(getdata(FindValue("局部方格网沿L2方向的钢筋直径", ""))))
        P = CInt(Val(getdata(FindValue("局部方格网网片间距", ""))))
        PNO1 = CInt(Val(getdata(FindValue("局部螺旋式配筋以内混凝土直径", ""))))    '螺旋式配筋以内混凝土直径
        Ld1 = CInt(Val(getdata(FindValue("局部螺旋式间接钢筋直径", "")))) '螺旋式间接钢筋直径
        Ld2 = CInt(Val(getdata(FindValue("局部螺旋式间接钢筋间距", "")))) '螺旋式间接钢筋间距
        ' Only the value 1 turns on the indirect-reinforcement branches. Any other value runs the
        ' plain section check alone.
        kk = CInt(Val(getdata(FindValue("局部是否考虑间接钢筋", "")))) '是否考虑间接钢筋
        VClassIN = Val(getdata(FindValue("局部螺旋式钢筋级别", "")))  '螺旋式钢筋级别

        StrFy1 = "" '转换后的强度等级
        '局部受压类型
        StrFy = GetSubStr(StPD, 1, ",")

        ' Circular types carry one dimension, so Al and Ab sit in fields 3 and 4. Rectangular
        ' types carry a and b, so Al and Ab sit in fields 4 and 5. Misreading this layout would
        ' swap areas with dimensions.
        If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
            LF1 = GetSubStr(StPD, 2, ",")
            A1 = CLng(GetSubStr(StPD, 3, ","))
            Ab = CLng(GetSubStr(StPD, 4, ","))
        Else
            LF1 = GetSubStr(StPD, 2, ",")
            Lpl = GetSubStr(StPD, 3, ",")
            A1 = CLng(GetSubStr(StPD, 4, ","))
            Ab = CLng(GetSubStr(StPD, 5, ","))
        End If

        ' c4 is βc and r3 is the design compressive strength fc. Both are looked up by the same
        ' concrete index and used in both checks.
        c4 = yTable.GetBetac(c5)
        r3 = yTable.GetFc1(c5) '混凝土轴心抗压强度(N / mm2)
        If kk = 1 Then
            '验算间接钢筋
            If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
                ' βl=sqrt(Ab/Al). Example: Ab=160000 and Al=40000 give 2.00.
                PAN = (Ab / A1) ^ 0.5
                ' The net bearing area Aln is Al less the duct or groove area r2, and it
                ' multiplies both capacity formulas.
                d1 = A1 - r2 '局部受压面积
                ' eD is the area of one spiral bar. Together with the core diameter and pitch it
                ' gives the volumetric ratio ρv=4Ass1/(dcor·s).
                eD = PI * Ld1 * Ld1 / 4
                ' Example: an 8 mm spiral has area 50.27 mm². With dcor=200 and s=50 this gives
                ' ρv=201.06/10000=0.0201.
                v1 = 4 * eD / (PNO1 * Ld2)
                ' Aln0 is the core area Acor. Capping it at Ab in the next line keeps
                ' βcor=sqrt(min(Acor,Ab)/Al) from exceeding βl.
                Aln0 = PI * PNO1 * PNO1 / 4
                Aln1 = Min(Aln0, Ab)
                PAB = (Aln1 / A1) ^ 0.5
                ' The α factor used in the capacity check is 1 up to grade 50. Above that it is
                ' interpolated between 1.0 at grade 50 and 0.85 at grade 80.
                If yTable.GetConcreteDj(c5) <= 50 Then
                    bT = 1
                Else
                    bT = GetInsertValue(50.0, 1.0, 80.0, 0.85, yTable.GetConcreteDj(c5))
                End If
                ' strHz is passed to DealSteel with the steel class, and its first comma field
                ' then serves as the grade key for Getfy.
                yTable.DealSteel(VClassIN, strHz)
                StrFy1 = GetSubStr(strHz, 1, ",")
                fyy = yTable.Getfy(StrFy1)

                ' The section limit 1.35βcβlfcAln is computed in N. Example: βc=1, βl=2, fc=14.3,
                ' Aln=40000 give 1544400 N. PA2 is overwritten later by the capacity value.
                PA2 = 1.35 * c4 * PAN * r3 * d1

            ElseIf StrFy = "ImgJbSy4" Or StrFy = "ImgJbSy5" Then
                PAN = (Ab / A1) ^ 0.5
                d1 = A1 - r2 '局部受压面积
                Aln0 = EdBL * L2 '钢筋网的面积
                M1 = PI * p1 * p1 / 4
                z = PI * p2 * p2 / 4
                ' Grid ratio ρv=(n1As1l1+n2As2l2)/(Acor·s), where Acor=l1×l2. Example: 5 bars of 8
                ' mm each way, l1=l2=300, s=50 give 150796/4500000=0.0335.
                v1 = (Fgi * M1 * EdBL + FG * z * L2) / (Aln0 * P)
                Aln1 = Min(Aln0, Ab)
                PAB = (Aln1 / A1) ^ 0.5

                If yTable.GetConcreteDj(c5) <= 50 Then
                    bT = 1
                Else
                    bT = GetInsertValue(50.0, 1.0, 80.0, 0.85, yTable.GetConcreteDj(c5))
                End If
                yTable.DealSteel(VClassIN, strHz)
                StrFy1 = GetSubStr(strHz, 1, ",")
                fyy = yTable.Getfy(StrFy1)

                PA2 = 1.35 * c4 * PAN * r3 * d1

            End If
        Else
            ' Without indirect reinforcement, only βl, Aln and the section limit are needed, and
            ' the report skips the ρv and βcor parts.
            PAN = (Ab / A1) ^ 0.5
            d1 = A1 - r2
            PA2 = 1.35 * c4 * PAN * r3 * d1
        End If

        ' Report output starts here, after every value has been computed.
        Call SetHead_2(False)
        Call WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        Call WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        Call WriteZWL("《混凝土结构设计规范》GB50010-2010", True, False)
        Dim ZC_ChNum As Integer    '中文序号  
        ZC_ChNum = 1
        ' ZC_ChNum numbers the parts. It is incremented before each optional part, so the
        ' numbering stays consecutive whichever branches run.
        Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 已知计算数据", False)
        Call InsertLineStringEx("", False)
        Call InsertStringEx("        混凝土强度等级C" & yTable.GetConcreteDj(c5) & "，f", False)
        Call WriteDownNote("c", False)
        Call InsertStringEx("=" & yTable.GetFc1(c5) & "N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertStringEx("，β", False)
        Call WriteDownNote("c", False)
        Call InsertStringEx("=" & c4, False)
        Call InsertLineStringEx("", False)
        Call InsertStringEx("        局部压力设计值：N=" & fa1 / 1000 & "kN", False)
        Call InsertLineStringEx("", False)
        '-------------------------------
        Call InsertLineStringEx("        局部受压类型：", False)
        Call WriteSpaceEx(20, False)
        ' With indirect reinforcement the sketch shows the bars (ImgJbSy9 for spiral, ImgJbSy8 for
        ' grid). Otherwise the sketch file is named directly by the type code.
        If kk = 1 Then
            If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "ImgJbSy9" & ".wmf", 100, 100, True, False)
            ElseIf StrFy = "ImgJbSy4" Or StrFy = "ImgJbSy5" Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "ImgJbSy8" & ".wmf", 100, 100, True, False)
            End If
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & StrFy & ".wmf", 100, 100, True, False) '图
        End If
        Call InsertLineStringEx("", False)
        '-----------
        If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
            Call InsertStringEx("        图中：d=" & LF1 & "mm,A", False)
        Else
            Call InsertStringEx("        图中：a=" & LF1 & "mm,b=" & Lpl & "mm,A", False)
        End If
        Call WriteDownNote("l", False)
        Call InsertStringEx("=" & A1 & "mm", False)
        Call WriteUpNote("2", False)
        Call InsertStringEx(",A", False)
        Call WriteDownNote("b", False)
        Call InsertStringEx("=" & Ab & "mm", False)
        Call WriteUpNote("2", False)
        Call InsertStringEx(",A", False)
        Call WriteDownNote("ln", False)
        Call InsertStringEx("=" & d1 & "mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)
        If kk = 1 Then
            '间接钢筋类型
            If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
                Call InsertStringEx("        间接钢筋内表面范围内混凝土直径：dcor=" & PNO1 & "mm", False)
                Call InsertStringEx("        面积：Acor=" & Format(Aln0, "0.00") & "mm", False)
                Call WriteUpNote("2", False)
                Call InsertLineStringEx("", False)
                Call InsertLineStringEx("        螺旋式间接钢筋直径：d=" & Ld1 & "mm", False)
                Call InsertLineStringEx("        螺旋式间接接钢筋间距：s=" & Ld2 & "mm", False)
            ElseIf StrFy = "ImgJbSy4" Or StrFy = "ImgJbSy5" Then
                Call InsertStringEx("        方格网式间接钢筋L1方向：l1=" & EdBL & "mm，n1=" & Fgi, False)
                Call InsertLineStringEx(",单根间接钢筋直径　d1=" & Format(p1, "0.0") & "mm", False)
                Call InsertStringEx("        方格网式间接钢筋L2方向：l2=" & L2 & "mm，n2=" & FG, False)
                Call InsertLineStringEx(",单根间接钢筋直径　d2=" & Format(p2, "0.0") & "mm", False)
                Call InsertLineStringEx("        方格网式间接钢筋间距：s=" & P & "mm", False)
            End If
        End If


        Call InsertLineStringEx("", False)
        ZC_ChNum = ZC_ChNum + 1
        Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 计算局部受压提高系数", False)
        Call InsertLineStringEx("", False)
        Call InsertStringEx("        ", False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "30007.01" & ".bmp", 100, 100, True, False) '公式图片
        ' Moves the caret of the rich-text control back two positions after the formula image, so
        ' the equation text that follows is written at that earlier position. Every formula image
        ' in this method is followed by the same step.
        frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 2
        Call InsertStringEx("=(" & Ab & "/" & A1 & ")", False)
        Call WriteUpNote("0.5", False)
        Call InsertLineStringEx("=" & Format(PAN, "0.00"), False)
        Call InsertLineStringEx("", False)
        If kk = 1 Then
            If StrFy = "ImgJbSy6" Or StrFy = "ImgJbSy7" Then
                Call InsertLineStringEx("        间接钢筋的局部受压承载力提高系数：", False)
                Call InsertStringEx("        ", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "30007.03" & ".bmp", 100, 100, True, False) '公式图片
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 2
                Call InsertStringEx("=(" & Format(Min(Aln0, Ab), "0.00") & "/" & A1 & ")", False)
                Call WriteUpNote("0.5", False)
                Call InsertLineStringEx("=" & Format(PAB, "0.00"), False)
                ' This note is printed only when Acor was actually capped, which matches the Min
                ' used for PAB.
                If Aln0 > Ab Then Call InsertLineStringEx("        注:由于Acor>Ab，所以上式中的Acor取Ab进行计算", False)

                Call InsertLineStringEx("", False)
                ZC_ChNum = ZC_ChNum + 1
                Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 计算局部受压体积配筋率", False)
                Call InsertLineStringEx("", False)
                Call InsertStringEx("        ", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "30007.02" & ".bmp", 100, 100, True, False) '公式图片
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 2
                Call InsertStringEx("=4×" & Format(eD, "0.00") & "/(" & PNO1 & "×", False)
                Call InsertStringEx(Ld2 & ")", False)
                Call InsertLineStringEx("=" & Format(v1, "0.0000"), False)
                Call InsertLineStringEx("", False)
            ElseIf StrFy = "ImgJbSy4" Or StrFy = "ImgJbSy5" Then
                Call InsertLineStringEx("        间接钢筋的局部受压承载力提高系数：", False)
                Call InsertStringEx("        ", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "30007.03" & ".bmp", 100, 100, True, False) '公式图片
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 2
                Call InsertStringEx("=(" & Format(Min(Aln0, Ab), "0.00") & "/" & A1 & ")", False)
                Call WriteUpNote("0.5", False)
                Call InsertLineStringEx("=" & Format(PAB, "0.00"), False)
                If Aln0 > Ab Then Call InsertLineStringEx("        注:由于Acor>Ab，所以上式中的Acor取Ab进行计算", False)
                Call InsertLineStringEx("", False)
                ZC_ChNum = ZC_ChNum + 1
                Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 计算局部受压体积配筋率", False)
                Call InsertLineStringEx("", False)
                Call InsertStringEx("        ", False)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "30007.04" & ".bmp", 100, 100, True, False) '公式图片
                frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 2
                Call InsertStringEx("=(" & Format(Fgi, "0") & "×" & Format(M1, "0.00") & "×" & EdBL & "+", False)
                Call InsertStringEx(Format(FG, "0") & "×" & Format(z, "0.00") & "×" & L2 & ")/(" & Format(Aln0, "0.00") & "×" & Format(P, "0") & ")", False)
                Call InsertLineStringEx("=" & Format(v1, "0.0000"), False)
                Call InsertLineStringEx("", False)
            End If
        End If

        ZC_ChNum = ZC_ChNum + 1
        Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 验算截面限制条件", False)

        Call InsertLineStringEx("", False)
        Call InsertStringEx("        ", False)
        Call InsertStringEx("1.35β", False)
        Call WriteDownNote("c", False)
        Call InsertStringEx("β", False)
        Call WriteDownNote("l", False)
        Call InsertStringEx("f", False)
        Call WriteDownNote("c", False)
        Call InsertStringEx("A", False)
        Call WriteDownNote("ln", False)
        Call InsertStringEx("=1.35×" & c4 & "×" & Format(PAN, "0.000") & "×" & r3 & "×" & d1 & "=" & Format(PA2, "0.00") & "N", False)

        ' Equality passes. When the check fails, the message suggests a larger bearing area or a
        ' stronger concrete, and gblnOpt is cleared.
        If PA2 >= fa1 Then
            Call InsertLineStringEx("≥" & fa1 & "N", False)

            Call WriteW("截面验算满足要求!", True, True, False)
        Else
            Call InsertLineStringEx("<" & fa1 & "N", False)
            Call WriteW("截面验算不满足要求，请加大受压区的尺寸，或提高混凝土强度等级!", False, True, True)
            gblnOpt = False
        End If
        Call InsertLineStringEx("", False)
        ' The capacity uses 0.9(βcβlfc+2αρvβcorfy)Aln, where α is bT. It is computed even when the
        ' check below is skipped.
        If kk = 1 Then
            '局部受压承载力计算
            PA2 = 0.9 * (c4 * PAN * r3 + 2 * bT * PAB * v1 * fyy) * d1

            ZC_ChNum = ZC_ChNum + 1
            Call WriteT2("    (" & Change2Num(ZC_ChNum) & ") 验算局部受压承载力", False)
            Call InsertLineStringEx("", False)
            ' The capacity check is printed only when the core area covers the loaded area (Acor ≥
            ' Al). Otherwise the report states that no check is needed and gblnOpt is left
            ' unchanged.
            If Aln0 >= A1 Then
                Call InsertStringEx("        ", False)
                Call InsertStringEx("0.9(β", False)
                Call WriteDownNote("c", False)
                Call InsertStringEx("β", False)
                Call WriteDownNote("l", False)
                Call InsertStringEx("f", False)
                Call WriteDownNote("c", False)
                Call InsertStringEx("+2αρ", False)
                Call WriteDownNote("v", False)
                Call InsertStringEx("β", False)
                Call WriteDownNote("cor", False)
                Call InsertStringEx("f", False)
                Call WriteDownNote("y", False)
                Call InsertStringEx(")A", False)
                Call WriteDownNote("ln", False)
                Call InsertLineStringEx("", False)
                Call InsertLineStringEx("", False)
                Call InsertStringEx("              ", False)
                Call InsertLineStringEx("=0.9×(" & c4 & "×" & Format(PAN, "0.000") & "×" & r3 & "+2×" & Format(bT, "0.00") & "×" & Format(v1, "0.0000") & "×" & Format(PAB, "0.00") & "×" & Format(fyy, "0.00") & ")×" & Format(d1, "0.00"), False)
                Call InsertLineStringEx("", False)
                Call InsertStringEx("              =" & Format(PA2, "0.00") & "N=" & Format(PA2 / 1000, "0.00") & "kN", False)
                If PA2 >= fa1 Then
                    Call InsertLineStringEx("≥" & Format(fa1, "0.00") & "N", False)
                    Call WriteW("局部受压承载力验算满足要求!", True, True, False)
                Else
                    Call InsertLineStringEx("<" & Format(fa1, "0.00") & "N", False)
                    Call WriteW("局部受压承载力验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                Call WriteW("        由于A" & "&cor&" & "=" & Format(Aln0, "0.00") & "mm#2#≤" & "A" & "&1&=" & Format(A1, "0.00") & "mm#2#，所以无需进行承载力验算!", True, True, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks formwork props. With type 1 it checks a telescopic steel tube for stability with and
    ''' without joint slack, pin shear and tube-wall bearing at the pin. Otherwise it checks a
    ''' timber prop for strength and stability. Section data for the two steel tube models are fixed
    ''' numbers in the code, and only the loads, lengths and strengths come from input. Each failed
    ''' check clears gblnOpt.
    ''' </summary>
    Private Sub WriteGangMu()
        '计算公式
        Dim fc, A, M, Φ1, A1, A2 As Double
        Dim fy, q As Double
        Dim Lx, Ly, fT, Ndb, Idb, r1 As Double
        Dim r3, r6, r As Double
        Dim E, Ix1, Ix2, rx1, rx2, D1, D2, t, n, Ux, LAx, Φ_X, Ag, Wi, Nea, σ1, LAy, Φ_Y, σ2, N1, N2 As Double
        Dim Ad, L0i, Ld, σmax As Double
        Dim LJ As Integer, DJ As Integer, Lnum, Gnum As Integer, Inum As Integer


        '=====================钢木立柱====================================

        r = c2dbl(getdata(FindValue("钢木立杆压力设计值", "")))
        r6 = c2dbl(getdata(FindValue("钢木立杆立杆截面直径", "")))
        Lx = c2dbl(getdata(FindValue("钢木立杆立杆截面长", "")))
        Ly = c2dbl(getdata(FindValue("钢木立杆立杆截面宽", "")))
        fc = c2dbl(getdata(FindValue("钢木立杆抗压强度", "")))
        Ndb = c2dbl(getdata(FindValue("钢木立杆杆件计算长度", "")))
        r1 = c2dbl(getdata(FindValue("钢木立杆插销直径", "")))
        r3 = c2dbl(getdata(FindValue("钢木立杆钢插销抗剪", "")))
        fT = c2dbl(getdata(FindValue("钢木立杆钢插销抗压", "")))
        Inum = Val(getdata(FindValue("钢木立杆立杆截面形式", "")))
        LJ = Val(getdata(FindValue("钢木立杆立杆类型", "")))
        DJ = Val(getdata(FindValue("钢木立杆树种强度等级", "")))
        Gnum = Val(getdata(FindValue("钢木立杆钢管支柱型号", "")))
        Lnum = Val(getdata(FindValue("钢木立杆钢材型号", "")))


        ' Only type 1 takes the steel branch, and every other value is treated as timber.
        If LJ = 1 Then
            E = 206000
            ' Steel grade index 0 to 3 selects fy 215, 310, 350 or 380 N/mm². Any other index
            ' leaves fy at zero.
            Select Case Lnum
                Case 0
                    fy = 215
                Case 1
                    fy = 310
                Case 2
                    fy = 350
                Case 3
                    fy = 380
            End Select
            ' Gnum 0 picks the first tube pair and every other value picks the second. Ix1, rx1
            ' and D1 belong to the inner tube; Ix2, rx2 and D2 to the outer tube.
            If Gnum = 0 Then
                Ix1 = 93200
                Ix2 = 185100
                rx1 = 20.6
                rx2 = 16.4
                D1 = 48.6
                D2 = 60.5
                t = 2.4
            Else
                Ix1 = 92800
                Ix2 = 173800
                rx1 = 20.4
                rx2 = 16.1
                D1 = 48
                D2 = 60
                t = 2.5
            End If
            ' Example with the first pair: n=185100/93200=1.986 and μ=sqrt(2.986/2)=1.222. With
            ' L0=3000, λx=1.222×3000/20.6=178.0.
            n = Ix2 / Ix1
            Ux = ((1 + n) / 2) ^ 0.5
            LAx = Ux * Ndb / rx1
            Φ_X = yTable.Getφ1(LAx, fy)
            ' This is the gross area of the inner tube, π(D1−t)t. For the first pair,
            ' π×46.2×2.4=348.34 mm².
            Ag = 2 * PI * (D1 / 2 - t / 2) * t
            ' The eccentric moment takes the axial load at half the outer tube diameter, e.g.
            ' N×60.5/2.
            M = r * D2 / 2
            ' Section modulus of the inner tube, π(D1⁴−(D1−2t)⁴)/(32D1), used in the bending term
            ' of the stability stress.
            Wi = PI * (D1 ^ 4 - (D1 - t * 2) ^ 4) / (32 * D1)
            ' Euler load π²EA/λx². If λx is zero this divides by zero.
            Nea = PI * PI * E * Ag / (LAx * LAx)
            σ1 = r / (Φ_X * Ag) + M / (Wi * (1 - 0.8 * r / Nea))
            ' This second check uses the outer tube's radius rx2 and no μ factor, so λ=L0/rx2. The
            ' stability factor is looked up again for that λ.
            LAy = Ndb / rx2
            Φ_Y = yTable.Getφ1(LAy, fy)
            σ2 = r / (Φ_Y * Ag)
            ' The pin net area An=πd²/4. The shear capacity 2Anfvb counts two shear planes.
            A1 = PI * r1 * r1 / 4
            N1 = 2 * A1 * r3
            ' Bearing area of the two pin holes in the tube wall, 2dt.
            A2 = 2 * r1 * t
            N2 = A2 * fT
            If LJ = 0 Then
                Call WriteT1("木立柱计算", False)
            Else
                Call WriteT1("工具式钢管立柱计算", False)
            End If

            Call InsertLineStringEx("    依据<<建筑施工模板安全技术规程>>（JGJ 162-2008)", False)

            Call WriteT2("一、钢管立柱稳定性验算：", False)
            Call WriteT3("A、立柱考虑插管与套管之间松动影响时，依据规范公式5.2.5-9验算", False)
            Call WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "5" & ".bmp", 100, 100, True, False) '位图文件
            Call InsertLineStringEx("式中  N——所计算杆件的轴心压力设计值(N)；", False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("&x&——弯矩作用平面内的轴心受压杆件稳定系数根据", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("&x&和钢材屈服强度f&y&查表得；", True, False)
            Call WSpace(3, False)
            InsertLineStringEx("A——钢管毛截面面积；", False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 2, False)
            Call WriteS_U_D("&mx&——等效弯矩系数，取1.0；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("M&x&——弯矩作用平面内偏心弯矩值(N.mm)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("W&1x&——弯矩作用平面内较大压力的毛截面抵抗矩(N.mm)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("N&EX&——欧拉临界力", True, False)

            Call InsertLineStringEx("计算过程如下：", False)
            Call WSpace(3, False)
            Call WriteS_U_D("n=I&x2&/I&x1&=" & Ix2 & "/" & Ix1 & "=" & Format(n, "0.00"), True, False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 22, False)
            Call WriteS_U_D("=[(1+n)/2]#0.5#=[(1+" & Format(n, "0.00") & ")/2]#0.5#=" & Format(Ux, "0.00"), True, False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("&x&=", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 22, False)
            Call WriteS_U_D("L&0&/i&2&=" & Format(Ux, "0.00") & "×" & Ndb & "/" & rx1 & "=" & Format(LAx, "0.000"), True, False)
            Call InsertStringEx("依据", False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("&x&和fy查规范附录D表得", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("&x&=" & Format(Φ_X, "0.000"), True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("W&1x&=3.14×(" & D1 & "#4#-" & D1 - 2 * t & "#4#)/(32×" & D1 & ")=" & Format(Wi, "0.00") & "mm#3#", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("N&EX&=", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 19, False)
            Call WriteS_U_D("#2#EA/", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            ' π² is printed as a fixed 9.87, while Nea squares the PI constant. The printed
            ' product can therefore differ slightly from the printed result.
            Call WriteS_U_D("&x&#2#=" & Format(9.86960406437476, "0.00") & "×" & E & "×" & Format(Ag, "0.00") & "/" & Format(LAx, "0.000") & "#2#=" & Format(Nea, "0.00") & "N", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("M&x&=N*d/2=" & r & "×" & D2 & "/2=" & Format(M, "0.00") & "N.m", True, False)
            Call WSpace(3, False)
            Call InsertStringEx("N/", False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("&x&A+", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 2, False)
            Call WriteS_U_D("&mx&M&x&/[W&1x&(1-0.8×N/N&EX&)]=" & r & "/(" & Format(Φ_X, "0.000") & "×" & Format(Ag, 0) & ")", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("      +1.0×" & Format(M, "0.00") & "/[" & Format(Wi, "0.00") & "×(1-0.8×" & r & "/" & Format(Nea, "0.00") & ")]=" & Format(σ1, "0.00"), False, False)
            ' The stress must not exceed fy; equality passes.
            If σ1 > fy Then
                Call WriteS_U_D(">f=" & fy & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("钢管立柱稳定性不满足要求!", False, True, True)
                gblnOpt = False
            Else
                Call WriteS_U_D("≤f=" & fy & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("钢管立柱稳定性满足要求!", True, True, False)
            End If
            Call WriteT3("B、在插销接头处，当设有钢管扣件式的纵横向水平拉条时，依据规范公式5.2.5-10验算", False)
            Call WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "6" & ".bmp", 100, 100, True, False) '位图文件

            Call InsertLineStringEx("计算过程如下：", False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("=L&0&/i&1&=" & Ndb & "/" & rx2 & "=" & Format(LAy, "0.000"), True, False)
            Call InsertStringEx("依据", False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("&x&和fy查规范附录D表得", False, False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("&x&=" & Format(Φ_Y, "0.000"), True, False)
            Call WSpace(3, False)
            Call InsertStringEx("N/", False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("A=" & r & "/(" & Format(Φ_Y, "0.000") & "×" & Format(Ag, "0.00") & ")=" & Format(σ2, "0.00"), False, False)
            If σ2 > fy Then
                Call WriteS_U_D(">f=" & fy & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销街头处立柱稳定性不满足要求!", False, True, True)
                gblnOpt = False
            Else
                Call WriteS_U_D("≤f=" & fy & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销街头处立柱稳定性满足要求!", True, True, False)
            End If
            Call WriteT2("二、插销抗剪计算：", False)
            Call InsertLineStringEx("插销抗剪，依据规范公式5.2.5-11算", False)
            Call WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "7" & ".bmp", 100, 100, True, False) '位图文件
            Call WriteS_U_D("式中  f&v&#b#——钢插销抗剪强度设计值，取" & r3 & "N/mm#2#", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("A&n&——钢插销的净截面面积；A&n&=" & Format(A1, "0.00") & "mm#2#", True, False)
            Call InsertLineStringEx("计算过程如下：", False)
            Call WSpace(3, False)

            Call WriteS_U_D("2A&n&f&v&#b#=2×" & Format(A1, "0.00") & "×" & r3 & "=" & Format(N1, "0.00"), False, False)
            ' Pin shear passes only when capacity is strictly greater than N, and equality is
            ' reported as failing.
            If N1 > r Then
                Call WriteS_U_D(">N=" & r & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销抗剪满足要求!", True, True, False)
            Else
                Call WriteS_U_D("≤N=" & r & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销抗剪不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call WriteT2("三、插销处钢管壁端面承压计算：", False)
            Call InsertLineStringEx("插销处钢管壁端面承压，依据规范公式5.2.5-12验算", False)
            Call WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "8" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteS_U_D("式中  f&c&#b#——插销孔处管壁端承压强度设计值，取" & fT & "N/mm#2#", True, False)
            Call WSpace(3, False)

            Call WriteS_U_D("A&c&&b&——两个插孔处管壁承压面积；A&c&#b#=2dt=2×" & r1 & "×" & t & "=" & Format(A2, "0.00") & "mm#2#", True, False)
            Call InsertLineStringEx("计算过程如下：", False)
            Call WSpace(3, False)

            Call WriteS_U_D("f&c&#b#A&c&#b#=" & fT & "×" & Format(A2, "0.00") & "=" & Format(N2, "0.00"), False, False)

            If N2 > r Then
                Call WriteS_U_D(">N=" & r & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销处断面承压满足要求!", True, True, False)
            Else
                Call WriteS_U_D("≤N=" & r & "N/mm#2#", True, False)
                Call WSpace(3, False)
                WriteW("插销处断面承压不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            ' Section type 0 is round: A=πd²/4 and I=πd⁴/64, which gives i=d/4. Otherwise it is
            ' rectangular with I=Ly·Lx³/12, bending about the axis across Lx.
            If Inum = 0 Then
                A = PI * (r6 ^ 2) / 4
                Idb = PI * (r6 ^ 4) / 64
            Else
                A = Lx * Ly
                Idb = Ly * (Lx ^ 3) / 12
            End If
            ' The same gross area serves as both the net area in the strength check and A0 in the
            ' stability check.
            Ad = A
            q = r / A
            ' Example: d=100 gives i=sqrt(4908738/7853.98)=25.0. With L0=3000 that is λ=120.
            L0i = (Idb / Ad) ^ 0.5
            Ld = Ndb / L0i
            ' Wood class 0 uses 3000/λ² above λ=75 and 1/(1+(λ/80)²) otherwise. The other class
            ' uses 2800/λ² above 91 and 1/(1+(λ/65)²). Example: λ=120 gives 0.208 or 0.194.
            If DJ = 0 Then
                If (Ld > 75) Then
                    Φ1 = 3000 / (Ld ^ 2)
                Else

                    Φ1 = 1 / (1 + (Ld / 80) ^ 2)
                End If
            Else
                If (Ld > 91) Then
                    Φ1 = 2800 / (Ld ^ 2)
                Else
                    Φ1 = 1 / (1 + (Ld / 65) ^ 2)
                End If
            End If

            σmax = r / (Φ1 * Ad)

            Call WriteT1("木立杆计算", False)

            Call InsertLineStringEx("    依据<<建筑施工模板安全技术规程>>（JGJ 162-2008)", False)


            Call WriteT2("一、木立杆强度计算：", False)
            Call InsertLineStringEx("木立杆强度，依据规范5.2.5条，按下式验算", False)
            Call WSpace(3, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "1" & ".bmp", 100, 100, True, False) '位图文件

            Call InsertLineStringEx("式中  N——轴心压力设计值(N)；", False)
            Call WSpace(3, False)
            Call WriteS_U_D("A&n&——木立柱受压杆件的净截面面积(mm#2#)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("f&c&——木材顺纹抗压强度设计值(N/mm#2#)。", True, False)
            Call InsertLineStringEx("经过计算得：", False)
            Call WSpace(3, False)
            Call WriteS_U_D("σ&c&=N/A&n&=" & r & "/" & A & "=" & Format(q, "0.00") & "N/mm#2#", True, False)
            ' The strength check passes when σ equals fc.
            If q > fc Then
                WriteW("立杆的计算强度大于fc=" & fc & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            Else
                WriteW("立杆的计算强度不大于fc=" & fc & "N/mm#2#,满足要求!", True, True, False)
            End If
            Call WriteT2("二、木立杆稳定性计算：", False)
            Call InsertLineStringEx("木立杆稳定性，依据规范5.2.5条，按下式验算", False)
            Call WSpace(3, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "2" & ".bmp", 100, 100, True, False) '位图文件

            Call WriteS_U_D("式中  A&0&——木立柱跨中毛截面面积(mm#2#)；", True, False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call InsertStringEx("——轴心受压杆件稳定系数，根据长细比", False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("按下式计算：", True, False)
            Call WSpace(3, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "3" & ".bmp", 100, 100, True, False) '位图文件
            Call WSpace(3, False)
            ' The formula image chosen here must follow the same class and λ limits as the
            ' computation above, or the printed formula will not match the value.
            If DJ = 0 Then
                If (Ld > 75) Then

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "4b" & ".bmp", 100, 100, True, False) '位图文件
                Else


                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "4a" & ".bmp", 100, 100, True, False) '位图文件
                End If
            Else
                If (Ld > 91) Then

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "4d" & ".bmp", 100, 100, True, False) '位图文件
                Else

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "30" & "." & "0" & "." & "4c" & ".bmp", 100, 100, True, False) '位图文件
                End If
            End If
            Call WriteS_U_D("其中  L&0&——木立柱受压杆件的计算长度(mm)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("i——木立柱受压杆件的回转半径(mm)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("I——受压杆件毛截面惯性矩(mm#4#)；", True, False)
            Call WSpace(3, False)
            Call WriteS_U_D("A——杆件毛截面面积(mm#2#)；", True, False)
            Call InsertLineStringEx("计算过程如下：", False)
            Call WSpace(3, False)
            Call WriteS_U_D("i=(I/A)#0.5#=(" & Format(Idb, "0.0") & "/" & Format(Ad, "0.0") & ")#0.5#=" & Format(L0i, "0.0") & "mm", True, False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 7, False)
            Call WriteS_U_D("=L&0&/i=" & Ndb & "/" & Format(L0i, "0.0") & "=" & Format(Ld, "0.00"), True, False)
            Call WSpace(3, False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            If DJ = 0 Then
                If (Ld > 75) Then
                    InsertStringEx("=3000/", False)
                    PowerBmp.InsertLaDing(app.Path & "/", 7, False)
                    Call WriteS_U_D("#2#=3000/" & Format(Ld, "0.00") & "#2#=" & Format(Φ1, "0.000"), True, False)
                Else
                    InsertStringEx("=1/[1+(", False)
                    PowerBmp.InsertLaDing(app.Path & "/", 7, False)
                    Call WriteS_U_D("/80)#2#]=1/[1+(" & Format(Ld, "0.00") & "/80)#2#]=" & Format(Φ1, "0.000"), True, False)
                End If
            Else
                If (Ld > 91) Then
                    InsertStringEx("=2800/", False)
                    PowerBmp.InsertLaDing(app.Path & "/", 7, False)
                    Call WriteS_U_D("#2#=2800/" & Format(Ld, "0.00") & "#2#=" & Format(Φ1, "0.000"), True, False)
                Else
                    InsertStringEx("=1/[1+(", False)
                    PowerBmp.InsertLaDing(app.Path & "/", 7, False)
                    Call WriteS_U_D("/65)#2#]=1/[1+(" & Format(Ld, "0.00") & "/65)#2#]=" & Format(Φ1, "0.000"), True, False)
                End If
            End If
            Call WSpace(3, False)
            Call InsertStringEx("N/", False)
            PowerBmp.InsertLaDing(app.Path & "/", 21, False)
            Call WriteS_U_D("A&0&=" & r & "/(" & Format(Φ1, "0.000") & "×" & Format(Ad, "0.00") & ")=" & Format(σmax, "0.00"), False, False)

            ' The stability check passes when the stress equals fc; a failure clears gblnOpt.
            If σmax > fc Then
                Call WriteS_U_D(">f&c&=" & fc & "N/mm#2#", False, False)
                WriteW("木立杆稳定性不满足要求!", False, True, True)
                gblnOpt = False
            Else
                Call WriteS_U_D("≤f&c&=" & fc & "N/mm#2#", False, False)
                WriteW("木立杆稳定性满足要求!", True, True, False)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Checks punching shear of a slab without shear reinforcement. It reads the load, slab depth,
    ''' cover, loaded-area sides, prestress and column position, and derives h0, um, βs, η and βh.
    ''' It then compares ηum·h0(0.7βhft+0.25σpc,m) with the load in N. A result not greater than the
    ''' load clears gblnOpt.
    ''' </summary>
    Private Sub WriteChongQie()

        Dim Φ, Φ4, Φ3, Fl As Double
        Dim Acor As Double, hb As Long
        Dim ZWL_ChNum As Integer, hl As Long
        Dim bm As Long, Φs, an, Φ2 As Double, h0, d2 As Long, Rt As Double
        Dim r As String
        Dim PX_ As Integer ' 冲切  局部冲切
        Dim DjNum As Integer   '砼设计强度号
        Dim ColumnType1 As Integer   '柱类型
        Dim Kc As Double, ft As Double

        r = ""

        Fl = c2dbl(getdata(FindValue("冲切局部荷载设计值Fl", "")))  ' Fl
        ' hb, d2, bm and h0 are Longs, so decimal inputs are rounded to whole millimetres on
        ' assignment.
        hb = c2dbl(getdata(FindValue("冲切楼板截面高度h", ""))) 'h

        d2 = c2dbl(getdata(FindValue("冲切局部荷载边长a", "")))
        bm = c2dbl(getdata(FindValue("冲切局部荷载边长b", "")))        'bm:
        Φ2 = c2dbl(getdata(FindValue("冲切混凝土有效预压力加权平均值", "")))         ''砼有效预压力加权平均值
        ' Despite its name, h0 holds the concrete cover. The effective depth is hl.
        h0 = c2dbl(getdata(FindValue("冲切楼板混凝土保护层厚度", "")))           '混凝土保护层'mm'

        PX_ = Val(getdata(FindValue("冲切冲切类型", ""))) '冲切类型
        DjNum = Val(getdata(FindValue("冲切混凝土强度等级", "")))
        ColumnType1 = Val(getdata(FindValue("冲切柱类型", ""))) '柱类型

        ' The effective depth is slab depth minus cover, e.g. 200−20=180 mm. The report prints
        ' this value as h0.
        hl = hb - h0
        ' Column position 0, 1 or 2 gives αs 40, 30 or 20 with its location text. Any other value
        ' leaves αs at zero and the text empty.
        If ColumnType1 = 0 Then
            Φs = 40  '40--柱楼板中部.
            r = "楼板跨中"
        Else
            If ColumnType1 = 1 Then
                Φs = 30 '30--柱楼板边缘
                r = "楼板边缘"
            Else
                If ColumnType1 = 2 Then
                    Φs = 20 '20--柱楼板角部
                    r = "楼板角部"
                End If
            End If

        End If

        ' βs is the long/short side ratio, never below 2. Example: 400×400 gives 2, while 900×300
        ' gives 3 and so η1=0.4+1.2/3=0.8.
        an = Max(2, (Max(d2, bm) / Min(d2, bm)))

        ' um as printed in the report: (a + b + 2·h0)×2. With a=b=400 and h0=180 it is
        ' (400+400+360)×2=2320 mm.
        Acor = (d2 + bm + 2 * hl) * 2

        Φ3 = 0.4 + 1.2 / an     '   φ3=0.4+1.2/βs
        Φ4 = 0.5 + Φs * hl / (4 * Acor)    '   φ4=0.5+ασs×h0/(4×Um)
        Φ = Min(Φ3, Φ4)     '取η=min(η1,η2)
        '//---------------------------------------------------------------------------

        If hb <= 800 Then                                             ' h(<=800)时取hs=1.0
            ' βh is 1.0 up to 800 mm depth and 0.9 from 2000 mm. In between it is interpolated
            ' linearly, as the report text states, so h=1400 gives 0.95.
            Kc = 1
        ElseIf hb >= 2000 Then                                       ' h(>=2000)时，取hs=0.9  ，中间按内插法
            Kc = 0.9
        Else
            Kc = GetInsertValue(800.0, 1.0, 2000.0, 0.9, hb)      ' 用内插法取值
        End If

        ' ft is looked up by the text key "C" plus the grade, not by the raw index DjNum.
        ft = yTable.GetFt("C" & yTable.GetConcreteDj(DjNum))

        ' Punching capacity in N: η·um·h0·(0.7βh·ft + 0.25σpc,m). Worked case: a=b=400, h=200 and
        ' cover 20 give h0=180 and um=2320. η is min(1.0, 1.28)=1.0. With ft=1.43 and σpc,m=0,
        ' Rt=1.0×2320×180×1.001=418017.6 N, about 418.0 kN.
        Rt = Φ * Acor * hl * (0.7 * Kc * ft + 0.25 * Φ2)
        Call SetHead_2(False)
        Call WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        Call WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        Call WriteZWL("《混凝土结构设计规范》GB50010-2010", True, False)
        ZWL_ChNum = 1
        Call WriteT2(Change2Num(ZWL_ChNum) & " 已知计算数据", False)
        Call InsertStringEx("混凝土强度等级C" & yTable.GetConcreteDj(DjNum) & "，f", False)
        Call WriteDownNote("t", False)
        Call InsertStringEx("=" & Format(ft, "0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)

        If PX_ = 0 Then

            Call WriteS_U_D("局部荷载设计值F&l&=" & Fl & "kN", True, False)       ' Fl
        Else
            Call WriteS_U_D("集中反力设计值F&l&=" & Fl & "kN", True, False)
        End If
        Call InsertLineStringEx("截面高度h=" & hb & "mm", False)
        If PX_ = 0 Then
            Call InsertLineStringEx("局部荷载边长a=" & d2 & "mm", False)
            Call InsertLineStringEx("局部荷载边长b=" & bm & "mm", False)
        Else
            Call InsertLineStringEx("集中反力作用边长a=" & d2 & "mm", False)
            Call InsertLineStringEx("集中反力作用边长b=" & bm & "mm", False)
        End If
        ' This line prints the cover value read from input, not the effective depth.
        Call InsertLineStringEx("混凝土保护层厚度d=" & h0 & "mm", False)

        Call WriteS_U_D("临界截面周长上两个方向混凝土有效预压应力按长度加权平均值σ&pc,m&=" & Φ2 & "N/mm#2#", True, False)

        ZWL_ChNum = ZWL_ChNum + 1

        Call InsertLineStringEx("", False)
        Call WriteT2(Change2Num(ZWL_ChNum) & " 计算简图如下：", False)

        If PX_ = 0 Then
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "CQ_A.bmp", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "CQ_B.bmp", 100, 100, True, False)
        End If

        ZWL_ChNum = ZWL_ChNum + 1


        Call InsertLineStringEx("", False)
        Call WriteT2(Change2Num(ZWL_ChNum) & " 冲切计算", False)
        Call InsertLineStringEx("局部荷载或集中荷载反力作用下不配箍筋或弯起钢筋的板，其受冲切承载力按下式验算：", False)
        Call WSpace(3, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CQ_1" & ".bmp", 100, 100, True, False)

        Call InsertStringEx("式中 ", False)
        PowerBmp.InsertLaDing(app.Path & "/", 2, False)
        Call WriteS_U_D("&h&－－截面高度系数：当h≤800mm时，取1.0；当h≥2000mm时，取0.9，其间按线形内插法取用，本例取" & Kc & "；", True, False)

        Call InsertStringEx("系数η，应按下式两个公式计算，并取其较小值：", False)
        Call WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CQ_2.bmp", 100, 100, True, False)
        Call WSpace(3, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CQ_3" & ".bmp", 100, 100, True, False)

        Call WriteS_U_D("式中 u&m&－－临界截面的周长：距离局部荷载作用面积周边h&0&/2处板垂直截面的最不利周长；", True, False)

        Call WSpace(3, False)
        If PX_ = 0 Then
            Call WriteS_U_D("β&s&－－局部荷载作用面积为矩形时的长边与短边尺寸比值，当其小于2时，取2,本例取" & an & "；", True, False)
        Else
            Call WriteS_U_D("β&s&－－集中反力作用面积为矩形时的长边与短边尺寸比值，当其小于2时，取2,本例取" & an & "；", True, False)
        End If
        Call WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path & "/", 1, False)
        Call WriteS_U_D("&s&－－板结构中局部荷载位置的影响系数，本例为" & r & ",其值取" & Φs & "；", True, False)

        Call InsertLineStringEx("计算得：", False)
        ' The report labels hl as h0 here, so its "h0" is the effective depth rather than the
        ' cover variable of the same name.
        Call WriteS_U_D("    u&m&=(a+b+2h&0&)×2=(" & d2 & "+" & bm & "+2×" & hl & ")×2=" & Acor & "mm", True, False)

        Call WSpace(3, False)

        Call WriteS_U_D("η&1&=0.4+1.2/", False, False)
        Call WriteS_U_D("β&s&=0.4+1.2/" & an & "=" & Format(Φ3, "###0.000"), True, False)
        Call WSpace(3, False)

        Call WriteS_U_D("η&2&=0.5+", False, False)
        Call WriteS_U_D("α&s&h&0&/4u&m&=0.5+" & Φs & "×" & hl & "/(4×" & Acor & ")=" & Format(Φ4, "###0.000"), True, False)

        InsertStringEx("    所以，取η", False)
        Call WriteS_U_D("=" & Format(Φ, "###0.000"), True, False)

        Call WSpace(3, False)

        Call WriteS_U_D("(0.7β&h&f&t&+0.25", False, False)

        Call WriteS_U_D("σ&pc,m&)", False, False)
        ' Rt/1000 is printed unformatted, so the kN figure can show many decimals.
        Call WriteS_U_D("ηu&m&h&0&=(0.7×" & Kc & "×" & Format(ft, "0.00") & "+0.25×" & Φ2 & ")×" & Format(Φ, "###0.000") & "×" & Acor & "×" & hl & "=" & Rt / 1000 & "kN", True, False)
        Call InsertStringEx("", False)
        ' Fl is in kN and Rt in N, so Fl is scaled by 1000. Capacity equal to the load counts as
        ' failing.
        If Rt > Fl * 1000 Then
            Call WriteW("由于上式计算结果" & Rt / 1000 & "kN>Fl=" & Fl & "kN,", True, False, False)
            Call WriteW("所以满足要求！", True, True, False)
        Else
            Call WriteW("由于上式计算结果" & Rt / 1000 & "kN≤Fl=" & Fl & "kN,", False, False, False)
            Call WriteW("冲切计算不满足要求！", False, True, True)
            gblnOpt = False
        End If

    End Sub

End Class
