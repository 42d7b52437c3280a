' Builds Word construction-plan documents through WordApp by inserting template files in a fixed
' sequence and writing project details and scaffold parameters between them. Each writer calls
' initDoc first, then interleaves template inserts with generated text, and calls a save method
' last, so content lands in the order of the calls. Parameters come from getdata(FindValue(name,
' "")) and are printed as numbers or mapped to fixed sentences by their numeric code.
' WriteKouJianJSJNet also appends whichever drawing files exist in the work path, numbering their
' captions in sequence.
Option Strict Off
Option Explicit On

Partial Public Class clsCalcuOutPutOffice

    ''' <summary>
    ''' Writes the project information block from the current project record, with each field on its
    ''' own indented line under the heading style set by SetTitle4.
    ''' </summary>
    Private Sub WriteProInfoNew()
        Dim strValue As String
        Dim strAddr As String
        Dim strName As String
        Dim strArea As String
        Dim strHeight As String
        Dim strFloor As String
        Dim strStdFloor As String
        Dim strPro As String
        Dim strJiegou As String
        Dim strDaijia As String
        ' The project record is the second ","-separated piece of the value stored for gstrCurPro.
        ' That piece is split on "&", and positions 1 to 7 give address, structure type, planned
        ' duration, area, total height, floor count and standard floor height, in that order.
        strValue = GetProValue(gstrCurPro)
        strPro = GetSubStr(strValue, 2, ",")
        ' The project name is read from gstrCurPro itself, split on "〗", not from the stored
        ' record.
        strName = GetSubStr(gstrCurPro, 2, "〗")
        strAddr = GetSubStr(strPro, 1, "&")
        strJiegou = GetSubStr(strPro, 2, "&")
        strDaijia = GetSubStr(strPro, 3, "&")
        strArea = GetSubStr(strPro, 4, "&")
        strHeight = GetSubStr(strPro, 5, "&")
        strFloor = GetSubStr(strPro, 6, "&")
        strStdFloor = GetSubStr(strPro, 7, "&")
        With WordApp
            .SetTitle4()
            .InsertLineString("         工程名称：" & strName)
            .InsertLineString("         地址：" & strAddr)
            .InsertLineString("         结构类型：" & strJiegou)
            .InsertLineString("         计划工期：" & strDaijia)
            '原来是tab，一般建议不使用tab
            .InsertString("         施工面积：" & strArea & "m")
            ' The area unit is written as "m" followed by a "2" in the SetUpNoteFont style.
            ' SetDefault then restores the normal font, so the empty InsertLineString ends this
            ' line in the normal style.
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            '无换行时，只是在一行
            .InsertLineString("")

            .InsertLineString("         总高度：" & strHeight & "m")
            .InsertLineString("         层数：" & strFloor)
            .InsertLineString("         标准层高：" & strStdFloor & "m")
            .InsertLineString("")
        End With
    End Sub
    ''' <summary>
    ''' Produces a plan that depends on MdiMain.YNFangAn_nMark. With 1 it builds the full plan from
    ''' 101yn to 701yn and saves it with SaveDoc. With 2 it inserts only 801yn and saves it with
    ''' SaveDocForYunNan. With any other value the document is initialised but nothing is inserted
    ''' or saved.
    ''' </summary>
    Private Sub WritePaJia_YN()
        Dim strFile As String
        With WordApp
            .initDoc("")
            If MdiMain.YNFangAn_nMark = 1 Then
                ' Templates are loaded by full path from the bmp folder under app.path, unlike the
                ' other writers, which pass bare names to InsertTemplateFile.
                strFile = app.path + "\bmp\101yn.docx"
                .InsertDocFile(strFile)
                ' The project info goes directly after the cover template. SetDefault resets the
                ' formatting before the next template is inserted.
                WriteProInfo()
                .SetDefault()
                strFile = app.path + "\bmp\102yn.docx"
                .InsertDocFile(strFile)

                strFile = app.path + "\bmp\201yn.docx"
                .InsertDocFile(strFile)

                strFile = app.path + "\bmp\301yn.docx"
                .InsertDocFile(strFile)
                strFile = app.path + "\bmp\302yn.docx"
                .InsertDocFile(strFile)

                strFile = app.path + "\bmp\401yn.docx"
                .InsertDocFile(strFile)
                strFile = app.path + "\bmp\402yn.docx"
                .InsertDocFile(strFile)

                strFile = app.path + "\bmp\501yn.docx"
                .InsertDocFile(strFile)
                strFile = app.path + "\bmp\601yn.docx"
                .InsertDocFile(strFile)
                strFile = app.path + "\bmp\701yn.docx"
                .InsertDocFile(strFile)

                .SetDefault()

                .SaveDoc("建筑施工整体全钢附着式外爬架安全专项施工方案")
            ElseIf MdiMain.YNFangAn_nMark = 2 Then
                strFile = app.path + "\bmp\801yn.docx"
                .InsertDocFile(strFile)
                .SaveDocForYunNan("外爬架安全专项施工方案附件")
            End If
        End With
    End Sub


    ''' <summary>
    ''' Builds the bowl-buckle scaffold plan from templates 101 through 901. The parameter list is
    ''' written after template 401 and before 402, so moving it changes where it appears in the
    ''' saved document.
    ''' </summary>
    Private Sub WriteWanKouJSJNet()
        Dim strFile As String
        With WordApp
            .initDoc("")
            strFile = "101.docx"
            .InsertTemplateFile(strFile)
            WriteProInfo()
            .SetDefault()
            strFile = "102碗扣脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "201碗扣脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "301碗扣脚手架.docx"
            .InsertTemplateFile(strFile)

            strFile = "401.docx"
            .InsertTemplateFile(strFile)
            .SetDefault()
            .InsertLineString(" 参数列表：")
            ' Val converts only the leading numeric part of getdata's text, so "1.5" prints as 1.5
            ' and unparseable text prints as 0.
            .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("碗扣式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("碗扣式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & Val(getdata(FindValue("碗扣式步距", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("碗扣式脚手架搭设高度", ""))) & "m;")
            ' Plank type codes 0 to 3 each select one sentence. Any other code writes no plank
            ' line, and text that Val cannot parse counts as code 0.
            If Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("碗扣式脚手板类型", ""))) = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If

            ' Only code 0 gives butt-joined paving; every other value falls through to lapped
            ' paving.
            If Val(getdata(FindValue("碗扣式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If
            ' Code 0 gives the straight-line layout and 1 the open layout; every other value is
            ' reported as closed.
            If Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("碗扣式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If
            ' The wall-tie text is inserted as returned by getdata, with no Val conversion.
            .InsertLineString("连墙件布置采用" + getdata(FindValue("碗扣式连墙件布置s", "")) + ";")

            .SetDefault()
            strFile = "402碗扣脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "501碗扣脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "601.docx"
            .InsertTemplateFile(strFile)

            strFile = "701.docx"
            .InsertTemplateFile(strFile)

            strFile = "801.docx"
            .InsertTemplateFile(strFile)

            strFile = "901.docx"
            .InsertTemplateFile(strFile)

            .SetDefault()
            .SaveDoc("碗扣式钢管脚手架专项方案")
        End With
    End Sub
    ''' <summary>
    ''' Writes the same bowl-buckle parameter list as WriteWanKouJSJNet, but wraps it in only three
    ''' templates, read from strFile1, strFile2 and strFile3, instead of the numbered files.
    ''' </summary>
    Private Sub WriteWanKouJSJNetNew()
        With WordApp
            .initDoc("")


            ' The project info is written after the first template, as in the other writers.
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
            .InsertLineString("连墙件布置采用" + getdata(FindValue("碗扣式连墙件布置s", "")) + ";")

            .SetDefault()
            .InsertTemplateFile(strFile3)


            .SetDefault()
            .SaveDoc("碗扣式钢管脚手架专项方案")
        End With
    End Sub


    ''' <summary>
    ''' Builds the fastener scaffold plan. It uses WriteProInfoNew for the project block and writes
    ''' a fuller parameter list between templates 401 and 402. It then adds a drawings section with
    ''' one captioned figure for each drawing file found in the work path.
    ''' </summary>
    Private Sub WriteKouJianJSJNet()
        Dim strFile As String

        Dim I As Short
        Dim strFilename As Object
        With WordApp
            ' The document title is passed to initDoc here, while the other writers pass an empty
            ' string.
            .initDoc("落地式脚手架专项方案")
            strFile = "101.docx"
            .InsertTemplateFile(strFile)
            WriteProInfoNew()
            .SetDefault()
            strFile = "102落地式脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "201落地式脚手架.docx"
            .InsertTemplateFile(strFile)

            strFile = "301落地式脚手架.docx"
            .InsertTemplateFile(strFile)

            strFile = "401.docx"
            .InsertTemplateFile(strFile)
            .SetDefault()
            .InsertLineString(" 参数列表：")
            ' The distance and count parameters go through c2dbl rather than Val before being
            ' printed.
            .InsertLineString(" 立杆的横距：" & c2dbl(getdata(FindValue("扣件式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & c2dbl(getdata(FindValue("扣件式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & c2dbl(getdata(FindValue("扣件式步距", ""))) & "m;")
            .InsertLineString(" 双管的高度：" & c2dbl(getdata(FindValue("扣件式双管的高度", ""))) & "m;")
            .InsertLineString(" 内排架距离墙体长度：" & c2dbl(getdata(FindValue("扣件式内排架距离墙体长度", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & c2dbl(getdata(FindValue("扣件式脚手架搭设高度", ""))) & "m;")
            .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & c2dbl(getdata(FindValue("扣件式脚手架每道剪刀撑跨越立杆的根数", ""))) & ";")

            ' Plank codes outside 0 to 3 match no Case and write no plank line.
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

            ' The single- or double-row line is written only for codes 0 and 1; any other code
            ' writes nothing.
            If Val(getdata(FindValue("扣件式脚手架布置", ""))) = 0 Then
                .InsertLineString(" 脚手架类型：单排脚手架；")
            ElseIf Val(getdata(FindValue("扣件式脚手架布置", ""))) = 1 Then
                .InsertLineString(" 脚手架类型：双排脚手架；")
            End If
            ' Code 0 means the horizontal bar is joined with butt couplers; every other code means
            ' it is lapped.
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
            .InsertLineString("连墙件布置采用" + getdata(FindValue("扣件式连墙件布置s", "")) + ";")

            .SetDefault()
            strFile = "402落地式脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "501落地式脚手架.docx"
            .InsertTemplateFile(strFile)
            strFile = "601.docx"
            .InsertTemplateFile(strFile)

            strFile = "701.docx"
            .InsertTemplateFile(strFile)

            strFile = "801.docx"
            .InsertTemplateFile(strFile)

            strFile = "901.docx"
            .InsertTemplateFile(strFile)

            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            I = 0
            ' The first drawing's file name comes from gstrReturnVal; the rest use fixed names in
            ' getWorkPath().
            strFilename = getWorkPath() + "\" + gstrReturnVal + ".wmf"
            ' Dir returns a non-empty name only when the file exists, so a missing drawing is
            ' skipped together with its caption.
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                I = I + 1
                .InsertBmpFile(strFilename, 300, -1, False, True)
                .InsertLineString("         图" + CStr(I) + " 连墙件的布置图")
            End If

            strFilename = getWorkPath() + "\LianQiang07.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                I = I + 1
                .InsertBmpFile(strFilename, 200, -1, False, True)
                .InsertLineString("         图" + CStr(I) + " 窗洞口刚性连接")
            End If
            strFilename = getWorkPath() + "\JSJ_LiMian.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strFilename, 500, -1, False, True)
                I = I + 1
                .InsertLineString("         图" + CStr(I) + " 纵向立面图")
            End If
            strFilename = getWorkPath() + "\JSJ_LiGan.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strFilename, 0, 0, True, True)
                I = I + 1
                .InsertLineString("          图" + CStr(I) + " 立杆布置局部图")
            End If

            strFilename = getWorkPath() + "\JSJ_HengXiang.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strFilename, 0, 0, True, True)
                I = I + 1
                .InsertLineString("         图" + CStr(I) + " 横向立面图")
            End If

            strFilename = getWorkPath() + "\RuKou.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strFilename, 0, 0, True, True)
                I = I + 1
                .InsertLineString("         图" + CStr(I) + " 脚手架入口图")
                ' The entrance and walkway figures add an extra empty line after their captions,
                ' which the earlier figures do not.
                .InsertLineString("")
            End If
            strFilename = getWorkPath() + "\MaDao.wmf"
            If Dir(strFilename) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strFilename, 0, 0, True, True)
                I = I + 1
                .InsertLineString("         图" + CStr(I) + " 人行马道示意图")
                .InsertLineString("")
            End If

            .SetDefault()
            ' SetDefault runs before saving so the last caption's title style does not carry into
            ' the end of the document.
            .SaveDoc("落地式脚手架专项方案")
        End With
    End Sub

End Class
