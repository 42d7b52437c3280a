' Writes the form's calculation inputs to CAL_BJLKXuanT.DAT, in the directory that getCFGPath
' returns. The file gets one value per line, each passed through formatStr with width 15 and "#"
' as fill. Most values are looked up by parameter name through FindValue and getdata. When
' FindValue returns -1, meaning the parameter is absent, a fixed default is written in its place.
' The order of the PrintLine calls is the file layout, so adding, removing or reordering a call
' moves every later value to a different line. Runtime errors are caught by the On Error handler,
' shown in a message box and turned into a False result.
Partial Public Class frmBJLunKouXT
    Inherits BaseForm

#Region "保存数据到CAL_BJLKXuanT.DAT"
    ''' <summary>
    ''' Returns True once every line is written and the file is closed. Returns False when there is
    ''' no CFG path or a runtime error occurs.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error after this point jumps to errs, which reports it and closes the file
        ' if one was opened.
        On Error GoTo errs

        Dim strCalpath As String
        ' i holds the file number from FreeFile. idata and lngzu are only used as the two rope
        ' flags further down.
        Dim i As Integer, lngzu As Integer, idata As Integer

        '返回CFG中盘扣式计算相关目录
        strCalpath = getCFGPath()
        ' An empty path is reported as CFG not being installed, and no file is created.
        If strCalpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        Else
            ' Presets the function result, which the Exit Function at the end returns unchanged.
            SaveDataToFile = True
        End If

        '写数据到CAL_BJLKXuanT.DAT文件

        i = FreeFile
        ' OpenMode.Output creates the file or truncates an existing one, so each save replaces the
        ' previous contents completely.
        FileOpen(i, strCalpath & "CAL_BJLKXuanT.DAT", OpenMode.Output)

        '以超过指定宽度的长度，同时将手工输入的数据添加到后边
        PrintLine(i, formatStr("0", 15, "#"))

        '计算书数据准备
        PrintLine(i, formatStr(getdata(FindValue("悬挑式结构重要性系数", "")), 15, "#"))
        PrintLine(i, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("拉环个数或螺栓对数", "")), 15, "#"))

        ' These two lines are fixed at 1 whatever the form holds.
        PrintLine(i, formatStr("1", 15, "#"))

        PrintLine(i, formatStr("1", 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式楼板厚度", "")), 15, "#"))
        PrintLine(i, formatStr(getdata(FindValue("悬挑式保护层厚度", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管直径", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管直径", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆钢管材质", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式水平杆钢管材质", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式自定义架体自重选择", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("盘扣式立杆每米结构自重标准值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式立杆的纵距数值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式立杆的横距数值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式步距数值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式连墙件布置", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式脚手架搭设高度", "")), 15, "#"))
        PrintLine(i, formatStr(getdata(FindValue("悬挑式是否计算风载", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式基本风压", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式地面粗糙度类别", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式脚手架类型", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式风荷载高度变化系数", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式风荷载体型系数", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式脚手板类型", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式脚手板自重标准值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式栏杆档板类型", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式栏杆脚手板标准值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式安全网自重标准值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式脚手板的铺设层数", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式均布荷载标准值", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式同时施工层数", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式横向水平杆外伸长度", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式墙支点计算条件", "")), 15, "#"))


        ' Any selection other than the first item in ComboBoxEdit6 writes 0 for the anchorage
        ' length. A line is still written in both cases, so later positions stay the same.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(i, formatStr("0", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度", "")), 15, "#"))

        End If
        PrintLine(i, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度", "")), 15, "#"))

        PrintLine(i, formatStr("1", 15, "#"))     '与原程度不一样，这里没有取外边的那个字符串，而是自己写的一个

        PrintLine(i, formatStr("1", 15, "#"))

        PrintLine(i, formatStr("1", 15, "#"))      '这里与原程序不一样，外边的是取到支撑方式的那个字符串，而这里写的是一个
        PrintLine(i, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离", "")), 15, "#"))


        idata = getdata(FindValue("悬挑式上部是否布置钢绳", ""))
        lngzu = getdata(FindValue("悬挑式钢丝绳是否参与计算", ""))
        ' Writes 1 only when both flags are 1. For example, a rope that is placed but does not
        ' take part in the calculation (1 and 0) writes 0.
        If idata = 1 And lngzu = 1 Then
            PrintLine(i, formatStr("1", 15, "#"))
        Else
            PrintLine(i, formatStr("0", 15, "#"))
        End If

        PrintLine(i, formatStr(getdata(FindValue("悬挑式下部是否布置支杆", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式支撑间距", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式支撑数量", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式下部是否支杆平行", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式连墙件类型", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式阳台作为锚固长度", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式连接螺栓直径", "")), 15, "#"))

        PrintLine(i, formatStr(getdata(FindValue("悬挑式楼板混凝土号", "")), 15, "#"))

        Dim j As Double
        ' Val returns 0 for text that does not start with a number, which falls into the j = 0
        ' branch below.
        j = Val(getdata(FindValue("悬挑式截面特征", "")))
        ' The section series is encoded as an offset on the I-beam model number: none for j = 1,
        ' +100 for j = 2 and +200 for j = 0. For example, model 16 with j = 2 is written as 116.
        If j = 1 Then '50型工字钢
            PrintLine(i, formatStr(getdata(FindValue("悬挑式工字钢型号", "")), 15, "#"))
        ElseIf j = 2 Then '63型工字钢
            PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 100, 15, "#"))
        ElseIf j = 0 Then '80型工字钢
            PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 200, 15, "#"))
        End If

        ' With m_glngSign equal to 20, the secondary beam's encoded section and the beam spacing
        ' multiple are written. Otherwise two placeholder 1 lines take their places.
        If m_glngSign = 20 Then
            Dim m As Double
            m = Val(getdata(FindValue("悬挑式次梁截面特征", "")))
            If m = 1 Then '50型工字钢
                PrintLine(i, formatStr(getdata(FindValue("悬挑式次梁工字钢型号", "")), 15, "#"))
            ElseIf m = 2 Then '63型工字钢
                PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 100, 15, "#"))
            ElseIf m = 0 Then '80型工字钢
                PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 200, 15, "#"))
            End If

            PrintLine(i, formatStr(getdata(FindValue("主梁间距几倍于立杆间距", "")), 15, "#"))
        Else
            PrintLine(i, formatStr("1", 15, "#"))
            PrintLine(i, formatStr("1", 15, "#"))
        End If

        Dim n As Double
        ' An absent section type writes 500, the same code that n = 2 (none) produces.
        If FindValue("悬挑式截面类型", "") = -1 Then
            PrintLine(i, formatStr("500", 15, "#"))
        Else
            ' The codes are: 0 writes the angle model as is, 1 writes the channel model +600
            ' (channel 10 becomes 610), 3 writes a fixed 550 for steel pipe, and 4 writes the
            ' double I-beam model +800.
            n = Val(getdata(FindValue("悬挑式截面类型", "")))
            If n = 0 Then
                PrintLine(i, formatStr(getdata(FindValue("悬挑式角钢型号", "")), 15, "#"))
            ElseIf n = 2 Then '无
                PrintLine(i, formatStr("500", 15, "#"))
            ElseIf n = 1 Then
                PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式槽钢型号", ""))) + 600, 15, "#"))
            ElseIf n = 3 Then '钢管
                PrintLine(i, formatStr("550", 15, "#"))
            ElseIf n = 4 Then        '双工字钢
                PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式支杆工字钢型号", ""))) + 800, 15, "#"))
            End If
        End If

        ' Both branches write two lines. When the parameter is absent, the defaults are 48.0 and
        ' 3.5.
        If FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(i, formatStr("48.0", 15, "#"))    '主梁实心长度
            PrintLine(i, formatStr("3.5", 15, "#"))    '主梁实心厚度
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢管长", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢管宽", "")), 15, "#"))
        End If

        ' When the round bar diameter is absent, 20.0 is written.
        If FindValue("悬挑式圆钢直径", "") = -1 Then
            PrintLine(i, formatStr("20.0", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式圆钢直径", "")), 15, "#"))
        End If

        Dim k As Double

        ' Tie rod codes follow the strut scheme with different defaults. Absent writes 501, k = 3
        ' also writes 501, k = 2 writes 500, k = 4 writes 550 and k = 1 writes the channel model
        ' +600.
        If FindValue("悬挑式拉杆截面类型", "") = -1 Then
            PrintLine(i, formatStr("501", 15, "#"))
        Else
            k = Val(getdata(FindValue("悬挑式拉杆截面类型", "")))
            If k = 0 Then
                PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆角钢型号", "")), 15, "#"))
            ElseIf k = 2 Then  '无
                PrintLine(i, formatStr("500", 15, "#"))
            ElseIf k = 1 Then
                PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号", ""))) + 600, 15, "#"))
            ElseIf k = 3 Then   '无
                PrintLine(i, formatStr("501", 15, "#"))
            ElseIf k = 4 Then
                PrintLine(i, formatStr("550", 15, "#"))
            End If
        End If

        ' This is the same two-line default as the strut pipe, 48.0 and 3.5, applied to the tie
        ' rod pipe.
        If FindValue("悬挑式拉杆钢管长", "") = -1 Then
            PrintLine(i, formatStr("48.0", 15, "#"))
            PrintLine(i, formatStr("3.5", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆钢管长", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆钢管宽", "")), 15, "#"))
        End If

        If FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            PrintLine(i, formatStr("20.0", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径", "")), 15, "#"))
        End If

        'write last block
        If Val(getdata(FindValue("悬挑式钢丝绳卸荷计算", ""))) = 2 Then
            ' A stored value of 2 is written as 3. Every other value is passed through unchanged.
            PrintLine(i, formatStr(3, 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳卸荷计算", "")), 15, "#"))
        End If

        Dim M1 As String
        ' M1 is a comma-separated list of load parameters. When it is empty, a ten-item default
        ' list is used instead.
        M1 = getdata(FindValue("悬挑式荷载计算相关参数", ""))
        If M1 = "" Then M1 = "1,1,6,2,3,5,0.82,10,78900,5"
        ' Nine lines are written, taking positions 1 to 9 of the list through GetSubStr. The tenth
        ' item of the default list is never written.
        PrintLine(i, formatStr(GetSubStr(M1, 1, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 2, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 3, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 4, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 5, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 6, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 7, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 8, ","), 15, "#"))
        PrintLine(i, formatStr(GetSubStr(M1, 9, ","), 15, "#"))

        ' When no rope specification exists, 0 is written for both the specification and the
        ' tensile strength.
        If FindValue("悬挑式钢丝绳规格型号", "") = -1 Then
            PrintLine(i, formatStr("0", 15, "#"))        '懒的修改底层文件，在这里为了统一，用了0
            PrintLine(i, formatStr("0", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15, "#"))
        End If

        ' The presence of the curing-days parameter decides which block of embedded-part lines is
        ' written. When it is absent, the defaults begin with the strength that yTable.GetFc
        ' returns for C30, followed by 14 curing days.
        If FindValue("预埋件混凝土养护天数", "") = -1 Then
            PrintLine(i, formatStr(yTable.GetFc("C30"), 15, "#"))
            PrintLine(i, formatStr("14", 15, "#"))
            PrintLine(i, formatStr("0", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("200", 15, "#"))
            PrintLine(i, formatStr("20", 15, "#"))
            PrintLine(i, formatStr("20", 15, "#"))
            PrintLine(i, formatStr("20", 15, "#"))
            PrintLine(i, formatStr("2", 15, "#"))
            PrintLine(i, formatStr("2", 15, "#"))
            PrintLine(i, formatStr("2", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("3", 15, "#"))
            PrintLine(i, formatStr("100", 15, "#"))
            PrintLine(i, formatStr("100", 15, "#"))
            PrintLine(i, formatStr("100", 15, "#"))
            PrintLine(i, formatStr("150", 15, "#"))
            PrintLine(i, formatStr("150", 15, "#"))
            PrintLine(i, formatStr("150", 15, "#"))
        Else
            ' The concrete grade is converted through yTable.GetFc, so the file holds the value
            ' GetFc returns rather than the grade text.
            PrintLine(i, formatStr(yTable.GetFc(getdata(FindValue("预埋件混凝土强度等级", ""))), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件混凝土养护天数", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚筋级别", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高1", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高2", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高3", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高x1", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高x2", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高x3", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高s1", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高s2", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚板的厚宽高s3", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的直径", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的直径x", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的直径s", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层数", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层数x", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层数s", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的排距", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的排距x", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的排距s", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层距", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层距x", "")), 15, "#"))
            PrintLine(i, formatStr(getdata(FindValue("预埋件锚固钢筋的层距s", "")), 15, "#"))
        End If

        ' When the rope factor is absent, 8.0 is written.
        If FindValue("悬挑式钢丝绳系数", "") = -1 Then        '悬挑脚手架需要添加的
            PrintLine(i, formatStr("8.0", 15, "#"))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳系数", "")), 15, "#"))
        End If

        ' Closing the file flushes all the written lines. The Exit Function that follows returns
        ' the True set earlier.
        FileClose(i)

        Exit Function

errs:
        ' Shows the runtime error's description, then cleans up.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        ' i is still 0 if the error happened before FreeFile ran, and in that case there is no
        ' file to close.
        If i <> 0 Then FileClose(i)
        ' Any error ends the save with False. Lines written before the error stay in the file.
        Return (False)
    End Function

#End Region
End Class
