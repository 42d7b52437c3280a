''' <summary>
''' Builds the design report for a chained-cell cofferdam by reading a results file written
''' elsewhere, value by value, and writing headings, fixed explanatory text, formula bitmaps and the
''' read numbers into a rich-text control on frmTestMyControl. WriteBook opens the file and calls
''' the section writers in a fixed order: parameters, sliding check, overturning check, shear check,
''' bursting force, then construction notes. All writers share one file number and read it forward
''' with sequential Input calls, so the number, type and order of reads in each writer must match
''' the file's layout exactly. Adding, removing or reordering a read shifts every value read after
''' it. Only the first four sections read from the file; the last two print fixed text and images.
''' No arithmetic is done here: every result shown, and every pass/fail flag, is taken from the
''' file.
''' </summary>
Public Class Jss_GeCangWY
    Inherits ClsBK

    ''' <summary>
    ''' Shared image inserter used by every section writer to place formula bitmaps and, through
    ''' InsertLaDing, symbol glyphs into the report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' strPath is overwritten with the application directory, and because it is ByRef the caller
    ''' sees that value afterwards. strWork is joined directly to the data file name, so it must
    ''' already end with a path separator. If the data file does not exist, nothing is written and
    ''' no error is raised.
    ''' </summary>
    Sub WriteBook(ByRef strPath As String, ByRef strWork As String)
        strPath = My.Application.Info.DirectoryPath

        ' Guarantees a trailing backslash so that "bmp\..." can be appended directly. For example,
        ' "...\App" becomes "...\App\", and images then resolve to "...\App\bmp\LHGC_Pic1.bmp".
        If Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If

        Dim strTempFile = strWork & "CAL_GCXXXX.DAT"
        ' Dir returns an empty result when no file matches, so the whole report is skipped in that
        ' case.
        If Dir(strTempFile) <> "" Then
            ' FreeFile gives an unused file number. That number is passed to every section writer,
            ' and each writer continues reading from wherever the previous one stopped.
            Dim nFileNum = FreeFile()
            FileOpen(nFileNum, strTempFile, OpenMode.Input)

            ' This refers to the form's existing rich-text control rather than a new one. Every
            ' section writes into the same control, so the text accumulates in call order.
            Dim MyTemp As MyRechTxt2 = frmTestMyControl.MyRechTxt1

            '标题
            WriteTitle("连环格仓式围堰设计计算书")
            SetDefault()
            MyTemp.InsertLineString()

            WriteSpace(4)
            MyTemp.InsertString("依据《深水基础工程》(殷万寿编著)和《路桥施工计算手册》(周水兴等编著)。")
            MyTemp.InsertLineString()

            ' The order of these calls must follow the order of the data in the file, because each
            ' writer consumes the next block of values.
            Write_All_Param(nFileNum, strPath)

            Write_SlideTest(nFileNum, strPath)

            Write_OverturnTest(nFileNum, strPath)

            Write_ShearForce(nFileNum, strPath)

            Write_BreakForce(nFileNum, strPath)

            Write_Construction(nFileNum, strPath)

            MyTemp.InsertLineString()
            MyTemp.InsertLineString()

            ' Clearing MyTemp only drops this local reference; the form's control keeps the
            ' report. FileClose then releases the file number used by all the writers.
            MyTemp = Nothing
            FileClose(nFileNum)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Reads and prints the input parameters. It reads a sketch selector, the wall and load values,
    ''' the foundation type, the soil layer table, the design method and type, and then an optional
    ''' block of wave-force parameters. Every numeric value read into the reused variables is
    ''' printed straight away, except the skipped ones noted below.
    ''' </summary>
    Private Sub Write_All_Param(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("一.连环格仓式防水围堰计算参数：")
        PowerRTB.InsertLineString()

        SetDefault()

        Dim LayerNum As Short '土层层数
        Dim J As Short
        Dim N As Short
        Dim NameOfField As String = ""
        Dim NameOfType As String = ""
        Dim tr1 As String = ""
        Dim FValue As Single
        Dim EBt As Single
        Dim FValue2 As Single
        Dim EBt2 As Single
        Dim strValue(6) As String
        Dim lt(6) As Short
        Dim ltTotal As Short
        Dim strKey As String = ""
        Dim strType As String = ""
        Dim iValue As Short
        '-------------------------------------------------------------------------------
        Input(nFileNum, iValue)
        If iValue = 0 Then
            NameOfField = strPath & "bmp\LHGC_Pic1.bmp"
        ElseIf iValue = 1 Then
            NameOfField = strPath & "bmp\LHGC_Pic2.bmp"
        ElseIf iValue = 2 Then
            NameOfField = strPath & "bmp\LHGC_Pic3.bmp"
        End If

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(NameOfField, 100, 100, True)

        SetDefault()

        ' This string is read only to keep the reads in step with the file; it is not printed.
        ' NameOfField is reused later for the foundation type.
        Input(nFileNum, NameOfField)
        ' EBt is reused for each numeric field and printed immediately. Format "###0.00" always
        ' gives two decimals, so 12.5 prints as "12.50" and 0.3 prints as "0.30".
        Input(nFileNum, EBt)
        PowerRTB.InsertString("连环格仓式防水围堰钢板桩高度为" & Format(EBt, "###0.00") & "m,")
        Input(nFileNum, EBt)
        PowerRTB.InsertString("埋深为" & Format(EBt, "###0.00") & "m；")

        PowerRTB.InsertLineString()

        Input(nFileNum, EBt)
        PowerRTB.InsertString("围堰外侧水深度为" & Format(EBt, "###0.00") & "m,")
        Input(nFileNum, EBt)
        PowerRTB.InsertString("围堰顶部均布荷载为" & Format(EBt, "###0.00") & "kN/m")
        ' Writes the raised 2 for the unit kN/m² before the closing punctuation.
        WriteUpNote(2)
        PowerRTB.InsertString("；")

        PowerRTB.InsertLineString()

        Input(nFileNum, EBt)
        PowerRTB.InsertString("防水围堰格仓内土柱总重为" & Format(EBt, "###0.00") & "kN,")
        Input(nFileNum, EBt)
        PowerRTB.InsertString("填土内摩擦角为" & Format(EBt, "###0.00") & "°；")

        PowerRTB.InsertLineString()

        Input(nFileNum, NameOfField)
        PowerRTB.InsertString("围堰底面地基类型：" & NameOfField)
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        '----------------------------------------------------------------------------
        PowerRTB.InsertString("地基土层参数表：")
        PowerRTB.InsertLineString()
        ' The layer count is read before the table header. The header loop below reads nothing, so
        ' the next file value is the first layer's data.
        Input(nFileNum, LayerNum)
        PowerRTB.InsertString("————————————————————————————————————————")
        PowerRTB.InsertLineString()
        ' Header row. lt holds each column's width, and ltTotal is the measured length of the text
        ' from LenB on its wide form. Padding each cell with lt(J) minus ltTotal spaces keeps the
        ' columns aligned. For example, a measured length of 4 in a width of 6 gives
        ' WriteSpace(2). Text longer than its width gives zero or a negative count.
        For J = 0 To 6
            If J = 0 Then
                strValue(J) = "序号"
                lt(J) = 6
            ElseIf J = 1 Then
                strValue(J) = "厚度m"
                lt(J) = 10
            ElseIf J = 2 Then
                strValue(J) = "重度kN/m3"
                lt(J) = 12
            ElseIf J = 3 Then
                strValue(J) = "内聚力kPa"
                lt(J) = 12
            ElseIf J = 4 Then
                strValue(J) = "内摩擦角°"
                lt(J) = 12
            ElseIf J = 5 Then
                strValue(J) = "计算方法"
                lt(J) = 12
            ElseIf J = 6 Then
                strValue(J) = "土层类型"
                lt(J) = 16
            End If
            ltTotal = LenB(StrConv(strValue(J), vbWide))
            PowerRTB.InsertString("" & strValue(J))
            WriteSpace(lt(J) - ltTotal)
        Next
        PowerRTB.InsertLineString()

        SetDefault()

        ' Each layer takes six values from the file in this order: type, thickness, unit weight,
        ' cohesion, friction angle, method. The table prints them in a different order, with the
        ' row number first and the type last. A count of zero or less prints no rows but still
        ' draws the closing rule.
        For N = 1 To LayerNum
            Input(nFileNum, strType)
            Input(nFileNum, FValue)
            Input(nFileNum, EBt)
            Input(nFileNum, FValue2)
            Input(nFileNum, EBt2)
            Input(nFileNum, tr1)

            For J = 0 To 6
                If J = 0 Then
                    ' Column 0 is the 1-based row number, not a value read from the file.
                    strValue(J) = Format(N, "###0")
                    lt(J) = 6
                ElseIf J = 1 Then
                    strValue(J) = Format(FValue, "###0.00")
                    lt(J) = 10
                ElseIf J = 2 Then
                    strValue(J) = Format(EBt, "###0.00")
                    lt(J) = 12
                ElseIf J = 3 Then
                    strValue(J) = Format(FValue2, "###0.00")
                    lt(J) = 12
                ElseIf J = 4 Then
                    strValue(J) = Format(EBt2, "###0.00")
                    lt(J) = 12
                ElseIf J = 5 Then
                    strValue(J) = tr1
                    lt(J) = 12
                ElseIf J = 6 Then
                    strValue(J) = strType
                    lt(J) = 16
                End If
                ' Body cells use the same padding rule and widths as the header, so the rows line
                ' up under it.
                ltTotal = LenB(StrConv(strValue(J), vbWide))
                PowerRTB.InsertString("" & strValue(J))
                WriteSpace(lt(J) - ltTotal)
            Next
            PowerRTB.InsertLineString()
        Next

        PowerRTB.InsertString("————————————————————————————————————————")
        PowerRTB.InsertLineString()

        '-------------------------------------------------------------------------------
        PowerRTB.InsertLineString()
        ' strKey is reused for two consecutive text fields: the design method, then the cofferdam
        ' type.
        Input(nFileNum, strKey)
        PowerRTB.InsertLineString("连环格仓式防水围堰设计方法：" & strKey)

        Input(nFileNum, strKey)
        PowerRTB.InsertLineString("防水围堰类型：" & strKey)

        PowerRTB.InsertLineString()

        ' These seven numeric values are read and discarded only to move past them in the file;
        ' EBt is overwritten each time.
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        Input(nFileNum, EBt)
        ' Wave flag. 0 prints that waves are ignored. 1 reads four wave parameters and a
        ' wind-speed code. Any other value reads nothing further, so the file must only hold wave
        ' data when the flag is 1.
        Input(nFileNum, iValue)
        If iValue = 0 Then
            PowerRTB.InsertString("计算中不考虑波浪力的影响！")
            PowerRTB.InsertLineString()
        ElseIf iValue = 1 Then
            PowerRTB.InsertString("计算中考虑波浪力的影响！")
            PowerRTB.InsertLineString()

            PowerRTB.InsertString("波浪力计算参数：")
            PowerRTB.InsertLineString()

            Input(nFileNum, EBt)
            PowerRTB.InsertString("波浪长度：" & Format(EBt, "###0.00") & "m；")
            PowerRTB.InsertLineString()

            Input(nFileNum, EBt)
            PowerRTB.InsertString("波浪高：" & Format(EBt, "###0.00") & "m；")
            PowerRTB.InsertLineString()

            Input(nFileNum, EBt)
            PowerRTB.InsertString("波浪周期：" & Format(EBt, "###0.00") & "s；")
            PowerRTB.InsertLineString()

            Input(nFileNum, EBt)
            PowerRTB.InsertString("水的重度：" & Format(EBt, "###0.00") & "kN/m")
            WriteUpNote(3)
            PowerRTB.InsertString("；")
            PowerRTB.InsertLineString()


            ' iValue is reused as the wind code, where 0, 1 and 2 select a fixed sentence. For
            ' other values only the line break is written.
            Input(nFileNum, iValue)
            If iValue = 0 Then
                PowerRTB.InsertString("水面风速：30m/h.")
            ElseIf iValue = 1 Then
                PowerRTB.InsertString("水面风速：70m/h.")
            ElseIf iValue = 2 Then
                PowerRTB.InsertString("水面风速为海上暴风.")
            End If
            PowerRTB.InsertLineString()
        End If

        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub

    ''' <summary>
    ''' Writes the sliding-stability section. It reads a header string, then the terms of the
    ''' outward thrust Pd, the base friction Pf, the per-layer passive pressures and their sum, the
    ''' safety factor, and a pass/fail flag. Each group of values is printed into a fixed formula
    ''' template.
    ''' </summary>
    Private Sub Write_SlideTest(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim LayerNum As Short '土层层数
        ' In VB.NET the As Single clause applies to every name in this list, so all six variables
        ' are Single.
        Dim FValue, EBt, tr1, tr2, tr3, tr4 As Single
        Dim N As Short
        Dim K As Short
        Dim strKey1 As String = ""

        FValue = 0 : EBt = 0 : tr1 = 0 : tr2 = 0 : tr3 = 0
        '--------------抗滑稳定性验算------------------------
        Input(nFileNum, strKey1)
        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("二.连环格仓式防水围堰抗滑稳定性验算")
        PowerRTB.InsertLineString()

        SetDefault()

        PowerRTB.InsertLineString()
        PowerRTB.InsertString("当围堰抽水时，围堰内外之水位差将产生一向内的水平推力 P")
        WriteDownNote("d")
        PowerRTB.InsertString("，此一水平推力将由内侧的被动土压力 P")
        WriteDownNote("p")
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("和围堰底的摩擦力 P")
        WriteDownNote("f")
        PowerRTB.InsertString("所平衡。")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        ' Indented formula bitmaps are inserted from strPath's bmp folder. SetDefault follows each
        ' image or symbol insert before more text is written.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_TVA01.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        PowerRTB.InsertString("于是，可得实际的安全系数:")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_11_FS.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        PowerRTB.InsertLineString("式中:")
        PowerRTB.InsertString("P")
        WriteDownNote("d")
        PowerRTB.InsertString(" —— 外推力；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("P")
        WriteDownNote("f")
        PowerRTB.InsertString(" —— 围堰墙底所产生的摩阻力 ＝ fW,土对土 f=tan")
        ' InsertLaDing takes the application directory with a forward slash and a symbol index,
        ' and places that symbol inline after the text "tan".
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 5)
        SetDefault()

        PowerRTB.InsertString("，")
        PowerRTB.InsertLineString()
        WriteSpace(12)
        PowerRTB.InsertString("土对平滑的岩面 f=0.5(TVA用)，土对粗糙的岩面 f=tan")
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 5)
        SetDefault()
        PowerRTB.InsertString("；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("W ")
        PowerRTB.InsertString(" —— 格仓内土柱之重量，按各层为 ")
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        WriteDownNote("dry ")
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        WriteDownNote("wet ")
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        WriteDownNote("s ")
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 3)
        PowerRTB.InsertString("等情况进行计算；")
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("P")
        WriteDownNote("p")
        PowerRTB.InsertString(" —— 被动土压力；")
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("FS")
        PowerRTB.InsertString(" —— 安全系数 ＝ 1.25。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("外推力 P")
        WriteDownNote("d")
        PowerRTB.InsertString(" 包括围堰外静水压力和波浪力")
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("P")
        WriteDownNote("d")
        ' Pd takes five values, printed as a×b×c/2 + d = e, where e is the stored result. For
        ' example, 10, 5, 5 and 20 would be shown as 10.00×5.00×5.00/2 ＋ 20.00 with whatever total
        ' the file holds.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        Input(nFileNum, tr3)
        PowerRTB.InsertString(" ＝ " & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
        PowerRTB.InsertString("×" & Format(tr1, "###0.00") & "/2 ＋ " & Format(tr2, "###0.00"))
        PowerRTB.InsertString(" ＝ " & Format(tr3, "###0.00") & " kN/m；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("围堰底所产生摩阻力")
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("P")
        WriteDownNote("f")
        ' Pf spans two reads. Four values give a×(b×c×d, then three more give ＋e×f) = g. Seven
        ' values are consumed in all, and the bracket opened here is closed in the second part.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        PowerRTB.InsertString(" ＝ " & Format(FValue, "###0.00") & "×(" & Format(EBt, "###0.00"))
        PowerRTB.InsertString("×" & Format(tr1, "###0.00") & "×" & Format(tr2, "###0.00"))

        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        PowerRTB.InsertString("＋" & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
        PowerRTB.InsertString(") ＝ " & Format(tr1, "###0.00") & " kN/m；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("被动土压力 P")
        WriteDownNote("p")
        ' This is a separate layer count from the one in the parameter table. Each layer reads its
        ' thickness, then two rows of six values, for the top and bottom of the layer. Each row
        ' prints a×b×tg²(45+c/2) + 2×d×tg(45+e/2) = f. A layer therefore consumes 13 values, so 3
        ' layers consume 39.
        Input(nFileNum, LayerNum)
        PowerRTB.InsertLineString()
        For N = 1 To LayerNum
            Input(nFileNum, FValue) '自上而下时层的层厚
            PowerRTB.InsertString("第" & Format(N, "###0") & "层土土层厚度为" & Format(FValue, "###0.00") & "m.")
            PowerRTB.InsertLineString()
            For K = 1 To 2 'k=1为上土层界面点值,k=2为下土层界面点
                PowerRTB.InsertString("E")
                If K = 1 Then
                    WriteDownNote("p" & Format(N, "###0") & "上")
                Else
                    WriteDownNote("p" & Format(N, "###0") & "下")
                End If

                PowerRTB.InsertString(" ＝ ")
                Input(nFileNum, FValue)
                Input(nFileNum, EBt)
                Input(nFileNum, tr1)
                Input(nFileNum, tr2)
                Input(nFileNum, tr3)
                Input(nFileNum, tr4)
                PowerRTB.InsertString(Format(FValue, "###0.00") & "×")
                PowerRTB.InsertString(Format(EBt, "###0.00"))
                PowerRTB.InsertString("×tg")
                WriteUpNote("2")
                PowerRTB.InsertString("(45＋" & Format(tr1, "###0.00") & "/2)")

                PowerRTB.InsertString(" ＋ 2×" & Format(tr2, "###0.00") & "×tg")
                PowerRTB.InsertString("(45＋" & Format(tr3, "###0.00") & "/2)")

                PowerRTB.InsertString(" ＝ " & Format(tr4, "###0.00") & "kN/m")
                WriteUpNote("2")
                PowerRTB.InsertLineString()
            Next K
        Next N

        PowerRTB.InsertLineString()
        PowerRTB.InsertString("P")
        WriteDownNote("p")
        PowerRTB.InsertString(" ＝ ")
        ' Each layer reads three values: top pressure, bottom pressure and thickness. They are
        ' printed as the trapezoid (top+bottom)×h/2, and one total is read after the loop. A line
        ' break before layers 4, 7, ..., 19 keeps three terms per line; from layer 20 on no
        ' further breaks are added.
        For N = 1 To LayerNum
            If N = 4 Or N = 7 Or N = 10 Or N = 13 Or N = 16 Or N = 19 Then PowerRTB.InsertLineString()
            If N <> 1 Then PowerRTB.InsertString(" ＋ ")
            Input(nFileNum, FValue)
            Input(nFileNum, EBt)
            Input(nFileNum, tr2)
            PowerRTB.InsertString("(" & Format(FValue, "###0.00") & "＋" & Format(EBt, "###0.00") & ")")
            PowerRTB.InsertString("×" & Format(tr2, "###0.00") & "/2")
        Next N
        Input(nFileNum, FValue)
        PowerRTB.InsertString(" ＝ " & Format(FValue, "###0.00") & "kN/m；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        '-================================================
        PowerRTB.InsertString("抗滑稳定性的安全系数：")
        ' The safety factor takes four values, printed as (a+b)/c = d.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("FS ＝ (" & Format(FValue, "###0.00") & "＋" & Format(EBt, "###0.00") & ")/")
        PowerRTB.InsertString(Format(tr1, "###0.00") & " ＝ " & Format(tr2, "###0.00"))
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()
        '--------------抗滑稳定性的安全系数:----------------
        Input(nFileNum, K)
        ' Red is selected before the verdict, so the message is written in red.
        PowerRTB.SelColor = RGB(255, 0, 0)
        If K = 0 Then
            PowerRTB.InsertString("围堰安全系数小于1.25，不满足抗滑稳定条件！")
        Else
            PowerRTB.InsertString("围堰安全系数大于1.25，满足抗滑稳定条件！")
        End If
        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub

    ''' <summary>
    ''' Writes the overturning-stability section. It reads a header string, then nine numeric values
    ''' for the factor of safety, then a pass/fail flag. The rest of the section is fixed
    ''' explanatory text and formula bitmaps.
    ''' </summary>
    Private Sub Write_OverturnTest(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim FValue, EBt, tr1, tr2, tr3 As Single
        Dim strKey As String = ""
        Dim K As Short
        ' Read only to advance past this section's key string; it is not printed.
        Input(nFileNum, strKey)

        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("三.连环格仓式防水围堰抗倾覆稳定性验算")
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_TVA02.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertString("因为填土不能承受拉应力，故围堰墙在水平推力作用下")
        PowerRTB.InsertString("所产生的合力作用点对围堰墙平均宽度 B 的偏心 e ")
        PowerRTB.InsertString("应落在三分点中段之内。即：")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_12_e.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertString("由此式可见，格仓愈高，要求墙的平均宽度愈宽，筑于岩面上的格仓式围堰的B/H约为0.85。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("另外，当格仓倾覆时，土有可能从筒底漏出，因此，在计算抗倾覆稳定时，")
        PowerRTB.InsertString("尚需验算填土与板桩之间的")
        PowerRTB.InsertString("摩擦力所产生的抗倾覆力矩。")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_12_BP.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_12_B.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        PowerRTB.InsertLineString("式中: ")

        PowerRTB.InsertString("P")
        WriteDownNote("w")
        PowerRTB.InsertString(" —— 格子墙迎水一侧的水压力；")
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("P")
        WriteDownNote("w")
        PowerRTB.InsertString("tan")
        ' Symbol 24 is placed after the "tan" text and is used again in the definition line below.
        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 24)
        PowerRTB.InsertString(" —— 水压围堰板桩，板桩与格子内填土之间所产生的摩阻力；")
        PowerRTB.InsertLineString()

        PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath & "/", 24)
        PowerRTB.InsertString(" —— 土与钢板的摩擦角。")
        PowerRTB.InsertLineString()

        PowerRTB.InsertString("所以此时的稳定系数计算式为：")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_12_FS.bmp", 100, 100, True)
        SetDefault()
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("所以")
        ' The numerator takes four values, printed as a×(b+c)×tg d. The denominator and result
        ' take five more, printed as /(e×f + g×h) = i.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("FS ＝ " & Format(FValue, "###0.00") & "×(" & Format(EBt, "###0.00"))
        PowerRTB.InsertString("＋" & Format(tr1, "###0.00") & ")×tg" & Format(tr2, "###0.00"))
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        Input(nFileNum, tr3)
        PowerRTB.InsertString(" / (" & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
        PowerRTB.InsertString("＋" & Format(tr1, "###0.00") & "×" & Format(tr2, "###0.00"))
        PowerRTB.InsertString(") ＝ " & Format(tr3, "###0.00"))

        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        PowerRTB.SelColor = RGB(255, 0, 0)
        ' The same flag convention as the sliding check: 0 means the stored check failed.
        Input(nFileNum, K)
        If K = 0 Then
            PowerRTB.InsertString("围堰安全系数小于1.25，不满足抗倾覆稳定条件！")
        Else
            PowerRTB.InsertString("围堰安全系数大于1.25，满足抗倾覆稳定条件！")
        End If
        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub

    ''' <summary>
    ''' Writes the shear check on the wall's vertical centre plane. After the header string it reads
    ''' a variant code L, which selects the formula bitmaps and the interlock-friction formula. The
    ''' values that follow are soil friction Fs, interlock friction Fs', their total Fst, the safety
    ''' factor, and a pass/fail flag.
    ''' </summary>
    Private Sub Write_ShearForce(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim FValue, EBt, tr1, tr2, tr3 As Single
        Dim K, L As Short
        Dim strKey As String = ""
        Input(nFileNum, strKey)
        ' L must be read before any section text is written, because it decides which images and
        ' which Fs' branch are used below.
        Input(nFileNum, L)
        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("四.围堰墙中心轴垂直面上的剪切力验算")
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_TVA03.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        WriteSpace(4)
        PowerRTB.InsertString("沿围堰墙中心线垂直面上的剪切破坏，是格仓式围堰墙的另一种破坏形式。")
        PowerRTB.InsertString("为了保证围堰墙的稳定性，")
        PowerRTB.InsertString("设计时应使在此一垂直面的土间摩擦阻力加上钢板桩锁口的摩擦阻力之和，")
        PowerRTB.InsertString("等于或大于围堰墙在倾覆力矩")
        PowerRTB.InsertString("作用下此一面上所产生的剪切力。由图可以看出，")
        PowerRTB.InsertString("当假设围堰墙地基上的反力呈直线分布时，可得:")
        PowerRTB.InsertLineString()
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_M0.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_V.bmp", 100, 100, True)
        PowerRTB.InsertLineString()
        SetDefault()

        WriteSpace(4)
        PowerRTB.InsertString("于是，此一垂直面上的土的摩擦阻力Fs与钢板桩锁口的摩擦阻力Fs'之和应大于此一剪切力V值。即：")
        PowerRTB.InsertLineString()

        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_Fst.bmp", 100, 100, True)
        SetDefault()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("(1)土的摩擦阻力F")
        WriteDownNote("s")
        PowerRTB.InsertLineString()
        WriteSpace(12)

        ' L = 2 selects the alternative Fs bitmap, and the Fst bitmap below uses the same test.
        If L <> 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_Fs.bmp", 100, 100, True)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_Fs1.bmp", 100, 100, True)
        End If

        SetDefault()
        ' Fs takes five values, printed as a×b²×c×tg d /2 = e.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        Input(nFileNum, tr3)
        WriteSpace(8)
        PowerRTB.InsertString("F")
        WriteDownNote("s")
        PowerRTB.InsertString(" ＝ " & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
        WriteUpNote("2")
        PowerRTB.InsertString("×" & Format(tr1, "###0.00") & "×tg" & Format(tr2, "###0.00"))
        PowerRTB.InsertString("/2 ＝ " & Format(tr3, "###0.00") & " kN；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("(2)钢板桩锁口的摩擦阻力F")
        WriteDownNote("s")
        WriteUpNote("'")
        PowerRTB.InsertString("之求法")
        PowerRTB.InsertLineString()

        WriteSpace(12)

        ' The Fs' bitmap variant is chosen by whether L is 0 or 1. The formula branch below uses
        ' the same test.
        If L = 0 Or L = 1 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_Fs'.bmp", 100, 100, True)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_Fs1'.bmp", 100, 100, True)
        End If

        SetDefault()

        ' Both branches read these four values and then three more, so each consumes seven. The
        ' 0/1 branch prints all four with coefficient 0.375. The other branch uses coefficient
        ' 0.3525 and leaves tr2 unprinted, but it still has to read it to stay aligned with the
        ' file.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        WriteSpace(8)
        PowerRTB.InsertString("F")
        WriteDownNote("s")
        WriteUpNote("'")
        If L = 0 Or L = 1 Then
            PowerRTB.InsertString(" ＝ 0.375×" & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
            WriteUpNote("2")
            PowerRTB.InsertString("×" & Format(tr1, "###0.00") & "×" & Format(tr2, "###0.00"))
            Input(nFileNum, FValue)
            Input(nFileNum, EBt)
            Input(nFileNum, tr1)
            PowerRTB.InsertString("×" & Format(FValue, "###0.00") & "/" & Format(EBt, "###0.00"))
            PowerRTB.InsertString(" ＝ " & Format(tr1, "###0.00") & " kN；")
            PowerRTB.InsertLineString()
            PowerRTB.InsertLineString()
        Else
            PowerRTB.InsertString(" ＝ 0.3525×" & Format(FValue, "###0.00") & "×" & Format(EBt, "###0.00"))
            WriteUpNote("2")
            PowerRTB.InsertString("×" & Format(tr1, "###0.00"))
            Input(nFileNum, FValue)
            Input(nFileNum, EBt)
            Input(nFileNum, tr1)
            PowerRTB.InsertString("×" & Format(FValue, "###0.00"))
            PowerRTB.InsertString(" ＝ " & Format(tr1, "###0.00") & " kN；")
            PowerRTB.InsertLineString()
            PowerRTB.InsertLineString()
        End If

        WriteSpace(4)
        PowerRTB.InsertString("总摩擦阻力F")
        WriteDownNote("st")
        PowerRTB.InsertString(":")
        PowerRTB.InsertLineString()

        WriteSpace(12)

        If L <> 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_FFst.bmp", 100, 100, True)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_FFst1.bmp", 100, 100, True)
        End If

        SetDefault()
        ' Fst takes three values, printed as a + b = c: the two friction resistances and their
        ' stored sum.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)

        WriteSpace(8)
        PowerRTB.InsertString("F")
        WriteDownNote("st")
        PowerRTB.InsertString(" ＝ " & Format(FValue, "###0.00") & "＋" & Format(EBt, "###0.00"))
        PowerRTB.InsertString(" ＝ " & Format(tr1, "###0.00") & " kN；")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("围堰墙中心轴垂直面上的抗剪安全系数:")
        PowerRTB.InsertLineString()
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_13_FFs.bmp", 100, 100, True)

        SetDefault()
        ' The shear safety factor takes four values, printed as a×2×b / (3×c) = d.
        Input(nFileNum, FValue)
        Input(nFileNum, EBt)
        Input(nFileNum, tr1)
        Input(nFileNum, tr2)
        WriteSpace(8)
        PowerRTB.InsertString("FS ＝ " & Format(FValue, "###0.00") & "×2×" & Format(EBt, "###0.00"))
        PowerRTB.InsertString(" / (3×" & Format(tr1, "###0.00") & ") ＝ " & Format(tr2, "###0.00"))
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(6)
        PowerRTB.SelColor = RGB(255, 0, 0)
        ' Last read of the report. After this flag the remaining sections read nothing, so the
        ' file position no longer matters.
        Input(nFileNum, K)
        If K = 0 Then
            PowerRTB.InsertString("围堰安全系数小于1.25，不满足抗剪强度条件！")
        Else
            PowerRTB.InsertString("围堰安全系数大于1.25，满足抗剪强度条件！")
        End If
        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub

    ''' <summary>
    ''' Writes the bursting-force section from fixed text and one bitmap. It reads nothing from the
    ''' file, so nFileNum is left at the same position; strPath is used only to locate the image.
    ''' </summary>
    Private Sub Write_BreakForce(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("五.围堰墙胀破力检算")
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("连环格仓式围堰墙中板桩锁口的强度(包括T形和Y形角桩)，必须大于水和土的外")
        PowerRTB.InsertLineString()
        PowerRTB.InsertString("张力。在墙上某一深度处的外张力T。如上所述T应为")
        PowerRTB.InsertLineString()
        WriteSpace(12)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\LHGC_14_T1.bmp", 100, 100, True)
        SetDefault()
        WriteSpace(4)
        PowerRTB.InsertString("式中  q")
        WriteDownNote("h")
        PowerRTB.InsertString(" —— 土的有效侧压力；")
        PowerRTB.InsertLineString()
        WriteSpace(4)
        PowerRTB.InsertString("  q")
        WriteDownNote("w")
        PowerRTB.InsertString(" —— 静水侧压力。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()
        WriteSpace(4)
        PowerRTB.InsertString("经验证明，围堰墙的破坏多发生在T形或Y形角桩上。")
        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub

    ''' <summary>
    ''' Writes fixed construction notes as the final section, using neither the file nor strPath.
    ''' WriteBook adds two blank lines after it and then closes the file.
    ''' </summary>
    Private Sub Write_Construction(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim PowerRTB As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        PowerRTB.InsertLineString()
        SetHead_2()
        PowerRTB.InsertString("附：连环格仓式防水围堰的施工问题")
        PowerRTB.InsertLineString()
        SetDefault()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("1.正确地打设钢板桩。打桩设备与打桩工艺与单壁板桩防水围堰和板桩墙基本相似。")
        PowerRTB.InsertString("导向环最好有上下两层和内外两圈。在插打顺序上应先插打T形或Y形角桩，对这根角桩，")
        PowerRTB.InsertString("不论在位置上还是在方向上都要求插打得非常准确。要分阶段打入，每圈只打入1.5米深。")
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("经验证明，常见的格仓式围堰墙的损坏和失事大多数系发生在角桩处。因此对角桩的")
        PowerRTB.InsertString("强度要特别注意。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("2.设法降低格仓内填土的饱和浸水线的高度。降低浸水线的高度对减少钢板桩锁口的")
        PowerRTB.InsertString("拉力是非常有效的。降低浸水线的措施有：")
        PowerRTB.InsertLineString()
        WriteSpace(4)
        PowerRTB.InsertString("(1)在板桩墙内侧每隔3～6根板桩的一根板桩上烧割一排泄水孔。孔径约为φ35～50,")
        PowerRTB.InsertString("沿垂直方向的间距为1.5～2 m。")
        PowerRTB.InsertLineString()
        WriteSpace(4)
        PowerRTB.InsertString("(2)在填土顶面上浇筑一层水泥砂浆保护层。")
        PowerRTB.InsertLineString()
        WriteSpace(4)
        PowerRTB.InsertString("(3)在围堰内加设反压护道和渗滤层。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("3.应事先采取措施防止围堰墙底漏水。在岩石地基上的格仓式围堰墙的底面处最易发")
        PowerRTB.InsertString("生漏水现象。因而在填土之前需要先对地面上的砂层进行灌浆处理。当然，在填土以后灌")
        PowerRTB.InsertString("浆亦无不可，只是麻烦一些罢了。")
        PowerRTB.InsertLineString()
        PowerRTB.InsertLineString()

        WriteSpace(4)
        PowerRTB.InsertString("4.格仓式围堰是国外用于大坝施工围堰的最常用技术，因其对生态环境的破坏作用最")
        PowerRTB.InsertString("小，不象土石方围堰那样，由于土石方的大量抛填，从而导致河流下游淤高而影响航运的")
        PowerRTB.InsertString("弊病。因而，只要技术上有可能使用的地方或工程，优先选用格仓式围堰作为比较方案，")
        PowerRTB.InsertString("可能是有益而必要的。")
        PowerRTB.InsertLineString()

        PowerRTB = Nothing
    End Sub
End Class
