' Writes sections of a beam and embedded-part calculation report into the rich-text control
' frmTestMyControl.MyRechTxt1. Every number comes from a sequential file that is already open,
' read by file number with Input. No arithmetic happens here: each routine reads values in a fixed
' order, formats them with VB.Format into formula text, and inserts bitmap formula images from the
' BMP folder under strPath through PowerBmp. Reads are positional, so each routine's Input order
' must match how the file was written, including values that are overwritten or never printed. The
' routines must also be called in the file's order. A failed check sets the shared flag gblnOpt to
' False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math


Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK

    ''' <summary>
    ''' Writes the overall-stability section for the horizontal steel beam. It reads, in order: a
    ''' text field for the method name, a code that selects the formula or table form, that branch's
    ''' values, a flag with a replacement value, four strength values and a pass flag.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim bian1 As String
        bian1 = ""
        Dim nBi1 As Single
        Dim nBi2 As Single
        Dim nLi1 As Single
        Dim nLi2 As Single
        Dim nLi3 As Single
        Dim nLi4 As Single
        Dim nTi1 As Integer
        With frmTestMyControl.MyRechTxt1
            ' Input with a String target reads the next field as text, which is spliced into the
            ' heading sentence, so an empty field leaves a gap in that sentence.
            Input(nFileNum, bian1)
            .InsertString("水平钢梁采用" & bian1 & ",计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)
            ' SetDefault follows each image insert, so the next text goes back to default
            ' settings.
            SetDefault(False)
            Input(nFileNum, nTi1)
            ' Codes outside 200 to 299 print the formula form and read six values; codes inside
            ' that range print the table form and read one value. For example, 150 or 300 take the
            ' formula branch and 250 takes the table branch. Reading a different count than the
            ' file holds would shift every later read.
            If nTi1 < 200 Or nTi1 >= 300 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)
                SetDefault(False)
                ' The six values are printed in formula order, and nLi4 is the result stated after
                ' '=', read from the file rather than computed. With ###0.0, 0.456 prints as 0.5
                ' and 12 prints as 12.0.
                Input(nFileNum, nBi1)
                Input(nFileNum, nBi2)
                Input(nFileNum, nLi1)
                Input(nFileNum, nLi2)
                Input(nFileNum, nLi3)
                Input(nFileNum, nLi4)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=570×" & VB.Format(nBi1, "###0.0"), False)
                .InsertString("×" & VB.Format(nBi2, "###0.0") & "×235/", False)
                .InsertString("(" & VB.Format(nLi1, "###0.0"), False)
                .InsertString("×" & VB.Format(nLi2, "###0.0"), False)
                .InsertString("×" & VB.Format(nLi3, "###0.0") & ")=", False)
                .InsertString(VB.Format(nLi4, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)
                Input(nFileNum, nLi4)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(VB.Format(nLi4, "###0.00"), False)
                .InsertLineString("", False)
            End If
            ' The flag and value are read whatever the flag is, so the file position is the same
            ' on both paths. The value is printed only when the flag is 1.
            Input(nFileNum, nTi1)
            Input(nFileNum, nLi4)
            If nTi1 = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录C其值", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                WriteUpNote("'", False)
                .InsertString("=1.07-0.282/", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=" & VB.Format(nLi4, "###0.000"), False)
                .InsertLineString("", False)
            End If
            ' These four values make the strength line: nBi1 with the ×10^6 text, divided by nBi2
            ' (three decimals) times nLi1, and nLi4 as the stated result in N/mm.
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi1)
            Input(nFileNum, nLi4)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & VB.Format(nBi1, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & VB.Format(nBi2, "###0.000"), False)
            .InsertString("×" & VB.Format(nLi1, "###0.00"), False)
            .InsertString(")=" & VB.Format(nLi4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' Only 1 counts as a pass. Any other value, including 0, prints the failure message
            ' and clears gblnOpt.
            Input(nFileNum, nTi1)
            If nTi1 = 1 Then
                WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Reads five fields (four Single, then one Integer) and writes nothing to the report. Calling
    ''' it moves the file position past those fields, so the next routine starts at its own data.
    ''' </summary>
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nBi1 As Single
        Dim nBi2 As Single
        Dim nLi1 As Single
        Dim nLi2 As Single
        Dim nTi1 As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi1)
            Input(nFileNum, nLi2)
            Input(nFileNum, nTi1)
        End With
    End Sub

    ''' <summary>
    ''' Writes the simply supported beam check under point loads. Values come from the file in five
    ''' groups: the load P, the ratio n, the reaction and maximum force, the maximum moment, and the
    ''' bending strength with its pass flag.
    ''' </summary>
    Private Sub WriteBeamLian(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim nBi1, nBi2, nLi1, nLi2, nLi3, nLi4 As Single
        Dim nTi1, nTi2 As Integer

        With frmTestMyControl.MyRechTxt1
            .InsertString("按照集中荷载作用下的简支梁计算", False)
            .InsertLineString("", False)
            Input(nFileNum, nBi1)
            .InsertString("集中荷载P传递力，P=" & VB.Format(nBi1, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("计算简图如下", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("支撑按照简支梁的计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ5.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            ' nTi2 is an Integer, so the value after '=' in the n line is read as a whole number
            ' and printed with ###0. The two Singles before it are printed as the ratio's
            ' operands.
            Input(nFileNum, nTi2)
            .InsertString("其中 n=" & VB.Format(nBi1, "###0.00") & "/", False)
            .InsertString(VB.Format(nBi2, "###0.00") & "=", False)
            .InsertString(VB.Format(nTi2, "###0"), False)
            .InsertLineString("", False)
            .InsertString("经过简支梁的计算得到", False)
            .InsertLineString("", False)
            ' nTi2 is read again, replacing the earlier count. The reaction line prints it as a
            ' term such as '(5-1)/2×' for 5. nLi3 and nLi4 are the stated results for the reaction
            ' and the maximum force.
            Input(nFileNum, nTi2)
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi1)
            Input(nFileNum, nLi2)
            Input(nFileNum, nLi3)
            Input(nFileNum, nLi4)
            .InsertString("支座反力(考虑到支撑的自重) R", False)
            WriteDownNote("A", False)
            .InsertString(" = R", False)
            WriteDownNote("B", False)
            .InsertString("=(" & VB.Format(nTi2, "###0") & "-1)/2×", False)
            .InsertString(VB.Format(nBi1, "###0.00") & "+", False)
            .InsertString(VB.Format(nBi1, "###0.00") & "+", False)
            .InsertString(VB.Format(nLi1, "###0.00") & "×", False)
            .InsertString(VB.Format(nLi2, "###0.00") & "/2=", False)
            .InsertString(VB.Format(nLi3, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", False)
            .InsertString(VB.Format(nBi2, "###0.00") & "+", False)
            .InsertString(VB.Format(nBi1, "###0.00") & "+", False)
            .InsertString(VB.Format(nLi1, "###0.00") & "×", False)
            .InsertString(VB.Format(nLi2, "###0.00") & "=", False)
            .InsertString(VB.Format(nLi4, "###0.00") & "kN", False)
            .InsertLineString("", False)
            ' nTi1 selects the form of the count term in the moment line. nTi2 is the count, nBi1
            ' and nBi2 are the factors printed after it, nLi1 is the self-weight factor, and nLi4
            ' is the stated moment.
            Input(nFileNum, nTi1)
            Input(nFileNum, nTi2)
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi1)
            Input(nFileNum, nLi4)
            .InsertString("最大弯矩(考虑到支撑的自重) M", False)
            WriteDownNote("max", False)
            ' With flag 1 the term prints as 'n/8×'; otherwise it prints as '(n×n-1)/(8×n)×'. For
            ' nTi2 = 3 the second form gives '=(3×3-1)/(8×3)×'. Both forms then add the same term
            ' built from nLi1 and nBi2 twice.
            If nTi1 = 1 Then
                .InsertString("=" & VB.Format(nTi2, "###0") & "/8×", False)
                .InsertString(VB.Format(nBi1, "###0.00") & "×", False)
                .InsertString(VB.Format(nBi2, "###0.00"), False)
            Else
                .InsertString("=(" & VB.Format(nTi2, "###0") & "×", False)
                .InsertString(VB.Format(nTi2, "###0") & "-1)/(8×", False)
                .InsertString(VB.Format(nTi2, "###0") & ")×", False)
                .InsertString(VB.Format(nBi1, "###0.00") & "×", False)
                .InsertString(VB.Format(nBi2, "###0.00"), False)
            End If
            .InsertString("+" & VB.Format(nLi1, "###0.00") & "×", False)
            .InsertString(VB.Format(nBi2, "###0.00") & "×", False)
            .InsertString(VB.Format(nBi2, "###0.00") & "/8", False)
            .InsertString("=" & VB.Format(nLi4, "###0.00") & "kN.m", False)
            .InsertLineString("", False)
            ' In the bending strength line, nBi1 is printed with the ×10^6 text and divided by
            ' nBi2 (one decimal), and nLi4 is the stated stress.
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi4)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & VB.Format(nBi1, "###0.00") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & VB.Format(nBi2, "###0.0"), False)
            .InsertString("=" & VB.Format(nLi4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' As in the stability check, any flag other than 1 prints the failure text and clears
            ' gblnOpt.
            Input(nFileNum, nTi1)
            If nTi1 = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Reads this record and writes nothing. nBi2 and nTi1 are overwritten by later reads, so only
    ''' the count and types of the fields matter: Single, Single, Integer, Single, Integer, Integer,
    ''' Single. When the sixth field is 0, one more Integer follows, so a record holds seven or
    ''' eight fields.
    ''' </summary>
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nBi1, nBi2 As Single
        Dim nTi1, nTi2 As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nBi2)
            Input(nFileNum, nBi1)
            Input(nFileNum, nTi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nTi1)
            Input(nFileNum, nTi2)
            Input(nFileNum, nBi2)
            If nTi2 = 0 Then
                Input(nFileNum, nTi1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes up to three embedded-part sections in a fixed order. The cantilever-end section
    ''' depends on a flag read from the file, the lower strut end on nMDO_Zhi, and the upper tie end
    ''' on nMUP_La. Each flag must be exactly 1. The file must follow the section order, not the
    ''' parameter order, since each enabled section reads its own block of fields.
    ''' </summary>
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer, ByVal nMDO_Zhi As Integer, ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nBi1, nBi2, nLi1 As Single
        Dim nTi1 As Integer
        Dim nFck As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nTi1)
            If nTi1 = 1 Then
                SetHead_2(False)
                .InsertLineString("悬挑梁端部焊接处预埋件计算", False)
                SetDefault(False)
                ' MaoBanCalValue reads and prints the parameter block, whose fields come before
                ' the three internal forces in the file.
                MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, nBi1)
                Input(nFileNum, nBi2)
                Input(nFileNum, nLi1)
                .InsertString("悬挑梁端部焊接处的内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & VB.Format(nBi1, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & VB.Format(nBi2, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & VB.Format(nLi1, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
                ' nFck is an Integer holding the day count printed before the strength text. nBi1
                ' is reused for the strength, shown with three decimals.
                Input(nFileNum, nFck)
                Input(nFileNum, nBi1)
                .InsertString("根据楼板混凝土强度和施工温度得到" & VB.Format(nFck, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & VB.Format(nBi1, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' MaoBanLength and then YuMaiRein consume the remaining fields of this section, so
                ' their order must match the file.
                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If
            ' Same field layout as the section above; only the heading and the wording of the
            ' force sentence differ.
            If nMDO_Zhi = 1 Then
                SetHead_2(False)
                .InsertLineString("支杆下端处预埋件计算", False)
                SetDefault(False)
                MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, nBi1)
                Input(nFileNum, nBi2)
                Input(nFileNum, nLi1)
                .InsertString("支杆下端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & VB.Format(nBi1, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & VB.Format(nBi2, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & VB.Format(nLi1, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
                Input(nFileNum, nFck)
                Input(nFileNum, nBi1)
                .InsertString("根据楼板混凝土强度和施工温度得到" & VB.Format(nFck, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & VB.Format(nBi1, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If
            ' Same field layout again, read last, after both sections above, whenever those are
            ' enabled.
            If nMUP_La = 1 Then
                SetHead_2(False)
                .InsertLineString("拉杆上端处预埋件计算", False)
                SetDefault(False)
                MaoBanCalValue(nFileNum, strPath)
                Input(nFileNum, nBi1)
                Input(nFileNum, nBi2)
                Input(nFileNum, nLi1)
                .InsertString("拉杆上端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & VB.Format(nBi1, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & VB.Format(nBi2, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & VB.Format(nLi1, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
                Input(nFileNum, nFck)
                Input(nFileNum, nBi1)
                .InsertString("根据楼板混凝土强度和施工温度得到" & VB.Format(nFck, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & VB.Format(nBi1, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints part (1), the embedded-part parameters. It reads eleven fields: concrete strength,
    ''' curing days, a steel grade code, bar diameter, three plate dimensions and four layout
    ''' integers.
    ''' </summary>
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nBi1, nBi2, nLi1, nLi2 As Single
        Dim nTi1, nTi2, nTi3, nTi4, nTi5, nTi6, nTi7 As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("(1) 预埋件计算参数", False)
            .InsertLineString("", False)
            Input(nFileNum, nLi2)
            .InsertString("混凝土轴心抗压强度设计值" & VB.Format(nLi2, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nTi5)
            .InsertString("混凝土养护天数值" & VB.Format(nTi5, "###0") & "天", False)
            .InsertLineString("", False)
            Input(nFileNum, nTi6)
            Input(nFileNum, nTi7)
            ' Grade code 0 or 1 chooses the steel wording. Any other value prints no grade text,
            ' and the line starts directly with the bar diameter.
            If nTi6 = 0 Then
                .InsertString("预埋件钢筋选用二级钢筋，", False)
            ElseIf nTi6 = 1 Then
                .InsertString("预埋件钢筋选用三级钢筋，", False)
            End If
            .InsertString("钢筋直径" & VB.Format(nTi7, "###0") & "mm", False)
            .InsertLineString("", False)
            Input(nFileNum, nBi1)
            Input(nFileNum, nBi2)
            Input(nFileNum, nLi1)
            .InsertString("预埋件锚固板的尺寸为" & VB.Format(nBi1, "###0") & "mm×", False)
            .InsertString(VB.Format(nBi2, "###0") & "mm×", False)
            .InsertString(VB.Format(nLi1, "###0.0") & "mm", False)
            .InsertLineString("", False)
            ' The read order is rows, row spacing, layers, layer spacing, which matches the print
            ' order but not the variable numbering. For example, fields 2, 100, 3, 150 print as 2
            ' rows at 100 mm by 3 layers at 150 mm.
            Input(nFileNum, nTi1)
            Input(nFileNum, nTi4)
            Input(nFileNum, nTi2)
            Input(nFileNum, nTi3)
            .InsertString("预埋件锚固钢筋的布置为" & VB.Format(nTi1, "###0") & "排间距", False)
            .InsertString(VB.Format(nTi4, "###0") & "mm×", False)
            .InsertString(VB.Format(nTi2, "###0") & "层间距", False)
            .InsertString(VB.Format(nTi3, "###0") & "mm", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Prints part (2), the minimum anchorage length: the formula bitmap, then fy, fc, d and a with
    ''' their formats, then 'a×fy×d/fc=' followed by nLi3. That result is the next field in the
    ''' file, not computed from the printed operands.
    ''' </summary>
    Private Sub MaoBanLength(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nBi1, nBi2, nLi1, nLi2, nLi3 As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("(2) 最小锚固长度计算", False)
            .InsertLineString("", False)
            .InsertString("最小锚固长度计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_L.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, nBi1)
            .InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", False)
            .InsertString(VB.Format(nBi1, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, nBi2)
            .InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", False)
            .InsertString(VB.Format(nBi2, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, nLi1)
            .InsertString("　　 d —— 锚固钢筋的直径，d=", False)
            .InsertString(VB.Format(nLi1, "###0") & "mm；", False)
            .InsertLineString("", False)
            Input(nFileNum, nLi2)
            .InsertString("　　 a —— 锚固钢筋的外形系数，取a=", False)
            .InsertString(VB.Format(nLi2, "###0.00") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, nLi3)
            .InsertString("经过计算得到最小锚固长度l", False)
            WriteDownNote("a", False)
            .InsertString("=" & VB.Format(nLi2, "###0.00"), False)
            .InsertString("×" & VB.Format(nBi1, "###0.0"), False)
            ' d is printed with ###0, so 20.0 shows as 20 and a fractional diameter is rounded in
            ' the text.
            .InsertString("×" & VB.Format(nLi1, "###0"), False)
            .InsertString("/" & VB.Format(nBi2, "###0.000"), False)
            .InsertString("=" & VB.Format(nLi3, "###0.000") & "mm", False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
