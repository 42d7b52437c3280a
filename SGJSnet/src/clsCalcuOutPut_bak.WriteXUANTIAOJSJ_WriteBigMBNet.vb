' Builds two construction-plan Word documents through the shared WordApp object: a cantilevered
' double-row scaffold plan and a large steel formwork plan. Both methods follow the same order.
' They create an empty document, then insert template files and project information. They then add
' text lines chosen or filled from values read with getdata(FindValue(...)), and drawings from the
' work folder that are found with Dir. Last, they save under a fixed name. Each method keeps its
' own PicNum counter, so figure captions run consecutively within one document and skip drawings
' whose files are absent.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class clsCalcuOutPut_bak
	
	''' <summary>
	''' Writes the scaffold plan in a fixed chapter order. Chapter numbers are typed into the
	''' heading strings, so adding or removing a section means renumbering those strings by hand.
	''' Numeric parameters go through Val, so empty or non-numeric text reads as 0 and takes the
	''' same branch as code 0.
	''' </summary>
	Private Sub WriteXUANTIAOJSJ()
		Dim tmp As WINIF
		Dim rowc As Object
		Dim PicNum As Short
		Dim tmpPath As String
		Dim tmpPath2, tmpStr As String
        Dim tmpValue As Object

        '悬挑式双排脚手架
        With WordApp
            ' initDoc must run first; every later Insert call writes into this new document until
            ' SaveDoc at the end.
            .initDoc("") '创建新Word文件

            '第一章
            .InsertTemplateFile("落地式脚手架依据.doc")

            ' Project information follows the first template; SetDefault afterwards returns to
            ' body formatting before the next template.
            Call WriteProInfo()

            .SetDefault()

            '第二章
            .InsertTemplateFile("落地式脚手架1.1_2.1.doc")

            ' Board type codes 0 to 3 each produce a different item (3); any other value inserts
            ' no item (3) at all.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                .InsertLineString("    （3）脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                .InsertLineString("    （3）脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                .InsertLineString("    （3）脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                .InsertLineString("    （3）脚手板采用由毛竹制作的竹制笆板。")
            End If

            '第三章
            .SetTitle3()
            .InsertLineString("三、纵向水平杆")
            .SetTitle4()

            .InsertLineString("    （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")

            .SetDefault()
            If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                ' The joint-to-node limit is one third of the longitudinal pole spacing, shown
                ' with two decimals; a spacing of 1.5 prints "0.50", and an empty value prints
                ' "0.00".
                .InsertLineString("    （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " & Format(Val(getdata(FindValue("悬挑式立杆的纵距", ""))) / 3, "0.00") & "m；")
            Else
                .InsertLineString("    （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
            End If

            ' Board type 3 (bamboo mat) changes the layout. Only the other types write the chapter
            ' four heading here; the mat branch inserts a template file in its place.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("    （3）纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")

                '第四章
                .SetTitle3()
                .InsertLineString("四、横向水平杆")
                .SetTitle4()
            Else
                .InsertLineString("    （3）纵向水平杆采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
                .InsertTemplateFile("落地式脚手架2.3.T.doc")
            End If
            ' The overhang is stored in metres and printed in millimetres without formatting, so
            ' 0.3 becomes 300.
            .InsertLineString("    （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000 & "mm；")
            .InsertLineString("    （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("    （3）当使用冲压钢脚手板，木脚手板，竹串片脚手板时，双排脚手架的横向水平杆两端均应采用直角扣件固定在纵向水平杆上；")
            Else
                .InsertLineString("    （3）使用竹笆脚手板时，双排脚手架的横向水平杆两端，应用直角扣件固定在立杆上；")
            End If

            '第五章
            .InsertTemplateFile("落地式脚手架4.1.doc")

            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                ' InsertString adds no line break, so the bedding sentence inserted next continues
                ' the same paragraph.
                .InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")

                If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
                Else
                    .InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
                End If

                .InsertTemplateFile("落地式脚手架4.2.T.doc")
            Else
                .InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
                .InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
            End If

            '第六章
            .InsertTemplateFile("落地式脚手架5.1_5.3.doc")
            ' The wall-tie layout text is appended exactly as stored, with no conversion.
            tmpValue = getdata(FindValue("悬挑式连墙件布置s", ""))
            .InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & tmpValue)
            .InsertTemplateFile("落地式脚手架5.5_5.6.doc")

            '第七章
            .SetTitle3()
            .InsertLineString("七、连墙件")
            .SetTitle4()

            ' gstrReturnVal names the wall-tie layout drawing. PicNum restarts at 0 here and
            ' advances only when a file exists; if this drawing is missing, the window-opening
            ' drawing below becomes figure 1.
            tmpValue = getWorkPath() + "\" & gstrReturnVal & ".wmf"
            PicNum = 0
            If Dir(CStr(tmpValue)) <> "" Then
                ' The full-width spaces indent the picture that follows on the same line.
                .InsertString("　　　　")
                .InsertBmpFile(CStr(tmpValue), 300, -1, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 连墙件的布置图")
            End If

            tmpValue = getWorkPath() + "\LianQiang07.wmf"
            If Dir(CStr(tmpValue)) <> "" Then
                .InsertString("　　　　")

                PicNum = PicNum + 1
                .InsertBmpFile(CStr(tmpValue), 200, -1, False, True)
                .InsertLineString("                                           图" & PicNum & " 窗洞口刚性连接")
            End If

            .InsertTemplateFile("落地式脚手架6.1_6.4.doc")
            ' A height of 24 m is the threshold here and in the two checks below; exactly 24 takes
            ' the else branch, the stricter text.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
                .InsertLineString("      (5) 采用刚性连墙件与建筑物可靠连接，亦可采用拉筋和顶撑配合使用的附墙连接方式。严禁使用仅有拉筋的柔性连墙件。")
            Else
                .InsertLineString("      (5) 必须采用刚性连墙件与建筑物可靠连接。")
            End If
            .InsertTemplateFile("落地式脚手架6.6_7.1.doc")

            '第九章
            .SetTitle3()
            .InsertLineString("九、剪刀撑与横向斜撑")
            .SetTitle4()

            .InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " & getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) & "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
                .InsertLineString("      (2) 外侧立面的两端各设置一道剪刀撑，由底至顶连续设置；中间各道剪刀撑之间的净距不应大于15m；")
            Else
                .InsertLineString("      (2) 外侧立面整个长度和高度上连续设置剪刀撑；")
            End If
            .InsertTemplateFile("落地式脚手架8.3_8.5.doc")
            ' Only scaffold type 2 gets height-dependent transverse bracing text; every other type
            ' gets the fixed both-ends wording.
            If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 2 Then
                If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then
                    .InsertLineString("      (6) 脚手架可不设横向斜撑；")
                Else
                    .InsertLineString("      (6) 脚手架除拐角应设置横向斜撑外，中间应每隔6跨设置一道；")
                End If
            Else
                .InsertLineString("      (6) 脚手架的两端均必须设置横向斜撑，中间宜每隔6跨设置一道；")
            End If

            '第十章
            .SetTitle3()
            .InsertLineString("十、斜道")
            .SetTitle4()

            ' Heights below 6 m select a single straight ramp; 6 m and above select a zigzag ramp.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then
                .InsertLineString("      (1) 脚手架采用一字型斜道；")
            Else
                .InsertLineString("      (1) 脚手架采用之字型斜道；")
            End If
            .InsertTemplateFile("落地式脚手架9.2_11.7.doc")

            '第十二章
            .SetTitle3()
            .InsertLineString("十二、脚手架施工图")
            .SetTitle4()
            ' The three elevation drawings each get their own caption and a blank line, and share
            ' the running figure number.
            tmpPath = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
            If Dir(CStr(tmpPath)) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(CStr(tmpPath), 0, 0, True, True)
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 纵向立面图")
                .InsertLineString("")
            End If
            tmpPath = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
            If Dir(CStr(tmpPath)) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(CStr(tmpPath), 0, 0, True, True)
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 立杆布置局部图")
                .InsertLineString("")
            End If

            tmpPath = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If Dir(CStr(tmpPath)) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(CStr(tmpPath), 0, 0, True, True)
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 横向立面图")
                .InsertLineString("")
            End If

            ' The anchoring type is appended to the key prefix, so type "1" reads key
            ' strSelectdExistFile1. The key is read from section Info of TowFA.ini in the
            ' application folder, and its value is a semicolon-separated list of drawing names.
            tmpValue = getdata(FindValue("悬挑式锚固类型", ""))
            tmpStr = "strSelectdExistFile" + tmpValue

            tmpPath2 = My.Application.Info.DirectoryPath + "\"
            tmp = New WINIF
            tmp.Fname = tmpPath2 & "TowFA.ini"
            tmp.Lpname = "Info"
            tmpStr = tmp.GetString(tmpStr, "")

            ' Each listed drawing that exists is inserted without its own caption; together they
            ' share the single node-drawing caption below. rowc is declared Object, so the loop
            ' runs late-bound.
            For rowc = 1 To getNumStr(tmpStr, ";")
                tmpPath = getWorkPath() & "\" & GetSubStr(tmpStr, rowc, ";") & ".wmf"
                If Dir(CStr(tmpPath)) <> "" Then
                    .InsertString("　　　　")
                    .InsertBmpFile(CStr(tmpPath), 100, -1, False, False)
                End If
            Next rowc

            .InsertLineString("")
            ' The caption depends only on the list being non-empty, not on whether any listed file
            ' was found, so the figure number still advances when none exist.
            If tmpStr <> "" Then
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 结点图")
                .InsertLineString("")
            End If

            tmpPath = getWorkPath() & "\MaDao.wmf"
            If Dir(CStr(tmpPath)) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(CStr(tmpPath), 0, 0, True, True)
                PicNum = PicNum + 1
                .InsertLineString("                                           图" & PicNum & " 人行马道示意图")
                .InsertLineString("")
            End If

            .SetDefault()
            ' Saving ends the document; the next write must call initDoc again.
            .SaveDoc("悬挑式双排脚手架方案")
        End With
    End Sub

    ''' <summary>
    ''' Writes the large formwork plan. tmp reads picture aspect ratios from section W1H of
    ''' TowFA_Size.ini in the configuration folder, with one key per drawing.
    ''' </summary>
    Private Sub WriteBigMBNet()
        Dim tmp As WINIF '段局变量存放
        Dim cfgPath As String
        Dim PicNum As Short
        tmp = New WINIF
        cfgPath = getCFGPath()
        tmp.Fname = cfgPath & "\TowFA_Size.ini"
        tmp.Lpname = "W1H"
        Dim bli As Double

        '大钢模板设计的word文件
        With WordApp
            .initDoc("") '创建新Word文件
            .InsertTemplateFile("101.doc")

            Call WriteProInfo()
            .SetDefault()

            .InsertTemplateFile("102大模板.doc")
            .InsertTemplateFile("201大模板.doc")
            .InsertTemplateFile("301大模板.doc")
            .InsertTemplateFile("401.doc")

            .SetDefault()
            ' Dimensions are concatenated with + as the stored text, with the unit appended; an
            ' empty value leaves just the label and unit.
            .InsertLineString("模板长度" + getdata(FindValue("大模板长度", "")) + "mm;")
            .InsertLineString("模板宽度" + getdata(FindValue("大模板宽度", "")) + "mm")
            ' Only the exact text "横向" selects horizontal backing; any other value, including
            ' empty, falls to the vertical wording.
            If getdata(FindValue("大模板背楞方向", "")) = "横向" Then
                .InsertLineString("背楞横向布置;")
                .InsertLineString("外龙骨竖向间距:" + getdata(FindValue("大模板外龙骨水平间距", "")) + "mm;")
                .InsertLineString("内龙骨水平间距:" + getdata(FindValue("大模板内龙骨竖向间距", "")) + "mm;")
            Else
                .InsertLineString("背楞竖向布置;")
                .InsertLineString("外龙骨水平间距:" + getdata(FindValue("大模板外龙骨水平间距", "")) + "mm;")
                .InsertLineString("内龙骨竖向间距:" + getdata(FindValue("大模板内龙骨竖向间距", "")) + "mm;")
            End If

            .InsertLineString("穿墙孔水平间距:" + getdata(FindValue("大模板穿墙孔水平间距", "")) + "mm;")
            .InsertLineString("穿墙孔竖向间距:" + getdata(FindValue("大模板穿墙孔竖向间距", "")) + "mm。")

            .SetDefault()
            .InsertTemplateFile("402大模板.doc")
            .InsertTemplateFile("501大模板.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")

            ' The detail drawings below are numbered from 1 in insertion order, independent of the
            ' scaffold plan's counter.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()

            '加入整体图
            PicNum = 0
            If Dir(getWorkPath() + "\MB_Big.wmf") <> "" Then
                ' bli is the width-to-height ratio and defaults to 1 when the key is absent.
                ' Height is width divided by it, so a ratio of 2 inserts the drawing at 400 by
                ' 200.
                bli = Val(tmp.GetString("W1H13", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big.wmf", 400, 400 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                         图" & PicNum & " 钢模板构造图")
            End If

            '加入穿墙螺栓节点图
            If Dir(getWorkPath() + "\MB_Big0.wmf") <> "" Then
                ' Keys W1H14 to W1H19 pair with MB_Big0 to MB_Big5, skipping none.
                bli = Val(tmp.GetString("W1H14", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big0.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 穿墙螺栓节点图")
            End If

            '加入直墙连接节点
            If Dir(getWorkPath() + "\MB_Big1.wmf") <> "" Then
                bli = Val(tmp.GetString("W1H15", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big1.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 直墙连接节点")
            End If

            '加入丁字墙节点
            If Dir(getWorkPath() + "\MB_Big2.wmf") <> "" Then
                bli = Val(tmp.GetString("W1H16", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big2.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 丁字墙节点")
            End If

            '加入错墙节点模板安装图
            If Dir(getWorkPath() + "\MB_Big4.wmf") <> "" Then
                ' MB_Big4 and MB_Big5 are inserted before MB_Big3, so figure numbers follow this
                ' insertion order rather than the file numbering.
                bli = Val(tmp.GetString("W1H18", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big4.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 错墙节点模板安装图")
            End If


            '加入内模组装图
            If Dir(getWorkPath() + "\MB_Big5.wmf") <> "" Then
                bli = Val(tmp.GetString("W1H19", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big5.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 内模组装图")
            End If

            '加入阴阳角节点
            If Dir(getWorkPath() + "\MB_Big3.wmf") <> "" Then
                ' The corner drawing uses key W1H17 and comes last, so it gets the highest figure
                ' number among those present.
                bli = Val(tmp.GetString("W1H17", "1"))
                WordApp.InsertBmpFile(getWorkPath() + "\MB_Big3.wmf", 250, 250 / bli, False, True)
                PicNum = PicNum + 1
                .InsertLineString("                图" & PicNum & " 阴阳角节点图")
            End If
            .InsertLineString("")
            .SetDefault()

            ' Saving closes out this document under its fixed name.
            .SaveDoc("大模板施工方案")
        End With
    End Sub

End Class
