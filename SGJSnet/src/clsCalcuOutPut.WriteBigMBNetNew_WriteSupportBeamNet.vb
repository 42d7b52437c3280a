' Two report writers of clsCalcuOutPut turn stored design parameters into Word construction plans
' through the shared WordApp object. One covers large wall formwork and the other covers the
' beam-and-slab formwork support frame. Each writer opens a new document, appends template files
' and generated text in a fixed order, and saves the result under a fixed name. Every parameter is
' read by passing a key to FindValue and handing its result to getdata. Drawings come from .wmf
' files in the work folder and are added only when the file exists; the wall formwork writer also
' reads each drawing's aspect ratio from an INI file.
Imports GarlaVik.BaseDataDLL.BaseDataClass
Imports GarlaVik.ConstraintSolveDLL.ClassConstraintSolve
Imports GarlaVik.ConstraintSolveDLL.LoadConstraint
Imports GarlaVik.ConstraintSolveDLL
Imports System.Data
Imports GarlaVik.BaseDataDLL
Imports GarlaVik.RCMetaDll.RCClass
Imports GarlaVik.STMetaDLL.WallClass
Imports GarlaVik.STMetaDLL.RoofClass
Imports GarlaVik.STMetaDLL.FileClass
Imports GarlaVik.STMetaDLL.LimitClass
Imports GarlaVik.STMetaDLL.STPMAcceleration
Imports GarlaVik.GrConstraintSolveDLL
Imports System.IO
Imports System.Text

Partial Public Class clsCalcuOutPut
    ''' <summary>
    ''' Writes the large wall formwork plan in this order: the template in strFile1 followed by
    ''' project info, the template in strFile2 followed by panel dimensions and spacings, then the
    ''' template in strFile3 followed by whichever drawings exist.
    ''' </summary>
    Private Sub WriteBigMBNetNew()
        Dim oIniFile As New WINIF
        Dim Path As String = getCFGPath()
        ' The ratio keys read for the drawings below come from section "W1H" of TowFA_Size.ini in
        ' the configuration folder.
        oIniFile.Fname = Path & "\TowFA_Size.ini"
        oIniFile.Lpname = "W1H"


        With WordApp
            'D101.docx，D102模板支架，D201模板支架'
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)
            ' Project info is written right after the first template, so it lands behind that
            ' template's content and ahead of the second template.
            WriteProInfo()

            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString("模板长度" & getdata(FindValue("大模板长度", "")) & "mm;")
            .InsertLineString("模板宽度" & getdata(FindValue("大模板宽度", "")) & "mm")
            ' Both branches print the same two stored spacing values. Only the direction words
            ' attached to them swap: when the backing runs transversely, the outer-keel value is
            ' labelled vertical and the inner-keel value horizontal.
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
            ' ImgNo counts only the drawings actually inserted, so figure numbers stay
            ' consecutive. For example, if MB_Big.wmf is absent and MB_Big0.wmf exists, the
            ' bolt-node drawing is captioned 图1.
            Dim ImgNo As Int16 = 0
            Dim Radio As Double

            ' Dir returns an empty string when the file is missing, so each drawing and its
            ' caption are skipped together.
            If Dir(getWorkPath() & "\MB_Big.wmf") <> "" Then
                ' Height is the fixed width divided by the INI ratio. With the default "1" the
                ' image is 400 by 400; a stored ratio of 2 gives 400 by 200.
                Radio = Val(oIniFile.GetString("W1H13", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big.wmf", 400, 400 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                         图" & ImgNo & " 钢模板构造图")
            End If
            ' The smaller node drawings all use a width of 250, and each reads its own ratio key.
            If Dir(getWorkPath() & "\MB_Big0.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H14", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big0.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 穿墙螺栓节点图")
            End If

            If Dir(getWorkPath() & "\MB_Big1.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H15", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big1.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 直墙连接节点")
            End If

            If Dir(getWorkPath() & "\MB_Big2.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H16", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big2.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 丁字墙节点")
            End If

            ' Drawings are placed in code order, not file-suffix order: MB_Big4 and MB_Big5 come
            ' before MB_Big3, which is always numbered last among those present.
            If Dir(getWorkPath() & "\MB_Big4.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H18", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big4.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 错墙节点模板安装图")
            End If

            If Dir(getWorkPath() & "\MB_Big5.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H19", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big5.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 内模组装图")
            End If
            If Dir(getWorkPath() & "\MB_Big3.wmf") <> "" Then
                Radio = Val(oIniFile.GetString("W1H17", "1"))
                WordApp.InsertBmpFile(getWorkPath() & "\MB_Big3.wmf", 250, 250 / Radio, False, True)
                ImgNo = ImgNo + 1
                .InsertLineString("                图" & ImgNo & " 阴阳角节点图")
            End If
            ' An empty line and a style reset close the drawing section before saving.
            .InsertLineString("")
            .SetDefault()

            .SaveDoc("大模板施工方案")
        End With
    End Sub
    ''' <summary>
    ''' Writes the beam formwork support plan. It first builds text for the inner and outer keel
    ''' materials, then writes the cover template and project info. Four templates follow, then the
    ''' generated parameter paragraph, then six more templates and the drawings.
    ''' </summary>
    Private Sub WriteSupportBeamNet()
        Dim oIniFile As New WINIF
        Dim strNK As String = ""
        Dim Path As String = getCFGPath()
        oIniFile.Fname = Path & "\TowFA_Size.ini"
        oIniFile.Lpname = "W1H"
        Dim strWK As String = ""

        ' The material code is compared as text against "0" to "7". Each code picks a different
        ' description: timber and square steel tube are built from width, height (and thickness),
        ' the other codes from the stored section type plus a suffix. Any other code leaves strNK
        ' empty, so the sentence below ends right after "采用".
        Dim temp As String = getdata(FindValue("大梁侧模内龙骨龙骨材料", ""))
        If temp = CStr(0) Then
            strNK = "方木" & getdata(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨高度", "")) & "mm"
        ElseIf temp = CStr(1) Then
            strNK = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(双槽钢)"
        ElseIf temp = CStr(2) Then
            strNK = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "双钢管"
        ElseIf temp = CStr(3) Then
            strNK = getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf temp = CStr(4) Then
            strNK = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(槽钢槽口水平)"
        ElseIf temp = CStr(5) Then
            strNK = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) & "(槽钢槽口竖向)"
        ElseIf temp = CStr(6) Then
            strNK = "单钢管" & getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf temp = CStr(7) Then
            strNK = "方钢管" & getdata(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨高度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨厚度", "")) & "mm"
        End If

        ' The same eight-way mapping is applied to the outer keel, reading its keys into strWK.
        temp = getdata(FindValue("大梁侧模外龙骨龙骨材料", ""))
        If temp = CStr(0) Then
            strWK = "方木" & getdata(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨高度", "")) & "mm"
        ElseIf temp = CStr(1) Then
            strWK = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(双槽钢)"
        ElseIf temp = CStr(2) Then
            strWK = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "双钢管"
        ElseIf temp = CStr(3) Then
            strWK = getdata(FindValue("大梁侧模外龙骨截面类型1", ""))
        ElseIf temp = CStr(4) Then
            strWK = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(槽钢槽口水平)"
        ElseIf temp = CStr(5) Then
            strWK = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) & "(槽钢槽口竖向)"
        ElseIf temp = CStr(6) Then
            strWK = "单钢管" & getdata(FindValue("大梁侧模外龙骨截面类型1", ""))
        ElseIf temp = CStr(7) Then
            strWK = "方钢管" & getdata(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨高度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨厚度", "")) & "mm"
        End If
        ' The document is started before the With block, but everything afterwards goes through
        ' the same WordApp.
        WordApp.initDoc("未命名专项方案")
        With WordApp
            .SetDefault()
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102模板支架.docx")
            .InsertTemplateFile("201模板支架.docx")
            .InsertTemplateFile("301模板支架.docx")
            .InsertTemplateFile("401.docx")
            ' InsertString continues the current line and InsertLineString ends it. One sentence
            ' is built from several calls so that each value sits between its label and its unit.
            .InsertString("梁宽" & getdata(FindValue("大梁侧模断面宽度", "")))
            .InsertString("mm，梁高" & getdata(FindValue("大梁侧模断面高度", "")))
            .InsertLineString("mm，楼板厚度" & getdata(FindValue("楼板现浇厚度1", "")) & "m;")
            ' Val turns an empty or non-numeric value into 0, so a missing panel material is
            ' reported as small steel formwork; any other number selects plywood.
            If Val(getdata(FindValue("大梁侧模面板材料", ""))) = 0 Then
                .InsertLineString("模板面板采用小钢模。")
            Else
                .InsertLineString("模板面板采用普通胶合板。")
            End If
            .InsertString("内龙骨布置" & getdata(FindValue("大梁侧模内龙骨支撑数量", "")))
            .InsertLineString("道，内龙骨采用" & strNK & ";")
            .InsertString(" 外龙骨间距" & getdata(FindValue("大梁侧模外龙骨间距", "")))
            .InsertLineString("mm，外龙骨采用" & strWK & ";")
            .InsertString("对拉螺栓布置" & getdata(FindValue("大梁侧模对拉螺栓道数", "")))
            .InsertLineString("道，竖向间距" & getdata(FindValue("大梁侧模对拉螺栓水平间距", "")) & "(mm);")
            .InsertLineString("断面跨度方向的间距" & getdata(FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")) & "mm。")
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
            ' The support-form label is always printed. The numeric code then decides which
            ' details follow: 0 adds timber spacing and size, 1 adds steel tube spacing, and 2
            ' adds timber details plus the jacking-head beam material. Any other code adds nothing
            ' and leaves the line open.
            .InsertString("板底采用" & getdata(FindValue("板高支架梁底支撑形式1", "")))
            If Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 0 Then
                .InsertString("形式;")
                .InsertString("木方间距" & getdata(FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & getdata(FindValue("木方的截面宽度", "")))
                .InsertString("mm×" & getdata(FindValue("木方的截面高度", "")))
                .InsertLineString("mm。")
            ElseIf Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 1 Then
                .InsertLineString("形式;")
                ' Form 1 prints its tube spacing from the same stored spacing key that forms 0 and
                ' 2 use for timber.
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

            ' The scaffold height, step, row spacing and longitudinal spacing are all labelled in
            ' metres and joined into one line that ends with "m。".
            .InsertString("脚手架搭设高度" & getdata(FindValue("脚手架搭设高度1", "")) & "m;")
            .InsertString("步距" & getdata(FindValue("脚手架步距2", "")))
            .InsertString("m，排距" & getdata(FindValue("横向间距与排距1", "")))
            .InsertString("m，纵向间距" & getdata(FindValue("横立柱纵向间距1", "")))
            .InsertLineString("m。")
            .InsertLineString("")
            .SetDefault()
            ' These six templates follow the generated paragraph in a fixed order, before the
            ' detail drawings heading.
            .InsertTemplateFile("402模板支架.docx")
            .InsertTemplateFile("501模板支架.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Unlike the wall formwork drawings, these images take a fixed width with a height
            ' argument of -1 and read no ratio from the INI file. Their captions carry fixed
            ' figure numbers.
            If Dir(getWorkPath() & "\SupportBeam_PM.wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\SupportBeam_PM.wmf", 450, -1, False, True)
                .InsertLineString("                                           图1 支架立面图")
            End If
            .SetDefault()
            .InsertLineString("")
            .SetDefault()

            If Dir(getWorkPath() & "\SupportBeam_PM_XT.wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\SupportBeam_PM_XT.wmf", 400, -1, False, True)
                .InsertLineString("                                           图2 梁截面放大图")
            End If
            .SetDefault()
            ' The finished document is saved under a fixed name, so each run writes the same name.
            .SaveDoc("梁板模板支撑架设计方案")
        End With
    End Sub


End Class
