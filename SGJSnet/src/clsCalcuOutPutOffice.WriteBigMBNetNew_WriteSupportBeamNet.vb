' Builds two Word construction-plan documents, one for large wall formwork and one for beam and
' slab formwork supports, through the shared WordApp object. Each routine follows the same order:
' initDoc, the fixed template files, WriteProInfo, parameter sentences, drawings from the work
' folder, then SaveDoc. Every parameter is read as text through getdata(FindValue(name, "")).
' Image scale ratios come from the W1H section of TowFA_Size.ini in the configuration folder. Each
' drawing is placed only when its .wmf file exists.
Partial Public Class clsCalcuOutPutOffice

    '大模板方案WORD输出
    Private Sub WriteBigMBNetNew()
        ' Both routines read their per-image ratios from this INI file and section; a missing key
        ' falls back to the default passed to GetString.
        Dim winIni As New WINIF
        winIni.Fname = getCFGPath() & "\TowFA_Size.ini"
        winIni.Lpname = "W1H"

        ' The templates must go in this order (cover, project info, body, then parameters),
        ' because each insert appends to the document opened by initDoc.
        With WordApp
            .initDoc("")
            .InsertTemplateFile(strFile1)

            WriteProInfo()

            .SetDefault()
            .InsertTemplateFile(strFile2)

            .SetDefault()
            .InsertLineString("模板长度" & getdata(FindValue("大模板长度", "")) & "mm;")
            .InsertLineString("模板宽度" & getdata(FindValue("大模板宽度", "")) & "mm")

            ' Any value other than 横向 takes the vertical wording. Both branches read the same two
            ' spacing keys and only swap the direction words in the labels.
            If getdata(FindValue("大模板背楞方向", "")) = "横向" Then

                .InsertLineString("背楞横向布置;")
                .InsertLineString("外龙骨竖向间距:" & getdata(FindValue("大模板外龙骨水平间距", "")) & "mm;")
                .InsertLineString("内龙骨水平间距:" & getdata(FindValue("大模板内龙骨竖向间距", "")) & "mm;")

            Else
                .InsertLineString("背楞竖向布置;")
                .InsertLineString("外龙骨水平间距:" & getdata(FindValue("大模板外龙骨水平间距", "")) & "mm;")
                .InsertLineString("内龙骨竖向间距:" & getdata(FindValue("大模板内龙骨竖向间距", "")) & "mm;")

            End If
            .InsertLineString("穿墙孔水平间距:" & getdata(FindValue("大模板穿墙孔水平间距", "")) & "mm;")
            .InsertLineString("穿墙孔竖向间距:" & getdata(FindValue("大模板穿墙孔竖向间距", "")) & "mm。")
            .SetDefault()
            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()

            ' rowNum counts only the drawings actually inserted, so figure numbers stay
            ' consecutive. For example, if MB_Big.wmf is absent, MB_Big0.wmf becomes 图1.
            Dim rowNum As Short = 0
            Dim dblBl As Double
            ' Dir returns an empty string when the file does not exist, so each drawing and its
            ' caption are skipped together.
            If Dir(getWorkPath() & "\MB_Big.wmf") <> "" Then

                ' The height is the width divided by the ratio. A stored value of 2 places the
                ' 400-wide drawing at 200 high, and the default of 1 gives a square frame.
                dblBl = Val(winIni.GetString("W1H13", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big.wmf"), 400, 400 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                         图" & CType(rowNum, String) & " 钢模板构造图")
            End If
            If Dir(getWorkPath() & "\MB_Big0.wmf") <> "" Then

                ' The detail drawings use a 250 width with their own ratio keys. Each image file
                ' is paired with a fixed key, for example MB_Big0 with W1H14.
                dblBl = Val(winIni.GetString("W1H14", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big0.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 穿墙螺栓节点图")
            End If
            If Dir(getWorkPath() & "\MB_Big1.wmf") <> "" Then

                dblBl = Val(winIni.GetString("W1H15", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big1.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 直墙连接节点")
            End If

            If Dir(getWorkPath() & "\MB_Big2.wmf") <> "" Then

                dblBl = Val(winIni.GetString("W1H16", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big2.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 丁字墙节点")
            End If


            If Dir(getWorkPath() & "\MB_Big4.wmf") <> "" Then

                dblBl = Val(winIni.GetString("W1H18", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big4.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 错墙节点模板安装图")
            End If


            If Dir(getWorkPath() & "\MB_Big5.wmf") <> "" Then

                dblBl = Val(winIni.GetString("W1H19", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big5.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 内模组装图")
            End If

            ' MB_Big3 is checked last, after MB_Big4 and MB_Big5, so its corner-joint figure gets
            ' the highest number among the drawings present.
            If Dir(getWorkPath() & "\MB_Big3.wmf") <> "" Then

                dblBl = Val(winIni.GetString("W1H17", "1"))
                .InsertBmpFile((getWorkPath() & "\MB_Big3.wmf"), 250, 250 / dblBl, False, True)
                rowNum += 1
                .InsertLineString("                " & "图" & CType(rowNum, String) & " 阴阳角节点图")
            End If

            .InsertLineString("")
            .SetDefault()
            ' The document is saved under the large-formwork plan name only after every section
            ' and drawing has been appended.
            .SaveDoc("大模板施工方案")
        End With
    End Sub

    '梁模板方案WORD输出
    Private Sub WriteSupportBeamNet()
        Dim lgj1str As String = ""
        Dim lgj2str As String = ""
        Dim vsAr() As String

        Dim winIni As New WINIF
        winIni.Fname = getCFGPath() & "\TowFA_Size.ini"
        winIni.Lpname = "W1H"

        ' The inner-rib material code selects how the rib is described. Codes 0 and 7 build the
        ' text from entered dimensions, and codes 1 to 6 take the section-type text with a prefix
        ' or suffix. Any other code leaves lgj1str empty.
        Dim vsLjlx1 As String = getdata(FindValue("大梁侧模内龙骨龙骨材料", ""))
        If vsLjlx1 = "0" Then
            ' Width 50 and height 100 give "方木50mm×100mm".
            vsAr = {"方木", getdata(FindValue("大梁侧模内龙骨宽度", "")), "mm×", getdata(FindValue("大梁侧模内龙骨高度", "")), "mm"}
            lgj1str = String.Concat(vsAr)
        ElseIf vsLjlx1 = "1" Then
            lgj1str = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(双槽钢)"
        ElseIf vsLjlx1 = "2" Then

            lgj1str = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "双钢管"
        ElseIf vsLjlx1 = "3" Then

            lgj1str = getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf vsLjlx1 = "4" Then

            lgj1str = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(槽钢槽口水平)"
        ElseIf vsLjlx1 = "5" Then

            lgj1str = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(槽钢槽口竖向)"
        ElseIf vsLjlx1 = "6" Then

            lgj1str = "单钢管" & getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf vsLjlx1 = "7" Then

            ' Square steel tube adds a thickness part. Width 50, height 50 and thickness 3 give
            ' "方钢管50mm×50mm×3mm".
            vsAr = {"方钢管", getdata(FindValue("大梁侧模内龙骨宽度", "")), "mm×", getdata(FindValue("大梁侧模内龙骨高度", "")), "mm×", getdata(FindValue("大梁侧模内龙骨厚度", "")), "mm"}
            lgj1str = String.Concat(vsAr)
        End If

        ' Outer ribs use the same code table as the inner ribs, read from the outer-rib keys into
        ' lgj2str.
        Dim vsLjlx2 As String = getdata(FindValue("大梁侧模外龙骨龙骨材料", ""))
        If vsLjlx2 = "0" Then
            vsAr = {"方木", getdata(FindValue("大梁侧模外龙骨宽度", "")), "mm×", getdata(FindValue("大梁侧模外龙骨高度", "")), "mm"}
            lgj2str = String.Concat(vsAr)
        ElseIf vsLjlx2 = "1" Then
            lgj2str = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(双槽钢)"
        ElseIf vsLjlx2 = "2" Then
            lgj2str = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "双钢管"

        ElseIf vsLjlx2 = "3" Then
            lgj2str = getdata(FindValue("大梁侧模外龙骨截面类型1", ""))

        ElseIf vsLjlx2 = "4" Then
            lgj2str = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(槽钢槽口水平)"

        ElseIf vsLjlx2 = "5" Then
            lgj2str = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(槽钢槽口竖向)"

        ElseIf vsLjlx2 = "6" Then

            lgj2str = "单钢管" & getdata(FindValue("大梁侧模外龙骨截面类型1", ""))
        ElseIf vsLjlx2 = "7" Then
            vsAr = {"方钢管", getdata(FindValue("大梁侧模外龙骨宽度", "")), "mm×", getdata(FindValue("大梁侧模外龙骨高度", "")), "mm×", getdata(FindValue("大梁侧模外龙骨厚度", "")), "mm"}
            lgj2str = String.Concat(vsAr)
        End If

        ' Both rib descriptions are built before the document is opened, because the parameter
        ' paragraph uses them.
        WordApp.initDoc("")

        With WordApp
            .SetDefault()

            ' Several template files are inserted back to back. The parameter text that follows
            ' lands after 401.docx.
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102模板支架.docx")

            .InsertTemplateFile("201模板支架.docx")
            .InsertTemplateFile("301模板支架.docx")
            .InsertTemplateFile("401.docx")

            ' One sentence is assembled from pieces: InsertString calls add text to the current
            ' line and InsertLineString ends it.
            .InsertString("梁宽" & getdata(FindValue("大梁侧模断面宽度", "")))
            .InsertString("mm，梁高" & getdata(FindValue("大梁侧模断面高度", "")))
            .InsertLineString("mm，楼板厚度" & getdata(FindValue("楼板现浇厚度1", "")) & "m;")

            ' A numeric value of zero selects small steel formwork, and any other number selects
            ' plywood.
            If Val(getdata(FindValue("大梁侧模面板材料", ""))) = 0 Then

                .InsertLineString("模板面板采用小钢模。")
            Else

                .InsertLineString("模板面板采用普通胶合板。")
            End If

            .InsertString("内龙骨布置" & getdata(FindValue("大梁侧模内龙骨支撑数量", "")))
            .InsertLineString("道，内龙骨采用" & lgj1str & ";")

            .InsertString(" 外龙骨间距" & getdata(FindValue("大梁侧模外龙骨间距", "")))
            .InsertLineString("mm，外龙骨采用" & lgj2str & ";")

            .InsertString("对拉螺栓布置" & getdata(FindValue("大梁侧模对拉螺栓道数", "")))
            .InsertLineString("道，竖向间距" & getdata(FindValue("大梁侧模对拉螺栓水平间距", "")) & "(mm);")
            .InsertLineString("断面跨度方向的间距" & getdata(FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")) & "mm。")
            ' This prints the stored text of the support option. The following call adds the fixed
            ' wording 支设方式.
            .InsertString("承重架采用" & getdata(FindValue("梁底是否增加承重立杆21", "")))

            .InsertLineString("支设方式;")
            .InsertString("梁底增加" & getdata(FindValue("梁底增加承重立杆根数", "")))
            .InsertLineString("根承重立杆，承重杆间距" & getdata(FindValue("梁高梁底增加承重杆间距", "")) & "mm;")

            .InsertString("梁底采用" & getdata(FindValue("梁底木方根数", "")))
            .InsertString("根" & getdata(FindValue("梁底木方宽度", "")))
            .InsertString("mm×" & getdata(FindValue("梁底木方高度", "")))
            .InsertLineString("mm的木方;")


            .InsertLineString("顶托内托梁材料选择" & getdata(FindValue("顶托内托梁材料选择", "")) & "。")
            .InsertString("梁两侧立杆间距" & getdata(FindValue("梁两侧立杆间距", "")))
            .InsertString("(mm)，立杆上端伸出至模板支撑点的长度" & getdata(FindValue("立杆上端伸出至模板支撑点的长度2", "")))
            .InsertLineString("(mm)。")
            ' The printed form name comes from the key ending in 1, while the branch below tests
            ' the numeric key without that suffix.
            .InsertString("板底采用" & getdata(FindValue("板高支架梁底支撑形式1", "")))
            ' Codes 0 and 2 describe timber spacing and size, with code 2 also repeating the
            ' top-bracket beam material. Code 1 prints the timber spacing key as steel-tube
            ' spacing. For any other code, nothing follows the form name on this line.
            If Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 0 Then

                .InsertString("形式;")
                .InsertString("木方间距" & getdata(FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & getdata(FindValue("木方的截面宽度", "")))
                .InsertString("mm×" & getdata(FindValue("木方的截面高度", "")))
                .InsertLineString("mm。")


            ElseIf Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 1 Then

                .InsertLineString("形式;")
                .InsertString("钢管间距" & getdata(FindValue("木方的间隔距离", "")))
                .InsertLineString("mm。")

            ElseIf Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 2 Then

                .InsertLineString("形式;")
                .InsertString("木方间距" & getdata(FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & getdata(FindValue("木方的截面宽度", "")))
                .InsertLineString("mm×" & getdata(FindValue("木方的截面高度", "")) & "mm;")
                .InsertString("顶托内托梁材料选择" & getdata(FindValue("顶托内托梁材料选择", "")))
                .InsertLineString("。")
            End If

            ' The scaffold height shares a line with the step, row and longitudinal spacings that
            ' follow, all in metres.
            .InsertString("脚手架搭设高度" & getdata(FindValue("脚手架搭设高度1", "")) & "m;")

            .InsertString("步距" & getdata(FindValue("脚手架步距2", "")))
            .InsertString("m，排距" & getdata(FindValue("横向间距与排距1", "")))
            .InsertString("m，纵向间距" & getdata(FindValue("横立柱纵向间距1", "")))
            .InsertLineString("m。")
            .InsertLineString("")
            .SetDefault()
            ' The remaining fixed template sections are appended after the parameter paragraph and
            ' before the drawings.
            .InsertTemplateFile("402模板支架.docx")
            .InsertTemplateFile("501模板支架.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            ' Title 4 formatting is applied before the first drawing, and SetDefault resets it
            ' afterwards.
            .SetTitle4()
            If Dir(getWorkPath() & "\SupportBeam_PM.wmf") <> "" Then

                .InsertBmpFile((getWorkPath() & "\SupportBeam_PM.wmf"), 450, -1, False, True)
                ' The figure numbers here are fixed. If the elevation file is absent, the section
                ' drawing is still labelled 图2.
                .InsertLineString("                                           图1 支架立面图")
            End If
            .SetDefault()
            .InsertLineString("")
            .SetDefault()
            If Dir(getWorkPath() & "\SupportBeam_PM_XT.wmf") <> "" Then

                .InsertBmpFile((getWorkPath() & "\SupportBeam_PM_XT.wmf"), 400, -1, False, True)
                .InsertLineString("                                           图2 梁截面放大图")
            End If
            .SetDefault()
            ' The document is saved under the beam and slab support plan name once both optional
            ' drawings have been considered.
            .SaveDoc("梁板模板支撑架设计方案")
        End With
    End Sub

End Class
