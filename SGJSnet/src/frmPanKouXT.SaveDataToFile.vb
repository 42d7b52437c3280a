' Writes the cantilevered scaffold inputs to CAL_TXUANTIAO.DAT in the folder returned by
' getCFGPath, one value per line. Each line is built the same way: FindValue locates an input item
' by its Chinese key, getdata fetches that item's value, and formatStr shapes it with the same 15,
' "#", True arguments. The file holds no keys or labels, so a value is known only by its position,
' and the order of the PrintLine calls is the file format. Where an optional item is missing or
' not chosen, a fixed default is written in its place. Any runtime error jumps to errHandle, which
' closes the file and returns False.
Partial Class frmPanKouXT
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Returns True only after every line has been written and the file is closed. It returns False
    ''' when getCFGPath gives an empty path or when any step raises an error.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean

        ' Every later failure lands in errHandle, including a failed numeric conversion of a
        ' getdata value and an I/O error on open or write.
        On Error GoTo errHandle
        Dim iFile As Integer
        Dim cfgpath As String   '存放计算程序的路径，也是接口数据存放的指定路径
        ' The path is joined directly to the file name, so it must already end with a path
        ' separator for the file to land inside that folder.
        cfgpath = getCFGPath()
        ' An empty path stops the method before any file number is taken, so the handler never has
        ' a file to close in this case.
        If cfgpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' The True result is set before any writing starts, and the only path that leaves it
        ' unchanged is the normal Exit Function.
        SaveDataToFile = True

        ' iFile stays 0 until FreeFile returns a number, and errHandle uses that 0 to tell whether
        ' a file was opened.
        iFile = FreeFile()
        ' OpenMode.Output creates the file or overwrites it. Each save rewrites the whole file.
        FileOpen(iFile, cfgpath & "CAL_TXUANTIAO.DAT", OpenMode.Output)

        ' When mblnShangHai is set, the code-choice line is always the constant 9 and the form's
        ' selection is ignored.
        If mblnShangHai Then
            PrintLine(iFile, formatStr("9", 15, "#", True))
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式规范选择", "")), 15, "#", True))  '规范选择
        End If
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式结构重要性系数", "")), 15, "#", True))  '结构重要性系数
        PrintLine(iFile, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))  '钢管强度折减系数
        PrintLine(iFile, formatStr(getdata(FindValue("拉环个数或螺栓对数", "")), 15, "#", True))  '拉环个数或螺栓对数
        ' These two lines are written as the constant 1 and are not read from the form.
        PrintLine(iFile, formatStr("1", 15, "#", True))  '施工均布荷载设计值一般取1.4
        PrintLine(iFile, formatStr("1", 15, "#", True))  '脚手架静载计算结果乘以综合系数1.2，这个综合系数一般不修改
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式楼板厚度", "")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式保护层厚度", "")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢管类型", "")), 15, "#", True))  '钢管类型，选择φ48.3*3.6时，不可以计算悬挑梁内力
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式立杆的纵距", "")), 15, "#", True))  '立杆的纵距
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式立杆的横距", "")), 15, "#", True))  '横距
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式步距", "")), 15, "#", True))  '步距
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式单双排脚手架类型", "")), 15, "#", True))  '是单排还是双排脚手架，是单排时，不可计算水平杆内力
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式连墙件布置", "")), 15, "#", True))  '连墙件布置
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式脚手架搭设高度", "")), 15, "#", True))  '脚手架的搭设高度
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式小横杆上大横杆根数", "")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式是否计算风载", "")), 15, "#", True))    '是否计算风载
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式基本风压", "")), 15, "#", True))  '基本风压
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式地面粗糙度类别", "")), 15, "#", True))  '地面粗糙度类别
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式脚手架类型", "")), 15, "#", True))  '脚手架类型
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式风荷载高度变化系数", "")), 15, "#", True))  '风荷载高度变化系数
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式风荷载体型系数", "")), 15, "#", True))  '风荷载体型系数
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式脚手板类型", "")), 15, "#", True))  '脚手板的类型选项
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式脚手板自重标准值", "")), 15, "#", True))  '脚手板自重标准值
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式栏杆档板类型", "")), 15, "#", True))  '栏杆档板类型
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式栏杆脚手板标准值", "")), 15, "#", True))  '栏杆脚手板标准值
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式安全网自重标准值", "")), 15, "#", True))  '安全网自重标准值
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式均布荷载标准值", "")), 15, "#", True))  '均布荷载（kN/Mk）
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式同时施工层数", "")), 15, "#", True))  '同时施工层数
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式横向水平杆外伸长度", "")), 15, "#", True))  '横向水平杆外伸长度
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式横杆布置", "")), 15, "#", True))  '横杆布置
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式墙支点计算条件", "")), 15, "#", True))  '墙支点计算条件
        ' Any selection other than the first in ComboBoxEdit6 forces the anchorage length to 0.
        ' Only index 0 reads the entered value.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(iFile, formatStr("0", 15, "#", True))    '水平支撑梁锚固长度
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度", "")), 15, "#", True))    '水平支撑梁锚固长度
        End If
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度", "")), 15, "#", True))    '水平支撑梁悬挑长度
        ' These three counts are fixed at 1 and are never taken from the form.
        PrintLine(iFile, formatStr("1", 15, "#", True))    '上部拉绳或支撑杆点数量
        PrintLine(iFile, formatStr("1", 15, "#", True))   '下部拉绳或支撑杆点数量
        PrintLine(iFile, formatStr("1", 15, "#", True))   '拉索或支撑杆作为一道
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离", "")), 15, "#", True))    '第一道支撑与墙的距离
        ' In VB.NET both variables are declared Integer. Assigning a non-numeric getdata result to
        ' them raises a conversion error, which goes to errHandle.
        Dim iModify1, iModify2 As Integer

        iModify1 = getdata(FindValue("悬挑式上部是否布置钢绳", ""))
        '0无影响，1计算钢绳作用

        iModify2 = getdata(FindValue("悬挑式钢丝绳是否参与计算", ""))
        '0钢绳不参与，1钢绳参与
        If iModify1 = 1 And iModify2 = 1 Then '上部布置钢绳，钢绳参与计算
            PrintLine(iFile, formatStr("1", 15, "#", True))
        Else
            PrintLine(iFile, formatStr("0", 15, "#", True))
        End If

        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式下部是否布置支杆", "")), 15, "#", True))    '下部是否布置支杆
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式支撑间距", "")), 15, "#", True))    '支撑间距
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式支撑数量", "")), 15, "#", True))    '支撑数量
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15, "#", True))    '上部拉绳点与墙支点的距离
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离", "")), 15, "#", True))    '下部支点与墙的距离
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行", "")), 15, "#", True))    '上部支点是否平行
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式下部是否支杆平行", "")), 15, "#", True))    '下部支点是否平行
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式连墙件类型", "")), 15, "#", True))    '连墙件是采用钢管扣件连接还是螺栓连接
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式阳台作为锚固长度", "")), 15, "#", True))    '是否阳台作为锚固长度
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式连接螺栓直径", "")), 15, "#", True))    '直径
        PrintLine(iFile, formatStr(getdata(FindValue("悬挑式楼板混凝土号", "")), 15, "#", True))
        Dim Modi As Double

        ' The section code selects an offset that is added to the model number. A code of 1 writes
        ' the number as is, 2 adds 100 and 0 adds 200, so model 18 with code 2 writes 118. Any
        ' other code writes no line here, and every later value moves up one position.
        Modi = Val(getdata(FindValue("悬挑式截面特征", "")))
        If Modi = 1 Then
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式工字钢型号", "")), 15, "#", True))    '悬挑梁选择工字钢型号
        ElseIf Modi = 2 Then    '槽钢
            PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 100), 15, "#", True))    '悬挑梁选择工字钢型号
        ElseIf Modi = 0 Then    '角钢
            PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 200), 15, "#", True))    '悬挑梁选择工字钢型号
        End If

        ' When the sign is 20, the secondary beam model is written with the same offset rule,
        ' followed by the spacing multiple. Otherwise two 1 placeholders take up the same two
        ' positions.
        If m_glngSign = 20 Then    '桥式挑脚手架
            Dim dd As Double

            dd = Val(getdata(FindValue("悬挑式次梁截面特征", "")))
            If dd = 1 Then
                PrintLine(iFile, formatStr(getdata(FindValue("悬挑式次梁工字钢型号", "")), 15, "#", True))    '悬挑梁选择工字钢型号
            ElseIf dd = 2 Then    '槽钢
                PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 100), 15, "#", True))    '悬挑梁选择工字钢型号
            ElseIf dd = 0 Then    '角钢
                PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 200), 15, "#", True))    '悬挑梁选择工字钢型号
            End If
            PrintLine(iFile, formatStr(getdata(FindValue("主梁间距几倍于立杆间距", "")), 15, "#", True))
        Else
            PrintLine(iFile, formatStr("1", 15, "#", True))    '默认一个值，为了后面参数统一
            PrintLine(iFile, formatStr("1", 15, "#", True))    '默认一个值，为了后面参数统一
        End If
        ' A -1 from FindValue means the item is absent, and 500 is written in that case. Otherwise
        ' code 0 writes the angle model unchanged, 1 adds 600 to the channel model (for example 10
        ' becomes 610), 2 writes 500, 3 writes 550 and 4 adds 800 to the strut I-beam model.
        If FindValue("悬挑式截面类型", "") = -1 Then
            PrintLine(iFile, formatStr("500", 15, "#", True))
        Else
            Modi = Val(getdata(FindValue("悬挑式截面类型", "")))
            If Modi = 0 Then
                PrintLine(iFile, formatStr(getdata(FindValue("悬挑式角钢型号", "")), 15, "#", True))
            ElseIf Modi = 2 Then
                PrintLine(iFile, formatStr("500", 15, "#", True))    '500暗示钢管，与现在的数据相同
            ElseIf Modi = 1 Then    '槽钢
                PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式槽钢型号", ""))) + 600), 15, "#", True))
            ElseIf Modi = 3 Then
                PrintLine(iFile, formatStr("550", 15, "#", True))    '550暗示圆钢
            ElseIf Modi = 4 Then
                PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式支杆工字钢型号", ""))) + 800), 15, "#", True))    '800暗示支杆工字钢
            End If
        End If

        ' Only the length key is checked for absence. When it exists, the width key is read on the
        ' same branch, and the pair defaults to 48.0 and 3.5.
        If FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(iFile, formatStr("48.0", 15, "#", True))    '立杆里钢管长
            PrintLine(iFile, formatStr("3.5", 15, "#", True))    '立杆钢管宽
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢管长", "")), 15, "#", True))    '立杆里钢管长
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢管宽", "")), 15, "#", True))    '立杆钢管宽
        End If

        If FindValue("悬挑式圆钢直径", "") = -1 Then
            PrintLine(iFile, formatStr("20.0", 15, "#", True))    '圆钢直径
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式圆钢直径", "")), 15, "#", True))    '圆钢直径
        End If

        ' The tie rod uses its own mapping. Codes 3 and 4 write 501 and 550, which differs from
        ' the strut mapping above, where 3 writes 550. An absent item writes 501.
        If FindValue("悬挑式拉杆截面类型", "") = -1 Then
            PrintLine(iFile, formatStr("501", 15, "#", True))
        Else
            Modi = Val(getdata(FindValue("悬挑式拉杆截面类型", "")))
            If Modi = 0 Then
                PrintLine(iFile, formatStr(getdata(FindValue("悬挑式拉杆角钢型号", "")), 15, "#", True))
            ElseIf Modi = 2 Then
                PrintLine(iFile, formatStr("500", 15, "#", True))    '500暗示钢管，与现在的数据相同
            ElseIf Modi = 1 Then    '槽钢
                PrintLine(iFile, formatStr(CStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号", ""))) + 600), 15, "#", True))
            ElseIf Modi = 3 Then
                PrintLine(iFile, formatStr("501", 15, "#", True))
            ElseIf Modi = 4 Then
                PrintLine(iFile, formatStr("550", 15, "#", True))
            End If
        End If

        ' As with the strut tube, only the length key decides whether the tie rod tube pair
        ' defaults to 48.0 and 3.5.
        If FindValue("悬挑式拉杆钢管长", "") = -1 Then
            PrintLine(iFile, formatStr("48.0", 15, "#", True))    '拉杆钢管长
            PrintLine(iFile, formatStr("3.5", 15, "#", True))    '拉杆钢管宽
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式拉杆钢管长", "")), 15, "#", True))    '拉杆钢管长
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式拉杆钢管宽", "")), 15, "#", True))    '拉杆钢管宽
        End If

        If FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            PrintLine(iFile, formatStr("20.0", 15, "#", True))    '拉杆圆钢直径
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径", "")), 15, "#", True))    '拉杆圆钢直径
        End If
        ' A stored 2 is written as 3. Every other value passes through unchanged.
        If Val(getdata(FindValue("悬挑式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(iFile, formatStr(CStr(3), 15, "#", True))
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢丝绳卸荷计算", "")), 15, "#", True))    '钢丝绳卸荷计算
        End If

        Dim sVariable As String
        ' The parameter is one comma-separated string. An empty value is replaced by the built-in
        ' list before it is split.
        sVariable = getdata(FindValue("悬挑式荷载计算相关参数", ""))
        If sVariable = "" Then
            sVariable = "1,1,6,2,3,5,0.82,10,78900,5"
        End If
        ' GetSubStr is called with positions 1 through 9 and a comma separator, so nine lines come
        ' from the string. With the default list these are 1, 1, 6, 2, 3, 5, 0.82, 10 and 78900.
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 1, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 2, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 3, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 4, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 5, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 6, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 7, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 8, ","), 15, "#", True))
        PrintLine(iFile, formatStr(GetSubStr(sVariable, 9, ","), 15, "#", True))

        ' When the rope specification key is absent, both the specification and the tensile
        ' strength are written as 0.
        If FindValue("悬挑式钢丝绳规格型号", "") = -1 Then
            PrintLine(iFile, formatStr("0", 15, "#", True))
            PrintLine(iFile, formatStr("0", 15, "#", True))
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15, "#", True))
        End If
        ' The presence of the curing-days key decides the whole embedded-part block. When it is
        ' absent, fixed values are used, with the concrete value taken from yTable.GetFc for C30.
        If FindValue("预埋件混凝土养护天数", "") = -1 Then
            PrintLine(iFile, formatStr(CStr(yTable.GetFc("C30")), 15, "#", True))
            PrintLine(iFile, formatStr("14", 15, "#", True))
            PrintLine(iFile, formatStr("0", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("200", 15, "#", True))
            PrintLine(iFile, formatStr("20", 15, "#", True))
            PrintLine(iFile, formatStr("20", 15, "#", True))
            PrintLine(iFile, formatStr("20", 15, "#", True))
            PrintLine(iFile, formatStr("2", 15, "#", True))
            PrintLine(iFile, formatStr("2", 15, "#", True))
            PrintLine(iFile, formatStr("2", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("3", 15, "#", True))
            PrintLine(iFile, formatStr("100", 15, "#", True))
            PrintLine(iFile, formatStr("100", 15, "#", True))
            PrintLine(iFile, formatStr("100", 15, "#", True))
            PrintLine(iFile, formatStr("150", 15, "#", True))
            PrintLine(iFile, formatStr("150", 15, "#", True))
            PrintLine(iFile, formatStr("150", 15, "#", True))
        Else
            ' The concrete grade text is first converted through yTable.GetFc, and the number it
            ' returns is written, not the grade text itself.
            PrintLine(iFile, formatStr(CStr(yTable.GetFc(getdata(FindValue("预埋件混凝土强度等级", "")))), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件混凝土养护天数", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚筋级别", "")), 15, "#", True))
            ' The groups follow in order: the plate dimensions, then the bar diameters, layer
            ' counts, row spacings and layer spacings. Each group has three keys, the plain one,
            ' the x one and the s one.
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高1", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高2", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高3", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高x1", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高x2", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高x3", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高s1", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高s2", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚板的厚宽高s3", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的直径", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的直径x", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的直径s", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层数", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层数x", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层数s", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的排距", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的排距x", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的排距s", "")), 15, "#", True))

            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层距", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层距x", "")), 15, "#", True))
            PrintLine(iFile, formatStr(getdata(FindValue("预埋件锚固钢筋的层距s", "")), 15, "#", True))
        End If

        ' The rope coefficient defaults to 8.0 when its key is absent.
        If FindValue("悬挑式钢丝绳系数", "") = -1 Then
            PrintLine(iFile, formatStr("8.0", 15, "#", True))
        Else
            PrintLine(iFile, formatStr(getdata(FindValue("悬挑式钢丝绳系数", "")), 15, "#", True))    '钢丝绳系数
        End If
        ' The file is closed before Exit Function, so a successful save returns True with the file
        ' handle released.
        FileClose(iFile)

        Exit Function
errHandle:
        ' The file is closed only if FreeFile already ran. An error raised before that point just
        ' shows the message.
        If iFile <> 0 Then FileClose(iFile)
        ' Err.Description is shown as it is, and the method then returns False to the caller.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
    End Function
End Class
