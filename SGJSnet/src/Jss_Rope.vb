''' <summary>
''' Turns precomputed results held in a sequential data file into formatted calculation reports for
''' four kinds of cable: main, tie-back, hoisting and traction. Each public Write...Book method
''' resolves the image folder, opens the work file, writes the title and references, then calls its
''' private section writers in a fixed order. It passes them one file handle, so each writer
''' continues reading where the previous one stopped. Every section writer first reads one string
''' record, then reads numbers in exactly the order the file holds them and prints them through the
''' shared rich-text control and the PowerBmp helper; results are read, never computed, apart from
''' two display adjustments and fixed-threshold verdicts. Changing the number, type or order of
''' Input calls in any method shifts every later read in that report.
''' </summary>
Public Class Jss_Rope
    Inherits ClsBK

    ''' <summary>
    ''' Shared helper that inserts formula bitmaps and symbol glyphs into the report; every image
    ''' path given to it is built from the folder prefix prepared at the start of each Book method.
    ''' </summary>
    Private PowerBmp As New InsertBmp

#Region "主索计算书输出"
    ''' <summary>
    ''' Writes the main-cable report. strPath is ByRef and is overwritten with the application
    ''' folder, so the caller's variable changes too; strwork serves as the prefix of the data file
    ''' name. Sections one to four are always written; section five only when yFuncTestAccount
    ''' returns False, and both paths reach FileClose.
    ''' </summary>
    Sub WriteMainRopeBook(ByRef strPath As String, ByRef strwork As String)
        strPath = My.Application.Info.DirectoryPath
        ' The trailing backslash is needed because every image path is formed as strPath +
        ' "bmp\...", with no separator added; a folder path ending in \App becomes \App\, so the
        ' diagram resolves to \App\bmp\R_MainRope.bmp.
        If Right(strPath, 1) = "\" Then strPath = strPath Else strPath = strPath & "\"
        '文件读取
        Dim nFileNum As Integer
        Dim strHead As String
        ' The fixed file name is appended directly to strwork, so strwork must already carry any
        ' directory separator it needs.
        strHead = strwork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number; the same number is handed to every section
        ' writer and released at the end, on the early-exit path as well.
        nFileNum = FreeFile()
        ' Opened for sequential input: values come one by one in file order and cannot be re-read,
        ' so each section must consume exactly the records it owns.
        FileOpen(nFileNum, strHead, OpenMode.Input)

        WriteTitle("主索设计计算书")
        InsertLineStringEx("")
        SetHead_2()

        WriteZWL("依据规范:", True)
        SetDefault()
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True)
        WriteZWL("《钢结构设计标准》GB50017-2017", True)
        WriteZWL("《路桥施工计算手册》(周永兴等编著)", True)

        WriteT2("一. 参数信息")
        Dim num1 As Short
        ' This leading record is read here, before any section writer, and is not printed; it must
        ' be consumed so that WriteMainRopeParam starts on its own string record.
        Input(nFileNum, num1) '主索形式
        WriteSpace(4)
        ' The diagram is loaded from the bmp subfolder of the application folder and inserted at
        ' 100 by 100.
        PowerBmp.Pow_InsertBmpFile(strPath + "bmp\R_MainRope.bmp", 100, 100, True) '示意图
        SetDefault()
        WriteSpace(16)
        InsertStringEx("主索形式示意图")
        InsertLineStringEx("")
        ' The handle is passed ByRef; each writer returns with the file positioned just after its
        ' last record, which is where the next writer must begin.
        WriteMainRopeParam(nFileNum, strwork, strPath)

        InsertLineStringEx("")
        WriteT2("二. 主索单位重和破断力计算")
        WriteMainRopeCalu3(nFileNum, strwork, strPath)

        WriteT2("三. 主索最大张力和强度验算")
        WriteMainRopeCalu4(nFileNum, strwork, strPath)

        WriteT2("四. 主索应力验算")
        WriteMainRopeCalu5(nFileNum, strwork, strPath)

        ' When this returns True, control jumps straight to FileClose and section five is not
        ' written; its records remain unread, which has no effect because the file is closed
        ' immediately.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            GoTo Exit_MainRopeBook
        End If
ContinueMainRopeBook:
        WriteT2("五. 主索安装张力和初始安装垂度")
        WriteMainRopeCalu6(nFileNum, strwork, strPath)
        InsertLineStringEx("")
Exit_MainRopeBook:

        ' Reached on both paths, so the file number from FreeFile is always released.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Writes section one of the main-cable report: spans, the four elevations, wire strength,
    ''' loads, hoist arrangement, wheel count and roller diameter, rope type and grouping, and the
    ''' optional temperature data. After one string record the reads follow the layout below
    ''' exactly; two branches depend on flags read from the file.
    ''' </summary>
    Private Sub WriteMainRopeParam(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num1, num2 As Short
        Dim f1, f2, f3, f4 As Single
        Dim Strdata1 As String = ""
        ' Section header record; its value is not printed, and the variable is reused later for
        ' the rope type string.
        Input(nFileNum, Strdata1)
        ' Inside this block text is appended through the control interleaved with base-class
        ' helper calls, so the statement order is the order of the printed text.
        With frmTestMyControl.MyRechTxt1
            SetDefault()
            .InsertLineString("")
            ' Main span first, then the two side spans, read into f4, f1, f2 and printed as L, La,
            ' Lb.
            Input(nFileNum, f4)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(4)
            .InsertString("1.  主索跨径 L = " & Microsoft.VisualBasic.Format(f4, "###0.00"))
            .InsertString("m,两边跨度分别为 L")
            WriteDownNote("a")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString("m, L")
            WriteDownNote("b")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString("m.")
            .InsertLineString("")

            ' The four elevations are printed in a different order than they are read: file values
            ' 10, 20, 30, 40 give f4=10, f1=20, f2=30, f3=40, and the text shows HA=10, HB=30,
            ' HC=40, HD=20. Keep this mapping in step with the file layout.
            Input(nFileNum, f4)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(8)
            .InsertString("主索两端及其两塔架顶端四点标高分别为 H")
            WriteDownNote("A")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f4, "###0.00"))
            .InsertString("m, H")
            WriteDownNote("B")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString("m, H")
            WriteDownNote("C")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.00"))
            .InsertString("m, H")
            WriteDownNote("D")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString("m.")
            .InsertLineString("")
            .InsertLineString("")

            ' "###0.00" always shows at least one integer digit and two decimals; a stored 1670
            ' prints as 1670.00.
            Input(nFileNum, f4)
            WriteSpace(4)
            .InsertString("2.  钢丝绳的公称抗拉强度采用 " & Microsoft.VisualBasic.Format(f4, "###0.00") & "MPa.")
            .InsertLineString("")

            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(8)
            .InsertString("主索作用荷载：吊具、跑车等重 " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN,")
            .InsertString("吊运块件重" & Microsoft.VisualBasic.Format(f2, "###0.00") & "kN。")
            .InsertLineString("")

            ' Hoist flag, then hoist-point spacing. The spacing is always read, even for flag 0
            ' (single point), and is printed only for flag 1; any other flag prints nothing, but
            ' both records are still consumed.
            Input(nFileNum, num1)
            Input(nFileNum, f4)
            WriteSpace(8)
            If num1 = 0 Then
                .InsertString("采用单吊点起吊。")
            ElseIf num1 = 1 Then
                .InsertString("采用双吊点起吊，吊点的水平距离为 " & Microsoft.VisualBasic.Format(f4, "###0.00") & "m .")
            End If
            .InsertLineString("")

            ' Both values are Short, so the file must hold integers within 16-bit range; wheel
            ' count n and minimum roller diameter in mm are printed as whole numbers.
            Input(nFileNum, num1)
            Input(nFileNum, num2)
            WriteSpace(8)
            .InsertString("一根主索上的行车轮数 n = " & Microsoft.VisualBasic.Format(num1, "###0") & ",")
            .InsertString("平滚最小直径 Dmin = " & Microsoft.VisualBasic.Format(num2, "###0") & "mm .")
            .InsertLineString("")
            .InsertLineString("")

            ' Rope type string followed by the number of strands per group.
            Input(nFileNum, Strdata1)
            Input(nFileNum, num1)
            WriteSpace(4) '主索分组
            .InsertString("3.  主索钢丝选用的类型和型号：" & Strdata1)
            SetDefault()
            .InsertString(", 采用 " & Microsoft.VisualBasic.Format(num1, "###0") & " 股为一组.")
            .InsertLineString("")
            .InsertLineString("")

            ' Temperature flag. The temperature difference and expansion coefficient are read only
            ' when the flag is 1, so the file holds them only in that case; with any other flag
            ' the next record already belongs to section two, and only the blank line is written.
            Input(nFileNum, num1)
            If num1 = 0 Then
                WriteSpace(4)
                .InsertString("4.  主索钢丝绳不考虑温度变化的影响.")
            ElseIf num1 = 1 Then '考虑温度
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                WriteSpace(4)
                .InsertString("4.  主索钢丝绳考虑温度变化的影响.")
                .InsertString("使用时的最大温度差 △t = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "°")
                ' The coefficient is printed as a mantissa followed by ×10 with a raised -5, so
                ' the stored value is in units of 1e-5; a stored 1.2 shows as 1.20×10⁻⁵.
                .InsertString(",钢索的线膨胀系数为 " & Microsoft.VisualBasic.Format(f2, "###0.00") & "×10")
                WriteUpNote("-5")
                SetDefault()
                .InsertLineString(".")
            End If
            .InsertLineString("")
        End With
    End Sub

    Private Sub WriteMainRopeFormula(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)

    End Sub

    ''' <summary>
    ''' Section two: unit weight and breaking force. It only prints stored values; the products
    ''' shown are not recomputed, so the printed result is whatever the file holds.
    ''' </summary>
    Private Sub WriteMainRopeCalu3(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Short
        Dim f5, f1, f2, f3, f4 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' Strand count, weight per metre in kg/m and the resulting kN/m value, laid out as g =
            ' count × kg/m = kN/m.
            Input(nFileNum, num3)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(8)
            .InsertString("主索单位重：g = " & Microsoft.VisualBasic.Format(num3, "###0"))
            .InsertString(" × " & Microsoft.VisualBasic.Format(f1, "###0.000") & "kg/m = ")
            .InsertString(Microsoft.VisualBasic.Format(f2, "###0.000") & "kN/m.")
            .InsertLineString("")

            .InsertLineString("")
            ' Four records: nominal strength (printed without decimals), total wire area in mm²,
            ' strength again, and breaking force in kN.
            Input(nFileNum, f5)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(8)
            .InsertLineString("采用公称抗拉强度为" & Microsoft.VisualBasic.Format(f5, "###0") & "MPa的钢丝绳，其破断拉力总和等于")
            WriteSpace(12)
            .InsertString(Microsoft.VisualBasic.Format(f1, "###0.000") & "mm")
            WriteUpNote(2)
            .InsertString(" × " & Microsoft.VisualBasic.Format(f2, "###0") & "MPa = ")
            .InsertString(Microsoft.VisualBasic.Format(f3, "###0.000") & "kN .")
            .InsertLineString("")

            .InsertLineString("")
            ' Five records: the conversion factor, then the count, two factors and result that
            ' make up the Tn line printed further down.
            Input(nFileNum, f5)
            Input(nFileNum, num3)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(8)
            .InsertString("主索钢丝的换算系数为" & Microsoft.VisualBasic.Format(f5, "###0.00") & " .")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            .InsertLineString("所以钢丝绳总破断力：")
            WriteSpace(12)
            .InsertString("Tn = " & Microsoft.VisualBasic.Format(num3, "###0"))
            .InsertString(" × " & Microsoft.VisualBasic.Format(f1, "###0.000") & " × " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.000") & "kN .")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section three: support reactions, allowable tension and maximum sag, shown mostly as formula
    ''' images with a few stored values.
    ''' </summary>
    Private Sub WriteMainRopeCalu4(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Short
        Dim f5, f1, f2, f3, f4 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' These two records are read but not printed, because the reactions appear only as
            ' formula images; they must still be consumed so that the safety factor K is the next
            ' value.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(5)
            .InsertLineString("1. 主索两塔架支座反力可由公式求得：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_Va.bmp", 100, 100, True)
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_Vb.bmp", 100, 100, True)
            .InsertLineString("")

            ' Tension safety factor K.
            Input(nFileNum, f5)
            WriteSpace(8)
            .InsertString("当跑车吊重后，位于跨中平衡状态，此时主索产生最大拉力，")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("查得主索的张力安全系数 K = " & Microsoft.VisualBasic.Format(f5, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")

            ' Breaking force T, factor K and the allowable tension, printed as T/K = result with
            ' the result taken from the file.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(8)
            .InsertLineString("则主索的容许张力为：")
            WriteSpace(12)
            .InsertString("Tmax = T/K = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString("/" & Microsoft.VisualBasic.Format(f2, "###0.00") & " = " & Microsoft.VisualBasic.Format(f3, "###0.00") & "kN.")

            Dim num4 As Short
            ' Hoist flag, spacing and maximum sag are all read before any is printed; the spacing
            ' is shown only in the double-point case but is always consumed.
            Input(nFileNum, num4)
            Input(nFileNum, f1)
            Input(nFileNum, f2)

            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(5)
            .InsertLineString("2. 主索在荷载作用下的垂度满足：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_fx.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("当荷载位于跨中时起吊，主索垂度最大：")
            WriteSpace(8)
            ' Flag 0 picks the single-point sag formula image and flag 1 the double-point one; any
            ' other value shows neither image, but the fmax line is still written.
            If num4 = 0 Then
                .InsertLineString("主索单吊点起吊，满足")
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_fmax1.bmp", 100, 100, True)
            ElseIf num4 = 1 Then
                .InsertLineString("主索双吊点起吊，吊点水平间距为" & Microsoft.VisualBasic.Format(f1, "###0.00") & "m,满足")
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_fmax2.bmp", 100, 100, True)
            End If
            .InsertLineString("")
            WriteSpace(8)
            .InsertLineString("跨中吊重后的最大垂度为：")
            WriteSpace(16)
            .InsertString("fmax = " & Microsoft.VisualBasic.Format(f2, "###0.00") & "m.")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section four: bending stress and its safety ratio, then contact stress and its safety ratio,
    ''' each followed by a red pass or fail verdict against 2.
    ''' </summary>
    Private Sub WriteMainRopeCalu5(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim f5, f1, f2 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' Elastic modulus Ek, then the resulting maximum stress; the formula image between the
            ' two lines carries the expression.
            Input(nFileNum, f5)
            Input(nFileNum, f1)
            WriteSpace(5)
            .InsertString("1. 主索弹性模量查表得 E")
            WriteDownNote("k")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f5, "###0.00") & "MPa,代入公式，")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_sigma1.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("式中 n 是指行车轮数.")
            WriteSpace(12)
            ' The second argument selects which symbol glyph the helper inserts; the same number
            ' is passed wherever that symbol recurs in these reports.
            PowerBmp.InsertLaDing(strPath, 6)
            WriteDownNote("max")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "MPa.")
            .InsertLineString("")
            .InsertLineString("")

            ' Three records, numerator, denominator and ratio, printed as a/b = ratio; the ratio
            ' comes from the file and is not divided here.
            Input(nFileNum, f5)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(8)
            .InsertLineString("根据公式")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_yita.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("有 ")
            PowerBmp.InsertLaDing(strPath, 8)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f5, "###0.00") & "/" & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            ' Red is set before the verdict, and SetDefault afterwards restores the normal style
            ' for the following text.
            .SelColor = RGB(255, 0, 0)
            ' Both comparisons are strict, so a ratio of exactly 2 prints no verdict; 2.35 passes
            ' and 1.80 fails.
            If f2 > 2 Then
                .InsertString("抗拉安全系数大于2，满足要求！")
            ElseIf f2 < 2 Then
                .InsertString("抗拉安全系数小于2，不满足要求！")
            End If
            SetDefault()
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(5)
            .InsertString("2. 接触应力按下面的公式计算，这里 d 为钢丝直径，Dmin为平滚最小直径，")
            .InsertLineString("")
            WriteSpaceEx(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_sigma2.bmp", 100, 100, True)
            ' A single record: the contact stress value.
            Input(nFileNum, f5)
            WriteSpace(8)
            .InsertString("所以有")
            PowerBmp.InsertLaDing(strPath, 6)
            WriteDownNote("max")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f5, "###0.00") & "MPa.")
            .InsertLineString("")
            .InsertLineString("")

            ' Same three-record ratio layout as the first check, with the same threshold of 2 and
            ' the same silent case at exactly 2.
            Input(nFileNum, f5)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(8)
            .InsertLineString("根据公式")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_yita.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("有 ")
            PowerBmp.InsertLaDing(strPath, 8)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f5, "###0.00") & "/" & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .SelColor = RGB(255, 0, 0)
            If f2 > 2 Then
                .InsertString("抗拉安全系数大于2，满足要求！")
            ElseIf f2 < 2 Then
                .InsertString("抗拉安全系数小于2，不满足要求！")
            End If
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section five: the general tension equation, load values, equivalent modulus, the cubic for
    ''' the initial tension H0 and the resulting initial sag.
    ''' </summary>
    Private Sub WriteMainRopeCalu6(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Short
        Dim f1, f2 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            WriteSpace(5)
            .InsertLineString("1. 主索在荷载作用、温度变化何主索弹性伸缩影响的主索张力普遍方程为：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_Hx.bmp", 100, 100, True)
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("对于安装主索初始张力H")
            WriteDownNote(0)
            .InsertLineString("则满足如下方程：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_Hx0.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("式中：")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_HxG.bmp", 100, 100, True)
            .InsertLineString("")

            ' Loaded state: Q and G in kN.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(8)
            .InsertString("吊重状态：Q = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN,")
            .InsertString("G = " & Microsoft.VisualBasic.Format(f2, "###0.00") & "kN；")
            .InsertLineString("")

            ' Empty state Q0; the temperature text continues on the same line without a break.
            Input(nFileNum, f1)
            WriteSpace(8)
            .InsertString("空状态：Q")
            WriteDownNote("0")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN,")

            ' Unlike section one, the temperature flag and its value are both always read here, so
            ' the file holds the value even when the flag is 0; flag 0 prints Δt = 0 and ignores
            ' the value.
            Input(nFileNum, num3)
            Input(nFileNum, f1)
            If num3 = 0 Then
                .InsertString("不计温度，△t = 0 .")
            ElseIf num3 = 1 Then
                .InsertString("使用时考虑温度变化，△t = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "°")
            End If
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            .InsertLineString("由于两端锚固端比较长，主索按三跨计算。")
            WriteSpace(8)
            .InsertLineString("换算弹性模量：")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_E1.bmp", 100, 100, True)
            ' Equivalent modulus E1 used for the three-span treatment.
            Input(nFileNum, f1)
            WriteSpace(8)
            .InsertString("E")
            WriteDownNote("1")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "MPa,则有张力方程：")
            .InsertLineString("")
            .InsertLineString("")

            ' Coefficients of H0³ + a·H0² + b = 0, in that order; each is wrapped in parentheses
            ' so a negative value reads correctly, e.g. a = -125.5 prints as "+ (-125.50)H0²".
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            WriteSpace(16)
            .InsertString("H")
            WriteDownNote(0)
            WriteUpNote(3)
            .InsertString(" + (" & Microsoft.VisualBasic.Format(f1, "###0.00") & ")H")
            WriteDownNote(0)
            WriteUpNote(2)
            .InsertString(" + (" & Microsoft.VisualBasic.Format(f2, "###0.00") & ") = 0")
            .InsertLineString("")
            .InsertLineString("")

            ' The root H0 is read from the file; the cubic is not solved here.
            Input(nFileNum, f1)
            WriteSpace(8)
            .InsertString("解得：H")
            WriteDownNote(0)
            .InsertLineString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN .")
            .InsertLineString("")

            WriteSpace(5)
            .InsertString("2. 初始安装垂度 f")
            WriteDownNote(0)
            .InsertLineString("为：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\MR_f0.bmp", 100, 100, True)
            .InsertLineString("")
            ' Initial installation sag f0 in metres.
            Input(nFileNum, f1)
            WriteSpace(8)
            .InsertLineString("经过计算得到，初始安装垂度为 " & Microsoft.VisualBasic.Format(f1, "###0.00") & " m.")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub
#End Region

#Region "扣索计算书输出"
    ''' <summary>
    ''' Writes the tie-back cable report with the same file setup as WriteMainRopeBook; section six
    ''' and the trailing blank lines are skipped when yFuncTestAccount returns True.
    ''' </summary>
    Sub WriteKouRopeBook(ByRef strpath As String, ByRef strwork As String)
        strpath = My.Application.Info.DirectoryPath
        If Right(strpath, 1) = "\" Then strpath = strpath Else strpath = strpath & "\"
        '文件读取
        Dim nfilenum As Integer
        Dim strhead As String
        strhead = strwork & "CAL_XXXX.DAT"
        nfilenum = FreeFile()
        ' Sequential input again, so the six section writers below must read in exactly the file's
        ' record order.
        FileOpen(nfilenum, strhead, OpenMode.Input)

        WriteTitle("扣索设计计算书")
        InsertLineStringEx("")
        SetHead_2()

        WriteZWL("依据规范:", True)
        SetDefault()
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True)
        WriteZWL("《钢结构设计标准》GB50017-2017", True)
        WriteZWL("《路桥施工计算手册》(周永兴等编著)", True)

        WriteT2("一. 参数信息")
        WriteSpace(8)
        InsertLineStringEx("桁架钢管拱架设过程中，为消去拱脚处的附加弯矩，便于调整拱肋标高，常在拱脚安装")
        WriteSpace(4)
        InsertLineStringEx("辊轴铰，在其余各节段接头处用临时螺栓联接，故视为铰接，接头弯矩为零，可用静力平衡")
        WriteSpace(4)
        InsertLineStringEx("法递推计算。")

        WriteSpace(8)
        InsertLineStringEx("静力平衡法计算扣索索力时，因钢骨架刚度相对于扣索刚度为无穷大，视为刚体，按简")
        WriteSpace(4)
        InsertLineStringEx("支斜梁模式计算，节段中心一律认为作用在梁杆中心，扣索索力计算如下。")
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strpath + "bmp\R_KouRope.bmp", 100, 100, True)
        SetDefault()
        WriteSpace(16)
        InsertStringEx("扣索结构示意图")
        InsertLineStringEx("")
        ' From here the section writers consume the file in order: parameters, formula header,
        ' segment geometry, joint reactions, cable forces and strength check.
        WriteKouRopeParam(nfilenum, strwork, strpath)  '扣索已知参数

        InsertLineStringEx("")
        WriteT2("二. 计算公式")
        ' This section reads only its header record; all its formulas are images.
        WriteKouRopeFormula(nfilenum, strwork, strpath)

        WriteT2("三. 计算各节段水平、竖直投影长，扣索与斜直梁的夹角")
        WriteKouRopeCalu1(nfilenum, strwork, strpath)

        WriteT2("四. 计算各接头处的竖直和水平反力")
        WriteKouRopeCalu2(nfilenum, strwork, strpath)

        WriteT2("五. 各扣索索力值")
        WriteKouRopeCalu3(nfilenum, strwork, strpath)

        ' A True result jumps past section six to FileClose, leaving that section's records
        ' unread.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            GoTo Exit_KouRopeBook
        End If
ContinueKouRopeBook:
        WriteT2("六. 扣索钢丝绳强度验算")
        WriteKouRopeCalu4(nfilenum, strwork, strpath)

        InsertLineStringEx("")

        InsertLineStringEx("")
        InsertLineStringEx("")
        InsertLineStringEx("")

Exit_KouRopeBook:
        ' Reached on both paths, so the file is always closed.
        FileClose(nfilenum)
    End Sub

    ''' <summary>
    ''' Section one of the tie-back report: arch span data, distribution method, the half-arch
    ''' segment table, closure segment data and the cable type.
    ''' </summary>
    Private Sub WriteKouRopeParam(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim f1, f2, f3, f4 As Single
        Dim num, i As Short
        Dim k As Object
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            SetDefault()
            .InsertLineString("")
            ' Span, rise and design camber, read into f4, f1, f2.
            Input(nfilenum, f4)
            Input(nfilenum, f1)
            Input(nfilenum, f2)
            WriteSpace(4)
            .InsertString("1.  拱桥计算跨径 L = " & Microsoft.VisualBasic.Format(f4, "###0.00"))
            .InsertString("m,计算矢高 f = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString("m, 设计预拱度")
            PowerBmp.InsertLaDing(strpath, 12)
            .InsertString("= " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString("m.")
            .InsertLineString("")

            ' Distribution flag, where 0, 1 and 2 select the three printed methods, followed by
            ' the arch axis coefficient m; any other flag prints only the coefficient.
            Input(nfilenum, i)
            Input(nfilenum, f1)
            WriteSpace(8)
            If i = 0 Then
                .InsertString("按降一级拱轴系数分配，")
            ElseIf i = 1 Then
                .InsertString("按降半级拱轴系数分配，")
            ElseIf i = 2 Then
                .InsertString("按二次抛物线分配，")
            End If
            .InsertString("拱轴系数 m = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "。")
            .InsertLineString("")
            .InsertLineString("")

            ' Total number of large segments, printed only.
            Input(nfilenum, i)
            WriteSpace(4)
            .InsertString("2.  每条主拱钢管拱桁架分 " & Microsoft.VisualBasic.Format(i, "###0"))
            .InsertString(" 个大段制作，考虑对称性，半拱各节段长度、重量等参数如下：")
            .InsertLineString("")
            .InsertLineString("")
            ' The table row count is a separate record, so it need not equal the total printed
            ' above.
            Input(nfilenum, i)
            WriteSpace(8)
            .InsertString("吊装节段编号i")
            WriteSpace(2)
            .InsertString("节段水平投影(m)")
            WriteSpace(2)
            .InsertString("扣点水平投影(m)")
            WriteSpace(2)
            .InsertString("扣索与塔轴夹角(°)")
            WriteSpace(2)
            .InsertString("节段重量(kN)")
            .InsertLineString("")
            .InsertLineString("")
            ' k is declared Object, so the loop runs with a late-bound counter; Format still
            ' prints it as a whole number.
            For k = 1 To i
                WriteSpace(15)
                .InsertString(Microsoft.VisualBasic.Format(k, "###0"))
                ' Each row holds exactly four values: segment horizontal projection, tie point
                ' projection, angle to the tower axis and weight. With a row count of 3 the loop
                ' reads 12 values.
                For num = 1 To 4
                    WriteSpace(11)
                    Input(nfilenum, f1)
                    .InsertString(Microsoft.VisualBasic.Format(f1, "###0.00"))
                Next
                .InsertLineString("")
            Next

            .InsertLineString("")
            ' Closure segment weight, then the weighting factor for the share applied at the
            ' preceding joint.
            Input(nfilenum, f1)
            Input(nfilenum, f2)
            WriteSpace(8)
            .InsertString("合拢段重量为 " & Microsoft.VisualBasic.Format(f1, "###0.00") & " kN,")
            .InsertString("合拢段作用在上一节段接头处的重量权重系数为 " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertLineString(".")
            .InsertLineString("")
            '扣索
            Input(nfilenum, Strdata1)
            Input(nfilenum, i)
            Input(nfilenum, f1)
            WriteSpace(4)
            .InsertString("3.  扣索钢丝选用的类型和型号：" & Strdata1)
            .InsertString(", 采用 " & Microsoft.VisualBasic.Format(i, "###0") & " 股为一组.")
            .InsertLineString("")

            WriteSpace(8)
            .InsertString("扣索钢丝绳的公称抗拉强度采用 " & Microsoft.VisualBasic.Format(f1, "###0.00") & "MPa.")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub


    ''' <summary>
    ''' Prints four formula images and two symbol legends; its only file read is the header record.
    ''' </summary>
    Private Sub WriteKouRopeFormula(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("各扣索索力T,各节段接头处水平反力Hi,竖直反力Vi可由以下公式求得：")
            .InsertLineString("")
            WriteSpace(8)
            .InsertLineString("1. ")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strpath + "bmp\R_KouRope_T.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("2. ")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strpath + "bmp\R_KouRope_Vi.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("3. ")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strpath + "bmp\R_KouRope_Hi.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertLineString("4. ")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strpath + "bmp\R_KouRope_beita.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("其中 ")
            PowerBmp.InsertLaDing(strpath, 4)
            .InsertString(" 是扣索与节段梁的夹角；")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.InsertLaDing(strpath, 2)
            .InsertString("是节段梁与水平方向夹角。")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section three: a table of horizontal and vertical projections and angles for each segment.
    ''' </summary>
    Private Sub WriteKouRopeCalu1(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim num As Short
        Dim f1, f2, f3, f4, f5 As Single
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' Whole rows go through WriteZWL_U_D, so columns line up only through the literal
            ' spaces in the strings.
            WriteZWL_U_D("拱桥节段编号 l1(m)  l2(m)  h1(m)  h2(m)  θ(°)", True)
            ' Row count, then five values per row: l1, l2, h1, h2 and θ. Lengths print with one
            ' decimal, heights and the angle with four.
            Input(nfilenum, num)
            For i As Short = 1 To num
                Input(nfilenum, f1)
                Input(nfilenum, f2)
                Input(nfilenum, f3)
                Input(nfilenum, f4)
                Input(nfilenum, f5)
                WriteZWL_U_D("      " & Microsoft.VisualBasic.Format(i, "###0") & "   " _
                             & Microsoft.VisualBasic.Format(f1, "###0.0") & "   " & Microsoft.VisualBasic.Format(f2, "###0.0") _
                             & "   " & Microsoft.VisualBasic.Format(f3, "###0.0000") & "   " & Microsoft.VisualBasic.Format(f4, "###0.0000") _
                             & "   " & Microsoft.VisualBasic.Format(f5, "###0.0000"), True)
            Next
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section four: for each row, segment number, joint number and the two joint reactions.
    ''' </summary>
    Private Sub WriteKouRopeCalu2(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim num As Short
        Dim f1, f2, f3, f4 As Single
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("吊装节段编号i")
            WriteSpace(4)
            .InsertString("接头编号j")
            WriteSpace(4)
            .InsertString("接头竖直反力Hi(kN)")
            WriteSpace(4)
            .InsertString("接头水平反力Vi(kN)")
            .InsertLineString("")
            .InsertLineString("")
            ' Row count, then four values per row; the first two are formatted without decimals,
            ' so a stored 2.6 shows as 3.
            Input(nfilenum, num)
            For i As Short = 1 To num
                Input(nfilenum, f1)
                Input(nfilenum, f2)
                Input(nfilenum, f3)
                Input(nfilenum, f4)
                WriteSpace(14)
                .InsertString(Microsoft.VisualBasic.Format(f1, "###0"))
                WriteSpace(12)
                .InsertString(Microsoft.VisualBasic.Format(f2, "###0"))
                WriteSpace(14)
                .InsertString(Microsoft.VisualBasic.Format(f3, "###0.0000"))
                WriteSpace(12)
                .InsertString(Microsoft.VisualBasic.Format(f4, "###0.0000"))
                .InsertLineString("")
            Next
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section five: a lower-triangular table of cable forces, one row per stage, followed by one
    ''' extra row.
    ''' </summary>
    Private Sub WriteKouRopeCalu3(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim num As Short
        Dim f5 As Single
        Dim i As Object
        Dim k As Short
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        ' num is read before any output and sets both the number of header columns and the number
        ' of stage rows.
        Input(nfilenum, num)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            WriteSpace(0)
            .InsertString("吊装节段编号i")
            ' i is Object; the inner loop compares the Short k against it through late binding.
            For i = 1 To num
                WriteSpace(2)
                .InsertString(Microsoft.VisualBasic.Format(i, "###0") & "号扣索索力(kN)")
            Next
            .InsertLineString("")
            For i = 1 To num
                WriteSpace(12)
                .InsertString(Microsoft.VisualBasic.Format(i, "###0"))
                ' Row i reads i values, so the stage rows together read num(num+1)/2 values; with
                ' num = 3 that is 1 + 2 + 3 = 6.
                For k = 1 To i
                    WriteSpace(14)
                    Input(nfilenum, f5)
                    .InsertString(Microsoft.VisualBasic.Format(f5, "###0.0000"))
                Next
                .InsertLineString("")
            Next

            ' The extra row is labelled num + 1 and reads num more values; with num = 3 the method
            ' reads 6 + 3 = 9 values in all.
            WriteSpace(12)
            .InsertString(Microsoft.VisualBasic.Format(num + 1, "###0"))
            For i = 1 To num
                WriteSpace(14)
                Input(nfilenum, f5)
                .InsertString(Microsoft.VisualBasic.Format(f5, "###0.0000"))
            Next
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section six: maximum cable force and its stress, then the safety ratio checked against 2.
    ''' </summary>
    Private Sub WriteKouRopeCalu4(ByRef nfilenum As Integer, ByRef strWork As String, ByRef strpath As String)
        Dim f1, f2, f3 As Single
        Dim Strdata1 As String = ""
        Input(nfilenum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' Maximum force and maximum tensile stress, each shown with four decimals.
            Input(nfilenum, f1)
            Input(nfilenum, f2)
            WriteSpace(5)
            .InsertString("1. 各节段在吊装过程中，扣索索力最大值为 Tmax = " & Microsoft.VisualBasic.Format(f1, "###0.0000"))
            .InsertString("kN，最大拉应力为 ")
            PowerBmp.InsertLaDing(strpath, 6)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f2, "###0.0000") & "MPa 。")
            .InsertLineString("")
            .InsertLineString("")

            ' Numerator, denominator and ratio; the ratio is read from the file, not computed.
            Input(nfilenum, f1)
            Input(nfilenum, f2)
            Input(nfilenum, f3)
            WriteSpace(5)
            .InsertString("2. 根据钢丝索强度验算公式")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strpath + "bmp\MR_yita.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("有 ")
            PowerBmp.InsertLaDing(strpath, 8)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "/" & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.00"))

            .SelColor = RGB(255, 0, 0)
            ' Strict comparisons, so a ratio of exactly 2 prints no verdict; 2.10 passes and 1.95
            ' fails.
            If f3 > 2 Then
                .InsertString("   ＞2, 抗拉安全系数大于2，满足要求！")
            ElseIf f3 < 2 Then
                .InsertString("   ＜2, 抗拉安全系数小于2，不满足要求！")
            End If
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub
#End Region

#Region "起重索设计计算书"
    ''' <summary>
    ''' Hoisting cable report with the same file setup. Section three's heading is written before
    ''' the yFuncTestAccount check, so when that check returns True the report ends with the heading
    ''' and no body.
    ''' </summary>
    Sub WriteQiZhongRopeBook(ByRef strPath As String, ByRef strwork As String)
        strPath = My.Application.Info.DirectoryPath
        If Right(strPath, 1) = "\" Then strPath = strPath Else strPath = strPath & "\"
        '写入文件读取
        Dim nFileNum As Integer
        Dim strHead As String
        strHead = strwork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        FileOpen(nFileNum, strHead, OpenMode.Input)

        WriteTitle("起重索设计计算书")
        InsertLineStringEx("")
        SetHead_2()

        WriteZWL("依据规范:", True)
        SetDefault()
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True)
        WriteZWL("《钢结构设计标准》GB50017-2017", True)
        WriteZWL("《路桥施工计算手册》(周永兴等编著)", True)

        WriteT2("一. 参数信息")
        WriteQiZhongRopeParam(nFileNum, strwork, strPath)

        WriteT2("二. 计算起重索绕过绞车端的张力")
        WriteQiZhongRopeCalu1(nFileNum, strwork, strPath)

        WriteT2("三. 应力验算")
        ' A True result skips the stress checks and the trailing blank lines and goes straight to
        ' FileClose.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            GoTo Exit_QiZhongRopeBook
        End If
ContinueQiZhongRopeBook:
        WriteQiZhongRopeCalu2(nFileNum, strwork, strPath)

        InsertLineStringEx("")

        InsertLineStringEx("")
        InsertLineStringEx("")
        InsertLineStringEx("")

Exit_QiZhongRopeBook:

        ' Reached on both paths, so the file is always closed.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Section one of the hoisting cable report. num3 is Integer here, unlike the Short counters
    ''' elsewhere, and is reused for four successive values.
    ''' </summary>
    Private Sub WriteQiZhongRopeParam(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Integer
        Dim f1 As Single
        Dim strdata1 As String = ""
        Input(nFileNum, strdata1)
        With frmTestMyControl.MyRechTxt1
            SetDefault()
            .InsertLineString("")

            Input(nFileNum, f1)
            ' The rope type string overwrites the header value read at the top of this method.
            Input(nFileNum, strdata1)
            WriteSpace(8)
            .InsertString("起重索起吊总重 Q = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN,")
            .InsertLineString("起重索选用：" & strdata1 & ".")
            .InsertLineString("")

            ' Number of turning pulleys.
            Input(nFileNum, num3)
            WriteSpace(8)
            .InsertString("转向滑轮轮数 ")
            PowerBmp.InsertLaDing(strPath, 15)
            .InsertString(" = " & Microsoft.VisualBasic.Format(num3, "###0"))
            ' One record drives two printed values: the working line count n is shown as the
            ' record plus one and the block sheave count m as the record itself, so a stored 4
            ' prints n = 5 and m = 4.
            Input(nFileNum, num3)
            .InsertString(",起重索工作线数 n = " & Microsoft.VisualBasic.Format(num3 + 1, "###0"))
            .InsertString(",滑轮组轮数 m = " & Microsoft.VisualBasic.Format(num3, "###0"))
            ' Pulley diameter, printed as a whole number without a unit.
            Input(nFileNum, num3)
            .InsertString(",滑轮直径 D")
            WriteDownNote("min")
            .InsertLineString(" = " & Microsoft.VisualBasic.Format(num3, "###0") & ".")
            .InsertLineString("")

            ' Lift flag (0 single point, 1 two points), then nominal strength; the strength is
            ' always read, and any other flag prints only the strength.
            Input(nFileNum, num3)
            Input(nFileNum, f1)
            WriteSpace(8)
            If num3 = 0 Then
                .InsertString("采用单点起吊，")
            ElseIf num3 = 1 Then
                .InsertString("采用两点起吊，")
            End If
            .InsertString("公称抗拉强度为 " & Microsoft.VisualBasic.Format(f1, "###0.00") & "MPa.")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section two: maximum tension at the winch end, shown as a product over a divisor, with the
    ''' result taken from the file.
    ''' </summary>
    Private Sub WriteQiZhongRopeCalu1(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim f1, f2, f3, f4 As Single
        Dim strdata1 As String = ""
        Input(nFileNum, strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            ' Four records printed as Tmax = a × b / c = d, each with three decimals.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
            WriteSpace(8)
            .InsertLineString("根据公式：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QZ_Rope_Tmax.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("T")
            WriteDownNote("max")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.000") & " × " & Microsoft.VisualBasic.Format(f2, "###0.000"))
            .InsertString(" ／ " & Microsoft.VisualBasic.Format(f3, "###0.000") & " ＝ " & Microsoft.VisualBasic.Format(f4, "###0.000"))
            .InsertString("kN.")
            .InsertLineString("")

            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section three: contact stress and its ratio, then total breaking force and the overall
    ''' safety factor, each checked against fixed limits.
    ''' </summary>
    Private Sub WriteQiZhongRopeCalu2(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Integer
        Dim f1, f2, f3, f4, f5 As Single
        Dim strdata1 As String = ""
        Input(nFileNum, strdata1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            WriteSpace(4)
            .InsertLineString("1.接触应力：")
            ' Six records laid out as a / (b/1000) + c × d / n = result; n is Integer and appears
            ' only in the text, so a zero causes no division.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
            Input(nFileNum, num3)
            Input(nFileNum, f5)
            WriteSpace(8)
            .InsertLineString("根据应力公式：")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QZ_Rope_Xigma.bmp", 100, 100, True)
            WriteSpace(8)
            PowerBmp.InsertLaDing(strPath, 6)
            WriteDownNote("max")
            ' f2 is divided by 1000 only for display, so a stored 2500 shows as 2.500; the result
            ' f5 is still the stored value.
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.000") & "／" & Microsoft.VisualBasic.Format(f2 / 1000, "###0.000"))
            .InsertString(" ＋ " & Microsoft.VisualBasic.Format(f3, "###0.000") & "×" & Microsoft.VisualBasic.Format(f4, "###0.00"))
            .InsertString("／" & Microsoft.VisualBasic.Format(num3, "###0") & " ＝ " & Microsoft.VisualBasic.Format(f5, "###0.000"))
            .InsertLineString("MPa.")
            .InsertLineString("")

            WriteSpace(8)
            .InsertLineString("由公式得：")
            ' Numerator, denominator and ratio for the first check.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QZ_Rope_yita.bmp", 100, 100, True)
            WriteSpace(8)
            .SelColor = RGB(255, 0, 0)
            PowerBmp.InsertLaDing(strPath, 8)
            .SelColor = RGB(255, 0, 0)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & " ／ " & Microsoft.VisualBasic.Format(f2, "###0.00") & " ＝ ")
            .InsertString(Microsoft.VisualBasic.Format(f3, "###0.00"))
            ' This check uses <= for the failing branch, so a ratio of exactly 2 prints the
            ' failing verdict, while 2.01 passes.
            If f3 > 2 Then
                .InsertString("  (＞ 2) ，满足条件！")
            ElseIf f3 <= 2 Then
                .InsertString("  (＜ 2) ，不满足条件！")
            End If
            SetDefault()
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            .InsertLineString("2.总拉应力验算：")
            ' Tn as a three-factor product with its result, all four values read from the file.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
            WriteSpace(8)
            .InsertString("T")
            WriteDownNote("n")
            .InsertString(" ＝ " & Microsoft.VisualBasic.Format(f1, "###0.00") & " × " & Microsoft.VisualBasic.Format(f2, "###0.00") & " × ")
            .InsertString(Microsoft.VisualBasic.Format(f3, "###0.00") & " ＝ " & Microsoft.VisualBasic.Format(f4, "###0.00") & "kN")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertLineString("由公式得：")
            ' Numerator, denominator and the factor k.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QZ_Rope_k.bmp", 100, 100, True)
            WriteSpace(8)
            .SelColor = RGB(255, 0, 0)
            .InsertString("k = " & Microsoft.VisualBasic.Format(f1, "###0.00") & " ／ " & Microsoft.VisualBasic.Format(f2, "###0.00") & " ＝ ")
            .InsertString(Microsoft.VisualBasic.Format(f3, "###0.00"))
            ' Three bands: above 6 passes, below 5 fails, and anything from 5 to 6 inclusive gets
            ' the case-by-case message; 5.5 and 6.0 both land in that band, 4.9 fails.
            If f3 > 6 Then
                .InsertString("  (＞ 5 ～ 6) ，满足条件！")
            ElseIf f3 < 5 Then
                .InsertString("  (＜ 5 ～ 6) ，不满足条件！")
            Else
                .InsertString("  (＝ 5 ～ 6) ，应视具体情况而定！")
            End If
            SetDefault()
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

#End Region

#Region "牵引索计算输出"
    ''' <summary>
    ''' Traction cable report with no yFuncTestAccount check, so all three sections are always
    ''' written before the file is closed.
    ''' </summary>
    Sub WriteQianYinRopeBook(ByRef strPath As String, ByRef strwork As String)
        strPath = My.Application.Info.DirectoryPath
        If Right(strPath, 1) = "\" Then strPath = strPath Else strPath = strPath & "\"
        '文件读取
        Dim nFileNum As Integer
        Dim strHead As String
        strHead = strwork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        FileOpen(nFileNum, strHead, OpenMode.Input)

        WriteTitle("牵引索设计计算书")
        InsertLineStringEx("")
        SetHead_2()

        WriteZWL("依据规范:", True)
        SetDefault()
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True)
        WriteZWL("《钢结构设计标准》GB50017-2017", True)
        WriteZWL("《路桥施工计算手册》(周永兴等编著)", True)

        ' The three writers below consume the file in this order: parameters, allowable tension,
        ' contact stress.
        WriteT2("一. 参数信息")
        WriteQianYinRopeParam(nFileNum, strwork, strPath)
        WriteT2("二. 牵引索容许拉力")
        WriteQianYinRopeCalu1(nFileNum, strwork, strPath)
        WriteT2("三. 牵引索接触应力")
        WriteQianYinRopeCalu2(nFileNum, strwork, strPath)

        InsertLineStringEx("")
        InsertLineStringEx("")
        InsertLineStringEx("")
        InsertLineStringEx("")

        ' The only exit path, so the file number is always released.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Section one: prints the component formulas of the traction force with their symbol legends,
    ''' then the parameter values from the file.
    ''' </summary>
    Private Sub WriteQianYinRopeParam(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim num3 As Short
        Dim f1 As Single
        Dim strdata1 As String = ""
        ' Header record only; the formulas that follow are images and fixed text, and numeric
        ' reads begin under item 5.
        Input(nFileNum, strdata1)
        With frmTestMyControl.MyRechTxt1
            SetDefault()
            WriteSpace(4)
            .InsertString("牵引索牵引力一般由跑车运动阻力 W")
            WriteDownNote(1)
            .InsertString("、起重索运动阻力 W")
            WriteDownNote(2)
            .InsertString(" 和后牵引索自然松弛张力 W")
            WriteDownNote(3)
            .InsertString(" 等三部分组成。")
            .InsertLineString("")
            WriteSpace(4)
            .InsertLineString("1.总牵引力W")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_W.bmp", 100, 100, True)
            WriteSpace(4)
            .InsertString("2.跑车运动阻力W")
            WriteDownNote("1")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_W1.bmp", 100, 100, True)
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_tan.bmp", 100, 100, True)
            WriteSpace(10)
            PowerBmp.InsertLaDing(strPath, 4)
            .InsertString(" —— 跑车靠近塔架时的升角；")
            .InsertLineString("")
            WriteSpace(10)
            PowerBmp.InsertLaDing(strPath, 15)
            .InsertString(" —— 钢丝绳与跑车的运动阻力系数；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("H")
            WriteDownNote("x")
            .InsertString(" —— 起重索在距中跨x点时主索的水平张力。")
            .InsertLineString("")

            WriteSpace(4)
            .InsertString("3.起重索运行阻力W")
            WriteDownNote("2")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_W2.bmp", 100, 100, True)
            WriteSpace(10)
            .InsertString("T")
            WriteDownNote("起")
            .InsertString(" —— 起重索的拉力；")
            .InsertLineString("")
            WriteSpace(10)
            PowerBmp.InsertLaDing(strPath, 8)
            .InsertString("  —— 起重索所穿过滑车的效率；")
            .InsertLineString("")
            WriteSpace(11)
            .InsertString("m  —— 起重索穿过跑车和下面动滑车的数量。")
            .InsertLineString("")

            WriteSpace(4)
            .InsertString("4.后牵引索的自然张力W")
            WriteDownNote("3")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_W3.bmp", 100, 100, True)
            WriteSpace(10)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" —— 牵引索单位长度重量；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("x")
            WriteDownNote("1")
            .InsertString(" —— 后引索的跨度；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("f —— 后引索的跨中垂度。")
            .InsertLineString("")

            ' Each value below is read just before it is printed, so the reads interleave with the
            ' output in file order.
            WriteSpace(4)
            .InsertString("5.各参数数值：")
            .InsertLineString("")
            WriteSpace(8)
            ' Distance between fixed pulleys on the two banks L, then main span l.
            Input(nFileNum, f1)
            .InsertString("牵引索两岸定滑车距离 L = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            Input(nFileNum, f1)
            .InsertString("m，主索跨度 l = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "m.")
            .InsertLineString("")
            WriteSpace(8)
            Input(nFileNum, f1)
            .InsertString("后引索跨度 x")
            WriteDownNote(1)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "m,")
            Input(nFileNum, f1)
            .InsertString("后引索两端高度差 △h = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "m.")
            .InsertLineString("")
            WriteSpace(8)
            ' Rope type string, then strand count.
            Input(nFileNum, strdata1)
            Input(nFileNum, num3)
            .InsertString("牵引索钢丝选用：" & strdata1 & ",牵引索钢丝股数为 " & Microsoft.VisualBasic.Format(num3, "###0") & "股.")
            .InsertLineString("")
            WriteSpace(8)
            Input(nFileNum, f1)
            .InsertString("荷载总重 Q = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            Input(nFileNum, f1)
            .InsertString("kN，公称抗拉强度取 " & Microsoft.VisualBasic.Format(f1, "###0.00") & "MPa.")
            .InsertLineString("")

            WriteSpace(8)
            ' Pulley count n, then Dmin; Dmin is Single but formatted without decimals, so a
            ' stored 450.6 prints as 451.
            Input(nFileNum, num3)
            .InsertString("牵引索穿过滑车数量 n = " & Microsoft.VisualBasic.Format(num3, "###0"))
            Input(nFileNum, f1)
            .InsertString("，滑轮直径 D")
            WriteDownNote("min")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0") & "mm.")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("起重索穿过滑车效率 ")
            PowerBmp.InsertLaDing(strPath, 8)
            ' Pulley efficiency, read after the symbol glyph has been inserted.
            Input(nFileNum, f1)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & ".")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section two: traction force W, maximum tension T, allowable tension Tp and the safety factor
    ''' K.
    ''' </summary>
    Private Sub WriteQianYinRopeCalu1(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim f1, f2, f3 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            WriteSpace(8)
            .InsertString("牵引索的拉力可以由下式近似计算得到：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_WW.bmp", 100, 100, True)
            WriteSpace(8)
            .InsertString("式中")
            PowerBmp.InsertLaDing(strPath, 4)
            .InsertString("按下式计算")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_tanW.bmp", 100, 100, True)
            WriteSpace(10)
            .InsertString("Q —— 荷载总重；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("f —— 后引索的跨中垂度；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("l —— 主索跨度。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            ' Traction force W, read and printed directly.
            Input(nFileNum, f3)
            .InsertString("所以可求得牵引索拉力 W = " & Microsoft.VisualBasic.Format(f3, "###0.00") & "kN.")
            .InsertLineString("")

            WriteSpace(8)
            .InsertString("牵引索的最大拉力和安全系数可用如下公式计算")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_T.bmp", 100, 100, True)
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_K.bmp", 100, 100, True)
            WriteSpace(10)
            .InsertString("L —— 牵引索两岸定滑车距离；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("n —— 牵引索穿过的滑车数量；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("T —— 牵引索的最大拉力；")
            .InsertLineString("")
            WriteSpace(9)
            .InsertString("T")
            WriteDownNote("p")
            .InsertString(" —— 牵引索的容许拉力。.")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            ' T, then the two K operands f1 and f2; f1 is also printed as Tp.
            Input(nFileNum, f3)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            .InsertString("经过计算得: T = " & Microsoft.VisualBasic.Format(f3, "###0.00") & "kN.")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("根据组成牵引索的钢丝绳截面性质可以求得 T")
            WriteDownNote("p")
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00") & "kN.")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            ' Result K, shown as f1 / f2 = K with the operands from the previous reads.
            Input(nFileNum, f3)
            .SelColor = RGB(255, 0, 0)
            .InsertString("K = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString(" / " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.00"))
            ' Bands: K >= 4 passes, K < 3 fails, and 3 <= K < 4 gets the case-by-case message; 3.5
            ' lands in the middle band.
            If f3 >= 4 Then
                .InsertString("  ≥3 ～ 4， 满足条件！")
            ElseIf f3 < 3 Then
                .InsertString("  ＜3 ～ 4,  不满足条件！")
            Else
                .InsertString("  ≈3 ～ 4， 根据实际情况判定！")
            End If
            SetDefault()
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Section three: contact stress and its safety factor K2.
    ''' </summary>
    Private Sub WriteQianYinRopeCalu2(ByRef nFileNum As Integer, ByRef strwork As String, ByRef strPath As String)
        Dim f1, f2, f3 As Single
        Dim Strdata1 As String = ""
        Input(nFileNum, Strdata1)
        With frmTestMyControl.MyRechTxt1
            WriteSpace(8)
            .InsertString("牵引索接触应力公式：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_sigma.bmp", 100, 100, True)
            WriteSpace(8)
            ' Contact stress value.
            Input(nFileNum, f3)
            .InsertString("求得接触应力 ")
            PowerBmp.InsertLaDing(strPath, 9)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.00") & "MPa.")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("接触应力安全系数公式：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\QY_Rope_K2.bmp", 100, 100, True)
            WriteSpace(10)
            .InsertString("F —— 牵引索断面面积；")
            .InsertLineString("")
            WriteSpace(9)
            .InsertString("E")
            WriteDownNote("k")
            .InsertString(" —— 牵引索弹性模量；")
            .InsertLineString("")
            WriteSpace(10)
            .InsertString("d —— 组成牵引索的钢丝直径；")
            .InsertLineString("")
            WriteSpace(9)
            .InsertString("D")
            WriteDownNote("min")
            .InsertString("—— 平滚最小直径。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            ' Operands and result for K2, all read from the file.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            .SelColor = RGB(255, 0, 0)
            .InsertString("经过计算得 K")
            WriteDownNote(2)
            .SelColor = RGB(255, 0, 0)
            .InsertString(" = " & Microsoft.VisualBasic.Format(f1, "###0.00"))
            .InsertString(" / " & Microsoft.VisualBasic.Format(f2, "###0.00"))
            .InsertString(" = " & Microsoft.VisualBasic.Format(f3, "###0.00"))
            ' K2 >= 3 passes, below 2 fails, and 2 <= K2 < 3 gets the case-by-case message; 2.4
            ' falls in that middle band.
            If f3 >= 3 Then
                .InsertString("  ≥2 ～ 3， 满足条件！")
            ElseIf f3 < 2 Then
                .InsertString("  ＜2 ～ 3,  不满足条件！")
            Else
                .InsertString("  ≈2 ～ 3， 根据实际情况判定！")
            End If
            SetDefault()
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub
#End Region

End Class
