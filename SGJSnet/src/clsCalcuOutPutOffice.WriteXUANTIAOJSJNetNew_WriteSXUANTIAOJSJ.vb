' Two routines build Word documents for cantilevered steel-tube scaffolding schemes through the
' shared WordApp wrapper. Each one starts a document with initDoc and joins template .docx files
' with lines built from project parameters. Each parameter is looked up by name with FindValue and
' read with getdata. Drawings (.wmf) that exist in the work folder are then added with running
' figure captions, and the document is saved under a fixed title. WriteXUANTIAOJSJNetNew writes a
' parameter summary, while WriteSXUANTIAOJSJ writes the single-row scheme clause by clause,
' choosing wording by board type, joint method and laying method. Both read the list of anchor
' node drawings from TowFA.ini, and the order of calls fixes the order of sections.
Imports DevExpress.Utils
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class clsCalcuOutPutOffice

    ''' <summary>
    ''' Builds the special scheme from templates strFile1 and strFile2, a parameter list, then
    ''' strFile3 and the drawings, and saves it as 悬挑式脚手架专项方案.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJNetNew()
        Dim bDefault2 As Boolean
        bDefault2 = False
        If bDefault2 Then
            Dim WordApp As clsWordApp = Me.WordApp

            WordApp.initDoc("")
            WordApp.InsertTemplateFile("悬挑式钢管脚手架施工方案_陕.docx")
            WordApp.SetDefault()
            WordApp.SaveDoc("悬挑式钢管脚手架施工方案")
        Else
            Dim WordApp As clsWordApp = Me.WordApp
            Dim I As Int16
            Dim iniFile As WINIF
            Dim strPath As Object
            Dim strFileName As String
            Dim Key As Object

            ' initDoc comes first, and WriteProInfo runs right after strFile1, so the project
            ' information sits between the first two templates.
            WordApp.initDoc("")
            WordApp.InsertTemplateFile(strFile1)
            WriteProInfo()
            WordApp.SetDefault()
            WordApp.InsertTemplateFile(strFile2)
            WordApp.SetDefault()

            WordApp.InsertLineString(" 参数列表：")
            ' Each value goes through Val, so text that is not numeric prints as 0, and a value
            ' such as "1.50" prints as 1.5.
            WordApp.InsertLineString(" 立杆的横距：" & Val(getdata(FindValue("悬挑式立杆的横距", ""))) & "m;")
            WordApp.InsertLineString(" 立杆的纵距：" & Val(getdata(FindValue("悬挑式立杆的纵距", ""))) & "m;")
            WordApp.InsertLineString(" 步距：" & Val(getdata(FindValue("悬挑式步距", ""))) & "m;")
            WordApp.InsertLineString(" 横向水平杆外伸长度：" & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) & "m;")
            WordApp.InsertLineString(" 脚手架搭设高度：" & Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) & "m;")
            WordApp.InsertLineString(" 阳台作为锚固长度：" & Val(getdata(FindValue("悬挑式阳台作为锚固长度", ""))) & "m;")
            WordApp.InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & Val(getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", ""))) & ";")
            WordApp.InsertLineString(" 水平支撑梁悬挑长度：" & Val(getdata(FindValue("悬挑式水平支撑梁悬挑长度", ""))) & "m;")
            WordApp.InsertLineString("水平支撑梁锚固长度：" & Val(getdata(FindValue("悬挑式水平支撑梁锚固长度", ""))) & "m;")
            ' Board codes are 0 stamped steel, 1 bamboo string, 2 wood and 3 bamboo mat; any other
            ' code writes no board line at all.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                WordApp.InsertLineString(" 脚手板采用冲压钢脚手板。")
            Else
                If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                    WordApp.InsertLineString(" 脚手板采用竹串片脚手板。")
                Else
                    If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                        WordApp.InsertLineString(" 脚手板采用木脚手板。")
                    Else
                        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                            WordApp.InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
                        End If
                    End If
                End If
            End If
            ' Only code 0 (single row) or 1 (double row) writes a line; other codes skip it.
            If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 0 Then
                WordApp.InsertLineString(" 悬挑式脚手架类型：单排脚手架；")
            Else
                If Val(getdata(FindValue("悬挑式单双排脚手架类型", ""))) = 1 Then
                    WordApp.InsertLineString(" 悬挑式脚手架类型：双排脚手架；")
                End If
            End If

            ' Any nonzero code counts as lap jointing here, and likewise as lap laying in the next
            ' test.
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

            ' Code 0 is straight, 1 is open, and any other value, including 2 or a negative
            ' number, gives the closed type.
            If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 0 Then
                WordApp.InsertLineString("脚手架类型为一字型;")
            ElseIf Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 1 Then
                WordApp.InsertLineString("脚手架类型为开口型;")
            Else
                WordApp.InsertLineString("脚手架类型为封闭型;")
            End If
            ' The wall-tie layout is inserted as getdata returns it, without Val, so descriptive
            ' text is kept.
            WordApp.InsertLineString("连墙件布置采用" & getdata(FindValue("悬挑式连墙件布置s", "")) & ";")
            '悬挑式脚手架施工图
            WordApp.SetDefault()
            WordApp.InsertTemplateFile(strFile3)
            WordApp.SetTitle3()
            WordApp.InsertLineString("施工详图：")
            WordApp.SetTitle4()

            strFileName = getWorkPath() & "\" & gstrReturnVal & ".wmf"
            I = 0
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strFileName, 300, -1, False, True)
                I = I + 1
                WordApp.InsertLineString("                      图" & I & " 连墙件的布置图")
            End If
            strFileName = getWorkPath() & "\LianQiang07.wmf"
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                I = I + 1
                WordApp.InsertBmpFile(strFileName, 200, -1, False, True)
                WordApp.InsertLineString("                      图" & I & " 窗洞口刚性连接")
            End If

            strFileName = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strFileName, 0, 0, True, True)
                I = I + 1
                WordApp.InsertLineString("                      图" & I & " 纵向立面图")
                WordApp.InsertLineString("")
            End If
            strFileName = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strFileName, 0, 0, True, True)
                I = I + 1
                WordApp.InsertLineString("                      图" & I & " 立杆布置局部图")
                WordApp.InsertLineString("")
            End If
            strFileName = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                I = I + 1
                WordApp.InsertBmpFile(strFileName, 0, 0, True, True)
                WordApp.InsertLineString("                      图" & I & " 横向立面图")
                WordApp.InsertLineString("")
            End If
            ' The anchor type picks the key strSelectdExistFile<type> in section Info of TowFA.ini
            ' in the program folder. Its value is a semicolon-separated list of drawing names; for
            ' example, "A;B" inserts A.wmf and B.wmf one after another, each without its own
            ' caption.
            Dim strNameType As String = getdata(FindValue("悬挑式锚固类型", ""))
            strPath = "strSelectdExistFile" & strNameType
            Dim strLocalPath As String = My.Application.Info.DirectoryPath & "\"
            iniFile = New WINIF
            iniFile.Fname = strLocalPath & "TowFA.ini"
            iniFile.Lpname = "Info"
            strPath = iniFile.GetString(strPath, "")
            For Key = 1 To getNumStr(strPath, ";")
                strFileName = getWorkPath() & "\" & getSubStr(strPath, Key, ";") & ".wmf"
                If System.IO.File.Exists(strFileName) Then
                    WordApp.InsertString("　　　　")
                    WordApp.InsertBmpFile(strFileName, 100, -1, False, False)
                End If
            Next
            ' Ends the row of node drawings before their shared caption.
            WordApp.InsertLineString("")
            If strPath <> "" Then
                ' One caption covers all the node drawings, and it is numbered only when the last
                ' listed drawing exists. Earlier drawings can therefore appear without a caption
                ' if that last file is missing.
                If System.IO.File.Exists(getWorkPath() & "\" & getSubStr(strPath, getNumStr(strPath, ";"), ";") & ".wmf") Then
                    I = I + 1
                    WordApp.InsertLineString("                      图" & I & " 节点图")
                    WordApp.InsertLineString("")
                End If
            End If

            strFileName = getWorkPath() & "\MaDao.wmf"
            If System.IO.File.Exists(strFileName) Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strFileName, 0, 0, True, True)
                I = I + 1
                WordApp.InsertLineString("                      图" & I & " 人行马道示意图")
                WordApp.InsertLineString("")
            End If
            ' Default formatting is restored before the document is saved.
            WordApp.SetDefault()
            WordApp.SaveDoc("悬挑式脚手架专项方案")
        End If
    End Sub
    ''' <summary>
    ''' Writes the single-row cantilever scheme from numbered 单排脚手架方案 templates, with chapters
    ''' three, four, seven and twelve headed in code and clauses chosen by parameters. It saves the
    ''' result as 悬挑式单排脚手架方案.
    ''' </summary>
    Private Sub WriteSXUANTIAOJSJ()

        Dim WordApp As clsWordApp = Me.WordApp
        Dim I As Int16
        Dim iniFile As WINIF
        Dim strPath As Object
        Dim strFileName As String
        Dim Key As Object
        Dim strNameType As String
        Dim strLocalPath As String

        ' Board codes map as in the routine above. Any other code leaves 板类型 as initialised, so
        ' clause (3) ends straight after 采用. A Val result outside the Int16 range makes CShort
        ' throw an OverflowException.
        Dim 板类型 As String = ""
        Select Case CShort(Val(getdata(FindValue("悬挑式脚手板类型", ""))))
            Case 0
                板类型 = "冲压钢脚手板"
            Case 1
                板类型 = "竹串片脚手板"
            Case 2
                板类型 = "木脚手板"
            Case 3
                板类型 = "由毛竹制作的竹制笆板"
        End Select
        WordApp.initDoc("")
        WordApp.InsertTemplateFile("落地式脚手架依据.docx")
        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("单排脚手架方案1.1_2.1.docx")
        WordApp.InsertLineString("      （3）脚手板采用" & 板类型)
        ' Each chapter heading is written between SetTitle3 and SetTitle4, and the body clauses
        ' follow the SetTitle4 call.
        WordApp.SetTitle3()
        WordApp.InsertLineString("三、纵向水平杆")
        WordApp.SetTitle4()
        WordApp.InsertLineString("      （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")
        If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
            ' The joint limit is the longitudinal spacing divided by 3 with two decimals; for
            ' example, a spacing of 1.5 gives 0.50m.
            WordApp.InsertLineString("      （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " & Format(Val(getdata(FindValue("悬挑式立杆的纵距", ""))) / 3, "0.00") & "m；")
        Else
            WordApp.InsertLineString("      （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
        End If
        ' Bamboo mat (code 3) gets its own clause (3) and inserts template 2.3.T in place of the
        ' chapter-four heading lines. All other boards write the heading here.
        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
            WordApp.InsertLineString("      （3）使用冲压钢脚手板,木脚手板，竹串片脚手板，纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")
            WordApp.SetTitle3()
            WordApp.InsertLineString("四、横向水平杆")
            WordApp.SetTitle4()
        Else
            WordApp.InsertLineString("      （3）使用竹笆脚手板，纵向水平杆应采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
            WordApp.InsertTemplateFile("单排脚手架方案2.3.T.docx")
        End If
        ' The outstretch length is stored in metres and printed in millimetres; for example, 0.3
        ' becomes 300mm.
        WordApp.InsertLineString("      （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000 & "mm；")
        WordApp.InsertLineString("      （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")
        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
            WordApp.InsertLineString("      （3）使用冲压钢脚手板，木脚手板，竹串片脚手板，横向水平杆一端应用直角扣件固定在纵向水平杆上，另一端插入墙内，插入长度不应小于180mm；")
        Else
            WordApp.InsertLineString("      （3）用竹笆脚手板，横向水平杆的一端，应用直角扣件固定在立杆上，另一端应插入墙内，插入长度亦不应小于180mm")
        End If
        WordApp.InsertTemplateFile("单排脚手架方案4.1.docx")
        ' Non-mat boards get clause (2), a sentence chosen by laying method (0 butt, anything else
        ' lap), and template 4.2.T. Mat boards get clauses (2) and (3) written directly.
        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
            WordApp.InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")
            If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                WordApp.InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
            Else
                WordApp.InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
            End If
            WordApp.InsertTemplateFile("单排脚手架方案4.2.T.docx")
        Else
            WordApp.InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
            WordApp.InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
        End If
        WordApp.InsertTemplateFile("单排脚手架方案5.1_5.3.docx")
        Dim strTmp As Object = getdata(FindValue("悬挑式连墙件布置s", ""))
        WordApp.InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & strTmp)
        WordApp.InsertTemplateFile("单排脚手架方案5.5_5.6.docx")

        WordApp.SetTitle3()
        WordApp.InsertLineString("七、连墙件")
        WordApp.SetTitle4()

        strFileName = getWorkPath() & "\" & gstrReturnVal & ".wmf"
        I = 0
        ' Dir returns the file name when the file exists and an empty string when it does not,
        ' which serves the same purpose as File.Exists in the other routine.
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strFileName, 300, -1, False, True)
            I = I + 1
            WordApp.InsertLineString("                                           图" & I & " 连墙件的布置图")
        End If
        strFileName = getWorkPath() & "\LianQiang07.wmf"
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            I = I + 1
            WordApp.InsertBmpFile(strFileName, 200, -1, False, True)
            WordApp.InsertLineString("                                           图" & I & " 窗洞口刚性连接")
        End If
        WordApp.InsertTemplateFile("单排脚手架方案6.1_7.1.docx")
        ' The raw getdata values are compared without Val. Type A is chosen when the step is less
        ' than the longitudinal spacing; for example, a step of 1.8 against a spacing of 1.5 gives
        ' type B.
        If getdata(FindValue("悬挑式步距", "")) < getdata(FindValue("悬挑式立杆的纵距", "")) Then
            WordApp.InsertLineString("门洞桁架的型式采用A型；")
        Else
            WordApp.InsertLineString("门洞桁架的型式采用B型 ；")
        End If
        WordApp.InsertTemplateFile("单排脚手架方案7.2_8.0.docx")
        ' The count of poles spanned by each bracing is inserted as getdata returns it.
        WordApp.InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " & getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) & "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
        WordApp.InsertTemplateFile("单排脚手架方案8.2_9.0.docx ")
        ' A height below 6 m gives a straight ramp, and 6 m or more gives a zigzag ramp; for
        ' example, 5.9 gives straight and 6 gives zigzag.
        If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then
            WordApp.InsertLineString("      (1) 脚手架采用一字型斜道；")
        Else
            WordApp.InsertLineString("      (1) 脚手架采用之字型斜道；")
        End If
        WordApp.InsertTemplateFile("悬挑单排脚手架方案9.2_11.7.docx")
        WordApp.SetTitle3()
        WordApp.InsertLineString("十二、脚手架施工图")
        WordApp.SetTitle4()
        ' The drawings of chapter twelve continue the figure count from chapter seven.
        strFileName = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strFileName, 0, 0, True, True)
            I = I + 1
            WordApp.InsertLineString("                                           图" & I & " 纵向立面图")
            WordApp.InsertLineString("")
        End If
        strFileName = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strFileName, 0, 0, True, True)

            I = I + 1
            WordApp.InsertLineString("                                           图" & I & " 立杆布置局部图")
            WordApp.InsertLineString("")
        End If
        strFileName = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            I = I + 1
            WordApp.InsertBmpFile(strFileName, 0, 0, True, True)

            WordApp.InsertLineString("                                           图" & I & " 横向立面图")
            WordApp.InsertLineString("")
        End If

        strNameType = getdata(FindValue("悬挑式锚固类型", ""))
        strPath = "strSelectdExistFile" & strNameType
        strLocalPath = My.Application.Info.DirectoryPath & "\"
        iniFile = New WINIF
        iniFile.Fname = strLocalPath & "TowFA.ini"
        iniFile.Lpname = "Info"
        strPath = iniFile.GetString(strPath, "")
        For Key = 1 To getNumStr(strPath, ";")
            strFileName = getWorkPath() & "\" & getSubStr(strPath, Key, ";") & ".wmf"
            If Dir(strFileName) <> "" Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strFileName, 100, -1, False, False)
            End If
        Next

        WordApp.InsertLineString("")
        ' Unlike the other routine, the node caption is added whenever the INI list is not empty,
        ' even if none of its drawing files exist.
        If strPath <> "" Then
            I = I + 1
            WordApp.InsertLineString("                                           图" & I & " 结点图")
            WordApp.InsertLineString("")
        End If

        strFileName = getWorkPath() & "\MaDao.wmf"
        If Dir(strFileName) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strFileName, 0, 0, True, True)

            I = I + 1
            WordApp.InsertLineString("                                           图" & I & " 人行马道示意图")
            WordApp.InsertLineString("")
        End If
        ' Default formatting is restored before the document is saved under its fixed name.
        WordApp.SetDefault()
        WordApp.SaveDoc("悬挑式单排脚手架方案")

    End Sub
End Class
