' Builds three construction-plan Word documents from values held in Data: one for ground anchors,
' one for steel bracing and one for steel sheet piling. Each routine first reads its parameters
' with Data.getdata(Data.FindValue(label, "")). It then drives the shared WordApp through the same
' call order: initDoc, the cover template 101.doc followed by WriteProInfo, a run of numbered
' template files, a block of generated lines after 401.doc, the remaining templates, a level-3
' "施工详图：" heading, and SaveDoc under a fixed name. SetDefault is called around each generated
' block so that text inserted there uses the default style rather than carrying over template
' formatting.
Option Strict Off
Option Explicit On

Imports SGJSnet.mdlPublic
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Public Class clsCalcuOutPut_bak


#Region "导出锚杆施工方案"
    ''' <summary>
    ''' Ground-anchor plan; the only routine here that also writes a table, with one row per anchor
    ''' level.
    ''' </summary>
    Private Sub WriteMaoGang()

        ' Parameter values are held as Object and concatenated straight into the lines below, so
        ' whatever getdata returns is printed unchanged.
        Dim bjbl As Object = Data.getdata(Data.FindValue("锚杆施工浆体配制灰砂比", ""))
        Dim szblb As Object = Data.getdata(Data.FindValue("锚杆施工浆体配制水灰比为", ""))
        Dim j As Short
        Dim GroupDate As String
        Dim temp As String

        Dim WJJSlSyZL As Object = Data.getdata(Data.FindValue("锚杆施工外加剂掺量", ""))  '外加剂掺量 
        Dim GSTCLcl As Object = Data.getdata(Data.FindValue("锚杆施工锚杆杆体材料", ""))
        Dim GSJXj As Object = Data.getdata(Data.FindValue("锚杆施工钢筋直径", ""))
        Dim GSZKzk As Object = Data.getdata(Data.FindValue("锚杆施工钻孔方法", ""))
        Dim SlGnfs As Object = Data.getdata(Data.FindValue("锚杆施工灌浆方法", ""))
        Dim SNZSDj As Object = Data.getdata(Data.FindValue("锚杆施工水泥强度等级", ""))
        Dim GSKKkkfs As Object = Data.getdata(Data.FindValue("锚杆施工扩孔方法", ""))

        With WordApp
            .initDoc("")

            .InsertTemplateFile("101.doc")
            ' Project information goes right after the cover template and before the topic
            ' template 102基坑MG.doc, so it lands on the opening pages.
            Me.WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑MG.doc")

            .InsertTemplateFile("201基坑.doc")

            .InsertTemplateFile("301基坑.doc")

            .InsertTemplateFile("401.doc")


            .SetDefault()
            .InsertLineString("基本参数:")
            .InsertLineString("（1）灌浆材料")
            .InsertLineString("A. 水泥用强度等级" & SNZSDj & "的普通硅酸盐水泥；")
            .InsertLineString("B. 浆体配制的灰砂比" & bjbl & "，水灰比为" & szblb)
            .InsertLineString("C. 外加剂掺量为" & WJJSlSyZL)

            .InsertLineString("（2）锚杆杆体材料")
            .InsertLineString("选择：" & GSJXj & GSTCLcl)

            .InsertLineString("（3）预应力锚杆参数表")
            temp = Data.getdata(Data.FindValue("锚杆施工标高", ""))
            ' The table gets one header row plus one row for each entry that getNumStr counts in
            ' the comma-separated elevation string, and eight columns to match the headers below.
            ' If getNumStr returns 3, the table has 4 rows.
            .InsertTable(getNumStr(temp, ",") + 1, 8)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "标高(m)")
            .WritCellText(1, 1, 3, "入射角(°)")
            .WritCellText(1, 1, 4, "孔径(mm)")
            .WritCellText(1, 1, 5, "水平距离(m)")
            .WritCellText(1, 1, 6, "自由段(m)")
            .WritCellText(1, 1, 7, "锚固段(m)")
            .WritCellText(1, 1, 8, "预应力(kN)")
            ' Row j takes entry j-1 from each comma-separated list, so with 3 entries rows 2 to 4
            ' receive entries 1 to 3. The row count comes only from the elevation list, so the
            ' other six lists are expected to hold the same number of entries.
            For j = 2 To getNumStr(temp, ",") + 1
                .WritCellText(1, j, 1, CStr(j - 1))

                ' Each column's list is read again on every pass; only the index passed to
                ' GetSubStr changes.
                GroupDate = Data.getdata(Data.FindValue("锚杆施工标高", ""))
                .WritCellText(1, j, 2, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工入射角", ""))
                .WritCellText(1, j, 3, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工孔径", ""))
                .WritCellText(1, j, 4, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工水平距离", ""))
                .WritCellText(1, j, 5, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工自由段", ""))
                .WritCellText(1, j, 6, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工锚固段", ""))
                .WritCellText(1, j, 7, GetSubStr(GroupDate, j - 1, ","))

                GroupDate = Data.getdata(Data.FindValue("锚杆施工预应力", ""))
                .WritCellText(1, j, 8, GetSubStr(GroupDate, j - 1, ","))
            Next

            ' Restores the default style after the table so the next template text does not
            ' inherit table formatting.
            .SetDefault()
            .InsertTemplateFile("402基坑MG.doc")

            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()

            .SaveDoc("土层锚杆施工方案")

        End With
    End Sub
#End Region

#Region "导出钢支撑安装施工方案"
    ''' <summary>
    ''' Steel-bracing plan; writes four parameter lines between 401.doc and 402基坑GZC.doc.
    ''' </summary>
    Private Sub WriteSteelSupper()
        Dim GZCXx As Object = Data.getdata(Data.FindValue("钢支撑钢支撑形式", ""))
        Dim GZCZcgXh As Object = Data.getdata(Data.FindValue("钢支撑支撑钢型号", ""))
        Dim GZCSpzhZczc As Object = Data.getdata(Data.FindValue("钢支撑水平纵横支撑连接形式", ""))
        Dim GZCGzclxjxz As String = Data.getdata(Data.FindValue("钢支撑钢支撑连接形式", ""))

        With WordApp
            .initDoc("")

            .InsertTemplateFile("101.doc")
            Me.WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑GZC.doc")

            .InsertTemplateFile("201基坑.doc")

            .InsertTemplateFile("301基坑.doc")

            .InsertTemplateFile("401.doc")

            .SetDefault()
            .InsertLineString("钢支撑形式为：" & GZCXx)
            .InsertLineString("支撑钢型号为：" & GZCZcgXh)
            .InsertLineString("水平纵横支撑连接形式为：" & GZCSpzhZczc)
            .InsertLineString("钢支撑连接形式为：" + GZCGzclxjxz)
            .SetDefault()

            .InsertTemplateFile("402基坑GZC.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            ' The drawing heading comes before 702基坑GZC.doc, 801.doc and 901.doc here, whereas in
            ' the other two plans it is the last inserted text.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()

            .InsertTemplateFile("702基坑GZC.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetDefault()
            .SaveDoc("钢支撑安装施工方案")

        End With
    End Sub
#End Region

#Region "导出钢板桩施工方案"
    ''' <summary>
    ''' Sheet-pile plan; chooses the pile-type sentence from a numeric code and then lists the
    ''' remaining parameters with their units.
    ''' </summary>
    Private Sub WriteGangBan()

        ' c2dbl turns the stored depth text into a number before it is printed with the "m" unit.
        Dim gbzrtsSdr As Object = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩入土深度", "")))

        ' Val reads only the leading numeric part of the stored text, so text that does not start
        ' with a number gives 0 and selects the closed-type sentence below.
        Dim gbzlb As Integer = Val(Data.getdata(Data.FindValue("钢板桩钢板桩类型", "")))
        Dim gbzxh As Object = Data.getdata(Data.FindValue("钢板桩钢板桩型号", ""))
        Dim wljgdj As Double = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩间距", "")))
        Dim wlbz As Object = Data.getdata(Data.FindValue("钢板桩围檩支架组成形式", ""))

        Dim gbzzj As Object = Data.getdata(Data.FindValue("钢板桩钢板桩转角和封闭合拢方法", ""))
        Dim gbzdzfs As String = Data.getdata(Data.FindValue("钢板桩钢板桩打桩方式", ""))

        Dim wldxHF As Object = Data.getdata(Data.FindValue("钢板桩围檩布置方式", ""))
        Dim gbzZjz As Object = Data.getdata(Data.FindValue("钢板桩钢板桩打桩机", ""))

        With WordApp
            .initDoc("")

            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑GBZ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")

            .SetDefault()
            ' Codes 1 and 2 write the same 离合式 sentence, and any code other than 0, 1 or 2 writes
            ' no pile-type line at all.
            If gbzlb = 0 Then '闭合式钢板
                .InsertLineString("钢板桩采用闭合式钢板桩，型号为：" & gbzxh)
            ElseIf gbzlb = 1 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & gbzxh)
            ElseIf gbzlb = 2 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & gbzxh)
            End If

            .InsertLineString("围檩布置方式：" & wldxHF)
            .InsertLineString("围檩支架组成形式：" & wlbz)
            .InsertLineString("围檩桩入土深度：" & gbzrtsSdr & "m")
            .InsertLineString("钢板桩围檩桩间距：" & wljgdj & "m")
            .InsertLineString("钢板桩转角和封闭合拢方法：" & gbzzj)
            .InsertLineString("钢板桩打桩方式：" & gbzdzfs)
            .InsertLineString("钢板桩打桩机采用：" & gbzZjz)
            .SetDefault()
            .InsertTemplateFile("402基坑GBZ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            ' The drawing heading closes the document, and SetDefault restores the style before
            ' the file is saved.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("钢板桩施工方案设计")
        End With
    End Sub
#End Region

End Class
