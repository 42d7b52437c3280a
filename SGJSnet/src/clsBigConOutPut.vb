Imports System.IO
Imports ZalvaNo.Platform.FormSys

''' <summary>
''' Writes the crack-control calculation reports. Each report first stores its results with SetValue
''' and then prints them back through getdata, so the stored keys and the text share the same
''' rounding. Keys such as 结果E, 结论 and 该龄期的抗拉强度 are reused by several reports, so they hold whatever
''' the last report stored.
''' </summary>
Public Class clsBigConOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Shared by every report. Pow_InsertBmpFile places formula images whose file names are built
    ''' from strBmpPath. InsertLaDing places a symbol chosen by an index number from a folder under
    ''' app.path.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private strDataPath As String '工作目录
    ''' <summary>
    ''' Both entry methods set this before any report runs. Every formula image in the reports is
    ''' loaded from this value followed by a fixed file name such as 6.1.0.bmp.
    ''' </summary>
    Private strBmpPath As String '配置目录
    Private DJSGtem As Integer    '记录出现了多少单级沉降
    Private strFileName As String  '变形属性中出现的筑岛和堆载下沉值的单元号EX:9|12|13
    Private intFileNum As Integer '沉降单元的个数
    Private strPara As String
    Private mclsForm As Object

    ''' <summary>
    ''' Entry point for the three calculation reports. Both paths are stored in fields first,
    ''' because the report routines take no parameters and read strBmpPath directly. clsForm is
    ''' typed Object, so its Name property is resolved by late binding when the Select runs.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        '根据窗体格式调用不同的方法输出

        Dim i As Integer
        Dim mlngRecNum As Long '记录数
        Dim frmTmp As Object
        ' Image files are found by appending fixed names to this path, so it has to end with a
        ' path separator.
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path

        ' The report is chosen by form name, compared without regard to case. Any other name
        ' writes nothing.
        Select Case UCase(clsForm.Name)
            ' External-restraint report. It computes one stress per stage between listed ages and
            ' sums the stages.
            Case "FRMSLITWYSHCONTROL"
                Call WriteSlitWYSHControl()
            ' Self-restraint report. It has two layouts, chosen by the 混凝土规范选择 value.
            Case "FRMSLITCONTROL"
                Call WriteSlitControl()
            ' Pre-pour report, built on a single combined temperature difference.
            Case "FRMSLITWYSQCONTROL"
                Call WriteSlitWYSQControl()
        End Select
    End Sub
    '修改
    Public Sub WriteBook1(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal strNum As String)
        '根据窗体格式调用不同的方法输出
        strBmpPath = strCFG_Path
        ' WriteSlitControlMethod inserts no images, but both fields are still set so they match
        ' what WriteBook leaves behind.
        strDataPath = strWork_Path

        ' Only "100043" produces output, namely the fixed crack-control text. Any other value
        ' writes nothing.
        Select Case UCase(strNum)
            ' UCase has no effect on a numeric string, so this is an exact match on the six
            ' digits.
            Case "100043"      '修改
                Call WriteSlitControlMethod()
        End Select
    End Sub

    '混凝土自约束裂缝控制计算书
    Private Sub WriteSlitControl()

        ' E(t) at the given age in N/mm². It is also stored under 混凝土的弹性模量 and 结果E.
        Dim dblEc As Double
        Dim dblFtk As Double
        ' ftk(t)/K. It is computed and printed only in the handbook layout.
        Dim dblFtkz As Double
        Dim dblXS As Double
        ' Admixture correction β. It multiplies E(t) directly, so 1.0 leaves Ec(1 − e^(−0.09t))
        ' unchanged.
        Dim dblgm As Double
        Dim dbltongc1 As Double
        Dim dbltongc2 As Double
        Dim dblLq As Double
        Dim dbltemp1 As Double
        Dim dbltemp2 As Double
        ' Surface tensile stress σt from the core-to-surface difference. The companion variable
        ' below holds the core compression.
        Dim dbla1max1 As Double
        Dim dbla1max2 As Double
        Dim dblXS1 As Double
        ' Ec for the grade from yTable, before the age and β factors are applied.
        Dim dblaEc As Double
        Dim int_fagui As Integer '产品化 0-建施手册 1-砼规范2010
        Dim str_bzh As String
        ' μ as used in σzmax. Each layout fills it in its own way.
        Dim dblps As Double
        ' σzmax, the handbook-layout stress that is checked against ftk(t)/K.
        Dim dblSzmax As Double

        ' Age t in days. The same value feeds both E(t) and ftk(t), and the extra parentheses
        ' around the argument change nothing.
        dblLq = c2dbl(getdata((FindValue("龄期", ""))))
        ' Assigned straight from getdata, so the text is converted to Integer implicitly rather
        ' than through c2dbl. The conversion happens before anything is written to the report.
        int_fagui = getdata((FindValue("混凝土规范选择", "")))
        ' The grade string is the lookup key for both yTable.GetEc and yTable.GetFtk, so the
        ' modulus and the strength always belong to the same grade.
        str_bzh = getdata(FindValue("混凝土标号3", ""))
        dblaEc = yTable.GetEc(str_bzh)
        ' Thermal expansion coefficient α in 1/℃. The reports print it as 1×10⁻⁵.
        Dim dblAC As Double = 0.00001
        Dim t1 As Double, t2 As Double  '截面表面温度、中心温度
        ' Both temperatures are read in ℃. Only their difference enters the stresses.
        t1 = c2dbl(getdata(FindValue("混凝土截面表面温度", "")))
        t2 = c2dbl(getdata(FindValue("混凝土截面中心温度", "")))
        ' Core minus surface, so the difference is positive when the core is hotter.
        dbltemp1 = t2 - t1
        ' μ enters σt through the 1 − μ divisor, so an entry of exactly 1 would divide by zero.
        ' The printed text suggests 0.15 to 0.20.
        Dim dblps1 As Double = c2dbl(getdata(FindValue("泊松比", "")))
        ' The value read here is used only as γ in the strength-growth term below.
        dblXS = c2dbl(getdata(FindValue("自约束系数", "")))
        ' β is read with the other inputs, before E(t) is formed.
        dblgm = c2dbl(getdata(FindValue("掺和料修正系数", "")))
        ' E(t) = β·Ec·(1 − e^(−0.09t)), with e taken as 2.718. Example: β = 1, Ec = 3.0e4, t = 28
        ' gives about 27585 N/mm².
        dblEc = dblgm * dblaEc * (1 - 2.718 ^ (-0.09 * dblLq))
        ' Surface tension σt = (2/3)·E(t)·α·ΔT/(1 − μ). Example: E = 27585, ΔT = 20, μ = 0.15
        ' gives about 4.33 N/mm².
        dbla1max1 = (2 / 3) * dblEc * dblAC * dbltemp1 / (1 - dblps1)

        ' Core compression is taken as half the surface tension.
        dbla1max2 = dbla1max1 / 2
        ' ftk(t) = ftk·(1 − e^(−γt)), where γ is the 自约束系数 input.
        dblFtk = yTable.GetFtk(str_bzh) * (1 - 2.718 ^ (-1 * dblXS * dblLq))
        ' dblSzmax and dblFtkz are only set on this branch. Any int_fagui other than 0 takes the
        ' second layout.
        If int_fagui = 0 Then
            ' Only this branch copies μ into dblps. The second layout reads 泊松比 again before
            ' printing it.
            dblps = dblps1
            ' σzmax = α/2·E(t)·ΔT times the 泊松比 input, which fills the H(t,τ) slot of the printed
            ' formula. Example: 1e-5/2 × 27585 × 20 × 0.15 ≈ 0.41 N/mm².
            dblSzmax = dblAC / 2 * dblEc * dbltemp1 * dblps
            ' The 1.15 divisor is the crack safety factor K printed in the report.
            dblFtkz = dblFtk / 1.15
        End If


        ' These values must be stored before the second layout runs, because it prints them back
        ' through getdata. The numbers it shows are therefore rounded to 2 decimals.
        Call SetValue("混凝土的弹性模量", Format(dblEc, "0.00"), "")
        ' σt and σc are kept as separate keys, although σc is always exactly half of σt.
        Call SetValue("拉应力", Format(dbla1max1, "0.00"), "")
        Call SetValue("压应力", Format(dbla1max2, "0.00"), "")
        Call SetValue("该龄期的抗拉强度", Format(dblFtk, "0.00"), "")

        ' Holds the same rounded value as 混凝土的弹性模量. The second layout reads E from this key.
        Call SetValue("结果E", Format(dblEc, "0.00"), "")
        ' 结论 compares σt with ftk(t) without K. The handbook layout prints its own verdict from
        ' σzmax and ftk(t)/K, while the second layout reads 结论 back.
        If dbla1max1 > dblFtk Then
            ' 结论 is stored as the text "0" for failure and "1" for a pass. A tie between σt and
            ' ftk(t) counts as a pass.
            Call SetValue("结论", "0", "")
        Else
            Call SetValue("结论", "1", "")
        End If

        If int_fagui = 0 Then    '产品化 0-建施手册
            ' Handbook layout. Every figure here is formatted from the local doubles, so this
            ' branch does not depend on the stored keys.
            WriteTitle("混凝土自约束裂缝控制计算书", False)
            WriteZWL("计算依据：", True, False)
            WriteZWL("《大体积混凝土施工标准》GB50496-2018", True, False)
            WriteZWL("《建筑施工计算手册》江正荣编著", True, False)

            WriteT2("一、混凝土的弹性模量", False)
            WriteZWL("混凝土强度等级为" & str_bzh, True, False)
            ' The age is printed with one decimal, so an age of 28 appears as 28.0.
            WriteZWL("混凝土龄期t为" & Format(dblLq, "###0.0") & "天", True, False)
            WriteZWL("掺和料修正系数β为" & Format(dblgm, "0.00"), True, False)
            WriteZWL("所以，该龄期混凝土的弹性模量为：", True, False)
            ' The E(t) line is assembled from three calls, and only the last one ends the line.
            ' The text between a pair of # signs is the exponent, here −0.09t.
            WriteZW_U_D("E(t) = βEc(1-e#-0.09t#) = " & Format(dblgm, "###0.00") & "×", False, False)
            ' Ec is divided by 10000 to match the ×10⁴ label. For example, Ec = 30000 prints as
            ' 3.00.
            WriteZW_U_D(Format((dblaEc / 10000), "###0.00") & "×10#4#×（1-e#-0.09t#)= ", False, False)
            WriteZWL_U_D(Format(dblEc, "###0.00") & "N/mm2", True, False)

            WriteT2("二、混凝土最大自约束应力", False)
            WriteZWL("混凝土截面表面温度Tb为" & Format(t1, "###0.00") & "°C", True, False)
            WriteZWL("混凝土截面中心温度Tm为" & Format(t2, "###0.00") & "°C", True, False)
            WriteZWL("掺和料修正系数β为" & Format(dblgm, "0.00"), True, False)
            WriteZWL("所以，混凝土最大自约束应力为：", True, False)
            WriteZWL_U_D("σzmax = α/2·E(t)·ΔTlmax·H(t,τ) ", True, False)
            ' α is multiplied by 100000 so that 1e-5 prints as 1.00 beside ×10⁻⁵. ΔT and μ get
            ' three decimals and σzmax gets two.
            WriteZWL_U_D(" = " & Format((dblAC * 100000), "###0.00") & "×10#-5#/2×" & Format(dblEc, "###0.00") & "×" & Format(dbltemp1, "###0.000") & "×" & Format(dblps, "###0.000") & " = " & Format(dblSzmax, "###0.00") & "N/mm2", True, False)

            WriteT2("三、控制温度裂缝的条件", False)
            ' ftk here is the table value for the grade, before the age factor. It is looked up
            ' again rather than stored.
            WriteZWL_U_D("混凝土抗拉强度标准值为 f&tk& = " & Format(yTable.GetFtk(str_bzh), "###0.00") & "N/mm2", True, False)
            ' Prints the γ actually used in the calculation, not the 0.3 mentioned in the
            ' sentence.
            WriteZWL("系数γ，根据所用混凝土试验确定，当无试验数据时，取0.3，本例取 γ = " & Format(dblXS, "###0.00"), True, False)
            WriteZWL("防裂安全系数 K = 1.15", True, False)

            WriteZWL("混凝土抗拉强度为：", True, False)
            WriteZWL_U_D("f&tk&(t) = f&tk&(1-e#-γt#) = " & Format(yTable.GetFtk(str_bzh), "###0.00") & " ×（1-e#-γt#)= " & Format(dblFtk, "###0.00") & "N/mm2", True, False)
            ' ftk(t)/K is printed from dblFtkz, which was divided by the constant 1.15, the same K
            ' stated two lines above.
            WriteZWL_U_D("f&tk&(t)/K = " & Format(dblFtk, "###0.00") & "/1.15 = " & Format(dblFtkz, "###0.00") & "N/mm2", True, False)
            ' The test uses the unrounded doubles, not the printed figures. For example, σzmax =
            ' 0.414 and ftk(t)/K = 0.412 both print as 0.41, yet the check fails.
            If dblSzmax <= dblFtkz Then
                WriteW("σ&zmax& ≤ f&tk&(t)/K,满足混凝土防裂要求!", True, True, False)
            Else
                WriteW("σ&zmax& > f&tk&(t)/K,不满足混凝土防裂要求!", False, True, True)
                ' A failure clears gblnOpt, and nothing in this class sets it back to True.
                gblnOpt = False
            End If
        Else         '产品化 1-砼规范2010
            ' Second layout. It prints prose and formula images first, then reads the stored
            ' results back with getdata for section two.
            Call WriteTitle("混凝土自约束裂缝控制计算书", False)
            Dim strYL As String
            ' This basis note is appended to the section-one heading only.
            strYL = " (依据<<建筑施工计算手册>> )"
            ' Font size and colour are set before the section heading is written.
            With frmTestMyControl.MyRechTxt1
                Call WriteSpace(3, False)
                .SelFontSize = 12
                .SelColor = RGB(0, 0, 255)
            End With
            ' Headings are written with the control's own InsertLineString right after the font
            ' and colour are set. The body text that follows goes through the InsertStringEx and
            ' InsertLineStringEx helpers.
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(2, False)
            frmTestMyControl.MyRechTxt1.InsertLineString("一、计算原理" & strYL & " :", False)
            Call InsertLineStringEx("", False)
            Call WriteSpaceEx(4, False)
            ' One paragraph is spread over several InsertStringEx calls, and only the closing
            ' InsertLineStringEx ends the line.
            Call InsertStringEx("浇筑大体积混凝土时，由于水化热的作用，中心温度高，与外界接触的表面温度低，", False)
            Call InsertStringEx("当混凝土表面受外界气温影响急剧冷却收缩时，外部混凝土质点与混凝土内部各质点之间", False)
            Call InsertStringEx("相互约束，使表面产生拉应力，内部降温慢受到自约束产生压应力。则由于温差产生的最", False)
            Call InsertLineStringEx("大拉应力和压应力可由下式计算:", False)
            Call WriteSpaceEx(25, False)
            ' Each formula image is preceded by a run of 25 spaces. Every image call in this class
            ' passes the same 100, 100, True, False arguments.
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.0.bmp", 100, 100, True, False)
            Call WriteSpaceEx(25, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.1.bmp", 100, 100, True, False)

            Call WriteSpaceEx(8, False)
            Call InsertStringEx("式中    ", False)
            ' InsertLaDing index 6 is placed wherever the text shows the stress symbol before a t
            ' or c subscript. Index 1 appears beside the expansion-coefficient text, and index 10
            ' beside Poisson's ratio.
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            Call WriteDownNote("t", False)
            Call InsertStringEx("、", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            Call WriteDownNote("c", False)
            Call InsertStringEx("──分别为混凝土的拉应力和压应力(N/mm", False)
            ' WriteUpNote writes the 2 of N/mm² as a raised note. WriteDownNote is used the same
            ' way for subscripts such as t, c and (t).
            Call WriteUpNote("2", False)
            Call InsertLineStringEx(")；", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("            E", False)
            Call WriteDownNote("(t)", False)
            Call InsertStringEx("──混凝土的弹性模量(N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertLineStringEx(")；", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("            ", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 1, False)
            Call InsertLineStringEx("──混凝土的热膨胀系数(1/℃)", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("            △T", False)
            Call WriteDownNote("1", False)
            Call InsertLineStringEx("──混凝土截面中心与表面之间的温差(℃)，其中心温度按下式计算", False)

            Call WriteSpaceEx(25, False)
            ' 6.4.0.bmp also appears in the pre-pour report, next to the adiabatic temperature
            ' rise.
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.4.0.bmp", 100, 100, True, False)

            Call WriteSpaceEx(25, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.2.bmp", 100, 100, True, False)
            Call WriteSpaceEx(25, False)
            ' The core temperature is printed as entered, without formatting.
            Call InsertLineStringEx("计算所得中心温度为：" & getdata(FindValue("混凝土截面中心温度", "")) & "度", False)

            Call WriteSpaceEx(4, False)
            Call InsertStringEx("            ", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 10, False)
            Call InsertLineStringEx("──混凝土的泊松比，取0.15－0.20。", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("由上式计算出的混凝土拉应力", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            Call WriteDownNote("t", False)
            Call InsertStringEx("如果小于该龄期内混凝土的抗拉强度值，则不会出现表面裂缝，否则", False)
            Call InsertStringEx("有可能出现裂缝，同时由上式计算可知，可采取措施控制温差△T", False)
            Call WriteDownNote("1", False)
            Call InsertStringEx("，就可以有效的控制混凝土表面裂缝的出现，", False)

            Call InsertLineStringEx("并且大体积混凝土一般允许温差宜控制在20℃－25℃范围内。", False)
            Call WriteSpaceEx(2, False)

            With frmTestMyControl.MyRechTxt1
                Call WriteSpace(3, False)
                .SelFontSize = 12
                .SelColor = RGB(0, 0, 255)
            End With
            ' Section two prints the calculated values, mostly read back from the stored keys.
            frmTestMyControl.MyRechTxt1.InsertLineString("二、计算:", False)
            Call InsertLineStringEx("", False)

            Call WriteSpaceEx(8, False)
            Call InsertStringEx("取 E", False)
            Call WriteDownNote("0", False)
            ' E0 is the table Ec before the age and β factors, again shown in units of 10⁴ N/mm².
            Call InsertStringEx("=" & Format((dblaEc / 10000), "0.00"), False)
            Call InsertStringEx("×10", False)
            Call WriteUpNote("4", False)
            Call InsertStringEx("N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertStringEx(",", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            ' α is printed as fixed text here, which matches the 0.00001 constant used in the
            ' formulas.
            Call InsertStringEx("=1×10", False)
            Call WriteUpNote("-5", False)
            ' Recomputed from the stored temperatures in the same order as dbltemp1, core minus
            ' surface, so the printed ΔT1 is the difference that entered σt.
            dbltemp2 = c2dbl(getdata(FindValue("混凝土截面中心温度", ""))) - c2dbl(getdata(FindValue("混凝土截面表面温度", "")))
            Call InsertStringEx(",△T", False)
            Call WriteDownNote("1", False)
            Call InsertStringEx("=" & Format(dbltemp2, "0.00") & "℃", False)
            ' μ is read again because dblps was assigned only on the handbook branch. Without this
            ' read it would print as 0.00.
            dblps = c2dbl(getdata(FindValue("泊松比", "")))
            Call InsertStringEx(",", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 10, False)
            Call InsertLineStringEx("=" & Format(dblps, "0.00"), False)
            Call InsertLineStringEx("", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("1)   混凝土在", False)
            ' The age is printed exactly as entered, while the formulas used it after c2dbl.
            Call InsertLineStringEx(getdata(FindValue("龄期", "")) & "d龄期的弹性模量,由公式:", False)
            Call WriteSpaceEx(25, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "7.2.1.bmp", 100, 100, True, False)
            Call WriteSpaceEx(13, False)
            Call InsertStringEx("计算得:     E", False)
            ' The subscript carries the raw age text in parentheses, for example E(28).
            Call WriteDownNote("(" & getdata(FindValue("龄期", "")) & ")", False)
            ' E is shown in units of 10⁴ N/mm². Example: a stored 27585.00 prints as 2.76.
            Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("结果E", ""))) / 10000, "0.00"), False)
            Call InsertStringEx("×10", False)
            Call WriteUpNote("4", False)
            Call InsertStringEx("N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertLineStringEx("", False)
            Call InsertLineStringEx("", False)
            Call WriteSpaceEx(4, False)
            Call InsertLineStringEx("2)   混凝土的最大拉应力由式:", False)

            Call WriteSpaceEx(25, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.0.bmp", 100, 100, True, False)
            Call WriteSpaceEx(13, False)
            Call InsertStringEx("计算得:     ", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            Call WriteDownNote("t", False)
            ' The stored tension is already rounded to two decimals, so parsing and formatting it
            ' again only normalises the text.
            Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("拉应力", ""))), "0.00"), False)
            Call InsertStringEx("N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertLineStringEx("", False)
            Call InsertLineStringEx("", False)

            Call WriteSpaceEx(4, False)
            Call InsertLineStringEx("3)   混凝土的最大压应力由式:", False)

            Call WriteSpaceEx(25, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.1.bmp", 100, 100, True, False)
            Call WriteSpaceEx(13, False)
            Call InsertStringEx("计算得:     ", False)
            Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
            Call WriteDownNote("c", False)
            ' Compression is read from its own key, stored earlier as half the tension.
            Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("压应力", ""))), "0.00"), False)
            Call InsertStringEx("N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertLineStringEx("", False)
            Call WriteSpaceEx(4, False)
            Call InsertStringEx("4)   " & getdata(FindValue("龄期", "")), False)
            Call InsertLineStringEx("d龄期的抗拉强度由式:", False)
            Call WriteSpaceEx(25, False)
            ' The strength formula image, which is also used by the pre-pour report.
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "7.3.1.bmp", 100, 100, True, False)
            Call WriteSpaceEx(13, False)
            Call InsertStringEx("计算得:     f", False)
            Call WriteDownNote("t", False)
            Call InsertStringEx("(" & getdata(FindValue("龄期", "")) & ")", False)
            ' The strength shown is the stored 该龄期的抗拉强度 value, so it is whatever the
            ' self-restraint calculation just saved.
            Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "0.00"), False)
            Call InsertStringEx("N/mm", False)
            Call WriteUpNote("2", False)
            Call InsertLineStringEx("", False)
            Call InsertLineStringEx("", False)
            ' Formatting is reset before the conclusion, so the colour call below starts from the
            ' defaults.
            Call SetDefault(False)
            Call WriteSpace(4, False)

            With frmTestMyControl.MyRechTxt1
                ' Any stored value other than the text "1", including an empty one, prints the
                ' failing conclusion.
                If getdata(FindValue("结论", "")) = "1" Then
                    ' The passing conclusion is written after SetRed_Color and the failing one
                    ' after SetGreen_Color.
                    Call SetRed_Color(False)
                    ' Both numbers are re-read from the stored keys, so the conclusion shows the
                    ' same rounded figures as items 2) and 4).
                    Call WriteW("结论:因混凝土内部温差引起的拉应力" & Format(c2dbl(getdata(FindValue("拉应力", ""))), "0.00") & "N/mm#2#不大于该龄期内的抗拉强度值" & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "0.00") & "N/mm#2#，所以不会出现表面裂缝。", True, True, True)
                Else
                    Call SetGreen_Color(False)
                    Call WriteW("结论:因混凝土内部温差引起的拉应力" & Format(c2dbl(getdata(FindValue("拉应力", ""))), "0.00") & "N/mm#2#大于该龄期内的抗拉强度值" & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "0.00") & "N/mm#2#，所以会出现表面裂缝。", False, True, True)
                End If
                ' Unlike the handbook layout, neither conclusion in this layout changes gblnOpt.
                Call SetDefault(False)
            End With
        End If
    End Sub

    '混凝土浇筑前裂缝控制计算书
    Private Sub WriteSlitWYSQControl()

        ' E(t) for this report, with no admixture factor.
        Dim dblEc As Double
        Dim dblFtk As Double
        Dim dblFtkz As Double
        ' γ for the strength-growth term.
        Dim dblXS As Double
        ' External restraint coefficient R, read from 混凝土的外约束系数1.
        Dim dblXS1 As Double
        ' Relaxation coefficient S(t), read from 混凝土的应力松弛系数1.
        Dim dblXS2 As Double
        Dim dblLq As Double
        ' Restraint shrinkage stress σ. It is stored, then printed back in step 3).
        Dim dbla1max1 As Double
        Dim dblaEc As Double
        Dim dbltemp1 As Double
        Dim str_bzh As String

        ' Every input of this report uses a key ending in 1, so it is independent of the
        ' self-restraint inputs.
        dblLq = c2dbl(getdata((FindValue("龄期1", ""))))
        str_bzh = getdata(FindValue("混凝土标号1", ""))
        ' Ec for the grade, looked up once and used only for E(t).
        dblaEc = yTable.GetEc(str_bzh)
        Dim dblAC As Double = 0.00001
        ' The entered combined difference. Its sign is adjusted below before the stress is formed.
        dbltemp1 = c2dbl(getdata(FindValue("最大综合温差1", "")))
        ' μ enters the stress through 1 − μ, as in the self-restraint formula.
        Dim dblps As Double = c2dbl(getdata(FindValue("泊松比1", "")))
        dblXS2 = c2dbl(getdata(FindValue("混凝土的应力松弛系数1", "")))
        dblXS1 = c2dbl(getdata(FindValue("混凝土的外约束系数1", "")))
        dblXS = c2dbl(getdata(FindValue("外约束系数", "")))
        ' Unlike the self-restraint report, no admixture factor β is applied to E here.
        dblEc = dblaEc * (1 - 2.718 ^ (-0.09 * dblLq))

        ' The combined difference is always treated as a temperature drop. A positive entry is
        ' negated, zero stays zero, so a warming difference cannot be expressed.
        If dbltemp1 > 0 Then dbltemp1 = -1 * dbltemp1 '如果是降温的温度差，必须是负数
        ' σ = −E(t)·α·ΔT·S(t)·R/(1 − μ), which is positive for a drop. Example: E = 27585, ΔT =
        ' −20, S = 0.4, R = 0.5, μ = 0.15 gives about 1.30 N/mm².
        dbla1max1 = -dblEc * dblAC * dbltemp1 * dblXS2 * dblXS1 / (1 - dblps)

        ' γ comes from the 外约束系数 field, while R above comes from 混凝土的外约束系数1. They are separate
        ' inputs.
        dblFtk = yTable.GetFtk(str_bzh) * (1 - 2.718 ^ (-1 * dblXS * dblLq))

        ' This format adds a group separator above 999, so 27585 is stored as "27,585.00". The
        ' report parses it back with c2dbl.
        Call SetValue("混凝土的弹性模量1", Format(dblEc, "##,##0.00"), "")
        ' The stress uses the same group-separator format as E, so values above 999 carry a comma.
        Call SetValue("混凝土收缩应力", Format(dbla1max1, "##,##0.00"), "")
        Call SetValue("该龄期的抗拉强度", Format(dblFtk, "##,##0.00"), "")

        Call SetValue("结果E", Format(dblEc, "##,##0.00"), "")
        ' This report never reads its own 结论 back. Its printed verdict uses the ratio K instead,
        ' while the stored flag compares unrounded σ with ftk(t) without K.
        If dbla1max1 > dblFtk Then
            Call SetValue("结论", "0", "")
        Else
            Call SetValue("结论", "1", "")
        End If

        ' From here on, the report prints prose and formula images, then the stored results.
        Call WriteTitle("混凝土浇筑前裂缝控制计算书", False)
        Dim strYL As String
        strYL = " (依据<<建筑施工计算手册>> )"
        With frmTestMyControl.MyRechTxt1
            Call WriteSpace(3, False)
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call WriteSpace(2, False)
        frmTestMyControl.MyRechTxt1.InsertLineString("一、计算原理" & strYL & " :", False)
        Call InsertLineStringEx("", False)
        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("大体积混凝土基础或结构(厚度大于1m)贯穿性或深进的裂缝，主要是由于平均降温", False)
        Call WriteSpaceEx(4, False)
        Call InsertLineStringEx("差和收缩差引起过大的温度收缩应力而造成的。混凝土因外约束引起的温度（包括收缩）", False)
        Call WriteSpaceEx(4, False)
        Call InsertLineStringEx("应力（二维时），一般用约束系数法来计算约束应力，按以下简化公式计算：", False)

        Call WriteSpaceEx(25, False)
        ' This image is inserted again in step 3), just before the stress result.
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.0.bmp", 100, 100, True, False)

        Call WriteSpaceEx(25, False)
        ' 6.2.2.bmp is inserted here and once more under the ΔT description.
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.2.bmp", 100, 100, True, False)

        Call WriteSpaceEx(4, False)
        Call InsertStringEx("式中    ", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
        Call InsertStringEx("──混凝土的温度(包括收缩)应力(N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx(")；", False)
        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        E", False)
        Call WriteDownNote("(t)", False)
        Call InsertStringEx("──混凝土从浇筑后至计算时的弹性模量(N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx(")，一般取平均值；", False)
        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        ", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 1, False)
        Call InsertStringEx("──混凝土的线膨胀系数,取1.0×10", False)
        Call WriteUpNote("-5", False)
        Call InsertLineStringEx("；", False)
        Call WriteSpaceEx(4, False)
        Call InsertLineStringEx("        △T──混凝土的最大综合温差(℃)绝对值，如为降温取负值；当大体积混凝土基", False)
        Call WriteSpaceEx(10, False)
        Call InsertLineStringEx("      础长期裸露在室外，且未回填土时，△T值按混凝土水化热最高温升值(包", False)
        Call WriteSpaceEx(10, False)
        Call InsertLineStringEx("      括浇筑入模温度)与当月平均最低温度之差进行计算；计算结果为负值，则", False)
        Call WriteSpaceEx(10, False)
        Call InsertLineStringEx("      表示降温，按下式计算:", False)

        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.2.bmp", 100, 100, True, False)
        Call WriteSpaceEx(25, False)
        Call InsertStringEx("计算所得，综合温差△T", False)
        ' The combined difference is printed as entered. A positive entry therefore prints
        ' positive, even though the stress used its negated value.
        Call InsertLineStringEx("=" & getdata(FindValue("最大综合温差1", "")) & "度", False)

        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        T", False)
        Call WriteDownNote("0", False)
        Call InsertLineStringEx("──混凝土的浇筑入模温度(℃)；", False)
        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        T", False)
        Call WriteDownNote("(t)", False)
        Call InsertLineStringEx("──浇筑完一段时间t,混凝土的绝热温升值(℃)，按下式计算：", False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.4.0.bmp", 100, 100, True, False)
        Call WriteSpaceEx(25, False)
        Call InsertStringEx("计算所得，绝热温升值T", False)
        Call WriteDownNote("(t)", False)
        ' Displayed only. 水化热绝热升温值1 takes no part in the stress computed above.
        Call InsertLineStringEx("=" & getdata(FindValue("水化热绝热升温值1", "")) & "度", False)
        Call WriteSpaceEx(4, False)

        Call InsertStringEx("        T", False)
        Call WriteDownNote("y(t)", False)
        Call InsertLineStringEx("──混凝土收缩当量温差(℃)，按下式计算：", False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.0.bmp", 100, 100, True, False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.1.bmp", 100, 100, True, False)
        Call WriteSpaceEx(25, False)
        Call InsertStringEx("计算所得，收缩当量温差T", False)
        Call WriteDownNote("y(t)", False)
        ' Displayed only, like the adiabatic rise. 收缩当量温差1 does not enter the calculation.
        Call InsertLineStringEx("=" & getdata(FindValue("收缩当量温差1", "")) & "度", False)


        Call WriteSpaceEx(4, False)
        Call InsertStringEx("            T", False)
        Call WriteDownNote("h", False)
        Call InsertLineStringEx("──混凝土浇筑完后达到的稳定时的温度，一般根据历年气象资料取当年平均气", False)
        Call WriteSpaceEx(10, False)
        Call InsertLineStringEx("       温(℃)；", False)
        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        S", False)
        Call WriteDownNote("(t)", False)
        Call InsertLineStringEx("──考虑徐变影响的松弛系数，一般取0.3-0.5；", False)
        Call WriteSpaceEx(4, False)
        Call InsertLineStringEx("        R──混凝土的外约束系数，当为岩石地基时，R＝1；当为可滑动垫层时，R＝0，", False)
        Call WriteSpaceEx(9, False)
        Call InsertLineStringEx("      一般土地基取0.25-0.50；", False)
        Call WriteSpaceEx(4, False)
        Call InsertStringEx("        ", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 10, False)
        Call WriteDownNote("c", False)
        Call InsertLineStringEx("──混凝土的泊松比。", False)
        Call WriteSpaceEx(2, False)

        With frmTestMyControl.MyRechTxt1
            Call WriteSpace(3, False)
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("二、计算:", False)
        Call InsertLineStringEx("", False)

        Call WriteSpaceEx(8, False)
        Call InsertStringEx("取S", False)
        Call WriteDownNote("(t)", False)
        ' S and R are printed from their inputs with two decimals, independently of the stored
        ' stress.
        Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("混凝土的应力松弛系数1", ""))), "####0.00"), False)
        Call InsertStringEx("，R＝" & Format(c2dbl(getdata(FindValue("混凝土的外约束系数1", ""))), "####0.00"), False)
        Call InsertStringEx(",", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 1, False)
        Call InsertStringEx("=1×10", False)
        Call WriteUpNote("-5", False)
        Call InsertStringEx(",", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 10, False)
        ' μ is printed from 泊松比1 with two decimals, then a full stop ends the line.
        Call InsertLineStringEx("=" & Format(c2dbl(getdata(FindValue("泊松比1", ""))), "####0.00") & "。", False)
        Call InsertLineStringEx("", False)

        Call WriteSpaceEx(8, False)
        ' The age is passed through c2dbl and concatenated, so it appears in default number text,
        ' for example 28.
        Call InsertStringEx("1)   混凝土" & c2dbl(getdata(FindValue("龄期1", ""))), False)
        Call InsertLineStringEx("d的弹性模量由式：", False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "7.2.1.bmp", 100, 100, True, False)
        Call WriteSpaceEx(14, False)
        Call InsertStringEx("计算得:     E", False)
        ' In the subscript the age is rounded to a whole number, so 7.6 prints as 8.
        Call WriteDownNote("(" & Format(c2dbl(getdata(FindValue("龄期1", ""))), "####0") & ")", False)
        ' The stored text, which may contain a group separator, is parsed by c2dbl and divided by
        ' 10000. For example, "27,585.00" prints as 2.76.
        Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("结果E", ""))) / 10000, "0.00") & "×10", False)
        Call WriteUpNote("4", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("", False)
        Call WriteSpaceEx(8, False)
        Dim strtemp1 As String
        strtemp1 = getdata(FindValue("最大综合温差1", ""))
        ' Printed as entered, so the sign shown is the user's, not the negated one used in the
        ' stress.
        Call InsertLineStringEx("2)    最大综合温差 △T=" & strtemp1 & "℃", False)

        Call InsertLineStringEx("", False)
        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("3)    基础混凝土最大降温收缩应力,由式：", False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.0.bmp", 100, 100, True, False)

        Call WriteSpaceEx(14, False)
        Call InsertStringEx("计算得:     ", False)
        Call PowerBmp.InsertLaDing(app.path & "/", 6, False)
        ' The stress is read back from 混凝土收缩应力 and shown with two decimals.
        Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("混凝土收缩应力", ""))), "0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("", False)
        Call WriteSpaceEx(8, False)

        Call InsertLineStringEx("4)    不同龄期的抗拉强度由式:", False)
        Call WriteSpaceEx(25, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "7.3.1.bmp", 100, 100, True, False)
        Call WriteSpaceEx(14, False)
        Call InsertStringEx("计算得:     f", False)
        Call WriteDownNote("t", False)
        ' The age text appears as entered inside the parentheses.
        Call InsertStringEx("(" & getdata(FindValue("龄期1", "")) & ")", False)
        Call InsertStringEx("=" & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "0.00"), False)
        Call InsertStringEx("N/mm", False)
        Call WriteUpNote("2", False)
        Call InsertLineStringEx("", False)

        Call InsertLineStringEx("", False)
        ' Both are String, because the As clause covers every name in the list. They hold
        ' two-decimal text that serves both for display and for the ratio.
        Dim strtemp2, strtemp3 As String
        ' Read back from the stored keys, so the ratio below uses the rounded figures rather than
        ' dblFtk and dbla1max1.
        strtemp2 = Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "0.00")
        strtemp3 = Format(c2dbl(getdata(FindValue("混凝土收缩应力", ""))), "0.00")
        ' The stress is rounded to 2 decimals before the zero test. A stress that rounds to 0.00
        ' skips the ratio, which would divide by zero, and is reported as passing.
        If CDbl(strtemp3) <> 0 Then
            Call WriteSpaceEx(8, False)
            Call InsertLineStringEx("5)    抗裂缝安全度:", False)
            Call WriteSpaceEx(20, False)
            ' K = ftk(t)/σ, both rounded to 2 decimals. Example: 1.80 / 1.30 = 1.38, which passes.
            ' A ratio of exactly 1.15 fails and prints "<1.15".
            Call InsertStringEx("K=" & strtemp2 & "/" & strtemp3 & "=" & Format(CDbl(strtemp2) / CDbl(strtemp3), "####0.00"), False)
            ' The ratio is rounded to two decimals before it is compared with 1.15.
            If CDbl(Format(CDbl(strtemp2) / CDbl(strtemp3), "0.00")) > 1.15 Then
                Call InsertStringEx(">1.15", False)
            Else
                Call InsertStringEx("<1.15", False)
            End If
            ' Repeats the test above. "0.00" and "####0.00" produce the same text for any value,
            ' so the inequality sign and the verdict always agree.
            If CDbl(Format(CDbl(strtemp2) / CDbl(strtemp3), "####0.00")) > 1.15 Then
                Call WriteW("    计算满足抗裂条件", True, True, True)
            Else
                ' A failing verdict in this report leaves gblnOpt unchanged.
                Call WriteW("    计算不满足抗裂条件", False, True, True)
            End If
        Else
            ' Zero-stress branch. It is indented 4 spaces instead of 8 and prints no K line.
            Call WriteSpaceEx(4, False)
            Call WriteW("    计算满足抗裂条件", True, True, True)
        End If
        Call InsertLineStringEx("", False)
    End Sub

    '混凝土外约束裂缝控制计算书
    Private Sub WriteSlitWYSHControl()

        ' In VB.NET the As clause applies to every name in a Dim list, so all of these are Double.
        Dim dblF3, dbla1max, dblFtkT, dblFtkz, jisuan As Double
        ' Index 0 is never used, and at most 30 dates are processed. Any dates beyond the 30th are
        ' ignored.
        Dim dblElh1(30), dblElh2(30), dblS_Ele(30), dblT_Ele(30), dblsigma_Ele(30) As Double
        ' Dynamic array, sized to indices 0 to 30 by the ReDim below.
        Dim dblF_Ele() As Double
        ' All of these are String in spite of their prefixes. dbltemp holds a date item, and
        ' strtemp holds a count that is converted implicitly when used as a loop bound.
        Dim strbs, strstart, strtemp, strFtk, dbltemp As String
        ' Cx, H, L and α are all Double through the shared As clause.
        Dim dblC5, dblH5, dblL5, dblAC As Double
        Dim dblEc As Double
        Dim str_bzh As String
        Dim gbl_date As String
        Dim gbl_temp As String
        ' μ from 泊松比2, used in α/(1 − μ) for each stage.
        Dim dblXSs As Double
        Dim i As Integer
        ' cosh(βL/2) for the day being computed. It is recomputed on every valid day.
        Dim dblfai As Double
        '初始赋值
        strstart = ""
        ReDim dblF_Ele(30)

        ' The grade key for this report is 混凝土标号4. It feeds Ec, ftk and the strength line in
        ' section three.
        str_bzh = getdata(FindValue("混凝土标号4", ""))
        dblEc = yTable.GetEc(str_bzh)
        ' Comma lists of ages and temperatures, matched by position, so item i of each belongs to
        ' the same day.
        gbl_date = getdata(FindValue("逐日日期", ""))
        gbl_temp = getdata(FindValue("逐日温度", ""))
        dblXSs = c2dbl(getdata(FindValue("泊松比2", "")))
        ' H, L and Cx are used in the units printed in section five: mm, mm and N/mm³.
        dblH5 = c2dbl(getdata(FindValue("基础结构的厚度", "")))
        dblL5 = c2dbl(getdata(FindValue("基础结构底板长度", "")))
        dblC5 = c2dbl(getdata(FindValue("地基水平阻力系数2", "")))
        ' Comma list of correction factors. It is passed to CalcuT for each age and later printed
        ' as M1, M2 and so on.
        strbs = Trim(getdata(FindValue("修正系数1", "")))      '保温系数
        '************************************收缩应变*******************************************
        dblAC = 0.00001
        ' E(t) for the first age is filled outside the loop, because the loop starts at the second
        ' date.
        dblElh1(1) = dblEc * (1 - 2.718 ^ (-0.09 * c2dbl(GetSubStr(gbl_date, 1, ","))))
        ' The age is rounded to a whole day with CInt before the relaxation lookup. CInt rounds
        ' ties to even, so 2.5 becomes 2 and 3.5 becomes 4.
        dblS_Ele(1) = yTable.getS(CInt(c2dbl(GetSubStr(gbl_date, 1, ","))))

        ' Day 1 has no preceding day, so dblT_Ele(1), dblElh2(1) and dblsigma_Ele(1) stay 0. Only
        ' E and S are filled for it. A blank entry is skipped rather than ending the loop, but the
        ' report loops below stop at the first blank date, so later entries are computed and never
        ' shown.
        For i = 2 To 30
            ' A day is computed only when both its temperature and its age are present. A day
            ' missing either keeps zeros in every array.
            If GetSubStr(gbl_temp, i, ",") <> "" And GetSubStr(gbl_date, i, ",") <> "" Then
                ' Combined temperature drop for the stage from day i−1 to day i: T(i−1) − T(i) +
                ' Ty(i) − Ty(i−1). CalcuT gives the shrinkage-equivalent temperature for an age
                ' under the strbs factors. Example: T = 40 then 35, Ty = 0.5 then 1.2, so ΔT = 5 +
                ' 0.7 = 5.7.
                dblT_Ele(i) = c2dbl(GetSubStr(gbl_temp, i - 1, ",")) - c2dbl(GetSubStr(gbl_temp, i, ","))      '本日气温-次日气温
                dblT_Ele(i) = dblT_Ele(i) + CalcuT(strbs, c2dbl(GetSubStr(gbl_date, i, ","))) - CalcuT(strbs, c2dbl(GetSubStr(gbl_date, i - 1, ",")))   '保温引起的变化
                ' E(t) with no β factor, as in the pre-pour report.
                dblElh1(i) = dblEc * (1 - 2.718 ^ (-0.09 * c2dbl(GetSubStr(gbl_date, i, ","))))
                dblS_Ele(i) = yTable.getS(CInt(c2dbl(GetSubStr(gbl_date, i, ","))))

                ' β = sqrt(Cx / (H·E(t))), with H in mm and Cx in N/mm³ as the report prints them.
                ' Example: Cx = 0.02, H = 2000, E = 20000 gives sqrt(5e-10) ≈ 2.236e-5. H must be
                ' non-zero.
                dblElh2(i) = (dblC5 / (dblH5 * dblElh1(i))) ^ 0.5     'dbl系数
                '内力应力比值
                dblfai = (2.718 ^ (dblElh2(i) * dblL5 / 2) + 2.718 ^ (-1 * dblElh2(i) * dblL5 / 2)) / 2
                ' dblfai is cosh(βL/2), built from e ≈ 2.718. For example, β = 2.236e-5 and L =
                ' 20000 give βL/2 ≈ 0.224, cosh ≈ 1.025, so 1 − 1/cosh ≈ 0.0245.
                dblF_Ele(i) = 1 - 1 / dblfai
                ' Restraint force F = (1 − 1/cosh)·E(t)·ΔT·H(t,τ). Example: 0.092 × 20000 × 5.7 ×
                ' 0.5 ≈ 5255.
                dblF3 = (1 - 1 / dblfai) * dblElh1(i) * dblT_Ele(i) * dblS_Ele(i)   'dblF3是内力

                ' σ_i = α/(1 − μ)·F. Example: 5255 × 1e-5 / 0.85 ≈ 0.062 N/mm².
                dblsigma_Ele(i) = dblAC / (1 - dblXSs) * dblF3
                ' γ is fixed at 0.3 here, matching the text printed in section three. The value is
                ' overwritten on each valid day, so the strength stored below belongs to the last
                ' valid date.
                dblFtkT = yTable.GetFtk(str_bzh) * (1 - 2.718 ^ (-0.3 * c2dbl(GetSubStr(gbl_date, i, ","))))
            End If
        Next

        ' If no day after the first was computed, dblFtkT is still 0. Then 0.00 is stored, σmax is
        ' also 0, and the final check 0 ≤ 0/1.15 passes.
        Call SetValue("该龄期的抗拉强度", Format(dblFtkT, "##,##0.00"), "")
        ' dbla1max repeats the sum that is formed later for σmax. It is used only to set 结论.
        For i = 2 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            dbla1max = dbla1max + dblsigma_Ele(i)
        Next
        ' This report never reads 结论. Its printed verdict tests σxmax against ftk(t)/1.15 instead.
        If dbla1max > dblFtkT Then
            Call SetValue("结论", "0", "")
        Else
            Call SetValue("结论", "1", "")
        End If

        '记录收缩应变
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                ' The shrinkage strain for each age is εy = Ty × α. It is kept to 7 decimals
                ' because values are around 1e-5 to 1e-4.
                strstart = Format(CalcuT(strbs, c2dbl(GetSubStr(gbl_date, i, ","))) * dblAC, "####0.0000000")
            Else
                strstart = strstart + "," + Format(CalcuT(strbs, c2dbl(GetSubStr(gbl_date, i, ","))) * dblAC, "####0.0000000")
            End If
        Next
        ' Every result is stored as a comma list with one item per date, then read back for the
        ' report. The report therefore shows the rounded stored values, not the doubles.
        Call SetValue("计算结果ε", strstart, "")

        '逐日温度
        strstart = ""
        ' The first item is always 0.00, because day 1 has no stage.
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                strstart = Format(dblT_Ele(i), "####0.00")
            Else
                strstart = strstart + "," + Format(dblT_Ele(i), "####0.00")
            End If
        Next
        Call SetValue("计算结果T", strstart, "")

        '混凝土弹性模量
        strstart = ""
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                strstart = Format(dblElh1(i), "####0.00")
            Else
                strstart = strstart + "," + Format(dblElh1(i), "####0.00")
            End If
        Next
        Call SetValue("计算结果E", strstart, "")

        '松弛函数
        strstart = ""
        ' Relaxation values are kept to three decimals.
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                strstart = Format(dblS_Ele(i), "####0.000")
            Else
                strstart = strstart + "," + Format(dblS_Ele(i), "####0.000")
            End If
        Next
        Call SetValue("计算结果S", strstart, "")

        '约束系数
        strstart = ""
        ' β is of the order of 1e-5, so eight decimals are kept. The first item is 0.00000000.
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                strstart = Format(dblElh2(i), "####0.00000000")
            Else
                strstart = strstart + "," + Format(dblElh2(i), "####0.00000000")
            End If
        Next
        Call SetValue("计算结果β", strstart, "")

        '收缩应力
        strstart = ""
        ' Stage stresses are stored with four decimals, while the report later shows three.
        For i = 1 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            If strstart = "" Then
                strstart = Format(dblsigma_Ele(i), "####0.0000")
            Else
                strstart = strstart + "," + Format(dblsigma_Ele(i), "####0.0000")
            End If
        Next
        Call SetValue("计算结果σ", strstart, "")

        jisuan = 0
        ' σmax is the sum of the stage stresses from day 2 up to the first blank date. Day 1
        ' contributes nothing because it has no stage.
        For i = 2 To 30
            If Trim(GetSubStr(gbl_date, i, ",")) = "" Then Exit For
            jisuan = dblsigma_Ele(i) + jisuan
        Next
        ' σmax is stored with three decimals and printed verbatim as the total.
        Call SetValue("计算结果σmax", Format(jisuan, "####0.000"), "")

        ' Reloaded from the same keys, so both hold exactly what the computation used.
        strbs = Trim(getdata(FindValue("修正系数1", "")))
        gbl_date = getdata(FindValue("逐日日期", ""))

        ' The report now prints from the stored lists, and strbs is reassigned to each list in
        ' turn.
        Call WriteTitle("混凝土外约束裂缝控制计算书", False)
        Call WriteZWL("计算依据：", True, False)
        Call WriteZWL("《大体积混凝土施工标准》GB50496-2018", True, False)
        Call WriteZWL("《建筑施工计算手册》江正荣编著", True, False)

        Call WriteT2("一、计算原理:", False)
        Call WriteZWL_U_D("弹性地基基础上大体积混凝土基础或结构各降温阶段综合最大温度收缩拉应力，按下式计算：", True, False)
        Call WriteSpaceEx(12, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.3.2.bmp", 100, 100, True, False)

        Call WriteSpaceEx(12, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.3.4.bmp", 100, 100, True, False)

        Call WriteZWL_U_D("降温时，混凝土的抗裂安全度应满足下式要求：", True, False)
        Call WriteZWL_U_D("     σ&x&(t) ≤ f&tk&(t)/K", True, False)
        Call WriteZWL_U_D("式中　　σ&x&(t)──各龄期混凝土因综合降温差，在外约束条件下产生的拉应力(N/mm#2#)；", True, False)
        Call WriteZWL_U_D("    　  α──混凝土线膨胀系数，取1.0×10#-5#；", True, False)
        ' The text states μ = 0.15, while the calculation uses the 泊松比2 input that section five
        ' prints.
        Call WriteZWL_U_D("      　μ──混凝土泊松比，取0.15；", True, False)
        Call WriteZWL_U_D("        E&i&(t)──各龄期混凝土的弹性模量(N/mm#2#)；", True, False)
        Call WriteZWL_U_D("       △T&2i&(t)──各龄期混凝土浇筑块体综合降温差的增量（℃）；", True, False)
        Call WriteZWL_U_D("    　 H&i&(t,τ)──各龄期混凝土松弛系数；", True, False)
        Call WriteZWL_U_D("    　 cosh──双曲余弦函数；", True, False)
        Call WriteZWL_U_D("        β──约束状态影响系数；", True, False)

        Call WriteSpaceEx(12, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "8.0.2.bmp", 100, 100, True, False)

        Call WriteZWL_U_D("    　   H──混凝土浇筑体的厚度，该厚度为浇筑块体实际厚度与保温层换算混凝土虚拟厚度之和(mm)；", True, False)
        Call WriteZWL_U_D("    　   C&x&──外约束介质的水平变形刚度(N/mm#3#)；", True, False)
        Call WriteZWL_U_D("    　   L──混凝土浇筑体的长度(mm)；", True, False)
        Call WriteZWL_U_D("    　   K──防裂安全系数，取1.15；", True, False)
        Call WriteZWL_U_D("    　   f&tk&(t)──混凝土龄期为t时的抗拉强度标准值(N/mm#3#)。", True, False)
        Call WriteT2("二、计算过程:", False)
        Call WriteZWL_U_D("(1)  计算各龄期混凝土收缩值及收缩当量温差", True, False)
        ' εy0 = 4.0×10⁻⁴ is printed as fixed text, and the strain values shown come from CalcuT.
        Call WriteZW_U_D("     取ε&y&#0#=4.0×10#-4#；", False, False)
        strtemp = getNumStr(strbs, ",")
        ' Example: with 7 factors, M1 to M5 fill the first line ending with "；", then M6 ends with
        ' "；" and M7 with ",".
        For i = 1 To strtemp
            Call InsertStringEx("M", False)
            Call WriteDownNote(i, False)
            ' The factor list wraps after the fifth item, and the last item ends with a comma
            ' instead of a semicolon.
            If i = 5 And i <> strtemp Then
                Call InsertLineStringEx("=" & GetSubStr(strbs, i, ",") & "；", False)
                Call WriteSpaceEx(10, False)
            ElseIf i = strtemp Then
                Call InsertStringEx("=" & GetSubStr(strbs, i, ",") & ",", False)
            Else
                Call InsertStringEx("=" & GetSubStr(strbs, i, ",") & "；", False)
            End If
        Next
        Call WriteZW_U_D("则", False, False)
        ' Only the first age is shown with its full formula. Later ages show just the results.
        Call WriteZW_U_D(GetSubStr(gbl_date, 1, ","), False, False)
        Call WriteZWL_U_D("d收缩值为:", True, False)
        '计算龄期Di收缩值为： εyi = Σ(按保温修正后的 εyi * 当日龄期收缩值)
        strbs = Trim(getdata(FindValue("计算结果ε", "")))

        Call WriteZW_U_D("ε&y&(" & GetSubStr(gbl_date, 1, ",") & ")", False, False)
        Call WriteZW_U_D("=", False, False)

        ' The printed factor product always runs to M11, whatever the number of factors.
        Call WriteZW_U_D("ε&y&#0#×M&1&×M&2&……×M&11&(1-e", False, False)
        Call WriteUpNote("-0.01×", False)
        Call WriteUpNote(GetSubStr(gbl_date, 1, ","), False)
        ' Strain is shown scaled by 10⁴ next to a ×10⁻⁴ label. Example: 0.0000120 prints as
        ' 0.120×10⁻⁴.
        Call WriteZW_U_D(")=" & Format(c2dbl(GetSubStr(strbs, 1, ",")) * 10000, "0.000"), False, False)
        Call WriteZW_U_D("×10", False, False)
        Call WriteUpNote("-4", False)
        Call WriteZWL_U_D("", True, False)
        Call WriteZWL_U_D("    " & GetSubStr(gbl_date, 1, ",") & "d收缩当量温差为:", True, False)
        Call WriteZW_U_D("      T&y&(" & GetSubStr(gbl_date, 1, ",") & ")", False, False)
        Call WriteZW_U_D("=ε&y&(" & GetSubStr(gbl_date, 1, ",") & ")/α", False, False)
        ' Ty = εy / α. Example: 0.0000120 / 1e-5 = 1.20 ℃.
        Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, 1, ",")) / CDbl(0.00001), "0.00"), False, False)
        Call WriteZWL_U_D("℃", True, False)
        ' With no second date the repeated block is skipped, leaving only the first age.
        dbltemp = GetSubStr(gbl_date, 2, ",")
        If dbltemp <> "" Then
            Call WriteZWL_U_D("    同样由计算得:", True, False)
            For i = 2 To 30
                dbltemp = GetSubStr(gbl_date, i, ",")
                If dbltemp = "" Then Exit For
                Call WriteZW_U_D("      ε&y&(" & GetSubStr(gbl_date, i, ",") & ")", False, False)
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")) * 10000, "0.000"), False, False)
                Call WriteZW_U_D("×10", False, False)
                Call WriteUpNote("-4", False)
                Call WriteZWL_U_D("", True, False)
                Call WriteZW_U_D("      T&y&(" & GetSubStr(gbl_date, i, ",") & ")", False, False)
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")) / CDbl(0.00001), "0.00"), False, False)
                Call WriteZWL_U_D("℃", True, False)
            Next
        End If
        '*************************************************************************************

        Call WriteZWL_U_D("(2)  计算各龄期混凝土综合温差及总温差", True, False)
        '计算结果T
        strbs = Trim(getdata(FindValue("计算结果T", "")))
        Call WriteSpaceEx(4, False)
        ' Stage 1 is labelled by the second date, and its formula names both the first and second
        ' ages.
        Call WriteZWL_U_D(GetSubStr(gbl_date, 2, ",") & "d综合温差为:", True, False)
        Call WriteSpaceEx(6, False)
        Call WriteZW_U_D("T", False, False)
        Call WriteZW_U_D("(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 2, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("=T", False, False)
        Call WriteZW_U_D("(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 1, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("-T", False, False)
        Call WriteZW_U_D("(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 2, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("+T&y&(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 2, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("-T&y&(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 1, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, 2, ",")), "0.00"), False, False)
        Call WriteZWL_U_D("℃", True, False)
        ' The remaining stages start at the third date and show only the result.
        dbltemp = GetSubStr(gbl_date, 3, ",")
        If dbltemp <> "" Then
            Call WriteSpaceEx(4, False)
            Call InsertLineStringEx("同样由计算得:", False)
            For i = 3 To 30
                dbltemp = GetSubStr(gbl_date, i, ",")
                If dbltemp = "" Then Exit For
                Call WriteSpaceEx(6, False)
                Call WriteZW_U_D("T", False, False)
                Call WriteZW_U_D("(", False, False)
                Call WriteZW_U_D(GetSubStr(gbl_date, i, ","), False, False)
                Call WriteZW_U_D(")", False, False)
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")), "0.00"), False, False)
                Call WriteZWL_U_D("℃", True, False)
            Next
        End If
        Call WriteZWL_U_D("(3)  计算各龄期混凝土弹性模量", True, False)
        '混凝土弹性模量
        strbs = Trim(getdata(FindValue("计算结果E", "")))
        Call WriteSpaceEx(4, False)
        Call WriteZWL_U_D(GetSubStr(gbl_date, 1, ",") & "d弹性模量:", True, False)
        Call WriteSpaceEx(6, False)
        Call WriteZW_U_D("E", False, False)
        Call WriteZW_U_D("(", False, False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 1, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        Call WriteZW_U_D("=E", False, False)
        Call WriteDownNote("c", False)
        Call WriteZW_U_D("(1-e", False, False)
        Call WriteUpNote("-0.09×", False)
        Call WriteUpNote(GetSubStr(gbl_date, 1, ","), False)
        ' E is shown in units of 10⁴ with three decimals. For example, 20000 prints as 2.000.
        Call WriteZW_U_D(")=" & Format(c2dbl(GetSubStr(strbs, 1, ",")) / 10000, "0.000") & "×10", False, False)
        Call WriteUpNote("4", False)
        Call WriteZW_U_D("N/mm", False, False)
        Call WriteUpNote("2", False)
        Call WriteZWL_U_D("", True, False)

        dbltemp = GetSubStr(gbl_date, 2, ",")
        If dbltemp <> "" Then
            Call WriteSpaceEx(4, False)
            Call WriteZWL_U_D("同样由计算得:", True, False)
            For i = 2 To 30
                dbltemp = GetSubStr(gbl_date, i, ",")
                If dbltemp = "" Then Exit For
                Call WriteSpaceEx(6, False)
                Call WriteZW_U_D("E", False, False)
                Call WriteZW_U_D("(", False, False)
                Call WriteZW_U_D(GetSubStr(gbl_date, i, ","), False, False)
                Call WriteZW_U_D(")", False, False)
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")) / 10000, "0.000") & "×10", False, False)
                Call WriteUpNote("4", False)
                Call WriteZW_U_D("N/mm", False, False)
                Call WriteUpNote("2", False)
                Call WriteZWL_U_D("", True, False)
            Next
        End If
        Call WriteZWL_U_D("(4)  各龄期混凝土松弛系数", True, False)
        '松弛函数
        strbs = Trim(getdata(FindValue("计算结果S", "")))
        Call WriteSpaceEx(4, False)
        Call WriteZWL_U_D("根据实际经验数据荷载持续时间t,按下列数值取用:", True, False)
        Call WriteSpaceEx(6, False)
        ' Relaxation values are printed in rows. This loop tests the date without Trim, so a date
        ' item made only of spaces is still printed here.
        For i = 1 To 30
            If GetSubStr(gbl_date, i, ",") = "" Then Exit For
            Call InsertStringEx("Hi", False)
            Call WriteZW_U_D("(", False, False)
            Call WriteZW_U_D(GetSubStr(gbl_date, i, ","), False, False)
            Call WriteZW_U_D(")", False, False)
            ' A line break is placed after every third value and after the last one.
            If Int(i / 3) = i / 3 Or GetSubStr(gbl_date, i + 1, ",") = "" Then
                Call WriteZWL_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")), "0.000") & "；", True, False)
                Call WriteSpaceEx(2, False)
            Else
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")), "0.000") & "；", False, False)
                Call WriteSpaceEx(2, False)
            End If
        Next
        Call WriteZWL_U_D("", True, False)
        '************************************************************************************************************************************************************************
        Call WriteZWL_U_D("(5)  外约束最大拉应力计算", True, False)
        '系数
        strbs = Trim(getdata(FindValue("计算结果β", "")))
        Call WriteSpaceEx(4, False)
        Call WriteZW_U_D("取 α=1.0×10#-5#；", False, False)
        ' μ is printed from the 泊松比2 input actually used in the stresses.
        Call WriteZW_U_D("μ=" & Format(c2dbl(getdata(FindValue("泊松比2", ""))), "0.00") & "；", False, False)
        Call WriteZWL_U_D("C&x&=" & Format(c2dbl(getdata(FindValue("地基水平阻力系数2", ""))), "####0.00") & "；", True, False)
        Call WriteSpaceEx(6, False)
        ' H and L are concatenated as Doubles without a format string.
        Call WriteZW_U_D("H=" & c2dbl(getdata(FindValue("基础结构的厚度", ""))) & "mm；", False, False)

        Call WriteZWL_U_D("L=" & c2dbl(getdata(FindValue("基础结构底板长度", ""))) & "mm。", True, False)

        Call WriteSpaceEx(4, False)
        Call WriteZWL_U_D("根据公式计算各阶段的温差引起的应力", True, False)

        Call WriteSpaceEx(4, False)
        ' First-stage heading, covering the first date to the second date.
        Call WriteZW_U_D("1) " & GetSubStr(gbl_date, 2, ",") & "d (第一阶段）:即第" & GetSubStr(gbl_date, 1, ","), False, False)
        Call WriteZWL_U_D("d到第" & GetSubStr(gbl_date, 2, ",") & "d温差引起的的应力：", True, False)

        Call WriteSpaceEx(6, False)
        Call WriteZWL_U_D("由公式:", True, False)
        Call WriteSpaceEx(6, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "8.0.2.bmp", 100, 100, True, False)
        Call WriteSpaceEx(6, False)
        Call WriteZWL_U_D("计算得：  ", True, False)
        Call WriteSpaceEx(8, False)
        ' The report shows β for the first stage only, scaled by 10⁴ next to a ×10⁻⁴ label.
        Call InsertStringEx("β=" & Format(c2dbl(GetSubStr(strbs, 2, ",")) * 10000, "0.0000") & "×10", False)
        Call WriteUpNote("-4", False)
        Call WriteZWL_U_D("", True, False)

        Call WriteSpaceEx(6, False)
        Call WriteZWL_U_D("依据公式:", True, False)
        ' strbs now holds the stage stresses. Item 2 belongs to the first stage.
        strbs = Trim(getdata(FindValue("计算结果σ", "")))
        Call WriteSpaceEx(6, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.3.2.bmp", 100, 100, True, False)
        Call WriteSpaceEx(6, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.3.4.bmp", 100, 100, True, False)

        Call WriteSpaceEx(6, False)
        Call WriteZWL_U_D("可求得： ", True, False)
        Call WriteSpaceEx(8, False)
        Call WriteZW_U_D("σ&x&(" & GetSubStr(gbl_date, 2, ",") & ")", False, False)
        ' Shown with three decimals, although the value was stored with four.
        Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, 2, ",")), "0.000") & "N/mm", False, False)
        Call WriteUpNote("2", False)
        Call WriteZWL_U_D("", True, False)
        dbltemp = GetSubStr(gbl_date, 3, ",")
        If dbltemp <> "" Then
            Call WriteSpaceEx(4, False)
            Call WriteZWL_U_D("同样由计算得:", True, False)
            For i = 3 To 30
                dbltemp = GetSubStr(gbl_date, i, ",")
                If dbltemp = "" Then Exit For
                Call WriteSpaceEx(4, False)
                ' Stage numbers are i − 1, so the third date is labelled stage 2.
                Call WriteZW_U_D(i - 1 & ") " & GetSubStr(gbl_date, i, ",") & "d:即第" & GetSubStr(gbl_date, i - 1, ","), False, False)
                Call WriteZWL_U_D("d到第" & GetSubStr(gbl_date, i, ",") & "d温差引起的的应力：", True, False)
                Call WriteSpaceEx(8, False)
                Call WriteZW_U_D("σ&x&(" & GetSubStr(gbl_date, i, ",") & ")", False, False)
                Call WriteZW_U_D("=" & Format(c2dbl(GetSubStr(strbs, i, ",")), "0.000") & "N/mm", False, False)
                Call WriteUpNote("2", False)
                Call WriteZWL_U_D("", True, False)
            Next
        End If
        Call WriteSpaceEx(4, False)
        ' i is left over from the preceding loops. With n dates (n < 30) each of those loops exits
        ' at i = n + 1, so the total is numbered n, one after the last stage n − 1. With 30 dates
        ' the loop runs out at i = 31, which also gives 30.
        Call WriteZWL_U_D(i - 1 & ") 总降温产生的最大温度拉应力:", True, False)
        ' The stored σmax text. It is printed as is and parsed with Val for the check.
        strbs = Trim(getdata(FindValue("计算结果σmax", "")))
        Call WriteSpaceEx(6, False)
        Call InsertStringEx("σ", False)
        Call WriteDownNote("xmax", False)
        ' The sum expression names each stage by its date, starting from the second date.
        Call InsertStringEx("=σ(", False)
        Call WriteZW_U_D(GetSubStr(gbl_date, 2, ","), False, False)
        Call WriteZW_U_D(")", False, False)
        For i = 3 To 30
            dbltemp = GetSubStr(gbl_date, i, ",")
            If dbltemp = "" Then Exit For
            Call WriteZW_U_D("+σ(", False, False)
            Call WriteZW_U_D(GetSubStr(gbl_date, i, ","), False, False)
            Call WriteZW_U_D(")", False, False)
        Next
        Call WriteZW_U_D("=" & strbs & "N/mm", False, False)
        Call WriteUpNote("2", False)
        Call WriteZWL_U_D("", True, False)

        Call WriteT2("三、控制温度裂缝的条件", False)
        ' ftk from the table for the 混凝土标号4 grade, before the age factor.
        Call WriteZWL_U_D("混凝土抗拉强度标准值为 f&tk& = " & Format(yTable.GetFtk(str_bzh), "###0.00") & "N/mm2", True, False)
        Call WriteZWL("系数γ，根据所用混凝土试验确定，当无试验数据时，取0.3，本例取 γ = 0.3", True, False)
        Call WriteZWL("防裂安全系数 K = 1.15", True, False)

        ' This is the strength of the last computed day, as explained above, rounded when stored.
        strFtk = Trim(getdata(FindValue("该龄期的抗拉强度", "")))
        Call WriteZWL("混凝土抗拉强度为：", True, False)
        ' strFtk is printed exactly as stored, in the group-separator format used when it was
        ' saved.
        Call WriteZWL_U_D("f&tk&(t) = f&tk&(1-e#-γt#) = " & Format(yTable.GetFtk(str_bzh), "###0.00") & " ×（1-e#-γt#)= " & strFtk & "N/mm#2#", True, False)
        ' Val stops at the first character it cannot read as part of a number. It therefore reads
        ' this text correctly only while the stored value has no group separator, which means
        ' below 1000.
        dblFtkz = Val(strFtk) / 1.15
        Call WriteZWL_U_D("f&tk&(t)/K=" & strFtk & "/1.15=" & Format(dblFtkz, "0.00") & "N/mm#2#", True, False)
        ' The pass condition is σxmax ≤ ftk(t)/1.15. A failure clears gblnOpt, and this routine
        ' never sets it back to True.
        If Val(strbs) <= dblFtkz Then
            Call WriteW("σ&xmax& ≤ f&tk&(t)/K,满足混凝土防裂要求!", True, True, False)
        Else
            Call WriteW("σ&xmax& > f&tk&(t)/K,不满足混凝土防裂要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub


    '大体积混凝土施工： 大体积混凝土裂缝控制方法
    Private Sub WriteSlitControlMethod()
        ' Fixed text that reads no inputs and stores no values.
        Call WriteT1("大体积混凝土裂缝控制方法", True)


        ' Body paragraphs are indented 8 spaces and the numbered headings 4.
        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("大体积混凝土由于水化热产生的升温较高、降温幅度大、速度块，使混凝土产生较大的温度和收缩应力是导致混凝土产生裂缝的主要原因。施工前应进行计算分析，采取措施控制温度裂缝。", False)

        Call WriteSpaceEx(4, False)
        ' Measures against self-restraint cracks, with two items.
        Call InsertLineStringEx("1． 控制内约束温度裂缝的措施", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(1) 控制混凝土内外温差、表面与外界温差，防止混凝土表面急剧冷却，采用混凝土表面保温措施或蓄水养护措施；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(2) 加强混凝土养护，严格控制混凝土升温速度，使混凝土表面覆盖温差小于8-10°C。", False)

        Call WriteSpaceEx(4, False)
        ' Measures against external-restraint cracks, numbered (1) to (10).
        Call InsertLineStringEx("2． 控制外约束温度裂缝的措施", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(1) 从采取控制混凝土出机温度、温升、减少温差等方面，以及改善施工操作工艺、改", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(2) 采用低热水泥，如优先选择矿渣硅酸盐水泥；利用混凝土后期强度，用R60或R90替代R28作为设计强度；掺入一定比例的粉煤灰、高效减水剂或缓凝剂等；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(3) 掺入膨胀剂，在最初14d潮湿养护中，使混凝土体积微膨胀，补偿混凝土早期失水收缩产生的收缩裂缝；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(4) 改善骨料级配，如大体积基础混凝土可掺加15%块石；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(5) 采用拌和水掺冰降低水温度，对砂石骨料喷遮阳防晒或凉水冷却，散装水泥提前储备，避免新出厂水泥温度过高等措施，来降低混凝土的出机温度；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(6) 合理安排施工工序进行薄层浇捣，均匀上升，以便于散热；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(7) 大体积基础混凝土施工，可在基础内埋设冷却水管，使混凝土内外温差小于25°C；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(8) 合理分缝分块施工，对比较长的结构应设置后浇带；对基岩或老混凝土垫层，在表面铺设50~100mm砂垫层，以消除基岩约束和嵌固作用；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(9) 适当配置温度钢筋，减少混凝土温度应力；", False)

        Call WriteSpaceEx(8, False)
        Call InsertLineStringEx("(10)加强混凝土的养护，适当延长养护时间和拆模时间，使混凝土表面缓慢冷却。", False)
    End Sub
End Class
