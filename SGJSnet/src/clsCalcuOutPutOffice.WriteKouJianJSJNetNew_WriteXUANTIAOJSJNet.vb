' Builds two scaffolding plan documents through the shared WordApp object: one for floor-standing
' fastener scaffolding and one for cantilevered scaffolding. Both routines follow the same order.
' initDoc opens a document, then template files and project details are inserted, then a parameter
' list is written from values fetched with FindValue and getdata. Drawings found in the work
' folder are then added with running figure numbers, and SaveDoc stores the result under a fixed
' title. SetDefault is called between sections so the next inserted text starts from default
' formatting. Both also read gstrReturnVal and getWorkPath to locate the first drawing.
Partial Public Class clsCalcuOutPutOffice
    ''' <summary>
    ''' Assembles the floor-standing plan in this order: the strFile1 template with project details
    ''' from WriteProInfoNew, the strFile2 template, the parameter list, the strFile3 template, and
    ''' finally the drawings.
    ''' </summary>
    Private Sub WriteKouJianJSJNetNew()
        WordApp.initDoc("落地式脚手架专项方案")
        WordApp.InsertTemplateFile(strFile1)
        WriteProInfoNew()
        WordApp.SetDefault()

        WordApp.InsertTemplateFile(strFile2)
        WordApp.SetDefault()

        WordApp.InsertLineString(" 参数列表：")
        ' Each parameter line is built as a label, then the value looked up by its type-prefixed
        ' key and passed through getdata and c2dbl, then a unit suffix.
        WordApp.InsertLineString(" 立杆的横距：" & c2dbl(getdata(FindValue("扣件式立杆的横距", ""))) & "m;")
        WordApp.InsertLineString(" 立杆的纵距：" & c2dbl(getdata(FindValue("扣件式立杆的纵距", ""))) & "m;")
        WordApp.InsertLineString(" 步距：" & c2dbl(getdata(FindValue("扣件式步距", ""))) & "m;")
        WordApp.InsertLineString(" 双管的高度：" & c2dbl(getdata(FindValue("扣件式双管的高度", ""))) & "m;")
        WordApp.InsertLineString(" 内排架距离墙体长度：" & c2dbl(getdata(FindValue("扣件式内排架距离墙体长度", ""))) & "m;")
        WordApp.InsertLineString(" 脚手架搭设高度：" & c2dbl(getdata(FindValue("扣件式脚手架搭设高度", ""))) & "m;")
        WordApp.InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & c2dbl(getdata(FindValue("扣件式脚手架每道剪刀撑跨越立杆的根数", ""))) & ";")

        ' Val turns text with no leading number into 0, so such an entry reports stamped steel
        ' boards. Values outside 0 to 3 write no board line at all.
        Select Case Val(getdata(FindValue("扣件式脚手板类型", "")))
            Case 0
                WordApp.InsertLineString(" 脚手板采用冲压钢脚手板。")
            Case 1
                WordApp.InsertLineString(" 脚手板采用竹串片脚手板。")
            Case 2
                WordApp.InsertLineString(" 脚手板采用木脚手板。")
            Case 3
                WordApp.InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
        End Select

        ' The layout value is read again for the second test. 0 means single row and 1 means
        ' double row; any other value writes no layout line.
        If Val(getdata(FindValue("扣件式脚手架布置", ""))) = 0 Then
            WordApp.InsertLineString(" 脚手架类型：单排脚手架；")
        Else : If Val(getdata(FindValue("扣件式脚手架布置", ""))) = 1 Then
                WordApp.InsertLineString(" 脚手架类型：双排脚手架；")
            End If
        End If

        ' Only an exact 0 selects butt couplers; every other value, including unexpected ones,
        ' reports lap joints.
        If Val(getdata(FindValue("扣件式水平杆接长采用", ""))) = 0 Then
            WordApp.InsertLineString("纵向水平杆接长采用对接扣件连接;")
        Else
            WordApp.InsertLineString("纵向水平杆接长采用搭接连接;")
        End If

        If Val(getdata(FindValue("扣件式脚手板铺设方式", ""))) = 0 Then
            WordApp.InsertLineString("脚手板铺设方式采用对接平铺;")
        Else
            WordApp.InsertLineString("脚手板铺设方式采用搭接平铺;")
        End If

        ' 0 gives straight and 1 gives open; any other value falls through to closed.
        If Val(getdata(FindValue("扣件式脚手架类型", ""))) = 0 Then
            WordApp.InsertLineString("脚手架类型为一字型;")
        Else : If Val(getdata(FindValue("扣件式脚手架类型", ""))) = 1 Then
                WordApp.InsertLineString("脚手架类型为开口型;")
            Else
                WordApp.InsertLineString("脚手架类型为封闭型;")
            End If
        End If

        ' The wall-tie layout value goes into the document as raw text, with no numeric
        ' conversion.
        WordApp.InsertLineString("连墙件布置采用" & getdata(FindValue("扣件式连墙件布置s", "")) & ";")

        WordApp.SetDefault()
        WordApp.InsertTemplateFile(strFile3)

        WordApp.SetTitle3()
        WordApp.InsertLineString("施工详图：")
        WordApp.SetTitle4()

        ' figureNo is raised only when a drawing file exists, so captions stay consecutive. For
        ' example, if LianQiang07.wmf is missing but the next two files exist, the longitudinal
        ' elevation is captioned 图2 instead of 图3.
        Dim figureNo As Int16 = 0

        Dim imgName As String
        ' The first drawing's file name comes from gstrReturnVal, and it is captioned as the
        ' wall-tie layout.
        imgName = getWorkPath() & "\" & gstrReturnVal & ".wmf"
        ' Dir returns an empty string when no file matches, so a missing drawing is skipped with
        ' no caption and no number.
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            figureNo += 1
            WordApp.InsertBmpFile(imgName, 300, -1, False, True)
            WordApp.InsertLineString("         图" & figureNo & " 连墙件的布置图")
        End If

        imgName = getWorkPath() & "\LianQiang07.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            figureNo += 1
            WordApp.InsertBmpFile(imgName, 200, -1, False, True)
            WordApp.InsertLineString("         图" & figureNo & " 窗洞口刚性连接")
        End If

        imgName = getWorkPath() & "\JSJ_LiMian.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            ' Whether figureNo is raised before or after the insert does not matter, because it is
            ' read only by the caption that follows.
            WordApp.InsertBmpFile(imgName, 500, -1, False, True)
            figureNo += 1
            WordApp.InsertLineString("         图" & figureNo & " 纵向立面图")
        End If

        imgName = getWorkPath() & "\JSJ_LiGan.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(imgName, 0, 0, True, True)
            figureNo += 1
            WordApp.InsertLineString("          图" & figureNo & " 立杆布置局部图")
        End If

        imgName = getWorkPath() & "\JSJ_HengXiang.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(imgName, 0, 0, True, True)
            figureNo += 1
            WordApp.InsertLineString("         图" & figureNo & " 横向立面图")
        End If

        imgName = getWorkPath() & "\RuKou.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(imgName, 0, 0, True, True)
            figureNo += 1
            WordApp.InsertLineString("         图" & figureNo & " 脚手架入口图")

            ' The entrance and ramp drawings are each followed by an extra blank line, while the
            ' earlier ones are not.
            WordApp.InsertLineString("")

        End If

        imgName = getWorkPath() & "\MaDao.wmf"
        If Dir(imgName, FileAttribute.Normal) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(imgName, 0, 0, True, True)
            figureNo += 1
            WordApp.InsertLineString("         图" & figureNo & " 人行马道示意图")

            WordApp.InsertLineString("")
        End If


        ' Formatting is reset before saving so the saved document does not end in the caption
        ' style.
        WordApp.SetDefault()
        WordApp.SaveDoc("落地式脚手架专项方案")

    End Sub

    ''' <summary>
    ''' Builds the cantilevered plan in the same sequence as the floor-standing one. Here the
    ''' templates are named directly, parameter values go through Val instead of c2dbl, and drawings
    ''' are checked with File.Exists instead of Dir.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJNet()
        If False Then
            '采用新的方法安装文档
            '陕西版在这里调用

            WordApp.initDoc("")
            WordApp.InsertTemplateFile("悬挑式钢管脚手架施工方案_陕.docx")
            WordApp.SetDefault()
            WordApp.SaveDoc("悬挑式钢管脚手架施工方案")
        Else


            Dim figureNo As Int16
            WordApp.initDoc("")
            ' The templates are inserted in numbered order. WriteProInfo adds the project details
            ' right after the first template, and the 402 to 901 templates follow the parameter
            ' list.
            WordApp.InsertTemplateFile("101.docx")
            WriteProInfo()
            WordApp.SetDefault()
            WordApp.InsertTemplateFile("102悬挑式脚手架.docx")
            WordApp.InsertTemplateFile("201悬挑式脚手架.docx")
            WordApp.InsertTemplateFile("301悬挑式脚手架.docx")
            WordApp.InsertTemplateFile("401.docx")
            WordApp.SetDefault()

            WordApp.InsertLineString(" 参数列表：")
            ' Val keeps only the leading numeric part of the fetched text, so a value that does
            ' not start with a number prints as 0.
            WordApp.InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("悬挑式立杆的横距", ""))) & "m;")
            WordApp.InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("悬挑式立杆的纵距", ""))) & "m;")
            WordApp.InsertLineString(" 步距：" & Val(getdata(FindValue("悬挑式步距", ""))) & "m;")
            WordApp.InsertLineString(" 横向水平杆外伸长度：" & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) & "m;")
            WordApp.InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) & "m;")
            WordApp.InsertLineString(" 阳台作为锚固长度：" & Val(getdata(FindValue("悬挑式阳台作为锚固长度", ""))) & "m;")
            WordApp.InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & Val(getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", ""))) & ";")
            WordApp.InsertLineString(" 水平支撑梁悬挑长度：" & Val(getdata(FindValue("悬挑式水平支撑梁悬挑长度", ""))) & "m;")
            WordApp.InsertLineString("水平支撑梁锚固长度：" & Val(getdata(FindValue("悬挑式水平支撑梁锚固长度", ""))) & "m;")

            ' This If chain matches the Select Case in the floor-standing routine: 0 to 3 choose a
            ' board type, and other values write nothing. The value is fetched again for each
            ' test.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                WordApp.InsertLineString(" 脚手板采用冲压钢脚手板。")
            Else : If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                    WordApp.InsertLineString(" 脚手板采用竹串片脚手板。")
                Else : If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                        WordApp.InsertLineString(" 脚手板采用木脚手板。")
                    Else : If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                            WordApp.InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
                        End If
                    End If
                End If
            End If

            ' 0 means single row and 1 means double row; any other value adds no line.
            If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 0 Then
                WordApp.InsertLineString(" 悬挑式脚手架类型：单排脚手架；")
            Else : If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 1 Then
                    WordApp.InsertLineString(" 悬挑式脚手架类型：双排脚手架；")
                End If
            End If

            If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                WordApp.InsertLineString("纵向水平杆接长采用对接扣件连接;")
            Else
                WordApp.InsertLineString("纵向水平杆接长采用搭接连接;")
            End If
            If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                WordApp.InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                WordApp.InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If

            If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 0 Then
                WordApp.InsertLineString("脚手架类型为一字型;")
            Else : If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 1 Then
                    WordApp.InsertLineString("脚手架类型为开口型;")
                Else
                    WordApp.InsertLineString("脚手架类型为封闭型;")
                End If
            End If


            ' The text is inserted as stored, without numeric conversion.
            WordApp.InsertLineString("连墙件布置采用" & getdata(FindValue("悬挑式连墙件布置s", "")) & ";")

            WordApp.SetDefault()

            WordApp.InsertTemplateFile("402悬挑式脚手架.docx")
            WordApp.InsertTemplateFile("501悬挑式脚手架.docx")
            WordApp.InsertTemplateFile("601.docx")
            WordApp.InsertTemplateFile("701.docx")
            WordApp.InsertTemplateFile("801.docx")
            WordApp.InsertTemplateFile("901.docx")
            WordApp.SetTitle3()
            WordApp.InsertLineString("施工详图：")
            WordApp.SetTitle4()

            Dim imgName As Object
            imgName = getWorkPath() & "\" & gstrReturnVal & ".wmf"
            ' The numbering restarts at 0 for each document, and each drawing found takes the next
            ' number.
            figureNo = 0
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(imgName, 300, -1, False, True)
                figureNo = figureNo + 1
                WordApp.InsertLineString("                      图" & figureNo & " 连墙件的布置图")
            End If

            imgName = getWorkPath() & "\LianQiang07.wmf"
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                figureNo = figureNo + 1
                WordApp.InsertBmpFile(imgName, 200, -1, False, True)
                WordApp.InsertLineString("                      图" & figureNo & " 窗洞口刚性连接")
            End If

            imgName = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(imgName, 0, 0, True, True)
                figureNo = figureNo + 1
                WordApp.InsertLineString("                      图" & figureNo & " 纵向立面图")
                WordApp.InsertLineString("")
            End If

            imgName = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(imgName, 0, 0, True, True)
                figureNo = figureNo + 1
                WordApp.InsertLineString("                      图" & figureNo & " 立杆布置局部图")
                WordApp.InsertLineString("")
            End If


            imgName = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                figureNo = figureNo + 1
                WordApp.InsertBmpFile(imgName, 0, 0, True, True)
                WordApp.InsertLineString("                      图" & figureNo & " 横向立面图")

                WordApp.InsertLineString("")
            End If

            Dim [type] As String
            Dim m_WinIfNs As WINIF
            Dim pbar, strReturnVal As Object
            Dim tmpFile, strType As String
            ' The anchorage type selects the INI key: for a type value of 2, the key is
            ' strSelectdExistFile2. That key is read from TowFA.ini, in the Info section, in the
            ' application folder.
            [type] = getdata(FindValue("悬挑式锚固类型", ""))
            strReturnVal = "strSelectdExistFile" & [type]
            strType = My.Application.Info.DirectoryPath & "\"
            m_WinIfNs = New WINIF()
            m_WinIfNs.Fname = strType & "TowFA.ini"
            m_WinIfNs.Lpname = "Info"
            ' The value read back is a semicolon-separated list of drawing names. These drawings
            ' form one group of node details.
            strReturnVal = m_WinIfNs.GetString(strReturnVal, "")
            ' getNumStr gives the number of list items. Each listed file that exists is inserted
            ' in turn with no caption of its own, so the group shares a single caption.
            For pbar = 1 To getNumStr(strReturnVal, ";")
                tmpFile = getWorkPath() & "\" & GetSubStr(strReturnVal, CLng(pbar), ";") & ".wmf"
                If System.IO.File.Exists(tmpFile) Then
                    WordApp.InsertString("　　　　")
                    WordApp.InsertBmpFile(tmpFile, 100, -1, False, False)
                End If
            Next
            ' The blank line ends the row of node drawings, whether or not any of them was
            ' inserted.
            WordApp.InsertLineString("")
            If strReturnVal <> "" Then
                ' After the For loop finishes, pbar holds the item count plus one, so pbar minus
                ' one indexes the last item. With "A;B;C", pbar ends at 4 and only C is checked
                ' before the 节点图 caption is numbered.
                If System.IO.File.Exists(getWorkPath() & "\" & GetSubStr(strReturnVal, CLng(pbar) - 1, ";") & ".wmf") Then
                    figureNo = figureNo + 1
                    WordApp.InsertLineString("                      图" & figureNo & " 节点图")
                    WordApp.InsertLineString("")
                End If
            End If


            ' The ramp drawing always comes last, so it takes the highest figure number.
            imgName = getWorkPath() & "\MaDao.wmf"
            If System.IO.File.Exists(imgName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(imgName, 0, 0, True, True)
                figureNo = figureNo + 1
                WordApp.InsertLineString("                      图" & figureNo & " 人行马道示意图")
                WordApp.InsertLineString("")
            End If

            WordApp.SetDefault()
            ' The save title is set here, because initDoc was called with an empty name for this
            ' document.
            WordApp.SaveDoc("悬挑式脚手架专项方案")

        End If

    End Sub

End Class
