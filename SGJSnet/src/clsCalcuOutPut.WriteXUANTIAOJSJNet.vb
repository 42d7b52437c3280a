' Two private methods of clsCalcuOutPut build and save a Word construction plan for a cantilevered
' steel-tube scaffold through WordApp. Each one starts a document, inserts template fragments and
' project information, and writes a parameter list. Parameter values come from
' getdata(FindValue(name, "")), and coded options are turned into fixed sentences. Each then
' appends whichever drawings exist in the work folder, numbering their captions in sequence. The
' two methods differ only in the template files they insert, and because every WordApp call adds
' content in call order, reordering calls reorders the document.
Imports SGJSnet.ClsWord
Imports SGJSnet.DataRepair
Imports SGJSnet.clsCalcu
Imports System.IO
Partial Public Class clsCalcuOutPut
    ''' <summary>
    ''' Builds the plan from fixed template names: the opening template with project info, five
    ''' section templates, the parameter list, six more templates, then the drawings. The document
    ''' is saved under a fixed name.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJNet()
        Dim bck As Boolean
        Dim pa As String
        ' idx is reused for three strings in turn: the ini key, the semicolon list read under that
        ' key, and later the walkway drawing path.
        Dim idx As Object
        Dim shtml As String
        Dim sname As String
        Dim onefile As String
        Dim X As WINIF
        ' Running figure number shared by every caption below, so captions stay consecutive across
        ' the drawing blocks.
        Dim num As Short
        Dim fileIndex As Object
        If 1 = 2 Then
            With WordApp
                .initDoc("未命名专项方案")
                .InsertTemplateFile("悬挑式钢管脚手架施工方案_陕.docx")
                .SetDefault()
                .SaveDoc("悬挑式钢管脚手架施工方案")
            End With
        Else
            With WordApp
                .initDoc("未命名专项方案")
                .InsertTemplateFile("101.docx")
                ' Project info is written after the opening template and before the SetDefault and
                ' the section templates, so it sits between them in the document.
                WriteProInfo()

                ' SetDefault is called after each group of template inserts and before each run of
                ' plain lines.
                .SetDefault()
                .InsertTemplateFile("102悬挑式脚手架.docx")
                .InsertTemplateFile("201悬挑式脚手架.docx")
                .InsertTemplateFile("301悬挑式脚手架.docx")
                .InsertTemplateFile("401.docx")
                .SetDefault()

                .InsertLineString(" 参数列表：")

                ' Val turns the stored text into a number and stops at the first character it
                ' cannot read, so "1.5" and "1.5m" both print as "1.5m;". Empty or non-numeric
                ' text prints "0m;".
                .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("悬挑式立杆的横距", ""))) & "m;")
                .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("悬挑式立杆的纵距", ""))) & "m;")
                .InsertLineString(" 步距：" & Val(getdata(FindValue("悬挑式步距", ""))) & "m;")
                .InsertLineString(" 横向水平杆外伸长度：" & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) & "m;")
                .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) & "m;")
                .InsertLineString(" 阳台作为锚固长度：" & Val(getdata(FindValue("悬挑式阳台作为锚固长度", ""))) & "m;")
                ' This value is a count of poles, so no "m" unit is appended.
                .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & Val(getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", ""))) & ";")
                .InsertLineString(" 水平支撑梁悬挑长度：" & Val(getdata(FindValue("悬挑式水平支撑梁悬挑长度", ""))) & "m;")
                .InsertLineString("水平支撑梁锚固长度：" & Val(getdata(FindValue("悬挑式水平支撑梁锚固长度", ""))) & "m;")
                ' Plank type codes 0 to 3 each map to one sentence. Any other value writes no
                ' plank line at all. Each branch looks the value up again.
                If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                    .InsertLineString(" 脚手板采用冲压钢脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                    .InsertLineString(" 脚手板采用竹串片脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                    .InsertLineString(" 脚手板采用木脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                    .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
                End If

                ' Only codes 0 (single row) and 1 (double row) write a line. Other values leave
                ' the type out.
                If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 0 Then
                    .InsertLineString(" 悬挑式脚手架类型：单排脚手架；")
                ElseIf Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 1 Then
                    .InsertLineString(" 悬挑式脚手架类型：双排脚手架；")
                End If

                ' Code 0 means butt couplers. Every other value, including a missing one read as 0
                ' by Val, would be the lap-joint sentence only if it is non-zero.
                If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                    .InsertLineString("纵向水平杆接长采用对接扣件连接;")
                Else
                    .InsertLineString("纵向水平杆接长采用搭接连接;")
                End If

                ' Same two-way rule: 0 selects butt-laid planks, and any other number selects
                ' lapped planks.
                If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板铺设方式采用对接平铺;")
                Else
                    .InsertLineString("脚手板铺设方式采用搭接平铺;")
                End If

                ' Code 0 is straight and 1 is open. Everything else, including negatives and
                ' values above 1, is written as closed.
                If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 0 Then
                    .InsertLineString("脚手架类型为一字型;")
                ElseIf Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 1 Then
                    .InsertLineString("脚手架类型为开口型;")
                Else
                    .InsertLineString("脚手架类型为封闭型;")
                End If

                ' This entry is inserted as raw text without Val, so the stored wording appears
                ' exactly as saved.
                .InsertLineString("连墙件布置采用" & getdata(FindValue("悬挑式连墙件布置s", "")) & ";")
                .SetDefault()
                .InsertTemplateFile("402悬挑式脚手架.docx")
                .InsertTemplateFile("501悬挑式脚手架.docx")
                .InsertTemplateFile("601.docx")
                .InsertTemplateFile("701.docx")
                .InsertTemplateFile("801.docx")
                .InsertTemplateFile("901.docx")
            
                ' Heading for the drawings section. The SetTitle4 call that follows applies to the
                ' figure blocks below it.
                .SetTitle3()
                .InsertLineString("施工详图：")

                '连墙件布置图
                .SetTitle4()
                ' The wall-tie layout drawing is named after gstrReturnVal. Each figure block
                ' inserts only if its file exists and only then advances num. For example, if this
                ' and the next file are missing, the longitudinal elevation becomes figure 1.
                pa = getWorkPath() & "\" & gstrReturnVal & ".wmf"
                num = 0
                If File.Exists(pa) Then
                    ' Full-width spaces indent the picture before it is inserted on the same line.
                    .InsertString("　　　　")
                    ' Size and flag arguments to InsertBmpFile differ per drawing (300/-1 here,
                    ' 200/-1 next, 0/0 with True for the elevations) and should be kept as they
                    ' are when editing.
                    .InsertBmpFile(pa, 300, -1, False, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 连墙件的布置图")
                End If
                '刚性连接
                pa = getWorkPath() & "\LianQiang07.wmf"

                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    ' num is incremented before the insert here but after it in other blocks. Both
                    ' give the same caption number because the caption is written last.
                    num = num + 1
                    .InsertBmpFile(pa, 200, -1, False, True)
                    .InsertLineString("                      图" & num & " 窗洞口刚性连接")
                End If
                '纵向立面图
                pa = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(pa, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 纵向立面图")
                    .InsertLineString("")
                End If
                '立杆横截面图
                pa = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(pa, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 立杆布置局部图")
                    .InsertLineString("")
                End If
                '横向立面图
                pa = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    num = num + 1
                    .InsertBmpFile(pa, 0, 0, True, True)
                    .InsertLineString("                      图" & num & " 横向立面图")
                    .InsertLineString("")
                End If
                '锚固示意图
                sname = getdata(FindValue("悬挑式锚固类型", ""))
                idx = "strSelectdExistFile" & sname

                shtml = My.Application.Info.DirectoryPath & "\"
                X = New WINIF
                X.Fname = shtml & "TowFA.ini"
                X.Lpname = "Info"
                ' An absent key yields "", and the loop and caption below are then skipped.
                idx = X.GetString(idx, "")
                ' The loop runs from 1 to getNumStr(idx, ";") and takes item fileIndex with
                ' GetSubStr. Each existing file is placed in turn without its own caption.
                For fileIndex = 1 To getNumStr(idx, ";")
                    onefile = getWorkPath() + "\" + GetSubStr(idx, fileIndex, ";") & ".wmf"
                    If File.Exists(onefile) Then
                        .InsertString("　　　　")
                        ' These pictures use 100/-1 and a final False, unlike the other figures.
                        .InsertBmpFile(onefile, 100, -1, False, False)
                    End If
                Next
                .InsertLineString("")
                ' One shared caption covers the whole anchorage group, but it is added only when
                ' the last listed file exists. With a two-item list where only the first file
                ' exists, that picture appears without any caption.
                If idx <> "" Then
                    bck = File.Exists(getWorkPath() + "\" + GetSubStr(idx, getNumStr(idx, ";"), ";") & ".wmf")
                    If bck = True Then
                        num = num + 1
                        .InsertLineString("                      图" & num & " 节点图")
                        .InsertLineString("")
                    End If
                End If




                '马道
                idx = getWorkPath() + "\MaDao.wmf"

                ' The walkway drawing is optional like the others and, when present, takes the
                ' next figure number.
                bck = File.Exists(idx)

                If bck Then
                    .InsertString("　　　　")
                    .InsertBmpFile(idx, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 人行马道示意图")
                    .InsertLineString("")
                End If

                .SetDefault()
                ' Saving happens only after every drawing block, so content added after this call
                ' would not be in the saved file.
                .SaveDoc("悬挑式脚手架专项方案")
            End With

        End If

    End Sub
    ''' <summary>
    ''' Same output as WriteXUANTIAOJSJNet, but the templates come from strFile1, strFile2 and
    ''' strFile3. There are three insertion points instead of twelve fixed names.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJNetNew()
        Dim bck As Boolean
        Dim pa As String
        Dim idx As Object
        Dim shtml As String
        Dim sname As String
        Dim onefile As String
        Dim X As WINIF
        Dim num As Short
        Dim fileIndex As Object
        If 1 = 2 Then
            With WordApp
                .initDoc("未命名专项方案")
                .InsertTemplateFile("悬挑式钢管脚手架施工方案_陕.docx")
                .SetDefault()
                .SaveDoc("悬挑式钢管脚手架施工方案")
            End With
        Else
            With WordApp
                .initDoc("未命名专项方案")
                ' strFile1 takes the place of the opening template, so WriteProInfo still follows
                ' it directly.
                .InsertTemplateFile(strFile1)
                WriteProInfo()

                .SetDefault()
                ' strFile2 fills the slot of the five section templates that come before the
                ' parameter list.
                .InsertTemplateFile(strFile2)
                .SetDefault()

                .InsertLineString(" 参数列表：")

                ' Values are read through Val, so text such as "1.2" prints as "1.2m;" and missing
                ' text prints "0m;".
                .InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("悬挑式立杆的横距", ""))) & "m;")
                .InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("悬挑式立杆的纵距", ""))) & "m;")
                .InsertLineString(" 步距：" & Val(getdata(FindValue("悬挑式步距", ""))) & "m;")
                .InsertLineString(" 横向水平杆外伸长度：" & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) & "m;")
                .InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) & "m;")
                .InsertLineString(" 阳台作为锚固长度：" & Val(getdata(FindValue("悬挑式阳台作为锚固长度", ""))) & "m;")
                .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & Val(getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", ""))) & ";")
                .InsertLineString(" 水平支撑梁悬挑长度：" & Val(getdata(FindValue("悬挑式水平支撑梁悬挑长度", ""))) & "m;")
                .InsertLineString("水平支撑梁锚固长度：" & Val(getdata(FindValue("悬挑式水平支撑梁锚固长度", ""))) & "m;")
                ' Plank types 0 to 3 each add one sentence, and any other code adds none.
                If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                    .InsertLineString(" 脚手板采用冲压钢脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                    .InsertLineString(" 脚手板采用竹串片脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                    .InsertLineString(" 脚手板采用木脚手板。")
                ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                    .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
                End If

                If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 0 Then
                    .InsertLineString(" 悬挑式脚手架类型：单排脚手架；")
                ElseIf Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 1 Then
                    .InsertLineString(" 悬挑式脚手架类型：双排脚手架；")
                End If

                If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                    .InsertLineString("纵向水平杆接长采用对接扣件连接;")
                Else
                    .InsertLineString("纵向水平杆接长采用搭接连接;")
                End If

                If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板铺设方式采用对接平铺;")
                Else
                    .InsertLineString("脚手板铺设方式采用搭接平铺;")
                End If

                ' Values other than 0 and 1 fall through to the closed-type sentence.
                If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 0 Then
                    .InsertLineString("脚手架类型为一字型;")
                ElseIf Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 1 Then
                    .InsertLineString("脚手架类型为开口型;")
                Else
                    .InsertLineString("脚手架类型为封闭型;")
                End If

                .InsertLineString("连墙件布置采用" & getdata(FindValue("悬挑式连墙件布置s", "")) & ";")
                .SetDefault()
                ' strFile3 fills the slot of the six templates that come after the parameter list
                ' and before the drawings.
                .InsertTemplateFile(strFile3)

                .SetTitle3()
                .InsertLineString("施工详图：")

                '连墙件布置图
                .SetTitle4()
                ' num restarts at 0 here, and figures are numbered only for drawings that exist in
                ' the work folder.
                pa = getWorkPath() & "\" & gstrReturnVal & ".wmf"
                num = 0
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(pa, 300, -1, False, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 连墙件的布置图")
                End If
                '刚性连接
                pa = getWorkPath() & "\LianQiang07.wmf"

                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    num = num + 1
                    .InsertBmpFile(pa, 200, -1, False, True)
                    .InsertLineString("                      图" & num & " 窗洞口刚性连接")
                End If
                '纵向立面图
                pa = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(pa, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 纵向立面图")
                    .InsertLineString("")
                End If
                '立杆横截面图
                pa = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(pa, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 立杆布置局部图")
                    .InsertLineString("")
                End If
                '横向立面图
                pa = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
                If File.Exists(pa) Then
                    .InsertString("　　　　")
                    num = num + 1
                    .InsertBmpFile(pa, 0, 0, True, True)
                    .InsertLineString("                      图" & num & " 横向立面图")
                    .InsertLineString("")
                End If
                '锚固示意图
                sname = getdata(FindValue("悬挑式锚固类型", ""))
                ' The ini key is built from the anchorage type exactly as in the fixed-template
                ' method.
                idx = "strSelectdExistFile" & sname

                shtml = My.Application.Info.DirectoryPath & "\"
                X = New WINIF
                X.Fname = shtml & "TowFA.ini"
                X.Lpname = "Info"
                ' idx now holds the semicolon list, or "" when the key is absent.
                idx = X.GetString(idx, "")
                For fileIndex = 1 To getNumStr(idx, ";")
                    onefile = getWorkPath() + "\" + GetSubStr(idx, fileIndex, ";") & ".wmf"
                    If File.Exists(onefile) Then
                        .InsertString("　　　　")
                        .InsertBmpFile(onefile, 100, -1, False, False)
                    End If
                Next
                .InsertLineString("")
                If idx <> "" Then
                    ' The node-drawing caption depends only on the last list entry existing.
                    bck = File.Exists(getWorkPath() + "\" + GetSubStr(idx, getNumStr(idx, ";"), ";") & ".wmf")
                    If bck = True Then
                        num = num + 1
                        .InsertLineString("                      图" & num & " 节点图")
                        .InsertLineString("")
                    End If
                End If




                '马道
                idx = getWorkPath() + "\MaDao.wmf"

                bck = File.Exists(idx)

                If bck Then
                    .InsertString("　　　　")
                    .InsertBmpFile(idx, 0, 0, True, True)
                    num = num + 1
                    .InsertLineString("                      图" & num & " 人行马道示意图")
                    .InsertLineString("")
                End If

                .SetDefault()
                ' Both methods save under the same document name.
                .SaveDoc("悬挑式脚手架专项方案")
            End With

        End If

    End Sub
End Class
