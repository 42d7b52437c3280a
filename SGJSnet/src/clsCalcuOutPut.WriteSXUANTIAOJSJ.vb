' Builds and saves a Word construction scheme for a cantilevered single-row scaffold by appending
' template files and generated sentences through the shared WordApp object. Each input value comes
' from a getdata(FindValue(key, "")) lookup, and each value picks which sentence variant is
' written. A drawing is embedded only when its .wmf file exists in the work path. A single counter
' numbers the figure captions in the order the drawings are inserted. The anchoring type selects a
' semicolon-separated list of node drawing names read from TowFA.ini.
Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' The call order matters. initDoc must run before anything is inserted, and SaveDoc runs last.
    ''' Every template and line is appended in sequence, so the numbered items such as "（3）" only
    ''' fit because they follow the matching template text.
    ''' </summary>
    Private Sub WriteSXUANTIAOJSJ()
        Dim sINIFile As WINIF
        Dim i As Object
        Dim strExistSketch As String
        Dim strSelectdExistFile
        Dim strFileName As String
        Dim strPath As String
        Dim strTmp As String
        Dim n As Int16

        strTmp = ""
        ' Plank type codes 0 to 3 map to a plank name. Val of non-numeric text gives 0, which
        ' selects the stamped steel plank. Any other code leaves strTmp empty, so sentence (3)
        ' ends without a plank name.
        Select Case CShort(Val(getdata(FindValue("悬挑式脚手板类型", ""))))
            Case 0
                strTmp = "冲压钢脚手板"
            Case 1
                strTmp = "竹串片脚手板"
            Case 2
                strTmp = "木脚手板"
            Case 3
                strTmp = "由毛竹制作的竹制笆板"
        End Select

        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile("落地式脚手架依据.docx")
            Call WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("单排脚手架方案1.1_2.1.docx")
            .InsertLineString("      （3）脚手板采用" & strTmp)
            .SetTitle3()
            .InsertLineString("三、纵向水平杆")
            .SetTitle4()
            .InsertLineString("      （1）纵向水平杆设置在立杆内侧，其长度不宜小于3跨；")
            ' Code 0 means butt couplers. In that case the joint-to-node limit is one third of the
            ' longitudinal pole spacing, so a spacing of 1.5 prints "0.50". Any other code writes
            ' the lap-joint sentence.
            If Val(getdata(FindValue("悬挑式水平杆接长采用", ""))) = 0 Then
                .InsertLineString("      （2）纵向水平杆接长采用对接扣件连接，对接扣件交错布置，两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不能大于 " & Format(Val(getdata(FindValue("悬挑式立杆的纵距", ""))) / 3, "0.00") & "m；")
            Else
                .InsertLineString("      （2）纵向水平杆接长采用搭接连接，搭接长度不应小于1m，等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；")
            End If
            ' Type 3 is the bamboo mat plank. For types other than 3, heading 四 is written inline
            ' here. For type 3, the 2.3.T template is inserted instead of those heading lines.
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("      （3）使用冲压钢脚手板,木脚手板，竹串片脚手板，纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；")
                .SetTitle3()
                .InsertLineString("四、横向水平杆")
                .SetTitle4()
            Else
                .InsertLineString("      （3）使用竹笆脚手板，纵向水平杆应采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm；")
                .InsertTemplateFile("单排脚手架方案2.3.T.docx")
            End If
            ' The overhang is stored in metres and multiplied by 1000 for the text, so 0.3 becomes
            ' "300".
            .InsertLineString("      （1）主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm，内排脚手架的外伸长度 " & CStr((Val(getdata(FindValue("悬挑式横向水平杆外伸长度", ""))) * 1000)) & "mm；")
            .InsertLineString("      （2）作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；")
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertLineString("      （3）使用冲压钢脚手板，木脚手板，竹串片脚手板，横向水平杆一端应用直角扣件固定在纵向水平杆上，另一端插入墙内，插入长度不应小于180mm；")
            Else
                .InsertLineString("      （3）用竹笆脚手板，横向水平杆的一端，应用直角扣件固定在立杆上，另一端应插入墙内，插入长度亦不应小于180mm")
            End If
            .InsertTemplateFile("单排脚手架方案4.1.docx")
            If Val(getdata(FindValue("悬挑式脚手板类型", ""))) <> 3 Then
                .InsertString("      （2）冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。")
                ' Laying code 0 selects butt laying, and any other code selects lap laying.
                If Val(getdata(FindValue("悬挑式脚手板铺设方式", ""))) = 0 Then
                    .InsertLineString("脚手板采用对接平铺，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm；")
                Else
                    .InsertLineString("脚手板采用搭接铺设，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm；")
                End If
                .InsertTemplateFile("单排脚手架方案4.2.T.docx")
            Else
                .InsertLineString("      （2）竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆上；")
                .InsertLineString("      （3）作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定；")
            End If
            .InsertTemplateFile("单排脚手架方案5.1_5.3.docx")
            ' i is reused here as text and later as the loop counter. Here it holds the wall-tie
            ' layout description, which is copied into item (4) verbatim.
            i = getdata(FindValue("悬挑式连墙件布置s", ""))
            .InsertLineString("      (4) 立杆必须用连墙件与建筑物可靠连接，连墙件布置方式为" & i)
            .InsertTemplateFile("单排脚手架方案5.5_5.6.docx")
            .SetTitle3()
            .InsertLineString("七、连墙件")
            .SetTitle4()
            ' gstrReturnVal names the wall-tie layout drawing. n starts at 0, so the first
            ' embedded drawing is captioned 图1. A missing file is skipped and does not use up a
            ' figure number.
            strFileName = getWorkPath() & "\" & gstrReturnVal & ".wmf"
            n = 0
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                .InsertBmpFile(strFileName, 300, -1, False, True)
                n = n + 1
                .InsertLineString("                                           " & "图" & n & " 连墙件的布置图")
            End If
            strFileName = getWorkPath() & "\LianQiang07.wmf"
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                n = n + 1
                .InsertBmpFile(strFileName, 200, -1, False, True)

                .InsertLineString("                                           " & "图" & n & " 窗洞口刚性连接")
            End If
            .InsertTemplateFile("单排脚手架方案6.1_7.1.docx")
            ' The step height and the longitudinal spacing are compared as returned by getdata,
            ' without Val. A step smaller than the spacing picks the type A truss, and anything
            ' else picks type B.
            If getdata(FindValue("悬挑式步距", "")) < getdata(FindValue("悬挑式立杆的纵距", "")) Then
                .InsertLineString("门洞桁架的型式采用A型；")
            Else
                .InsertLineString("门洞桁架的型式采用B型 ；")
            End If
            .InsertTemplateFile("单排脚手架方案7.2_8.0.docx")
            .InsertLineString("      (1) 每道剪刀撑跨越立杆的根数 " & getdata(FindValue("悬挑式每道剪刀撑跨越立杆的根数", "")) & "，每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；")
            .InsertTemplateFile("单排脚手架方案8.2_9.0.docx ")
            ' A height below 6 gives the straight ramp and any other height gives the zigzag ramp,
            ' so 5 writes 一字型 and 6 writes 之字型.
            If Val(getdata(FindValue("悬挑式脚手架搭设高度", ""))) < 6 Then
                .InsertLineString("      (1) 脚手架采用一字型斜道；")
            Else
                .InsertLineString("      (1) 脚手架采用之字型斜道；")
            End If
            .InsertTemplateFile("悬挑单排脚手架方案9.2_11.7.docx")

            .SetTitle3()
            .InsertLineString("十二、脚手架施工图")
            .SetTitle4()

            strFileName = getWorkPath() & "\JSJ_LiMian_XuanT.wmf"
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                .InsertBmpFile(strFileName, 0, 0, True, True)
                n = n + 1
                .InsertLineString("                                           " & "图" & n & " 纵向立面图")
                .InsertLineString("")
            End If
            strFileName = getWorkPath() & "\JSJ_LiGan_XuanT.wmf"
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                .InsertBmpFile(strFileName, 0, 0, True, True)
                n = n + 1
                .InsertLineString("                                           " & "图" & n & " 立杆布置局部图")
                .InsertLineString("")
            End If
            strFileName = getWorkPath() & "\JSJ_HengXiang_XuanT.wmf"
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                n = n + 1
                .InsertBmpFile(strFileName, 0, 0, True, True)
                .InsertLineString("                                           " & "图" & n & " 横向立面图")
                .InsertLineString("")
            End If
            ' The anchoring type is appended to "strSelectdExistFile" to form a key in the Info
            ' section of TowFA.ini in the application folder. The value stored under that key is a
            ' list of drawing names separated by ";".
            strExistSketch = getdata(FindValue("悬挑式锚固类型", ""))
            strSelectdExistFile = "strSelectdExistFile" & strExistSketch
            strPath = My.Application.Info.DirectoryPath & "\"
            sINIFile = New WINIF
            sINIFile.Fname = strPath & "TowFA.ini"
            sINIFile.Lpname = "Info"
            strSelectdExistFile = sINIFile.GetString(strSelectdExistFile, "")
            ' Each existing node drawing is inserted at width 100 with no caption of its own. A
            ' single 结点图 caption follows whenever the list is non-empty, even if none of the files
            ' were found.
            For i = 1 To getNumStr(strSelectdExistFile, ";")
                strFileName = getWorkPath() & "\" & GetSubStr(strSelectdExistFile, i, ";") & ".wmf"
                If Not (Dir(strFileName, vbNormal) = "") Then
                    .InsertString("　　　　")
                    .InsertBmpFile(strFileName, 100, -1, False, False)
                End If
            Next
            .InsertLineString("")
            If strSelectdExistFile <> "" Then
                n = n + 1
                .InsertLineString("                                           " & "图" & n & " 结点图")
                .InsertLineString("")
            End If
            ' The walkway drawing is captioned last, so its number depends on how many of the
            ' earlier drawings were present.
            strFileName = getWorkPath() & "\MaDao.wmf"
            If Not (Dir(strFileName, vbNormal) = "") Then
                .InsertString("　　　　")
                .InsertBmpFile(strFileName, 0, 0, True, True)
                n = n + 1
                .InsertLineString("                                           " & "图" & n & " 人行马道示意图")
                .InsertLineString("")
            End If
            ' The default style is restored before the document is saved under its fixed scheme
            ' name.
            .SetDefault()
            .SaveDoc("悬挑式单排脚手架方案")
        End With
    End Sub
End Class
