''' <summary>
''' Writes the door-frame full-coverage scaffold calculation report into
''' frmTestMyControl.MyRechTxt1. It draws its text, images and flags from a precomputed data file.
''' </summary>
Public Class Jsj_DoorJiaManTang
    Inherits ClsBK
    ''' <summary>
    ''' Every section method inserts its figures and inline symbols through this one instance. Each
    ''' passes strPath along, so all image paths resolve under the same root.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Unlike PowerBmp, this helper is never released by WriteJiSuanShu. Write_Jing_Book hands it
    ''' the open file number when the slab flag is 1.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' The constructor body is empty. Both helper fields are already built by their initializers,
    ''' which run before it.
    ''' </summary>
    Sub New()

    End Sub
    ''' <summary>
    ''' Entry point. It writes the title, then every section from the data file, then the overall
    ''' conclusion if no check failed.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The two empty lines come before the title, so the heading is set apart from whatever
        ' text comes before it in the control.
        Call frmTestMyControl.MyRechTxt1.InsertLineString("")
        Call frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' The title goes first because every section heading and body below is appended after it
        ' in the same control.
        Call JSS_Title()
        ' Write_Jing_Book opens, reads and closes the data file itself. When it returns, every
        ' check that ran has had its chance to clear gblnOpt, so the test below sees the final
        ' state.
        Call Write_Jing_Book(strPath, strWork)

        ' The overall pass line depends on gblnOpt still being True. The checks in this class only
        ' ever set it to False, so it has to be True before this call for the line to appear.
        If gblnOpt = True Then
            ' This uses the same WriteW pattern as the per-check pass lines. It is written only
            ' once, after all sections.
            Call WriteW("门式满堂钢管脚手架计算满足要求！", True, , True)
        End If
        ' After this PowerBmp is Nothing. A second WriteJiSuanShu call on the same instance would
        ' have no image writer, so each instance writes one report.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading, then the version line in green. The closing SetDefault restores
    ''' the normal style, so the first section heading does not inherit the green colour.
    ''' </summary>
    Private Sub JSS_Title()
        Call WriteT1("门式满堂钢管脚手架计算书")
        Call SetGreen_Color()
        ' strTestVersionBookTitle is a shared value set outside this class. It is written here
        ' with the same up/down text writer used for formulas.
        Call WriteS_U_D(strTestVersionBookTitle, , False)
        Call SetDefault()
    End Sub
    ''' <summary>
    ''' Reads CAL_XXXX.DAT strictly in sequence. Each Write method consumes a fixed run of fields,
    ''' so the order of calls here, and the order of reads inside each method, must match the order
    ''' in which the file was written. One extra or missing Input shifts every later value into the
    ''' wrong place.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' nFileNum is the only handle for the data file. Every Write method and the slab helper
        ' receive it by value and read from the same position stream.
        Dim nFileNum As Integer
        ' nMark holds each section flag in turn. It is overwritten by the slab flag, so the
        ' foundation flag is gone once the slab flag is read.
        Dim nMark As Integer
        Dim I As Integer
        Dim BlnA() As Integer

        ' The section counter starts at one and advances only when a heading is actually written.
        ' If the foundation section is skipped, the slab section is numbered 4 instead of 5, and
        ' no gap appears.
        I = 1

        Dim CalFile As String
        ' strWork is concatenated directly with the file name, so it must already end with a path
        ' separator. The same applies to strPath for the BMP paths.
        CalFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a file number not currently in use. It must be taken just before
        ' FileOpen so no other open file claims it in between.
        nFileNum = FreeFile()
        ' The file is opened for sequential Input. Every later Input call reads the next comma- or
        ' line-delimited field. If the file cannot be opened, FileOpen raises an error and no
        ' section after the title is written.
        FileOpen(nFileNum, CalFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default)

        With frmTestMyControl.MyRechTxt1
            ' Each section follows the same three steps: switch to the heading style, write the
            ' numbered heading through Change2Num, then restore the default style before the body.
            ' Dropping SetDefault would leave the whole body in heading style.
            Call SetHead_2()
            .InsertLineString(Change2Num(I) & "、参数信息和规范依据")
            I = I + 1
            Call SetDefault()
            ' WriteBasicValue must run first. It stores nMark_GuiFan and gfImp_XiShu in shared
            ' variables that WritePoleStability reads later to choose and print the N_d formula.
            Call WriteBasicValue(nFileNum, strPath)
            '脚手架荷载标准值
            Call SetHead_2()
            .InsertLineString(Change2Num(I) & "、脚手架荷载标准值")
            I = I + 1
            Call SetDefault()
            ' The load section consumes its own block of fields, including the optional wind block
            ' controlled by its own flag. Nothing it reads is kept for later sections.
            Call WriteLoad(nFileNum, strPath)
            '立杆的稳定性验算
            Call SetHead_2()
            .InsertLineString(Change2Num(I) & "、立杆的稳定性计算")
            I = I + 1
            Call SetDefault()
            ' The stability section can set gblnOpt to False. That alone decides whether
            ' WriteJiSuanShu prints the overall pass line.
            Call WritePoleStability(nFileNum, strPath)
            '立杆的地基承载力验算
            Call SetHead_2()
            ' When this check returns True the report stops here and jumps to NEXT0. The
            ' foundation and slab sections are skipped, their fields are never read, and the file
            ' is still closed at the end.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
                GoTo NEXT0
            End If
            ' This flag decides whether the foundation fields follow. WriteBaseForce reads them
            ' only when the flag is 1, so the file layout must follow the same flag.
            Input(nFileNum, nMark)

            ' With the first three sections written, the counter is 4 here. A foundation section
            ' therefore becomes section 4, and a slab section after it becomes section 5.
            If nMark = 1 Then
                Call SetHead_2()
                .InsertLineString(Change2Num(I) & "、立杆的地基承载力计算")
                I = I + 1
                Call SetDefault()
                Call WriteBaseForce(nFileNum, strPath)
            End If
            '楼板强度的验算
            Input(nFileNum, nMark)
            If nMark = 1 Then
                Call SetHead_2()
                .InsertLineString(Change2Num(I) & "、楼板强度的计算")
                ' The counter is advanced even though no later heading uses it, which keeps the
                ' numbering step identical in every section.
                I = I + 1
                Call SetDefault()
                ' The slab section is written by ComMB_Fun.y_WriteSlabQiangDu with mode 2. It
                ' reads from the same open file number, so it continues at the current file
                ' position.
                Call ComMB_Fun.y_WriteSlabQiangDu(2, nFileNum, strPath)
            End If

' The jump target sits inside the With block, so the With still ends normally. Control then falls
' through to closing the file on both the early-stop path and the full path.
NEXT0:
        End With
        ' FileClose takes an array of file numbers. A one-element array closes only the file
        ' opened above.
        ReDim BlnA(0)
        BlnA(0) = nFileNum
        ' Closing happens on every path that reaches this point, including the early stop at
        ' NEXT0, so the file number is freed for later FreeFile calls.
        FileClose(BlnA)
    End Sub
    '生成计算文件的书信息
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String
        ' The variable is declared Single despite its name. Input converts each numeric field to
        ' Single, and Format$ turns it back into text for printing.
        Dim strTmp2 As Single
        Dim Mark As Integer

        ' The variable is given a value before it is passed by reference to Input, so it is never
        ' used unassigned.
        strTmp = ""
        ' Each section starts with one string record. It is read only to move past it and is never
        ' printed.
        Call Input(nFileNum, strTmp)

        '获取规范标志

        Call Input(nFileNum, nMark_GuiFan)
        ' gfImp_XiShu is the divisor in the N_d line when nMark_GuiFan is 0. If it is read as 0,
        ' that printed quotient is not finite.
        Call Input(nFileNum, gfImp_XiShu)
        ' The dead and live load factors are fixed here, not read from the file. The slab load
        ' lines print gfDeadL_XiShu and gfLiveL_XiShu.
        gfDeadL_XiShu = 1.3 '恒载
        gfLiveL_XiShu = 1.5 '活荷载
        With frmTestMyControl.MyRechTxt1
            Call SetHead_2()
            .InsertLineString("依据规范:")
            Call SetDefault()
            ' Five standards are looked up by code through yGuifan and written with WriteZWL. The
            ' three lines after them are fixed text and do not depend on the data file.
            Call WriteZWL(yGuifan("JGJ128"))
            Call WriteZWL(yGuifan("GB51210"))
            Call WriteZWL(yGuifan("GB55023"))
            Call WriteZWL(yGuifan("GB55006"))
            Call WriteZWL(yGuifan("GB55005"))
            .InsertLineString("《建筑结构荷载规范》GB50009-2012")
            .InsertLineString("《钢结构设计标准》GB50017-2017")
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011")
            Call SetHead_2()
            .InsertLineString("计算参数:")
            Call SetDefault()
            ' The scaffold height is printed with one decimal, so a stored 23.96 prints as 24.0.
            Call Input(nFileNum, strTmp2)
            .InsertString("门式满堂脚手架搭设高度为" & Format$(strTmp2, "###0.0") & "米，")
            Call Input(nFileNum, Mark)
            ' Only the value 1 selects MF1219. Any other value, including unexpected codes, prints
            ' MF1217.
            If Mark = 1 Then
                .InsertString("门架型号采用MF1219，钢材采用Q235。")
            Else
                .InsertString("门架型号采用MF1217，钢材采用Q235。")
            End If
            .InsertLineString("")
            .InsertLineString("门式架体安全等级选用二级，结构重要性系数取值为1.0。")
            Call Input(nFileNum, strTmp2)
            ' Widths and heights use two decimals. A stored 1.2 prints as 1.20.
            .InsertString("搭设尺寸为：门架的宽度 b = " & Format$(strTmp2, "###0.00") & "米，")
            Call Input(nFileNum, strTmp2)
            .InsertString("门架的高度 h")
            Call WriteDownNote("0")
            .InsertLineString(" = " & Format$(strTmp2, "###0.00") & "米，")
            Call Input(nFileNum, strTmp2)
            .InsertString("步距" & Format$(strTmp2, "###0.00") & "米，")
            Call Input(nFileNum, strTmp2)
            .InsertString("跨距 l = " & Format$(strTmp2, "###0.00") & "米。")
            .InsertLineString("")
            ' The next three fields are read in the order h1, h2, b1. Each one is printed between
            ' subscript labels, so swapping two fields in the file would swap the printed values
            ' without any error.
            Call Input(nFileNum, strTmp2)
            .InsertString("门架 h")
            Call WriteDownNote("1")
            .InsertString(" = " & Format$(strTmp2, "###0.00") & "米，h")
            Call WriteDownNote("2")

            Call Input(nFileNum, strTmp2)
            .InsertString(" = " & Format$(strTmp2, "###0.00") & "米，b")
            Call WriteDownNote("1")
            Call Input(nFileNum, strTmp2)
            .InsertString(" = " & Format$(strTmp2, "###0.00") & "米。")
            .InsertLineString("")
            ' This code selects the text for the frame pole tube. The symbol is inserted before
            ' the size text even when the code matches no size.
            Call Input(nFileNum, Mark)

            .InsertString("门架立杆采用")
            Call PowerBmp.InsertLaDing(strPath, 5)

            ' Tube size codes run from 0 to 6. Any other code prints no size text, and the file
            ' position is unaffected because only Mark was read.
            If Mark = 0 Then
                .InsertString("26.8×2.5mm钢管，")
            ElseIf Mark = 1 Then
                .InsertString("27.2×1.9mm钢管，")
            ElseIf Mark = 2 Then
                .InsertString("34.0×2.2mm钢管，")
            ElseIf Mark = 3 Then
                .InsertString("42.0×2.5mm钢管，")
            ElseIf Mark = 4 Then
                .InsertString("42.7×2.4mm钢管，")
            ElseIf Mark = 5 Then
                .InsertString("48.0×3.5mm钢管，")
            ElseIf Mark = 6 Then
                .InsertString("57.0×2.5mm钢管，")
            End If
            ' The reinforcing pole code uses the same 0 to 6 table as the pole code above. A code
            ' outside it leaves only the label and the symbol.
            Call Input(nFileNum, Mark)
            .InsertString("立杆加强杆采用")
            Call PowerBmp.InsertLaDing(strPath, 5)

            If Mark = 0 Then
                .InsertString("26.8×2.5mm钢管，")
            ElseIf Mark = 1 Then
                .InsertString("27.2×1.9mm钢管，")
            ElseIf Mark = 2 Then
                .InsertString("34.0×2.2mm钢管，")
            ElseIf Mark = 3 Then
                .InsertString("42.0×2.5mm钢管，")
            ElseIf Mark = 4 Then
                .InsertString("42.7×2.4mm钢管，")
            ElseIf Mark = 5 Then
                .InsertString("48.0×3.5mm钢管，")
            ElseIf Mark = 6 Then
                .InsertString("57.0×2.5mm钢管，")
            End If
            .InsertLineString("")

            Call Input(nFileNum, strTmp2)
            ' The construction load is printed with one decimal and a superscript 2 for the area
            ' unit. For example, a stored 2 prints as 2.0 kN/m².
            .InsertString("施工均布荷载为" & Format$(strTmp2, "###0.0") & "kN/m")
            Call WriteUpNote("2")
            .InsertString("，")
            ' The layer count is read as Integer, so a fractional value in the file is rounded by
            ' the conversion before printing.
            Call Input(nFileNum, Mark)

            ' With the "#" format a count of 0 prints as an empty string, so "同时施工层" appears with
            ' no number.
            .InsertString("同时施工" & Format$(Mark, "#") & "层。")
            .InsertLineString("")

            Call WriteSpace()
            ' The geometry figure is followed by its member legend and caption. Their numbering
            ' refers to the members drawn in this image.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR1.BMP")
            Call SetDefault()
            .InsertLineString("")
            Call WriteSpace()
            .InsertString("1——立杆；2——立杆加强杆；3——横杆；4——横杆加强杆")
            .InsertLineString("")
            ' The wider indent of 24 spaces places the caption under the figure, where the default
            ' WriteSpace indent is used for the image itself.
            Call WriteSpace(24)
            .InsertString("计算门架的几何尺寸图")
            .InsertLineString("")
            ' For example, for a 48×3.5 tube (D=48, d=41 mm): D⁴−d⁴ = 2,482,655 mm⁴, I =
            ' π×2,482,655/64 ≈ 121,867 mm⁴ ≈ 12.19 cm⁴, and W = π×2,482,655/(32×48) ≈ 5,078 mm³ ≈
            ' 5.08 cm³.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。")

        End With
    End Sub
    '计算门架载荷
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp2 As Single
        Dim strTmp3 As Single
        Dim strTmp4 As Single, strTmp5 As Single
        Dim MarkA As Integer, MarkB As Integer, MarkC As Integer
        '脚手架自重


        Dim A(0) As String
        ' The single array element is filled by Input just like a plain String variable. It is set
        ' to empty first so it holds a value before the ByRef call.
        A(0) = ""
        ' This is the leading string record of the load block. It must be consumed before the
        ' component fields.
        Call Input(nFileNum, A(0))

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。")
            .InsertLineString("")
            Call WriteT3("1 静荷载计算")
            .InsertString("静荷载标准值包括以下内容：")
            .InsertLineString("")
            .InsertString("(1)脚手架自重产生的轴向力(kN/m)")
            .InsertLineString("")
            .InsertString("门架的每跨距内，每步架高内的构配件及其重量分别为：")
            .InsertLineString("")

            '门架
            Call Input(nFileNum, MarkA)
            ' 1 selects the MF1219 weight row and any other value the MF1217 row. The weights are
            ' fixed text, not read.
            If MarkA = 1 Then
                Call WriteSpace(12)
                .InsertString("门架(MF1219)    1榀           0.224kN")
            Else
                Call WriteSpace(12)
                .InsertString("门架(MF1217)    1榀           0.205kN")
            End If
            .InsertLineString("")
            '交叉支撑
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            ' A row is printed only when its count exceeds 0.01. This treats a zero count as
            ' absent while tolerating rounding in the Single value.
            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                ' The count is printed twice, once as the quantity column and once in the product.
                ' Both formats drop decimals, so a stored 2.0 prints as 2.
                .InsertString("交叉支撑        " & Format$(strTmp2, "##0") & "副           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If

            '水平架
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, MarkC)
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp4)
            ' Unlike the counted rows, this row is suppressed by its result value, not by a count.
            If strTmp4 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("水平架       " & Format$(MarkB, "##0"))
                .InsertString("步" & Format$(MarkC, "##0") & "设           ")
                .InsertString(Format$(strTmp2, "###0.000") & "×")
                .InsertString(Format$(MarkC, "##0") & "/")
                .InsertString(Format$(MarkB, "##0") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If

            '脚手板
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, MarkC)
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp4)
            If strTmp4 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("脚手板       " & Format$(MarkB, "##0"))
                .InsertString("步" & Format$(MarkC, "##0") & "设           ")
                .InsertString(Format$(strTmp2, "###0.000") & "×")
                .InsertString(Format$(MarkC, "##0") & "/")
                .InsertString(Format$(MarkB, "##0") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '连接棒
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("连接棒          " & Format$(strTmp2, "##0") & "个           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '锁臂
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("锁臂            " & Format$(strTmp2, "##0") & "副           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If

            '固定底座
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("固定底座        " & Format$(strTmp2, "##0") & "个           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '可调底座
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("可调底座        " & Format$(strTmp2, "##0") & "个           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '"可调托座"

            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("可调托座        " & Format$(strTmp2, "##0") & "个           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '梯型架
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("梯型架          " & Format$(strTmp2, "##0") & "榀           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If

            '窄型架
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("窄型架          " & Format$(strTmp2, "##0") & "榀           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '"承托架"
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("承托架          " & Format$(strTmp2, "##0") & "榀           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If
            '"梯子"

            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            If strTmp2 > 0.01 Then
                Call WriteSpace(12)
                .InsertString("梯子            " & Format$(strTmp2, "##0") & "个           ")
                .InsertString(Format$(strTmp2, "###0") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "=")
                .InsertString(Format$(strTmp4, "###0.000") & "kN")
                .InsertLineString("")
            End If

            ' The total is read from the file, not summed from the rows above. Hidden rows still
            ' count toward it if the file includes them.
            Call Input(nFileNum, strTmp4)
            Call WriteSpace(12)
            .InsertString("合计                               " & Format$(strTmp4, "###0.000") & "kN")
            .InsertLineString("")


            ' The three fields here are the total, the divisor and the resulting per-metre weight.
            ' Only the third is the value named N_Gk1.
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            ' For example, the per-metre self-weight is the total divided by the second field:
            ' 0.550/1.950 = 0.282 kN/m.
            .InsertString("经计算得到，每米高脚手架自重合计 N")
            Call WriteDownNote("Gk1")
            .InsertString(" = " & Format$(strTmp2, "###0.000"))
            .InsertString(" / " & Format$(strTmp3, "###0.000"))
            .InsertString(" = " & Format$(strTmp4, "###0.000") & "kN/m")
            .InsertLineString("")

            .InsertString("(2)加固杆、剪刀撑和附件等产生的轴向力计算(kN/m)")
            .InsertLineString("")

            ' The bracing tube code has its own table ending at 5. An unmatched code still leaves
            ' the symbol inserted before the size text.
            Call Input(nFileNum, MarkA)
            .InsertString("剪刀撑采用")
            Call PowerBmp.InsertLaDing(strPath, 5)
            ' The bracing tube list stops at code 5. A code of 6 prints no size for the bracing,
            ' unlike the pole lists.
            If MarkA = 0 Then
                .InsertString("26.8×2.5mm钢管，")
            ElseIf MarkA = 1 Then
                .InsertString("27.2×1.9mm钢管，")
            ElseIf MarkA = 2 Then
                .InsertString("34.0×2.2mm钢管，")
            ElseIf MarkA = 3 Then
                .InsertString("42.0×2.5mm钢管，")
            ElseIf MarkA = 4 Then
                .InsertString("42.7×2.4mm钢管，")
            ElseIf MarkA = 5 Then
                .InsertString("48.0×3.5mm钢管，")
            End If

            ' Five fields follow: steps, spans, step height, span length and the tangent value.
            ' The tangent is read, not computed, so the printed equation and its result can only
            ' agree if the file agrees.
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, MarkC)
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)

            ' Step and span counts use the "###0" format. A count of 0 prints as 0 here, unlike
            ' the "#" format used for the layer count.
            .InsertString("按照" & Format$(MarkB, "###0") & "步" & Format$(MarkC, "###0") & "跨设置，")
            .InsertString("每米高的钢管重计算：")
            .InsertLineString("")
            Call WriteSpace(12)
            .InsertString("tg")
            Call PowerBmp.InsertLaDing(strPath, 1)
            ' For example, with 4 steps of 1.95 and 4 spans of 1.83: tgα = (4×1.95)/(4×1.83) =
            ' 7.8/7.32 = 1.066.
            .InsertString("=(" & Format$(MarkB, "###0") & "×" & Format$(strTmp2, "###0.000"))
            .InsertString(")/(" & Format$(MarkC, "###0") & "×" & Format$(strTmp3, "###0.000"))
            .InsertString(")=" & Format$(strTmp4, "###0.000"))
            .InsertLineString("")
            ' Two fields follow: the per-metre tube weight and the bracing weight per metre of
            ' height. The cosine in the printed expression is not a separate field.
            Call Input(nFileNum, strTmp5)
            Call Input(nFileNum, strTmp4)

            Call WriteSpace(12)
            ' This is the weight of two braces over the bracing length, per metre of height. For
            ' example, with 0.038 kN/m, 4×1.83 = 7.32, cosα ≈ 0.684 and 4×1.95 = 7.8:
            ' 2×0.038×7.32/0.684/7.8 ≈ 0.104 kN/m.
            .InsertString("2×" & Format$(strTmp5, "###0.000"))
            .InsertString("×(" & Format$(MarkC, "###0") & "×" & Format$(strTmp3, "###0.000"))
            .InsertString(")/cos")
            Call PowerBmp.InsertLaDing(strPath, 1)
            .InsertString("/(" & Format$(MarkB, "###0") & "×" & Format$(strTmp2, "###0.000"))
            .InsertString(")=" & Format$(strTmp4, "###0.000") & "kN/m")
            .InsertLineString("")
            ' The horizontal reinforcement code uses the same 0 to 5 table as the bracing. A code
            ' of 6 again prints no size.
            Call Input(nFileNum, MarkA)

            .InsertString("水平加固杆采用")
            Call PowerBmp.InsertLaDing(strPath, 5)
            If MarkA = 0 Then
                .InsertString("26.8×2.5mm钢管，")
            ElseIf MarkA = 1 Then
                .InsertString("27.2×1.9mm钢管，")
            ElseIf MarkA = 2 Then
                .InsertString("34.0×2.2mm钢管，")
            ElseIf MarkA = 3 Then
                .InsertString("42.0×2.5mm钢管，")
            ElseIf MarkA = 4 Then
                .InsertString("42.7×2.4mm钢管，")
            ElseIf MarkA = 5 Then
                .InsertString("48.0×3.5mm钢管，")
            End If

            ' Six fields are read here: steps, spans, step height, span length, tube weight and
            ' result. The print order differs from the read order, because the tube weight is
            ' printed first.
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, MarkC)
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)
            Call Input(nFileNum, strTmp5)
            .InsertString("按照" & Format$(MarkB, "###0") & "步" & Format$(MarkC, "###0") & "跨设置，")
            .InsertString("每米高的钢管重为")
            .InsertLineString("")
            Call WriteSpace(12)
            ' For example, 0.038×(4×1.83)/(4×1.95) = 0.038×7.32/7.8 = 0.036 kN/m.
            .InsertString(Format$(strTmp4, "###0.000"))
            .InsertString("×(" & Format$(MarkC, "###0") & "×" & Format$(strTmp3, "###0.000"))
            .InsertString(")/(" & Format$(MarkB, "###0") & "×" & Format$(strTmp2, "###0.000"))
            .InsertString(")=" & Format$(strTmp5, "###0.000") & "kN/m")
            .InsertLineString("")
            ' The clamp block has six fields: right-angle count, swivel count, their unit weights,
            ' the height divisor and the result.
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, MarkC)
            Call Input(nFileNum, strTmp2)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp4)
            Call Input(nFileNum, strTmp5)

            .InsertString("每跨内的直角扣件" & Format$(MarkB, "###0") & "个，")
            .InsertString("旋转扣件" & Format$(MarkC, "###0") & "个，")
            .InsertString("每米高的钢管重为" & Format$(strTmp5, "###0.000") & "kN/m；")
            .InsertLineString("")
            Call WriteSpace(12)
            ' For example, with 4 right-angle clamps of 0.0135, 4 swivel clamps of 0.0145 and a
            ' height of 1.95: (0.054+0.058)/1.95 = 0.057 kN/m.
            .InsertString("(" & Format$(MarkB, "###0") & "×" & Format$(strTmp2, "###0.000"))
            .InsertString("+" & Format$(MarkC, "###0") & "×" & Format$(strTmp3, "###0.000"))
            .InsertString(")/" & Format$(strTmp4, "###0.000"))
            .InsertString("=" & Format$(strTmp5, "###0.000") & "kN/m")
            .InsertLineString("")
            ' Accessories and railings are one field each and are printed exactly as read. They
            ' are not part of a computed sum in this method.
            Call Input(nFileNum, strTmp5)
            .InsertString("每米高的附件重量为" & Format$(strTmp5, "###0.000") & "kN/m；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp5)
            .InsertString("每米高的栏杆重量为" & Format$(strTmp5, "###0.000") & "kN/m；")
            .InsertLineString("")
            ' N_Gk2 is read as a finished total, so it is not recomputed from the bracing,
            ' reinforcement, clamp, accessory and railing lines above.
            Call Input(nFileNum, strTmp5)
            .InsertString("经计算得到，每米高脚手架加固杆、剪刀撑和附件等产生的轴向力合计 N")
            Call WriteDownNote("Gk2")
            .InsertString(" = " & Format$(strTmp5, "###0.000") & "kN/m")
            .InsertLineString("")

            ' The total static load N_G is also read, not added up here. The stability section
            ' reads its own copy of N_G from the file.
            Call Input(nFileNum, strTmp5)
            .InsertString("经计算得到，静荷载标准值总计为 N")
            Call WriteDownNote("G")
            .InsertString(" = " & Format$(strTmp5, "###0.000") & "kN/m")
            .InsertLineString("")
            Call WriteT3("2 活荷载计算")
            .InsertLineString("")
            .InsertString("活荷载为各施工层施工荷载作用于一榀门架产生的轴向力标准值总和。")
            .InsertLineString("")

            ' N_Q is printed with a full stop instead of a semicolon, which ends the live-load
            ' part before the optional wind part.
            Call Input(nFileNum, strTmp5)
            .InsertString("经计算得到，活荷载标准值 N")
            Call WriteDownNote("Q")
            .InsertString(" = " & Format$(strTmp5, "###0.000") & "kN。")
            .InsertLineString("")
            '"WK"
            Call Input(nFileNum, MarkA)
            If MarkA = 1 Then
                .InsertLineString("")
                '添加风荷载
                Call WriteT3("3 风荷载计算")
                .InsertLineString("")
                .InsertString("风荷载标准值应按照以下公式计算")
                .InsertLineString("")
                Call WriteSpace()
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP")
                Call SetDefault()

                ' The five wind fields are read in the order w0, Uz, Us, w_kf and w_km. Each is
                ' printed with three decimals right after its read.
                Call Input(nFileNum, strTmp5)
                .InsertString("其中  w")
                Call WriteDownNote("0")
                .InsertString(" —— 基本风压(kN/m")
                Call WriteUpNote("2")
                .InsertString(")，w")
                Call WriteDownNote("0")
                .InsertString(" = " & Format$(strTmp5, "###0.000"))
                .InsertLineString("")

                Call Input(nFileNum, strTmp5)
                .InsertString("      U")
                Call WriteDownNote("z")
                .InsertString(" —— 风荷载高度变化系数，U")
                Call WriteDownNote("z")
                .InsertString(" = " & Format$(strTmp5, "###0.000"))
                .InsertLineString("")


                Call Input(nFileNum, strTmp5)
                .InsertString("      U")
                Call WriteDownNote("s")
                .InsertString(" —— 风荷载体型系数：U")
                Call WriteDownNote("s")


                .InsertString(" = " & Format$(strTmp5, "###0.000"))
                .InsertLineString("")

                Call Input(nFileNum, strTmp5)
                .InsertString("经计算得到，风荷载标准值 w")
                Call WriteDownNote("kf")
                .InsertString(" = " & Format$(strTmp5, "###0.000") & "kN/m")
                Call WriteUpNote("2")
                .InsertString("，")
                .InsertLineString("")

                ' The railing wind value uses its own printed shape factor of 0.8. That factor is
                ' fixed text here, not a field.
                Call Input(nFileNum, strTmp5)
                .InsertString("栏杆风荷载标准值(体型系数取0.8) w")
                Call WriteDownNote("km")
                .InsertString(" = " & Format$(strTmp5, "###0.000") & "kN/m")
                Call WriteUpNote("2")
                .InsertString(".")

                .InsertLineString("")
            End If

        End With
    End Sub
    '立杆的稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp2 As Single
        Dim strTmp3 As Single
        Dim strTmp4 As Single, strTmp5 As Single
        Dim strTmp6 As Single
        Dim strTmp7 As Single
        Dim strTmp8 As Single, strTmp9 As Single
        Dim strTmp10 As Single
        Dim strTmp11 As Single, strTmp12 As Single
        Dim strTmp13 As Single, strTmp14 As Single
        Dim strTmp15 As Single, strTmp16 As Single, strTmp17 As Single
        Dim MarkA As Integer, MarkB As Integer, MarkC As Integer
        Dim strTmp As String
        strTmp = ""
        ' This is the leading record of the stability block.
        Call Input(nFileNum, strTmp)

        With frmTestMyControl.MyRechTxt1

            .InsertString("作用于一榀门架的轴向力设计值计算公式(不组合风荷载)")
            .InsertLineString("")
            Call WriteSpace()
            ' The text markers around G, H and Q are handled by WriteZWL_U_D. The formula is fixed
            ' text, and the numbers below are read separately.
            Call WriteZWL_U_D("N = 1.3N&G&H + 1.5N&Q&")

            Call SetDefault()
            ' N_G is kept in strTmp2 and used again in both combined-wind lines, so it must not be
            ' overwritten before them.
            Call Input(nFileNum, strTmp2)
            .InsertString("其中 N")
            Call WriteDownNote("G")
            .InsertString(" —— 每米高脚手架的静荷载标准值，N")
            Call WriteDownNote("G")
            .InsertString(" = " & Format$(strTmp2, "###0.000") & "kN/m；")
            .InsertLineString("")

            Call Input(nFileNum, strTmp8)
            .InsertString("　　 N")
            Call WriteDownNote("Q")
            .InsertString(" —— 每米高脚手架的活荷载标准值，N")
            Call WriteDownNote("Q")
            .InsertString(" = " & Format$(strTmp8, "###0.000") & "kN/m；")
            .InsertLineString("")
            ' H stays in strTmp3 until the end of the combined-wind lines. It is used in F_wf,
            ' M_wq and both combined formulas.
            Call Input(nFileNum, strTmp3)
            .InsertString("　　 H —— 脚手架的搭设高度，          " & " H = " & Format$(strTmp3, "###0.0") & "m。")
            .InsertLineString("")
            Call Input(nFileNum, strTmp11)
            .InsertString("经计算得到，N = " & Format$(strTmp11, "###0.000") & "kN。")
            .InsertLineString("")
            '"WK" 
            Call Input(nFileNum, MarkC)
            If MarkC = 1 Then
            End If
            '"风荷载作用下"
            Call Input(nFileNum, strTmp6)
            Call Input(nFileNum, strTmp13)
            Call Input(nFileNum, strTmp10)
            Call Input(nFileNum, strTmp5)
            Call Input(nFileNum, strTmp7)
            Call Input(nFileNum, strTmp9)
            Call Input(nFileNum, strTmp12)
            Call Input(nFileNum, MarkA)
            Call Input(nFileNum, strTmp4)
            Call Input(nFileNum, MarkB)
            Call Input(nFileNum, strTmp14)
            ' This read replaces the no-wind N printed above with the file's next field. It
            ' becomes the first term of the max below, so the two file fields should hold the same
            ' value.
            Call Input(nFileNum, strTmp11)
            Call Input(nFileNum, strTmp15)
            Call Input(nFileNum, strTmp16)
            Call Input(nFileNum, strTmp17)

            .InsertString("作用于一榀门架的轴向力设计值计算(组合风荷载)")
            .InsertLineString("")
            Call WriteSpace()
            Call WriteZWL_U_D("N = 1.3N&G&H + 0.9×1.5(N&Q& + N&wn&)")
            Call SetDefault()
            Call WriteSpace()
            Call WriteZWL_U_D("N = 1.3N&G&H + 1.5(0.7N&Q& + 0.6N&wn&)")
            Call SetDefault()

            ' For example, with l_a=1.83, H=10 and w_kf=0.2: F_wf = 1.83×10×0.2 = 3.66 kN.
            Call WriteZWL_U_D(String.Format("    F&wf& = l&a&Hw&kf& = {0:f}×{1:f}×{2:f} = {3:f}kN", strTmp10, strTmp3, strTmp6, strTmp7))
            ' For example, with l_a=1.83, H_m=1.2 and w_km=0.3: F_wm = 1.83×1.2×0.3 ≈ 0.66 kN.
            Call WriteZWL_U_D(String.Format("    F&wm& = l&a&H&m&w&km& = {0:f}×{1:f}×{2:f} = {3:f}kN", strTmp10, strTmp5, strTmp13, strTmp9))
            Call WriteZWL_U_D("  倾覆力矩计算")
            ' For example, with H=10, F_wf=4 and F_wm=1: M_wq = 10×(4/2+1) = 30 kN.m.
            Call WriteZWL_U_D(String.Format("    M&wq& = H(F&wf&/2 + F&wm&) = {0:f}×({1:f}/2+{2:f}) = {3:f}kN.m", strTmp3, strTmp7, strTmp9, strTmp12))
            Call WriteZWL_U_D("  门架立杆附加轴力计算")
            ' The l term is printed as strTmp4/MarkB. For example, with M_wq=10, n=3, strTmp4=1.8
            ' and MarkB=1: 6×10/((2×3−1)×3×1.8/1) = 60/27 = 2.22 kN. {0:f} prints with the current
            ' culture's default number of decimals.
            Call WriteZWL_U_D(String.Format("    N&wn& = 6M&wq&/((2n-1)nl) = 6×{0:f}/((2×{1:d}-1)×{2:d}×{3:f}/{4:d}) = {5:f}kN", strTmp12, MarkA, MarkA, strTmp4, MarkB, strTmp14))

            Call WriteZWL_U_D("  组合风荷载时")
            ' For example, with N_G=0.5, H=10, N_Q=3 and N_wn=2.22: 1.3×0.5×10 + 0.9×1.5×(3+2.22)
            ' = 6.5+7.047 ≈ 13.55 kN. The result is read, not computed.
            Call WriteZWL_U_D(String.Format("    N = 1.3×{0:f}×{1:f} + 0.9×1.5×({2:f}+{3:f}) = {4:f}kN", strTmp2, strTmp3, strTmp8, strTmp14, strTmp15))
            ' With the same numbers: 6.5 + 1.5×(0.7×3+0.6×2.22) = 6.5 + 1.5×3.432 ≈ 11.65 kN.
            Call WriteZWL_U_D(String.Format("    N = 1.3×{0:f}×{1:f} + 1.5×(0.7×{2:f}+0.6×{3:f}) = {4:f}kN", strTmp2, strTmp3, strTmp8, strTmp14, strTmp16))
            ' The maximum is taken from the file, not from a Max call. For example,
            ' max(8.00,13.55,11.65) should be read as 13.55.
            Call WriteZWL_U_D(String.Format("    取　N = N&max& = max({0:f},{1:f},{2:f}) = {3:f}kN", strTmp11, strTmp15, strTmp16, strTmp17))

            .InsertString("门式钢管脚手架的稳定性按照下列公式计算")
            .InsertLineString("")
            Call WriteSpace()

            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR4.BMP")
            Call SetDefault()

            ' N_max is printed again here with two decimals. The String.Format lines above use the
            ' culture's default decimals, so the two prints can differ in length.
            .InsertString("其中 N —— 作用于一榀门架的轴向力设计值，取以上计算的最大者，N = " & Format$(strTmp17, "###0.00") & "kN；")
            .InsertLineString("")
            .InsertString("　　 N")
            Call WriteDownNote("d")
            .InsertString(" —— 一榀门架的稳定承载力设计值(kN)；")
            .InsertLineString("")
            .InsertString("一榀门架的稳定承载力设计值公式计算")
            .InsertLineString("")
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR5.BMP")
            Call SetDefault()
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR6.BMP")
            Call SetDefault()
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR7.BMP")
            Call SetDefault()
            .InsertLineString("")
            ' strTmp4 is reused for each of the next eleven fields: the stability coefficient, k,
            ' i, I, h0, I0, A1, h1, I1, A and f. Each is printed right after its read, so only f
            ' remains when the loop of reads ends.
            Call Input(nFileNum, strTmp4)
            .InsertString("其中 ")
            Call PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 门架立杆的稳定系数,由长细比 kh")
            Call WriteDownNote("0")
            .InsertString("/i 查表得到，")
            Call PowerBmp.InsertLaDing(strPath, 5)
            .InsertString("=" & Format$(strTmp4, "###0.000") & "；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 k —— 调整系数，k=" & Format$(strTmp4, "###0.00") & "；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 i —— 门架立杆的换算截面回转半径，i=" & Format$(strTmp4, "###0.00") & "cm；")
            .InsertLineString("")

            Call Input(nFileNum, strTmp4)
            .InsertString("　　 I —— 门架立杆的换算截面惯性矩，")
            .InsertString("I=" & Format$(strTmp4, "###0.00") & "cm")
            Call WriteUpNote("4")
            .InsertString("；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 h")
            Call WriteDownNote("0")
            .InsertString(" —— 门架的高度，h")
            Call WriteDownNote("0")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "m；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 I")
            Call WriteDownNote("0")
            .InsertString(" —— 门架立杆的截面惯性矩，I")
            Call WriteDownNote("0")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "cm")
            Call WriteUpNote("4")
            .InsertString("；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 A")
            Call WriteDownNote("1")
            .InsertString(" —— 门架立杆的截面面积，A")
            Call WriteDownNote("1")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "cm")
            Call WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 h")
            Call WriteDownNote("1")
            .InsertString(" —— 门架加强杆的高度，h")
            Call WriteDownNote("1")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "m；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 I")
            Call WriteDownNote("1")
            .InsertString(" —— 门架加强杆的截面惯性矩，I")
            Call WriteDownNote("1")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "cm")
            Call WriteUpNote("4")
            .InsertString("；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 A —— 一榀门架立杆的截面面积，A")
            Call WriteDownNote("1")
            .InsertString("=" & Format$(strTmp4, "###0.00") & "cm")
            Call WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            Call Input(nFileNum, strTmp4)
            .InsertString("　　 f —— 门架钢材的强度设计值，f=")
            .InsertString(Format$(strTmp4, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")


            ' The adjustment factor goes to strTmp5 and N_d to strTmp4. Both printed N_d lines
            ' divide N_d by the adjustment to show the middle factor.
            Call Input(nFileNum, strTmp5)
            Call Input(nFileNum, strTmp4)

            .InsertString("N")
            Call WriteDownNote("d")
            .InsertString("调整系数为" & Format$(strTmp5, "###0.0") & "。")
            .InsertLineString("")

            ' nMark_GuiFan is read in WriteBasicValue. A value of 0 adds the structural importance
            ' factor to the printed N_d formula. Any other value prints the formula without it.
            If nMark_GuiFan = 0 Then
                Call WriteZWL_U_D("考虑结构重要性系数")
                ' The middle factor is derived, not read: strTmp4/strTmp5×gfImp_XiShu. For
                ' example, with N_d=45, an adjustment of 0.9 and an importance factor of 1.1, it
                ' prints 0.9×55.000/1.1=45.000. An adjustment value of 0 makes the Single division
                ' non-finite.
                Call WriteZWL_U_D("经计算得到，N&d& = " & Format$(strTmp5, "###0.0") & "×" & Format$(strTmp4 / strTmp5 * gfImp_XiShu, "###0.000") & "/" & Format$(gfImp_XiShu, "###0.0") & "=" & Format$(strTmp4, "###0.000") & "kN。")
            Else
                ' For example, with N_d=45 and an adjustment of 0.9, this prints
                ' 0.9×50.000=45.000. As in the other branch, an adjustment of 0 makes the division
                ' non-finite.
                Call WriteZWL_U_D("经计算得到，N&d& = " & Format$(strTmp5, "###0.0") & "×" & Format$(strTmp4 / strTmp5, "###0.000") & "=" & Format$(strTmp4, "###0.000") & "kN。")
            End If

            ' MarkC is reused as the pass flag. The wind flag read earlier into it is no longer
            ' held at this point.
            Call Input(nFileNum, MarkC)

            ' Only 1 counts as a pass. Any other value prints the failure and clears gblnOpt so
            ' the overall conclusion is suppressed.
            If MarkC = 1 Then
                Call WriteW("立杆的稳定性计算 N < N&d&,满足要求!", True, , )
            Else
                Call WriteW("立杆的稳定性计算 N > N&d&,不满足要求!", , , True)
                gblnOpt = False
            End If
            .InsertLineString("")
            ' SetDefault here resets whatever style WriteW left, so the next section heading
            ' starts from the normal style.
            Call SetDefault()
        End With
    End Sub
    '脚手架允许搭设高度验算（组合风荷载和不组合风荷载时）
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String
        Dim strTmp1 As Single, Mark As Integer
        strTmp = ""
        Call Input(nFileNum, strTmp)

        With frmTestMyControl.MyRechTxt1
            .InsertString("组合风荷载时,脚手架搭设高度按照下式计算：")
            .InsertLineString("")
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR8.BMP")
            Call SetDefault()
            .InsertString("不组合风荷载时,脚手架搭设高度按照下式计算：")
            .InsertLineString("")
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR9.BMP")
            Call SetDefault()
            .InsertLineString("")
            ' The height is printed with one decimal in metres. For example, a stored 58.35 prints
            ' as 58.4.
            Input(nFileNum, strTmp1)

            Call WriteZW("经计算得到，", , )
            ' WriteZW writes the lead-in and WriteZW_U_D adds the sentence with its subscript, so
            ' both pieces form one line.
            Call WriteZW_U_D("按照稳定性计算的搭设高度 H&s&= " & Format$(strTmp1, "###0.0") & "米。")

            Input(nFileNum, Mark)

            ' Only the note is printed here. The 60 m cap itself is applied to values already in
            ' the file.
            If Mark = 1 Then
                .InsertString("脚手架搭设高度 H > 60米，取60米。")
            End If

            .InsertLineString("")

        End With
    End Sub
    '连墙件的计算
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp1 As Single, Mark As Integer
        Dim strTmp As String
        strTmp = ""
        Call Input(nFileNum, strTmp)

        With frmTestMyControl.MyRechTxt1
            .InsertString("连墙件的轴向力设计值应按照下式计算：")
            .InsertLineString("")
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DORA.BMP")
            Call SetDefault()
            .InsertLineString("")

            .InsertString("其中  N")
            Call WriteDownNote("w")
            .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：")
            .InsertLineString("")
            .InsertString("                 N")
            Call WriteDownNote("w")
            ' For example, with w_k=0.3, H1=3.6 and L1=3.66: N_w = 1.5×0.3×3.6×3.66 ≈ 5.93 kN.
            .InsertString(" = 1.5 × w")
            Call WriteDownNote("k")
            .InsertString(" × H")
            Call WriteDownNote("1")
            .InsertString(" × L")
            Call WriteDownNote("1")
            .InsertLineString("")
            ' strTmp1 is reused for each numeric field of this method, so no earlier value is
            ' available once the next read runs.
            Input(nFileNum, strTmp1)

            .InsertString("      w")
            Call WriteDownNote("k")
            .InsertString(" —— 风荷载基本风压值(kN/m")
            Call WriteUpNote("2")
            .InsertString(")；w")
            Call WriteDownNote("k")
            .InsertString(" = " & Format$(strTmp1, "###0.000"))
            .InsertLineString("")

            Input(nFileNum, strTmp1)
            .InsertString("      H")
            Call WriteDownNote("1")
            .InsertString(" —— 连墙件的竖向间距(m)；H")
            Call WriteDownNote("1")
            .InsertString(" = " & Format$(strTmp1, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, strTmp1)
            .InsertString("      L")
            Call WriteDownNote("1")
            .InsertString(" —— 连墙件的水平间距(m)；L")
            Call WriteDownNote("1")
            .InsertString(" = " & Format$(strTmp1, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, strTmp1)

            .InsertString("经计算得到，N")
            Call WriteDownNote("w")
            .InsertString(" = " & Format$(strTmp1, "###0.00") & "kN。")
            .InsertLineString("")

            Input(nFileNum, strTmp1)
            .InsertString("      N")
            Call WriteDownNote("c")
            .InsertLineString(" —— 风荷载及其它作用对连墙件产生的拉、压力设计值(kN)；")
            .InsertString("             N")
            Call WriteDownNote("c")
            .InsertString(" = N")
            Call WriteDownNote("w")
            ' The constant 3.0 kN is added to the printed expression only. The result is read from
            ' the file: for example, 2.50 + 3.0 = 5.50.
            .InsertString(" + 3.0 = " & Format$(strTmp1, "###0.00"))
            .InsertLineString("")

            ' The stability coefficient and the section area are named here without values,
            ' because no field is read for either.
            .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 连墙件的稳定系数；")
            .InsertLineString("")

            .InsertString("      A —— 连墙件的截面面积；")
            .InsertLineString("")
            ' For example, a stored 12.345 prints as 12.35 kN, since every wall-tie force uses two
            ' decimals.
            Call Input(nFileNum, strTmp1)
            .InsertString("经计算得到，N")
            Call WriteDownNote("f")
            .InsertString(" = " & Format$(strTmp1, "###0.00") & "kN。")
            .InsertLineString("")
            Call Input(nFileNum, Mark)

            ' Only 1 passes. Any other value clears gblnOpt.
            If Mark = 1 Then
                Call WriteW("连墙件的设计计算满足要求!", True, , )
            Else
                Call WriteW("连墙件的设计计算不满足要求!", , , True)
                gblnOpt = False
            End If
            .InsertLineString("")
            ' The style is reset after the verdict so any following text is not written in the
            ' pass or fail colour.
            Call SetDefault()
        End With
    End Sub
    '立杆的地基承载计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmpA As Single
        Dim strTmp1 As Single, Mark As Integer
        Dim strTmp As String

        strTmp = ""
        Call Input(nFileNum, strTmp)

        ' This field is read only to move past it and is never printed. Removing the read would
        ' shift p and every later value by one.
        Call Input(nFileNum, strTmp1)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")
            .InsertString("                   p ≤ f")
            Call WriteDownNote("g")
            .InsertLineString("")
            ' For example, N=20 kN on A=0.25 m² gives 80 kN/m², which is 0.08 N/mm². The value
            ' shown as p is read from the file.
            Call Input(nFileNum, strTmpA)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (N/mm")
            Call WriteUpNote("2")
            .InsertString(")，p = N/A；p = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")
            Call Input(nFileNum, strTmpA)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")
            Call Input(nFileNum, strTmpA)
            .InsertString("      A")
            .InsertString(" —— 基础底面面积 (m")
            Call WriteUpNote("2")
            .InsertString(")；A")
            .InsertString(" = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")
            Call Input(nFileNum, strTmpA)
            .InsertString("     f")
            Call WriteDownNote("g")
            .InsertString(" —— 地基承载力设计值 (N/mm")
            Call WriteUpNote("2")
            .InsertString(")；f")
            Call WriteDownNote("g")
            .InsertString(" = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")
            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")
            Call WriteZWL_U_D("                   f&g& = r&u& × k&c& × f&gk&")
            ' For example, with k_c=0.4 and f_gk=0.17 N/mm²: f_g = 1.254×0.4×0.17 ≈ 0.085 N/mm².
            ' The f_g printed above is read, not computed from these factors.
            Call Input(nFileNum, strTmpA)
            .InsertString("其中  k")
            Call WriteDownNote("c")
            .InsertString(" —— 脚手架地基承载力调整系数；k")
            Call WriteDownNote("c")
            .InsertString(" = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")
            .InsertString("     r")
            Call WriteDownNote("u")
            .InsertString(" —— 永久荷载和可变荷载分项系数加权平均值；r")
            Call WriteDownNote("u")
            ' The weighted partial factor r_u is printed as the fixed value 1.254. It is not read
            ' from the file.
            .InsertString(" = 1.254")
            .InsertLineString("")
            Call Input(nFileNum, strTmpA)
            .InsertString("     f")
            Call WriteDownNote("gk")
            .InsertString(" —— 地基承载力特征值；f")
            Call WriteDownNote("gk")
            .InsertString(" = " & Format$(strTmpA, "###0.00"))
            .InsertLineString("")

            Call Input(nFileNum, Mark)
            ' As in the stability check, only 1 passes. Any other value clears gblnOpt.
            If Mark = 1 Then
                ' Only the pass branch sets the red colour before WriteW. The fail branch relies
                ' on WriteW's own arguments, and the SetDefault below resets both.
                Call SetRed_Color()
                Call WriteW("地基承载力的计算满足要求!", True, , )
            Else
                Call WriteW("地基承载力的计算不满足要求!", , , True)
                gblnOpt = False
            End If
            .InsertLineString("")

            Call SetDefault()
        End With
    End Sub
    '楼板强度计算
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp1 As Single, strTmp2 As Single
        Dim strTmp3 As Single, strTmp4 As Single
        Dim strTmp5 As Single, strTmp6 As Single
        Dim strTmpA As Single
        Dim StrTmp7 As Single
        Dim Mark1 As Integer, Mark2 As Integer, Mark3 As Integer, Mark4 As Integer
        Dim Mark5 As Integer
        Dim I As Integer
        Dim I1 As Integer
        Dim strTmp As String

        strTmp = ""
        Call Input(nFileNum, strTmp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            Call SetBlackBold()
            .InsertString("1.计算楼板强度说明")
            .InsertLineString("")
            Call SetDefault()
            .InsertLineString("")
            ' The span is printed with two decimals in metres. StrTmp7 is reused inside each stage
            ' for the area load and the moments.
            Call Input(nFileNum, StrTmp7)

            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            .InsertString(Format$(StrTmp7, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")

            .InsertLineString("")
            ' Mark4 holds the steel grade at this point. Inside each stage the same variable is
            ' overwritten by the result flag.
            Call Input(nFileNum, Mark4)
            Call Input(nFileNum, strTmp1)
            Call Input(nFileNum, strTmp3)

            .InsertString("宽度范围内配筋" & Format$(Mark4, "###0") & "级钢筋，")
            .InsertString("配筋面积A")
            Call WriteDownNote("s")
            .InsertString("=" & Format$(strTmp1, "###0.0") & "mm")
            Call WriteUpNote("2")
            .InsertString("，f")
            Call WriteDownNote("y")
            .InsertString("=" & Format$(strTmp3, "###0.0") & "N/mm")
            Call WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            Call Input(nFileNum, strTmp1)
            Call Input(nFileNum, strTmp3)
            Call Input(nFileNum, strTmp5)

            .InsertString("板的截面尺寸为 b×h=")
            .InsertString(Format$(strTmp1, "###0") & "mm×")
            .InsertString(Format$(strTmp3, "###0") & "mm，截面有效高度 h")
            Call WriteDownNote("0")
            .InsertString("=" & Format$(strTmp5, "###0") & "mm。")
            .InsertLineString("")
            .InsertLineString("")
            ' Mark1 is the number of days between pours. Every stage's age is I×Mark1, so a value
            ' of 0 prints every age as 0 days.
            Call Input(nFileNum, Mark1)
            .InsertString("按照楼板每" & Format$(Mark1, "###0") & "天浇筑一层，所以需要验算")
            .InsertString(Format$(Mark1, "###0") & "天、")
            ' Lists the first three check ages, Mark1, 2×Mark1 and 3×Mark1 days. For example, with
            ' 7-day pours this gives 7, 14 and 21 days.
            .InsertString(Format$(Mark1 * 2, "###0") & "天、")
            .InsertString(Format$(Mark1 * 3, "###0") & "天...的")
            .InsertLineString("")
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            .InsertLineString("")
            .InsertLineString("")
            Call WriteSpace()
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP")
            Call SetDefault()

            Call Input(nFileNum, Mark3)
            ' A Mark3 value of 0 writes no stage, and none of the per-stage fields are read.
            For I = 1 To Mark3

                Call SetBlackBold()
                ' Headings start at 2 because heading 1 is the explanation above.
                .InsertString(Format$(I + 1, "###0") & ".计算楼板混凝土")
                ' For example, with 7-day pours the second stage prints the 14-day check.
                .InsertString(Format$(I * Mark1, "###0") & "天的强度是否满足承载力要求")
                .InsertLineString("")
                Call SetDefault()
                .InsertLineString("")
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                Call Input(nFileNum, strTmp5)
                .InsertString("楼板计算长边" & Format$(strTmp1, "###0.00") & "m，")
                .InsertString("短边" & Format$(strTmp1, "###0.00"))
                .InsertString("×" & Format$(strTmp3, "###0.00"))
                .InsertString("=" & Format$(strTmp5, "###0.00") & "m，")
                .InsertLineString("")
                ' Mark5 and Mark2 are the two row counts of scaffolds on the slab. They are reused
                ' in the scaffold load line below.
                Call Input(nFileNum, Mark5)
                Call Input(nFileNum, Mark2)

                .InsertString("楼板计算范围内摆放" & Format$(Mark5, "#0"))
                .InsertString("×" & Format$(Mark2, "#0") & "排脚手架，")
                .InsertString("将其荷载转换为计算宽度内均布荷载。")
                .InsertLineString("")
                .InsertString("第" & Format$(I + 1, "###0") & "层楼板所需承受的荷载为")
                .InsertLineString("")
                ' strTmp3 and strTmp6 are read before the first load line. strTmp6 is printed only
                ' in the extra line that appears from the second stage on.
                Call Input(nFileNum, strTmp3)
                ' These two values are set to zero before the first load line is printed, so that
                ' line always shows them as 0.00.
                strTmp1 = 0
                strTmp5 = 0
                Call Input(nFileNum, strTmp6)
                Call WriteSpace(12)
                .InsertString("q=" & Format$(1, "###0") & "×")
                .InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format$(strTmp1, "###0.00") & "+")
                .InsertString(Format$(strTmp3, "###0.00") & "×")
                .InsertString(Format$(strTmp5, "###0.00") & ")+")
                .InsertLineString("")

                ' From the second stage on, a line is added for the I−1 lower floors that carry
                ' the same load.
                If I > 1 Then
                    Call WriteSpace(12)
                    .InsertString("  " & Format$(I - 1, "###0") & "×")
                    .InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(")
                    .InsertString(Format$(strTmp1, "###0.00") & "+")
                    .InsertString(Format$(strTmp3, "###0.00") & "×")
                    .InsertString(Format$(strTmp6, "###0.00") & ")+")
                    .InsertLineString("")
                End If

                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                Call Input(nFileNum, strTmp5)
                Call WriteSpace(12)
                ' For example, on stage 2 the line starts with 2×1.30×( and covers two floors'
                ' worth of scaffold load.
                .InsertString("  " & Format$(I, "###0") & "×")
                .InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format$(strTmp1, "###0.00") & "×")
                .InsertString(Format$(Mark5, "###0") & "×")
                .InsertString(Format$(Mark2, "###0") & "/")
                .InsertString(Format$(strTmp3, "###0.00") & "/")
                .InsertString(Format$(strTmp5, "###0.00") & ")+")
                .InsertLineString("")
                strTmp1 = 0
                ' The live area load and the total area load q come next. The total is kept in
                ' StrTmp7 and used for the strip load that follows.
                Call Input(nFileNum, strTmp3)
                Call Input(nFileNum, StrTmp7)

                Call WriteSpace(12)
                .InsertString("  ")
                .InsertString(Format$(gfLiveL_XiShu, "###0.00") & "×")
                .InsertString(Format$(strTmp3, "###0.00") & " = ")
                .InsertString(Format$(StrTmp7, "###0.00") & "kN/m")
                Call WriteUpNote("2")
                .InsertString("")
                .InsertLineString("")

                ' The strip width is multiplied by the area load just printed to give the line
                ' load on one strip.
                Call Input(nFileNum, strTmp1)
                .InsertString("计算单元板带所承受均布荷载q=")
                .InsertString(Format$(strTmp1, "###0.00") & "×")
                .InsertString(Format$(StrTmp7, "###0.00") & "=")
                ' The strip load is computed here, not read. For example, 1.83×12.50 = 22.88 kN/m.
                .InsertString(Format$(StrTmp7 * strTmp1, "###0.00") & "kN/m")
                .InsertLineString("")
                ' The ratio read here only chooses the moment formula. The two branches then read
                ' different numbers of fields, three for one-way and four for two-way, so the file
                ' must match the branch.
                Call Input(nFileNum, strTmpA)
                ' A ratio below 0.5 is treated as a one-way slab fixed on two edges. Otherwise the
                ' read coefficient is used for a two-way slab fixed on four edges.
                If strTmpA < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    .InsertLineString("")
                    Call Input(nFileNum, strTmp1)
                    Call Input(nFileNum, strTmp3)
                    Call Input(nFileNum, StrTmp7)
                    Call WriteSpace(12)
                    .InsertString("M")
                    Call WriteDownNote("max")
                    .InsertString("=ql")
                    Call WriteUpNote("2")
                    ' For example, 22.88×4.50²/12 = 463.32/12 = 38.61 kN.m.
                    .InsertString("/12=" & Format$(strTmp1, "###0.00") & "×")
                    .InsertString(Format$(strTmp3, "###0.00"))
                    Call WriteUpNote("2")
                    .InsertString("/12=" & Format$(StrTmp7, "###0.00") & "kN.m")
                    .InsertLineString("")

                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    .InsertLineString("")
                    ' For example, with a coefficient of 0.0513, q=22.88 and l=4.50: M_max =
                    ' 0.0513×22.88×20.25 ≈ 23.77 kN.m.
                    Call Input(nFileNum, strTmp1)
                    Call Input(nFileNum, strTmp3)
                    Call Input(nFileNum, strTmp5)
                    Call Input(nFileNum, StrTmp7)
                    Call WriteSpace(12)
                    .InsertString("M")
                    Call WriteDownNote("max")
                    .InsertString("=" & Format$(strTmp1, "###0.0000") & "×ql")
                    Call WriteUpNote("2")
                    .InsertString("=" & Format$(strTmp1, "###0.0000") & "×")
                    .InsertString(Format$(strTmp3, "###0.00") & "×")
                    .InsertString(Format$(strTmp5, "###0.00"))
                    Call WriteUpNote("2")
                    .InsertString("=" & Format$(StrTmp7, "###0.00") & "kN.m")
                    .InsertLineString("")
                End If
                .InsertLineString("")
                ' The first field read here is replaced by the concrete grade before it is ever
                ' printed. Only the percentage is shown in this line.
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                Call WriteSpace(12)
                .InsertString("按照混凝土的强度换算")
                .InsertLineString("")
                .InsertString("得到" & Format$(I * Mark1, "###0"))
                .InsertString("天后混凝土强度达到")
                .InsertString(Format$(strTmp3, "###0.00") & "%，C")
                ' These two fields give the nominal grade and the equivalent grade. They are
                ' printed with one decimal after the letter C.
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)

                .InsertString(Format$(strTmp1, "###0.0") & "混凝土强度近似等效为C")
                .InsertString(Format$(strTmp3, "###0.0") & "。")
                .InsertLineString("")
                Call Input(nFileNum, strTmp1)
                .InsertString("混凝土轴心抗压强度设计值为f")
                Call WriteDownNote("c")
                .InsertString("=" & Format$(strTmp1, "###0.00") & "N/mm")
                Call WriteUpNote("2")
                .InsertLineString("")
                .InsertLineString("")

                .InsertString("则可以得到矩形截面相对受压区高度：")
                .InsertLineString("")
                Call WriteSpace(12)
                Call PowerBmp.InsertLaDing(strPath, 10)
                .InsertString("= A")
                Call WriteDownNote("s")
                .InsertString("f")
                Call WriteDownNote("y")
                .InsertString("/bh")
                Call WriteDownNote("0")
                .InsertString("f")
                Call WriteDownNote("c")
                .InsertString(" = ")
                ' Six fields feed the ξ line: As and fy, then b, h0 and fc, and finally ξ itself.
                ' For example, 1000×360/(4500×100×9.6) = 360000/4320000 ≈ 0.08.
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                .InsertString(Format$(strTmp1, "###0.00") & "×")
                .InsertString(Format$(strTmp3, "###0.00") & "/(")
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                Call Input(nFileNum, strTmp5)
                Call Input(nFileNum, StrTmp7)
                .InsertString(Format$(strTmp1, "###0.00") & "×")
                .InsertString(Format$(strTmp3, "###0.00") & "×")
                .InsertString(Format$(strTmp5, "###0.00") & ")=")
                .InsertString(Format$(StrTmp7, "###0.00"))
                .InsertLineString("")
                .InsertLineString("")
                Call Input(nFileNum, strTmp1)
                ' For example, with ξ=0.10: α_s = 0.10×(1−0.05) = 0.095.
                Call WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：")
                .InsertLineString("")

                Call WriteSpace(12)
                .InsertString("")
                Call PowerBmp.InsertLaDing(strPath, 1)
                Call WriteDownNote("s")
                .InsertString("=" & Format$(strTmp1, "###0.000"))
                .InsertLineString("")
                ' α_s, b and h0 are read for the capacity line. The first is printed with three
                ' decimals and the other two with three decimals as well.
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, strTmp3)
                Call Input(nFileNum, strTmp5)
                .InsertLineString("")
                .InsertString("此层楼板所能承受的最大弯矩为：")
                .InsertLineString("")
                Call WriteSpace(12)
                .InsertString("M")
                ' The subscript on M is the stage number, so stage 3 prints M₃ for this floor's
                ' capacity.
                Call WriteDownNote(Format$(I, "###0"))
                .InsertString("=")
                Call PowerBmp.InsertLaDing(strPath, 1)
                Call WriteDownNote("s")
                .InsertString("bh")
                Call WriteDownNote("0")
                Call WriteUpNote("2")
                .InsertString("f")
                Call WriteDownNote("c")
                .InsertString(" = " & Format$(strTmp1, "###0.000") & "×")
                .InsertString(Format$(strTmp3, "###0.000") & "×")
                .InsertString(Format$(strTmp5, "###0.000"))
                Call WriteUpNote("2")
                Call Input(nFileNum, strTmp1)
                Call Input(nFileNum, StrTmp7)
                ' The ×10⁻⁶ factor turns N·mm into kN·m. For example, 0.095×4500×120²×10.0×10⁻⁶ ≈
                ' 61.56 kN.m.
                .InsertString("×" & Format$(strTmp1, "###0.0") & "×10")
                Call WriteUpNote("-6")
                .InsertString("=" & Format$(StrTmp7, "###0.0") & "kN.m")

                .InsertLineString("")
                .InsertLineString("")
                .InsertString("结论：由于")
                Call PowerBmp.InsertLaDing(strPath, 9)
                .InsertString("M")
                Call WriteDownNote("i")
                .InsertString(" = ")
                ' One capacity is read for each floor up to I, joined with plus signs. For
                ' example, three stages read 1+2+3 = 6 capacity fields in all.
                For I1 = 1 To I
                    Call Input(nFileNum, strTmp1)
                    If I1 <> 1 Then .InsertString("+")

                    .InsertString(Format$(strTmp1, "###0.00"))
                Next I1
                ' The sum is read, not added up from the terms printed before it, and it is
                ' printed with two decimals.
                Call Input(nFileNum, StrTmp7)
                .InsertString("=" & Format$(StrTmp7, "###0.00"))
                Call Input(nFileNum, strTmp1)
                ' Mark4 is reused here as a result flag. 0 means the summed capacity is below
                ' M_max and the supports below floor I+1 must stay. Any other value means they may
                ' be removed. Neither outcome changes gblnOpt.
                Call Input(nFileNum, Mark4)
                If Mark4 = 0 Then
                    .InsertString(" < M")
                    Call WriteDownNote("max")
                    .InsertString("=" & Format$(strTmp1, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format$(I * Mark1, "###0"))
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    ' The floor named in the conclusion is I+1, so stage 1 speaks of floor 2.
                    .InsertString("第" & Format$(I + 1, "###0"))
                    .InsertString("层以下的模板支撑必须保存。")
                    .InsertLineString("")
                Else
                    .InsertString(" > M")
                    Call WriteDownNote("max")
                    .InsertString("=" & Format$(strTmp1, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format$(I * Mark1, "###0"))
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format$(I + 1, "###0"))
                    .InsertString("层以下的模板支撑可以拆除。")
                    .InsertLineString("")
                End If
                .InsertLineString("")
            Next
            ' The final empty line separates the last stage from whatever is written next.
            .InsertLineString("")


        End With
    End Sub

End Class
