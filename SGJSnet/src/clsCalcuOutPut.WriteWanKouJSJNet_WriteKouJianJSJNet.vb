' Builds scaffolding scheme documents through the shared WordApp writer. Each writer method starts
' a document with initDoc, inserts template files, project details and a parameter list, then
' saves under a title. The parameter values come from getdata(FindValue(key, "")), and the project
' details come from positional fields of gstrCurPro. The steps run in a fixed order: initDoc
' first, SetDefault after any custom formatting so later text uses the normal style, and a save
' call last. In this file only WriteKouJianJSJNetNew assigns strFile1–strFile3, and
' WriteWanKouJSJNetNew reads those fields to choose its templates.
Imports SGJSnet.UserControlDi_nan
Imports System.Data.SQLite
Imports System.IO
Imports TxTextControl

Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' Writes the project-information block for the current project. Every value is taken by
    ''' position from gstrCurPro, so the order of fields in that string must not change.
    ''' </summary>
    Private Sub WriteProInfoNew()
        Dim Con, JiZhu1, JiZhu2, JiZhuS, LiMian, StrProInfo As String
        Dim strValue3, strValue4, strValue5 As String

        ' The second comma field of the stored project value is an &-separated record, and the
        ' project name is the second field of gstrCurPro split on "〗". For example, with the
        ' record "A&B&C&100&30&10&3", the address is A, the structure is B, the period is C, the
        ' area is 100, the height is 30, the floor count is 10 and the storey height is 3.
        StrProInfo = GetSubStr(GetProValue(gstrCurPro), 2, ",")
        JiZhu1 = GetSubStr(gstrCurPro, 2, "〗")
        Con = GetSubStr(StrProInfo, 1, "&")
        JiZhu2 = GetSubStr(StrProInfo, 2, "&")
        JiZhuS = GetSubStr(StrProInfo, 3, "&")
        LiMian = GetSubStr(StrProInfo, 4, "&")
        ' Fields 5, 6 and 7 go to height, floors and storey height. This is not the order of the
        ' variable names, so keep the mapping when editing.
        strValue4 = GetSubStr(StrProInfo, 5, "&")
        strValue5 = GetSubStr(StrProInfo, 6, "&")
        strValue3 = GetSubStr(StrProInfo, 7, "&")

        With WordApp
            .SetTitle4()

            .InsertLineString("         工程名称：" + JiZhu1)
            .InsertLineString("         工程地址：" + Con)
            .InsertLineString("         结构类型：" + JiZhu2)
            .InsertLineString("         计划工期：" + JiZhuS)
            ' InsertString leaves the line open so the unit can get a superscript "2" and read as
            ' m². SetDefault then restores the font before the empty InsertLineString ends the
            ' line.
            .InsertString("         施工面积：" + LiMian + "m")
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString("")
            .InsertLineString("         建筑高度：" + strValue4 + "m")
            .InsertLineString("         层数：" + strValue5)
            .InsertLineString("         标准层层高：" + strValue3 + "m")

            .InsertLineString("")
        End With

    End Sub


    ''' <summary>
    ''' Yunnan-variant climbing-frame output. The full scheme is built from fixed docx parts under
    ''' app.path\bmp in a fixed order, and the attachment mode inserts one part only. For a mark
    ''' other than 1 or 2, the document is initialised but nothing is inserted or saved.
    ''' </summary>
    Private Sub WritePaJia_YN()
        With WordApp
            .initDoc("未命名专项方案")
            If MdiMain.YNFangAn_nMark = 1 Then
                .InsertDocFile(app.path & "\bmp\101yn.docx")
                ' The project details go between the cover part and the 102 part. SetDefault
                ' resets formatting before the next file is inserted.
                WriteProInfo()
                .SetDefault()
                .InsertDocFile(app.path & "\bmp\102yn.docx")
                .InsertDocFile(app.path & "\bmp\201yn.docx")
                .InsertDocFile(app.path & "\bmp\301yn.docx")
                .InsertDocFile(app.path & "\bmp\302yn.docx")
                .InsertDocFile(app.path & "\bmp\401yn.docx")
                .InsertDocFile(app.path & "\bmp\402yn.docx")
                .InsertDocFile(app.path & "\bmp\501yn.docx")
                .InsertDocFile(app.path & "\bmp\601yn.docx")
                .InsertDocFile(app.path & "\bmp\701yn.docx")
                .SetDefault()
                .SaveDoc("建筑施工整体全钢附着式外爬架安全专项施工方案")
            ElseIf MdiMain.YNFangAn_nMark = 2 Then
                .InsertDocFile(app.path & "\bmp\801yn.docx")
                ' The attachment is saved through SaveDocForYunNan, not SaveDoc.
                .SaveDocForYunNan("外爬架安全专项施工方案附件")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Bowl-buckle scaffold scheme from fixed template names. The generated parameter list sits
    ''' between the 401 and 402 templates.
    ''' </summary>
    Private Sub WriteWanKouJSJNet()
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102碗扣脚手架.docx")
            .InsertTemplateFile("201碗扣脚手架.docx")
            .InsertTemplateFile("301碗扣脚手架.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString(" 参数列表：")
            ' Val turns the stored text into a number, and text that does not start with a number
            ' becomes 0. For example, "1.2abc" prints as 1.2.
            .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("碗扣式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("碗扣式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & Val(getdata(FindValue("碗扣式步距", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("碗扣式脚手架搭设高度", ""))) & "m;")
            ' Board-type codes 0 to 3 each give one sentence. Any other value writes no board line
            ' at all.
            If Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If
            ' Only 0 means butt-joint laying. Every other value, including unparsable text that
            ' Val turns into 0… wait, no: unparsable text becomes 0, so it also prints butt-joint.
            If Val(getdata(FindValue("碗扣式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If
            ' 0 gives the one-line layout and 1 the open layout. Every other value falls through
            ' to the closed layout.
            If Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If
            ' The wall-tie layout is inserted as raw text without Val, so it prints exactly as
            ' stored.
            .InsertLineString("连墙件布置采用" & getdata(FindValue("碗扣式连墙件布置s", "")) & ";")

            .SetDefault()
            .InsertTemplateFile("402碗扣脚手架.docx")
            .InsertTemplateFile("501碗扣脚手架.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetDefault()
            .SaveDoc("碗扣式钢管脚手架专项方案")
        End With

    End Sub

    ''' <summary>
    ''' Same parameter list as WriteWanKouJSJNet, but the three template slots come from the
    ''' strFile1–strFile3 fields. Those fields must hold valid template names before this runs.
    ''' </summary>
    Private Sub WriteWanKouJSJNetNew()
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            .SetDefault()
            .InsertLineString(" 参数列表：")
            .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("碗扣式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("碗扣式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & Val(getdata(FindValue("碗扣式步距", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("碗扣式脚手架搭设高度", ""))) & "m;")
            If Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If
            If Val(getdata(FindValue("碗扣式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If
            If Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If
            .InsertLineString("连墙件布置采用" & getdata(FindValue("碗扣式连墙件布置s", "")) & ";")

            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetDefault()
            .SaveDoc("碗扣式钢管脚手架专项方案")
        End With

    End Sub

    ''' <summary>
    ''' Fastener scheme built only from templates and the project details, with no parameter list.
    ''' The parts after the cover go through InsertTemplateFile_DataBase instead of
    ''' InsertTemplateFile.
    ''' </summary>
    Private Sub WriteKouJianJSJNet()
        Dim i As Integer = 0
        Dim strTmp As String = ""

        With WordApp
            .initDoc("落地式脚手架专项方案")

            ' 插入计算结果内容
            .InsertTemplateFile("101.docx")
            .InsertTemplateFile("101tmp.docx")
            ' Uses the &-field project block, not WriteProInfo.
            WriteProInfoNew()
            .SetDefault()
            .InsertTemplateFile_DataBase("102落地式脚手架.docx")
            .InsertTemplateFile_DataBase("201落地式脚手架.docx")
            .InsertTemplateFile_DataBase("301落地式脚手架.docx")
            .InsertTemplateFile_DataBase("401.docx")

            .SetDefault()
            .SaveDoc("落地式脚手架专项方案")
        End With

    End Sub

    ''' <summary>
    ''' Builds a ground-standing scaffold scheme for one of four scaffold kinds. It adds a parameter
    ''' list and then numbered drawings for whichever WMF files exist in the work folder.
    ''' </summary>
    Private Sub WriteKouJianJSJNetNew()

        Dim nLevel As Short = 11
        Dim i As Integer = 0
        Dim strTmp As Object
        Dim strTitle As String = ""

        ' The selector picks the title and the three templates: 1 is disc-buckle, 2 is
        ' bowl-buckle, 3 is wheel-buckle, and any other value is the fastener type. The value
        ' stays in i until the figure section reuses the variable.
        i = MdiMain.y_PK_WK
        If i = 1 Then
            strTitle = "落地式盘扣脚手架设计方案"
            strFile1 = "101091.docx"
            strFile2 = "102091.docx"
            strFile3 = "102491.docx"
        ElseIf i = 2 Then
            strTitle = "落地式碗扣脚手架设计方案"
            strFile1 = "10101.docx"
            strFile2 = "10213.docx"
            strFile3 = "10253.docx"
        ElseIf i = 3 Then
            strTitle = "落地式轮扣脚手架设计方案"
            strFile1 = "101093.docx"
            strFile2 = "102093.docx"
            strFile3 = "102493.docx"
        Else
            strTitle = "落地式扣件脚手架设计方案"
            strFile1 = "10101.docx"
            strFile2 = "10209.docx"
            strFile3 = "10249.docx"
        End If

        With WordApp
            .initDoc(strTitle)

            ' 插入计算结果内容
            If yFileIsExist(strFile1) Then
                .InsertTemplateFile(strFile1)
            End If

            WriteProInfoNew()
            .SetDefault()
            If yFileIsExist(strFile1) Then
                .InsertTemplateFile(strFile2)
            End If
            .SetDefault()
            .InsertLineString(" 参数列表：")
            .InsertLineString(" 立杆的横距：" & c2dbl(getdata(FindValue("扣件式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & c2dbl(getdata(FindValue("扣件式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & c2dbl(getdata(FindValue("扣件式步距", ""))) & "m;")
            .InsertLineString(" 双管的高度：" & c2dbl(getdata(FindValue("扣件式双管的高度", ""))) & "m;")
            .InsertLineString(" 内排架距离墙体长度：" & c2dbl(getdata(FindValue("扣件式内排架距离墙体长度", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & c2dbl(getdata(FindValue("扣件式脚手架搭设高度", ""))) & "m;")
            .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & c2dbl(getdata(FindValue("扣件式脚手架每道剪刀撑跨越立杆的根数", ""))) & ";")

            ' The board type is read once and reused for all four comparisons. Codes outside 0 to
            ' 3 produce no board line.
            Dim nTmp As Double = Val(getdata(FindValue("扣件式脚手板类型", "")))
            If nTmp = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf nTmp = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf nTmp = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf nTmp = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If
            ' The single/double-row and lapping sentences appear only when the selector is exactly
            ' 0. Other values that fall into the fastener branch, such as 4, still use the
            ' fastener templates but leave these lines out.
            If i = 0 Then
                If Val(getdata(FindValue("扣件式脚手架布置", ""))) = 0 Then
                    .InsertLineString(" 脚手架类型：单排脚手架；")
                ElseIf Val(getdata(FindValue("扣件式脚手架布置", ""))) = 1 Then
                    .InsertLineString(" 脚手架类型：双排脚手架；")
                End If

                If Val(getdata(FindValue("扣件式水平杆接长采用", ""))) = 0 Then
                    .InsertLineString("纵向水平杆接长采用对接扣件连接;")
                Else
                    .InsertLineString("纵向水平杆接长采用搭接连接;")
                End If
            End If
            If Val(getdata(FindValue("扣件式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If
            If Val(getdata(FindValue("扣件式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("扣件式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If
            .InsertLineString("连墙件布置采用" & getdata(FindValue("扣件式连墙件布置s", "")) & ";")
            .SetDefault()
            If yFileIsExist(strFile1) Then
                .InsertTemplateFile(strFile3)
            End If
            ' The drawings section gets a level-2 heading, and its figures and captions use the
            ' level-4 style.
            .SetTitle2()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' i now counts the figures inserted, so captions stay consecutive whatever files are
            ' missing. For example, if only LianQiang07.wmf and JSJ_LiMian.wmf exist, they are
            ' captioned 图1 and 图2.
            i = 0
            ' The wall-tie drawing's file name comes from gstrReturnVal in the work folder. Dir
            ' returns an empty string when the file is absent, so the figure is skipped.
            strTmp = getWorkPath() & "\" & gstrReturnVal & ".wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                i = i + 1
                .InsertBmpFile(strTmp, 300, -1, False, True)
                .InsertLineString("         图" & i & " 连墙件的布置图")
            End If
            strTmp = getWorkPath() & "\LianQiang07.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                i = i + 1
                .InsertBmpFile(strTmp, 200, -1, False, True)
                .InsertLineString("         图" & i & " 窗洞口刚性连接")
            End If
            strTmp = getWorkPath() & "\" & "JSJ_LiMian.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                ' Here the counter is raised after the image rather than before. Either order
                ' works, because the caption reads i only after the increment.
                .InsertBmpFile(strTmp, 500, -1, False, True)
                i = i + 1
                .InsertLineString("         图" & i & " 纵向立面图")
            End If
            strTmp = getWorkPath() & "\" & "JSJ_LiGan.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strTmp, 0, 0, True, True)
                i = i + 1
                .InsertLineString("          图" & i & " 立杆布置局部图")
            End If
            strTmp = getWorkPath() & "\" & "JSJ_HengXiang.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strTmp, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & i & " 横向立面图")
            End If
            ' The entrance and walkway figures add an extra empty line after their captions.
            strTmp = getWorkPath() & "\RuKou.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strTmp, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & i & " 脚手架入口图")
                .InsertLineString("")
            End If
            strTmp = getWorkPath() & "\" & "MaDao.wmf"
            If Dir(strTmp) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strTmp, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & i & " 人行马道示意图")
                .InsertLineString("")
            End If

            ' The document is saved under the same title it was initialised with, so the output
            ' name follows the selected scaffold kind.
            .SetDefault()
            .SaveDoc(strTitle)

        End With

    End Sub


End Class
