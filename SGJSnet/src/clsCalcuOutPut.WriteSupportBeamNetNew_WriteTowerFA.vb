' Builds Word method-statement documents through the shared WordApp object. Each writer opens a
' document with initDoc, then appends template files, generated text and drawings in a fixed
' order, and ends with SaveDoc. WriteSupportBeamNetNew assembles a beam-and-slab formwork support
' plan from the Data store, choosing its title and three template names from y_PK_WK. The
' tower-crane writers assemble crane plans from templates that are either hard-coded or held in
' fields. WriteProInfo and writeTowerInfo write their blocks at the current position, so they are
' called only while a document is open. The fields strFile1 to strFile3 are shared by
' WriteSupportBeamNetNew and WriteTowerFA_ThreePoleNew.
Option Strict Off
Option Explicit On
Imports GarlaVik.PMAUXStrucs
Imports GarlaVik.PMTextureStrucs

Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' Produces the beam support plan. Every value is read with Data.FindValue followed by
    ''' Data.getdata and pasted in as stored text, with no unit conversion or range check, so the
    ''' document shows exactly what the data store holds.
    ''' </summary>
    Private Sub WriteSupportBeamNetNew()
        Dim IniFmb As New WINIF
        Dim iniFilePath As String
        Dim Lpname1 As String, Lpname2 As String
        Dim lnum As Integer
        Dim myStr As String
        '支撑槽口窗口中第一单元位置为，梁侧模-内龙骨
        Lpname1 = ""
        lnum = 0

        Dim stFileNameTitle As String = ""
        ' y_PK_WK picks the scaffold system: 1 is disk-lock, 2 is cup-lock and 3 is wheel-lock,
        ' and any other value, including 0, falls to the standard fastener type with the shorter
        ' template names. For example, y_PK_WK = 2 gives the templates 101012, 102102 and 102502.
        lnum = y_PK_WK
        If lnum = 1 Then
            stFileNameTitle = "盘扣式梁板模板支撑架设计方案"
            strFile1 = "101011.docx"
            strFile2 = "102101.docx"
            strFile3 = "102501.docx"
        ElseIf lnum = 2 Then
            stFileNameTitle = "碗扣式梁板模板支撑架设计方案"
            strFile1 = "101012.docx"
            strFile2 = "102102.docx"
            strFile3 = "102502.docx"
        ElseIf lnum = 3 Then
            stFileNameTitle = "轮扣式梁板模板支撑架设计方案"
            strFile1 = "101013.docx"
            strFile2 = "102103.docx"
            strFile3 = "102503.docx"
        Else
            stFileNameTitle = "扣件式梁板模板支撑架设计方案"
            strFile1 = "10101.docx"
            strFile2 = "10210.docx"
            strFile3 = "10250.docx"
        End If


        iniFilePath = getCFGPath()
        IniFmb.Fname = iniFilePath & "\TowFA_Size.ini"
        IniFmb.Lpname = "W1H"

        '支撑槽口窗口中第二单元位置为，梁侧模-外龙骨
        Lpname2 = ""
        ' The material code is compared as text, so only the exact strings "0" to "7" produce a
        ' name. Any other value leaves Lpname1 empty, and the later sentence then reads 内龙骨采用;
        ' with nothing after it. Codes 0 and 7 build a size from width and height, plus thickness
        ' for 7; for example, width 50 and height 100 give 方木50mm×100mm. The other codes reuse the
        ' section-type text with a suffix.
        myStr = Data.getdata(Data.FindValue("大梁侧模内龙骨龙骨材料", ""))
        If myStr = "0" Then
            Lpname1 = "方木" + Data.getdata(Data.FindValue("大梁侧模内龙骨宽度", "")) + "mm" + "×" + Data.getdata(Data.FindValue("大梁侧模内龙骨高度", "")) + "mm"
        ElseIf myStr = "1" Then
            Lpname1 = Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", "")) + "(双槽钢)"
        ElseIf myStr = "2" Then
            Lpname1 = Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", "")) + "双钢管"
        ElseIf myStr = "3" Then
            Lpname1 = Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf myStr = "4" Then
            Lpname1 = Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口水平)"
        ElseIf myStr = "5" Then
            Lpname1 = Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口竖向)"
        ElseIf myStr = "6" Then
            Lpname1 = "单钢管" + Data.getdata(Data.FindValue("大梁侧模内龙骨截面类型1", ""))
        ElseIf myStr = "7" Then
            Lpname1 = "方钢管" + Data.getdata(Data.FindValue("大梁侧模内龙骨宽度", "")) + "mm" + "×" + Data.getdata(Data.FindValue("大梁侧模内龙骨高度", "")) + "mm×" + Data.getdata(Data.FindValue("大梁侧模内龙骨厚度", "")) + "mm"
        End If

        ' Applies the same code table as the inner members, this time to the outer-member keys, to
        ' fill Lpname2.
        myStr = Data.getdata(Data.FindValue("大梁侧模外龙骨龙骨材料", ""))
        If myStr = "0" Then
            Lpname2 = "方木" + Data.getdata(Data.FindValue("大梁侧模外龙骨宽度", "")) + "mm" + "×" + Data.getdata(Data.FindValue("大梁侧模外龙骨高度", "")) + "mm"
        ElseIf myStr = "1" Then
            Lpname2 = Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", "")) + "(双槽钢)"
        ElseIf myStr = "2" Then
            Lpname2 = Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", "")) + "双钢管"
        ElseIf myStr = "3" Then
            Lpname2 = Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", ""))
        ElseIf myStr = "4" Then
            Lpname2 = Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口水平)"
        ElseIf myStr = "5" Then
            Lpname2 = Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口竖向)"
        ElseIf myStr = "6" Then
            Lpname2 = "单钢管" + Data.getdata(Data.FindValue("大梁侧模外龙骨截面类型1", ""))
        ElseIf myStr = "7" Then
            Lpname2 = "方钢管" + Data.getdata(Data.FindValue("大梁侧模外龙骨宽度", "")) + "mm" + "×" + Data.getdata(Data.FindValue("大梁侧模外龙骨高度", "")) + "mm×" + Data.getdata(Data.FindValue("大梁侧模外龙骨厚度", "")) + "mm"
        End If

        '//////////////////////////////////////////////////////////////////////
        Call WordApp.initDoc(stFileNameTitle)


        ' SetDefault is called again before each block, so heading styles set inside WriteProInfo
        ' or by SetTitle2 do not carry into the following template or text.
        With WordApp
            Call .SetDefault()
            ' When yFileIsExist reports false, the template is skipped and the generated text
            ' still follows, so the document is produced even without its boilerplate.
            If yFileIsExist(strFile1) Then
                .InsertTemplateFile(strFile1)
            End If

            '项目信息
            Call WriteProInfo()
            Call .SetDefault()
            If yFileIsExist(strFile2) Then
                .InsertTemplateFile(strFile2)
            End If
            ' The parameter text is built from InsertString pieces, which continue the same line,
            ' and InsertLineString calls, which close it. Units are literal suffixes, so stored
            ' values must already be in the mm or m written after them.
            .InsertString("梁宽" & Data.getdata(Data.FindValue("大梁侧模断面宽度", "")))
            .InsertString("mm，梁高" & Data.getdata(Data.FindValue("大梁侧模断面高度", "")))
            .InsertLineString("mm，楼板厚度" & Data.getdata(Data.FindValue("楼板现浇厚度1", "")) & "m;")
            ' Val turns the stored panel code into a number. 0, and any text Val cannot read as a
            ' number, selects the small steel formwork sentence; every other value selects
            ' plywood.
            If Val(Data.getdata(Data.FindValue("大梁侧模面板材料", ""))) = 0 Then
                .InsertLineString("模板面板采用小钢模。")
            Else
                .InsertLineString("模板面板采用普通胶合板。")
            End If
            .InsertString("内龙骨布置" & Data.getdata(Data.FindValue("大梁侧模内龙骨支撑数量", "")))
            .InsertLineString("道，内龙骨采用" & Lpname1 & ";")
            .InsertString(" 外龙骨间距" & Data.getdata(Data.FindValue("大梁侧模外龙骨间距", "")))
            .InsertLineString("mm，外龙骨采用" & Lpname2 & ";")
            .InsertString("对拉螺栓布置" & Data.getdata(Data.FindValue("大梁侧模对拉螺栓道数", "")))
            .InsertLineString("道，竖向间距" & Data.getdata(Data.FindValue("大梁侧模对拉螺栓水平间距", "")) & "(mm);")
            .InsertLineString("断面跨度方向的间距" & Data.getdata(Data.FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")) & "mm。")

            .InsertString("承重架采用" & Data.getdata(Data.FindValue("梁底是否增加承重立杆21", "")))
            .InsertLineString("支设方式;")
            .InsertString("梁底增加" & Data.getdata(Data.FindValue("梁底增加承重立杆根数", "")))
            .InsertLineString("根承重立杆，承重杆间距" & Data.getdata(Data.FindValue("梁高梁底增加承重杆间距", "")) & "mm;")
            .InsertString("梁底采用" & Data.getdata(Data.FindValue("梁底木方根数", "")))
            .InsertString("根" & Data.getdata(Data.FindValue("梁底木方宽度", "")))
            .InsertString("mm×" & Data.getdata(Data.FindValue("梁底木方高度", "")))
            .InsertLineString("mm的木方;")
            .InsertLineString("顶托内托梁材料选择" & Data.getdata(Data.FindValue("顶托内托梁材料选择", "")) & "。")
            .InsertString("梁两侧立杆间距" & Data.getdata(Data.FindValue("梁两侧立杆间距", "")))
            .InsertString("(mm)，立杆上端伸出至模板支撑点的长度" & Data.getdata(Data.FindValue("立杆上端伸出至模板支撑点的长度2", "")))
            .InsertLineString("(mm)。")

            ' The form name comes from the key ending in 1, while the branch below tests the
            ' numeric code key. Codes 0 and 2 add timber spacing and section size, and 2 also adds
            ' the top-support beam material. Code 1 writes a steel-tube spacing, read from the
            ' same timber spacing key. Any other code adds nothing after the name, so the text
            ' runs straight into the scaffold height.
            .InsertString("板底采用" & Data.getdata(Data.FindValue("板高支架梁底支撑形式1", "")))
            If Val(Data.getdata(Data.FindValue("板高支架梁底支撑形式", ""))) = 0 Then
                .InsertString("形式;")
                .InsertString("木方间距" & Data.getdata(Data.FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & Data.getdata(Data.FindValue("木方的截面宽度", "")))
                .InsertString("mm×" & Data.getdata(Data.FindValue("木方的截面高度", "")))
                .InsertLineString("mm。")
            ElseIf Val(Data.getdata(Data.FindValue("板高支架梁底支撑形式", ""))) = 1 Then
                .InsertLineString("形式;")
                .InsertString("钢管间距" & Data.getdata(Data.FindValue("木方的间隔距离", "")))
                .InsertLineString("mm。")
            ElseIf Val(Data.getdata(Data.FindValue("板高支架梁底支撑形式", ""))) = 2 Then
                .InsertLineString("形式;")
                .InsertString("木方间距" & Data.getdata(Data.FindValue("木方的间隔距离", "")))
                .InsertString("mm，木方尺寸：" & Data.getdata(Data.FindValue("木方的截面宽度", "")))
                .InsertLineString("mm×" & Data.getdata(Data.FindValue("木方的截面高度", "")) & "mm;")
                .InsertString("顶托内托梁材料选择" & Data.getdata(Data.FindValue("顶托内托梁材料选择", "")))
                .InsertLineString("。")
            End If
            ' The height ends with ';' and no line break, so step and spacings continue on the
            ' same line. The empty line after them closes the section before the third template.
            .InsertString("脚手架搭设高度" & Data.getdata(Data.FindValue("脚手架搭设高度1", "")) & "m;")
            .InsertString("步距" & Data.getdata(Data.FindValue("脚手架步距2", "")))
            .InsertString("m，排距" & Data.getdata(Data.FindValue("横向间距与排距1", "")))
            .InsertString("m，纵向间距" & Data.getdata(Data.FindValue("横立柱纵向间距1", "")))
            .InsertLineString("m。")
            .InsertLineString("")
            '///////////////////////////////////////////////////////////////////////////

            Call .SetDefault()

            If yFileIsExist(strFile3) Then
                .InsertTemplateFile(strFile3)
            End If

            ' Heading for the drawings section, which follows the third template.
            .SetTitle2()
            .InsertLineString("施工详图：")


            '///////////////////////////////////////////////////////////////////////////
            Call .SetDefault()

            ' Dir returns an empty string when the file is absent, so each drawing and its caption
            ' are added only when the wmf exists in the work folder. Captions are indented with
            ' leading spaces.
            If Dir(getWorkPath() & "\SupportBeam_PM.wmf") <> "" Then
                Call WordApp.InsertBmpFile((getWorkPath() & "\SupportBeam_PM.wmf"), 450, -1, False, True)
                .InsertLineString("                                           图1 支架立面图")
            End If
            Call .SetDefault()
            .InsertLineString("")
            '////////////////////////////////////////////////////////////////////////////////////////

            Call .SetDefault()

            If Dir(getWorkPath() & "\SupportBeam_PM_XT.wmf") <> "" Then
                ' Follows the pattern of figure 1, with 400 in place of 450 in the second
                ' argument.
                Call WordApp.InsertBmpFile((getWorkPath() & "\SupportBeam_PM_XT.wmf"), 400, -1, False, True)
                .InsertLineString("                                           图2 梁截面放大图")
            End If

            Call .SetDefault()
            ' Saved under the same title the document was opened with.
            .SaveDoc(stFileNameTitle)
        End With

    End Sub

    ''' <summary>
    ''' Writes the project block at the current cursor position. The stored project record is passed
    ''' to GetSubStr with position 2 and ','. That result is then read with '&amp;' at positions 1
    ''' to 7 in fixed order: place, structure type, planned period, area, total height, storey count
    ''' and storey height. Reordering the record's fields would shift every line.
    ''' </summary>
    Private Sub WriteProInfo()
        '项目信息
        Dim proStr As String, projectName As String
        Dim strBuildPlace As String, strStructType As String, strJHTime As String, strSGArea As String, strProTTGD As String, strProCS As String, strCYCC As String
        proStr = GetSubStr(Data.GetProValue(gstrCurPro), 2, ",")
        ' The project name is taken from gstrCurPro itself, at position 2 with '〗' as separator,
        ' not from the stored record.
        projectName = GetSubStr(gstrCurPro, 2, "〗")

        strBuildPlace = GetSubStr(proStr, 1, "&")
        strStructType = GetSubStr(proStr, 2, "&")
        strJHTime = GetSubStr(proStr, 3, "&")
        strSGArea = GetSubStr(proStr, 4, "&")
        strProTTGD = GetSubStr(proStr, 5, "&")
        strProCS = GetSubStr(proStr, 6, "&")
        strCYCC = GetSubStr(proStr, 7, "&")


        With WordApp
            Call .SetTitle4()
            .InsertLineString("         工程名称：" & projectName)
            .InsertLineString("         地址：" & strBuildPlace)
            .InsertLineString("         结构类型：" & strStructType)
            .InsertLineString("         计划工期：" & strJHTime)
            ' The area line is left open. A '2' is then written in the font set by SetUpNoteFont,
            ' and default formatting is restored before the line is closed, so the unit after m
            ' carries a styled 2.
            .InsertString("         施工面积：" & strSGArea & "m")
            Call .SetUpNoteFont()
            .InsertString("2")
            Call .SetDefault()
            .InsertLineString("")
            .InsertLineString("         总高度：" & strProTTGD & "m")
            .InsertLineString("         层数：" & strProCS)
            .InsertLineString("         标准层高：" & strCYCC & "m")
            .InsertLineString("")
        End With
    End Sub
    ''' <summary>
    ''' Writes the crane parameter block: a level-3 heading, then one line per Data key, each value
    ''' followed by its literal unit. SetDefault runs right after SetTitle4 and before any text, so
    ''' the parameter lines use default formatting.
    ''' </summary>
    Private Sub writeTowerInfo()
        '塔吊信息
        Dim myStr As String
        With WordApp
            Call .SetTitle3()
            .InsertLineString("塔吊技术性能参数")
            .SetTitle4()
            '第一层
            myStr = Data.getdata(Data.FindValue("塔吊型号", ""))
            Call .SetDefault()
            .InsertLineString("型号：" & myStr)
            myStr = Data.getdata(Data.FindValue("塔吊规格", ""))
            .InsertLineString("规格：" & myStr)
            myStr = Data.getdata(Data.FindValue("最大起重力矩", ""))
            .InsertLineString("起重力矩：" & myStr & "kN.m")
            myStr = Data.getdata(Data.FindValue("最大起重荷载", ""))
            .InsertLineString("起重量：" & myStr & "kN")

            myStr = Data.getdata(Data.FindValue("塔吊工程信息回转半径", ""))
            .InsertLineString("回转半径：" & myStr & "m")
            myStr = Data.getdata(Data.FindValue("塔吊起重高度", ""))
            .InsertLineString("起升（安装）高度：" & myStr & "m")
            myStr = Data.getdata(Data.FindValue("塔吊附着节点数", ""))
            .InsertLineString("附墙道数：" & myStr)
            myStr = Data.getdata(Data.FindValue("塔吊自重", ""))
            .InsertLineString("整机（主要零部件）重量和尺寸：" & myStr)
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Assembles the three-pole crane plan from a fixed sequence of templates whose order forms the
    ''' chapters. WriteProInfo goes after 101.docx, and writeTowerInfo after 401.docx. Unlike the
    ''' beam plan, these template insertions are not preceded by a file check. The document opens
    ''' with a placeholder title and is saved under the crane plan title.
    ''' </summary>
    Private Sub WriteTowerFA_ThreePole()

        Call WordApp.initDoc("未命名专项方案")
        With WordApp

            .InsertTemplateFile(("101.docx"))
            '项目信息
            Call WriteProInfo()
            Call .SetDefault()
            .InsertTemplateFile(("102塔吊基础.docx"))
            .InsertTemplateFile(("201塔吊基础.docx"))
            .InsertTemplateFile(("301塔吊基础.docx"))
            '塔吊信息
            .InsertTemplateFile(("401.docx"))
            writeTowerInfo()
            Call .SetDefault()
            .InsertTemplateFile(("402塔吊基础.docx"))
            .InsertTemplateFile(("403塔吊基础ZJ.docx"))
            .InsertTemplateFile(("501塔吊基础.docx"))
            .InsertTemplateFile(("601.docx"))
            .InsertTemplateFile(("701.docx"))
            .InsertTemplateFile(("801.docx"))
            .InsertTemplateFile(("901.docx"))

            Call .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Drawing names combine a fixed prefix, the TP marker and gCurFileName, so only
            ' drawings made for the current file are picked up. Each is inserted only if Dir finds
            ' it, and no caption is added.
            If Dir(getWorkPath() & "\FuZhou_li_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\ThreePoleJiChu_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\ThreePoleJiChu_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If


            Call .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' Follows the layout of WriteTowerFA_ThreePole, but the three templates come from the strFile1
    ''' to strFile3 fields, which WriteSupportBeamNetNew also assigns. They must hold crane template
    ''' names before this runs; otherwise the beam-plan templates from the last y_PK_WK selection
    ''' are inserted. No existence check guards them.
    ''' </summary>
    Private Sub WriteTowerFA_ThreePoleNew()

        Call WordApp.initDoc("未命名专项方案")
        With WordApp

            .InsertTemplateFile(strFile1)
            '项目信息
            Call WriteProInfo()
            Call .SetDefault()
            .InsertTemplateFile(strFile2)
            '塔吊信息
            writeTowerInfo()
            Call .SetDefault()
            .InsertTemplateFile(strFile3)
            Call .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir(getWorkPath() & "\FuZhou_li_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\ThreePoleJiChu_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\ThreePoleJiChu_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If


            Call .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

    ''' <summary>
    ''' Uses the same template sequence as WriteTowerFA_ThreePole; only the drawings differ, using
    ''' the SP marker and the SavageJiChu and SinglePole prefixes. It saves under the same title as
    ''' the three-pole writers.
    ''' </summary>
    Private Sub WriteTowerFA_SinglePole()
        Call WordApp.initDoc("未命名专项方案")
        With WordApp

            .InsertTemplateFile(("101.docx"))
            '项目信息
            Call WriteProInfo()
            Call .SetDefault()
            .InsertTemplateFile(("102塔吊基础.docx"))
            .InsertTemplateFile(("201塔吊基础.docx"))
            .InsertTemplateFile(("301塔吊基础.docx"))
            '塔吊信息
            .InsertTemplateFile(("401.docx"))
            writeTowerInfo()
            Call .SetDefault()
            .InsertTemplateFile(("402塔吊基础.docx"))
            .InsertTemplateFile(("403塔吊基础ZJ.docx"))
            .InsertTemplateFile(("501塔吊基础.docx"))
            .InsertTemplateFile(("601.docx"))
            .InsertTemplateFile(("701.docx"))
            .InsertTemplateFile(("801.docx"))
            .InsertTemplateFile(("901.docx"))

            Call .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            End If


            Call .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
End Class
