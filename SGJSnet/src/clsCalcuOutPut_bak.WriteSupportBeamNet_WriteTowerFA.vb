' Builds Word plan and calculation documents by combining template files with text written from
' stored input values, then saves each one under a fixed title. Each writer calls initDoc, inserts
' 101.doc, calls WriteProInfo, and inserts the 102 to 401 templates. It then writes its own
' parameter section, inserts the 402 to 901 templates, adds whatever .wmf drawings exist in the
' work folder, and calls SaveDoc. WriteSupportBeamNet writes the beam formwork support frame
' document. The three WriteTowerFA variants share writeTowerInfo for the crane parameters and
' differ only in which drawing files they look for. The helpers write through the same WordApp, so
' each call sits between specific template inserts.
Imports UniteText
Imports ZalvaNo.Platform
Imports ZalvaNo.Core

Partial Public Class clsCalcuOutPut_bak

  Private Sub WriteSupportBeamNet()
    '超高大梁支撑架计算书
    Dim winini As New WINIF
    Dim JYJ_Path As String
    Dim JYsize1 As String, JYsize2 As String
    ' JYsize1 and JYsize2 start empty so that a material code outside 0 to 7 leaves the joist
    ' description blank; the sentences at 77 and 79 still print around it.
    JYsize1 = ""
    '如果用自定义型材,增加输入字符串
    JYJ_Path = getCFGPath()
    winini.Fname = JYJ_Path & "\TowFA_Size.ini"
    winini.Lpname = "W1H"
    JYsize2 = ""
    ' Maps the inner-joist material code to a section description. Codes 0 and 7 build it from the
    ' stored width and height, plus thickness for 7, in mm. The other codes take the chosen
    ' section name and add a prefix or suffix naming the steel shape. For example, code 0 with
    ' width 50 and height 100 gives "方木50mm×100mm".
    Select Case getdata(FindValue("大梁侧模内龙骨龙骨材料", ""))
      Case 0
        JYsize1 = "方木" & getdata(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨高度", "")) & "mm"
      Case 1
        JYsize1 = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) + "(双槽钢)"
      Case 2
        JYsize1 = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) + "双钢管"
      Case 3
        JYsize1 = getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
      Case 4
        JYsize1 = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口水平)"
      Case 5
        JYsize1 = getdata(FindValue("大梁侧模内龙骨截面类型1", "")) + "(槽钢槽口竖向)"
      Case 6
        JYsize1 = "单钢管" + getdata(FindValue("大梁侧模内龙骨截面类型1", ""))
      Case 7
        JYsize1 = "方钢管" & getdata(FindValue("大梁侧模内龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨高度", "")) & "mm×" & getdata(FindValue("大梁侧模内龙骨厚度", "")) & "mm"
    End Select

    ' Same mapping as for the inner joists, but read from the outer-joist keys; the result feeds
    ' the sentence at 79.
    Select Case getdata(FindValue("大梁侧模外龙骨龙骨材料", ""))
      Case 0
        JYsize2 = "方木" & getdata(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨高度", "")) & "mm"
      Case 1
        JYsize2 = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) + "(双槽钢)"
      Case 2
        JYsize2 = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) + "双钢管"
      Case 3
        JYsize2 = getdata(FindValue("大梁侧模外龙骨截面类型1", ""))
      Case 4
        JYsize2 = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口水平)"
      Case 5
        JYsize2 = getdata(FindValue("大梁侧模外龙骨截面类型1", "")) + "(槽钢槽口竖向)"
      Case 6
        JYsize2 = "单钢管" + getdata(FindValue("大梁侧模外龙骨截面类型1", ""))
      Case 7
        JYsize2 = "方钢管" & getdata(FindValue("大梁侧模外龙骨宽度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨高度", "")) & "mm×" & getdata(FindValue("大梁侧模外龙骨厚度", "")) & "mm"
    End Select
    ' The document is started with initDoc before any SetDefault or template insert; the three
    ' tower writers follow the same order.
    WordApp.initDoc("")
    With WordApp
      .SetDefault()
      .InsertTemplateFile("101.doc")

      'insert project information
      Me.WriteProInfo()
      .SetDefault()
      .InsertTemplateFile("102模板支架.doc")
      .InsertTemplateFile("201模板支架.doc")
      .InsertTemplateFile("301模板支架.doc")
      .InsertTemplateFile("401.doc")
      ' Each summary line is built from an InsertString and an InsertLineString, so a line is a
      ' label, a stored value and the unit or punctuation that begins the next call. Values are
      ' inserted exactly as getdata returns them.
      .InsertString("梁宽" & getdata(FindValue("大梁侧模断面宽度", "")))
      .InsertString("mm，梁高" & getdata(FindValue("大梁侧模断面高度", "")))
      .InsertLineString("mm，楼板厚度" & getdata(FindValue("楼板现浇厚度1", "")) + "m;")
      ' Val turns the stored panel code into a number: 0 selects small steel forms and any other
      ' number selects plywood. Val yields 0 for text that does not start with a digit, so such
      ' text also gives the steel-form sentence.
      If Val(getdata(FindValue("大梁侧模面板材料", ""))) = 0 Then
        .InsertLineString("模板面板采用小钢模。")
      Else
        .InsertLineString("模板面板采用普通胶合板。")
      End If
      .InsertString("内龙骨布置" & getdata(FindValue("大梁侧模内龙骨支撑数量", "")))
      .InsertLineString("道，内龙骨采用" & JYsize1 & ";")
      .InsertString(" 外龙骨间距" & getdata(FindValue("大梁侧模外龙骨间距", "")))
      .InsertLineString("mm，外龙骨采用" & JYsize2 & ";")
      .InsertString("对拉螺栓布置" & getdata(FindValue("大梁侧模对拉螺栓道数", "")))
      .InsertLineString("道，竖向间距" & getdata(FindValue("大梁侧模对拉螺栓水平间距", "")) + "(mm);")
      .InsertLineString("断面跨度方向的间距" & getdata(FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")) + "mm。")
      ' The support method text is printed as stored and followed by "支设方式;".
      .InsertString("承重架采用" & getdata(FindValue("梁底是否增加承重立杆21", "")))
      .InsertLineString("支设方式;")
      .InsertString("梁底增加" & getdata(FindValue("梁底增加承重立杆根数", "")))
      .InsertLineString("根承重立杆，承重杆间距" & getdata(FindValue("梁高梁底增加承重杆间距", "")) + "mm;")
      .InsertString("梁底采用" & getdata(FindValue("梁底木方根数", "")))
      .InsertString("根" & getdata(FindValue("梁底木方宽度", "")))
      .InsertString("mm×" & getdata(FindValue("梁底木方高度", "")))
      .InsertLineString("mm的木方;")
      .InsertLineString("顶托内托梁材料选择" & getdata(FindValue("顶托内托梁材料选择", "")) + "。")

      .InsertString("梁两侧立杆间距" & getdata(FindValue("梁两侧立杆间距", "")))
      .InsertString("(mm)，立杆上端伸出至模板支撑点的长度" & getdata(FindValue("立杆上端伸出至模板支撑点的长度2", "")))
      .InsertLineString("(mm)。")
      ' The label comes from the key ending in 1, while the branch below uses the numeric code
      ' from the key without it. Code 0 keeps timber spacing and size on the same line. Code 1
      ' prints only a spacing, read from the timber-spacing key. Code 2 prints timber spacing and
      ' size, then the top-support beam material. Any other code ends no line, so the scaffold
      ' height at 115 continues the same line.
      .InsertString("板底采用" & getdata(FindValue("板高支架梁底支撑形式1", "")))
      If (Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 0) Then
        .InsertString("形式;")
        .InsertString("木方间距" & getdata(FindValue("木方的间隔距离", "")))
        .InsertString("mm，木方尺寸：" & getdata(FindValue("木方的截面宽度", "")))
        .InsertString("mm×" & getdata(FindValue("木方的截面高度", "")))
        .InsertLineString("mm。")
      ElseIf (Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 1) Then
        .InsertLineString("形式;")
        .InsertString("钢管间距" & getdata(FindValue("木方的间隔距离", "")))
        .InsertLineString("mm。")
      ElseIf (Val(getdata(FindValue("板高支架梁底支撑形式", ""))) = 2) Then
        .InsertLineString("形式;")
        .InsertString("木方间距" & getdata(FindValue("木方的间隔距离", "")))
        .InsertString("mm，木方尺寸：" & getdata(FindValue("木方的截面宽度", "")))
        .InsertLineString("mm×" & getdata(FindValue("木方的截面高度", "")) + "mm;")
        .InsertString("顶托内托梁材料选择" & getdata(FindValue("顶托内托梁材料选择", "")))
        .InsertLineString("。")
      End If
      .InsertString("脚手架搭设高度" & getdata(FindValue("脚手架搭设高度1", "")) + "m;")
      .InsertString("步距" & getdata(FindValue("脚手架步距2", "")))
      .InsertString("m，排距" & getdata(FindValue("横向间距与排距1", "")))
      .InsertString("m，纵向间距" & getdata(FindValue("横立柱纵向间距1", "")))
      .InsertLineString("m。")
      .InsertLineString("")
      .SetDefault()
      .InsertTemplateFile("402模板支架.doc")
      .InsertTemplateFile("501模板支架.doc")
      .InsertTemplateFile("601.doc")
      .InsertTemplateFile("701.doc")
      .InsertTemplateFile("801.doc")
      .InsertTemplateFile("901.doc")
      .SetTitle3()
      .InsertLineString("施工详图：")
      .SetTitle4()
      ' Dir returns an empty string when the file is absent, so each drawing and its caption are
      ' written only if the .wmf exists in the work folder. Figure 2 keeps its number even when
      ' figure 1 is missing.
      If Dir(getWorkPath() + "\SupportBeam_PM.wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath() + "\SupportBeam_PM.wmf", 450, -1, False, True)
        .InsertLineString("                                           图1 支架立面图")
      End If
      .SetDefault()
      .InsertLineString("")
      .SetDefault()
      If Dir(getWorkPath() + "\SupportBeam_PM_XT.wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath() + "\SupportBeam_PM_XT.wmf", 400, -1, False, True)
        .InsertLineString("                                           图2 梁截面放大图")
      End If
      .SetDefault()
      .SaveDoc("梁板模板支撑架设计方案")
    End With


  End Sub

  ''' <summary>
  ''' Writes the project header for gstrCurPro. The name is the second 〗-separated part of
  ''' gstrCurPro itself. The other fields are split on &amp; from the second comma-separated part of
  ''' the stored record: address, structure type, planned period, area, total height, floor count
  ''' and standard storey height, in that order.
  ''' </summary>
  Private Sub WriteProInfo()
    Dim strEachPro As String
    Dim proName As String
    Dim proAddress As String, proArea As String, proJGLX As String
    Dim proPlanTime As String
    Dim proTotalH As String, proFloor As String, proBZCH As String
    strEachPro = GetProValue(gstrCurPro)
    ' strEachPro is overwritten with its own second comma field, so every & field below is read
    ' from that part only.
    strEachPro = GetSubStr(strEachPro, 2, ",") '得到地址
    proName = GetSubStr(gstrCurPro, 2, "〗")
    proAddress = GetSubStr(strEachPro, 1, "&") '地址
    proJGLX = GetSubStr(strEachPro, 2, "&") '结构类型
    proPlanTime = GetSubStr(strEachPro, 3, "&") '计划工期
    proArea = GetSubStr(strEachPro, 4, "&") '施工面积
    proTotalH = GetSubStr(strEachPro, 5, "&") '总高度
    proFloor = GetSubStr(strEachPro, 6, "&") '层数
    proBZCH = GetSubStr(strEachPro, 7, "&") '标准层高
    With WordApp
      .SetTitle4()
      .InsertLineString("         工程名称：" & proName)
      .InsertLineString("         地址：" & proAddress)
      .InsertLineString("         结构类型：" & proJGLX)
      .InsertLineString("         计划工期：" & proPlanTime)
      ' The area unit is written as "m" followed by a "2" placed between SetUpNoteFont and
      ' SetDefault, so only that digit gets the note font and reads as square metres; the empty
      ' InsertLineString then ends the line.
      .InsertString("         施工面积：" & proArea & "m")
      .SetUpNoteFont()
      .InsertString("2")
      .SetDefault()
      .InsertLineString("")
      .InsertLineString("         总高度：" & proTotalH & "m")
      .InsertLineString("         层数：" & proFloor)
      .InsertLineString("         标准层高：" & proBZCH & "m")
      .InsertLineString("")
    End With

  End Sub

  ''' <summary>
  ''' Writes the crane parameter section. The single variable codestr is reused for every field:
  ''' each value is read into it, then written on its own line after its label and unit. SetTitle4
  ''' is followed at once by SetDefault, so the field lines use the default style, and the closing
  ''' blank line separates them from the next template.
  ''' </summary>
  Private Sub writeTowerInfo()
    Dim codestr As String
    With WordApp
      .SetTitle3()
      .InsertLineString("塔吊技术性能参数")
      .SetTitle4()
      codestr = getdata(FindValue("塔吊型号", ""))
      .SetDefault()
      .InsertLineString("型号：" + codestr)
      codestr = getdata(FindValue("塔吊规格", ""))
      .InsertLineString("规格：" + codestr)
      codestr = getdata(FindValue("最大起重力矩", ""))
      .InsertLineString("起重力矩：" + codestr + "kN.m")
      codestr = getdata(FindValue("最大起重荷载", ""))
      .InsertLineString("起重量：" + codestr + "kN")
      codestr = getdata(FindValue("塔吊工程信息回转半径", ""))
      .InsertLineString("回转半径：" + codestr + "m")
      codestr = getdata(FindValue("塔吊起重高度", ""))
      .InsertLineString("起升（安装）高度：" + codestr + "m")
      codestr = getdata(FindValue("塔吊附着节点数", ""))
      .InsertLineString("附墙道数：" + codestr)
      codestr = getdata(FindValue("塔吊自重", ""))
      .InsertLineString("整机（主要零部件）重量和尺寸：" + codestr)
      .InsertLineString("")
    End With

  End Sub

  ''' <summary>
  ''' Writes the tower crane plan for the three-pole base. writeTowerInfo runs right after 401.doc,
  ''' so the crane parameters land between 401 and 402. Drawing names carry the TP tag plus
  ''' gCurFileName, so only drawings named for the current file are picked up.
  ''' </summary>
  Private Sub WriteTowerFA_ThreePole()
    '高层固定式塔吊装拆方案
    With WordApp
      .initDoc("")
      .InsertTemplateFile("101.doc")

      'insert project information
      Me.WriteProInfo()

      .SetDefault()
      .InsertTemplateFile("102塔吊基础.doc")
      .InsertTemplateFile("201塔吊基础.doc")
      .InsertTemplateFile("301塔吊基础.doc")
      .InsertTemplateFile("401.doc")
      '塔吊技术性能参数
      Me.writeTowerInfo()
      .SetDefault()
      .InsertTemplateFile("402塔吊基础.doc")
      .InsertTemplateFile("403塔吊基础ZJ.doc")
      .InsertTemplateFile("501塔吊基础.doc")
      .InsertTemplateFile("601.doc")
      '如果有方案
      .InsertTemplateFile("701.doc")
      .InsertTemplateFile("801.doc")
      .InsertTemplateFile("901.doc")
      .SetTitle3()
      .InsertLineString("施工详图：")
      .SetTitle4()
      ' Each of the four drawings is inserted only if Dir finds it; they appear in this order,
      ' with no captions.
      If Dir(getWorkPath + "\FuZhou_li_TP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou_li_TP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FuZhou1_TP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou1_TP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\ThreePoleJiChu_TP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\ThreePoleJiChu_TP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FourPoleJiChu_PM_TP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      .SetDefault()
      .SaveDoc("高层固定式塔吊装拆方案")
    End With

  End Sub

  ''' <summary>
  ''' Same sequence as the three-pole writer, but drawing names carry the SP tag and include
  ''' SavageJiChu and SinglePole_PM. It saves under the same title as the other tower variants, so
  ''' only the content tells them apart.
  ''' </summary>
  Private Sub WriteTowerFA_SinglePole()
    '高层固定式塔吊装拆方案

    With WordApp
      .initDoc("")
      .InsertTemplateFile("101.doc")

      'insert project information
      Me.WriteProInfo()

      .SetDefault()
      .InsertTemplateFile("102塔吊基础.doc")
      .InsertTemplateFile("201塔吊基础.doc")
      .InsertTemplateFile("301塔吊基础.doc")
      .InsertTemplateFile("401.doc")
      '塔吊技术性能参数
      Me.writeTowerInfo()
      .SetDefault()
      .InsertTemplateFile("402塔吊基础.doc")
      .InsertTemplateFile("403塔吊基础ZJ.doc")
      .InsertTemplateFile("501塔吊基础.doc")
      .InsertTemplateFile("601.doc")
      '如果有方案
      .InsertTemplateFile("701.doc")
      .InsertTemplateFile("801.doc")
      .InsertTemplateFile("901.doc")
      .SetTitle3()
      .InsertLineString("施工详图：")
      .SetTitle4()
      If Dir(getWorkPath + "\FuZhou_li_SP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou_li_SP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FuZhou1_SP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou1_SP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\SavageJiChu_SP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\SavageJiChu_SP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\SinglePole_PM_SP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\SinglePole_PM_SP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      .SetDefault()
      .SaveDoc("高层固定式塔吊装拆方案")
    End With

  End Sub

  ''' <summary>
  ''' Four-pole variant of the same sequence; drawing names carry the FP tag.
  ''' </summary>
  Private Sub WriteTowerFA_FourPole()
    '高层固定式塔吊装拆方案

    With WordApp
      .initDoc("")
      .InsertTemplateFile("101.doc")
      Me.WriteProInfo()

      .SetDefault()
      .InsertTemplateFile("102塔吊基础.doc")
      .InsertTemplateFile("201塔吊基础.doc")
      .InsertTemplateFile("301塔吊基础.doc")
      .InsertTemplateFile("401.doc")
      '塔吊技术性能参数
      Me.writeTowerInfo()
      .SetDefault()
      .InsertTemplateFile("402塔吊基础.doc")
      .InsertTemplateFile("403塔吊基础ZJ.doc")
      .InsertTemplateFile("501塔吊基础.doc")
      .InsertTemplateFile("601.doc")
      '如果有方案
      .InsertTemplateFile("701.doc")
      .InsertTemplateFile("801.doc")
      .InsertTemplateFile("901.doc")
      .SetTitle3()
      .InsertLineString("施工详图：")
      .SetTitle4()
      If Dir(getWorkPath + "\FuZhou_li_FP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou_li_FP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FuZhou1_FP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FuZhou1_FP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FourPoleJiChu_FP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FourPoleJiChu_FP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      If Dir(getWorkPath + "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf") <> "" Then
        WordApp.InsertBmpFile(getWorkPath + "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf", 0, 0, True, True)
      End If
      .SetDefault()
      .SaveDoc("高层固定式塔吊装拆方案")
    End With
  End Sub

End Class
