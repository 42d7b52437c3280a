' Builds two Word construction-plan documents, one for a cantilevered double-row scaffold and one
' for large formwork. Each method opens a new document with WordApp.initDoc, inserts template
' .docx files and the project info, then appends clauses picked from input values read through
' getdata(FindValue(...)). It also embeds the .wmf drawings it finds in the work folder and
' numbers their captions with a running counter. Finally it saves the document under a fixed name.
' WordApp calls append in sequence, so the call order is the order of the document, and each
' heading is preceded by SetTitle3 and its body by SetTitle4 or SetDefault.
Option Strict Off
Option Explicit On

Partial Public Class clsCalcuOutPutOffice

    ''' <summary>
    ''' Writes the scaffold plan by interleaving fixed templates with numbered clauses whose wording
    ''' depends on board type, joint method, erection height and scaffold type, then appends up to
    ''' seven kinds of drawings.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJ()
        Dim CFG As WINIF
        Dim intI As Short

        WordApp.initDoc("")
        WordApp.InsertTemplateFile("落地式脚手架依据.docx")
        WriteProInfo()


        WordApp.SetDefault()
        WordApp.InsertTemplateFile("落地式脚手架1.1_2.1.docx")

        ' Board type codes 0 to 3 each select a sentence. Any other value writes no item (3). Text
        ' that Val cannot read as a number yields 0, so it falls into the steel-board branch.
        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
            WordApp.InsertLineString("    （3）脚手板采用冲压钢脚手板。")
        ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
            WordApp.InsertLineString("    （3）脚手板采用竹串片脚手板。")
        ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
            WordApp.InsertLineString("    （3）脚手板采用木脚手板。")
        ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
            WordApp.InsertLineString("    （3）脚手板采用由毛竹制作的竹制笆板。")
        End If


        WordApp.SetTitle3()
        WordApp.InsertLineString("三、纵向水平杆")
        WordApp.SetTitle4()
        WordApp.InsertLineString("    （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")
        WordApp.SetDefault()
        If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
            ' The joint-to-node limit is the longitudinal pole spacing divided by 3, formatted to
            ' two decimals. For example, a spacing of 1.5 gives "0.50m".
            WordApp.InsertLineString("    （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " & Format(Val(getdata(FindValue("悬挑式立杆的纵距", ""))) / 3, "0.00") & "m；")
        Else
            WordApp.InsertLineString("    （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
        End If

        ' For type 3 (bamboo mat) item (3) is worded differently and heading 四 is not written
        ' here. The template inserted in its place comes before the following (1) and (2) items.
        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
            WordApp.InsertLineString("    （3）纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")
            WordApp.SetTitle3()
            WordApp.InsertLineString("四、横向水平杆")
            WordApp.SetTitle4()
        Else
            WordApp.InsertLineString("    （3）纵向水平杆采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
            WordApp.InsertTemplateFile("落地式脚手架2.3.T.docx")
        End If
        ' The extension length is multiplied by 1000 and concatenated without formatting. For
        ' example, 0.3 prints as 300mm.
        WordApp.InsertLineString("    （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000 & "mm；")
        WordApp.InsertLineString("    （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")

        If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
            WordApp.InsertLineString("    （3）当使用冲压钢脚手板，木脚手板，竹串片脚手板时，双排脚手架的横向水平杆两端均应采用直角扣件固定在纵向水平杆上；")
        Else
            WordApp.InsertLineString("    （3）使用竹笆脚手板时，双排脚手架的横向水平杆两端，应用直角扣件固定在立杆上；")
        End If
        WordApp.InsertTemplateFile("落地式脚手架4.1.docx")

        ' Type 3 again swaps the whole board-laying block. Only the other board types get the
        ' butt-or-lap laying choice and the 4.2.T template.
        If Not Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
            WordApp.InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")

            If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                WordApp.InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
            Else
                WordApp.InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
            End If

            WordApp.InsertTemplateFile("落地式脚手架4.2.T.docx")

        Else
            WordApp.InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
            WordApp.InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
        End If
        WordApp.InsertTemplateFile("落地式脚手架5.1_5.3.docx")
        Dim strbuffer As Object
        ' strbuffer is declared Object and is reused below to hold file paths and an ini value.
        strbuffer = getdata(FindValue("悬挑式连墙件布置s", ""))
        WordApp.InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & strbuffer)

        WordApp.InsertTemplateFile("落地式脚手架5.5_5.6.docx")

        WordApp.SetTitle3()
        WordApp.InsertLineString("七、连墙件")
        WordApp.SetTitle4()

        ' The first drawing's file name comes from gstrReturnVal. intI is the figure counter for
        ' the whole document: it rises only when a file is found, so captions stay consecutive
        ' when drawings are missing.
        strbuffer = getWorkPath() & "\" & gstrReturnVal & ".wmf"
        intI = 0
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strbuffer, 300, -1, False, True)
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 连墙件的布置图")
        End If
        strbuffer = getWorkPath() & "\LianQiang07.wmf"
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            intI += 1
            WordApp.InsertBmpFile(strbuffer, 200, -1, False, True)
            WordApp.InsertLineString("                                           图" & intI & " 窗洞口刚性连接")
        End If

        WordApp.InsertTemplateFile("落地式脚手架6.1_6.4.docx")
        ' 24 is the height threshold. Below it the text allows tie-and-strut wall connections, and
        ' at or above it only rigid ties are allowed.
        If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
            WordApp.InsertLineString("      (5) 采用刚性连墙件与建筑物可靠连接，亦可采用拉筋和顶撑配合使用的附墙连接方式。严禁使用仅有拉筋的柔性连墙件。")
        Else
            WordApp.InsertLineString("      (5) 必须采用刚性连墙件与建筑物可靠连接。")
        End If
        WordApp.InsertTemplateFile("落地式脚手架6.6_7.1.docx")
        WordApp.SetTitle3()
        WordApp.InsertLineString("九、剪刀撑与横向斜撑")
        WordApp.SetTitle4()
        ' The number of poles spanned is printed as read, without Val, so any text stored there
        ' appears verbatim.
        WordApp.InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " & getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) & "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
        ' The same 24 threshold chooses between end-and-spaced bracing and bracing continuous over
        ' the whole facade.
        If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
            WordApp.InsertLineString("      (2) 外侧立面的两端各设置一道剪刀撑，由底至顶连续设置；中间各道剪刀撑之间的净距不应大于15m；")
        Else
            WordApp.InsertLineString("      (2) 外侧立面整个长度和高度上连续设置剪刀撑；")
        End If
        WordApp.InsertTemplateFile("落地式脚手架8.3_8.5.docx")
        ' Only scaffold type 2 takes the height test for transverse bracing. Every other type gets
        ' the end-plus-every-6-bays sentence.
        If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 2 Then
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
                WordApp.InsertLineString("      (6) 脚手架可不设横向斜撑；")
            Else
                WordApp.InsertLineString("      (6) 脚手架除拐角应设置横向斜撑外，中间应每隔6跨设置一道；")
            End If
        Else
            WordApp.InsertLineString("      (6) 脚手架的两端均必须设置横向斜撑，中间宜每隔6跨设置一道；")
        End If
        WordApp.SetTitle3()
        WordApp.InsertLineString("十、斜道")
        WordApp.SetTitle4()
        ' Heights under 6 give a straight ramp. Heights of 6 or more give a zigzag ramp.
        If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then
            WordApp.InsertLineString("      (1) 脚手架采用一字型斜道；")
        Else
            WordApp.InsertLineString("      (1) 脚手架采用之字型斜道；")
        End If
        WordApp.InsertTemplateFile("落地式脚手架9.2_11.7.docx")

        WordApp.SetTitle3()
        WordApp.InsertLineString("十二、脚手架施工图")
        WordApp.SetTitle4()

        strbuffer = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            ' These three drawings are inserted with 0, 0 and True, unlike the fixed widths used
            ' for the wall-tie pictures.
            WordApp.InsertBmpFile(strbuffer, 0, 0, True, True)
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 纵向立面图")
            WordApp.InsertLineString("")
        End If
        strbuffer = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strbuffer, 0, 0, True, True)
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 立杆布置局部图")
            WordApp.InsertLineString("")
        End If
        strbuffer = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strbuffer, 0, 0, True, True)
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 横向立面图")
            WordApp.InsertLineString("")
        End If

        Dim strFlag As String
        ' The anchoring type is appended to "strSelectdExistFile" to form a key in section Info of
        ' TowFA.ini next to the executable. The value read there is a semicolon-separated list of
        ' drawing names.
        strFlag = getdata(FindValue("悬挑式锚固类型", ""))
        strbuffer = "strSelectdExistFile" & strFlag
        Dim strPath As String, strGen As String
        Dim i As Object
        strPath = My.Application.Info.DirectoryPath & "\"

        CFG = New WINIF
        CFG.Fname = strPath & "TowFA.ini"
        CFG.Lpname = "Info"
        strbuffer = CFG.GetString(strbuffer, "")
        ' Walks positions 1 through getNumStr of the list and inserts each named .wmf that exists.
        ' The last argument is False here, where the single drawings pass True.
        For i = 1 To getNumStr(strbuffer, ";")
            strGen = getWorkPath() & "\" & GetSubStr(strbuffer, i, ";") & ".wmf"
            If Dir(strGen) <> "" Then
                WordApp.InsertString("　　　　")
                WordApp.InsertBmpFile(strGen, 100, -1, False, False)
            End If
        Next
        WordApp.InsertLineString("")
        ' The node-drawing caption takes one figure number for the whole group. It is written
        ' whenever the ini list is non-empty, regardless of how many of its files existed.
        If strbuffer <> "" Then
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 结点图")
            WordApp.InsertLineString("")
        End If

        strbuffer = getWorkPath() & "\MaDao.wmf"
        If Dir(strbuffer) <> "" Then
            WordApp.InsertString("　　　　")
            WordApp.InsertBmpFile(strbuffer, 0, 0, True, True)
            intI += 1
            WordApp.InsertLineString("                                           图" & intI & " 人行马道示意图")
            WordApp.InsertLineString("")
        End If

        WordApp.SetDefault()
        ' Saves under a fixed document name, so each run produces the same name.
        WordApp.SaveDoc("悬挑式双排脚手架方案")
    End Sub

    ''' <summary>
    ''' Writes the large-formwork plan from templates, a block of panel and keel dimensions, and up
    ''' to seven detail drawings whose heights come from stored aspect ratios.
    ''' </summary>
    Private Sub WriteBigMBNet()

        ' TowFA_Size.ini in the config folder, section W1H, holds one ratio per drawing under keys
        ' W1H13 to W1H19. Each height is width / ratio. For example, a width of 250 and a ratio of
        ' 2.5 give 100. The default "1" gives a square.
        Dim CFG As New WINIF
        Dim strbuffer As String = getCFGPath()
        Dim tmp As Double
        Dim lImgCount As Short
        CFG.Fname = strbuffer & "\TowFA_Size.ini"
        CFG.Lpname = "W1H"


        WordApp.initDoc("")
        WordApp.InsertTemplateFile("101.docx")

        WriteProInfo()
        WordApp.SetDefault()
        WordApp.InsertTemplateFile("102大模板.docx")
        WordApp.InsertTemplateFile("201大模板.docx")
        WordApp.InsertTemplateFile("301大模板.docx")
        WordApp.InsertTemplateFile("401.docx")
        WordApp.SetDefault()
        ' Dimensions are printed as read, without Val, with mm appended.
        WordApp.InsertLineString("模板长度" & getdata(FindValue("大模板长度", "")) & "mm;")
        WordApp.InsertLineString("模板宽度" & getdata(FindValue("大模板宽度", "")) & "mm")
        ' Only the exact text "横向" selects the first branch. Both branches print the same two keys
        ' and differ only in the direction words and the 背楞 sentence.
        If getdata(FindValue("大模板背楞方向", "")) = "横向" Then
            WordApp.InsertLineString("背楞横向布置;")
            WordApp.InsertLineString("外龙骨竖向间距:" & getdata(FindValue("大模板外龙骨水平间距", "")) & "mm;")
            WordApp.InsertLineString("内龙骨水平间距:" & getdata(FindValue("大模板内龙骨竖向间距", "")) & "mm;")
        Else
            WordApp.InsertLineString("背楞竖向布置;")
            WordApp.InsertLineString("外龙骨水平间距:" & getdata(FindValue("大模板外龙骨水平间距", "")) & "mm;")
            WordApp.InsertLineString("内龙骨竖向间距:" & getdata(FindValue("大模板内龙骨竖向间距", "")) & "mm;")
        End If
        WordApp.InsertLineString("穿墙孔水平间距:" & getdata(FindValue("大模板穿墙孔水平间距", "")) & "mm;")
        WordApp.InsertLineString("穿墙孔竖向间距:" & getdata(FindValue("大模板穿墙孔竖向间距", "")) & "mm。")

        WordApp.SetDefault()
        WordApp.InsertTemplateFile("402大模板.docx")
        WordApp.InsertTemplateFile("501大模板.docx")
        WordApp.InsertTemplateFile("601.docx")
        WordApp.InsertTemplateFile("701.docx")
        WordApp.InsertTemplateFile("801.docx")
        WordApp.InsertTemplateFile("901.docx")
        WordApp.SetTitle3()
        WordApp.InsertLineString("施工详图：")
        WordApp.SetDefault()
        ' lImgCount numbers captions in the order the blocks run, counting only files that exist.
        lImgCount = 0
        If Dir(getWorkPath() & "\MB_Big.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H13", "1"))
            ' The main drawing is 400 wide. Every other detail drawing below is 250 wide.
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big.wmf", 400, 400 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                         图" & lImgCount & " 钢模板构造图")

        End If


        If Dir(getWorkPath() & "\MB_Big0.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H14", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big0.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 穿墙螺栓节点图")

        End If

        If Dir(getWorkPath() & "\MB_Big1.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H15", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big1.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 直墙连接节点")

        End If

        If Dir(getWorkPath() & "\MB_Big2.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H16", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big2.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 丁字墙节点")

        End If

        ' MB_Big4 and MB_Big5 are inserted before MB_Big3, so figure numbers follow this code
        ' order rather than the file suffixes. Each file keeps its own ratio key: 4→W1H18,
        ' 5→W1H19, 3→W1H17.
        If Dir(getWorkPath() & "\MB_Big4.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H18", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big4.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 错墙节点模板安装图")

        End If

        If Dir(getWorkPath() & "\MB_Big5.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H19", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big5.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 内模组装图")

        End If

        If Dir(getWorkPath() & "\MB_Big3.wmf") <> "" Then
            tmp = Val(CFG.GetString("W1H17", "1"))
            WordApp.InsertBmpFile(getWorkPath() & "\MB_Big3.wmf", 250, 250 / tmp, False, True)
            lImgCount += 1
            WordApp.InsertLineString("                图" & lImgCount & " 阴阳角节点图")

        End If

        ' A blank line and a style reset close the drawing section before the document is saved
        ' under its fixed name.
        WordApp.InsertLineString("")
        WordApp.SetDefault()
        WordApp.SaveDoc("大模板施工方案")
    End Sub

End Class
