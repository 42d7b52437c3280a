' Two routines build cantilevered scaffold scheme documents through WordApp. Each starts a new
' document, inserts fixed template files and the project details, and writes lines driven by
' parameters fetched from Data by key. Each then appends whichever diagram WMF files exist in the
' work folder, numbering the figures as it goes, and saves under a fixed name. The first writes a
' parameter list between its templates; the second writes single-row scheme clauses whose wording
' branches on board type, joint method, step and height. Both read a list of node diagram names
' from TowFA.ini, keyed by anchoring type, and both call initDoc first and SaveDoc last.
Imports TXTextControl

Partial Public Class clsCalcuOutPut_bak


    '**********************************************************************
    Private Sub WriteXUANTIAOJSJNet()
        ' IniFile is only created further down, when the node diagram list is read from TowFA.ini.
        Dim IniFile As SGJSnet.WINIF
        '摘录说明书

        If 0 Then
            With WordApp
                .initDoc("")
                .InsertTemplateFile("悬挑式钢管脚手架施工方案_陕.doc")
                .SetDefault()
                .SaveDoc("悬挑式钢管脚手架施工方案")
            End With
            Exit Sub
        End If

        ' The order of calls in this block is the order of sections in the saved document, so a
        ' template or line moved here moves in the output.
        With WordApp
            .initDoc("")
            '插入案例中的具体信息.doc
            .InsertTemplateFile("101.doc")
            ' WriteProInfo runs inside the open document right after 101.doc, so whatever it
            ' writes follows that template's content.
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102悬挑式脚手架.doc")
            .InsertTemplateFile("201悬挑式脚手架.doc")
            .InsertTemplateFile("301悬挑式脚手架.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()


            .InsertLineString(" 参数列表：")
            ' Each value is found by key through FindValue and getdata, and Val turns the text
            ' into a number, so a missing or non-numeric entry prints as 0; "1.05" prints as
            ' "1.05m;".
            .InsertLineString(" 立杆的横距：" & Val(Data.getdata(Data.FindValue("悬挑式立杆的横距", ""))) & "m;")
            .InsertLineString(" 立杆的纵距：" & Val(Data.getdata(Data.FindValue("悬挑式立杆的纵距", ""))) & "m;")
            .InsertLineString(" 步距：" & Val(Data.getdata(Data.FindValue("悬挑式步距", ""))) & "m;")
            .InsertLineString(" 横向水平杆外伸长度：" & Val(Data.getdata(Data.FindValue("悬挑式横向水平杆外伸长度", ""))) & "m;")
            .InsertLineString(" 脚手架搭设高度：" & Val(Data.getdata(Data.FindValue("悬挑式脚手架搭设高度", ""))) & "m;")
            .InsertLineString(" 阳台作为锚固长度：" & Val(Data.getdata(Data.FindValue("悬挑式阳台作为锚固长度", ""))) & "m;")
            .InsertLineString(" 脚手架每道剪刀撑跨越立杆的根数：" & Val(Data.getdata(Data.FindValue("悬挑式每道剪刀撑跨越立杆的根数", ""))) & "根;")
            .InsertLineString(" 水平支撑梁悬挑长度：" & Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁悬挑长度", ""))) & "m;")
            .InsertLineString("水平支撑梁锚固长度：" & Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固长度", ""))) & "m;")
            ' Board type codes 0 to 3 each pick one sentence, and any other code writes no board
            ' line at all; the key is looked up again for every branch.
            If Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) = 0 Then
                .InsertLineString(" 脚手板采用冲压钢脚手板。")
            ElseIf Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) = 1 Then
                .InsertLineString(" 脚手板采用竹串片脚手板。")
            ElseIf Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) = 2 Then
                .InsertLineString(" 脚手板采用木脚手板。")
            ElseIf Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) = 3 Then
                .InsertLineString(" 脚手板采用由毛竹制作的竹制笆板。")
            End If

            ' Only codes 0 and 1 write a line, so any other value leaves the row type out of the
            ' list.
            If Val(Data.getdata(Data.FindValue("悬挑式单双排脚手架类型", ""))) = 0 Then
                .InsertLineString(" 悬挑式脚手架类型：单排脚手架；")
            ElseIf Val(Data.getdata(Data.FindValue("悬挑式单双排脚手架类型", ""))) = 1 Then
                .InsertLineString(" 悬挑式脚手架类型：双排脚手架；")
            End If

            ' Any nonzero code gives the lap-joint wording, not only 1.
            If Val(Data.getdata(Data.FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                .InsertLineString("纵向水平杆接长采用对接扣件连接;")
            Else
                .InsertLineString("纵向水平杆接长采用搭接连接;")
            End If

            If Val(Data.getdata(Data.FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                .InsertLineString("脚手板铺设方式采用对接平铺;")
            Else
                .InsertLineString("脚手板铺设方式采用搭接平铺;")
            End If
            ' Codes 0 and 1 are named, and every other value, for example 2 or 5, falls to the
            ' closed type.
            If Val(Data.getdata(Data.FindValue("悬挑式脚手架类型", ""))) = 0 Then
                .InsertLineString("脚手架类型为一字型;")
            ElseIf Val(Data.getdata(Data.FindValue("悬挑式脚手架类型", ""))) = 1 Then
                .InsertLineString("脚手架类型为开口型;")
            Else
                .InsertLineString("脚手架类型为封闭型;")
            End If

            ' The wall tie layout is written as stored, without Val, because it is descriptive
            ' text rather than a number.
            .InsertLineString("连墙件布置采用" & Data.getdata(Data.FindValue("悬挑式连墙件布置s", "")) & ";")
            .SetDefault()
            .InsertTemplateFile("402悬挑式脚手架.doc")
            .InsertTemplateFile("501悬挑式脚手架.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()

            Dim strWMF As Object
            Dim strSelectFile As Object
            Dim InitPath As String

            ' The first diagram's file name comes from gstrReturnVal, so its caption follows only
            ' if a file of that name is in the work folder.
            strWMF = getWorkPath() & "\" & gstrReturnVal & ".wmf"

            ' i1 is raised only when a diagram file exists, which keeps figure numbers consecutive
            ' when some are missing; if only the elevation and the walkway drawings exist they
            ' become 图1 and 图2.
            Dim i1 As Short
            i1 = 0
            If System.IO.File.Exists(strWMF) Then
                ' The full-width spaces indent the picture that follows on the same line.
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 300, -1, False, True)
                i1 = i1 + 1
                .InsertLineString("                      图" & i1 & " 连墙件的布置图")
            End If

            strWMF = getWorkPath() & "\LianQiang07.wmf"
            If System.IO.File.Exists(strWMF) Then
                .InsertString("　　　　")
                i1 = i1 + 1
                .InsertBmpFile(strWMF, 200, -1, False, True)
                .InsertLineString("                      图" & i1 & " 窗洞口刚性连接")
            End If

            strWMF = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"   '纵向立面图
            If System.IO.File.Exists(strWMF) Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                      图" & i1 & " 纵向立面图")
                .InsertLineString("")
            End If

            strWMF = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"  '立杆布置局部图
            If System.IO.File.Exists(strWMF) Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                      图" & i1 & " 立杆布置局部图")
                .InsertLineString("")
            End If

            '横向立面图
            strWMF = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If System.IO.File.Exists(strWMF) Then
                .InsertString("　　　　")
                i1 = i1 + 1
                .InsertBmpFile(strWMF, 0, 0, True, True)
                .InsertLineString("                      图" & i1 & " 横向立面图")
                .InsertLineString("")
            End If

            Dim sType As String
            Dim i As Object
            ' The anchoring type is appended to "strSelectdExistFile" to form the key read from
            ' the Info section of TowFA.ini in the application folder; type "2" reads key
            ' strSelectdExistFile2, and "" is the fallback.
            sType = Data.getdata(Data.FindValue("悬挑式锚固类型", ""))
            strSelectFile = "strSelectdExistFile" & sType
            InitPath = My.Application.Info.DirectoryPath & "\"
            IniFile = New SGJSnet.WINIF
            IniFile.Fname = InitPath & "TowFA.ini"
            IniFile.Lpname = "Info"
            strSelectFile = IniFile.GetString(strSelectFile, "")

            ' The ini value is a ";"-separated list of diagram base names: getNumStr gives the
            ' count and GetSubStr the i-th name; each existing file is placed with no caption of
            ' its own, and one caption below covers the group.
            For i = 1 To getNumStr(strSelectFile, ";")
                strWMF = getWorkPath() & "\" & GetSubStr(strSelectFile, i, ";") & ".wmf"
                If System.IO.File.Exists(strWMF) Then
                    .InsertString("　　　　")
                    .InsertBmpFile(strWMF, 100, -1, False, False)
                End If
            Next
            .InsertLineString("")
            If strSelectFile <> "" Then
                Dim bRead As Boolean
                ' When the For loop ends, i is one past the count, so i - 1 is the last list
                ' entry; for "A;B;C" i is 4 and C.wmf is checked, and the node caption appears
                ' only if that last file exists.
                bRead = System.IO.File.Exists(getWorkPath() & "\" & GetSubStr(strSelectFile, i - 1, ";") & ".wmf")
                If bRead = True Then
                    i1 = i1 + 1
                    .InsertLineString("                      图" & i1 & " 节点图")
                    .InsertLineString("")
                End If
            End If

            strWMF = getWorkPath() & "\MaDao.wmf"  '人行马道示意图
            Dim bms As Boolean
            bms = System.IO.File.Exists(strWMF)
            If bms Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                      图" & i1 & " 人行马道示意图")
                .InsertLineString("")
            End If

            .SetDefault()
            ' The document is saved under a fixed name.
            .SaveDoc("悬挑式脚手架专项方案")
        End With

    End Sub

    '**********************************************************************
    Private Sub WriteSXUANTIAOJSJ()
        Dim IniFile As SGJSnet.WINIF

        '摘录说明书
        Dim i As Object

        ' The board name is chosen once here; codes outside 0 to 3 leave it empty, so clause (3)
        ' ends right after its verb.
        Dim StrScfs As String = ""
        Select Case CShort(Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))))
            Case 0
                StrScfs = "冲压钢脚手板"
            Case 1
                StrScfs = "竹串片脚手板"
            Case 2
                StrScfs = "木脚手板"
            Case 3
                StrScfs = "由毛竹制作的竹制笆板"
        End Select


        With WordApp

            .initDoc("")
            '插入案例中的具体信息.doc
            .InsertTemplateFile("落地式脚手架依据.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("单排脚手架方案1.1_2.1.doc")
            ' Clause numbering in these lines continues the numbering inside the preceding
            ' template.
            .InsertLineString("      （3）脚手板采用" & StrScfs)

            .SetTitle3()
            .InsertLineString("三、纵向水平杆")
            .SetTitle4()
            .InsertLineString("      （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")
            If Val(Data.getdata(Data.FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                ' The limit from a joint centre to the nearest main node is the longitudinal
                ' spacing divided by 3, shown with two decimals: 1.5 m gives "0.50".
                .InsertLineString("      （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " & Format(Val(Data.getdata(Data.FindValue("悬挑式立杆的纵距", ""))) / 3, "0.00") & "m；")
            Else
                .InsertLineString("      （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
            End If

            ' Codes other than 3 take the plank-board wording and write the heading for section
            ' four here; code 3 writes the bamboo-board wording and inserts 2.3.T instead.
            If Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("      （3）使用冲压钢脚手板,木脚手板，竹串片脚手板，纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")
                .SetTitle3()
                .InsertLineString("四、横向水平杆")
                .SetTitle4()
            Else
                .InsertLineString("      （3）使用竹笆脚手板，纵向水平杆应采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
                .InsertTemplateFile("单排脚手架方案2.3.T.doc")
            End If
            ' The outward length is held in metres and multiplied by 1000 for millimetres, so 0.3
            ' prints as 300.
            .InsertLineString("      （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & Val(Data.getdata(Data.FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000 & "mm；")
            .InsertLineString("      （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")
            If Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("      （3）使用冲压钢脚手板，木脚手板，竹串片脚手板，横向水平杆一端应用直角扣件固定在纵向水平杆上，另一端插入墙内，插入长度不应小于180mm；")
            Else
                .InsertLineString("      （3）用竹笆脚手板，横向水平杆的一端，应用直角扣件固定在立杆上，另一端应插入墙内，插入长度亦不应小于180mm")
            End If
            .InsertTemplateFile("单排脚手架方案4.1.doc")
            ' The laying method is asked for only with plank boards; the bamboo-board branch
            ' always states butt laying.
            If Val(Data.getdata(Data.FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")
                If Val(Data.getdata(Data.FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
                Else
                    .InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
                End If
                .InsertTemplateFile("单排脚手架方案4.2.T.doc")
            Else
                .InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
                .InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
            End If
            .InsertTemplateFile("单排脚手架方案5.1_5.3.doc")

            Dim strLQJ As Object
            ' The wall tie layout is used as stored text, as in the parameter list of the first
            ' routine.
            strLQJ = Data.getdata(Data.FindValue("悬挑式连墙件布置s", ""))
            .InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & strLQJ)
            .InsertTemplateFile("单排脚手架方案5.5_5.6.doc")
            .SetTitle3()
            .InsertLineString("七、连墙件")
            .SetTitle4()

            Dim strWMF As Object
            Dim strSelectFile As Object
            Dim InitPath As String

            ' Dir returns "" when no file matches, so Dir(strWMF) <> "" is the existence test in
            ' this routine.
            strWMF = getWorkPath() & "\" & gstrReturnVal & ".wmf"

            Dim i1 As Short
            i1 = 0
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 300, -1, False, True)
                i1 = i1 + 1
                .InsertLineString("                                           图" & i1 & " 连墙件的布置图")
            End If

            strWMF = getWorkPath() & "\LianQiang07.wmf"
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                i1 = i1 + 1
                .InsertBmpFile(strWMF, 200, -1, False, True)
                .InsertLineString("                                           图" & i1 & " 窗洞口刚性连接")
            End If
            .InsertTemplateFile("单排脚手架方案6.1_7.1.doc")
            ' A step smaller than the longitudinal spacing gives type A, and an equal or larger
            ' one gives type B; step 1.2 with spacing 1.5 gives A.
            If Data.getdata(Data.FindValue("悬挑式步距", "")) < Data.getdata(Data.FindValue("悬挑式立杆的纵距", "")) Then
                .InsertLineString("门洞桁架的型式采用A型；")
            Else
                .InsertLineString("门洞桁架的型式采用B型 ；")
            End If
            .InsertTemplateFile("单排脚手架方案7.2_8.0.doc")

            ' The post count is written exactly as stored.
            .InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " & Data.getdata(Data.FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) & "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
            .InsertTemplateFile("单排脚手架方案8.2_9.0.doc ")
            ' A height below 6 m gives the straight ramp and 6 m or more the zigzag ramp, so 5
            ' gives 一字 and 6 gives 之字.
            If Val(Data.getdata(Data.FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then
                .InsertLineString("      (1) 脚手架采用一字型斜道；")
            Else
                .InsertLineString("      (1) 脚手架采用之字型斜道；")
            End If

            .InsertTemplateFile("悬挑单排脚手架方案9.2_11.7.doc")
            .SetTitle3()
            .InsertLineString("十二、脚手架施工图")
            .SetTitle4()
            ' i1 carries on from the wall-tie figures of section seven, so the drawings in this
            ' section continue that numbering.
            strWMF = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"  '纵向立面图
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                                           图" & i1 & " 纵向立面图")
                .InsertLineString("")
            End If

            strWMF = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"  '立杆布置局部图
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                                           图" & i1 & " 立杆布置局部图")
                .InsertLineString("")
            End If

            '横向立面图
            strWMF = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                i1 = i1 + 1
                .InsertBmpFile(strWMF, 0, 0, True, True)
                .InsertLineString("                                           图" & i1 & " 横向立面图")
                .InsertLineString("")
            End If


            Dim sType As String
            sType = Data.getdata(Data.FindValue("悬挑式锚固类型", ""))
            strSelectFile = "strSelectdExistFile" & sType
            InitPath = My.Application.Info.DirectoryPath & "\"
            IniFile = New SGJSnet.WINIF
            IniFile.Fname = InitPath & "TowFA.ini"
            IniFile.Lpname = "Info"
            strSelectFile = IniFile.GetString(strSelectFile, "")

            ' As in the first routine, the ini list is walked entry by entry and each existing
            ' diagram is placed without a caption.
            For i = 1 To getNumStr(strSelectFile, ";")
                strWMF = getWorkPath() & "\" & GetSubStr(strSelectFile, i, ";") & ".wmf"
                If Dir(strWMF) <> "" Then
                    .InsertString("　　　　")
                    .InsertBmpFile(strWMF, 100, -1, False, False)
                End If
            Next
            .InsertLineString("")
            ' Here the node caption is written whenever the ini list is non-empty, even if none of
            ' its files exist.
            If strSelectFile <> "" Then
                i1 = i1 + 1
                .InsertLineString("                                           图" & i1 & " 结点图")
                .InsertLineString("")
            End If

            strWMF = getWorkPath() & "\MaDao.wmf"  '人行马道示意图
            If Dir(strWMF) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(strWMF, 0, 0, True, True)
                i1 = i1 + 1
                .InsertLineString("                                           图" & i1 & " 人行马道示意图")
                .InsertLineString("")
            End If

            .SetDefault()
            ' The document is saved under a fixed name for the single-row scheme.
            .SaveDoc("悬挑式单排脚手架方案")
        End With
    End Sub
End Class
