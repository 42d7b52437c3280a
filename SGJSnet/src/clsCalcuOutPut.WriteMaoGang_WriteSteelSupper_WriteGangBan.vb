' Generates Word construction-plan documents for three pit-support methods: soil anchor rods,
' steel bracing and steel sheet piles, each in a fixed-template form and a New form. Every method
' first reads its parameters from Data by key. It then drives WordApp in a set order: initDoc
' opens the document, a cover template and WriteProInfo come first, template sections and
' generated lines follow, and SaveDoc ends with a fixed title. SetDefault is called before and
' after each generated block. The New forms replace the hard-coded template chain with the class
' fields strFile1, strFile2 and strFile3, which must hold template names before they run.
Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' Writes the soil anchor plan: grouting and rod-material parameters as text lines, then a
    ''' prestressed-anchor table with one data row per entry of the comma-separated elevation list,
    ''' all wrapped by the fixed 101 to 901 template chain.
    ''' </summary>
    Private Sub WriteMaoGang()
        Dim vgendian As Short
        Dim vWaiJiaJi As Object, vCaizhi As Object, vQianmatou As Object, vQA As Object
        Dim vGang As Object
        Dim vMGLJ As Object, vDrillFang As Object, vGuanJiangFangFa As Object
        Dim vMG_GuanJiangJiaoNiuLi As Object
        Dim vaString As String, v1 As String
        ' Each value is located by key with FindValue and read with getdata. Go by the keys rather
        ' than the variable names: vGuanJiangFangFa receives the cement strength grade that
        ' sentence A inserts, and vQianmatou receives the lime-sand ratio.
        vQianmatou = Data.getdata(Data.FindValue("锚杆施工浆体配制灰砂比", ""))
        vQA = Data.getdata(Data.FindValue("锚杆施工浆体配制水灰比为", ""))
        vWaiJiaJi = Data.getdata(Data.FindValue("锚杆施工外加剂掺量", ""))
        vCaizhi = Data.getdata(Data.FindValue("锚杆施工锚杆杆体材料", ""))
        vGang = Data.getdata(Data.FindValue("锚杆施工钢筋直径", ""))
        vMGLJ = Data.getdata(Data.FindValue("锚杆施工钻孔方法", ""))
        vDrillFang = Data.getdata(Data.FindValue("锚杆施工灌浆方法", ""))
        vGuanJiangFangFa = Data.getdata(Data.FindValue("锚杆施工水泥强度等级", ""))
        vMG_GuanJiangJiaoNiuLi = Data.getdata(Data.FindValue("锚杆施工扩孔方法", ""))
        ' WriteProInfo is called inside this block after initDoc and the cover template, so the
        ' document already exists when it runs.
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")

            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑MG.docx")
            .InsertTemplateFile("201基坑.docx")
            .InsertTemplateFile("301基坑.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString("基本参数:")
            .InsertLineString("（1）灌浆材料")
            .InsertLineString("A. 水泥用强度等级" & vGuanJiangFangFa & "的普通硅酸盐水泥；")
            .InsertLineString("B. 浆体配制的灰砂比" & vQianmatou & "，水灰比为" & vQA)
            .InsertLineString("C. 外加剂掺量为" & vWaiJiaJi)
            .InsertLineString("（2）锚杆杆体材料")
            ' Diameter and material are concatenated with no separator, so the material text
            ' directly follows the diameter value.
            .InsertLineString("选择：" & vGang & vCaizhi)
            .InsertLineString("（3）预应力锚杆参数表")
            ' The elevation list alone sets the table size, which is getNumStr's result for it
            ' plus one header row. If getNumStr returns 3, InsertTable makes 4 rows and the loop
            ' below fills rows 2 to 4.
            vaString = Data.getdata(Data.FindValue("锚杆施工标高", ""))
            .InsertTable(getNumStr(vaString, ",") + 1, 8)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "标高(m)")
            .WritCellText(1, 1, 3, "入射角(°)")
            .WritCellText(1, 1, 4, "孔径(mm)")
            .WritCellText(1, 1, 5, "水平距离(m)")
            .WritCellText(1, 1, 6, "自由段(m)")
            .WritCellText(1, 1, 7, "锚固段(m)")
            .WritCellText(1, 1, 8, "预应力(kN)")
            ' Row vgendian holds list item vgendian − 1: row 2 takes item 1 and row 4 takes item
            ' 3, and column 1 gets that same number as the serial. Every column reads its own list
            ' at this position, so the angle, bore, distance, free-length, bond-length and
            ' prestress lists must follow the order of the elevation list.
            For vgendian = 2 To getNumStr(vaString, ",") + 1
                .WritCellText(1, vgendian, 1, vgendian - 1)
                ' Each list is looked up again on every row. The lookup result is the same on
                ' every row; only the position passed to GetSubStr changes.
                v1 = Data.getdata(Data.FindValue("锚杆施工标高", ""))
                .WritCellText(1, vgendian, 2, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工入射角", ""))
                .WritCellText(1, vgendian, 3, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工孔径", ""))
                .WritCellText(1, vgendian, 4, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工水平距离", ""))
                .WritCellText(1, vgendian, 5, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工自由段", ""))
                .WritCellText(1, vgendian, 6, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工锚固段", ""))
                .WritCellText(1, vgendian, 7, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工预应力", ""))
                .WritCellText(1, vgendian, 8, GetSubStr(v1, vgendian - 1, ","))
            Next


            ' After the table, sections 402 to 901 are appended. The detail-drawing heading is
            ' written last, after all templates, and only SaveDoc follows it.
            .SetDefault()
            .InsertTemplateFile("402基坑MG.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            ' The file is saved under the fixed anchor-plan title whatever the input.
            .SaveDoc("土层锚杆施工方案")

        End With
    End Sub


    ''' <summary>
    ''' Writes the same anchor text and table as WriteMaoGang with only three template inserts.
    ''' strFile1 replaces 101, strFile2 replaces the 102 to 401 chain, and strFile3 replaces 402 to
    ''' 901.
    ''' </summary>
    Private Sub WriteMaoGangNew()
        Dim vWaiJiaJi As Object, vCaizhi As Object, vQianmatou As Object, vQA As Object
        Dim vGang As Object
        Dim vMGLJ As Object, vDrillFang As Object, vGuanJiangFangFa As Object
        Dim vMG_GuanJiangJiaoNiuLi As Object
        Dim vgendian As Short
        Dim vaString As String, v1 As String
        vQianmatou = Data.getdata(Data.FindValue("锚杆施工浆体配制灰砂比", ""))
        vQA = Data.getdata(Data.FindValue("锚杆施工浆体配制水灰比为", ""))
        vWaiJiaJi = Data.getdata(Data.FindValue("锚杆施工外加剂掺量", ""))
        vCaizhi = Data.getdata(Data.FindValue("锚杆施工锚杆杆体材料", ""))
        vGang = Data.getdata(Data.FindValue("锚杆施工钢筋直径", ""))
        vMGLJ = Data.getdata(Data.FindValue("锚杆施工钻孔方法", ""))
        vDrillFang = Data.getdata(Data.FindValue("锚杆施工灌浆方法", ""))
        vGuanJiangFangFa = Data.getdata(Data.FindValue("锚杆施工水泥强度等级", ""))
        vMG_GuanJiangJiaoNiuLi = Data.getdata(Data.FindValue("锚杆施工扩孔方法", ""))

        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)

            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("基本参数:")
            .InsertLineString("（1）灌浆材料")
            .InsertLineString("A. 水泥用强度等级" & vGuanJiangFangFa & "的普通硅酸盐水泥；")
            .InsertLineString("B. 浆体配制的灰砂比" & vQianmatou & "，水灰比为" & vQA)
            .InsertLineString("C. 外加剂掺量为" & vWaiJiaJi)
            .InsertLineString("（2）锚杆杆体材料")
            .InsertLineString("选择：" & vGang & vCaizhi)
            .InsertLineString("（3）预应力锚杆参数表")
            ' Same sizing rule as WriteMaoGang: the elevation list alone decides the number of
            ' table rows, and the loop fills rows 2 onward.
            vaString = Data.getdata(Data.FindValue("锚杆施工标高", ""))
            .InsertTable(getNumStr(vaString, ",") + 1, 8)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "标高(m)")
            .WritCellText(1, 1, 3, "入射角(°)")
            .WritCellText(1, 1, 4, "孔径(mm)")
            .WritCellText(1, 1, 5, "水平距离(m)")
            .WritCellText(1, 1, 6, "自由段(m)")
            .WritCellText(1, 1, 7, "锚固段(m)")
            .WritCellText(1, 1, 8, "预应力(kN)")
            For vgendian = 2 To getNumStr(vaString, ",") + 1
                .WritCellText(1, vgendian, 1, vgendian - 1)
                v1 = Data.getdata(Data.FindValue("锚杆施工标高", ""))
                .WritCellText(1, vgendian, 2, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工入射角", ""))
                .WritCellText(1, vgendian, 3, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工孔径", ""))
                .WritCellText(1, vgendian, 4, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工水平距离", ""))
                .WritCellText(1, vgendian, 5, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工自由段", ""))
                .WritCellText(1, vgendian, 6, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工锚固段", ""))
                .WritCellText(1, vgendian, 7, GetSubStr(v1, vgendian - 1, ","))
                v1 = Data.getdata(Data.FindValue("锚杆施工预应力", ""))
                .WritCellText(1, vgendian, 8, GetSubStr(v1, vgendian - 1, ","))
            Next

            .SetDefault()
            .InsertTemplateFile(strFile3)

            ' The detail-drawing heading still closes the document after strFile3.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("土层锚杆施工方案")

        End With
    End Sub


    ''' <summary>
    ''' Writes the steel bracing plan: four bracing parameters as plain lines, placed between the
    ''' GZC-specific 102 and 402 templates and the shared pit templates.
    ''' </summary>
    Private Sub WriteSteelSupper()
        Dim vWaiJiaJi As Object, vCaizhi As Object, vQianmatou As String
        Dim vGang As Object
        vWaiJiaJi = Data.getdata(Data.FindValue("钢支撑钢支撑形式", ""))
        vCaizhi = Data.getdata(Data.FindValue("钢支撑支撑钢型号", ""))
        vGang = Data.getdata(Data.FindValue("钢支撑水平纵横支撑连接形式", ""))
        ' vQianmatou is declared String here, so the getdata result is converted to text on
        ' assignment, unlike the other three Object values.
        vQianmatou = Data.getdata(Data.FindValue("钢支撑钢支撑连接形式", ""))
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")

            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑GZC.docx")
            .InsertTemplateFile("201基坑.docx")
            .InsertTemplateFile("301基坑.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString("钢支撑形式为：" & vWaiJiaJi)
            .InsertLineString("支撑钢型号为：" & vCaizhi)
            .InsertLineString("水平纵横支撑连接形式为：" & vGang)
            .InsertLineString("钢支撑连接形式为：" & vQianmatou)
            .SetDefault()

            .InsertTemplateFile("402基坑GZC.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            ' Unlike the anchor and sheet-pile plans, the detail-drawing heading comes before
            ' 702基坑GZC. That template follows it, and 801 and 901 close the document.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .InsertTemplateFile("702基坑GZC.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetDefault()
            .SaveDoc("钢支撑安装施工方案")

        End With
    End Sub

    ''' <summary>
    ''' Writes the same four lines as WriteSteelSupper, between strFile2 and strFile3. This form
    ''' writes no detail-drawing heading, so strFile3 is the last content before saving.
    ''' </summary>
    Private Sub WriteSteelSupperNew()
        Dim vWaiJiaJi As Object, vCaizhi As Object, vQianmatou As String
        Dim vGang As Object
        vWaiJiaJi = Data.getdata(Data.FindValue("钢支撑钢支撑形式", ""))
        vCaizhi = Data.getdata(Data.FindValue("钢支撑支撑钢型号", ""))
        vGang = Data.getdata(Data.FindValue("钢支撑水平纵横支撑连接形式", ""))
        vQianmatou = Data.getdata(Data.FindValue("钢支撑钢支撑连接形式", ""))
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)

            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("钢支撑形式为：" & vWaiJiaJi)
            .InsertLineString("支撑钢型号为：" & vCaizhi)
            .InsertLineString("水平纵横支撑连接形式为：" & vGang)
            .InsertLineString("钢支撑连接形式为：" & vQianmatou)
            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetDefault()
            .SaveDoc("钢支撑安装施工方案")

        End With
    End Sub
    ''' <summary>
    ''' Writes the steel sheet-pile plan. The pile type picks the opening sentence, then lines for
    ''' purlin layout, support form, depth, spacing, corner closure, driving method and rig follow.
    ''' </summary>
    Private Sub WriteGangBan()
        Dim vDepth As Object, vDistance As Double, vJiesou As Integer
        Dim vCaizhi As Object, vType As Object, vDrill As Object, vDaang As String
        Dim vFenTou As Object, vLike As Object


        ' Depth and spacing pass through c2dbl before being joined with the unit, so a value of 6
        ' from c2dbl gives the text 6m.
        vDepth = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩入土深度", "")))
        vDistance = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩间距", "")))
        vDrill = Data.getdata(Data.FindValue("钢板桩钢板桩打桩机", ""))
        vFenTou = Data.getdata(Data.FindValue("钢板桩围檩支架组成形式", ""))
        ' Val reads the leading number of the type text and returns 0 for empty or non-numeric
        ' text, so a missing type selects the closed-type sentence. The Double from Val is rounded
        ' into the Integer, so "1.6" becomes 2.
        vJiesou = Val(Data.getdata(Data.FindValue("钢板桩钢板桩类型", "")))
        vCaizhi = Data.getdata(Data.FindValue("钢板桩钢板桩型号", ""))
        vType = Data.getdata(Data.FindValue("钢板桩围檩布置方式", ""))
        vLike = Data.getdata(Data.FindValue("钢板桩钢板桩转角和封闭合拢方法", ""))
        vDaang = Data.getdata(Data.FindValue("钢板桩钢板桩打桩方式", ""))

        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")

            WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102基坑GBZ.docx")
            .InsertTemplateFile("201基坑.docx")
            .InsertTemplateFile("301基坑.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            ' A value of 0 writes the closed-type sentence. Values 1 and 2 both write the same
            ' separated-type sentence, and any other value writes no type line at all.
            If vJiesou = 0 Then
                .InsertLineString("钢板桩采用闭合式钢板桩，型号为：" & vCaizhi)
            ElseIf vJiesou = 1 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & vCaizhi)
            ElseIf vJiesou = 2 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & vCaizhi)
            End If
            .InsertLineString("围檩布置方式：" & vType)
            .InsertLineString("围檩支架组成形式：" & vFenTou)
            .InsertLineString("围檩桩入土深度：" & vDepth & "m")
            .InsertLineString("钢板桩围檩桩间距：" & vDistance & "m")
            .InsertLineString("钢板桩转角和封闭合拢方法：" & vLike)
            .InsertLineString("钢板桩打桩方式：" & vDaang)
            .InsertLineString("钢板桩打桩机采用：" & vDrill)
            .SetDefault()

            .InsertTemplateFile("402基坑GBZ.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            ' The detail-drawing heading comes after 901, just before saving.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("钢板桩施工方案设计")

        End With
    End Sub
    ''' <summary>
    ''' Writes the same content as WriteGangBan, with strFile1, strFile2 and strFile3 in place of
    ''' the fixed templates. The heading follows strFile3.
    ''' </summary>
    Private Sub WriteGangBanNew()
        Dim vDepth As Object, vDistance As Double, vJiesou As Integer
        Dim vCaizhi As Object, vType As Object, vDrill As Object, vDaang As String
        Dim vFenTou As Object, vLike As Object


        vDepth = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩入土深度", "")))
        vDistance = c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩间距", "")))
        vDrill = Data.getdata(Data.FindValue("钢板桩钢板桩打桩机", ""))
        vFenTou = Data.getdata(Data.FindValue("钢板桩围檩支架组成形式", ""))
        vJiesou = Val(Data.getdata(Data.FindValue("钢板桩钢板桩类型", "")))
        vCaizhi = Data.getdata(Data.FindValue("钢板桩钢板桩型号", ""))
        vType = Data.getdata(Data.FindValue("钢板桩围檩布置方式", ""))
        vLike = Data.getdata(Data.FindValue("钢板桩钢板桩转角和封闭合拢方法", ""))
        vDaang = Data.getdata(Data.FindValue("钢板桩钢板桩打桩方式", ""))

        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)

            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            ' Uses the same type selection as WriteGangBan: 0, 1 or 2 chooses a sentence, and any
            ' other value skips it.
            If vJiesou = 0 Then
                .InsertLineString("钢板桩采用闭合式钢板桩，型号为：" & vCaizhi)
            ElseIf vJiesou = 1 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & vCaizhi)
            ElseIf vJiesou = 2 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & vCaizhi)
            End If
            .InsertLineString("围檩布置方式：" & vType)
            .InsertLineString("围檩支架组成形式：" & vFenTou)
            .InsertLineString("围檩桩入土深度：" & vDepth & "m")
            .InsertLineString("钢板桩围檩桩间距：" & vDistance & "m")
            .InsertLineString("钢板桩转角和封闭合拢方法：" & vLike)
            .InsertLineString("钢板桩打桩方式：" & vDaang)
            .InsertLineString("钢板桩打桩机采用：" & vDrill)
            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("钢板桩施工方案设计")

        End With
    End Sub

End Class
