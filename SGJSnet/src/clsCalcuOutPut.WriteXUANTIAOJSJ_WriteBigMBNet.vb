' Builds two construction-plan documents through the shared WordApp object: a cantilevered
' double-row scaffold plan and a large steel formwork plan. Each method opens a new document with
' initDoc, then appends template files and project info, then appends clauses chosen from user
' inputs read through getdata(FindValue(...)). Each then appends the .wmf drawings that exist in
' the work folder and saves the result with SaveDoc under a fixed name. Everything is appended in
' statement order, so moving a call moves that text in the finished document. Figure captions are
' numbered by a local counter that rises only when a drawing is actually inserted.
Option Strict Off
Option Explicit On

Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' Writes the cantilevered scaffold plan by interleaving the floor-standing scaffold templates
    ''' with clauses picked from the "悬挑式" inputs, then appends the construction drawings. The
    ''' drawings run from wall ties through elevations, anchorage nodes and the walkway.
    ''' </summary>
    Private Sub WriteXUANTIAOJSJ()
        REM 悬挑式脚手架计算书

        Dim I As WINIF
        ' Reused for two purposes: first the wall-tie layout text, later the ini key name and then
        ' the semicolon-separated list of node drawing names read from that key.
        Dim InIs As Object
        Dim FName As Object
        Dim Fname0 As Object
        ' Running figure number shared by every caption in this method; it is set to 0 before the
        ' first drawing so the captions count 1, 2, 3 with no gaps.
        Dim Jds As Short

        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("落地式脚手架依据.docx")
            WriteProInfo()
            .SetDefault()
            REM 脚手架1.1_2.1

            .InsertTemplateFile("落地式脚手架1.1_2.1.docx")

            ' Board type code: 0 is stamped steel, 1 is bamboo string board, 2 is timber and 3 is
            ' bamboo fence board. Any other number writes no clause (3), and text that Val cannot
            ' read as a number gives 0.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 0 Then
                .InsertLineString("    （3）脚手板采用冲压钢脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 1 Then
                .InsertLineString("    （3）脚手板采用竹串片脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 2 Then
                .InsertLineString("    （3）脚手板采用木脚手板。")
            ElseIf Val(getdata(FindValue("悬挑式脚手板类型", ""))) = 3 Then
                .InsertLineString("    （3）脚手板采用由毛竹制作的竹制笆板。")
            End If

            .SetTitle3()
            .InsertLineString("三、纵向水平杆")
            .SetTitle4()
            .InsertLineString("    （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")
            .SetDefault()
            ' 0 selects butt-fastener joints and any other value selects lap joints. The
            ' joint-to-node limit is the longitudinal pole spacing divided by 3; for example, 1.5
            ' is formatted as "0.50".
            If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                .InsertLineString("    （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " + Format((Val(getdata(FindValue("悬挑式立杆的纵距", ""))) / 3), "0.00") + "m；")
            Else
                .InsertLineString("    （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
            End If
            ' For bamboo fence board (3) the heading lines are not written here; the template
            ' 2.3.T is inserted in their place, and the clauses that follow come after it.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("    （3）纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")
                .SetTitle3()
                .InsertLineString("四、横向水平杆")
                .SetTitle4()
            Else
                .InsertLineString("    （3）纵向水平杆采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
                .InsertTemplateFile("落地式脚手架2.3.T.docx")
            End If
            ' The overhang input is in metres and is multiplied by 1000 to print millimetres; for
            ' example, 0.3 prints "300mm".
            .InsertLineString("    （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000 & "mm；")
            .InsertLineString("    （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")
            ' Applies the same board-type test as above, so clause (3) here always matches the
            ' branch taken for the longitudinal poles.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("    （3）当使用冲压钢脚手板，木脚手板，竹串片脚手板时，双排脚手架的横向水平杆两端均应采用直角扣件固定在纵向水平杆上；")
            Else
                .InsertLineString("    （3）使用竹笆脚手板时，双排脚手架的横向水平杆两端，应用直角扣件固定在立杆上；")
            End If


            REM 脚手架4.1   1



            .InsertTemplateFile("落地式脚手架4.1.docx")
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                ' InsertString ends without a line break, so the laying-method sentence inserted
                ' next continues the same paragraph.
                .InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")
                ' 0 selects butt laying and any other value selects lap laying.
                If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
                Else
                    .InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
                End If

                .InsertTemplateFile("落地式脚手架4.2.T.docx")
            Else
                .InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
                .InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
            End If


            .InsertTemplateFile("落地式脚手架5.1_5.3.docx")
            ' The stored layout description is appended to clause (4) exactly as entered.
            InIs = getdata(FindValue("悬挑式连墙件布置s", ""))

            .InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & InIs)


            .InsertTemplateFile("落地式脚手架5.5_5.6.docx")
            .SetTitle3()
            .InsertLineString("七、连墙件")
            .SetTitle4()

            REM 连墙件的布置图

            FName = getWorkPath() + "\" + gstrReturnVal + ".wmf"
            Jds = 0
            If Dir(FName, vbNormal) <> "" Then
                ' The full-width spaces indent the picture that follows on the same line.
                .InsertString("　　　　")
                .InsertBmpFile(FName, 300, -1, False, True)
                Jds = Jds + 1
                .InsertLineString("                                           图" _
                            + CStr(Jds) + " 连墙件的布置图")
            End If

            ' A fixed drawing for the rigid window-opening connection; it takes the next figure
            ' number only if the file exists.
            Fname0 = getWorkPath() + "\" + "LianQiang07" + ".wmf"
            If Dir(Fname0, vbNormal) <> "" Then

                .InsertString("　　　　")
                Jds = Jds + 1
                .InsertBmpFile(Fname0, 200, -1, False, True)
                .InsertLineString("                                           图" _
                            + CStr(Jds) + " 窗洞口刚性连接")
            End If
            .InsertTemplateFile("落地式脚手架6.1_6.4.docx")

            ' Height threshold of 24: below it, tie-and-strut connections are allowed; at 24 or
            ' more, rigid ties are required. For example, 20 prints the first clause and 24 prints
            ' the second.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then .InsertLineString("      (5) 采用刚性连墙件与建筑物可靠连接，亦可采用拉筋和顶撑配合使用的附墙连接方式。严禁使用仅有拉筋的柔性连墙件。") Else .InsertLineString("      (5) 必须采用刚性连墙件与建筑物可靠连接。")


            .InsertTemplateFile("落地式脚手架6.6_7.1.docx")
            .SetTitle3()
            .InsertLineString("九、剪刀撑与横向斜撑")
            .SetTitle4()
            .InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " + getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) + "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
            ' Uses the same 24 threshold: lower scaffolds get end scissor braces with at most 15m
            ' between them, and higher ones get continuous bracing.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then .InsertLineString("      (2) 外侧立面的两端各设置一道剪刀撑，由底至顶连续设置；中间各道剪刀撑之间的净距不应大于15m；") Else .InsertLineString("      (2) 外侧立面整个长度和高度上连续设置剪刀撑；")

            .InsertTemplateFile("落地式脚手架8.3_8.5.docx")

            ' Only scaffold type 2 depends on height for transverse diagonal bracing; every other
            ' type gets the clause requiring braces at both ends.
            If Val(getdata(FindValue("悬挑式脚手架类型", ""))) = 2 Then
                If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 24 Then .InsertLineString("      (6) 脚手架可不设横向斜撑；") Else .InsertLineString("      (6) 脚手架除拐角应设置横向斜撑外，中间应每隔6跨设置一道；")
            Else
                .InsertLineString("      (6) 脚手架的两端均必须设置横向斜撑，中间宜每隔6跨设置一道；")
            End If
            .SetTitle3()
            .InsertLineString("十、斜道")
            .SetTitle4()
            ' Heights below 6 give a straight ramp; 6 and above give a zigzag ramp.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then .InsertLineString("      (1) 脚手架采用一字型斜道；") Else .InsertLineString("      (1) 脚手架采用之字型斜道；")

            .InsertTemplateFile("落地式脚手架9.2_11.7.docx")


            .SetTitle3()
            .InsertLineString("十二、脚手架施工图")
            .SetTitle4()
            ' The three elevation drawings follow one pattern: each is inserted only if it exists,
            ' then takes the next number and is followed by a blank line.
            FName = getWorkPath() + "\" + "JSJ_LiMian_XuanT" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(FName, 0, 0, True, True)
                Jds = Jds + 1
                .InsertLineString("                                           图" _
                      + CStr(Jds) + " 纵向立面图")
                .InsertLineString("")
            End If

            FName = getWorkPath() + "\" + "JSJ_LiGan_XuanT" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(FName, 0, 0, True, True)

                Jds = Jds + 1
                .InsertLineString("                                           图" _
                      + CStr(Jds) + " 立杆布置局部图")
                .InsertLineString("")
            End If
            FName = getWorkPath() + "\" + "JSJ_HengXiang_XuanT" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                .InsertString("　　　　")
                .InsertBmpFile(FName, 0, 0, True, True)

                Jds = Jds + 1
                .InsertLineString("                                           图" _
                      + CStr(Jds) + " 横向立面图")
                .InsertLineString("")
            End If
            Dim AnGu As String

            ' The anchorage type value is appended to "strSelectdExistFile" to form the key looked
            ' up in the Info section of TowFA.ini in the application folder.
            AnGu = getdata(FindValue("悬挑式锚固类型", ""))

            InIs = "strSelectdExistFile" + AnGu

            Dim IniFile As String
            Dim Filen As String
            Dim I0 As Object

            IniFile = My.Application.Info.DirectoryPath + "\"
            I = New WINIF
            I.Fname = IniFile + "TowFA.ini"
            I.Lpname = "Info"

            InIs = I.GetString(InIs, "")
            ' Walks the semicolon-separated names by position from 1 to the count. Names whose
            ' .wmf file exists are inserted one after another without individual captions, and
            ' missing ones are skipped.
            For I0 = 1 To getNumStr(InIs, ";")
                Filen = getWorkPath() + "\" + GetSubStr(InIs, CLng(I0), ";") + ".wmf"
                If Dir(Filen) <> "" Then
                    .InsertString("　　　　")
                    .InsertBmpFile(Filen, 100, -1, False, False)
                End If
            Next

            .InsertLineString("")

            ' The single caption for the node group depends on the list text being non-empty, not
            ' on how many of its files were found.
            If InIs <> "" Then

                Jds = Jds + 1
                .InsertLineString("                                           图" _
                      + CStr(Jds) + " 结点图")
                .InsertLineString("")

            End If

            FName = getWorkPath() + "\" + "MaDao" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then

                .InsertString("　　　　")
                .InsertBmpFile(FName, 0, 0, True, True)

                Jds = Jds + 1
                .InsertLineString("                                           图" _
                     + CStr(Jds) + " 人行马道示意图")
                .InsertLineString("")
            End If
            .SetDefault()
            ' Saving is the last step, so everything above must already have been appended.
            .SaveDoc("悬挑式双排脚手架方案")

        End With
    End Sub

    ''' <summary>
    ''' Writes the large steel formwork plan: fixed templates, a block of dimensions and spacings
    ''' from the "大模板" inputs, then up to seven drawings. Each drawing is scaled by its own aspect
    ''' ratio read from an ini file.
    ''' </summary>
    Private Sub WriteBigMBNet()

        REM 钢模板计算书

        Dim I As New WINIF
        ' Counts inserted drawings and is used as the figure number in each caption.
        Dim AddStr As Short
        Dim IniFile As String
        Dim W1HF As Double
        Dim FName As String

        ' TowFA_Size.ini in the configuration folder, section W1H, supplies one width-to-height
        ' ratio per drawing under the keys W1H13 to W1H19.
        IniFile = getCFGPath()
        I.Fname = IniFile + "\TowFA_Size.ini"
        I.Lpname = "W1H"


        With WordApp
            .initDoc("未命名专项方案")

            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102大模板.docx")

            .InsertTemplateFile("201大模板.docx")
            .InsertTemplateFile("301大模板.docx")
            .InsertTemplateFile("401.docx")
            .SetDefault()
            .InsertLineString("模板长度" + getdata(FindValue("大模板长度", "")) + "mm;")
            .InsertLineString("模板宽度" + getdata(FindValue("大模板宽度", "")) + "mm")
            ' Only the value "横向" selects the horizontal wording. Both branches print the same two
            ' stored spacings; only their labels change with the direction.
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

            .InsertTemplateFile("402大模板.docx")
            .InsertTemplateFile("501大模板.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()

            .InsertLineString("施工详图：")
            .SetDefault()
            AddStr = 0
            FName = getWorkPath() + "\" + "MB_Big" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                ' A missing key yields "1". The second size argument is 400 divided by the ratio;
                ' for example, a ratio of 2 gives 400 and 200.
                W1HF = Val(I.GetString("W1H13", "1"))

                .InsertBmpFile(FName, 400, 400 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                         图" _
                        + CStr(AddStr) + " 钢模板构造图")
            End If

            ' The node drawings use a base size of 250 with the same ratio rule; for example, a
            ' ratio of 1.25 gives 250 and 200.
            FName = getWorkPath() + "\" + "MB_Big0" + ".wmf"

            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H14", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)
                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 穿墙螺栓节点图")
            End If

            FName = getWorkPath() + "\" + "MB_Big1" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H15", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 直墙连接节点")
            End If

            FName = getWorkPath() + "\" + "MB_Big2" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H16", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 丁字墙节点")
            End If
            ' MB_Big4 and MB_Big5 are inserted before MB_Big3, and captions are numbered in
            ' insertion order, so the corner-node figure comes last.
            FName = getWorkPath() + "\" + "MB_Big4" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H18", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 错墙节点模板安装图")
            End If

            FName = getWorkPath() + "\" + "MB_Big5" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H19", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 内模组装图")
            End If
            FName = getWorkPath() + "\" + "MB_Big3" + ".wmf"
            If Dir(FName, vbNormal) <> "" Then
                W1HF = Val(I.GetString("W1H17", "1"))

                .InsertBmpFile(FName, 250, 250 / W1HF, False, True)

                AddStr = AddStr + 1
                .InsertLineString("                图" _
                        + CStr(AddStr) + " 阴阳角节点图")
            End If

            .InsertLineString("")
            .SetDefault()
            ' Saved under the fixed plan name after the trailing blank line and default style are
            ' applied.
            .SaveDoc("大模板施工方案")

        End With
    End Sub
End Class
