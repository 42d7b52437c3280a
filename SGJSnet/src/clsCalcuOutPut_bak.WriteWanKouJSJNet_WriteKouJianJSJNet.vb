' Builds scaffold safety-plan Word documents by stitching template files together and inserting
' project information, a parameter list and optional drawings between them. Each method follows
' the same order: it initialises a document, inserts the head template, writes the project
' information, inserts the body templates, writes parameter sentences, inserts the closing
' templates and saves. Parameter sentences come from stored values looked up through FindValue and
' getdata, and numeric codes in those values choose the wording. WriteKouJianJSJNet works through
' WordNewApp and WriteProInfoNew, while the other two methods use WordApp and WriteProInfo.
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Collection
Imports System.IO
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Partial Public Class clsCalcuOutPut_bak

    ''' <summary>
    ''' Chooses the document set from MdiMain.YNFangAn_nMark and inserts files from the bmp folder
    ''' under app.path, not through InsertTemplateFile. Mark 1 builds the full plan, and mark 2
    ''' builds only the attachment. For any other mark, initDoc still runs, but nothing is inserted
    ''' or saved.
    ''' </summary>
    Private Sub WritePaJia_YN()
        With WordApp
            .initDoc("")
            If MdiMain.YNFangAn_nMark = 1 Then
                .InsertDocFile(app.path & "\bmp\101yn.doc")
                ' Project information is written right after the head file, so it sits before
                ' every body file that follows.
                Call WriteProInfo()
                .SetDefault()
                .InsertDocFile(app.path & "\bmp\102yn.doc")
                .InsertDocFile(app.path & "\bmp\201yn.doc")
                .InsertDocFile(app.path & "\bmp\301yn.doc")
                .InsertDocFile(app.path & "\bmp\302yn.doc")
                .InsertDocFile(app.path & "\bmp\401yn.doc")
                .InsertDocFile(app.path & "\bmp\402yn.doc")
                .InsertDocFile(app.path & "\bmp\501yn.doc")
                .InsertDocFile(app.path & "\bmp\601yn.doc")
                .InsertDocFile(app.path & "\bmp\701yn.doc")
                .SetDefault()
                .SaveDoc("建筑施工整体全钢附着式外爬架安全专项施工方案")
            ElseIf MdiMain.YNFangAn_nMark = 2 Then
                .InsertDocFile(app.path & "\bmp\801yn.doc")
                .SaveDocForYunNan("外爬架安全专项施工方案附件")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds the bowl-buckle scaffold plan, with a parameter list that sits between the 401 and
    ''' 402 templates.
    ''' </summary>
    Private Sub WriteWanKouJSJNet()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            Call WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102碗扣脚手架.doc")
            .InsertTemplateFile("201碗扣脚手架.doc")
            .InsertTemplateFile("301碗扣脚手架.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString(" 参数列表：")
            ' Val returns 0 for an empty or non-numeric value, so an unset spacing prints as "0m;"
            ' and does not raise an error.
            .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("碗扣式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("碗扣式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & Val(getdata(FindValue("碗扣式步距", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("碗扣式脚手架搭设高度", ""))) & "m;")

            ' Codes 0 to 3 each pick one board sentence. Any other value adds no sentence, and the
            ' value is looked up again for every ElseIf test.
            If Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If

            ' Only 0 gives butt-joint laying; every other value, including 2 or a negative number,
            ' gives lap laying.
            If Val(getdata(FindValue("碗扣式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If

            ' 0 gives a straight run and 1 gives an open layout. Every other value falls through
            ' to the closed layout.
            If Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If

            ' The wall-tie layout is inserted as raw text without Val, so whatever string is
            ' stored appears verbatim.
            .InsertLineString("连墙件布置采用" & getdata(FindValue("碗扣式连墙件布置s", "")) & ";")

            .SetDefault()
            .InsertTemplateFile("402碗扣脚手架.doc")
            .InsertTemplateFile("501碗扣脚手架.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetDefault()
            .SaveDoc("碗扣式钢管脚手架专项方案")
        End With

    End Sub

    ''' <summary>
    ''' Builds the fastener-type scaffold plan under the title passed to initDoc. It then appends a
    ''' drawings section whose figures are numbered by how many drawing files actually exist.
    ''' </summary>
    Private Sub WriteKouJianJSJNet()
        With WordNewApp
            .initDoc("扣件式脚手架方案")
            .InsertTemplateFile("101.docx")
            Call WriteProInfoNew()
            .SetDefault()
            .InsertTemplateFile("102落地式脚手架.doc")
            .InsertTemplateFile("201落地式脚手架.doc")
            .InsertTemplateFile("301落地式脚手架.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString(" 参数列表：")
            ' These values go through c2dbl rather than Val, unlike the bowl-buckle method.
            .InsertLineString(" 立杆的横距：" & c2dbl(getdata(FindValue("扣件式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & c2dbl(getdata(FindValue("扣件式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & c2dbl(getdata(FindValue("扣件式步距", ""))) & "m;")
            .InsertLineString(" 双管的高度：" & c2dbl(getdata(FindValue("扣件式双管的高度", ""))) & "m;")
            .InsertLineString(" 内排架距离墙体长度：" & c2dbl(getdata(FindValue("扣件式内排架距离墙体长度", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & c2dbl(getdata(FindValue("扣件式脚手架搭设高度", ""))) & "m;")
            .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & c2dbl(getdata(FindValue("扣件式脚手架每道剪刀撑跨越立杆的根数", ""))) & "根;")


            ' Select Case reads the board type once. Values outside 0 to 3 match no case and add
            ' nothing.
            Select Case Val(getdata(FindValue("扣件式脚手板类型", "")))
                Case 0
                    .InsertLineString(" 脚手板采用冲压钢脚手板。")
                Case 1
                    .InsertLineString(" 脚手板采用竹串片脚手板。")
                Case 2
                    .InsertLineString(" 脚手板采用木脚手板。")
                Case 3
                    .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End Select

            ' Only 0 (single row) and 1 (double row) write a line; other codes leave the row type
            ' out.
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
            .InsertTemplateFile("402落地式脚手架.doc")
            .InsertTemplateFile("501落地式脚手架.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            ' The drawings heading is written even when none of the drawing files below exist.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' i counts only the figures that were inserted, so captions stay consecutive. For
            ' example, if only LianQiang07.wmf and JSJ_LiMian.wmf exist, they are captioned 图1 and
            ' 图2.
            Dim i As Short = 0
            ' The first drawing's file name comes from gstrReturnVal, so its path changes with
            ' that value, while the later drawings use fixed names in the work path.
            Dim str As Object = getWorkPath() & "\" & gstrReturnVal & ".wmf"
            ' Dir returns an empty string when the file is missing, so both the picture and its
            ' caption are skipped.
            If Dir(str, FileAttribute.Normal) <> "" Then
                ' Full-width spaces indent the picture line before the image is inserted.
                .InsertString("　　　　")
                i = i + 1
                .InsertBmpFile(str, 300, -1, False, True)
                .InsertLineString("         图" & Trim(i) & " 连墙件的布置图")
            End If

            str = getWorkPath() & "\LianQiang07.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                i = i + 1
                .InsertBmpFile(str, 200, -1, False, True)
                .InsertLineString("         图" & Trim(i) & " 窗洞口刚性连接")
            End If

            str = getWorkPath() & "\JSJ_LiMian.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                ' Here the counter is incremented after the picture rather than before it. The
                ' caption number is the same either way, because the caption is written after the
                ' increment.
                .InsertBmpFile(str, 500, -1, False, True)
                i = i + 1
                .InsertLineString("         图" & Trim(i) & " 纵向立面图")
            End If

            str = getWorkPath() & "\JSJ_LiGan.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(str, 0, 0, True, True)
                i = i + 1
                .InsertLineString("          图" & Trim(i) & " 立杆布置局部图")
            End If

            str = getWorkPath() & "\JSJ_HengXiang.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(str, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & Trim(i) & " 横向立面图")
            End If

            ' The entrance and walkway drawings add a blank line after their captions, unlike the
            ' earlier figures.
            str = getWorkPath() & "\RuKou.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(str, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & Trim(i) & " 脚手架入口图")
                .InsertLineString("")
            End If

            str = getWorkPath() & "\MaDao.wmf"
            If Dir(str, FileAttribute.Normal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(str, 0, 0, True, True)
                i = i + 1
                .InsertLineString("         图" & Trim(i) & " 人行马道示意图")
                .InsertLineString("")
            End If


            .SetDefault()
            ' The document is saved under a generic title instead of the title given to initDoc.
            .SaveDoc("未命名专项方案")
        End With

    End Sub


End Class
