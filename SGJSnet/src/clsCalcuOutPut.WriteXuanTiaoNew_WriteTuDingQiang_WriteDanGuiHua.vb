' Generates Word construction-scheme documents for a cantilevered unloading platform, a soil-nail
' wall and a diaphragm wall by driving the shared WordApp object through one fixed sequence. Each
' sequence is: initDoc, opening templates, WriteProInfo, parameter lines, an optional soil-layer
' table, closing templates, a drawing heading, then SaveDoc under a scheme-specific name.
' Parameter text always comes from FindValue passed through getdata. The soil table's columns are
' parallel comma-separated lists matched by position. GetPicture separately maps a calculation
' category and sub-case to a bitmap path under the application's bmp folder.
Imports System.Drawing.Printing
Imports DevExpress.XtraTreeList
Imports UniteText
Imports ZalvaNo.Platform
Imports GarlaVik
Imports Xceed.Document.NET
Imports Xceed.Words.NET

Partial Public Class clsCalcuOutPut


    ''' <summary>
    ''' Writes the beam specification section between the strFile2 and strFile3 templates. The
    ''' template names come from the class fields, not from fixed file names. WriteProInfo runs
    ''' right after strFile1 is inserted, so project details follow the first template.
    ''' </summary>
    Private Sub WriteXuanTiaoNew()

        Dim strD As String, strW As String
        Dim strS1 As String, strS2 As String

        ' The main and secondary beams each need two values: strW or strD holds the section model
        ' and strS1 or strS2 holds the notch orientation. Each output line appends the orientation
        ' directly after the model with no separator.
        strS1 = getdata(FindValue("卸料平台主梁槽钢槽口朝向T", ""))
        strW = getdata(FindValue("卸料平台主梁槽钢型号T", ""))

        strS2 = getdata(FindValue("卸料平台次梁槽钢槽口朝向T", ""))
        strD = getdata(FindValue("卸料平台次梁槽钢型号T", ""))

        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile(strFile2)
            .SetDefault()

            .InsertLineString("主梁采用" & strW & strS1)
            .InsertLineString(" 次梁采用" & strD & strS2)
            .InsertLineString("其材质应符合JGJ80-01的技术条件；")

            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")

            ' Dir returns an empty string when the file is absent, so the picture is skipped while
            ' the heading above it is still written. This drawing is read from the work path and
            ' is left in place afterwards.
            If Dir(getWorkPath() & "\XieLiao1.WMF") <> vbNullString Then
                Call WordApp.InsertBmpFile(getWorkPath() & "\XieLiao1.WMF", 0, 0, True, True)
            End If

            .SetDefault()
            .SaveDoc("悬挑式卸料平台方案")

        End With
    End Sub


    ''' <summary>
    ''' Builds the soil-nail wall document from fixed template names; the 102 and 402 templates are
    ''' the ones specific to this scheme. The body text and table match WriteTuDingQiangNew.
    ''' </summary>
    Private Sub WriteTuDingQiang()
        Dim i As Object
        Dim strD As String, strW As String

        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑TDQ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()

            .InsertLineString("本工程采用土钉墙作为深基坑支护的挡土结构。")
            .InsertLineString("地面标高" & getdata(FindValue("土钉墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("土钉墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("土钉墙方案地下水标高", "")) & "m.")
            .InsertLineString("地质勘探数据表：")

            ' strD lists the soil names separated by commas. The table gets getNumStr(strD, ",") +
            ' 1 rows: a header row plus one row per layer. For example, if getNumStr returns 3,
            ' the table has 4 rows and the loop fills rows 2 to 4 with layers 1 to 3.
            strD = getdata(FindValue("土钉墙方案土名称", ""))

            .InsertTable(getNumStr(strD, ",") + 1, 6)

            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            ' i - 1 serves both as the printed sequence number and as the 1-based position passed
            ' to GetSubStr. Row i therefore shows entry i - 1 of every list. The thickness, unit
            ' weight, cohesion and friction-angle lists must be in the same layer order as the
            ' names.
            For i = 2 To getNumStr(strD, ",") + 1
                .WritCellText(1, i, 1, i - 1)
                .WritCellText(1, i, 2, GetSubStr(strD, i - 1, ","))

                ' The property strings do not depend on i. Each one is fetched again on every pass
                ' and yields the same value each time; only the GetSubStr position changes.
                strW = getdata(FindValue("土钉墙方案土层厚度", ""))
                .WritCellText(1, i, 3, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案重度", ""))
                .WritCellText(1, i, 4, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案内聚力", ""))
                .WritCellText(1, i, 5, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案内摩擦角", ""))
                .WritCellText(1, i, 6, GetSubStr(strW, i - 1, ","))
            Next i

            .InsertLineString("")
            .SetDefault()

            .InsertTemplateFile("402基坑TDQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")

            .SetTitle3()
            .InsertLineString("施工详图：")

            ' getCFGPath is joined without a backslash, unlike getWorkPath above. The drawing is
            ' only found if getCFGPath already ends in a separator.
            If Dir(getCFGPath() & "TUDING.WMF") <> vbNullString Then
                .SetTitle4()
                .InsertLineString("土钉墙剖面图")
                Call .InsertBmpFile(getCFGPath() & "TUDING.WMF", 0, 0, True, True)

                ' The drawing is deleted once it has been inserted. A later run without a
                ' regenerated file writes the heading and sub-heading context but no picture. The
                ' Dir check keeps Kill from running on a missing file.
                Kill(getCFGPath() & "TUDING.WMF")
            End If

            .SetDefault()

            .SaveDoc("土钉墙施工方案")
        End With
    End Sub

    ''' <summary>
    ''' Matches WriteTuDingQiang line for line, except that strFile1, strFile2 and strFile3 replace
    ''' the fixed template lists.
    ''' </summary>
    Private Sub WriteTuDingQiangNew()
        Dim i As Object
        Dim strD As String, strW As String

        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile(strFile2)
            .SetDefault()

            .InsertLineString("本工程采用土钉墙作为深基坑支护的挡土结构。")
            .InsertLineString("地面标高" & getdata(FindValue("土钉墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("土钉墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("土钉墙方案地下水标高", "")) & "m.")
            .InsertLineString("地质勘探数据表：")

            strD = getdata(FindValue("土钉墙方案土名称", ""))

            .InsertTable(getNumStr(strD, ",") + 1, 6)

            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            For i = 2 To getNumStr(strD, ",") + 1
                .WritCellText(1, i, 1, i - 1)
                .WritCellText(1, i, 2, GetSubStr(strD, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案土层厚度", ""))
                .WritCellText(1, i, 3, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案重度", ""))
                .WritCellText(1, i, 4, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案内聚力", ""))
                .WritCellText(1, i, 5, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("土钉墙方案内摩擦角", ""))
                .WritCellText(1, i, 6, GetSubStr(strW, i - 1, ","))
            Next i

            .InsertLineString("")
            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")

            ' Same path rule as the fixed-template version: getCFGPath must end in a separator,
            ' and the file is removed after insertion.
            If Dir(getCFGPath() & "TUDING.WMF") <> vbNullString Then
                .SetTitle4()
                .InsertLineString("土钉墙剖面图")
                Call .InsertBmpFile(getCFGPath() & "TUDING.WMF", 0, 0, True, True)
                Kill(getCFGPath() & "TUDING.WMF")
            End If

            .SetDefault()

            .SaveDoc("土钉墙施工方案")

        End With
    End Sub

    ''' <summary>
    ''' Builds the diaphragm-wall document from fixed template names. It writes wall length,
    ''' thickness, depth, concrete grade and elevations before a soil table keyed by the
    ''' diaphragm-wall property names.
    ''' </summary>
    Private Sub WriteDanGuiHua()
        Dim i As Object
        Dim strD As String, strW As String

        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑DLQ.doc")

            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()


            .InsertLineString("本工程采用地下连续墙作为深基坑支护的挡土结构,又作为永久性的地下室承重外墙。")
            .InsertLineString("连续墙总长度:" & getdata(FindValue("地连墙方案连续墙总长度", "")) & "m;")
            .InsertLineString("墙厚度:" & getdata(FindValue("地连墙方案连续墙厚度", "")) & "m;")
            .InsertLineString("墙深度:" & getdata(FindValue("地连墙方案连续墙深度", "")) & "m;")
            .InsertLineString("混凝土强度等级:" & getdata(FindValue("地连墙方案连续墙混凝土强度等级", "")) & "。")
            .InsertLineString("地面标高" & getdata(FindValue("地连墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("地连墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下连续墙顶标高" & getdata(FindValue("地连墙方案地下连续墙顶标高", "")) & "m;")
            .InsertLineString("嵌入深度" & getdata(FindValue("地连墙方案嵌入深度", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("地连墙方案地下水标高", "")) & "m.")

            .InsertLineString("")
            .InsertLineString("地质勘探数据表：")

            strD = getdata(FindValue("地连墙方案土名称", ""))
            .InsertTable(getNumStr(strD, ",") + 1, 6)

            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            ' This loop uses the same positional scheme as the soil-nail table. Row i takes entry
            ' i - 1 from each diaphragm-wall list, and every list is re-fetched on each pass.
            For i = 2 To getNumStr(strD, ",") + 1
                .WritCellText(1, i, 1, i - 1)
                .WritCellText(1, i, 2, GetSubStr(strD, i - 1, ","))

                strW = getdata(FindValue("地连墙方案土层厚度", ""))
                .WritCellText(1, i, 3, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案重度", ""))
                .WritCellText(1, i, 4, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案内聚力", ""))
                .WritCellText(1, i, 5, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案内摩擦角", ""))
                .WritCellText(1, i, 6, GetSubStr(strW, i - 1, ","))

            Next i
            .SetDefault()

            .InsertTemplateFile("402基坑DLQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")

            ' No drawing is inserted for this scheme, so the heading is followed directly by
            ' SaveDoc.
            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()

            .SaveDoc("地下连续墙施工方案")

        End With
    End Sub


    ''' <summary>
    ''' Matches WriteDanGuiHua except that the template files come from strFile1, strFile2 and
    ''' strFile3. The closing templates run as one strFile3 insert instead of six fixed files.
    ''' </summary>
    Private Sub WriteDanGuiHuaNew()
        Dim i As Object
        Dim strD As String, strW As String

        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile(strFile2)
            .SetDefault()


            .InsertLineString("本工程采用地下连续墙作为深基坑支护的挡土结构,又作为永久性的地下室承重外墙。")
            .InsertLineString("连续墙总长度:" & getdata(FindValue("地连墙方案连续墙总长度", "")) & "m;")
            .InsertLineString("墙厚度:" & getdata(FindValue("地连墙方案连续墙厚度", "")) & "m;")
            .InsertLineString("墙深度:" & getdata(FindValue("地连墙方案连续墙深度", "")) & "m;")
            .InsertLineString("混凝土强度等级:" & getdata(FindValue("地连墙方案连续墙混凝土强度等级", "")) & "。")
            .InsertLineString("地面标高" & getdata(FindValue("地连墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & getdata(FindValue("地连墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下连续墙顶标高" & getdata(FindValue("地连墙方案地下连续墙顶标高", "")) & "m;")
            .InsertLineString("嵌入深度" & getdata(FindValue("地连墙方案嵌入深度", "")) & "m;")
            .InsertLineString("地下水标高" & getdata(FindValue("地连墙方案地下水标高", "")) & "m.")

            .InsertLineString("")
            .InsertLineString("地质勘探数据表：")

            strD = getdata(FindValue("地连墙方案土名称", ""))
            .InsertTable(getNumStr(strD, ",") + 1, 6)

            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            For i = 2 To getNumStr(strD, ",") + 1
                .WritCellText(1, i, 1, i - 1)
                .WritCellText(1, i, 2, GetSubStr(strD, i - 1, ","))

                strW = getdata(FindValue("地连墙方案土层厚度", ""))
                .WritCellText(1, i, 3, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案重度", ""))
                .WritCellText(1, i, 4, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案内聚力", ""))
                .WritCellText(1, i, 5, GetSubStr(strW, i - 1, ","))

                strW = getdata(FindValue("地连墙方案内摩擦角", ""))
                .WritCellText(1, i, 6, GetSubStr(strW, i - 1, ","))

            Next i
            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()

            .SaveDoc("地下连续墙施工方案")

        End With
    End Sub

    ''' <summary>
    ''' Returns a bitmap path: m chooses the calculation category, p the sub-case, and lngT picks
    ''' between the "a"-prefixed file and the plain one. Example: m=2, p=1, lngT=0 gives the bmp
    ''' folder plus "a9.2.2.bmp", while a non-zero lngT gives "9.2.2.bmp". Categories 3 and 4 ignore
    ''' p. An unmatched m or p leaves both names empty, so the result is just the folder path ending
    ''' in "\bmp\".
    ''' </summary>
    Private Function GetPicture(ByVal m As Integer, ByVal p As Integer, Optional ByRef lngT As Object = 0) As String
        Dim strFileA As String
        Dim strFileB As String

        strFileA = ""
        strFileB = ""

        Select Case m
            Case 0 '空架计算
                Select Case p
                    Case 0
                        strFileA = "a9.0.1.bmp"
                        strFileB = "9.0.1.bmp"
                    Case 1
                        strFileA = "a9.0.2.bmp"
                        strFileB = "9.0.2.bmp"
                    Case 2
                        strFileA = "a9.0.3.bmp"
                        strFileB = "9.0.3.bmp"
                    Case 3
                        strFileA = "a9.0.4.bmp"
                        strFileB = "9.0.4.bmp"
                End Select
            Case 1 '满堂架计算
                Select Case p
                    Case 0
                        strFileA = "a9.1.1.bmp"
                        strFileB = "9.1.1.bmp"
                    Case 1
                        strFileA = "a9.1.2.bmp"
                        strFileB = "9.1.2.bmp"
                    Case 2
                        strFileA = "a9.1.3.bmp"
                        strFileB = "9.1.3.bmp"
                    Case 3
                        strFileA = "a9.1.3.bmp"
                        strFileB = "9.1.4.bmp"
                End Select
            Case 2 '脚手架
                Select Case p
                    Case 0
                        strFileA = "a9.2.1.bmp"
                        strFileB = "9.2.1.bmp"
                    Case 1
                        strFileA = "a9.2.2.bmp"
                        strFileB = "9.2.2.bmp"
                    Case 2
                        strFileA = "a9.2.3.bmp"
                        strFileB = "9.2.3.bmp"
                End Select
            Case 3 '群塔架
                strFileA = "a9.3.1.bmp"
                strFileB = "9.3.1.bmp"
            Case 4 '安全网
                strFileA = "a9.4.1.bmp"
                strFileB = "9.4.1.bmp"
        End Select
        ' lngT is a late-bound Object defaulting to 0. Only a value equal to zero selects the "a"
        ' file; any other value selects the plain file.
        If lngT = 0 Then
            GetPicture = My.Application.Info.DirectoryPath & "\bmp\" & strFileA
        Else
            GetPicture = My.Application.Info.DirectoryPath & "\bmp\" & strFileB
        End If
    End Function

    ''' <summary>
    ''' Drops the class's reference to the Word wrapper. Any Write method called afterwards would
    ''' run its With block against Nothing.
    ''' </summary>
    Private Sub Class_Terminate_Renamed()
        WordApp = Nothing
    End Sub

End Class
