' Builds the cantilever calculation input file CAL_TXUANTIAO.DAT from the form's keyed data store.
' Most lines take a key through Data.FindValue and Data.getdata, then formatStr, and write the
' result, so the order of the PrintLine calls is the record layout. Form state (mblnShangHai,
' ComboBoxEdit6, m_glngSign) can force a line to a fixed value. Section choices are folded into
' model numbers by adding offsets, and keys absent from the store fall back to fixed defaults. The
' configuration folder from getCFGPath must exist first. The file is then opened, written from top
' to bottom and closed in one call, and runtime errors go to a handler that closes it and reports
' failure.
Partial Public Class frmPanKouXT2021

    ' This form's file writer is not among its pieces. Both 2021 disc-lock cantilever forms run
    ' JS.exe PKXUANT on CAL_TXUANTIAO.DAT, so this is the writer of frmDbPanKouXT2021.
    ''' <summary>
    ''' Writes CAL_TXUANTIAO.DAT with one value per line, padded to width 15. The engine reads
    ''' values by position, so lines must not be added, removed or reordered. Returns True after a
    ''' full write and False on a missing CFG path or any runtime error.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to OkError, which shows a message box and returns
        ' False; this covers a failed FileOpen or a CInt on non-numeric text.
        On Error GoTo OkError

        Dim F As String
        ' The file name is appended straight to this path, so the returned folder must already end
        ' with a path separator. An empty result means no configuration is installed, and the
        ' function exits with its default False before any file is touched.
        F = getCFGPath()
        If F = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If
        ' Set before writing so that the normal Exit Function returns True; the error handler
        ' later overwrites it with False.
        SaveDataToFile = True

        Dim FS As Integer
        Dim nmy As Integer, nzc As Integer
        ' FS stays 0 until FreeFile assigns a number, and the handler uses that to decide whether
        ' there is a file number to close.
        FS = FreeFile()

        ' Output mode creates the file or empties an existing one, so a failed run leaves only the
        ' lines written before the error.
        FileOpen(FS, F & "CAL_TXUANTIAO.DAT", OpenMode.Output)
        ' With mblnShangHai set, the first line is the fixed code 9 whatever the stored code
        ' selection is; otherwise the stored selection is written.
        If mblnShangHai = True Then
            PrintLine(FS, formatStr("9", 15))
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式规范选择", "")), 15))
        End If

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式结构重要性系数", "")), 15)) '结构重要性系数
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")), 15)) '承载力设计值调整系数
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数", "")), 15))  '钢管强度折减系数

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("拉环个数或螺栓对数", "")), 15))  '拉环个数或螺栓对数
        ' These two positions are written as 1 unconditionally, whatever the form shows.
        PrintLine(FS, formatStr("1", 15)) '悬挑式下部是否计算预埋件
        PrintLine(FS, formatStr("1", 15)) '悬挑式横向钢梁计算部位

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式楼板厚度", "")), 15)) '悬挑式楼板的厚度
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式保护层厚度", "")), 15)) '悬挑式保护层的厚度

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")), 15))   '盘扣式立杆钢管直径
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")), 15))   '盘扣式立杆钢管壁厚

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")), 15))   '盘扣式水平杆钢管直径
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")), 15))   '盘扣式水平杆钢管壁厚
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式立杆钢管材质", "")), 15))   '盘扣式立杆钢管材质
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式水平杆钢管材质", "")), 15))   '盘扣式水平杆钢管材质
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式自定义架体自重选择", "")), 15))   '盘扣式自定义架体自重选择
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("盘扣式立杆每米结构自重标准值", "")), 15))   '盘扣式立杆每米结构自重标准值

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式立杆的纵距数值", "")), 15)) '悬挑式立杆的纵距数值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式立杆的横距数值", "")), 15)) '悬挑式立杆的横距数值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式步距数值", "")), 15)) '悬挑式步距数值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式连墙件布置", "")), 15))   '悬挑式连墙件布置
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式脚手架搭设高度", "")), 15))   '悬挑式脚手架搭设高度


        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式是否计算风载", "")), 15)) '悬挑式是否计算风载
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式基本风压", "")), 15)) '悬挑式基本风压
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式地面粗糙度类别", "")), 15)) '悬挑式地面粗糙度类别
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式脚手架类型", "")), 15)) '悬挑式脚手架类型
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式风荷载高度变化系数", "")), 15)) '悬挑式风荷载高度变化系数
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式风荷载体型系数", "")), 15)) '悬挑式风荷载体型系数

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式脚手板类型", "")), 15)) '悬挑式脚手板类型
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式脚手板自重标准值", "")), 15)) '悬挑式脚手板自重标准值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式栏杆档板类型", "")), 15)) '悬挑式栏杆档板类型
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式栏杆脚手板标准值", "")), 15)) '悬挑式栏杆脚手板标准值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式安全网自重标准值", "")), 15)) '悬挑式安全网自重标准值
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式脚手板的铺设层数", "")), 15)) '悬挑式脚手板的铺设层数
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式均布荷载标准值", "")), 15)) '悬挑式均布荷载标准值

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式同时施工层数", "")), 15)) '悬挑式同时施工层数
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式横向水平杆外伸长度", "")), 15)) '悬挑式横向水平杆外伸长度
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式墙支点计算条件", "")), 15)) '悬挑式墙支点计算条件
        ' Any ComboBoxEdit6 selection other than the first writes 0 in place of the stored
        ' anchorage length. The line is still written, so later positions do not move.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(FS, formatStr("0", 15)) '悬挑式水平支撑梁锚固长度
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固长度", "")), 15)) '悬挑式水平支撑梁锚固长度
        End If

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式水平支撑梁悬挑长度", "")), 15)) '悬挑式水平支撑梁悬挑长度
        ' Three fixed 1 values fill the positions for upper support spacing, upper support count
        ' and outer anchor point count.
        PrintLine(FS, formatStr("1", 15)) '悬挑式上层支撑梁间距
        PrintLine(FS, formatStr("1", 15)) '悬挑式上层支撑个数
        PrintLine(FS, formatStr("1", 15)) '悬挑式梁外锚固点个数

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式第一道支撑与墙的距离", "")), 15)) '悬挑式第一道支撑与墙的距离

        ' CInt throws on empty or non-numeric text, which sends control to OkError and leaves the
        ' file incomplete.
        nmy = CInt(Data.getdata(Data.FindValue("悬挑式上部是否布置钢绳", "")))
        nzc = CInt(Data.getdata(Data.FindValue("悬挑式钢丝绳是否参与计算", "")))
        ' One line stands for both flags. It is 1 only when the upper wire rope is placed (nmy =
        ' 1) and also counted in the calculation (nzc = 1); for example, nmy = 1 and nzc = 0
        ' writes 0.
        If nmy = 1 And nzc = 1 Then
            PrintLine(FS, formatStr("1", 15))
        Else
            PrintLine(FS, formatStr("0", 15)) '悬挑式上部是否布置钢绳
        End If
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式下部是否布置支杆", "")), 15)) '悬挑式下部是否布置支杆
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式支撑间距", "")), 15)) '悬挑式支撑间距
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式支撑数量", "")), 15)) '悬挑式支撑数量
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15)) '悬挑式上部拉绳点与墙支点的距离
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式下部支点与墙支点的距离", "")), 15)) '悬挑式下部支点与墙支点的距离

        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式上部是否钢绳平行", "")), 15)) '悬挑式上部是否钢绳平行
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式下部是否支杆平行", "")), 15)) '悬挑式下部是否支杆平行
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式连墙件类型", "")), 15)) '悬挑式连墙件类型
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式阳台作为锚固长度", "")), 15)) '悬挑式阳台作为锚固长度
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式连接螺栓直径", "")), 15)) '悬挑式连接螺栓直径
        PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式楼板混凝土号", "")), 15)) '悬挑式楼板混凝土号

        Dim amm As Double
        ' Val reads the leading number and returns 0 for text that does not start with one, so an
        ' empty section setting selects the +200 branch below.
        amm = Val(Data.getdata(Data.FindValue("悬挑式截面特征", "")))
        ' The section type is folded into the model number. A value of 1 writes the stored model
        ' unchanged, 2 adds 100 and 0 adds 200, so model 16 becomes 16, 116 or 216. Only these
        ' three values write a line here.
        If amm = 1 Then
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式工字钢型号", "")), 15)) '悬挑式工字钢型号
        ElseIf amm = 2 Then
            PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式工字钢型号", ""))) + 100, 15)) '悬挑式槽钢型号(如选槽钢，型号加100)
        ElseIf amm = 0 Then
            PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式工字钢型号", ""))) + 200, 15)) '悬挑式钢管型号(如选钢管，型号加200)
        End If

        ' When m_glngSign is 20, this writes the secondary beam model with the same 1/2/0 offsets,
        ' then the main beam spacing multiple. Any other value fills the same two positions with
        ' 1.
        If m_glngSign = 20 Then
            amm = Val(Data.getdata(Data.FindValue("悬挑式次梁截面特征", "")))
            If amm = 1 Then
                PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式次梁工字钢型号", "")), 15)) '悬挑式工字钢型号
            ElseIf amm = 2 Then
                PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式次梁工字钢型号", ""))) + 100, 15)) '悬挑式槽钢型号(如选槽钢，型号加100)
            ElseIf amm = 0 Then
                PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式次梁工字钢型号", ""))) + 200, 15)) '悬挑式钢管型号(如选钢管，型号加200)
            End If
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("主梁间距几倍于立杆间距", "")), 15))
        Else
            PrintLine(FS, formatStr("1", 15))
            PrintLine(FS, formatStr("1", 15))
        End If

        ' A FindValue result of -1 is taken to mean the key is absent, and a fixed code is written
        ' in place of a stored one. The same test guards each optional block below.
        If Data.FindValue("悬挑式截面类型", "") = -1 Then
            PrintLine(FS, formatStr("500", 15))
        Else
            amm = Val(Data.getdata(Data.FindValue("悬挑式截面类型", "")))
            ' Strut section codes work as follows. 0 writes the angle model as stored, 1 writes
            ' channel model + 600 (10 gives 610) and 4 writes I-beam model + 800 (16 gives 816). 2
            ' and 3 write the fixed codes 500 and 550.
            If amm = 0 Then '角钢
                PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式角钢型号", "")), 15))
            ElseIf amm = 2 Then
                PrintLine(FS, formatStr("500", 15))
            ElseIf amm = 1 Then '槽钢
                PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式槽钢型号", ""))) + 600, 15))
            ElseIf amm = 3 Then
                PrintLine(FS, formatStr("550", 15))
            ElseIf amm = 4 Then
                PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式支杆工字钢型号", ""))) + 800, 15))
            End If
        End If

        ' The length key alone decides both lines. When it is absent, 48.0 and 3.5 fill the length
        ' and width positions.
        If Data.FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(FS, formatStr("48.0", 15)) '悬挑式钢管截面长
            PrintLine(FS, formatStr("3.5", 15))
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢管长", "")), 15)) '悬挑式钢管截面长
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢管宽", "")), 15)) '悬挑式钢管截面宽
        End If

        If Data.FindValue("悬挑式圆钢直径", "") = -1 Then
            PrintLine(FS, formatStr("20.0", 15)) '悬挑式圆钢直径
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式圆钢直径", "")), 15)) '悬挑式圆钢直径
        End If
        '拉杆----------------------------
        If Data.FindValue("悬挑式拉杆截面类型", "") = -1 Then
            ' An absent tie rod section key writes 501, not the 500 used for an absent strut
            ' section.
            PrintLine(FS, formatStr("501", 15))
        Else
            ' Tie rod codes differ from the strut mapping above: 3 gives 501, 2 gives 500 and 4
            ' gives 550. So the two blocks cannot share one mapping without changing the file.
            amm = Val(Data.getdata(Data.FindValue("悬挑式拉杆截面类型", "")))
            If amm = 0 Then '角钢
                PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式拉杆角钢型号", "")), 15))
            ElseIf amm = 2 Then
                PrintLine(FS, formatStr("500", 15))
            ElseIf amm = 1 Then '槽钢
                PrintLine(FS, formatStr(Val(Data.getdata(Data.FindValue("悬挑式拉杆槽钢型号", ""))) + 600, 15))
            ElseIf amm = 3 Then
                PrintLine(FS, formatStr("501", 15))
            ElseIf amm = 4 Then
                PrintLine(FS, formatStr("550", 15))
            End If
        End If

        ' This follows the same rule as the strut pipe: the length key alone decides between the
        ' two stored values and the 48.0 and 3.5 defaults.
        If Data.FindValue("悬挑式拉杆钢管长", "") = -1 Then
            PrintLine(FS, formatStr("48.0", 15)) '悬挑式拉杆钢管截面长
            PrintLine(FS, formatStr("3.5", 15))
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式拉杆钢管长", "")), 15)) '悬挑式拉杆钢管截面长
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式拉杆钢管宽", "")), 15)) '悬挑式拉杆钢管截面宽
        End If

        ' An absent tie rod round bar key writes a diameter of 20.0, matching the strut round bar
        ' default.
        If Data.FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            PrintLine(FS, formatStr("20.0", 15))
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式拉杆圆钢直径", "")), 15))
        End If

        ' A stored calculation type of 2 is written as 3, and every other stored value passes
        ' through unchanged.
        If Val(Data.getdata(Data.FindValue("悬挑式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(FS, formatStr(3, 15)) '悬挑式钢丝绳计算类型
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢丝绳卸荷计算", "")), 15)) '悬挑式钢丝绳计算类型
        End If

        Dim zzzz As String
        ' The stored setting is one comma-separated string, and a fixed default list replaces it
        ' when it is empty. The pieces GetSubStr returns for indices 1 to 9 are written one per
        ' line in that order.
        zzzz = Data.getdata(Data.FindValue("悬挑式荷载计算相关参数", ""))
        If zzzz = "" Then zzzz = "1,1,6,2,3,5,0.82,10,78900,5"
        PrintLine(FS, formatStr(GetSubStr(zzzz, 1, ","), 15)) '悬挑式荷载分项系数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 2, ","), 15)) '悬挑式腐蚀系数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 3, ","), 15)) '悬挑式钢丝绳绳夹的个数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 4, ","), 15)) '悬挑式钢丝绳系数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 5, ","), 15)) '悬挑式钢丝绳吊索夹角
        PrintLine(FS, formatStr(GetSubStr(zzzz, 6, ","), 15)) '悬挑式花篮螺栓荷载分项系数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 7, ","), 15)) '悬挑式钢丝绳分项系数
        PrintLine(FS, formatStr(GetSubStr(zzzz, 8, ","), 15)) '悬挑式指定固定轮轴销钉的容许抗剪强度
        PrintLine(FS, formatStr(GetSubStr(zzzz, 9, ","), 15)) '悬挑式固定轮轴销钉直径

        ' Without a wire rope model key, 0 is written for both the model and its nominal tensile
        ' strength.
        If Data.FindValue("悬挑式钢丝绳规格型号", "") = -1 Then
            PrintLine(FS, formatStr("0", 15))
            PrintLine(FS, formatStr("0", 15))
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢丝绳规格型号", "")), 15)) '悬挑式钢丝绳型号
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15)) '悬挑式钢丝绳公称抗拉强度
        End If


        ' The curing-days key alone decides the whole embedded-part block. When it is absent,
        ' fixed defaults are written, and the concrete value still comes from yTable.GetFc for
        ' grade C30 rather than being written as text.
        If Data.FindValue("预埋件混凝土养护天数", "") = -1 Then
            PrintLine(FS, formatStr(yTable.GetFc("C30"), 15)) '预埋件混凝土强度等级
            PrintLine(FS, formatStr("14", 15)) '预埋件混凝土养护天数
            PrintLine(FS, formatStr("0", 15)) '预埋件锚筋钢号
            PrintLine(FS, formatStr("3", 15)) '预埋件锚板的厚宽高1   
            PrintLine(FS, formatStr("200", 15)) '预埋件锚板的厚宽高2
            PrintLine(FS, formatStr("200", 15)) '预埋件锚板的厚宽高3
            PrintLine(FS, formatStr("3", 15))   '预埋件锚板的厚宽高x1
            PrintLine(FS, formatStr("200", 15))  '预埋件锚板的厚宽高x2
            PrintLine(FS, formatStr("200", 15))  '预埋件锚板的厚宽高x3
            PrintLine(FS, formatStr("3", 15))    '预埋件锚板的厚宽高s1
            PrintLine(FS, formatStr("200", 15))   '预埋件锚板的厚宽高s2
            PrintLine(FS, formatStr("200", 15))   '预埋件锚板的厚宽高s3
            PrintLine(FS, formatStr("20", 15))  '预埋件锚固钢筋的直径
            PrintLine(FS, formatStr("20", 15))  '预埋件锚固钢筋的直径x
            PrintLine(FS, formatStr("20", 15))  '预埋件锚固钢筋的直径s
            PrintLine(FS, formatStr("2", 15))   '预埋件锚固钢筋的层数
            PrintLine(FS, formatStr("2", 15))   '预埋件锚固钢筋的层数x
            PrintLine(FS, formatStr("2", 15))   '预埋件锚固钢筋的层数s
            PrintLine(FS, formatStr("3", 15))   '预埋件锚固钢筋的排距
            PrintLine(FS, formatStr("3", 15))   '预埋件锚固钢筋的排距x
            PrintLine(FS, formatStr("3", 15))    '预埋件锚固钢筋的排距s
            PrintLine(FS, formatStr("100", 15)) '预埋件锚固钢筋的层距
            PrintLine(FS, formatStr("100", 15)) '预埋件锚固钢筋的层距x
            PrintLine(FS, formatStr("100", 15))  '预埋件锚固钢筋的层距s

            ' The default branch ends with three anchor bar lengths of 150, one each for the
            ' plain, x and s positions.
            PrintLine(FS, formatStr("150", 15)) '预埋件锚板的锚筋长度
            PrintLine(FS, formatStr("150", 15)) '预埋件锚板的锚筋长度x
            PrintLine(FS, formatStr("150", 15))  '预埋件锚板的锚筋长度s
        Else
            ' The stored concrete grade is passed through yTable.GetFc, and the file holds its
            ' result at this position, not the grade label.
            PrintLine(FS, formatStr(yTable.GetFc(Data.getdata(Data.FindValue("预埋件混凝土强度等级", ""))), 15)) '预埋件混凝土强度等级
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件混凝土养护天数", "")), 15)) '预埋件混凝土养护天数
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚筋级别", "")), 15))  '预埋件锚筋钢号
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高1", "")), 15)) '预埋件锚板的厚宽高1
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高2", "")), 15))  '预埋件锚板的厚宽高2
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高3", "")), 15))  '预埋件锚板的厚宽高3
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高x1", "")), 15))  '预埋件锚板的厚宽高x1
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高x2", "")), 15))  '预埋件锚板的厚宽高x2
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高x3", "")), 15))  '预埋件锚板的厚宽高x3
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高s1", "")), 15))  '预埋件锚板的厚宽高s1
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高s2", "")), 15))  '预埋件锚板的厚宽高s2
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚板的厚宽高s3", "")), 15))  '预埋件锚板的厚宽高s3
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的直径", "")), 15)) '预埋件锚固钢筋的直径
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的直径x", "")), 15)) '预埋件锚固钢筋的直径x
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的直径s", "")), 15)) '预埋件锚固钢筋的直径s
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层数", "")), 15))   '预埋件锚固钢筋的层数
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层数x", "")), 15))   '预埋件锚固钢筋的层数x
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层数s", "")), 15))   '预埋件锚固钢筋的层数s
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的排距", "")), 15))   '预埋件锚固钢筋的排距
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的排距x", "")), 15))   '预埋件锚固钢筋的排距x
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的排距s", "")), 15))   '预埋件锚固钢筋的排距s
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层距", "")), 15)) '预埋件锚固钢筋的层距
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层距x", "")), 15)) '预埋件锚固钢筋的层距x
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("预埋件锚固钢筋的层距s", "")), 15)) '预埋件锚固钢筋的层距s

        End If


        ' An absent wire rope coefficient key writes 8.0. This is the final line of the file.
        If Data.FindValue("悬挑式钢丝绳系数", "") = -1 Then
            PrintLine(FS, formatStr("8.0", 15)) '钢丝绳系数
        Else
            PrintLine(FS, formatStr(Data.getdata(Data.FindValue("悬挑式钢丝绳系数", "")), 15)) '钢丝绳系数
        End If

        FileClose(FS)
        ' Exit Function keeps the success path from falling into the handler, so the True set
        ' earlier is returned.
        Exit Function
OkError:
        ' The file number is closed only if FreeFile has already assigned one. The error text is
        ' then shown and False returned.
        If FS <> 0 Then FileClose(FS)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
    End Function

End Class
