' Writes the design calculation report for an earth and rock-fill cofferdam into the rich-text
' control frmTestMyControl.MyRechTxt1. Every number it prints is read from a data file; none is
' computed here. WriteBook opens the file and calls Write_All_Param, Write_All_Data and
' Write_All_Strength in that order, passing one file number, so each section resumes reading where
' the previous one stopped. Each section consumes one header item, then alternates Input reads
' with formatted text, bitmaps and red pass/fail verdicts. The file's item sequence must match
' these reads exactly, including the optional items selected by flags stored in the file itself.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Public Class Jss_TSWY
    Inherits ClsBK
    ''' <summary>
    ''' A single InsertBmp instance is shared by all three sections, both for the formula bitmaps
    ''' loaded with Pow_InsertBmpFile and for the InsertLaDing calls.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' strPath is ByRef and is overwritten. Whatever the caller passes, it comes back holding the
    ''' application directory with a trailing backslash, and that value becomes the base of every
    ''' bmp\ image path. strWork is used only to locate the data file.
    ''' </summary>
    Public Sub WriteBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim text1 As MyRechTxt2

        strPath = My.Application.Info.DirectoryPath
        ' The separator is added only when it is missing, so "...\App" and "...\App\" both become
        ' "...\App\" before a name such as "bmp\WY_TS0C.bmp" is appended.
        If Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath + "\"
        End If
        ' strWork is joined to the file name with no separator, so it must already end with one
        ' for the lookup to happen inside that folder.
        Dim filename As String = strWork + "CAL_TSWY.DAT"

        ' open data file
        If Dir(filename) <> "" Then
            ' This branch runs only when Dir found the data file; if the file is missing, nothing
            ' is written to the report control.
            nFileNum = FreeFile()
            FileOpen(nFileNum, filename, OpenMode.Input)
            Try

            ' All output goes to this one control, and each section fetches it again. Nothing here
            ' clears it, so the title and the three sections stack up in call order.
            text1 = frmTestMyControl.MyRechTxt1

            WriteTitle("土和块石围堰设计计算书", False)

            SetDefault(False)
            text1.InsertLineString("", False)

            WriteSpace(4, False)
            text1.InsertString("依据《深水基础工程》(殷万寿编著)和《路桥施工计算手册》(周水兴等编著)。", False)
            text1.InsertLineString("", False)

            ' These three calls share nFileNum and must stay in this order, because each one
            ' starts reading where the previous one stopped. Reordering them would feed one
            ' section's numbers into another section's text.
            Write_All_Param(nFileNum, strPath)
            Write_All_Data(nFileNum, strPath)
            Write_All_Strength(nFileNum, strPath)

            text1.InsertLineString("", False)

            Finally
            ' The file number is closed here even when an Input call above throws.
            FileClose(nFileNum)
            End Try

        Else
        End If
    End Sub

    Private Sub Write_All_Param(ByRef nFileNum As Integer, ByRef strPath As String)
        ' read header
        Dim strLine As String = ""
        ' Holds the wave-force flag and later the wind-speed code; both are read from the file as
        ' Short.
        Dim nTemp As Short
        Dim sngTemp1, sngTemp2, sngTemp3 As Single
        ' The header item is read into strLine and never printed. strLine is reused below for the
        ' foundation soil text and the fill type text.
        Input(nFileNum, strLine)

        Dim txtTemp1 As MyRechTxt2
        txtTemp1 = frmTestMyControl.MyRechTxt1
        With txtTemp1
            .InsertLineString("", False)
            WriteT2("一.土和块石围堰计算参数如下：", False)
            .InsertLineString("", False)

            SetDefault(False)

            .InsertLineString("", False)
            WriteSpace(8, False)

            ' The first three values, in file order, are crest width, bank height and outside
            ' water depth. Format "###0.00" always prints two decimals, so 3.5 prints as 3.50 and
            ' 12.346 as 12.35.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            Input(nFileNum, sngTemp3)
            .InsertString("围堰顶部宽度为" & Format(sngTemp1, "###0.00") & "m,", False)
            .InsertString("围堰土堤高度为" & Format(sngTemp2, "###0.00") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("围堰外侧水深为" & Format(sngTemp3, "###0.00") & "m；", False)
            .InsertLineString("", False)

            WriteSpace(8, False)
            ' The next two values are the outside and then the inside slope angle, printed in
            ' degrees.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            .InsertString("围堰外侧坡角为" & Format(sngTemp1, "###0.00") & "°，", False)
            .InsertString("围堰内侧坡角为" & Format(sngTemp2, "###0.00") & "°；", False)

            .InsertLineString("", False)

            WriteSpace(8, False)
            Input(nFileNum, sngTemp1)
            ' The unit text stops at kN/m, and the 2 is passed separately to WriteUpNote before
            ' the closing semicolon is inserted.
            .InsertString("围堰顶部均布荷载为" & Format(sngTemp1, "###0.00") & "kN/m", False)
            WriteUpNote(2, False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(8, False)
            ' The foundation soil type is stored in the file as text and printed exactly as read.
            Input(nFileNum, strLine)
            .InsertString("围堰底面地基土类型：" & strLine & "；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' The sketch bitmap is loaded from the bmp folder under the directory that WriteBook
            ' placed in strPath.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS0C.bmp", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(16, False)
            .InsertString("土和块石围堰示意图", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(8, False)
            .InsertString("围堰土堤填土参数:", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            ' The fill parameters follow in file order: type as text, then unit weight, cohesion,
            ' internal friction angle, and the outer and inner sliding-plane angles.
            Input(nFileNum, strLine)
            .InsertString("填土种类：" & strLine & "；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            Input(nFileNum, sngTemp1)
            .InsertString("填土重度：" & Format(sngTemp1, "###0.00") & "kN/m", False)
            WriteUpNote(3, False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            Input(nFileNum, sngTemp1)
            .InsertString("填土内聚力：" & Format(sngTemp1, "###0.00") & "kPa；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            Input(nFileNum, sngTemp1)
            .InsertString("填土内摩擦角：" & Format(sngTemp1, "###0.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            Input(nFileNum, sngTemp1)
            .InsertString("填土外滑动面倾角：" & Format(sngTemp1, "###0.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            Input(nFileNum, sngTemp1)
            .InsertString("填土内滑动面倾角：" & Format(sngTemp1, "###0.00") & "°.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Wave-force flag. A value of 0 prints one line. A value of 1 prints that line and
            ' then reads five more items: wave length, height, period, water unit weight and a
            ' wind code. Any other value prints nothing and reads no wave items, so in that case
            ' the file must not contain them.
            Input(nFileNum, nTemp)
            If nTemp = 0 Then
                WriteSpace(8, False)
                .InsertString("计算中不考虑波浪力的影响！", False)
                .InsertLineString("", False)
            ElseIf nTemp = 1 Then
                WriteSpace(8, False)
                .InsertString("计算中考虑波浪力的影响！", False)
                .InsertLineString("", False)

                WriteSpace(8, False)
                .InsertString("波浪力计算参数：", False)
                .InsertLineString("", False)

                Input(nFileNum, sngTemp1)
                WriteSpace(12, False)
                .InsertString("波浪长度：" & Format(sngTemp1, "###0.00") & "m；", False)
                .InsertLineString("", False)

                Input(nFileNum, sngTemp1)
                WriteSpace(12, False)
                .InsertString("波浪高：" & Format(sngTemp1, "###0.00") & "m；", False)
                .InsertLineString("", False)


                Input(nFileNum, sngTemp1)
                WriteSpace(12, False)
                .InsertString("波浪周期：" & Format(sngTemp1, "###0.00") & "s；", False)
                .InsertLineString("", False)


                Input(nFileNum, sngTemp1)
                WriteSpace(12, False)
                .InsertString("水的重度：" & Format(sngTemp1, "###0.00") & "kN/m", False)
                WriteUpNote(3, False)
                .InsertString("；", False)
                .InsertLineString("", False)


                ' Wind codes 0, 1 and 2 each select one fixed text. Any other value writes only
                ' the line break that follows.
                Input(nFileNum, nTemp)
                WriteSpace(12, False)
                If nTemp = 0 Then
                    .InsertString("水面上风速：30m/h.", False)
                ElseIf nTemp = 1 Then
                    .InsertString("水面上风速：70m/h.", False)
                ElseIf nTemp = 2 Then
                    .InsertString("水面上风速为海上暴风.", False)
                End If
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Second section. It reads sixteen values for K1 and K2, then the overturning block (six
    ''' values, a flag, an optional extra value and a result), then the sliding block (four values),
    ''' in that order.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        ' read header
        Dim strLine As String = ""
        Dim nTemp As Short
        Dim sngTemp1, sngTemp2 As Single
        Input(nFileNum, strLine)

        Dim txtTemp1 As MyRechTxt2
        txtTemp1 = frmTestMyControl.MyRechTxt1
        With txtTemp1
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertString("二.土和块石围堰土堤稳定性计算", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("1.围堰土堤边坡可按直线滑动法验算其稳定性，计算式为：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' Shows the straight-line sliding formula as a bitmap; the symbol list that follows
            ' describes its terms.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS01.bmp", 100, 100, True, False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(8, False)
            .InsertString("  其中 W —— 滑动面上的土体重和围堰顶所受荷载，kN；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   α —— 滑动面的倾角,(°)；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   c —— 土堤填土的粘聚力，kPa；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   φ —— 土堤填土的内摩擦角,(°)；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   L —— 土堤截面滑动面长度, m.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(8, False)
            .InsertString("围堰土堤稳定性", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Dim i As Short
            ' Two slope checks, K1 and K2, each consume eight values read in pairs. The first
            ' seven fill the printed expression; the eighth is the safety factor, taken from the
            ' file rather than computed. For example, 100, 30, 25, 10, 5, 100, 30, 1.81 prints K1
            ' = (100.00×cos30.00×tan25.00 ＋ 10.00×5.00) / (100.00×sin30.00) = 1.81.
            For i = 1 To 2
                WriteSpace(12, False)

                Input(nFileNum, sngTemp1)
                Input(nFileNum, sngTemp2)
                .InsertString("K" & Format(i, "###0") & " = (" & Format(sngTemp1, "###0.00") & "×cos" & Format(sngTemp2, "###0.00"), False)

                Input(nFileNum, sngTemp1)
                Input(nFileNum, sngTemp2)
                .InsertString("×tan" & Format(sngTemp1, "###0.00") & " ＋ " & Format(sngTemp2, "###0.00"), False)

                Input(nFileNum, sngTemp1)
                Input(nFileNum, sngTemp2)
                .InsertString("×" & Format(sngTemp1, "###0.00") & ") / (" & Format(sngTemp2, "###0.00"), False)

                Input(nFileNum, sngTemp1)
                Input(nFileNum, sngTemp2)
                .InsertString("×sin" & Format(sngTemp1, "###0.00") & ") = " & Format(sngTemp2, "###0.00"), False)

                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                ' The verdict is written in red, and SetDefault is called right after it, before
                ' the next line.
                .SelColor = RGB(255, 0, 0)
                ' sngTemp2 now holds the eighth value, the factor. Only a value strictly above
                ' 1.25 takes the first branch, so exactly 1.25 gets the second text. With 1.81 the
                ' requirement is reported as met.
                If sngTemp2 > 1.25 Then
                    .InsertString("* K" & Format(i, "###0") & " > 1.25,满足要求！", False)
                Else
                    .InsertString("* K" & Format(i, "###0") & " < 1.25,不满足要求！", False)
                End If
                SetDefault(False)
                .InsertLineString("", False)
                .InsertLineString("", False)
            Next

            .InsertLineString("", False)

            WriteSpace(8, False)
            .InsertString("2.围堰土堤整体稳定验算，围堰抗倾覆稳定计算式为：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS02.bmp", 100, 100, True, False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(8, False)

            .InsertString("     其中 W  —— 围堰土堤重和顶部所受荷载，kN；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("      E", False)
            WriteDownNote("x", False)
            .InsertString(" —— 静水压力的水平分力,(kN/m", False)
            WriteUpNote("3", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("      E", False)
            WriteDownNote("y", False)
            .InsertString(" —— 静水压力的竖向分力,(kN/m", False)
            WriteUpNote("3", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("      h  —— 静水压力水平分力的力臂，m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("      a  —— 静水压力竖向分力的力臂，m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("      b  —— 围堰重和所受荷载的力臂, m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("      k", False)
            WriteDownNote("0", False)
            .InsertString(" —— 围堰抗倾覆稳定系数.", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS0B.bmp", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(20, False)
            .InsertString("土和块石围堰受力简图", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' The overturning factor reads three pairs, each printed as a product. For example,
            ' 500, 2.5, 120, 1, 80, 3 print k0 = (500.00×2.50 ＋ 120.00×1.00) / (80.00×3.00.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            .InsertString("k", False)
            WriteDownNote(0, False)
            .InsertString(" = (" & Format(sngTemp1, "###0.00") & "×" & Format(sngTemp2, "###0.00"), False)

            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            .InsertString(" ＋ " & Format(sngTemp1, "###0.00") & "×" & Format(sngTemp2, "###0.00"), False)

            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            .InsertString(") / (" & Format(sngTemp1, "###0.00") & "×" & Format(sngTemp2, "###0.00"), False)


            ' A flag of 1 means one extra value follows, which is printed as an added term inside
            ' the denominator. Any other flag reads nothing more, so the next item is taken as the
            ' result. Continuing the example with flag 1, extra 20 and result 1.60, the line ends
            ' ＋ 20.00) = 1.60.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                Input(nFileNum, sngTemp1)
                .InsertString(" ＋ " & Format(sngTemp1, "###0.00"), False)
            End If

            Input(nFileNum, sngTemp1)
            .InsertString(") = " & Format(sngTemp1, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .SelColor = RGB(255, 0, 0)
            ' The result is the last value read into sngTemp1. The 1.3 limit is strict, so a
            ' result of exactly 1.30 gets the failing text, while 1.60 passes.
            If sngTemp1 > 1.3 Then
                .InsertString("* k", False)
                WriteDownNote(0, False)
                ' Red is set again after WriteDownNote so the comparison text after the subscript
                ' is written in red, whatever formatting WriteDownNote leaves.
                .SelColor = RGB(255, 0, 0)
                .InsertString(" > 1.30,满足要求！", False)
            Else
                .InsertString("* k", False)
                WriteDownNote(0, False)
                .SelColor = RGB(255, 0, 0)
                .InsertString(" < 1.30,不满足要求！", False)
            End If
            SetDefault(False)

            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("围堰抗整体滑动稳定计算式为：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS03.bmp", 100, 100, True, False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(8, False)

            .InsertString("      其中 ∑P", False)
            WriteDownNote("i", False)
            .InsertString(" —— 围堰土堤对地基土层的竖向作用力总和，kN；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("       ∑T", False)
            WriteDownNote("i", False)
            .InsertString(" —— 围堰土堤各水平力总和,kN；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("         μ  —— 围堰底面与地基土之间的摩擦系数，m；", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' The sliding factor kc reads four values: two multiplied in the numerator, one
            ' denominator and the result. For example, 600, 0.4, 150, 1.60 prints kc =
            ' (600.00×0.40) / 150.00 = 1.60.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            .InsertString("k", False)
            WriteDownNote("c", False)
            .InsertString(" = (" & Format(sngTemp1, "###0.00") & "×" & Format(sngTemp2, "###0.00"), False)

            Input(nFileNum, sngTemp1)
            .InsertString(") / " & Format(sngTemp1, "###0.00"), False)

            Input(nFileNum, sngTemp1)
            .InsertString(" = " & Format(sngTemp1, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .SelColor = RGB(255, 0, 0)
            ' Applies the same strict 1.3 test, this time to the kc result just read into
            ' sngTemp1.
            If sngTemp1 > 1.3 Then
                .InsertString("* k", False)
                WriteDownNote("c", False)
                .SelColor = RGB(255, 0, 0)
                .InsertString(" > 1.30,满足要求！", False)
            Else
                .InsertString("* k", False)
                WriteDownNote("c", False)
                .SelColor = RGB(255, 0, 0)
                .InsertString(" < 1.30,不满足要求！", False)
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Final section. It starts at the file position left by Write_All_Data and reads seven numbers
    ''' after its header: three factors and the shear strength, then two values and the shear
    ''' stress.
    ''' </summary>
    Private Sub Write_All_Strength(ByRef nFileNum As Integer, ByRef strPath As String)
        ' read header
        Dim strLine As String = ""
        Dim sngTemp1, sngTemp2, sngTemp3, sngTemp4, sngTemp5 As Single
        Input(nFileNum, strLine)

        Dim txtTemp1 As MyRechTxt2
        txtTemp1 = frmTestMyControl.MyRechTxt1
        With txtTemp1
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertString("三.土和块石围堰土堤断面的抗剪强度计算", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(8, False)

            .InsertString("土和块石围堰的抗剪切能力来自土体断面上的摩擦力，其强度为 h", False)
            ' InsertLaDing receives strPath as well, so these symbols also depend on the directory
            ' that WriteBook stored there.
            PowerBmp.InsertLaDing(strPath, 3, False)
            PowerBmp.InsertLaDing(strPath, 15, False)
            .InsertString(" 应大于剪应力", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS04.bmp", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(8, False)
            .InsertString("所以土和块石围堰的强度条件是：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS05.bmp", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(8, False)
            .InsertString("或者", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\WY_TS06.bmp", 100, 100, True, False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(8, False)

            .InsertString("   其中 B —— 土和块石围堰土堤堤顶宽度，m；", False)
            .InsertLineString("", False)
            WriteSpace(15, False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            .InsertString(" —— 围堰填土容重,kN/m", False)
            WriteUpNote(3, False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(15, False)
            PowerBmp.InsertLaDing(strPath, 15, False)
            .InsertString(" —— 围堰填土土面间的摩擦系数 = tan", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("    h —— 围堰土堤的高度, m.", False)

            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)

            ' The strength line prints three factors and their product, all read from the file.
            ' For example, 4, 18, 0.5, then 36 prints 抗剪切强度 ＝ 4.00 × 18.00 × 0.50 ＝ 36.00 kN/m.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            Input(nFileNum, sngTemp3)

            .InsertString("抗剪切强度 ＝ " & Format(sngTemp1, "###0.00"), False)
            .InsertString(" × " & Format(sngTemp2, "###0.00") & " × " & Format(sngTemp3, "###0.00"), False)

            Input(nFileNum, sngTemp4)
            .InsertString(" ＝ " & Format(sngTemp4, "###0.00") & " kN/m", False)
            WriteUpNote(2, False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(12, False)

            ' The stress line reads two values, then the result into sngTemp5. The first value is
            ' printed twice, as both factors of the product, so 6, 3, 9 prints (3/4) × 6.00 × 6.00
            ' / 3.00 ＝ 9.00.
            Input(nFileNum, sngTemp1)
            Input(nFileNum, sngTemp2)
            Input(nFileNum, sngTemp5)

            .InsertString(ChrW(&HE5E5) & ChrW(&HE5E5) & "剪应力 ＝ (3/4) × " & Format(sngTemp1, "###0.00"), False)
            .InsertString(" × " & Format(sngTemp1, "###0.00") & " / " & Format(sngTemp2, "###0.00"), False)
            .InsertString(" ＝ " & Format(sngTemp5, "###0.00") & " kN/m", False)
            WriteUpNote(2, False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .SelColor = RGB(255, 0, 0)
            ' Compares the two results read from the file, strength in sngTemp4 against stress in
            ' sngTemp5. Equal values get the failing text; with 36 and 9 from the examples above,
            ' the strength condition is reported as met.
            If sngTemp4 > sngTemp5 Then
                .InsertString("* 土和块石堤的抗剪切强度大于剪应力，满足强度条件！", False)
            Else
                .InsertString("* 土和块石堤的抗剪切强度小于剪应力，不满足强度条件！", False)
            End If

            SetDefault(False)
            .InsertLineString("", False)

        End With
    End Sub

End Class
