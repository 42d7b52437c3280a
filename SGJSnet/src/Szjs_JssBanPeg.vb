''' <summary>
''' Writes a single-wall sheet-pile cofferdam design report into frmTestMyControl.MyRechTxt1. It
''' does this by replaying values stored in two text files under getCFGPath(): a water-layer file
''' (WaterXXXX.txt) and a main results file (DangXXXX.TXT). Write_Book opens both files and writes
''' the title and the input-data sections through Write_All_Data. It then runs one loop pass per
''' excavation stage, calling the section writers in a fixed order; each writer pulls its next
''' values with sequential Input and formats them as formulas and tables. The two open file numbers
''' are the only state the writers share, so each writer must consume exactly the values, in exactly
''' the order, that the files hold. If one writer reads too few or too many values, every later
''' section reads misaligned data. Stage 1 is reported as a cantilever wall through Write_YY; later
''' stages are reported with supports through Write_EE.
''' </summary>
Public Class Szjs_JssBanPeg : Inherits ClsBK

    ''' <summary>
    ''' Shared picture helper. It inserts the per-stage pressure diagram files, and it inserts the
    ''' small pictures selected by codes 3 and 5 from strPath in front of the unit-weight and
    ''' friction-angle labels.
    ''' </summary>
    Private PowerBmp As New InsertBmp


    ''' <summary>
    ''' Entry point for the whole report. strPath is passed unchanged to the section writers, which
    ''' hand it on to InsertLaDing. strWork is the folder prefix for the stage diagrams and is
    ''' concatenated directly, so it must already end with a path separator. The method returns
    ''' early, with a message box and nothing written, when either input file is missing.
    ''' </summary>
    Public Sub Write_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nStep As Int16

        Dim MaxStep As Int16

        Dim strFile As String = ""
        Dim strBmp As String
        Dim nFileNum_Gao As Integer

        Dim nFileQuartzFile As String
        Dim nFileQuartz As Integer

        Dim strFileGao As String

        ' The water-layer file is checked and opened first. If the second file is then missing,
        ' this handle is closed before leaving, so no file stays open on that early exit.
        strFileGao = getCFGPath() + "WaterXXXX.txt"
        If Dir(strFileGao) = "" Then
            MsgBox("未找到水层压力计算结果！")
            Exit Sub
        End If

        ' FreeFile is called again only after the first FileOpen, so the second call returns a
        ' different number and the two handles never collide.
        nFileNum_Gao = FreeFile()

        FileOpen(nFileNum_Gao, strFileGao, OpenMode.Input)

        nFileQuartzFile = getCFGPath() + "DangXXXX.TXT"

        If Dir(nFileQuartzFile) = "" Then
            MsgBox("找不到计算结果数据！")
            FileClose(nFileNum_Gao)
            Exit Sub
        End If

        nFileQuartz = FreeFile()
        FileOpen(nFileQuartz, nFileQuartzFile, OpenMode.Input)

        ' Every section below writes to this control through InsertString and InsertLineString,
        ' passing False as the second argument.
        With frmTestMyControl.MyRechTxt1
            WriteTitle("单壁板桩围堰设计计算书", False)

            ' The first value of the results file is read into nStep only to move past it; the For
            ' loop below overwrites nStep before anything uses it.
            Input(nFileQuartz, nStep)
            .InsertLineString("", False)


            WriteSpace(4, False)
            .InsertString("依据《深水基础工程》(殷万寿编著)和《建筑基坑支护技术规程》(JGJ120-2012)。", False)
            .InsertLineString("", False)

            ' Write_All_Data reads from both files. It must come before the stage loop because the
            ' stage sections expect both file positions to sit just past the input-data block.
            Call Write_All_Data(nFileQuartz, nFileNum_Gao, strPath) '输入所有数据

            ' A string and the stage count follow the input-data block. strFile is read only to
            ' advance the file. MaxStep sets how many stage passes run, and a value of 0 or less
            ' writes no stage sections at all.
            Input(nFileQuartz, strFile)
            Input(nFileQuartz, MaxStep)

            For nStep = 1 To MaxStep
                Call SetHead_2(False)
                Call Write_BaseValue(nFileQuartz, nStep)

                Call SetDefault(False)

                ' Builds the diagram file name for the current stage. For example, with strWork
                ' "C:\w\" and nStep 3 the name is "C:\w\TUPRESS3.WMF". The "###0" format writes
                ' the stage number with no padding.
                strBmp = strWork + "TUPRESS" + Format(nStep, "###0") + ".WMF"
                .InsertLineString("", False)
                WriteSpace(32, False)

                PowerBmp.Pow_InsertBmpFile(strBmp, 100, 100, True, False)
                Call SetDefault(False)

                .InsertLineString("", False)
                WriteSpace(20, False)
                .InsertString("第" + Format(nStep, "###0") + "阶段主动、被动水土压力合力图", False)
                .InsertLineString("", False)
                Call SetDefault(False)
                ' The call order inside a stage mirrors the order of records in the files: water
                ' pressure (water file), then active, passive, zero-point, resultant, moment,
                ' embedment and maximum-moment records (results file). Reordering these calls
                ' would make each writer read another section's values.
                Call Write_Water_Press(nFileNum_Gao, strPath) '写入水层压力
                Call Write_Ea_Press(nFileQuartz, strPath) '写入主动土压力计算表
                Call Write_Ep_Press(nFileQuartz, strPath) '写入被动土压力计算表

                Call Write_P0_Press(nFileQuartz, strPath) '写入土压力为零调整计算

                Call Write_PressTu(nFileQuartz, strPath) '写入D点以上的土压力计算

                Call Write_WanJu1(nFileQuartz, strPath) '写入D点以上的土压力对D点的力矩

                ' Stage 1 has no supports and uses the cantilever embedment record. Every later
                ' stage uses the support-reaction record that Write_EE reads, so the file must
                ' hold the matching layout for each stage number.
                If nStep = 1 Then
                    Call Write_YY(nFileQuartz, strPath) '写入D点以下的压力平衡方程
                Else
                    Call Write_EE(nFileQuartz, strPath)
                End If
                Call Write_Wmax(nFileQuartz, strPath) '最大弯矩的计算
            Next

        End With

        ' Both handles are closed together only after all stages have run.
        FileClose(nFileQuartz, nFileNum_Gao)

    End Sub
    ''' <summary>
    ''' Writes the water-pressure section for one stage from the water-layer file. It reads a
    ''' leading string, two elevations and two groups of numbers. All results shown (W, W_Ew,
    ''' W_Ew_y, W_Ew_h) are taken from the file and are not recomputed here, so the printed formulas
    ''' only echo the stored operands. The first string read (T1) only advances the file.
    ''' </summary>
    Private Sub Write_Water_Press(ByVal nFileNum_Gao As Integer, ByVal strPath As String)
        Dim T1 As String = ""
        Input(nFileNum_Gao, T1)

        Dim nTop As Single
        Dim nBottom As Single
        Dim W_Top As Single
        Dim W_Bottom As Single
        Dim W As Single

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.作用在板桩(墙)的水层压力分布：", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' The top and bottom elevations are printed with two decimals; for example 3.456 is
            ' shown as "3.46".
            Input(nFileNum_Gao, nTop)
            Input(nFileNum_Gao, nBottom)

            .InsertString("水层上部标高" + Format(nTop, "###0.00"), False)
            .InsertString("m，下部标高" + Format(nBottom, "###0.00") + "m。", False)

            .InsertLineString("", False)

            ' The first triple is printed as the bottom water pressure, written as W_Top ×
            ' W_Bottom = W. The top pressure is always printed as 0, and W is reused below as the
            ' equivalent uniform load on the soil.
            Input(nFileNum_Gao, W_Top)
            Input(nFileNum_Gao, W_Bottom)
            Input(nFileNum_Gao, W)

            .InsertString("E", False)
            WriteDownNote("w上", False)
            .InsertString(" = 0；", False)

            .InsertLineString("", False)

            .InsertString("E", False)
            WriteDownNote("w下", False)
            .InsertString(" = " + Format(W_Top, "###0.00") + "×" + Format(W_Bottom, "###0.00"), False)
            .InsertString(" = " + Format(W, "###0.00") + " kN/m", False)
            WriteUpNote(2, False)

            .InsertLineString("", False)

            .InsertString("所以，水层对土层的作用力等同于土层上作用", False)
            .InsertString(Format(W, "###0.00") + " kN/m", False)
            WriteUpNote(2, False)
            .InsertString(" 的均布荷载。", False)
            .InsertLineString("", False)
            .InsertString("以下将主要对土压力部分进行验算。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("水层对板桩(墙)的作用合力以及对水、土层界面处的作用力矩为：", False)
            .InsertLineString("", False)

            Dim W_Ew As Single
            Dim W_Ew_h As Single
            Dim W_Ew_y As Single

            ' A second group of three values overwrites W_Top, W_Bottom and W before the resultant
            ' is printed. The three stored results follow in the order force, lever arm, moment,
            ' so W_Ew_y is read before W_Ew_h even though it is declared after it.
            Input(nFileNum_Gao, W_Top)
            Input(nFileNum_Gao, W_Bottom)
            Input(nFileNum_Gao, W)

            Input(nFileNum_Gao, W_Ew)
            Input(nFileNum_Gao, W_Ew_y)
            Input(nFileNum_Gao, W_Ew_h)

            ' The resultant line reuses W both as a multiplier inside the bracket and as the
            ' length outside it. The moment line repeats the same product and multiplies it by
            ' W/3, which matches the lever arm printed just before.
            .InsertString("合力 E", False)
            WriteDownNote("w", False)

            .InsertString(" = (" + Format(W_Top, "###0.00") + "＋" + Format(W_Bottom, "###0.00"), False)
            .InsertString("×" + Format(W, "###0.00") + ")×" + Format(W, "###0.00") + "/2 =", False)
            .InsertString(Format(W_Ew, "###0.00") + " kN/m；", False)
            .InsertLineString("", False)

            .InsertString("合力作用点位置 " + Format(W, "###0.00") + "/3 = " + Format(W_Ew_y, "###0.00") + " m；", False)

            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("合力矩 M", False)
            WriteDownNote("w", False)
            .InsertString(" = (" + Format(W_Top, "###0.00") + "＋" + Format(W_Bottom, "###0.00"), False)
            .InsertString("×" + Format(W, "###0.00") + ")×" + Format(W, "###0.00") + "/2 ", False)
            .InsertString("×" + Format(W, "###0.00") + "/3 = " + Format(W_Ew_h, "###0.00"), False)
            .InsertString(" kN.m/m", False)
            .InsertLineString("", False)
        End With

    End Sub

    ''' <summary>
    ''' Writes the input-data part of the report: the soil layer table, basic parameters, slope
    ''' table, surface loads, the optional conversion of soil above the pile top into a load, the
    ''' water-layer parameters and the optional wave data. The results file supplies everything
    ''' before the water parameters; the water file supplies the rest. Both files are left
    ''' positioned for the stage loop in Write_Book.
    ''' </summary>
    Private Sub Write_All_Data(ByVal nFileNum As Integer, ByVal nFileNum_Gao As Integer, ByVal strPath As String)
        Dim nWork As Integer
        Dim Col As Integer
        Dim md As Int16, k As Int16, nMax As Short, nColMax As Short
        Dim s As String = ""
        Dim s1 As String = ""
        Dim iLen As Int16
        Dim H As Single


        Dim W As Single
        Dim c As Single, Fai As Single
        Dim gama As Single
        Dim T3 As Int16

        Dim m As Single
        Dim d_SW As String = ""

        Dim T1 As Single
        Dim T2 As Single

        Dim nLeft As Single, nRight As Single
        Dim T_num As Int16

        Dim h_zhancheng As Single, p_zhanchaeng As Single


        Dim nFangshi As Int16


        Dim D_Long As Single, D_Width As Single

        With frmTestMyControl.MyRechTxt1

            .InsertString("1.地质勘探数据如下：", False)
            .InsertLineString("", False)
            '-----------------------
            '1.地质勘探
            '-----------------------
            Input(nFileNum, s1)
            ' nColMax from the file sets the number of soil rows. The header string read just
            ' before is discarded because s1 is overwritten by the column titles.
            Input(nFileNum, nColMax)
            .InsertString("———————————————————————————————", False)
            .InsertLineString("", False)
            WriteSpace(4, False)
            ' Writes the eight column titles. Col is the column width and each title is followed
            ' by Col minus its measured width of spaces, so later columns start at fixed
            ' positions.
            For nWork = 0 To 7
                If nWork = 0 Then
                    s1 = "序号"
                    Col = 6
                ElseIf nWork = 1 Then
                    s1 = "h(m)"
                    Col = 10
                ElseIf nWork = 2 Then
                    ' For the unit-weight and friction-angle columns a picture is inserted before
                    ' the unit text. The extra width of 2 added below accounts for that picture
                    ' when the padding is computed.
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    s1 = "(kN/m3)"
                    Col = 12
                ElseIf nWork = 3 Then
                    s1 = "C(kPa)"
                    Col = 12
                ElseIf nWork = 4 Then
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    s1 = "(°)"
                    Col = 12
                ElseIf nWork = 5 Then
                    s1 = "m(kN/m4)"
                    Col = 12
                ElseIf nWork = 6 Then
                    s1 = "计算方法"
                    Col = 12
                Else
                    s1 = "土类型"
                    Col = 16
                End If
                ' k is LenB of the wide-converted label. For example, if k is 8 for a column of
                ' width 12, WriteSpace(4) pads the column to 12.
                k = LenB(StrConv(s1, vbWide))
                If nWork = 2 Or nWork = 4 Then
                    k = k + 2
                End If
                .InsertString(s1, False)
                WriteSpace(Col - k, False)
            Next
            .InsertLineString("", False)
            SetDefault(False)

            ' Each soil row in the file holds eight values in this order: type name, thickness,
            ' unit weight, cohesion, friction angle, one value read into nLeft that is not
            ' printed, m, and the calculation-method flag.
            For md = 1 To nColMax
                Input(nFileNum, s)


                Input(nFileNum, H)
                Input(nFileNum, gama)
                Input(nFileNum, c)
                Input(nFileNum, Fai)
                Input(nFileNum, nLeft)
                Input(nFileNum, m)
                Input(nFileNum, nFangshi)

                WriteSpace(4, False)
                For nWork = 0 To 7
                    If nWork = 0 Then
                        s1 = Format(md, "###0")
                        Col = 6
                    ElseIf nWork = 1 Then
                        s1 = Format(H, "###0.00")
                        Col = 10
                    ElseIf nWork = 2 Then
                        s1 = Format(gama, "###0.00")
                        Col = 12
                    ElseIf nWork = 3 Then
                        s1 = Format(c, "###0.00")
                        Col = 12
                    ElseIf nWork = 4 Then
                        s1 = Format(Fai, "###0.00")
                        Col = 12
                    ElseIf nWork = 5 Then
                        ' m uses the integer format "#####0", so 2500.7 prints as "2501", while
                        ' the other columns keep two decimals.
                        s1 = Format(m, "#####0")
                        Col = 12
                    ElseIf nWork = 6 Then
                        ' Only a flag value of 1 prints the separate water-soil method label; any
                        ' other value, including 0, prints the combined label.
                        If nFangshi = 1 Then
                            s1 = "水土分算"
                        Else
                            s1 = "水土合算"
                        End If
                        Col = 12
                    Else
                        s1 = s
                        Col = 16
                    End If
                    k = LenB(StrConv(s1, vbWide))
                    .InsertString(s1, False)
                    WriteSpace(Col - k, False)
                Next

                .InsertLineString("", False)
            Next
            .InsertString("———————————————————————————————", False)
            .InsertLineString("", False)
            .InsertString("表中：h为土层厚度(m),", False)
            Call PowerBmp.InsertLaDing(strPath, 3, False)
            .InsertString("为土重度(kN/m3),C为内聚力(kPa),", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("为内摩擦角(°)。", False)
            .InsertLineString("", False)

            '-----------------------
            '2.基本计算参数
            '-----------------------

            Input(nFileNum, nLeft)
            ' The value read just before into nLeft is overwritten by the next pair without being
            ' printed; only nRight, the water elevation inside the pit, appears here.
            Input(nFileNum, nRight)
            .InsertString("基坑内侧水标高" + Format(nRight, "###0.00") + "m。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("2.基本计算参数：", False)
            .InsertLineString("", False)




            ' The soil-top elevation and the pit-bottom elevation are the first basic parameters.
            Input(nFileNum, nLeft)
            Input(nFileNum, nRight)
            .InsertString("土层上部标高" + Format(nLeft, "###0.00") + "m，", False)
            .InsertString("基坑坑底标高" + Format(nRight, "###0.00") + "m，", False)
            .InsertLineString("", False)

            ' nMax is the support count. nMax support elevations follow and then nMax + 1
            ' calculation elevations. With nMax = 0 the support sentence ends right after its
            ' label, while one calculation elevation is still read and printed.
            Input(nFileNum, nMax) '支撑层数

            .InsertString("支撑分别设置在标高", False)
            For md = 1 To nMax

                Input(nFileNum, nLeft)
                .InsertString(Format(nLeft, "###0.00"), False)
                ' The separator changes on the last item so the list ends with "m处，" instead of
                ' "m、". For example, with three supports it reads "a、b、c处，".
                If md <> nMax Then
                    .InsertString("m、", False)
                Else
                    .InsertString("m处，", False)
                End If
            Next
            .InsertLineString("", False)

            .InsertString("计算标高分别为", False)
            For md = 1 To nMax + 1

                Input(nFileNum, nLeft)
                .InsertString(Format(nLeft, "###0.00"), False)
                If md <> nMax + 1 Then
                    .InsertString("m、", False)
                Else
                    .InsertString("m处。", False)
                End If
            Next
            .InsertLineString("", False)


            ' The next record holds the importance coefficient, followed by a triple of pile-top
            ' elevation, embedment depth and calculation width.
            Input(nFileNum, nLeft)
            .InsertString("侧壁重要性系数" + Format(nLeft, "###0.00") + "。", False)
            .InsertLineString("", False)

            Input(nFileNum, nLeft)
            Input(nFileNum, nRight)
            Input(nFileNum, W)
            .InsertString("桩墙顶标高" + Format(nLeft, "###0.00") + "m，", False)
            .InsertLineString("", False)
            .InsertString("桩墙嵌入深度" + Format(nRight, "###0.00") + "m，", False)
            .InsertLineString("", False)
            .InsertString("桩墙计算宽度" + Format(W, "###0.00") + "m。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The slope table reuses nColMax as its row count. Each row reads four values (height,
            ' width, angle and platform width) and prints them after the row number, using the
            ' same padding scheme as the soil table.
            Input(nFileNum, nColMax)
            For md = 0 To 4
                If md = 0 Then
                    s1 = "序号"
                    Col = 6
                ElseIf md = 1 Then
                    s1 = "坡高m"
                    Col = 12
                ElseIf md = 2 Then
                    s1 = "坡宽m"
                    Col = 12
                ElseIf md = 3 Then
                    s1 = "坡角°"
                    Col = 12
                ElseIf md = 4 Then
                    s1 = "平台宽m"
                    Col = 12
                End If
                iLen = LenB(StrConv(s1, vbWide))
                .InsertString(s1, False)
                WriteSpace(Col - iLen, False)
            Next
            .InsertLineString("", False)

            For k = 1 To nColMax
                Input(nFileNum, h_zhancheng)
                Input(nFileNum, p_zhanchaeng)
                Input(nFileNum, nLeft)
                Input(nFileNum, nRight)

                For md = 0 To 4
                    If md = 0 Then
                        s1 = Format(k, "###0")
                        Col = 6
                    ElseIf md = 1 Then
                        s1 = Format(h_zhancheng, "###0.00")
                        Col = 12
                    ElseIf md = 2 Then
                        s1 = Format(p_zhanchaeng, "###0.00")
                        Col = 12
                    ElseIf md = 3 Then
                        s1 = Format(nLeft, "###0.00")
                        Col = 12
                    ElseIf md = 4 Then
                        s1 = Format(nRight, "###0.00")
                        Col = 12
                    End If
                    iLen = LenB(StrConv(s1, vbWide))
                    .InsertString(s1, False)
                    WriteSpace(Col - iLen, False)
                Next
                .InsertLineString("", False)
            Next


            '-----------------------
            '3.地面载荷
            '-----------------------
            .InsertString("3.地面载荷：", False)
            .InsertLineString("", False)

            .InsertString("———————————————————————————————", False)
            .InsertLineString("", False)

            For md = 0 To 6
                If md = 0 Then
                    s1 = "序号"
                    Col = 6
                ElseIf md = 1 Then
                    s1 = "布置方式"
                    Col = 12
                ElseIf md = 2 Then
                    s1 = "作用区域"
                    Col = 12
                ElseIf md = 3 Then
                    s1 = "标高m"
                    Col = 12
                ElseIf md = 4 Then
                    s1 = "荷载值kPa"
                    Col = 12
                ElseIf md = 5 Then
                    s1 = "距基坑边线m"
                    Col = 12
                ElseIf md = 6 Then
                    s1 = "作用宽度m"
                    Col = 12
                End If
                iLen = LenB(StrConv(s1, vbWide))
                .InsertString(s1, False)
                WriteSpace(Col - iLen, False)
            Next
            .InsertLineString("", False)

            Dim nType As Integer
            Dim nRegion As Integer

            Dim nStd As Single, nBottomValue As Single
            Dim Label As Single
            Dim nD_KuanDu As Single

            ' The load record count includes one extra record. The loop prints only nColMax − 1
            ' rows, and the following six Input calls read and discard the final record so the
            ' file stays aligned. A count of 1 prints no rows but still consumes that one record.
            Input(nFileNum, nColMax)
            For k = 1 To nColMax - 1
                Input(nFileNum, nType)
                Input(nFileNum, nRegion)
                Input(nFileNum, nStd)
                Input(nFileNum, Label)
                Input(nFileNum, nBottomValue)
                Input(nFileNum, nD_KuanDu)
                For md = 0 To 6
                    If md = 0 Then
                        s1 = Format(k, "###0")
                        Col = 6
                    ElseIf md = 1 Then
                        ' nType 0 prints the uniform-load label and any other value prints the
                        ' local-load label. Distance and width are printed only when nType is
                        ' exactly 1, otherwise "--" is shown, so they are read but hidden for
                        ' uniform loads.
                        If nType = 0 Then
                            s1 = "均布荷载"
                        Else
                            s1 = "局部荷载"
                        End If
                        Col = 12
                    ElseIf md = 2 Then
                        ' Only nRegion 0 is labelled outside the pit; any other value is labelled
                        ' inside the pit.
                        If nRegion = 0 Then
                            s1 = "基坑外侧"
                        Else
                            s1 = "基坑内侧"
                        End If
                        Col = 12
                    ElseIf md = 3 Then
                        s1 = Format(nStd, "###0.00")
                        Col = 12
                    ElseIf md = 4 Then
                        s1 = Format(Label, "###0.00")
                        Col = 12
                    ElseIf md = 5 Then
                        If nType = 1 Then
                            s1 = Format(nBottomValue, "###0.00")
                        Else
                            s1 = "--"
                        End If
                        Col = 12
                    ElseIf md = 6 Then
                        If nType = 1 Then
                            s1 = Format(nD_KuanDu, "###0.00")
                        Else
                            s1 = "--"
                        End If
                        Col = 12
                    End If
                    iLen = LenB(StrConv(s1, vbWide))
                    .InsertString(s1, False)
                    WriteSpace(Col - iLen, False)
                Next
                .InsertLineString("", False)
            Next


            Input(nFileNum, nType)
            Input(nFileNum, nRegion)
            Input(nFileNum, nStd)
            Input(nFileNum, Label)
            Input(nFileNum, nBottomValue)
            Input(nFileNum, nD_KuanDu)

            .InsertString("———————————————————————————————", False)
            .InsertLineString("", False)
            ' The flag after the load table decides whether a conversion block follows. If nType
            ' is not 1, no further values are read from the results file here.
            Input(nFileNum, nType)
            If nType = 1 Then
                .InsertString("将桩顶标高以上的土压力转换为均布荷载：", False)
                .InsertLineString("", False)
                Input(nFileNum, T_num)
                .InsertString("Q=", False)
                ' Prints T_num thickness × unit-weight terms joined by "+", followed by the stored
                ' total. For example, pairs (1.5, 18) and (2.0, 19) print
                ' "Q=1.50×18.00+2.00×19.00=65.00kN/m". The total is read from the file and not
                ' summed here.
                For md = 1 To T_num
                    Input(nFileNum, h_zhancheng)
                    Input(nFileNum, nStd)
                    If md <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(h_zhancheng, "###0.00"), False)
                    .InsertString("×" + Format(nStd, "###0.00"), False)
                Next
                Input(nFileNum, nStd)
                .InsertString("=" + Format(nStd, "###0.00") + "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False)
            End If

            ' From here on the values come from the water-layer file. The leading string only
            ' advances that file; next come two elevations and then unit weight and thickness.
            Input(nFileNum_Gao, d_SW)


            Input(nFileNum_Gao, T1)
            Input(nFileNum_Gao, T2)
            .InsertString("4.水层计算参数：", False)
            .InsertLineString("", False)
            .InsertString("水层上标高为" + Format(T1, "###0.00"), False)
            .InsertString("m，下标高为" + Format(T2, "###0.00") + "m。", False)
            .InsertLineString("", False)

            Input(nFileNum_Gao, T1)
            Input(nFileNum_Gao, T2)
            .InsertString("水层重度为" + Format(T1, "###0.00") + "kN/m", False)
            Call WriteUpNote(3, False)
            .InsertString("；水层厚度为" + Format(T2, "###0.00") + "m。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


            ' The wave flag chooses how much more is read. With 1, five values follow: wave
            ' length, wave height, period, force and moment. With 0, only a message is written.
            ' Any other value writes nothing and reads nothing more, which the water file must
            ' match.
            Input(nFileNum_Gao, T3)
            If T3 = 1 Then
                .InsertString("钢板桩围堰设计计算中考虑波浪力的影响！", False)
                .InsertLineString("", False)
                Input(nFileNum_Gao, T1)
                Input(nFileNum_Gao, T2)
                Input(nFileNum_Gao, D_Long)
                Input(nFileNum_Gao, D_Width)
                Input(nFileNum_Gao, W)
                .InsertString("波浪浪长为" + Format(T1, "###0.00") + " m；", False)
                .InsertLineString("", False)
                .InsertString("波浪浪高为" + Format(T2, "###0.00") + " m；", False)
                .InsertLineString("", False)
                .InsertString("波浪周期为" + Format(D_Long, "###0.00") + " s；", False)
                .InsertLineString("", False)


                .InsertString("波浪对钢板桩作用力为" + Format(D_Width, "###0.00") + " kN/m；", False)
                .InsertLineString("", False)

                .InsertString("波浪对钢板桩用弯矩(相对水土界面处)为" + Format(W, "###0.00") + " kN.m/m；", False)
                .InsertLineString("", False)

            ElseIf T3 = 0 Then
                .InsertString("钢板桩围堰设计计算中不考虑波浪力的影响！", False)
                .InsertLineString("", False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the heading sentence for one stage from the results file. It reads a leading string
    ''' and the excavation depth; for stages after the first it also reads a support count and that
    ''' many support elevations. Stage 1 reads no support list, and the file layout must follow the
    ''' same rule.
    ''' </summary>
    Private Sub Write_BaseValue(ByVal nFileNum As Integer, ByVal nStep As Int16)
        Dim s1 As String = ""

        Dim nLeft As Single, ts As String = ""
        Dim M As Int16, nMax As Int16

        ' Heading prefixes exist only for stages 1 to 10. For a larger nStep, s1 stays empty and
        ' the heading starts directly with the depth text.
        If nStep = 1 Then
            s1 = "一、第一阶段,"
        ElseIf nStep = 2 Then
            s1 = "二、第二阶段,"
        ElseIf nStep = 3 Then
            s1 = "三、第三阶段,"
        ElseIf nStep = 4 Then
            s1 = "四、第四阶段,"
        ElseIf nStep = 5 Then
            s1 = "五、第五阶段,"
        ElseIf nStep = 6 Then
            s1 = "六、第六阶段,"
        ElseIf nStep = 7 Then
            s1 = "七、第七阶段,"
        ElseIf nStep = 8 Then
            s1 = "八、第八阶段,"
        ElseIf nStep = 9 Then
            s1 = "九、第九阶段,"
        ElseIf nStep = 10 Then
            s1 = "十、第十阶段,"
        End If

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)


            Input(nFileNum, ts)
            Input(nFileNum, nLeft)
            .InsertString(s1 + "挖土深" + Format(nLeft, "###0.00") + "m，", False)
            If nStep = 1 Then

                .InsertString("挡土桩(墙)呈悬臂状,计算过程如下：", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, nMax)
                .InsertString("支撑分别设置在标高", False)
                For M = 1 To nMax
                    Input(nFileNum, nLeft)
                    .InsertString(Format(nLeft, "###0.00"), False)
                    If M <> nMax Then
                        .InsertString("m、", False)
                    Else
                        .InsertString("m处，", False)
                    End If
                Next
                .InsertString("计算过程如下：", False)
                .InsertLineString("", False)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the active earth-pressure section for one stage. For each soil layer it prints two
    ''' lines, one for the top and one for the bottom of the layer. Each line shows a bracket of
    ''' load terms times the active coefficient expression, then the stored result divided by a
    ''' factor and, when that factor is not about 1, the scaled result. All numbers shown come from
    ''' the file; the formula text only echoes them.
    ''' </summary>
    Private Sub Write_Ea_Press(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nNum_top As Int16
        Dim nNum_bottom As Int16

        Dim T1 As Single, T2 As Single
        Dim M As Int16, nLineCount As Int16

        Dim ts As String = ""
        Dim Frac As Single

        Dim q0 As Single, y0 As Single, p0 As Single
        Dim e0 As Single, n_Ea As Single

        Dim e1 As Single
        Dim c As Single, Fai As Single
        Dim nStep As Int16, T As Int16, k As Int16

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            SetBlackBold(False)
            .InsertString("2.作用在桩(墙)的主动土压力分布：", False)
            .InsertLineString("", False)
            SetDefault(False)

            Call Input(nFileNum, ts)

            ' nNum_bottom is the number of layers written in this section. The passive section
            ' later continues layer numbering from its own count.
            Call Input(nFileNum, nNum_bottom)

            ' n_Ea and e1 are reused several times. Here they hold the layer's top and bottom
            ' elevations; later n_Ea holds each term's multiplier and finally the stored pressure,
            ' and e1 holds a constant term.
            For M = 1 To nNum_bottom
                Call Input(nFileNum, n_Ea)
                Call Input(nFileNum, e1)

                .InsertString("第" + Format(M, "###0") + "层土上部标高", False)
                .InsertString(Format(n_Ea, "###0.00") + "m，下部标高", False)
                .InsertString(Format(e1, "###0.00") + "m", False)
                .InsertLineString("", False)

                ' Each pass reads a fixed block of twelve values. The last of them, nNum_top, is
                ' the number of product terms that follow as pairs, then the stored pressure. The
                ' loop must read all of them, even the ones that are only printed conditionally.
                For T = 1 To 2
                    Call Input(nFileNum, k)
                    Call Input(nFileNum, q0)
                    Call Input(nFileNum, T2)
                    Call Input(nFileNum, Frac)
                    Call Input(nFileNum, p0)
                    Call Input(nFileNum, y0)
                    Call Input(nFileNum, e1)
                    Call Input(nFileNum, c)
                    Call Input(nFileNum, Fai)
                    Call Input(nFileNum, e0)
                    Call Input(nFileNum, T1)
                    Call Input(nFileNum, nNum_top)

                    .InsertString("E", False)
                    If T = 1 Then
                        Call WriteDownNote("a" + Format(M, "###0") + "上", False)
                    Else
                        Call WriteDownNote("a" + Format(M, "###0") + "下", False)
                    End If

                    .InsertString(" = (", False)

                    ' Starts a line-wrap counter. It rises by one per term, so after every fifth
                    ' term a new line is begun and indented by 12. For example, seven terms print
                    ' five on the first line and two on the next.
                    nLineCount = 1
                    For nStep = 1 To nNum_top
                        Call Input(nFileNum, n_Ea)
                        Call Input(nFileNum, q0)
                        If nStep <> 1 Then
                            .InsertString("+", False)
                        End If
                        .InsertString(Format(q0, "###0.00") + "×", False)
                        .InsertString(Format(n_Ea, "###0.00"), False)

                        nLineCount = nLineCount + 1
                        If nLineCount > 5 Then
                            .InsertLineString("", False)
                            WriteSpace(12, False)
                            nLineCount = 1
                        End If
                    Next

                    ' The constant term y0 + e1 is added only when it exceeds 0.01. A sum of 0 or
                    ' anything smaller leaves it out of the bracket.
                    If y0 + e1 > 0.01 Then
                        .InsertString("+" + Format(y0 + e1, "###0.00"), False)
                    End If

                    .InsertString(")×tg", False)
                    Call WriteUpNote("2", False)
                    .InsertString("(45-" + Format(Fai, "###0.00") + "/2)", False)
                    .InsertString("-2×" + Format(c, "###0.00") + "×tg", False)
                    .InsertString("(45-" + Format(Fai, "###0.00") + "/2)", False)

                    ' k = 1 adds two further water terms after the coefficient expression. Their
                    ' operands are e0, T2/10 shown against 10.0, p0 and Frac; any other value of k
                    ' shows only the soil part.
                    If k = 1 Then
                        .InsertString("+" + Format(e0, "###0.00"), False)
                        .InsertString("×" + Format(T2 / 10.0, "###0.00"), False)
                        .InsertString("×10.0", False)
                        .InsertString("-" + Format(e0, "###0.00"), False)
                        .InsertString("×" + Format(p0, "###0.00"), False)
                        .InsertString("×10.0×tg", False)
                        Call WriteUpNote("2", False)
                        .InsertString("(45-" + Format(Frac, "###0.00") + "/2)", False)
                    End If
                    .InsertLineString("", False)

                    ' The stored pressure is divided by the factor T1 for display. For example,
                    ' n_Ea 24 with T1 1.2 prints "= 20.00". T1 must not be 0.
                    Call Input(nFileNum, n_Ea)
                    WriteSpace(12, False)
                    .InsertString(" = " + Format(n_Ea / T1, "###0.00") + "kN/m", False)
                    Call WriteUpNote("2", False)
                    ' A negative pressure is printed as computed with a take-zero note, and then
                    ' set to 0. The scaled line below therefore shows 0.00 × T1 = 0.00 for that
                    ' case.
                    If n_Ea < 0 Then
                        .InsertString("(取0.0)", False)
                    End If
                    .InsertLineString("", False)
                    If n_Ea < 0 Then
                        n_Ea = 0
                    End If

                    ' The scaled line is shown only when T1 falls outside 0.99 to 1.01. With T1
                    ' 1.2 and n_Ea 24 it reads "=20.00×1.20=24.00kN/m".
                    If T1 < 0.99 Or T1 > 1.01 Then
                        .InsertString("E", False)
                        If T = 1 Then
                            Call WriteDownNote("a" + Format(M, "###0") + "上", False)
                        Else
                            Call WriteDownNote("a" + Format(M, "###0") + "下", False)
                        End If
                        .InsertString("=" + Format(n_Ea / T1, "###0.00"), False)
                        .InsertString("×" + Format(T1, "###0.00"), False)
                        .InsertString("=" + Format(n_Ea, "###0.00") + "kN/m", False)
                        .InsertLineString("", False)
                    End If
                Next
            Next

        End With

    End Sub
    ''' <summary>
    ''' Writes the passive earth-pressure section in the same pattern as the active one. The
    ''' coefficient expression uses 45+φ/2 and a plus sign before the cohesion term, and the
    ''' per-line layout differs. Layer numbers continue after the active layers, so the section
    ''' reads both counts first.
    ''' </summary>
    Private Sub Write_Ep_Press(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim e0 As Single, p As Single, q0 As Single, e1 As Single
        Dim n_Ep As Single

        Dim i As Int16, j As Int16, nStep As Int16, k As Int16, ts As String = ""
        Dim Frac As Single, nNum_top As Int16, nNum_bottom As Int16

        Dim nDshu As Integer, T1 As Single, T2 As Single
        Dim c As Single, Fai As Single
        Dim nFlag As Int16

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            Call Input(nFileNum, ts)
            Call Input(nFileNum, nNum_bottom)
            ' nNum_bottom is used only to offset the printed layer number. nNum_top is the number
            ' of passive layers that follow; for example, 3 active layers make the first passive
            ' layer "第4层".
            Call Input(nFileNum, nNum_top)

            SetBlackBold(False)
            .InsertString("3.作用在桩(墙)的被动土压力分布：", False)
            .InsertLineString("", False)
            SetDefault(False)


            For nStep = 1 To nNum_top
                Call Input(nFileNum, e0)
                Call Input(nFileNum, p)

                .InsertString("第" + Format(nStep + nNum_bottom, "###0") + "层土上部标高", False)
                .InsertString(Format(e0, "###0.00") + "m，下部标高", False)
                .InsertString(Format(p, "###0.00") + "m", False)
                .InsertLineString("", False)

                ' Each pass reads ten values before the product pairs. T1 is read only to keep the
                ' file position and is never shown. nDshu gives the number of (e0, p) pairs,
                ' printed as p × e0.
                For k = 1 To 2
                    Call Input(nFileNum, nFlag)
                    Call Input(nFileNum, T1)
                    Call Input(nFileNum, q0)
                    Call Input(nFileNum, e1)
                    Call Input(nFileNum, n_Ep)
                    Call Input(nFileNum, c)
                    Call Input(nFileNum, Fai)
                    Call Input(nFileNum, Frac)
                    Call Input(nFileNum, T2)
                    Call Input(nFileNum, nDshu)


                    .InsertString("E", False)
                    If k = 1 Then
                        Call WriteDownNote("p" + Format(nStep + nNum_bottom, "###0") + "上", False)
                    Else
                        Call WriteDownNote("p" + Format(nStep + nNum_bottom, "###0") + "下", False)
                    End If
                    .InsertString(" = (", False)

                    i = 1
                    For j = 1 To nDshu
                        Call Input(nFileNum, e0)
                        Call Input(nFileNum, p)
                        If j <> 1 Then
                            .InsertString("+", False)
                        End If
                        .InsertString(Format(p, "###0.00") + "×", False)
                        .InsertString(Format(e0, "###0.00"), False)

                        i = i + 1
                        If i > 5 Then
                            .InsertLineString("", False)
                            WriteSpace(12, False)
                            i = 1
                        End If
                    Next

                    ' nFlag = 1 puts a negative water term inside the bracket and a matching
                    ' positive term after the coefficient expression. Both use Frac and q0/10
                    ' shown against 10.0, so the same stored operands appear twice.
                    If nFlag = 1 Then
                        .InsertString("-" + Format(Frac, "###0.00"), False)
                        .InsertString("×" + Format(q0 / 10.0, "###0.00"), False)
                        .InsertString("×10.0", False)
                    End If

                    ' As in the active section, the constant term appears only when it exceeds
                    ' 0.01.
                    If e1 + n_Ep > 0.01 Then
                        .InsertString("+" + Format(e1 + n_Ep, "###0.00"), False)
                    End If
                    .InsertString(")×tg", False)
                    Call WriteUpNote("2", False)
                    .InsertString("(45+" + Format(Fai, "###0.00") + "/2)", False)
                    .InsertString("+2×" + Format(c, "###0.00") + "×tg", False)
                    .InsertString("(45+" + Format(Fai, "###0.00") + "/2)", False)

                    If nFlag = 1 Then
                        .InsertString("+" + Format(Frac, "###0.00"), False)
                        .InsertString("×" + Format(q0 / 10.0, "###0.00"), False)
                        .InsertString("×10.0", False)
                    End If

                    .InsertLineString("", False)

                    ' The stored passive pressure is divided by T2 for display, clamped to 0 after
                    ' printing when negative, and shown scaled by T2 only when T2 lies outside
                    ' 0.99 to 1.01.
                    Call Input(nFileNum, n_Ep)
                    WriteSpace(12, False)
                    .InsertString(" = " + Format(n_Ep / T2, "###0.00") + "kN/m", False)
                    Call WriteUpNote("2", False)
                    If n_Ep < 0 Then
                        .InsertString("(取0.0)", False)
                    End If
                    .InsertLineString("", False)

                    If n_Ep < 0 Then
                        n_Ep = 0
                    End If
                    If T2 < 0.99 Or T2 > 1.01 Then
                        .InsertString("E", False)
                        If k = 1 Then
                            Call WriteDownNote("p" + Format(nStep + nNum_bottom, "###0") + "上", False)
                        Else
                            Call WriteDownNote("p" + Format(nStep + nNum_bottom, "###0") + "下", False)
                        End If
                        .InsertString("=" + Format(n_Ep / T2, "###0.00"), False)
                        .InsertString("×" + Format(T2, "###0.00"), False)
                        .InsertString("=" + Format(n_Ep, "###0.00") + "kN/m", False)
                        .InsertLineString("", False)
                    End If
                Next k
            Next
        End With
    End Sub
    ''' <summary>
    ''' Writes the section for the depth d below the pit bottom at which the net earth pressure
    ''' becomes zero. It prints the difference coefficient B and then d as a sum of terms, followed
    ''' by an optional adjusted value. Every result is read from the file, so the printed operands
    ''' and results match only as far as the file does.
    ''' </summary>
    Private Sub Write_P0_Press(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim q0 As Single, y0 As Single, p0 As Single, e1 As Single, Frac As Single
        Dim d As Single, Bm As Single, T2 As Single

        Dim nNum As Int16, nStep As Int16, nP As Int16
        Dim ts As String = ""

        With frmTestMyControl.MyRechTxt1


            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("4.土压力为零点距离坑底距离d的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' After the leading string come four pressure values, the divisor d, and B. They are
            ' printed as B = ((q0−p0)−(e1−Frac))/d = Bm.
            Call Input(nFileNum, ts)
            Call Input(nFileNum, q0)
            Call Input(nFileNum, p0)
            Call Input(nFileNum, e1)
            Call Input(nFileNum, Frac)
            Call Input(nFileNum, d)

            Call Input(nFileNum, Bm)
            .InsertString("桩的被动、主动土压力差值系数为：", False)
            .InsertLineString("", False)
            .InsertString("B = ((", False)
            .InsertString(Format(q0, "###0.00") + "-", False)
            .InsertString(Format(p0, "###0.00") + ")-(", False)
            .InsertString(Format(e1, "###0.00") + "-", False)
            .InsertString(Format(Frac, "###0.00") + "))/", False)
            .InsertString(Format(d, "###0.00") + "=", False)
            .InsertString(Format(Bm, "###0.00") + "kN/m", False)
            Call WriteUpNote("3", False)
            .InsertLineString("", False)

            ' nNum terms follow, each with a kind flag and three values. Kind 1 prints y0 alone;
            ' any other kind prints (Frac−T2)/y0. Terms are joined by "+", with none after the
            ' last.
            Call Input(nFileNum, nNum)
            .InsertString("d = ", False)
            For nStep = 1 To nNum
                Call Input(nFileNum, nP)
                Call Input(nFileNum, y0)
                Call Input(nFileNum, Frac)
                Call Input(nFileNum, T2)
                If nP = 1 Then
                    .InsertString(Format(y0, "###0.00"), False)
                Else
                    .InsertString("(" + Format(Frac, "###0.00") + "-", False)
                    .InsertString(Format(T2, "###0.00") + ")/", False)
                    .InsertString(Format(y0, "###0.00"), False)
                End If
                If nStep <> nNum Then
                    .InsertString("+", False)
                End If
            Next
            ' Bm is reused for the stored value of d.
            Call Input(nFileNum, Bm)

            .InsertString(" = " + Format(Bm, "###0.00") + "m", False)
            .InsertLineString("", False)
            ' A final flag and value close the section. Only flag 1 prints the sentence saying the
            ' zero point was set to the given d; otherwise the pair is read and dropped.
            Call Input(nFileNum, nP)
            Call Input(nFileNum, Bm)
            If nP = 1 Then
                .InsertString("土压力为0点指定调整为坑底以下d = " + Format(Bm, "###0.00") + "m。", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes the moment of the earth pressure above point D about D as a sum of rectangle and
    ''' triangle parts. Each record reads seven values whose meaning depends on the type code V_h
    ''' (1, 2 or 3), and the stored total is printed last. Write_Book calls Write_PressTu before
    ''' this method, so the file must hold the resultant record before the moment record.
    ''' </summary>
    Private Sub Write_WanJu1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim M As Int16
        Dim Num As Int16, ts As String = ""

        Dim Eat As Single
        Dim H4 As Single
        Dim T1 As Single
        Dim T2 As Single
        Dim T3 As Single
        Dim T4 As Single
        Dim V_h As Single


        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, ts)
            Call Input(nFileNum, Num)
            .InsertString("D点以上土压力对D点的力矩(梯形转为矩形与三角形计算)：", False)
            .InsertLineString("", False)
            .InsertString("M", False)
            Call WriteDownNote("a", False)
            .InsertString(" = ", False)

            ' Each row is written on its own line. Rows after the first are indented by 13 spaces,
            ' and a "+" ends every row except the last. A V_h value other than 1, 2 or 3 writes
            ' only an empty line but still consumes its seven values.
            For M = 1 To Num
                Call Input(nFileNum, V_h)
                Call Input(nFileNum, Eat)
                Call Input(nFileNum, T4)
                Call Input(nFileNum, H4)
                Call Input(nFileNum, T1)
                Call Input(nFileNum, T2)
                Call Input(nFileNum, T3)

                If V_h = 1 Then
                    If M <> 1 Then
                        WriteSpace(13, False)
                    End If

                    ' Type 1: a rectangle part Eat×T2×(T3+T2/2.0), shown only when Eat exceeds
                    ' 0.001, plus a triangle part (H4−Eat)×T2/2.0×(T3+T2/3.0). For example, Eat
                    ' 10, T2 2, T3 1 and H4 14 print
                    ' 10.00×2.00×(1.00+2.00/2.0)+(14.00−10.00)×2.00/2.0×(1.00+2.00/3.0).
                    If Eat > 0.001 Then
                        .InsertString(Format(Eat, "###0.00") + "×", False)
                        .InsertString(Format(T2, "###0.00") + "×(", False)
                        .InsertString(Format(T3, "###0.00") + "+", False)
                        .InsertString(Format(T2, "###0.00") + "/2.0)+", False)
                    End If

                    .InsertString("(" + Format(H4, "###0.00") + "-", False)
                    .InsertString(Format(Eat, "###0.00") + ")×", False)
                    .InsertString(Format(T2, "###0.00") + "/2.0×(", False)
                    .InsertString(Format(T3, "###0.00") + "+" + Format(T2, "###0.00") + "/3.0)", False)
                    If M <> Num Then
                        .InsertString("+", False)
                    End If

                ElseIf V_h = 2 Then
                    If M <> 1 Then
                        WriteSpace(13, False)
                    End If
                    ' Type 2: a rectangle of height Eat−T4 plus a triangle of height H4−T1−Eat+T4,
                    ' with arms T3+T2/2.0 and T3+T2/3.0.
                    .InsertString("(" + Format(Eat, "###0.00") + "-", False)
                    .InsertString(Format(T4, "###0.00") + ")×", False)
                    .InsertString(Format(T2, "###0.00") + "×(", False)
                    .InsertString(Format(T3, "###0.00") + "+" + Format(T2, "###0.00") + "/2.0)+(", False)
                    .InsertString(Format(H4, "###0.00") + "-", False)
                    .InsertString(Format(T1, "###0.00") + "-", False)
                    .InsertString(Format(Eat, "###0.00") + "+", False)
                    .InsertString(Format(T4, "###0.00") + ")×", False)
                    .InsertString(Format(T2, "###0.00") + "/2.0×(", False)
                    .InsertString(Format(T3, "###0.00") + "+" + Format(T2, "###0.00") + "/3.0)", False)
                    If M <> Num Then
                        .InsertString("+", False)
                    End If

                ElseIf V_h = 3 Then
                    If M <> 1 Then
                        WriteSpace(13, False)
                    End If
                    ' Type 3: a triangle only, of height Eat−T4, with arm T3+H4−T2/3.0.
                    .InsertString("(" + Format(Eat, "###0.00") + "-", False)
                    .InsertString(Format(T4, "###0.00") + ")×", False)
                    .InsertString(Format(T2, "###0.00") + "/2.0×(", False)
                    .InsertString(Format(T3, "###0.00") + "+", False)
                    .InsertString(Format(H4, "###0.00") + "-", False)
                    .InsertString(Format(T2, "###0.00") + "/3.0)", False)
                    If M <> Num Then
                        .InsertString("+", False)
                    End If
                End If
                .InsertLineString("", False)
            Next

            ' T1 is reused for the stored total moment, printed per metre of wall.
            Call Input(nFileNum, T1)
            WriteSpace(10, False)
            .InsertString(" = " + Format(T1, "###0.00") + "kN.m/m", False)
            .InsertLineString("", False)
        End With


    End Sub
    ''' <summary>
    ''' Writes the resultant of the earth pressure above point D as a sum of trapezoid or triangle
    ''' areas. Each record holds a type code and five values; the stored total closes the section. A
    ''' newline is written only when a record actually printed something.
    ''' </summary>
    Private Sub Write_PressTu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ts As String = ""
        Dim Num As Int16

        Dim M As Int16, T3 As Int16
        Dim V_h As Single, Eat As Single, H1 As Single, T1 As Single
        Dim H2 As Single
        Dim Sum As Single

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, ts)
            Call Input(nFileNum, Num)

            SetBlackBold(False)
            .InsertString("5.D点以上土压力对D点的力矩与合力计算：", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertString("D点以上土压力对桩(墙)土压力的合力：", False)
            .InsertLineString("", False)

            .InsertString("E", False)
            Call WriteDownNote("a", False)
            .InsertString(" = ", False)

            For M = 1 To Num
                ' T3 marks whether this record wrote text. It is reset for each record so a
                ' skipped record adds no empty line.
                T3 = 0
                Call Input(nFileNum, V_h)
                Call Input(nFileNum, Eat)
                Call Input(nFileNum, T1)
                Call Input(nFileNum, H1)
                Call Input(nFileNum, Sum)
                Call Input(nFileNum, H2)

                If V_h = 1 Then
                    ' Type 1 records are printed only when Eat + H1 exceeds 0.001, as
                    ' (Eat+H1)×H2/2.0. A record with zero pressure at both ends is skipped
                    ' entirely, and its indent is skipped too.
                    If Eat + H1 > 0.001 And M <> 1 Then
                        WriteSpace(13, False)
                    End If
                    If Eat + H1 > 0.001 Then
                        .InsertString("(" + Format(Eat, "###0.00") + "+", False)
                        .InsertString(Format(H1, "###0.00") + ")×", False)
                        .InsertString(Format(H2, "###0.00") + "/2.0", False)
                        If M <> Num Then
                            .InsertString("+", False)
                        End If
                        T3 = 1
                    End If
                ElseIf V_h = 2 Then
                    If M <> 1 Then
                        WriteSpace(13, False)
                    End If
                    ' Type 2 prints (Eat−T1+H1−Sum)×H2/2.0; type 3 prints (Eat−T1)×H2/2.0. Both
                    ' always print.
                    .InsertString("(" + Format(Eat, "###0.00") + "-", False)
                    .InsertString(Format(T1, "###0.00") + "+", False)
                    .InsertString(Format(H1, "###0.00") + "-", False)
                    .InsertString(Format(Sum, "###0.00") + ")×", False)
                    .InsertString(Format(H2, "###0.00") + "/2.0", False)
                    If M <> Num Then
                        .InsertString("+", False)
                    End If
                    T3 = 1

                ElseIf V_h = 3 Then
                    If M <> 1 Then
                        WriteSpace(13, False)
                    End If
                    .InsertString("(" + Format(Eat, "###0.00") + "-", False)
                    .InsertString(Format(T1, "###0.00") + ")×", False)
                    .InsertString(Format(H2, "###0.00") + "/2.0", False)
                    If M <> Num Then
                        .InsertString("+", False)
                    End If
                    T3 = 1
                End If
                If T3 = 1 Then
                    .InsertLineString("", False)
                End If
            Next

            Call Input(nFileNum, T1)
            WriteSpace(10, False)
            .InsertString(" = " + Format(T1, "###0.00") + "kN/m", False)
            .InsertLineString("", False)
        End With

    End Sub
    ''' <summary>
    ''' Writes the stage-1 (cantilever) embedment section. It first prints the lever arm y =
    ''' moment/resultant, then reads a case code nE that selects one of several report forms. Each
    ''' form reads its own fixed set of values and must match the file. Only the nE = 1 form
    ''' computes anything here: the four coefficients of the quartic in t.
    ''' </summary>
    Private Sub Write_YY(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim Lt As Single
        Dim H1 As Single, H2 As Single, H3 As Single, Jf_Stop As Single
        Dim q0 As Single, y0 As Single, p0 As Single, H0 As Single
        Dim e0 As Single, Eao As Single, e1 As Single, Eap As Single
        Dim e2 As Single, Ep As Single, Eat As Single
        Dim T2 As Single, T4 As Single
        Dim c As Single, c1 As Single, c2 As Single, c3 As Single, Fai As Single
        Dim cp As Single, Frac As Single, Wc0 As Single
        Dim Z As Single, Zhjs_m As Int16
        Dim Choise As Int16, Wp As Single, L1 As Single
        Dim M As Int16

        Dim ts As String = ""
        Dim nE As Int16

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            Call Input(nFileNum, ts)
            SetBlackBold(False)
            .InsertString("6.悬臂桩嵌入D点以下距离t的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)


            .InsertString("合力E", False)
            Call WriteDownNote("a", False)
            .InsertString("到D点的距离：", False)
            .InsertLineString("", False)

            ' Wp, Eat and Fai are read in the order moment, resultant, arm and printed as y =
            ' Wp/Eat = Fai. The quotient is taken from the file, not computed.
            Call Input(nFileNum, Wp)
            Call Input(nFileNum, Eat)
            Call Input(nFileNum, Fai)

            .InsertString("y = ", False)
            .InsertString(Format(Wp, "###0.00") + "/" + Format(Eat, "###0.00"), False)
            .InsertString(" = " + Format(Fai, "###0.00") + "m", False)
            .InsertLineString("", False)

            ' Each case below re-reads nE from the file after its first value. The inner tests
            ' therefore use a second flag, not the case code that chose the branch.
            Call Input(nFileNum, nE)


            If nE = 0 Then 'D点不等于零
                Call Input(nFileNum, Lt)
                .InsertString("根据规范4.1.1条得到桩(墙)需要的总长度为", False)
                .InsertString(Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                ' When the second flag is below 2 and the embedment H0 is less than 0.3 × q0, a
                ' minimum length is printed as y0 + 0.3 × q0. For example, q0 10, H0 2.5 and y0 12
                ' give "L = 12.00+0.3×10.00=15.00m". This line is report text only; no value is
                ' changed.
                If nE < 2 And H0 < 0.3 * q0 Then
                    WriteSpace(4, False)
                    .InsertString("考虑到规范的要求当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                    .InsertLineString("", False)
                    .InsertString("L = " + Format(y0, "###0.00") + "+0.3×", False)
                    .InsertString(Format(q0, "###0.00") + "=", False)
                    .InsertString(Format(y0 + 0.3 * q0, "###0.00") + "m", False)
                    .InsertLineString("", False)
                End If

            ElseIf nE = 2 Then
                ' Case 2 prints the stored embedment depth and then a range of 1.1 to 1.3 times H0
                ' for depth. It adds y0 to those bounds for the total length; for example, H0 4
                ' and y0 10 give 14.40m~15.20m.
                Call Input(nFileNum, Lt)
                .InsertString("根据规范B.0.2条得到桩(墙)需要的入土深度为", False)
                .InsertString(Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)


                .InsertString("根据规范C.0.2.5条得到桩(墙)需要的入土深度为", False)
                .InsertString("(1.1~1.3)×" + Format(H0, "###0.00") + "=", False)
                .InsertString(Format(1.1 * H0, "###0.00") + "m~", False)
                .InsertString(Format(1.3 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

                .InsertString("根据规范C.0.2.5条得到桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + 1.1 * H0, "###0.00") + "m~", False)
                .InsertString(Format(y0 + 1.3 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 3 Then     'M < 10

                ' Case 3 prints H0 as the depth below D and y0 + Lt + 1.2 × H0 as the total
                ' length. For example, y0 8, Lt 1.5 and H0 3 give 13.10m. Case 4 uses the same
                ' arithmetic with different wording.
                Call Input(nFileNum, Lt)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                .InsertString("根据规范得到桩(墙)需要的D点以下深度为", False)
                .InsertString(Format(H0, "###0.00") + "m", False)
                .InsertLineString("", False)
                .InsertString("根据规范得到桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + Lt + 1.2 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 4 Then     'M >= 10
                Call Input(nFileNum, Lt)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                .InsertString("桩(墙)需要的D点以下深度为", False)
                .InsertString(Format(H0, "###0.00") + "m", False)
                .InsertLineString("", False)
                .InsertString("桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + Lt + 1.2 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 5 Then

                ' Case 5 prints the stored total length directly, then applies the same 0.3 × q0
                ' minimum check as case 0.
                Call Input(nFileNum, Lt)
                .InsertString("桩(墙)需要的总长度为", False)
                .InsertString(Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                If nE < 2 And H0 < 0.3 * q0 Then
                    .InsertString("当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                    .InsertLineString("", False)
                    .InsertString("L = " + Format(y0, "###0.00") + "+0.3×", False)
                    .InsertString(Format(q0, "###0.00") + "=", False)
                    .InsertString(Format(y0 + 0.3 * q0, "###0.00") + "m", False)
                    .InsertLineString("", False)
                End If

            ElseIf nE = 1 Then

                ' Case 1: the full derivation. It prints the active and then the passive pressure
                ' at point D, each followed by the stored result, and then builds and prints the
                ' quartic in t from sixteen further values.
                .InsertLineString("", False)
                .InsertString("D点处桩(墙)的主动土压力(不计地面荷载)：", False)
                .InsertLineString("", False)

                ' Zhjs_m = 1 adds the water terms that use cp, e2/10 (shown against 10.0), e0 and
                ' H3 to the active expression. Ep is read here only to keep the file position.
                Call Input(nFileNum, Zhjs_m)

                Call Input(nFileNum, Ep)
                Call Input(nFileNum, e2)
                Call Input(nFileNum, H3)
                Call Input(nFileNum, e0)
                Call Input(nFileNum, Eap)
                Call Input(nFileNum, e1)
                Call Input(nFileNum, c)
                Call Input(nFileNum, Fai)
                Call Input(nFileNum, cp)
                Call Input(nFileNum, Eao)

                ' Choise is the number of product terms that follow, each printed as y0 × q0.
                Call Input(nFileNum, Choise)


                .InsertString("E", False)
                Call WriteDownNote("aD", False)
                .InsertString(" = (", False)

                ' nE now serves as a has-content flag. It is set by any product term or by a
                ' constant above 0.01; if neither appears, "0.0" is written so the bracket is
                ' never empty.
                nE = 0
                For M = 1 To Choise
                    Call Input(nFileNum, q0)
                    Call Input(nFileNum, y0)
                    If M <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(y0, "###0.00") + "×", False)
                    .InsertString(Format(q0, "###0.00"), False)
                    nE = 1
                Next

                If Eap + e1 > 0.01 Then
                    .InsertString("+" + Format(Eap + e1, "###0.00"), False)
                    nE = 1
                End If
                If nE = 0 Then
                    .InsertString("0.0", False)
                End If

                .InsertString(")×tg", False)
                Call WriteUpNote("2", False)
                .InsertString("(45-" + Format(Fai, "###0.00") + "/2)", False)
                .InsertString("-2×" + Format(c, "###0.00") + "×tg", False)
                .InsertString("(45-" + Format(Fai, "###0.00") + "/2)", False)

                If Zhjs_m = 1 Then

                    .InsertString("+" + Format(cp, "###0.00"), False)
                    .InsertString("×" + Format(e2 / 10.0, "###0.00"), False)
                    .InsertString("×10.0", False)
                    .InsertString("-" + Format(cp, "###0.00"), False)
                    .InsertString("×" + Format(e0, "###0.00"), False)
                    .InsertString("×10.0×tg", False)
                    Call WriteUpNote("2", False)
                    .InsertString("(45-" + Format(H3, "###0.00") + "/2)", False)
                End If

                .InsertLineString("", False)


                ' The stored active pressure at D is divided by Eao for display. A negative value
                ' is flagged, then clamped to 0, and the scaled line appears only when Eao lies
                ' outside 0.99 to 1.01. Eao must not be 0.
                Call Input(nFileNum, q0)
                WriteSpace(11, False)
                .InsertString(" = " + Format(q0 / Eao, "###0.00") + "kN/m", False)
                If q0 < 0 Then
                    .InsertString("(取0.0kN/m)", False)

                End If
                .InsertLineString("", False)

                If q0 < 0 Then
                    q0 = 0
                End If

                If Eao < 0.99 Or Eao > 1.01 Then
                    .InsertString("E", False)
                    Call WriteDownNote("aD", False)
                    .InsertString("=" + Format(q0 / Eao, "###0.00"), False)
                    .InsertString("×" + Format(Eao, "###0.00"), False)
                    .InsertString("=" + Format(q0, "###0.00") + "kN/m", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)
                .InsertString("D点处桩(墙)的被动土压力(不计地面荷载)：", False)
                .InsertLineString("", False)

                ' The passive block reads the same layout as the active block without the e0 and
                ' H3 values: nine values and then Choise pairs.
                Call Input(nFileNum, Zhjs_m)

                Call Input(nFileNum, Ep)
                Call Input(nFileNum, e2)
                Call Input(nFileNum, Eap)
                Call Input(nFileNum, e1)
                Call Input(nFileNum, c)
                Call Input(nFileNum, Fai)
                Call Input(nFileNum, cp)
                Call Input(nFileNum, Eao)
                Call Input(nFileNum, Choise)

                .InsertString("E", False)
                Call WriteDownNote("pD", False)
                .InsertString(" = (", False)

                ' nE here only suppresses the "+" before the first term. Unlike the active block,
                ' an empty bracket gets no "0.0".
                nE = 0
                For M = 1 To Choise
                    Call Input(nFileNum, q0)
                    Call Input(nFileNum, y0)
                    If nE = 1 Then
                        .InsertString("+", False)
                    Else
                        nE = 1
                    End If
                    .InsertString(Format(y0, "###0.00") + "×", False)
                    .InsertString(Format(q0, "###0.00"), False)
                Next

                ' With Zhjs_m = 1 the water term is subtracted inside the bracket and added back
                ' after the coefficient expression, as in Write_Ep_Press.
                If Zhjs_m = 1 Then
                    .InsertString("-" + Format(cp, "###0.00"), False)
                    .InsertString("×" + Format(e2 / 10.0, "###0.00"), False)
                    .InsertString("×10.0", False)
                End If

                If Eap + e1 > 0.01 Then
                    .InsertString("+" + Format(Eap + e1, "###0.00"), False)
                End If
                .InsertString(")×tg", False)
                Call WriteUpNote("2", False)
                .InsertString("(45+" + Format(Fai, "###0.00") + "/2)", False)
                .InsertString("+2×" + Format(c, "###0.00") + "×tg", False)
                .InsertString("(45+" + Format(Fai, "###0.00") + "/2)", False)
                If Zhjs_m = 1 Then
                    .InsertString("+" + Format(cp, "###0.00"), False)
                    .InsertString("×" + Format(e2 / 10.0, "###0.00"), False)
                    .InsertString("×10.0", False)
                End If
                .InsertLineString("", False)


                Call Input(nFileNum, q0)
                WriteSpace(11, False)
                .InsertString(" = " + Format(q0 / Eao, "###0.00") + "kN/m", False)
                If q0 < 0 Then
                    .InsertString("(取0.0kN/m)", False)

                End If
                .InsertLineString("", False)

                If q0 < 0 Then
                    q0 = 0
                End If

                If Eao < 0.99 Or Eao > 1.01 Then
                    .InsertString("E", False)
                    Call WriteDownNote("pD", False)
                    .InsertString("=" + Format(q0 / Eao, "###0.00"), False)
                    .InsertString("×" + Format(Eao, "###0.00"), False)
                    .InsertString("=" + Format(q0, "###0.00") + "kN/m", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)

                ' Sixteen values feed the quartic coefficients. Lt, the last value, is the stored
                ' root t; it is printed, not solved here.
                Call Input(nFileNum, T2)
                Call Input(nFileNum, T4)
                Call Input(nFileNum, H1)
                Call Input(nFileNum, Eat)
                Call Input(nFileNum, Wc0)
                Call Input(nFileNum, Wp)
                Call Input(nFileNum, H2)
                Call Input(nFileNum, H3)
                Call Input(nFileNum, Jf_Stop)
                Call Input(nFileNum, Z)
                Call Input(nFileNum, p0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, Ep)
                Call Input(nFileNum, e0)
                Call Input(nFileNum, Eap)
                Call Input(nFileNum, Lt)

                WriteSpace(4, False)

                .InsertString("距离t联立方程的系数分别为：", False)
                .InsertLineString("", False)

                .InsertString("C", False)
                Call WriteDownNote("3", False)
                .InsertString(" = (" + Format(T2, "###0.00") + "-", False)
                .InsertString(Format(T4, "###0.00") + ")/", False)
                .InsertString(Format(H1, "###0.00"), False)
                ' c3 = (T2−T4)/H1. For example, T2 30, T4 10 and H1 5 give 4.00. H1 must be
                ' non-zero, because Single division by zero yields infinity or NaN instead of an
                ' error.
                c3 = (T2 - T4) / H1
                .InsertString(" = " + Format(c3, "###0.00"), False)
                .InsertLineString("", False)

                .InsertString("C", False)
                Call WriteDownNote("2", False)
                .InsertString(" = -8×" + Format(Eat, "###0.00") + "/", False)
                .InsertString(Format(Wc0, "###0.00"), False)
                ' c2 = −8 × Eat / Wc0. For example, Eat 50 and Wc0 10 give −40.00.
                c2 = (-8) * Eat / Wc0
                .InsertString(" = " + Format(c2, "###0.00"), False)
                .InsertLineString("", False)

                .InsertString("C", False)
                Call WriteDownNote("1", False)
                .InsertString(" = -6×" + Format(Wp, "###0.00") + "×(2×", False)
                .InsertString(Format(H2, "###0.00") + "×", False)
                .InsertString(Format(H3, "###0.00") + "+", False)
                .InsertString(Format(Jf_Stop, "###0.00") + "-", False)
                .InsertString(Format(Z, "###0.00") + ")/", False)
                .InsertString(Format(H3, "###0.00"), False)
                Call WriteUpNote("2", False)
                ' c1 = −6 × Wp × (2 × H2 × H3 + Jf_Stop − Z) / H3². The division by H3 is done
                ' twice instead of squaring, and the printed text shows "/H3" followed by the "2"
                ' note.
                c1 = -6.0 * Wp * (2 * H2 * H3 + Jf_Stop - Z) / H3 / H3
                .InsertString(" = " + Format(c1, "###0.00"), False)
                .InsertLineString("", False)

                .InsertString("C", False)
                Call WriteDownNote("0", False)
                .InsertString(" = -(6×" + Format(p0, "###0.00") + "×", False)
                .InsertString(Format(H0, "###0.00") + "×(", False)
                .InsertString(Format(e0, "###0.00") + "-", False)
                .InsertString(Format(Eap, "###0.00") + ")+4×", False)
                .InsertString(Format(p0, "###0.00"), False)
                Call WriteUpNote("2", False)
                .InsertString(")/" + Format(Ep, "###0.00"), False)
                Call WriteUpNote("2", False)
                ' The constant term is −(6 × p0 × H0 × (e0−Eap) + 4 × p0²) / Ep². It is held in
                ' Frac, which is reused later for a file value.
                Frac = -(6.0 * p0 * H0 * (e0 - Eap) + 4 * p0 * p0) / Ep / Ep
                .InsertString(" = " + Format(Frac, "###0.00"), False)

                .InsertLineString("", False)
                .InsertString("一元四次方程为：", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("t", False)
                Call WriteUpNote("4", False)
                ' A "+" is written only before positive coefficients. Negative ones carry their
                ' own minus sign from Format, so the equation reads, for example,
                ' "t4+4.00t3-40.00t2…".
                If c3 > 0 Then
                    .InsertString("+", False)
                End If
                .InsertString(Format(c3, "###0.00"), False)
                .InsertString("t", False)
                Call WriteUpNote("3", False)
                If c2 > 0 Then
                    .InsertString("+", False)
                End If
                .InsertString(Format(c2, "###0.00"), False)
                .InsertString("t", False)
                Call WriteUpNote("2", False)
                If c1 > 0 Then
                    .InsertString("+", False)
                End If
                .InsertString(Format(c1, "###0.00"), False)
                .InsertString("t", False)
                If Frac > 0 Then
                    .InsertString("+", False)
                End If
                .InsertString(Format(Frac, "###0.00") + " = 0.0", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("解一元四次方程，得 t = " + Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                ' The locally computed coefficients are overwritten by five new file values. These
                ' give the total length printed as c3 + c2 + c1 × Frac = L1, with L1 taken from
                ' the file.
                Call Input(nFileNum, c3)
                Call Input(nFileNum, c2)
                Call Input(nFileNum, c1)
                Call Input(nFileNum, Frac)
                Call Input(nFileNum, L1)

                .InsertString("桩(墙)需要的总长度为:", False)
                .InsertLineString("", False)
                .InsertString("L = " + Format(c3, "###0.00") + "+", False)
                .InsertString(Format(c2, "###0.00") + "+", False)
                .InsertString(Format(c1, "###0.00") + "×", False)
                .InsertString(Format(Frac, "###0.00") + " = ", False)
                .InsertString(Format(L1, "###0.00") + "m", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Writes the embedment section for stages after the first, where the wall has supports. It
    ''' prints the earlier support forces, each support's distance to D, the reaction of the newest
    ''' support and the assumed reaction at D. It then reads a case code with the same meaning as in
    ''' Write_YY and finally scales the reactions by the calculation width. All results come from
    ''' the file.
    ''' </summary>
    Private Sub Write_EE(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim q0 As Single, y0 As Single, H0 As Single, H1 As Single
        Dim e0 As Single, Eao As Single, m As Single
        Dim e2 As Single, Eat As Single
        Dim T2 As Single
        Dim c As Single, Fai As Single
        Dim c1 As Single, c2 As Single, c3 As Single, Frac As Single
        Dim Choise As Int16, L1 As Single

        Dim i As Int16
        Dim ts As String = ""
        Dim nE As Int16, Lt As Single, D_Width As Single

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, ts)
            ' Choise is the number of supports in this stage. Eat and T2 are read only to keep the
            ' file position.
            Call Input(nFileNum, Choise)
            Call Input(nFileNum, Eat)
            Call Input(nFileNum, T2)
            SetBlackBold(False)
            .InsertString("6.桩(墙)嵌入D点以下距离t的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Choise − 1 stored forces are printed for the earlier supports, each labelled as
            ' taken from the next stage. With one support the loop writes nothing.
            For i = 1 To Choise - 1
                .InsertString("第" + Format(i, "###0"), False)
                .InsertString("层支撑力取第" + Format(i + 1, "###0") + "阶段的值：", False)

                .InsertLineString("", False)
                .InsertString("E", False)
                WriteDownNote(Format(i, "###0"), False)
                Call Input(nFileNum, H1)

                .InsertString(" = " + Format(H1, "###0.00") + "kN/m", False)
                .InsertLineString("", False)

            Next

            ' Distances to D are printed for all Choise supports, one line each.
            For i = 1 To Choise
                .InsertString("第" + Format(i, "###0"), False)
                .InsertString("层支撑到D点距离：", False)

                .InsertLineString("", False)
                .InsertString("a", False)
                WriteDownNote(Format(i, "###0"), False)
                Call Input(nFileNum, H1)

                .InsertString(" = " + Format(H1, "###0.00") + "m", False)
                .InsertLineString("", False)
            Next


            .InsertString("第" + Format(Choise, "###0"), False)
            .InsertString("层支撑反力：", False)
            .InsertLineString("", False)
            .InsertString("E", False)
            WriteDownNote(Format(Choise, "###0"), False)
            .InsertString(" = ", False)
            ' The newest support's reaction is printed as (value − Σ force × distance)/divisor =
            ' result. The brackets are written only when there is more than one support, because
            ' with one support the subtraction loop adds nothing.
            If Choise <> 1 Then
                .InsertString("(", False)
            End If

            Call Input(nFileNum, H1)
            .InsertString(Format(H1, "###0.00"), False)

            For i = 1 To Choise - 1
                Call Input(nFileNum, H1)
                Call Input(nFileNum, y0)

                .InsertString("-", False)
                .InsertString(Format(H1, "###0.00") + "×", False)
                .InsertString(Format(y0, "###0.00"), False)
            Next

            If Choise <> 1 Then
                .InsertString(")", False)
            End If

            ' The first value read here is the divisor; the second, read into the same variable,
            ' is the stored reaction.
            Call Input(nFileNum, H1)
            .InsertString("/" + Format(H1, "###0.00"), False)
            Call Input(nFileNum, H1)


            .InsertString(" = " + Format(H1, "###0.00") + "kN/m", False)
            .InsertLineString("", False)

            ' The reaction at D is printed as a stored total minus Choise stored support values,
            ' followed by the stored result.
            .InsertString("假设支座D点的支撑反力：", False)
            .InsertLineString("", False)
            .InsertString("E", False)
            Call WriteDownNote("D", False)
            .InsertString(" = ", False)
            Call Input(nFileNum, H1)
            .InsertString(Format(H1, "###0.00"), False)

            For i = 1 To Choise
                Call Input(nFileNum, H1)

                .InsertString("-", False)
                .InsertString(Format(H1, "###0.00"), False)
            Next
            .InsertString(" = ", False)

            Call Input(nFileNum, H1)
            .InsertString(Format(H1, "###0.00") + "kN/m", False)
            .InsertLineString("", False)

            ' Case codes 0, 2, 3, 4 and 1 follow the Write_YY layout, with two differences. Case 0
            ' adds a second minimum check (0.2 × q0 when the re-read flag is 2 or more). Cases 3
            ' and 4 read an extra value e0 first and add it to the total length.
            Call Input(nFileNum, nE)


            If nE = 0 Then 'D点不等于零
                Call Input(nFileNum, Lt)
                .InsertString("根据规范4.1.1条得到桩(墙)需要的总长度为", False)
                .InsertString(Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                ' The re-read flag chooses the minimum rule. Below 2 the rule is 0.3 × q0; 2 or
                ' more with H0 below 0.2 × q0 prints y0 + 0.2 × q0. For example, q0 10, H0 1.5 and
                ' y0 9 give 11.00m.
                If nE < 2 And H0 < 0.3 * q0 Then
                    .InsertString("考虑到规范的要求当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                    .InsertLineString("", False)
                    .InsertString("L = " + Format(y0, "###0.00") + "+0.3×", False)
                    .InsertString(Format(q0, "###0.00") + "=", False)
                    .InsertString(Format(y0 + 0.3 * q0, "###0.00") + "m", False)
                    .InsertLineString("", False)
                ElseIf nE >= 2 And H0 < 0.2 * q0 Then
                    .InsertString("考虑到规范的要求当桩埋深小于0.2倍的基坑深度时,桩埋深取0.2倍基坑深度：", False)
                    .InsertLineString("", False)
                    .InsertString("L = " + Format(y0, "###0.00") + "+0.2×", False)
                    .InsertString(Format(q0, "###0.00") + "=", False)
                    .InsertString(Format(y0 + 0.2 * q0, "###0.00") + "m", False)
                    .InsertLineString("", False)
                End If

            ElseIf nE = 2 Then
                Call Input(nFileNum, Lt)
                .InsertString("根据规范C.0.2.4条得到桩(墙)需要的入土深度为", False)
                .InsertString(Format(Lt, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)


                .InsertString("根据规范C.0.2.5条得到桩(墙)需要的入土深度为", False)
                .InsertString("(1.1~1.3)×" + Format(H0, "###0.00") + "=", False)
                .InsertString(Format(1.1 * H0, "###0.00") + "m~", False)
                .InsertString(Format(1.3 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

                .InsertString("根据规范C.0.2.5条得到桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + 1.1 * H0, "###0.00") + "m~", False)
                .InsertString(Format(y0 + 1.3 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 3 Then     'M < 10
                ' Total length is y0 + e0 + 1.2 × H0. For example, y0 8, e0 1.5 and H0 3 give
                ' 13.10m.
                Call Input(nFileNum, e0)
                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                .InsertString("根据规范6.2.7-1条得到桩(墙)需要的D点以下深度为", False)
                .InsertString(Format(H0, "###0.00") + "m", False)
                .InsertLineString("", False)
                .InsertString("根据规范6.2.7-2条得到桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + e0 + 1.2 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 4 Then     'M >= 10
                Call Input(nFileNum, e0)
                Call Input(nFileNum, nE)
                Call Input(nFileNum, q0)
                Call Input(nFileNum, H0)
                Call Input(nFileNum, y0)

                .InsertString("桩(墙)需要的D点以下深度为", False)
                .InsertString(Format(H0, "###0.00") + "m", False)
                .InsertLineString("", False)
                .InsertString("桩(墙)需要的总长度为", False)
                .InsertString(Format(y0 + e0 + 1.2 * H0, "###0.00") + "m", False)
                .InsertLineString("", False)

            ElseIf nE = 1 Then
                .InsertLineString("", False)
                .InsertString("第" + Format(Choise, "###0"), False)
                .InsertString("层土的力学指标--桩的被动、主动土压力差值系数为：", False)
                .InsertLineString("", False)

                ' Case 1 prints the difference coefficient B = ((e0−c)−(e2−Fai))/m = Eao. Here c,
                ' Fai, m and Eao hold file values, not cohesion, angle or the soil table's m.
                Call Input(nFileNum, e0)
                Call Input(nFileNum, c)
                Call Input(nFileNum, e2)
                Call Input(nFileNum, Fai)
                Call Input(nFileNum, m)
                Call Input(nFileNum, Eao)
                .InsertString("B = ((", False)
                .InsertString(Format(e0, "###0.00") + "-", False)
                .InsertString(Format(c, "###0.00") + ")-(", False)
                .InsertString(Format(e2, "###0.00") + "-", False)
                .InsertString(Format(Fai, "###0.00") + "))/", False)
                .InsertString(Format(m, "###0.00") + "=", False)
                .InsertString(Format(Eao, "###0.00") + "kN/m", False)
                Call WriteUpNote("3", False)
                .InsertLineString("", False)


                Call Input(nFileNum, q0)
                Call Input(nFileNum, y0)
                .InsertString("桩(墙)嵌入D点以下的深度：", False)
                .InsertLineString("", False)
                .InsertString("t = (", False)
                ' The factor in the embedment formula depends on the support count: 6 with one
                ' support, 2 otherwise. The stored result is printed after the "1/2" note.
                If Choise = 1 Then
                    .InsertString("6×", False)
                Else
                    .InsertString("2×", False)
                End If
                .InsertString(Format(q0, "###0.00") + "/", False)
                .InsertString(Format(y0, "###0.00") + ")", False)
                Call WriteUpNote("1/2", False)
                Call Input(nFileNum, q0)
                .InsertString(" = " + Format(q0, "###0.00") + "m", False)
                .InsertLineString("", False)

                Call Input(nFileNum, c3)
                Call Input(nFileNum, c2)
                Call Input(nFileNum, c1)
                Call Input(nFileNum, Frac)
                Call Input(nFileNum, L1)

                .InsertString("桩(墙)需要的总长度为:", False)
                .InsertLineString("", False)
                .InsertString("L = " + Format(c3, "###0.00") + "+", False)
                .InsertString(Format(c2, "###0.00") + "+", False)
                .InsertString(Format(c1, "###0.00") + "×", False)
                .InsertString(Format(Frac, "###0.00") + " = ", False)
                .InsertString(Format(L1, "###0.00") + "m", False)
                .InsertLineString("", False)

            End If

            ' The stored calculation width scales each reaction per metre into a force. For
            ' example, width 1.20 and reaction 50 give "=1.20×50.00=60.00kN". This product is the
            ' only arithmetic done here apart from formatting.
            Call Input(nFileNum, D_Width)
            .InsertLineString("", False)

            .InsertString("考虑到桩(墙)的计算宽度为" + Format(D_Width, "###0.00") + "m", False)
            .InsertLineString("", False)
            ' Choise scaled support forces are printed, followed by the scaled reaction at D read
            ' next.
            For i = 1 To Choise
                WriteSpace(12, False)
                Call Input(nFileNum, y0)
                .InsertString("E", False)
                WriteDownNote(Format(i, "###0"), False)
                .InsertString("=" + Format(D_Width, "###0.00"), False)
                .InsertString("×" + Format(y0, "###0.00"), False)
                .InsertString("=" + Format(D_Width * y0, "###0.00") + "kN", False)
                .InsertLineString("", False)
            Next

            WriteSpace(12, False)
            Call Input(nFileNum, y0)
            .InsertString("E", False)
            WriteDownNote("D", False)
            .InsertString("=" + Format(D_Width, "###0.00"), False)
            .InsertString("×" + Format(y0, "###0.00"), False)
            .InsertString("=" + Format(D_Width * y0, "###0.00") + "kN", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the maximum-moment section for a stage. It reads the largest positive and negative
    ''' moments per metre with their elevations, prints them, and then prints them multiplied by the
    ''' stored calculation width.
    ''' </summary>
    Private Sub Write_Wmax(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim Wp As Single, Mp As Single, M0 As Single, e2 As Single, D_Width As Single

        Dim ts As String = ""

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, ts)

            SetBlackBold(False)
            .InsertString("7.最大弯矩的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertLineString("", False)

            ' The four values are read in the order positive moment, its elevation, negative
            ' moment, its elevation.
            Call Input(nFileNum, Wp)
            Call Input(nFileNum, M0)
            Call Input(nFileNum, Mp)
            Call Input(nFileNum, e2)


            .InsertString("而经过积分运算得到", False)
            .InsertLineString("", False)
            .InsertString("最大正弯矩", False)
            .InsertString("M", False)
            Call WriteDownNote("umax", False)
            .InsertString("= " + Format(Wp, "###0.00") + "kN.m/m，", False)
            .InsertString("发生在标高" + Format(M0, "###0.00") + "m处；", False)
            .InsertLineString("", False)
            .InsertString("最大负弯矩", False)
            .InsertString("M", False)
            Call WriteDownNote("dmax", False)
            .InsertString("= " + Format(Mp, "###0.00") + "kN.m/m，", False)
            .InsertString("发生在标高" + Format(e2, "###0.00") + "m处。", False)
            .InsertLineString("", False)


            Call Input(nFileNum, D_Width)
            .InsertLineString("", False)
            .InsertString("考虑到桩(墙)的计算宽度为" + Format(D_Width, "###0.00") + "m", False)
            .InsertLineString("", False)

            .InsertString("最大正弯矩", False)
            .InsertString("M", False)
            Call WriteDownNote("umax", False)
            ' The total moment is width × moment per metre. For example, width 0.60 and Wp 120
            ' give "=0.60×120.00=72.00kN.m". Only this product is computed; the elevations are
            ' repeated unchanged.
            .InsertString("=" + Format(D_Width, "###0.00") + "×", False)
            .InsertString(Format(Wp, "###0.00"), False)
            .InsertString("=" + Format(D_Width * Wp, "###0.00") + "kN.m，", False)
            .InsertString("发生在标高" + Format(M0, "###0.00") + "m处；", False)
            .InsertLineString("", False)
            .InsertString("最大负弯矩", False)
            .InsertString("M", False)
            Call WriteDownNote("dmax", False)
            .InsertString("=" + Format(D_Width, "###0.00") + "×", False)
            .InsertString(Format(Mp, "###0.00"), False)
            .InsertString("=" + Format(D_Width * Mp, "###0.00") + "kN.m，", False)
            .InsertString("发生在标高" + Format(e2, "###0.00") + "m处；", False)
            .InsertLineString("", False)
        End With
    End Sub
End Class
