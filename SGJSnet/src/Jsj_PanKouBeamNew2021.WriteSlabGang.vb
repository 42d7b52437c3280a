Imports GarlaVik

Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK
    '************************************************
    '    计算书-纵向钢管
    '************************************************
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The six Single locals are reused as scratch slots by every block below. Each
        ' FileSystem.Input call takes the next delimited field of the open file, so the reads must
        ' follow the order in which the values sit in the file. Adding or dropping a single read
        ' shifts every value that comes after it.
        Dim f1, f2, f3, f4, V, N As Single
        ' Holds the pass flags read after the strength check and after the deflection check. The
        ' code compares it only with 1.
        Dim TempMark As Integer
        Dim strTmp As String = ""

        ' This leading string field is read only to move the file position past it. Its value is
        ' never used.
        FileSystem.Input(nFileNum, strTmp)
        ' Everything is appended to the same rich text control in call order. Moving a block of
        ' Insert calls therefore moves that text in the report, while the file reads inside it
        ' stay bound to their own position.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' WritePlateSect is given the same file number and reads from it, so it has to run
            ' after the leading string and before the first load record.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            ' strPath is joined straight to "BMP\", so it must already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            '脚手板及栏杆自重q11
            FileSystem.Input(nFileNum, f1)
            ' The line prints as q1 = f1 + f2×V = N. N is read from the file, not worked out here.
            FileSystem.Input(nFileNum, f2)
            ' The second term of the printed sum is f2×V. With f1 = 0.35, f2 = 0.11 and V = 1.5
            ' the line reads "q1 =0.350+0.110×1.500=", followed by N as stored.
            FileSystem.Input(nFileNum, V)
            FileSystem.Input(nFileNum, N)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            ' The "###0.000" pattern always prints at least one integer digit and exactly three
            ' decimals, so 0.35 prints as 0.350 and 12 prints as 12.000.
            .InsertString(" =" & Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f2, "###0.000") & "×", False)
            .InsertString(Format(V, "###0.000") & "", False)
            .InsertString("=" & Format(N, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            '堆放材料的自重线荷载q12
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, N)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False)
            .InsertString(" = " & Format(f1, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000"), False)
            .InsertString("=" & Format(N, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The construction-load record uses the same three-value layout as the
            ' stacked-material record, so f1, f2 and N are overwritten again.
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, N)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " & Format(f1, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000"), False)
            .InsertString("=" & Format(N, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' This record holds the two live-load parts and their stored sum. It is printed as q2
            ' = f1+f2 = N.
            FileSystem.Input(nFileNum, f1) '均布活荷载q11
            FileSystem.Input(nFileNum, f2) '均布活荷载q21
            FileSystem.Input(nFileNum, N) '均布活荷载q1
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f2, "###0.000"), False)
            .InsertString("=" & Format(N, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            Call SetDefault(False)
            '静荷载q1
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            .InsertString("静荷载 q1 = ", False)
            ' The factor comes from the field but the product comes from the file. The printed
            ' line only adds up when both used the same factor.
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "=", False)
            .InsertString(Format(f2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '活荷载q2
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, V)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f2, "###0.000") & "=", False)
            .InsertString(Format(V, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '最大弯矩
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, V)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, N)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" & Format(f1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(V, "###0.000") & ")×", False)
            .InsertString(Format(f2, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(N, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Only N is read again here. The support-force line reuses f1, V and f2 from the
            ' moment block, so nothing may overwrite them in between.
            FileSystem.Input(nFileNum, N)

            ' V and f2 print with two decimals here but three in the moment line, so a stored
            ' 1.234 shows as 1.234 above and as 1.23 here.
            .InsertString("最大支座力 N = (1.1×" & Format(f1, "###0.000"), False)
            .InsertString("+1.2×" & Format(V, "###0.00"), False)
            .InsertString(")×" & Format(f2, "###0.00"), False)
            .InsertString("=" & Format(N, "###0.000") & "kN", False)

            .InsertLineString("", False)

            '抗弯计算强度
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, N)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(f1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(f2, "###0.0"), False)
            .InsertString("=" & Format(N, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Only a flag of 1 counts as a pass. Any other value prints the failure text and
            ' clears gblnOpt. This routine never sets gblnOpt back to True.
            FileSystem.Input(nFileNum, TempMark)
            ' The pass and fail calls pass different flag arguments to WriteW. The limit shown in
            ' both messages comes from fSteelT_Strength, not from the file.
            If TempMark = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
            SetBlackBold(False)
            ' SetBlackBold is called only before this heading in this routine. The earlier
            ' headings are written straight after SetDefault.
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            '静荷载q1
            FileSystem.Input(nFileNum, f1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(f1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '活荷载q2
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, V)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f2, "###0.000") & "=", False)
            .InsertString(Format(V, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '最大挠度
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f3)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, V)
            FileSystem.Input(nFileNum, f4)
            FileSystem.Input(nFileNum, N)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(f1, "###0.000") & "+0.990×", False)
            .InsertString(Format(f3, "###0.000") & ")×", False)
            .InsertString(Format(f2, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(V, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(f4, "###0.0") & ")", False)
            .InsertString("=" & Format(N, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' This value is the span that the L/150 limit text prints. It is read before the pass
            ' flag.
            FileSystem.Input(nFileNum, f1)
            ' The second pass flag follows directly after the span value. The test on 1 works the
            ' same way as in the strength check.
            FileSystem.Input(nFileNum, TempMark)
            If TempMark = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                ' Clearing gblnOpt here adds to any failure already recorded by the strength
                ' check, so one failing check is enough to leave it False.
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Same section as WriteSlabGang1, except the load and moment parts are written by
    ''' WriteLianLoad and WriteLianMQ. The stress reads below rely on those two leaving the file
    ''' right after their own records.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim f1, f2, f3, f4, V, N As Single
        Dim TempMark As Integer
        Dim strTmp As String = ""

        ' The leading string field is read and discarded here as well, so the section reads start
        ' at the same file position as in WriteSlabGang1.
        FileSystem.Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' Unlike WriteSlabGang1, this variant inserts no section picture or calculation
            ' diagram after the section data. strPath is only passed on to the two helpers.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianLoad takes the file number and writes the whole load part. Every value the
            ' older routine read for sections 1 and 2 is left to it.
            WriteLianLoad(nFileNum, strPath)
        End With
        ' The second With block targets the same control, so splitting the code into two blocks
        ' does not change the output order.
        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' The three strength values read next must sit in the file straight after whatever
            ' WriteLianMQ consumes.
            WriteLianMQ(nFileNum, strPath)

            ' The strength record layout matches WriteSlabGang1: f1×10⁶/f2 = N, with N at two
            ' decimals.
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, N)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(f1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(f2, "###0.0"), False)
            .InsertString("=" & Format(N, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' As in the other routine, only a flag equal to 1 counts as a pass. Any other value
            ' prints the failure text and clears gblnOpt.
            FileSystem.Input(nFileNum, TempMark)
            If TempMark = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            '最大挠度
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, f3)
            FileSystem.Input(nFileNum, f2)
            FileSystem.Input(nFileNum, V)
            FileSystem.Input(nFileNum, f4)
            FileSystem.Input(nFileNum, N)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(f1, "###0.000") & "+0.990×", False)
            .InsertString(Format(f3, "###0.000") & ")×", False)
            .InsertString(Format(f2, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(V, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(f4, "###0.0") & ")", False)
            .InsertString("=" & Format(N, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' This is the span printed in the L/150 text, followed by the pass flag, in the same
            ' order as the older routine.
            FileSystem.Input(nFileNum, f1)
            FileSystem.Input(nFileNum, TempMark)
            If TempMark = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub
    '************************************************
    '    计算书-模板面板
    '************************************************
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' These Singles are filled in different orders by the two load branches below, so a name
        ' does not tell which quantity a variable holds.
        Dim q1Min, q2Min, q1Max As Single
        Dim f1Min, f2Min, f1Max, f2Max, fMin, fMax As Single
        ' nLoadcase is read as a Long and decides both the wording and which book function is
        ' called later.
        Dim nLoadcase As Long               '是否按连续板计算 0:连续板 1:简支板
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' 0 means a three-span continuous beam. Any other value is treated as a simple beam.
            FileSystem.Input(nFileNum, nLoadcase)
            If nLoadcase = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            ' This branch reads nine values in a fixed order that does not follow the variable
            ' names. The dead load prints as f1Min×f2Min = q1Min, and the live load as
            ' (f1Max+f2Max+q1Max)×fMax = q2Min.
            If nMark_nTypeYG = 2 Then
                ' This branch reads nine values in a row before any text is written, so all of
                ' them must be present even though some are printed only as factors.
                FileSystem.Input(nFileNum, f2Min)
                FileSystem.Input(nFileNum, f1Max)
                FileSystem.Input(nFileNum, fMin)
                FileSystem.Input(nFileNum, f1Min)
                FileSystem.Input(nFileNum, q1Min)
                FileSystem.Input(nFileNum, fMax)
                FileSystem.Input(nFileNum, f2Max)
                FileSystem.Input(nFileNum, q1Max)
                FileSystem.Input(nFileNum, q2Min)
                .InsertString("静荷载标准值 q1 = " + Format(f1Min, "###0.000"), False)
                .InsertString("×" + Format(f2Min, "###0.000"), False)
                .InsertString("=" + Format(q1Min, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" + Format(f1Max, "###0.000") + "+" + Format(f2Max, "###0.000"), False)
                .InsertString("+" + Format(q1Max, "###0.000"), False)
                .InsertString(")×" + Format(fMax, "###0.000"), False)

                .InsertString("=" + Format(q2Min, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            Else
                ' This branch also reads nine values, five for the dead load and then four for the
                ' live load. Both branches therefore advance the file by the same count, but the
                ' value layouts differ.
                FileSystem.Input(nFileNum, fMin)
                FileSystem.Input(nFileNum, f1Min)
                FileSystem.Input(nFileNum, f2Min)
                FileSystem.Input(nFileNum, q1Min)
                FileSystem.Input(nFileNum, q2Min)
                ' For nMark_GuiFan = 3, the 0.9 factor opens a bracket here. The matching ")" is
                ' added only under the same test before the result, so both tests must stay the
                ' same.
                If nMark_GuiFan = 3 Then
                    ' With nMark_GuiFan = 3 the line comes out as 0.9×(a×b×c+d×c)=e. In every
                    ' other case the same terms print without the 0.9 prefix or the brackets.
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(f1Min, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(f1Min, "###0.000"), False)
                End If
                .InsertString("×" + Format(f2Min, "###0.000"), False)
                ' The dead-load line is f1Min×f2Min×fMin + q1Min×fMin, and the printed result is
                ' q2Min, not q1Min.
                .InsertString("×" + Format(fMin, "###0.000"), False)
                .InsertString("+" + Format(q1Min, "###0.000"), False)
                .InsertString("×" + Format(fMin, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(q2Min, "###0.000") + "kN/m", False)
                Else
                    .InsertString("=" + Format(q2Min, "###0.000") + "kN/m", False)
                End If
                .InsertLineString("", False)
                '活荷载
                FileSystem.Input(nFileNum, fMin)
                FileSystem.Input(nFileNum, f1Min)
                FileSystem.Input(nFileNum, f2Min)
                FileSystem.Input(nFileNum, q2Min)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(f1Min, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(f1Min, "###0.000"), False)
                End If
                ' The ")×" two lines down closes the bracket opened by either prefix above, so
                ' each prefix must keep exactly one "(".
                .InsertString("+" + Format(f2Min, "###0.000"), False)
                .InsertString(")×" + Format(fMin, "###0.000"), False)
                .InsertString("=" + Format(q2Min, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If
            ' The same nLoadcase test as at the top keeps the printed beam type and the book
            ' function in step. A value of 0 selects function 7, and any other value selects 18.
            If nLoadcase = 0 Then
                ' Function 7 goes with the three-span text above and 18 with the simple-beam text.
                ' Each one reads its own records from the same file position.
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' The extra function (24 for continuous, 25 for simple) is called only for
            ' nMark_GuiFan = 3. It reads further records that exist only in that case.
            If nMark_GuiFan = 3 Then
                If nLoadcase = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub


    '************************************************
    '    计算书-主楞
    '************************************************
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Only this subset of variables is used. The multi-span path reads none of them.
        Dim q1Min, q2Min As Single
        Dim f1Min, f2Min, f1Max, f2Max As Single

        Dim nType As Long
        ' nType is read before any text is written, so it must be the first value of this
        ' section's records.
        FileSystem.Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' Types up to 3, and types 6 and 8, use the multi-span path. That path reads nothing
            ' further itself: Write_MB_ProduceA and function 5 consume the rest.
            If nType <= 3 Or nType = 6 Or nType = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                ' Write_MB_ProduceA runs before function 5 on the same file number. Its reads must
                ' finish exactly where function 5 expects to start.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ' Type 5 is a simple beam. Every other type that reaches here (4, 7, or 9 and
                ' above) is printed as three-span.
                If nType = 5 Then
                    ' As traced through the tests: nType = 4 prints the three-span wording and
                    ' later calls function 7, nType = 5 prints the simple-beam wording and calls
                    ' function 18, and nType = 6 never reaches this point.
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                ' The dead load prints as f1Max×f2Min×f1Min + f2Max×f1Min = q1Min. Here f1Min is
                ' the multiplier shared by both terms.
                FileSystem.Input(nFileNum, f1Min)
                FileSystem.Input(nFileNum, f1Max)
                FileSystem.Input(nFileNum, f2Min)
                FileSystem.Input(nFileNum, f2Max)
                FileSystem.Input(nFileNum, q1Min)
                ' The bracket opened by the 0.9 prefix is closed only under the same nMark_GuiFan
                ' test further down, so both tests must stay identical.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(f1Max, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(f1Max, "###0.000"), False)
                End If
                .InsertString("×" + Format(f2Min, "###0.000"), False)
                .InsertString("×" + Format(f1Min, "###0.000"), False)
                .InsertString("+" + Format(f2Max, "###0.000"), False)
                .InsertString("×" + Format(f1Min, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(q1Min, "###0.000") + "kN/m", False)
                Else
                    .InsertString("=" + Format(q1Min, "###0.000") + "kN/m", False)
                End If
                .InsertLineString("", False)
                '活荷载
                FileSystem.Input(nFileNum, f1Min)
                FileSystem.Input(nFileNum, f1Max)
                FileSystem.Input(nFileNum, f2Min)
                FileSystem.Input(nFileNum, q2Min)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(f1Max, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(f1Max, "###0.000"), False)
                End If
                ' The ")×" two lines down closes the "(" opened in either prefix. With
                ' nMark_GuiFan = 3 this gives 0.9×(a+b)×c, and in every other case (a+b)×c.
                .InsertString("+" + Format(f2Min, "###0.000"), False)
                .InsertString(")×" + Format(f1Min, "###0.000"), False)
                .InsertString("=" + Format(q2Min, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                ' This must use the same type test as the wording above, so the simple-beam text
                ' is always followed by function 18 and the three-span text by function 7.
                If nType = 5 Then
                    ' Unlike WriteSlabPlate, this routine never calls functions 24 or 25. The
                    ' number of records read here does not depend on nMark_GuiFan.
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub

End Class
