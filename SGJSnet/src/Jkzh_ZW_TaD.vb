' Builds a calculation report for the stability check of a pile-based tower crane foundation. It
' reads precomputed values from a text file and writes headings, tables, formula lines and images
' into the shared rich text control on frmTestMyControl. Write_Book opens the file and passes its
' number to each section writer in a fixed order. Every writer consumes exactly the values its
' section prints, so the call order must match the layout of the file. Results are only formatted
' here, never computed. A pass/fail flag read at the end can clear gblnOpt, which WriteJiSuanShu
' checks before printing the success line.
Option Strict Off
Option Explicit On

Imports TXTextControl
Imports System.Math

Public Class Jkzh_ZW_TaD
    Inherits ClsBK

    ''' <summary>
    ''' Image helper used by every section that inserts a picture or symbol glyph; it is created in
    ''' the constructor and released at the end of WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As InsertBmp
    Public Sub New()
        PowerBmp = New InsertBmp()
    End Sub

    ''' <summary>
    ''' Entry point for one report: it writes two blank lines, the title block and the body, then
    ''' prints the success sentence only if gblnOpt is still set. Write_Stablity_Cal may clear that
    ''' flag, and this class never sets it back to True.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        frmTestMyControl.MyRechTxt1.InsertLineString("")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        '******************************
        ' 撰写计算书标题
        JSS_Title()
        '******************************
        ' 开始撰写计算书
        Write_Book(strPath, strWork)
        ' gblnOpt has to be True before this call for a passing result to print the success line,
        ' because the code below only ever sets it to False.
        If gblnOpt Then
            WriteW("塔吊桩基础稳定性计算满足要求！", True)
        End If

        '******************************
        PowerBmp = Nothing

    End Sub
    ''' <summary>
    ''' Writes the main title, then a green subtitle line. SetDefault ends the coloured stretch so
    ''' the body text that follows does not pick up the colour.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("塔吊桩基础稳定性计算书")
        SetGreen_Color()
        WriteS_U_D(strTestVersionBookTitle)
        SetDefault()
    End Sub
    ''' <summary>
    ''' Opens strWork &amp; "DangXXXX.TXT" for sequential input and drives every section in a fixed
    ''' order: standard line, basic data, soil pressure picture, active and passive pressures, the
    ''' three moment blocks, and the stability check. Each Write_* method continues reading where
    ''' the previous one stopped, so inserting, removing or reordering a call shifts every later
    ''' read.
    ''' </summary>
    Public Sub Write_Book(ByVal strPath As String, ByVal strWork As String)
        '****************************
        Dim nFileNum As Integer, nValue As Integer
        Dim strFilename As String

        strFilename = strWork & "DangXXXX.TXT"
        nFileNum = FreeFile()
        ' The file is opened before the Try, so an open failure never reaches the Finally. Once
        ' the file is open, the Finally closes it even if a read or an insert throws partway
        ' through the report.
        FileOpen(nFileNum, strFilename, OpenMode.Input)
        Try

        With frmTestMyControl.MyRechTxt1

            ' The first value in the file selects which design standard the report cites. Only 0
            ' to 3 are recognised, and any other value leaves the sentence out while the indent is
            ' still written.
            Input(nFileNum, nValue)

            WriteSpace(4)

            If nValue = 0 Then
                .InsertString("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。")
            ElseIf nValue = 1 Then
                .InsertString("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。")
            ElseIf nValue = 2 Then
                .InsertString("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。")
            ElseIf nValue = 3 Then
                .InsertString("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。")
            End If

            '*************************************************************************************************************

            .InsertLineString("")
            .InsertLineString("")
            SetHead_2()
            .InsertString("一、基本计算参数")
            .InsertLineString("")
            SetDefault()

            Write_All_Data((nFileNum), strPath)

            '**************************************************************************************************************
            SetHead_2()
            .InsertString("二、桩侧面土压力计算")
            .InsertLineString("")
            SetDefault()

            Dim strBmp As String
            '插入图形
            strBmp = strWork & "TUPRESS" & Format(1, "###0") & ".WMF"
            '*******************
            ' 打印土压力图
            .InsertLineString("")

            ' The 32-space indent before the picture and before its caption roughly centres both
            ' on the page.
            WriteSpace(32)
            PowerBmp.Pow_InsertBmpFile(strBmp, 100, 100, True)

            SetDefault()

            WriteSpace(32)
            .InsertString("主动、被动水土压力图")
            .InsertLineString("")

            .InsertLineString("")

            Write_Ea_Press((nFileNum), strPath)
            Write_Ep_Press((nFileNum), strPath)

            SetHead_2()
            .InsertString("三、桩侧面土压力产生的弯矩计算")
            .InsertLineString("")
            SetDefault()

            Write_WanJu_Zhu((nFileNum), strPath)
            Write_WanJu_Bei((nFileNum), strPath)
            Write_WanJu_Mao((nFileNum), strPath)

            SetHead_2()
            .InsertString("四、基础稳定性计算")
            .InsertLineString("")
            SetDefault()
            '*************************************************************
            Write_Stablity_Cal((nFileNum), strPath)

        End With

        Finally
        FileClose(nFileNum)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the input data: a soil layer table, the excavation depth, a surcharge table and,
    ''' optionally, the conversion of the soil above the pile top into a uniform load. It reads a
    ''' discarded marker string, then the layer count, then one row per layer.
    ''' </summary>
    Private Sub Write_All_Data(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim k As Integer, L As Integer
        Dim wide As Integer
        Dim nCount As Integer, nWide As Integer
        Dim hw As Single
        Dim Rw As Single, gw As Single
        Dim Cw As Single, fiw As Single
        Dim nMethod As Integer
        Dim nLayer As Integer, nLoadType As Integer
        Dim zFace As Single, xFace As Single, Caht As Single

        Dim strData As String = ""
        Dim type As String = ""

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            WriteSpace(4)
            .InsertString("1.地质勘探数据如下：")
            .InsertLineString("")
            ' The marker read into strData is overwritten by the column labels below, so its
            ' content never appears in the report.
            Input(nFileNum, strData)
            Input(nFileNum, nLayer)

            WriteSpace(4)
            .InsertString("────────────────────────────────────—")
            .InsertLineString("")

            WriteSpace(4)

            For k = 0 To 6
                If k = 0 Then
                    strData = "序号"
                    wide = 6
                ElseIf k = 1 Then
                    strData = "h(m)"
                    wide = 10
                ElseIf k = 2 Then
                    ' Columns 2 and 4 begin with a symbol glyph inserted by InsertLaDing before
                    ' the unit text, so the label string holds only the unit.
                    PowerBmp.InsertLaDing(strPath, 3)
                    strData = "(kN/m3)"
                    wide = 12
                ElseIf k = 3 Then
                    strData = "C(kPa)"
                    wide = 12
                ElseIf k = 4 Then
                    PowerBmp.InsertLaDing(strPath, 5)
                    strData = "(℃)"
                    wide = 12
                ElseIf k = 5 Then
                    strData = "计算方法"
                    wide = 12
                Else
                    strData = "土类型"
                    wide = 16
                End If

                ' Each cell is padded to its column width with wide minus LenB of the text. For
                ' example, "C(kPa)" in a 12-wide column is followed by 12 - LenB("C(kPa)") spaces.
                nWide = LenB(strData)
                ' The two columns with a glyph add 2 to the measured width, which accounts for the
                ' symbol that InsertLaDing put in front and that LenB does not see.
                If k = 2 Or k = 4 Then
                    nWide = nWide + 2
                End If
                .InsertString(strData)
                WriteSpace(wide - nWide)

            Next k

            .InsertLineString("")

            SetDefault()

            For k = 1 To nLayer

                ' Each layer row is stored as its soil type name followed by five values. The
                ' columns print those five values in the order they are read, and the type name
                ' goes in the last column.
                Input(nFileNum, type)

                Input_Mult((nFileNum), gw, Rw, Cw, fiw, nMethod)

                WriteSpace(4)

                For L = 0 To 6
                    If L = 0 Then
                        strData = Format(k, "###0")
                        wide = 6

                    ElseIf L = 1 Then
                        strData = Format(gw, "###0.00")
                        wide = 10

                    ElseIf L = 2 Then
                        strData = Format(Rw, "###0.00")
                        wide = 12

                    ElseIf L = 3 Then
                        strData = Format(Cw, "###0.00")
                        wide = 12

                    ElseIf L = 4 Then
                        strData = Format(fiw, "###0.00")
                        wide = 12

                    ElseIf L = 5 Then
                        ' Only a method code of exactly 1 prints the separate water/soil label;
                        ' every other value, including 0, prints the combined label.
                        If nMethod = 1 Then
                            strData = "水土分算"
                        Else
                            strData = "水土合算"
                        End If
                        wide = 12


                    Else
                        strData = type
                        wide = 16
                    End If

                    nWide = LenB(strData)

                    .InsertString(strData)
                    WriteSpace(wide - nWide)

                Next L

                .InsertLineString("")


            Next k

            WriteSpace(4)
            .InsertString("────────────────────────────────────—")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("表中：h为土层厚度(m),")
            PowerBmp.InsertLaDing(strPath, 3)
            .InsertString("为土重度(kN/m3),C为内聚力(kPa),")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString("为内摩擦角(℃)")

            .InsertLineString("")

            .InsertLineString("")

            ' The excavation depth follows the last layer row directly in the file.
            Input(nFileNum, hw)

            WriteSpace(4)
            .InsertString("2.基坑挖土深度" & Format(hw, "###0.00") & "m。")

            .InsertLineString("")

            .InsertLineString("")

            WriteSpace(4)
            .InsertString("3.地面超载：")
            .InsertLineString("")

            WriteSpace(4)
            .InsertString("────────────────────────────────────—")
            .InsertLineString("")

            WriteSpace(4)
            For k = 0 To 4
                If k = 0 Then
                    strData = "序号"
                    wide = 6

                ElseIf k = 1 Then
                    strData = "布置方式"
                    wide = 16

                ElseIf k = 2 Then
                    strData = "荷载值kPa"
                    wide = 16

                ElseIf k = 3 Then
                    strData = "距基坑边线m"
                    wide = 16

                ElseIf k = 4 Then
                    strData = "作用宽度m"
                    wide = 16

                End If

                nWide = LenB(strData)

                .InsertString(strData)
                WriteSpace(wide - nWide)

            Next k

            .InsertLineString("")

            ' Surcharge rows: each row is a load type, a value, a distance and a width. Type 0 is
            ' labelled uniform, and any other type is labelled local.
            Input(nFileNum, nCount)

            For k = 1 To nCount

                Input_Mult((nFileNum), nLoadType, Caht, xFace, zFace)

                WriteSpace(4)
                For L = 0 To 4
                    If L = 0 Then
                        strData = Format(k, "###0")
                        wide = 6
                    ElseIf L = 1 Then
                        If nLoadType = 0 Then
                            strData = "均布荷载"
                        Else
                            strData = "局部荷载"
                        End If
                        wide = 16

                    ElseIf L = 2 Then
                        strData = Format(Caht, "###0.00")
                        wide = 16

                    ElseIf L = 3 Then
                        ' Distance and width are shown only when the type is exactly 1; otherwise
                        ' "--" is printed, although both values were still read so the file
                        ' position stays aligned.
                        If nLoadType = 1 Then
                            strData = Format(xFace, "###0.00")
                        Else
                            strData = "--"
                        End If
                        wide = 16

                    ElseIf L = 4 Then
                        If nLoadType = 1 Then
                            strData = Format(zFace, "###0.00")
                        Else
                            strData = "--"
                        End If
                        wide = 16
                    End If

                    nWide = LenB(strData)

                    .InsertString(strData)
                    WriteSpace(wide - nWide)

                Next L

                .InsertLineString("")

            Next k

            WriteSpace(4)
            .InsertString("────────────────────────────────────—")
            .InsertLineString("")

            ' A flag reuses nLoadType. When it is 1, a list of depth/unit-weight pairs follows and
            ' then their total; when it is any other value, nothing more is read in this section.
            Input(nFileNum, nLoadType)

            If nLoadType = 1 Then
                WriteSpace(4)
                .InsertString("将桩顶标高以上的土压力转换为均布荷载：")
                .InsertLineString("")

                Input(nFileNum, nCount)
                WriteSpace(4)
                .InsertString("Q=")

                ' The products are written as terms of one sum. Pairs (2.00, 18.00) and (1.50,
                ' 19.00) print "Q=2.00×18.00+1.50×19.00", and the total after "=" is the next
                ' value in the file, not a sum computed here.
                For k = 1 To nCount
                    Input_Mult((nFileNum), xFace, Caht)

                    If k <> 1 Then
                        .InsertString("+")
                    End If

                    .InsertString(Format(xFace, "###0.00"))
                    .InsertString("×" & Format(Caht, "###0.00"))

                Next k

                Input(nFileNum, Caht)
                .InsertString("=" & Format(Caht, "###0.00") & "kN/m")

                ' The superscript 2 after the unit turns "kN/m" into kN/m².
                WriteUpNote("2")

                .InsertLineString("")

            End If
            .InsertLineString("")

        End With
    End Sub

    '**************************************主动土压力强度*************************************
    Private Sub Write_Ea_Press(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the active earth pressure at the top and the bottom of each layer as a formula
        ' line followed by a result line. The file supplies, per layer, the two elevations and
        ' then, for each of the two points, nine values, a term count, that many weight/thickness
        ' pairs and the result.
        Dim i As Integer, j As Integer, k As Integer, L As Integer, nCount As Integer
        Dim Rw As Single, gw As Single
        Dim Cw As Single, fiw As Single
        Dim x As Single, Caht As Single
        Dim b As Single, a As Single, c As Single
        Dim zTop As Single, zBottom As Single, h0 As Single
        Dim nCaht As Integer
        Dim PW As Integer

        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")
            WriteSpace(4)
            SetBlackBold()
            .InsertString("1.作用在桩的主动土压力分布：")
            .InsertLineString("")
            SetDefault()

            '通过此处理,可以处理h值为0.00的情况
            Input(nFileNum, strData)
            Input(nFileNum, nCount)

            For i = 1 To nCount
                ' The elevations are printed as read, with no check that zTop lies above zBottom.
                Input_Mult((nFileNum), zTop, zBottom)

                WriteSpace(4)
                .InsertString("第" & Format(i, "###0") & "层土上部标高")
                .InsertString(Format(zTop, "###0.00") & "m，下部标高")
                .InsertString(Format(zBottom, "###0.00") & "m")
                .InsertLineString("")

                For j = 1 To 2
                    ' Besides the term list, only PW, gw, fiw, a, b, c, Cw and Rw reach the
                    ' printed formula; h0 is read so that the following values stay in step.
                    Input_Mult((nFileNum), PW, h0, gw, fiw, a, b, c, Cw, Rw)
                    Input(nFileNum, nCaht)

                    .InsertString("E")
                    If j = 1 Then
                        WriteDownNote("a" & Format(i, "###0") & "上")
                    Else
                        WriteDownNote("a" & Format(i, "###0") & "下")
                    End If
                    .InsertString(" = (")
                    '********************
                    k = 1
                    ' The counter k wraps the sum after five terms and continues on a new line
                    ' indented 12 spaces. The "+" depends on L, so it is also printed at the start
                    ' of the wrapped line.
                    For L = 1 To nCaht
                        Input_Mult((nFileNum), Caht, x)

                        If L <> 1 Then
                            .InsertString("+")
                        End If

                        .InsertString(Format(x, "###0.00") & "×")
                        .InsertString(Format(Caht, "###0.00"))

                        k = k + 1
                        If k > 5 Then
                            .InsertLineString("")
                            WriteSpace(12)
                            k = 1
                        End If
                    Next L

                    ' The extra load b + c is printed only above 0.01, which keeps a "+0.00" out
                    ' of the formula when there is no surcharge.
                    If (b + c > 0.01) Then
                        .InsertString("+" & Format(b + c, "###0.00"))
                    End If

                    .InsertString(")×tg")
                    WriteUpNote("2")
                    .InsertString("(45-" & Format(Rw, "###0.00") & "/2)")
                    .InsertString("-2×" & Format(Cw, "###0.00") & "×tg")
                    .InsertString("(45-" & Format(Rw, "###0.00") & "/2)")
                    ' With PW = 1 the water pressure terms are appended. gw is printed divided by
                    ' 10 and followed by "×10.0", so the printed product equals gw; for example,
                    ' gw = 25.00 appears as "+2.50×10.0".
                    If PW = 1 Then
                        .InsertString("+" & Format(gw / 10, "###0.00"))
                        .InsertString("×10.0")
                        .InsertString("-" & Format(a, "###0.00"))
                        .InsertString("×10.0×tg")
                        WriteUpNote("2")
                        .InsertString("(45-" & Format(fiw, "###0.00") & "/2)")
                    End If
                    .InsertLineString("")

                    ' The pressure itself comes from the file after the formula data. A negative
                    ' value is still printed as is, and only the note that zero is used is added
                    ' after it.
                    Input(nFileNum, x)

                    WriteSpace(12)
                    .InsertString(" = " & Format(x, "###0.00") & "kN/m")
                    WriteUpNote("2")

                    If x < 0 Then
                        .InsertString("(取0.0)")
                    End If

                    .InsertLineString("")

                Next j

            Next i

        End With
    End Sub

    '*****************************************************************************************************
    ' *********************************被动土压力强度**************************************
    Private Sub Write_Ep_Press(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Mirrors Write_Ea_Press for the passive side, using the 45+φ/2 form and +2c. The layer
        ' count is preceded by nPos, an offset that continues the layer numbering from the active
        ' side.
        Dim i As Integer, j As Integer, k As Integer, L As Integer
        Dim Rw As Single, gw As Single
        Dim Cw As Single
        Dim x As Single, Caht As Single
        Dim b As Single, c As Single
        Dim zTop As Single, zBottom As Single, h0 As Single
        Dim nCaht As Integer, nPos As Integer
        Dim nLayer As Integer
        Dim PW As Integer

        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")

            Input(nFileNum, strData)
            ' nPos is added to each loop index for the printed layer number. With nPos = 2, the
            ' first passive layer is labelled layer 3 and its pressures are labelled p3.
            Input_Mult(nFileNum, nPos, nLayer)

            WriteSpace(4)
            SetBlackBold()
            .InsertString("2.作用在桩的被动土压力分布：")
            .InsertLineString("")
            SetDefault()

            For i = 1 To nLayer
                Input_Mult((nFileNum), zTop, zBottom)

                WriteSpace(4)
                .InsertString("第" & Format(nPos + i, "###0") & "层土上部标高")
                .InsertString(Format(zTop, "###0.00") & "m，下部标高")
                .InsertString(Format(zBottom, "###0.00") & "m")
                .InsertLineString("")

                For j = 1 To 2

                    ' Passive records hold seven values before the term count instead of the nine
                    ' on the active side. Reading the active layout here would misalign every
                    ' later read.
                    Input_Mult((nFileNum), PW, h0, gw, b, c, Cw, Rw)
                    Input(nFileNum, nCaht)

                    .InsertString("E")
                    If j = 1 Then
                        WriteDownNote("p" & Format(nPos + i, "###0") & "上")
                    Else
                        WriteDownNote("p" & Format(nPos + i, "###0") & "下")
                    End If
                    .InsertString(" = (")
                    k = 1
                    For L = 1 To nCaht
                        Input_Mult((nFileNum), Caht, x)
                        If L <> 1 Then
                            .InsertString("+")
                        End If

                        .InsertString(Format(x, "###0.00") & "×")
                        .InsertString(Format(Caht, "###0.00"))

                        k = k + 1
                        If k > 5 Then
                            .InsertLineString("")
                            WriteSpace(12)
                            k = 1
                        End If
                    Next L

                    ' With PW = 1 the water term appears twice: it is subtracted inside the
                    ' bracket before the coefficient and added back after the cohesion term, in
                    ' the same gw/10 × 10.0 form as on the active side.
                    If PW = 1 Then
                        .InsertString("-" & Format(gw / 10, "###0.00"))
                        .InsertString("×10.0")
                    End If
                    If (b + c > 0.01) Then
                        .InsertString("+" & Format((b + c), "###0.00"))
                    End If

                    .InsertString(")×tg")
                    WriteUpNote("2")
                    .InsertString("(45+" & Format(Rw, "###0.00") & "/2)")
                    .InsertString("+2×" & Format(Cw, "###0.00") & "×tg")
                    .InsertString("(45+" & Format(Rw, "###0.00") & "/2)")
                    If PW = 1 Then
                        .InsertString("+" & Format(gw / 10, "###0.00"))
                        .InsertString("×10.0")
                    End If
                    .InsertLineString("")

                    Input(nFileNum, x)

                    WriteSpace(12)
                    .InsertString(" = " & Format(x, "###0.00") & "kN/m")
                    WriteUpNote("2")

                    If x < 0 Then
                        .InsertString("(取0.0)")
                    End If
                    .InsertLineString("")

                Next j

            Next i
            ' The trailing blank line separates this table from the heading of section three,
            ' which Write_Book writes next.
            .InsertLineString("")

        End With

    End Sub

    '****************************已知水位先不考虑**********************
    Private Sub Write_WanJu_Zhu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim i As Integer, nCount As Integer
        Dim A1 As Single, b1 As Single
        Dim C1 As Single, h1 As Single
        Dim Ya As Single

        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")

            Input(nFileNum, strData)
            Input(nFileNum, nCount)

            '******************************

            WriteSpace(4)
            SetBlackBold()
            .InsertString("1.主土压力对桩最低点的力矩(梯形转为矩形与三角形计算)：")
            .InsertLineString("")
            SetDefault()

            .InsertString("M")
            WriteDownNote("a")
            .InsertString(" = ")
            For i = 1 To nCount
                ' Each slice supplies A1, b1, h1 and C1. The line shows A1 × h1 × (h1 + C1) plus
                ' (b1 - A1) × h1 / 2 × [C1 + h1/3.0], where h1 + C1 is printed as one precomputed
                ' number.
                Input_Mult((nFileNum), A1, b1, h1, C1)

                If i <> 1 Then
                    ' From the second slice on, 13 spaces align the term under the first one that
                    ' follows "M_a = ".
                    WriteSpace(13)
                End If

                .InsertString(Format(A1, "###0.00") & "×")
                .InsertString(Format(h1, "###0.00") & "×")
                .InsertString(Format(h1 + C1, "###0.00") & "+(")
                .InsertString(Format(b1, "###0.00") & "-")
                .InsertString(Format(A1, "###0.00") & ")×")
                .InsertString(Format(h1, "###0.00") & "/2×[")
                .InsertString(Format(C1, "###0.00") & "+")
                .InsertString(Format(h1, "###0.00") & "/3.0]")

                ' The "+" joining slices is written at the end of every line except the last, so
                ' the sum reads continuously across lines.
                If i <> nCount Then
                    .InsertString("+")
                End If
                .InsertLineString("")

            Next i
            ' The per-metre total comes from the file rather than being summed from the printed
            ' terms.
            Input(nFileNum, Ya)

            WriteSpace(10)
            .InsertString(" = " & Format(Ya, "###0.00") & "kN.m/m")
            .InsertLineString("")

            ' A second triple reuses the variables: A1 is the pile diameter D, b1 the per-metre
            ' moment and Ya the scaled result. D = 0.80 and b1 = 120.00 print "0.80×120.00="
            ' followed by the stored value.
            Input_Mult((nFileNum), A1, b1, Ya)

            .InsertString("考虑到桩的直径作为计算宽度，D = " & Format(A1, "###0.00") & "m。")
            .InsertLineString("")

            .InsertString("M")
            WriteDownNote("a")
            .InsertString(" = ")
            .InsertString(Format(A1, "###0.00") & "×")
            .InsertString(Format(b1, "###0.00") & "=")
            .InsertString(Format(Ya, "###0.00") & "kN.m")
            .InsertLineString("")

            .InsertLineString("")

        End With

    End Sub
    '****************************已知水位先不考虑**********************
    '*********被动土对最下面力矩************

    Private Sub Write_WanJu_Bei(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim i As Integer, nCount As Integer
        Dim A1 As Single, b1 As Single
        Dim C1 As Single, h1 As Single
        Dim ls As Single

        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")

            Input(nFileNum, strData)
            Input(nFileNum, nCount)

            '******************************

            WriteSpace(4)
            SetBlackBold()
            .InsertString("2.被动土压力对桩最低点的力矩(梯形转为矩形与三角形计算)：")
            .InsertLineString("")
            SetDefault()

            .InsertString("M")
            WriteDownNote("p")
            .InsertString(" = ")

            For i = 1 To nCount
                Input_Mult((nFileNum), A1, b1, h1, C1)

                If i <> 1 Then
                    WriteSpace(13)
                End If

                .InsertString(Format(A1, "###0.00") & "×")
                .InsertString(Format(h1, "###0.00") & "×")
                .InsertString(Format(h1 + C1, "###0.00") & "+(")
                .InsertString(Format(b1, "###0.00") & "-")
                .InsertString(Format(A1, "###0.00") & ")×")
                .InsertString(Format(h1, "###0.00") & "/2×[")
                .InsertString(Format(C1, "###0.00") & "+")
                .InsertString(Format(h1, "###0.00") & "/3.0]")

                If i <> nCount Then
                    .InsertString("+")
                End If
                .InsertLineString("")

            Next i

            Input(nFileNum, ls)
            WriteSpace(10)
            .InsertString(" = " & Format(ls, "###0.00") & "kN.m/m")
            .InsertLineString("")

            Input_Mult((nFileNum), A1, b1, ls)

            .InsertString("考虑到桩的直径作为计算宽度，D = " & Format(A1, "###0.00") & "m。")
            .InsertLineString("")

            .InsertString("M")
            WriteDownNote("p")
            .InsertString(" = ")

            .InsertString(Format(A1, "###0.00") & "×")
            .InsertString(Format(b1, "###0.00") & "=")
            .InsertString(Format(ls, "###0.00") & "kN.m")
            .InsertLineString("")

            .InsertLineString("")

        End With
    End Sub

    ''' <summary>
    ''' Prints the moment from supports. The file holds a marker, the support count and the final
    ''' total, and then, only when the count is nonzero, one lever-arm/force pair per support.
    ''' </summary>
    Private Sub Write_WanJu_Mao(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim i As Integer, nCount As Integer
        Dim hi As Single, fi As Single, F As Single
        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            Input(nFileNum, strData)
            Input(nFileNum, nCount)
            ' The total is read before the pairs, so it must come right after the count in the
            ' file even when no pairs follow.
            Input(nFileNum, F)

            WriteSpace(4)
            SetBlackBold()
            .InsertString("3.支撑力矩：")
            .InsertLineString("")
            SetDefault()

            ' With a count of 0, no pairs are read and a fixed zero-moment sentence is printed
            ' instead of a formula.
            If nCount = 0 Then
                WriteSpace(4)
                .InsertString("没有布置支撑，力矩为0.0kN.m。")
                .InsertLineString("")
            Else
                .InsertString("M")
                WriteDownNote("m")
                .InsertString(" = ")
                For i = 1 To nCount
                    ' The pairs are printed as "hi×fi" terms joined by "+"; the total after "=" is
                    ' the value read earlier, not a recomputed sum.
                    Input_Mult((nFileNum), hi, fi)
                    If i <> 1 Then
                        .InsertString("+")
                    End If
                    .InsertString(Format(hi, "###0.00") & "×")
                    .InsertString(Format(fi, "###0.00"))
                Next i
                .InsertString(" = " & Format(F, "###0.00") & "kN.m")
                .InsertLineString("")
            End If

            .InsertLineString("")

        End With

    End Sub

    '*************************************************************************************************
    Private Sub Write_Stablity_Cal(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim K As Integer
        Dim s_Ea As Single, s_Ep As Single
        Dim j_Ea As Single
        Dim MI As Single

        Dim strData As String = ""

        With frmTestMyControl.MyRechTxt1
            WriteSpace(12)
            .InsertString("桩式塔吊基础设置在深基坑旁边，除承受上部倾覆力矩 M")
            WriteDownNote("0")
            .InsertString("外，还要承受基坑两侧")
            .InsertLineString("")
            .InsertString("主动土压力和被动土压力产生的力矩，在必要时候还要增加锚杆或内支撑。")
            .InsertLineString("")
            .InsertString("塔吊基础的稳定性计算参照排桩的计算，计算简单图和计算公式如下：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            ' Both images are loaded from strPath & "BMP\". Unlike the pressure picture, which
            ' comes from the working folder strWork, they do not depend on the current job.
            PowerBmp.Pow_InsertBmpFile((strPath & "BMP\TADI_1.BMP"), 100, 100, True)

            SetDefault()
            WriteSpace(24)
            .InsertString("塔吊基础的稳定性计算简图")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile((strPath & "BMP\TADI_2.BMP"), 100, 100, True)

            SetDefault()
            .InsertLineString("")
            .InsertString("其中安全系数 K 根据当地实际情况取值。")
            .InsertLineString("")

            ' Left side: two moments followed by their stored sum, printed as "a+b=total".
            Input(nFileNum, s_Ea)
            Input(nFileNum, s_Ep)
            Input(nFileNum, MI)

            .InsertString("经过计算得到上式左边的弯矩和为")
            .InsertString(Format(s_Ea, "###0.00") & "+")
            .InsertString(Format(s_Ep, "###0.00"))
            .InsertString("=" & Format(MI, "###0.00") & "kN.m")
            .InsertLineString("")

            ' Right side: four values, printed as factor × (moment + moment) = total. The
            ' variables s_Ea, s_Ep and MI are reused, so what they hold here differs from the
            ' left-side reads.
            Input(nFileNum, s_Ea)
            Input(nFileNum, s_Ep)
            Input(nFileNum, j_Ea)
            Input(nFileNum, MI)
            .InsertString("           上式右边的弯矩和为")
            .InsertString(Format(s_Ea, "###0.00") & "×(")
            .InsertString(Format(s_Ep, "###0.00") & "+")
            .InsertString(Format(j_Ea, "###0.00"))
            .InsertString(")=" & Format(MI, "###0.00") & "kN.m")
            .InsertLineString("")

            ' The colour set here applies to the conclusion written below; SetDefault after it
            ' returns to the body style.
            .SelColor = RGB(0, 225, 0)

            ' The final value in the file is the verdict. Exactly 1 means the check passed and
            ' prints nothing here; any other value prints the failure conclusion and clears
            ' gblnOpt, which suppresses the success sentence in WriteJiSuanShu.
            Input(nFileNum, K)
            If K = 1 Then
            Else
                WriteW("结论：桩式塔吊基础稳定性计算不满足要求!", False)
                gblnOpt = False
            End If

            .InsertLineString("")
            SetDefault()

            .InsertLineString("")

        End With

    End Sub

End Class
