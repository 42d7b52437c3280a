' Builds a concrete-strength estimation report in frmTestMyControl.MyRechTxt1 by reading numbers
' from tmpresult.tmp and laying them out as headings, formula bitmaps and space-aligned tables.
' The report uses either the equivalent-age method or the maturity method. The file is read
' strictly in sequence with Input, so the order of reads here is the file format: the method flag,
' then the standard curing temperature, then a method-specific parameter block, then the
' temperature-record rows, then the summary values. The one flag v picks the formula text, the
' parameter table and the results table, and the maturity path also reads a second flag k in the
' parameter section that decides the wording of the results. Styles switch with SetHead_2 and
' SetDefault around each heading, and columns line up through WriteSpace padding worked out from
' each cell's text.
Option Strict Off
Option Explicit On

Partial Public Class clsDJSGOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Sets the shared fields strFileName and intFileNum before opening the file, and fills the
    ''' report only through the form's rich text control.
    ''' </summary>
    Private Sub DJSG_csdfjs(ByVal strCurMbNm As String)
        Dim i, jj, kk, mm, ss, xx, ntmp, n1, n2, n3 As Integer
        ' sa through sh hold Single values as they are read, and their meaning changes by section;
        ' for example, sa is the standard curing temperature in the parameter block but the
        ' elapsed-time column in each result row.
        Dim sa, sb, Sc, sd, se, sf, sg, sh As Single

        ' k is read only on the maturity path of the parameter section, and it is reused in the
        ' results section to choose between the three-step and four-step solution text.
        Dim n, n0, k As Integer
        ' Any v other than 1 gets the maturity formulas below, while the two Select Case blocks
        ' act only when v is exactly 1 or 2.
        Dim v As Integer '1 等效养护龄期 2 成熟度

        Dim s0, s1, s2, s3 As String

        Dim temp As Single
        ' NWidth is the nominal cell width; each cell's trailing padding is NWidth minus the
        ' measured width of its text.
        Dim NWidth As Integer
        Dim intFlag() As Integer
        NWidth = 13

        ' The path is built by plain concatenation, so strDataPath must already end with a path
        ' separator.
        strFileName = strDataPath & "tmpresult.tmp" '数据文件 
        ' FreeFile returns a file number that is not in use; it is kept in intFileNum for every
        ' Input call and for the final FileClose.
        intFileNum = FreeFile()


        ' Opened for sequential input, so each Input call consumes the next delimited value in
        ' file order; one missed or extra read shifts every later value into the wrong variable.
        FileOpen(intFileNum, strFileName, OpenMode.Input)

        ' Inside this With block, every call that starts with a dot writes into the rich text
        ' control, in the order the calls are made.
        With frmTestMyControl.MyRechTxt1
            ' The method flag must be the first value in the file, because all three sections
            ' below branch on it.
            Input(intFileNum, v)


            If v = 1 Then
                s0 = "等效龄期法"
            Else
                s0 = "成熟度法"
            End If


            '计算公式
            SetDefault()
            ' A blank line separates the spacing before the method name from the heading styling
            ' that follows.
            .InsertLineString("")

            ' Each heading follows the same pattern: SetHead_2, the text, SetDefault, then a blank
            ' line, so the body text after it starts in the default style.
            SetHead_2()
            .InsertString("计算方法：" & s0)
            SetDefault()
            .InsertLineString("")

            SetHead_2()
            .InsertLineString("一、计算公式")
            SetDefault()
            .InsertLineString("")

            ' The formula section has no file reads, so its content depends only on v.
            If v = 1 Then

                WriteSpace(8)
                .InsertString("用计算法估算混凝土强度宜按下列步骤进行：")
                .InsertLineString("")


                WriteSpace(12)
                .InsertString("(1)用标准养护试件的各龄期强度数据，经回归分析拟合成下列形式曲线方程：")
                .InsertLineString("")
                .InsertLineString("")

                WriteSpace(16)

                ' The formula image comes from strBmpPath. SetDefault is called right after each
                ' bitmap insert so the caption that follows is in the default style.
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "c_1.bmp", 100, 100, True, False)
                SetDefault()
                WriteSpace(16)
                .InsertString("公式(一)")
                .InsertLineString("")

                WriteSpace(12)
                .InsertString("式中：")
                .InsertLineString("")
                WriteSpace(16)
                ' The unit N/mm² is made by writing "N/mm" and then a superscript 2 through
                ' WriteUpNote, then closing the bracket.
                .InsertString("f——混凝土立方体抗压强度（N/mm")
                WriteUpNote(2)
                .InsertString(")；")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("D——混凝土养护龄期(d)；")
                .InsertLineString("")
                ' The indent is 13 rather than 16 because the label "a、b" is wider than the
                ' single-letter labels above it, so the dashes stay roughly aligned.
                WriteSpace(13)
                .InsertString("a、b——参数。")
                .InsertLineString("")

                WriteSpace(12)
                .InsertString("(2)根据现场的实测混凝土养护温度资料，用下面的公式计算混凝土已达到的等效龄期(相当于20℃标准养护的时间)。")
                .InsertLineString("")
                .InsertLineString("")

                WriteSpace(16)

                PowerBmp.Pow_InsertBmpFile(strBmpPath & "c_2.bmp", 100, 100, True, False)
                SetDefault()
                WriteSpace(20)
                .InsertString("公式(二)")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("式中：")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("h ——等效龄期(h)；")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("α")
                ' WriteDownNote adds T as a subscript, so the symbol reads as α with subscript T.
                WriteDownNote("T")
                .InsertString("——温度为T℃的等效系数；")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("t")
                WriteDownNote("T")
                .InsertString("——温度为T℃的持续时间(h)。")
                .InsertLineString("")

                WriteSpace(12)
                ' Step (3) only describes how the results section uses the equivalent age; the
                ' number itself is printed later from the file.
                .InsertString("(3)以等效龄期t作为D代入公式(二)可算出强度。")
                .InsertLineString("")
                .InsertLineString("")

            Else

                ' In the maturity branch, a second bitmap gives the formula for M.
                WriteSpace(8)
                .InsertString("用标准养护试件各龄期强度数据，经回归分析拟合成成熟度-强度曲线方程：")
                .InsertLineString("")
                .InsertLineString("")

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "c_2_1.bmp", 100, 100, True, False)
                SetDefault()
                WriteSpace(12)
                .InsertString("式中：")
                .InsertLineString("")

                WriteSpace(16)
                .InsertString("f——混凝土立方体抗压强度（N/mm")
                WriteUpNote(2)
                .InsertString(")；")
                .InsertLineString("")

                WriteSpace(13)
                .InsertString("a、b——参数；")
                .InsertLineString("")

                WriteSpace(16)
                .InsertString("M——混凝土养护的成熟度(℃·h),按下式计算：")
                .InsertLineString("")
                .InsertLineString("")
                WriteSpace(16)
                ' This second image holds the maturity formula, and the symbol list after it
                ' explains T and t.
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "c_2_2.bmp", 100, 100, True, False)
                SetDefault()
                WriteSpace(12)
                .InsertString("式中：")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("T")
                .InsertString("——在时间段t内混凝土平均温度(℃)；")
                .InsertLineString("")


                WriteSpace(16)
                .InsertString("t")
                .InsertString("——温度为T的持续时间(h)。")
                .InsertLineString("")
                .InsertLineString("")

            End If
            ' The parameter section starts here. Its first read, the standard curing temperature
            ' sa, is shared by both methods and comes before the branch.
            SetHead_2()
            .InsertLineString("二、计算参数 ")
            SetDefault()
            .InsertLineString("")


            '输入数据的形式 

            Input(intFileNum, sa) '标准养护温度 

            Select Case v
                Case 1  '等效养护龄期

                    WriteSpace(8)
                    ' Format "###0.00" always shows two decimals and at least one integer digit;
                    ' for example, a temperature of 20 prints as "20.00".
                    .InsertLineString("测得" & Format(sa, "###0.00") & "℃标准养护条件下各龄期强度数据如下表:")
                    .InsertLineString("")
                    WriteSpace(24)
                    .InsertLineString("混凝土养护强度")
                    SetDefault()
                    WriteSpace(8)
                    ' The table rules are fixed underscore strings, so their length must be
                    ' changed together with the header text if the columns change.
                    .InsertLineString("_______________________________________________________")

                    WriteSpace(8)
                    WriteZWL_U_D("龄期(d)          强度(N/mm#2#)", True)

                    WriteSpace(8)
                    .InsertLineString("_______________________________________________________")


                    ' kk is the number of (age, strength) pairs that follow; if kk is 0, the loop
                    ' is skipped and the table has only its rules and header.
                    Input(intFileNum, kk)  '龄期个数
                    For n1 = 0 To kk - 1

                        Input(intFileNum, sd)
                        Input(intFileNum, Sc)

                        ' Format "###0" rounds the age to a whole number; for example, 28.0 prints
                        ' as "28" and 6.6 prints as "7".
                        s0 = Format(sd, "###0")
                        ' n3 is the width of the cell text measured after converting it to wide
                        ' characters; n2 is what is left of NWidth. For example, if n3 came out as
                        ' 4, n2 would be 9 padding spaces.
                        n3 = LenB(StrConv(s0, VbStrConv.Wide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        ' The padding fills the age cell to NWidth, and the fixed 20 spaces then
                        ' act as the gap before the strength column.
                        WriteSpace(n2)
                        WriteSpace(20)
                        s0 = Format(Sc, "###0.00")
                        n3 = LenB(StrConv(s0, VbStrConv.Wide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        .InsertLineString("")

                    Next
                    WriteSpace(8)
                    .InsertLineString("_______________________________________________________")



                Case 2 '成熟度

                    ' k chooses the data source: 0 means a table of standard-cured ages with
                    ' strength and maturity read from the file, and any other value means the
                    ' built-in regression coefficient table.
                    Input(intFileNum, k)

                    If k = 0 Then '标准龄期


                        WriteSpace(8)
                        .InsertLineString("测得" & Format(sa, "###0.00") & "℃标准养护条件下各龄期强度数据如下表:")
                        .InsertLineString("")
                        WriteSpace(24)
                        .InsertLineString("标准养护各龄期混凝土强度")
                        SetDefault()
                        WriteSpace(8)
                        .InsertLineString("_______________________________________________________")

                        WriteSpace(8)
                        WriteZWL_U_D("龄期(d)          强度(N/mm#2#)          成熟度(℃·h)", True)

                        WriteSpace(8)
                        .InsertLineString("_______________________________________________________")


                        ' Each of the kk records here has three values, age, strength and
                        ' maturity, compared with two on the equivalent-age path, so the file
                        ' layout differs between the branches.
                        Input(intFileNum, kk) '龄期
                        For n1 = 0 To kk - 1
                            Input(intFileNum, sd)
                            Input(intFileNum, Sc)
                            Input(intFileNum, se)

                            s0 = Format(sd, "###0")
                            n3 = LenB(StrConv(s0, VbStrConv.Wide))
                            n2 = NWidth - n3
                            WriteSpace(12)
                            .InsertString(s0)
                            WriteSpace(n2)
                            WriteSpace(20)
                            s0 = Format(Sc, "###0.00")
                            n3 = LenB(StrConv(s0, VbStrConv.Wide))
                            n2 = NWidth - n3
                            .InsertString(s0)
                            WriteSpace(n2)
                            WriteSpace(20)
                            s0 = Format(se, "###0.00")
                            n3 = LenB(StrConv(s0, VbStrConv.Wide))
                            n2 = NWidth - n3
                            .InsertString(s0)
                            WriteSpace(n2)
                            .InsertLineString("")

                        Next


                        WriteSpace(8)
                        .InsertLineString("_______________________________________________________")


                    Else

                        ' The coefficient table below is fixed text, and nothing is read from the
                        ' file until the three selection flags after the notes.
                        WriteSpace(8)
                        .InsertLineString("经验公式中的回归系数a、b可由下表得到:")
                        .InsertLineString("")
                        WriteSpace(24)
                        .InsertLineString("回归系数a、b值表")

                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")

                        WriteSpace(8)
                        .InsertLineString("水泥品种         混凝土强度等级    外加剂型号           a                 b")
                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")
                        ' 1 普通硅酸盐
                        s0 = "普通硅酸盐"
                        ' In this table the cells are separated by fixed 12-space gaps, so the
                        ' alignment depends on the literal text lengths rather than on the n2
                        ' padding.
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C20"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅰ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        ' The coefficient values are printed exactly as the string literals are
                        ' written, with no Format call, so their digit counts stay as typed.
                        s0 = "24.39142"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1297.576"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")


                        'Ⅱ
                        s0 = "普通硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C20"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅱ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "18.44917"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1096.907"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        ' A rule separates each cement and grade pair of rows, so the table is
                        ' grouped four ways by cement type and strength grade.
                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")

                        s0 = "普通硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C30"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅰ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "36.68421"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1170.687"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        'c30 ii
                        s0 = "普通硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C30"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅱ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "25.62715"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "850.0695"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")

                        '矿渣
                        s0 = "矿渣硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C20"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅰ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "19.89497"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1222.628"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        '2
                        s0 = "矿渣硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C20"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅱ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "15.25496"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1095.054"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")

                        s0 = "矿渣硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C30"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅰ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "29.61403"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1355.908"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")
                        '2
                        s0 = "矿渣硅酸盐"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(8)
                        .InsertString(s0)

                        s0 = "C30"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "Ⅱ"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "22.84191"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)

                        s0 = "1210.276"
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        .InsertLineString("")

                        WriteSpace(8)
                        .InsertLineString("__________________________________________________________________________________")


                        WriteSpace(16)
                        ' The notes give the makeup of additive types Ⅰ and Ⅱ that the coefficient
                        ' rows refer to.
                        .InsertLineString("注:外加剂Ⅰ为：木钙0.2%,硫酸钠2.0%,三乙醇胺0.03%；")
                        WriteSpace(16)
                        .InsertLineString("　 外加剂Ⅱ为：建Ⅰ型减水剂0.5%,硫酸钠2.0%,亚硝酸钠2.0%")

                        ' Three selection flags are read after the table: kk is the cement type,
                        ' mm the additive type and ss the strength grade. Here kk is a flag rather
                        ' than a count.
                        Input(intFileNum, kk)
                        Input(intFileNum, mm)
                        Input(intFileNum, ss)
                        ' Each flag picks its first option when it is 0 and the second option for
                        ' any other value; for example, kk=0, mm=1, ss=1 gives 普通硅酸盐, Ⅱ and C30.
                        If kk = 0 Then
                            s1 = "普通硅酸盐"
                        Else
                            s1 = "矿渣硅酸盐"
                        End If
                        If mm = 0 Then
                            s2 = "Ⅰ"
                        Else
                            s2 = "Ⅱ"
                        End If
                        If ss = 0 Then
                            s3 = "C20"
                        Else
                            s3 = "C30"
                        End If


                        WriteSpace(12)
                        ' This summary sentence tells the reader which row of the table above
                        ' applies to this calculation.
                        .InsertLineString("混凝土强度等级为：" & s3 & "； 水泥的品种为：" & s1 & "； 外加剂型号为：" & s2 & "型；")
                        WriteSpace(12)
                        .InsertLineString("采用蓄热法养护。")

                    End If

            End Select

            ' The results section starts. It reads the temperature-record rows and then the
            ' summary values, again branching on v.
            .InsertLineString("")
            SetHead_2()
            .InsertLineString("三、计算结果 ")
            SetDefault()
            .InsertLineString("")

            Select Case v
                Case 1
                    WriteSpace(24)
                    .InsertLineString("混凝土浇筑后测温记录及计算")
                    WriteSpace(8)
                    .InsertLineString("________________________________________________________________________________")
                    WriteSpace(8)
                    ' The numbered header row and the column titles below are fixed text padded to
                    ' match the spacing of the data cells.
                    .InsertLineString("      1            2            3            4            5            6      ")
                    WriteSpace(8)
                    .InsertLineString("________________________________________________________________________________")
                    WriteSpace(8)
                    .InsertLineString("从浇筑起算　　　　温度　　　　间隔时间     平均温度      αT　　　　　αT·tT")

                    WriteSpace(8)
                    ' The third column title is split so that the t in the interval column can
                    ' carry a subscript T through WriteDownNote.
                    .InsertString("的时间(h) 　　　　(℃)　　　　t")
                    WriteDownNote("T")
                    .InsertLineString("          (h)        T(℃)            　　　　　          ")

                    WriteSpace(8)
                    .InsertLineString("________________________________________________________________________________")


                    ' kk is now the number of temperature-record rows, and the loop runs 1 to kk,
                    ' so kk of 0 prints no data rows.
                    Input(intFileNum, kk)

                    For jj = 1 To kk
                        ' Each row holds six values in column order: elapsed time, temperature,
                        ' interval, mean temperature, αT and αT·tT. These overwrite sa, sb and Sc
                        ' from earlier sections.
                        Input(intFileNum, sa)
                        Input(intFileNum, sb)
                        Input(intFileNum, sd)
                        Input(intFileNum, se)
                        Input(intFileNum, sf)
                        Input(intFileNum, Sc)
                        s0 = Format(sa, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        ' The first cell gets a 12-space lead; every later cell gets its own
                        ' padding plus a fixed 4-space gap, so all cells stay NWidth+4 apart.
                        WriteSpace(12)
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(sb, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(sd, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(se, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(sf, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(Sc, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        .InsertLineString("")

                        ' A full rule is written after every data row, not just at the end of the
                        ' table.
                        WriteSpace(8)
                        .InsertLineString("________________________________________________________________________________")


                    Next
                    ' After the rows come five summary values: a, b, the equivalent age in hours,
                    ' the age D in days and the final strength. The strength is read from the
                    ' file, not computed here.
                    Input(intFileNum, sb)
                    Input(intFileNum, sd)
                    Input(intFileNum, se)
                    Input(intFileNum, sf)
                    Input(intFileNum, Sc)

                    WriteSpace(8)
                    .InsertLineString("解：")
                    WriteSpace(8)
                    .InsertLineString("计算法")
                    WriteSpace(8)
                    .InsertLineString("①根据回归分析求得；")
                    WriteSpace(12)
                    ' Format "###0.000" gives three decimals; for example, a value of 24.39142
                    ' prints as "24.391".
                    .InsertLineString("a = " & Format(sb, "###0.000"))
                    WriteSpace(12)
                    .InsertLineString("b = " & Format(sd, "###0.000"))


                    WriteSpace(8)
                    .InsertLineString("②根据测温记录，经计算求得等效龄期和t=" & Format(se, "###0.000") & "(h)，即 D=" & Format(sf, "###0.000") & "(d)")
                    WriteSpace(8)
                    .InsertLineString("③取t个为龄期D代入公式求得混凝土强度值：")
                    WriteSpace(12)
                    .InsertString("f　=" & Format(sb, "###0.000") & "e")
                    WriteUpNote("-(" & Format(sd, "###0.000") & " / " & Format(sf, "###0.000") & ")")
                    .InsertString(" = " & Format(Sc, "###0.000") & "(N/mm")
                    WriteUpNote(2)
                    .InsertString(")")
                    .InsertLineString("")

                ' On the maturity path, each row has five values and the last column is the
                ' (T+15)t product.
                Case 2

                    WriteSpace(24)
                    .InsertLineString("混凝土浇筑后测温记录及计算")
                    WriteSpace(8)
                    .InsertLineString("____________________________________________________________________")
                    WriteSpace(8)
                    .InsertLineString("    1            2            3            4            5      ")
                    WriteSpace(8)
                    .InsertLineString("____________________________________________________________________")
                    WriteSpace(8)
                    ' The column titles match the five values read per row below, in the same
                    ' order.
                    .InsertLineString("从浇筑起算　　实测养护　　　　间隔时间     平均温度       (T+15)t")

                    WriteSpace(8)
                    .InsertLineString("养护时间(h) 　　温度(℃)　　　　t(h)        T(℃)            　　　　　  ")

                    WriteSpace(8)
                    .InsertLineString("____________________________________________________________________")

                    Input(intFileNum, kk)

                    ' Each row reads elapsed time, measured temperature, interval, mean
                    ' temperature and the (T+15)t value. The last cell gets no trailing padding
                    ' because nothing follows it on the line.
                    For jj = 1 To kk
                        Input(intFileNum, sa)
                        Input(intFileNum, sb)
                        Input(intFileNum, sd)
                        Input(intFileNum, se)
                        Input(intFileNum, Sc)

                        s0 = Format(sa, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        WriteSpace(12)
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(sb, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(sd, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(se, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        WriteSpace(n2)
                        WriteSpace(4)
                        s0 = Format(Sc, "###0.00")
                        n3 = LenB(StrConv(s0, vbWide))
                        n2 = NWidth - n3
                        .InsertString(s0)
                        .InsertLineString("")


                        WriteSpace(8)
                        .InsertLineString("___________________________________________________________________")


                    Next
                    ' Four summary values follow the rows: a, b, the maturity M and the final
                    ' strength. Here sf is the strength and se is M, unlike the equivalent-age
                    ' path where they are D and the hours.
                    Input(intFileNum, sb)
                    Input(intFileNum, sd)
                    Input(intFileNum, se)
                    Input(intFileNum, sf)

                    WriteSpace(8)
                    .InsertLineString("解：")
                    ' k was read in the parameter section. A non-zero k gives three steps, and k
                    ' of 0 adds a first step saying the maturity values came from the
                    ' standard-cured specimens.
                    If k <> 0 Then
                        WriteSpace(8)
                        .InsertLineString("①根据表的成熟度－强度数据，经回归分析得：")
                        WriteSpace(12)
                        .InsertLineString("a = " & Format(sb, "###0.000"))
                        WriteSpace(12)
                        .InsertLineString("b = " & Format(sd, "###0.000"))
                        WriteSpace(8)
                        .InsertLineString("②根据养护测温资料，计算成熟度，M=" & Format(se, "###0.000") & "；")

                        WriteSpace(8)
                        .InsertLineString("③取成熟度M值，代入公式；")

                        WriteSpace(12)
                        .InsertString("f　=" & Format(sb, "###0.000") & "e")
                        ' On this path the exponent divides b by the maturity M (se), not by an
                        ' age in days.
                        WriteUpNote("-(" & Format(sd, "###0.000") & " / " & Format(se, "###0.000") & ")")
                        .InsertString(" = " & Format(sf, "###0.000") & "(N/mm")
                        WriteUpNote(2)
                        .InsertString(")")
                        .InsertLineString("")
                    Else
                        WriteSpace(8)
                        .InsertLineString("①根据标准养护试件的龄期和强度资料算出成熟度；")
                        WriteSpace(8)
                        .InsertLineString("②根据表的成熟度－强度数据，经回归分析得：")
                        WriteSpace(12)
                        .InsertLineString("a = " & Format(sb, "###0.000"))
                        WriteSpace(12)
                        .InsertLineString("b = " & Format(sd, "###0.000"))
                        WriteSpace(8)
                        .InsertLineString("③根据养护测温资料，计算成熟度，M=" & Format(se, "###0.000") & "；")
                        WriteSpace(8)
                        .InsertLineString("④取成熟度M值，代入公式；")
                        WriteSpace(12)
                        .InsertString("f　=" & Format(sb, "###0.000") & "e")
                        WriteUpNote("-(" & Format(sd, "###0.000") & " / " & Format(se, "###0.000") & ")")
                        .InsertString(" = " & Format(sf, "###0.000") & "(N/mm")
                        WriteUpNote(2)
                        .InsertString(")")
                        .InsertLineString("")

                    End If


            End Select

        End With


        ' FileClose takes an array of file numbers, so a one-element array holding intFileNum
        ' closes only the file opened at the top.
        ReDim intFlag(0)

        intFlag(0) = intFileNum
        FileClose(intFlag)
    End Sub

End Class
