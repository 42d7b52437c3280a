' Builds Word construction-plan documents for three support types: anchor rods (锚杆), steel struts
' (钢支撑) and steel sheet piles (钢板桩). Each method reads its parameters from Data by pairing
' FindValue with getdata, then drives WordApp in a fixed order: initDoc, a cover template,
' WriteProInfo, SetDefault, body templates, the generated parameter text, closing templates, and
' SaveDoc. Each type has two methods. One uses fixed template file names. The other, with the New
' suffix, takes its templates from strFile1, strFile2 and strFile3 and writes the same generated
' text between them. Every inserted block lands after the previous one, so reordering calls
' reorders the document.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports CADReadOperate
Imports mySoftFuncs
Imports CADDataStruct
Imports System.Windows.Forms

Partial Public Class clsCalcuOutPutOffice

#Region "锚杆"
    ''' <summary>
    ''' Writes the anchor-rod plan. It prints the grout and rod-material lines, then an 8-column
    ''' table with one body row per elevation entry, and places the table between template 401.docx
    ''' and 402基坑MG.docx.
    ''' </summary>
    Private Sub WriteMaoGang()
        Dim strJiahao As String
        Dim str As String
        Dim paraCell As Object

        ' i is Int16, so the row count taken from the elevation list has to fit that type, or the
        ' For bounds cannot be converted.
        Dim i As Int16
        Dim SS0, Space, SS1, AN As Object

        ' Each value is kept as whatever getdata returns, and the & operator turns it into text
        ' where the line is built.
        Space = Data.getdata(Data.FindValue("锚杆施工浆体配制灰砂比"))
        SS0 = Data.getdata(Data.FindValue("锚杆施工浆体配制水灰比为"))
        AN = Data.getdata(Data.FindValue("锚杆施工外加剂掺量"))
        SS1 = Data.getdata(Data.FindValue("锚杆施工锚杆杆体材料"))
        Dim SS2 = Data.getdata(Data.FindValue("锚杆施工钢筋直径"))
        Dim SS3 = Data.getdata(Data.FindValue("锚杆施工钻孔方法"))
        Dim SS4 = Data.getdata(Data.FindValue("锚杆施工灌浆方法"))
        Dim SS5 = Data.getdata(Data.FindValue("锚杆施工水泥强度等级"))
        Dim SS6 = Data.getdata(Data.FindValue("锚杆施工扩孔方法"))
        ' WriteProInfo has no leading dot, so it is not a WordApp call. It runs right after the
        ' cover template and before SetDefault, so its output follows the cover.
        With WordApp
            .initDoc()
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
            .InsertLineString("A. 水泥用强度等级" & SS5 & "的普通硅酸盐水泥；")
            .InsertLineString("B. 浆体配制的灰砂比" & Space & "，水灰比为" & SS0 & "")
            .InsertLineString("C. 外加剂掺量为" & AN & "")
            .InsertLineString("（2）锚杆杆体材料")
            .InsertLineString("选择：" & SS2 & SS1 & "")
            .InsertLineString("（3）预应力锚杆参数表")
            ' The elevation list alone decides how many rows the table gets. The other columns are
            ' read by the same position, and nothing here checks that they have as many entries.
            str = Data.getdata(Data.FindValue("锚杆施工标高"))
            ' Row 1 is the header, so the table has one more row than getNumStr returns. If it
            ' returns 3 for the elevation list, the table has 4 rows, and rows 2 to 4 receive
            ' items 1 to 3 of every list.
            .InsertTable(getNumStr(str, ",") + 1, 8)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "标高(m)")
            .WritCellText(1, 1, 3, "入射角(°)")
            .WritCellText(1, 1, 4, "孔径(mm)")
            .WritCellText(1, 1, 5, "水平距离(m)")
            .WritCellText(1, 1, 6, "自由段(m)")
            .WritCellText(1, 1, 7, "锚固段(m)")
            .WritCellText(1, 1, 8, "预应力(kN)")
            ' Each column list is fetched again on every pass and indexed with i - 1. Row i
            ' therefore takes the (i - 1)th comma-separated item from each parameter.
            For i = 2 To getNumStr(str, ",") + 1
                ' The serial number is i - 1, so the first data row reads 1.
                .WritCellText(1, i, 1, i - 1)
                strJiahao = Data.getdata(Data.FindValue("锚杆施工标高"))
                .WritCellText(1, i, 2, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工入射角"))
                .WritCellText(1, i, 3, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工孔径"))
                .WritCellText(1, i, 4, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工水平距离"))
                .WritCellText(1, i, 5, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工自由段"))
                .WritCellText(1, i, 6, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工锚固段"))
                .WritCellText(1, i, 7, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工预应力"))
                .WritCellText(1, i, 8, GetSubStr(strJiahao, i - 1, ","))
            Next

            ' Resets formatting after the table so the templates that follow do not inherit table
            ' or cell styling.
            .SetDefault()

            .InsertTemplateFile("402基坑MG.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")

            ' Switches to the level-3 heading style only for the drawing heading. SetDefault comes
            ' before SaveDoc so nothing later is written in the heading style.
            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()
            .SaveDoc("土层锚杆施工方案")
        End With
    End Sub
    ''' <summary>
    ''' Produces the same parameter lines and table as WriteMaoGang. The fixed template sequence is
    ''' replaced by three paths: strFile1 before the project info, strFile2 before the parameters,
    ''' and strFile3 after the table.
    ''' </summary>
    Private Sub WriteMaoGangNew()
        Dim strJiahao As String
        Dim str As String
        Dim paraCell As Object

        Dim i As Int16
        Dim SS0, Space, SS1, AN As Object

        Space = Data.getdata(Data.FindValue("锚杆施工浆体配制灰砂比"))
        SS0 = Data.getdata(Data.FindValue("锚杆施工浆体配制水灰比为"))
        AN = Data.getdata(Data.FindValue("锚杆施工外加剂掺量"))
        SS1 = Data.getdata(Data.FindValue("锚杆施工锚杆杆体材料"))
        Dim SS2 = Data.getdata(Data.FindValue("锚杆施工钢筋直径"))
        Dim SS3 = Data.getdata(Data.FindValue("锚杆施工钻孔方法"))
        Dim SS4 = Data.getdata(Data.FindValue("锚杆施工灌浆方法"))
        Dim SS5 = Data.getdata(Data.FindValue("锚杆施工水泥强度等级"))
        Dim SS6 = Data.getdata(Data.FindValue("锚杆施工扩孔方法"))
        With WordApp
            .initDoc()
            ' WriteProInfo follows this insertion, so strFile1 plays the same role as 101.docx in
            ' the fixed-name version.
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("基本参数:")
            .InsertLineString("（1）灌浆材料")
            .InsertLineString("A. 水泥用强度等级" & SS5 & "的普通硅酸盐水泥；")
            .InsertLineString("B. 浆体配制的灰砂比" & Space & "，水灰比为" & SS0 & "")
            .InsertLineString("C. 外加剂掺量为" & AN & "")
            .InsertLineString("（2）锚杆杆体材料")
            .InsertLineString("选择：" & SS2 & SS1 & "")
            .InsertLineString("（3）预应力锚杆参数表")
            str = Data.getdata(Data.FindValue("锚杆施工标高"))
            .InsertTable(getNumStr(str, ",") + 1, 8)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "标高(m)")
            .WritCellText(1, 1, 3, "入射角(°)")
            .WritCellText(1, 1, 4, "孔径(mm)")
            .WritCellText(1, 1, 5, "水平距离(m)")
            .WritCellText(1, 1, 6, "自由段(m)")
            .WritCellText(1, 1, 7, "锚固段(m)")
            .WritCellText(1, 1, 8, "预应力(kN)")
            For i = 2 To getNumStr(str, ",") + 1
                .WritCellText(1, i, 1, i - 1)
                strJiahao = Data.getdata(Data.FindValue("锚杆施工标高"))
                .WritCellText(1, i, 2, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工入射角"))
                .WritCellText(1, i, 3, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工孔径"))
                .WritCellText(1, i, 4, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工水平距离"))
                .WritCellText(1, i, 5, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工自由段"))
                .WritCellText(1, i, 6, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工锚固段"))
                .WritCellText(1, i, 7, GetSubStr(strJiahao, i - 1, ","))
                strJiahao = Data.getdata(Data.FindValue("锚杆施工预应力"))
                .WritCellText(1, i, 8, GetSubStr(strJiahao, i - 1, ","))
            Next
            .SetDefault()
            ' A single template here stands in for the whole run from 402基坑MG.docx to 901.docx in
            ' WriteMaoGang.
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()
            .SaveDoc("土层锚杆施工方案")
        End With
    End Sub
#End Region
#Region "钢支撑"
    ''' <summary>
    ''' Writes the steel-strut plan. It has four labelled lines of parameters and no table. zdzZhic
    ''' is a String, so its getdata result is converted at the assignment, while the other three
    ''' stay as Object until they are concatenated.
    ''' </summary>
    Private Sub WriteSteelSupper()

        Dim zidingSS0, ZDz, zidingSS1, zidingSS2 As Object, zdzZhic As String
        zidingSS0 = Data.getdata(Data.FindValue("钢支撑钢支撑形式"))
        zidingSS2 = Data.getdata(Data.FindValue("钢支撑支撑钢型号"))
        zidingSS1 = Data.getdata(Data.FindValue("钢支撑水平纵横支撑连接形式"))
        zdzZhic = Data.getdata(Data.FindValue("钢支撑钢支撑连接形式"))
        With WordApp
            .initDoc()
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑GZC.docx")
            .InsertTemplateFile("201基坑.docx")
            .InsertTemplateFile("301基坑.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString("钢支撑形式为：" & zidingSS0)
            .InsertLineString("支撑钢型号为：" & zidingSS2)
            .InsertLineString("水平纵横支撑连接形式为：" & zidingSS1)
            .InsertLineString("钢支撑连接形式为：" & zdzZhic)
            .SetDefault()
            .InsertTemplateFile("402基坑GZC.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            ' In this plan the drawing heading is followed by the 702基坑GZC.docx template and then
            ' 801/901, not placed last as in the anchor plan.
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
    ''' Writes the same four strut lines between strFile2 and strFile3. It writes no level-3 drawing
    ''' heading of its own, unlike WriteSteelSupper.
    ''' </summary>
    Private Sub WriteSteelSupperNew()

        Dim zidingSS0, ZDz, zidingSS1, zidingSS2 As Object, zdzZhic As String
        zidingSS0 = Data.getdata(Data.FindValue("钢支撑钢支撑形式"))
        zidingSS2 = Data.getdata(Data.FindValue("钢支撑支撑钢型号"))
        zidingSS1 = Data.getdata(Data.FindValue("钢支撑水平纵横支撑连接形式"))
        zdzZhic = Data.getdata(Data.FindValue("钢支撑钢支撑连接形式"))
        With WordApp
            .initDoc()
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("钢支撑形式为：" & zidingSS0)
            .InsertLineString("支撑钢型号为：" & zidingSS2)
            .InsertLineString("水平纵横支撑连接形式为：" & zidingSS1)
            .InsertLineString("钢支撑连接形式为：" & zdzZhic)
            .SetDefault()
            .InsertTemplateFile(strFile3)

            .SetDefault()
            .SaveDoc("钢支撑安装施工方案")
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Writes the sheet-pile plan. A numeric type code picks the opening sentence, followed by
    ''' seven labelled lines for layout, support form, depth, spacing, corner closure, driving
    ''' method and driving machine.
    ''' </summary>
    Private Sub WriteGangBan()


        Dim yijianzhuang_ltcz_hhjzshb, yijianzhuang_tlzshb As Object
        ' Depth and spacing pass through mdlPublic.c2dbl, so they print as numbers with an m
        ' suffix appended, not as the raw stored text.
        Dim gangbanzhuang_ruturushem As Object = mdlPublic.c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩入土深度")))
        Dim gangbanzhuang_weilinzhuangjianju As Double = 0
        Dim yijianzhuang_dazhuangji, yijianzhuang_weilinzhjgczf, yijianzhuang_weilinbzfs As Object
        Dim yijianzhuang_gangbanzhzlx As Int32
        Dim yijianzhuang_busashj, yijianzhuang_gangbanfenglwjfs As Object
        Dim yijianzhuang_gzdzjfs As String
        gangbanzhuang_weilinzhuangjianju = mdlPublic.c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩间距")))
        yijianzhuang_dazhuangji = Data.getdata(Data.FindValue("钢板桩钢板桩打桩机"))
        yijianzhuang_weilinzhjgczf = Data.getdata(Data.FindValue("钢板桩围檩支架组成形式"))
        ' Val reads the leading number of the stored text, and the result is narrowed to Int32
        ' with VB rounding. "1.6" gives 2, and text with no leading number gives 0, which selects
        ' the closed-type sentence.
        yijianzhuang_gangbanzhzlx = Val(Data.getdata(Data.FindValue("钢板桩钢板桩类型")))
        yijianzhuang_busashj = Data.getdata(Data.FindValue("钢板桩钢板桩型号"))
        yijianzhuang_weilinbzfs = Data.getdata(Data.FindValue("钢板桩围檩布置方式"))
        yijianzhuang_gangbanfenglwjfs = Data.getdata(Data.FindValue("钢板桩钢板桩转角和封闭合拢方法"))
        yijianzhuang_gzdzjfs = Data.getdata(Data.FindValue("钢板桩钢板桩打桩方式"))
        With WordApp
            .initDoc()
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑GBZ.docx")
            .InsertTemplateFile("201基坑.docx")
            .InsertTemplateFile("301基坑.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            ' Codes 1 and 2 write the same sentence. Any other code writes no type line, but the
            ' remaining lines are still written.
            If yijianzhuang_gangbanzhzlx = 0 Then
                .InsertLineString("钢板桩采用闭合式钢板桩，型号为：" & yijianzhuang_busashj)
            ElseIf yijianzhuang_gangbanzhzlx = 1 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & yijianzhuang_busashj)
            ElseIf yijianzhuang_gangbanzhzlx = 2 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & yijianzhuang_busashj)
            End If
            .InsertLineString("围檩布置方式：" & yijianzhuang_weilinbzfs)
            .InsertLineString("围檩支架组成形式：" & yijianzhuang_weilinzhjgczf)
            .InsertLineString("围檩桩入土深度：" & gangbanzhuang_ruturushem & "m")
            .InsertLineString("钢板桩围檩桩间距：" & gangbanzhuang_weilinzhuangjianju & "m")
            .InsertLineString("钢板桩转角和封闭合拢方法：" & yijianzhuang_gangbanfenglwjfs)
            .InsertLineString("钢板桩打桩方式：" & yijianzhuang_gzdzjfs)
            .InsertLineString("钢板桩打桩机采用：" & yijianzhuang_dazhuangji)

            .SetDefault()
            .InsertTemplateFile("402基坑GBZ.docx")
            .InsertTemplateFile("501基坑.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()
            .SaveDoc("钢板桩施工方案设计")
        End With
    End Sub
    ''' <summary>
    ''' Same sheet-pile text and type selection as WriteGangBan, placed between strFile2 and
    ''' strFile3. It keeps the level-3 drawing heading before saving under the same document name.
    ''' </summary>
    Private Sub WriteGangBanNew()


        Dim yijianzhuang_ltcz_hhjzshb, yijianzhuang_tlzshb As Object
        Dim gangbanzhuang_ruturushem As Object = mdlPublic.c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩入土深度")))
        Dim gangbanzhuang_weilinzhuangjianju As Double = 0
        Dim yijianzhuang_dazhuangji, yijianzhuang_weilinzhjgczf, yijianzhuang_weilinbzfs As Object
        Dim yijianzhuang_gangbanzhzlx As Int32
        Dim yijianzhuang_busashj, yijianzhuang_gangbanfenglwjfs As Object
        Dim yijianzhuang_gzdzjfs As String
        gangbanzhuang_weilinzhuangjianju = mdlPublic.c2dbl(Data.getdata(Data.FindValue("钢板桩围檩桩间距")))
        yijianzhuang_dazhuangji = Data.getdata(Data.FindValue("钢板桩钢板桩打桩机"))
        yijianzhuang_weilinzhjgczf = Data.getdata(Data.FindValue("钢板桩围檩支架组成形式"))
        yijianzhuang_gangbanzhzlx = Val(Data.getdata(Data.FindValue("钢板桩钢板桩类型")))
        yijianzhuang_busashj = Data.getdata(Data.FindValue("钢板桩钢板桩型号"))
        yijianzhuang_weilinbzfs = Data.getdata(Data.FindValue("钢板桩围檩布置方式"))
        yijianzhuang_gangbanfenglwjfs = Data.getdata(Data.FindValue("钢板桩钢板桩转角和封闭合拢方法"))
        yijianzhuang_gzdzjfs = Data.getdata(Data.FindValue("钢板桩钢板桩打桩方式"))
        With WordApp
            .initDoc()
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()

            If yijianzhuang_gangbanzhzlx = 0 Then
                .InsertLineString("钢板桩采用闭合式钢板桩，型号为：" & yijianzhuang_busashj)
            ElseIf yijianzhuang_gangbanzhzlx = 1 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & yijianzhuang_busashj)
            ElseIf yijianzhuang_gangbanzhzlx = 2 Then
                .InsertLineString("钢板桩采用离合式，型钢为：" & yijianzhuang_busashj)
            End If
            .InsertLineString("围檩布置方式：" & yijianzhuang_weilinbzfs)
            .InsertLineString("围檩支架组成形式：" & yijianzhuang_weilinzhjgczf)
            .InsertLineString("围檩桩入土深度：" & gangbanzhuang_ruturushem & "m")
            .InsertLineString("钢板桩围檩桩间距：" & gangbanzhuang_weilinzhuangjianju & "m")
            .InsertLineString("钢板桩转角和封闭合拢方法：" & yijianzhuang_gangbanfenglwjfs)
            .InsertLineString("钢板桩打桩方式：" & yijianzhuang_gzdzjfs)
            .InsertLineString("钢板桩打桩机采用：" & yijianzhuang_dazhuangji)

            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")

            .SetDefault()
            .SaveDoc("钢板桩施工方案设计")
        End With
    End Sub
End Class
