' Builds Word construction-plan documents for a beam and slab formwork support frame and for tower
' cranes, all through the shared WordApp object. Each Write method starts a new document with
' initDoc, inserts a cover template, and calls WriteProInfo to write the project details after it.
' It then inserts further templates mixed with generated text, adds any drawings already exported
' as .wmf files in the work path, and finishes with SaveDoc. Parameter values are read by Chinese
' key through FindValue and getData, and project details come from gstrCurPro. Content appears in
' call order, so changing the order of calls moves sections in the output.
Partial Public Class clsCalcuOutPutOffice
    Private Sub WriteSupportBeamNetNew()
        Dim MyFile As WINIF = New WINIF()
        Dim FName As String
        Dim Profilename As String = ""
        FName = getCFGPath()
        MyFile.Fname = FName & "\TowFA_Size.ini"
        MyFile.Lpname = "W1H"
        Dim sMuPingWaiLongGu As String = ""

        '梁侧模内龙骨龙骨材料
        Select Case getData(FindValue("大梁侧模内龙骨龙骨材料", ""))
            Case 0
                Profilename = "方木" & getData(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" + getData(FindValue("大梁侧模内龙骨高度", "")) & "mm"
            Case 1
                Profilename = getData(FindValue("大梁侧模内龙骨截面类型1", "")) + "(双槽钢)"
            Case 2
                Profilename = getData(FindValue("大梁侧模内龙骨截面类型1", "")) + "双钢管"
            Case 3
                Profilename = getData(FindValue("大梁侧模内龙骨截面类型1", ""))
            Case 4
                Profilename = getData(FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口水平)"
            Case 5
                Profilename = getData(FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口竖向)"
            Case 6
                Profilename = "单钢管" + getData(FindValue("大梁侧模内龙骨截面类型1", ""))
            Case 7
                Profilename = "方钢管" & getData(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" + getData(FindValue("大梁侧模内龙骨高度", "")) & "mm×" + getData(FindValue("大梁侧模内龙骨厚度", "")) & "mm"
        End Select

        '梁侧模外龙骨龙骨材料
        Select Case getData(FindValue("大梁侧模外龙骨龙骨材料", ""))
            Case 0
                sMuPingWaiLongGu = "方木" & getData(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" + getData(FindValue("大梁侧模外龙骨高度", "")) & "mm"
            Case 1
                sMuPingWaiLongGu = getData(FindValue("大梁侧模外龙骨截面类型1", "")) + "(双槽钢)"
            Case 2
                sMuPingWaiLongGu = getData(FindValue("大梁侧模外龙骨截面类型1", "")) + "双钢管"
            Case 3
                sMuPingWaiLongGu = getData(FindValue("大梁侧模外龙骨截面类型1", ""))
            Case 4
                sMuPingWaiLongGu = getData(FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口水平)"
            Case 5
                sMuPingWaiLongGu = getData(FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口竖向)"
            Case 6
                sMuPingWaiLongGu = "单钢管" + getData(FindValue("大梁侧模外龙骨截面类型1", ""))
            Case 7
                sMuPingWaiLongGu = "方钢管" & getData(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" + getData(FindValue("大梁侧模外龙骨高度", "")) & "mm×" + getData(FindValue("大梁侧模外龙骨厚度", "")) & "mm"
        End Select
        ' The document must exist before the With block writes into it; strFile1, strFile2 and
        ' strFile3 bracket the generated text as cover, parameter section and closing section.
        WordApp.initDoc("")
        With WordApp
            .SetDefault()
            .InsertTemplateFile(strFile1)
            ' Called between the cover template and the next SetDefault so the project details sit
            ' under the cover in title 4 style; WriteProInfo leaves the default style set, and
            ' SetDefault is repeated here before the next template.
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            ' Sentences are built in pieces: InsertString continues the current line and
            ' InsertLineString ends it. For example, width 300 and height 800 produce
            ' "梁宽300mm，梁高800mm，楼板厚度…" on one line.
            .InsertString("梁宽" & getData(FindValue("大梁侧模断面宽度", "")))
            .InsertString("mm，梁高" & getData(FindValue("大梁侧模断面高度", "")))
            .InsertLineString("mm，楼板厚度" & getData(FindValue("楼板现浇厚度1", "")) & "m;")
            ' Val returns 0 for an empty or non-numeric value, so a missing panel material setting
            ' is reported as small steel formwork; any non-zero value selects plywood.
            If Val(getData(FindValue("大梁侧模面板材料", ""))) = 0 Then
                .InsertLineString("模板面板采用小钢模。")
            Else
                .InsertLineString("模板面板采用普通胶合板。")
            End If
            ' Writes the rib and tie-bolt sentences using the section names prepared by the two
            ' Select Case blocks above.
            .InsertString("内龙骨布置" & getData(FindValue("大梁侧模内龙骨支撑数量", "")))
            .InsertLineString("道，内龙骨采用" & Profilename & ";")
            .InsertString(" 外龙骨间距" & getData(FindValue("大梁侧模外龙骨间距", "")))
            .InsertLineString("mm，外龙骨采用" & sMuPingWaiLongGu & ";")
            .InsertString("对拉螺栓布置" & getData(FindValue("大梁侧模对拉螺栓道数", "")))
            .InsertLineString("道，竖向间距" & getData(FindValue("大梁侧模对拉螺栓水平间距", "")) & "(mm);")
            .InsertLineString("断面跨度方向的间距" & getData(FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")) & "mm。")
            .InsertString("承重架采用" & getData(FindValue("梁底是否增加承重立杆21", "")))
            .InsertLineString("支设方式;")
            .InsertString("梁底增加" & getData(FindValue("梁底增加承重立杆根数", "")))
            .InsertLineString("根承重立杆，承重杆间距" & getData(FindValue("梁高梁底增加承重杆间距", "")) & "mm;")
            .InsertString("梁底采用" & getData(FindValue("梁底木方根数", "")))
            .InsertString("根" & getData(FindValue("梁底木方宽度", "")))
            .InsertString("mm×" & getData(FindValue("梁底木方高度", "")))
            .InsertLineString("mm的木方;")
            .InsertLineString("顶托内托梁材料选择" & getData(FindValue("顶托内托梁材料选择", "")) & "。")
            .InsertString("梁两侧立杆间距" & getData(FindValue("梁两侧立杆间距", "")))
            .InsertString("(mm)，立杆上端伸出至模板支撑点的长度" & getData(FindValue("立杆上端伸出至模板支撑点的长度2", "")))
            .InsertLineString("(mm)。")
            ' The support form's display text is written first, then the numeric code under a
            ' separate key picks the tail. Code 0 adds timber spacing and size, 1 adds only steel
            ' tube spacing, and 2 adds timber details plus the top bracket beam material.
            .InsertString("板底采用" & getData(FindValue("板高支架梁底支撑形式1", "")))
            ' For any code other than 0, 1 or 2, nothing follows the support form text, and the
            ' scaffold height sentence below continues on the same line.
            If Val(getData(FindValue("板高支架梁底支撑形式", ""))) = 0 Then
                .InsertString("形式;")
                .InsertString("木方间距" & getData(FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & getData(FindValue("木方的截面宽度", "")))
                .InsertString("mm×" & getData(FindValue("木方的截面高度", "")))
                .InsertLineString("mm。")
            ElseIf Val(getData(FindValue("板高支架梁底支撑形式", ""))) = 1 Then
                .InsertLineString("形式;")
                .InsertString("钢管间距" & getData(FindValue("木方的间隔距离", "")))
                .InsertLineString("mm。")
            ElseIf Val(getData(FindValue("板高支架梁底支撑形式", ""))) = 2 Then
                .InsertLineString("形式;")
                .InsertString("木方间距" & getData(FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & getData(FindValue("木方的截面宽度", "")))
                .InsertLineString("mm×" & getData(FindValue("木方的截面高度", "")) & "mm;")
                .InsertString("顶托内托梁材料选择" & getData(FindValue("顶托内托梁材料选择", "")))
                .InsertLineString("。")
            End If
            ' Scaffold height, step, row spacing and longitudinal spacing are all written in
            ' metres on one line.
            .InsertString("脚手架搭设高度" & getData(FindValue("脚手架搭设高度1", "")) & "m;")
            .InsertString("步距" & getData(FindValue("脚手架步距2", "")))
            .InsertString("m，排距" & getData(FindValue("横向间距与排距1", "")))
            .InsertString("m，纵向间距" & getData(FindValue("横立柱纵向间距1", "")))
            .InsertLineString("m。")
            .InsertLineString("")
            .SetDefault()
            ' The closing template goes in before the drawing heading, so the drawings end the
            ' document.
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Dir returns an empty string when the file is absent, so each drawing and its caption
            ' are added only if the elevation or section image was exported to the work path
            ' beforehand.
            If Dir(getWorkPath() + "\SupportBeam_PM.wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\SupportBeam_PM.wmf", 450, -1, False, True)
                .InsertLineString("                                           图1 支架立面图")
            End If
            .SetDefault()
            .InsertLineString("")
            .SetDefault()
            If Dir(getWorkPath() + "\SupportBeam_PM_XT.wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\SupportBeam_PM_XT.wmf", 400, -1, False, True)
                .InsertLineString("                                           图2 梁截面放大图")
            End If
            .SetDefault()
            ' Saves under a fixed title; the two-argument InsertBmpFile calls above use widths 450
            ' and 400 for the two figures.
            .SaveDoc("梁板模板支撑架设计方案")
        End With
    End Sub
    ''' <summary>
    ''' Writes the project header block in title 4 style and ends with the default style set.
    ''' </summary>
    Private Sub WriteProInfo()
        Dim sTemp As String
        Dim sAddress As String
        Dim sPrjArea As String
        Dim sTotalHeight As String
        Dim sFloor As String
        Dim sStdLayerHeight As String
        Dim sPrjName As String

        '入口参数初始化
        sTemp = GetSubStr(GetProValue(gstrCurPro), 2, ",")
        ' The project name is the second "〗"-separated part of gstrCurPro itself, not of the
        ' looked-up record.
        sPrjName = GetSubStr(gstrCurPro, 2, "〗")
        sAddress = GetSubStr(sTemp, 1, "&")
        Dim sStrctType As String
        Dim sConsPeri As String

        sStrctType = GetSubStr(sTemp, 2, "&")
        sConsPeri = GetSubStr(sTemp, 3, "&")
        sPrjArea = GetSubStr(sTemp, 4, "&")
        sTotalHeight = GetSubStr(sTemp, 5, "&")
        sFloor = GetSubStr(sTemp, 6, "&")
        sStdLayerHeight = GetSubStr(sTemp, 7, "&")

        '写入项目信息
        With WordApp
            .SetTitle4()
            .InsertLineString("         工程名称：" & sPrjName)
            .InsertLineString("         地址：" & sAddress)
            .InsertLineString("         结构类型：" & sStrctType)
            .InsertLineString("         计划工期：" & sConsPeri)
            ' The area line is left open so that "m" and a "2" written in the note font form the
            ' square-metre unit; SetDefault restores the font, and the empty InsertLineString then
            ' ends the line.
            .InsertString("         施工面积：" & sPrjArea & "m")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString("")
            .InsertLineString("         总高度：" + sTotalHeight + "m")
            .InsertLineString("         层数：" + sFloor)
            .InsertLineString("         标准层高：" + sStdLayerHeight + "m")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Writes the tower crane parameter block: a title 3 heading followed by one default-style line
    ''' per value, each read by key and followed by its unit where one is shown.
    ''' </summary>
    Private Sub writeTowerInfo()
        Dim sTemp As String
        With WordApp
            .SetTitle3()
            .InsertLineString("塔吊技术性能参数")
            '设置段落行距和字体
            .SetTitle4()
            sTemp = getData(FindValue("塔吊型号", ""))
            ' SetDefault comes before the first value line, so the parameter lines use the default
            ' style rather than title 4.
            .SetDefault()
            .InsertLineString("型号：" & sTemp)
            sTemp = getData(FindValue("塔吊规格", ""))
            .InsertLineString("规格：" & sTemp)
            sTemp = getData(FindValue("最大起重力矩", ""))
            .InsertLineString("起重力矩：" & sTemp & "kN.m")
            sTemp = getData(FindValue("最大起重荷载", ""))
            .InsertLineString("起重量：" & sTemp & "kN")
            sTemp = getData(FindValue("塔吊工程信息回转半径", ""))
            .InsertLineString("回转半径：" & sTemp & "m")
            sTemp = getData(FindValue("塔吊起重高度", ""))
            .InsertLineString("起升（安装）高度：" & sTemp & "m")
            sTemp = getData(FindValue("塔吊附着节点数", ""))
            .InsertLineString("附墙道数：" & sTemp)
            sTemp = getData(FindValue("塔吊自重", ""))
            ' The self-weight value is written without a unit, unlike the lines above, so any unit
            ' must come from the stored value itself.
            .InsertLineString("整机（主要零部件）重量和尺寸：" & sTemp)
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Assembles the three-pole tower crane plan from fixed template file names. The crane
    ''' parameter block goes between templates 401 and 402, and the project details go after the
    ''' cover.
    ''' </summary>
    Private Sub WriteTowerFA_ThreePole()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.docx") '封面
            WriteProInfo() '插入项目信息，固定格式
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            '------------插入平面布置图开始-------
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Each image name combines a fixed prefix, the _TP suffix and gCurFileName. Only
            ' images that Dir finds in the work path are inserted, and no captions are written.
            If Dir(getWorkPath() + "\FuZhou_li_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou_li_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\FuZhou1_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou1_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\ThreePoleJiChu_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\ThreePoleJiChu_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\FourPoleJiChu_PM_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FourPoleJiChu_PM_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            '------------插入平面布置图结束--------
            .SetDefault()
            ' All three tower crane methods save under the same document title.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' Follows the same sequence as WriteTowerFA_ThreePole, but takes the cover, body and closing
    ''' templates from strFile1, strFile2 and strFile3 instead of the numbered file list. The
    ''' drawing step is the same.
    ''' </summary>
    Private Sub WriteTowerFA_ThreePoleNew()
        With WordApp
            .initDoc("")
            .InsertTemplateFile(strFile1)
            WriteProInfo() '插入项目信息，固定格式
            .SetDefault()
            .InsertTemplateFile(strFile2)
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile(strFile3)
            '------------插入平面布置图开始-------
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir(getWorkPath() + "\FuZhou_li_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou_li_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\FuZhou1_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou1_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\ThreePoleJiChu_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\ThreePoleJiChu_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\FourPoleJiChu_PM_TP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FourPoleJiChu_PM_TP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            '------------插入平面布置图结束--------
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' Follows the same template sequence as WriteTowerFA_ThreePole; only the drawing step differs.
    ''' </summary>
    Private Sub WriteTowerFA_SinglePole()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.docx") '封面
            WriteProInfo() '插入项目信息，固定格式
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            '------------插入平面布置图开始-------
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Single-pole drawings use the _SP suffix with their own base names, so images
            ' exported for the three-pole layout are not picked up here.
            If Dir(getWorkPath() + "\FuZhou_li_SP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou_li_SP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\FuZhou1_SP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\FuZhou1_SP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\SavageJiChu_SP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\SavageJiChu_SP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() + "\SinglePole_PM_SP" + gCurFileName + ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() + "\SinglePole_PM_SP" + gCurFileName + ".wmf", 0, 0, True, True)
            End If
            '------------插入平面布置图结束--------
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

End Class
