' Writes the cantilever scaffold inputs to CAL_TXUANTIAO.DAT under the CFG path, one value per
' line, using getdata on each FindValue result. It also runs the scheme drawing and shows the
' picture it produces. The data file holds no field names, so its meaning rests on the order and
' number of its lines. Each fixed-value fallback below writes as many lines as the lookup it
' replaces. DealTu calls UpdateData(True, Me) and WriteProFile, starts a drawing tool through
' SuperShell, and then LoadOnePic shows the WMF named after the project.
Imports System.IO

Partial Public Class frmXuanTiaoJSJ_FA
    Inherits BaseForm

    ''' <summary>
    ''' Returns True once every line is written. It returns False, after showing a message box, when
    ''' no CFG path is found or when any runtime error is caught.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to ERR_HANDLE, which closes an open file and
        ' reports failure.
        On Error GoTo ERR_HANDLE

        ' The file name is appended with no separator, so getCFGPath must return a path that
        ' already ends in one. An empty path stops the method before any file is opened.
        Dim strCFGPath As String = getCFGPath()
        If strCFGPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing starts, so the error handler is the only place
        ' a started write turns into False.
        SaveDataToFile = True

        Dim fn As Integer
        ' fn stays 0 until FreeFile assigns a free file number here. The handler relies on that 0
        ' to decide whether there is a file to close.
        fn = FreeFile()
        ' OpenMode.Output creates the file or truncates an existing one, so each save replaces the
        ' previous contents completely.
        FileOpen(fn, strCFGPath + "CAL_TXUANTIAO.DAT", OpenMode.Output)

        'fang an bu zhou
        '---- 导入悬挑式钢管类型、悬挑式立杆的纵距、悬挑式立杆的横距、 
        '   悬挑式步距、悬挑式单双排脚手架类型、悬挑式连墙件布置、悬挑式脚手架搭设高度、
        '   悬挑式小横杆上大横杆根数、悬挑式是否计算风载、悬挑式基本风压、悬挑式地面粗糙度类别、
        '   悬挑式脚手架类型、悬挑式风荷载高度变化系数、悬挑式风荷载体型系数、悬挑式脚手板类型、
        '   悬挑式脚手板自重标准值、悬挑式栏杆档板类型、悬挑式栏杆脚手板标准值、悬挑式安全网自重标准值、
        '   悬挑式脚手板的铺设层数、悬挑式均布荷载标准值、悬挑式同时施工层数、悬挑式横向水平杆外伸长度、
        '   悬挑式横杆布置、悬挑式墙支点计算条件----

        '输出悬挑式钢管类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢管类型", "")), 15, "#", True))

        '输出悬挑式立杆的纵距
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式立杆的纵距", "")), 15, "#", True))

        '输出悬挑式立杆的横距
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式立杆的横距", "")), 15, "#", True))

        '输出 悬挑式步距
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式步距", "")), 15, "#", True))

        '输出 悬挑式单双排脚手架类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式单双排脚手架类型", "")), 15, "#", True))

        '输出 悬挑式连墙件布置
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式连墙件布置", "")), 15, "#", True))

        '输出 悬挑式脚手架搭设高度
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式脚手架搭设高度", "")), 15, "#", True))

        '输出 悬挑式小横杆上大横杆根数
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式小横杆上大横杆根数", "")), 15, "#", True))

        '输出 悬挑式是否计算风载
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式是否计算风载", "")), 15, "#", True))

        '输出 悬挑式基本风压
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式基本风压", "")), 15, "#", True))

        '输出 悬挑式地面粗糙度类别
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式地面粗糙度类别", "")), 15, "#", True))

        '输出 悬挑式脚手架类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式脚手架类型", "")), 15, "#", True))

        '输出 悬挑式风荷载高度变化系数
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式风荷载高度变化系数", "")), 15, "#", True))

        '输出 悬挑式风荷载体型系数
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式风荷载体型系数", "")), 15, "#", True))

        '输出 悬挑式脚手板类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式脚手板类型", "")), 15, "#", True))

        '输出 悬挑式脚手板自重标准值
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式脚手板自重标准值", "")), 15, "#", True))

        '输出 悬挑式栏杆档板类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式栏杆档板类型", "")), 15, "#", True))

        '输出 悬挑式栏杆脚手板标准值
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式栏杆脚手板标准值", "")), 15, "#", True))

        '输出 悬挑式安全网自重标准值
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式安全网自重标准值", "")), 15, "#", True))

        '输出 悬挑式脚手板的铺设层数
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式脚手板的铺设层数", "")), 15, "#", True))

        '输出 悬挑式均布荷载标准值
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式均布荷载标准值", "")), 15, "#", True))

        '输出 悬挑式同时施工层数
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式同时施工层数", "")), 15, "#", True))

        '输出 悬挑式横向水平杆外伸长度
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式横向水平杆外伸长度", "")), 15, "#", True))

        '输出 悬挑式横杆布置
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式横杆布置", "")), 15, "#", True))

        '输出 悬挑式墙支点计算条件
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式墙支点计算条件", "")), 15, "#", True))

        '输出 悬挑式水平支撑梁锚固长度
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度", "")), 15, "#", True))


        '输出 悬挑式水平支撑梁悬挑长度
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度", "")), 15, "#", True))

        '输入 悬挑式截面积
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式截面积", "")), 15, "#", True))

        '输入 悬挑式截面贯性距
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式截面贯性距", "")), 15, "#", True))

        '输入 悬挑式截面模量
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式截面模量", "")), 15, "#", True))

        '输出 悬挑式第一道支撑与墙的距离
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离", "")), 15, "#", True))

        '输出 悬挑式上部是否布置钢绳
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式上部是否布置钢绳", "")), 15, "#", True))

        '输出 悬挑式下部是否布置支杆
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式下部是否布置支杆", "")), 15, "#", True))

        '输出 悬挑式支撑间距
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式支撑间距", "")), 15, "#", True))

        '输出 悬挑式支撑数量
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式支撑数量", "")), 15, "#", True))

        '输出 悬挑式上部拉绳点与墙支点的距离
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15, "#", True))

        '输出 悬挑式下部支点与墙支点的距离
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离", "")), 15, "#", True))

        '输出 悬挑式上部是否钢绳平行
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行", "")), 15, "#", True))

        '输出 悬挑式下部是否支杆平行
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式下部是否支杆平行", "")), 15, "#", True))

        '输出 悬挑式连墙件类型
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式连墙件类型", "")), 15, "#", True))

        '输出 悬挑式阳台作为锚固长度(只在锚固长度计算的时候有效)
        If glngSign = 19 Then
            ' The stored value is written only when glngSign is 19. Otherwise a fixed 1 holds this
            ' line's position.
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式阳台作为锚固长度", "")), 15, "#", True))
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If

        '输出 悬挑式连接螺栓直径
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式连接螺栓直径", "")), 15, "#", True))

        '输出 悬挑式楼板混凝土号
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式楼板混凝土号", "")), 15, "#", True))

        '输出 悬挑式工字钢型号
        Select Case Val(getdata(FindValue("悬挑式截面特征", "")))
            ' The section characteristic picks an offset for the numeric model: 1 writes the model
            ' as stored, 2 adds 100, and 0 adds 200. For example, model 20 becomes 20, 120 or 220.
            ' Any other value writes no line here.
            Case 1
                PrintLine(fn, formatStr(getdata(FindValue("悬挑式工字钢型号", "")), 15, "#", True))
            Case 2
                ' Val turns non-numeric text into 0, so such a model would be written as the bare
                ' offset, here 100.
                PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 100, 15, "#", True))
            Case 0
                PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 200, 15, "#", True))
        End Select

        '次梁
        If glngSign = 20 Then
            '输出 悬挑式次梁截面特征
            Select Case Val(getdata(FindValue("悬挑式次梁截面特征", "")))
                ' Applies the same offset rule as the main beam to the secondary-beam model, but
                ' only when glngSign is 20.
                Case 1
                    PrintLine(fn, formatStr(getdata(FindValue("悬挑式次梁工字钢型号", "")), 15, "#", True))
                Case 2
                    PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 100, 15, "#", True))
                Case 0
                    PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 200, 15, "#", True))
            End Select

            ' The spacing multiple is written directly after the secondary-beam model.
            PrintLine(fn, formatStr(getdata(FindValue("主梁间距几倍于立杆间距", "")), 15, "#", True))
        Else
            ' Two fixed 1s stand in for the secondary-beam model and the spacing multiple, keeping
            ' the line count of the glngSign 20 branch.
            PrintLine(fn, formatStr("1", 15, "#", True))
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If


        '输出 悬挑式截面类型
        If FindValue("悬挑式截面类型", "") = -1 Then
            ' A FindValue result of -1 falls back to code 500, the same value written for section
            ' type 1.
            PrintLine(fn, formatStr("500", 15, "#", True))
        Else
            ' Type 0 writes the angle model unchanged, 2 adds 600 to the channel model, and 4 adds
            ' 800 to the I-beam model. Types 1 and 3 write fixed codes. For example, channel model
            ' 16 becomes 616.
            Select Case Val(getdata(FindValue("悬挑式截面类型", "")))
                Case 0
                    PrintLine(fn, formatStr(getdata(FindValue("悬挑式角钢型号", "")), 15, "#", True))
                Case 1
                    PrintLine(fn, formatStr("500", 15, "#", True))
                Case 2
                    PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式槽钢型号", ""))) + 600, 15, "#", True))
                Case 3
                    PrintLine(fn, formatStr("550", 15, "#", True))
                Case 4
                    PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式支杆工字钢型号", ""))) + 800, 15, "#", True))
            End Select
        End If


        '输出 悬挑式钢管长
        If FindValue("悬挑式钢管长", "") = -1 Then
            ' When the length key is missing, 100.00 and 10.00 fill the two lines that otherwise
            ' hold length and width.
            PrintLine(fn, formatStr("100.00", 15, "#", True))
            PrintLine(fn, formatStr("10.00", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢管长", "")), 15, "#", True))

            '输出 悬挑式钢管宽
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢管宽", "")), 15, "#", True))
        End If


        '输出 悬挑式圆钢直径
        If FindValue("悬挑式圆钢直径", "") = -1 Then
            ' A missing diameter key writes 20.0 in its place.
            PrintLine(fn, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式圆钢直径", "")), 15, "#", True))
        End If

        '输出 悬挑式拉杆截面类型
        If FindValue("悬挑式拉杆截面类型", "") = -1 Then
            PrintLine(fn, formatStr("500", 15, "#", True))
        Else
            ' Follows the strut section mapping with its own fixed codes: 3 writes 501, 4 writes
            ' 550, and there is no I-beam case.
            Select Case Val(getdata(FindValue("悬挑式拉杆截面类型", "")))
                Case 0
                    PrintLine(fn, formatStr(getdata(FindValue("悬挑式拉杆角钢型号", "")), 15, "#", True))
                Case 1
                    PrintLine(fn, formatStr("500", 15, "#", True))
                Case 2
                    PrintLine(fn, formatStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号", ""))) + 600, 15, "#", True))
                Case 3
                    PrintLine(fn, formatStr("501", 15, "#", True))
                Case 4
                    PrintLine(fn, formatStr("550", 15, "#", True))
            End Select
        End If


        '输出 悬挑式拉杆钢管长
        If FindValue("悬挑式拉杆钢管长", "") = -1 Then
            ' The tie-rod pipe pair falls back to 48.0 and 3.5, again filling two lines.
            PrintLine(fn, formatStr("48.0", 15, "#", True))
            PrintLine(fn, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式拉杆钢管长", "")), 15, "#", True))

            '输出 悬挑式拉杆钢管宽
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式拉杆钢管宽", "")), 15, "#", True))
        End If


        '输出 悬挑式拉杆圆钢直径
        If FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            ' A missing tie-rod diameter key writes 20.0, as for the strut.
            PrintLine(fn, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径", "")), 15, "#", True))
        End If


        '输出 悬挑式钢丝绳卸荷计算
        PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢丝绳卸荷计算", "")), 15, "#", True))


        '输出 悬挑式荷载计算相关参数
        Dim strRDJSXGCS As String
        ' One stored value carries nine comma-separated load parameters. GetSubStr with indexes 1
        ' to 9 and delimiter "," writes each of them on its own line, in order.
        strRDJSXGCS = getdata(FindValue("悬挑式荷载计算相关参数", ""))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 1, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 2, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 3, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 4, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 5, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 6, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 7, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 8, ","), 15, "#", True))
        PrintLine(fn, formatStr(GetSubStr(strRDJSXGCS, 9, ","), 15, "#", True))


        '输出 悬挑式钢丝绳规格型号
        If FindValue("悬挑式钢丝绳规格型号", "") = -1 Then
            ' Two zeros stand in for the wire rope specification and its tensile strength when the
            ' specification key is missing.
            PrintLine(fn, formatStr("0", 15, "#", True))
            PrintLine(fn, formatStr("0", 15, "#", True))
        Else
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号", "")), 15, "#", True))

            '输出 悬挑式钢丝绳公称抗拉强度
            PrintLine(fn, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15, "#", True))
        End If


        ' Closing the file completes the write before True is returned.
        FileClose(fn)
        Exit Function

' Reached from any runtime error in the method. It shows Err.Description, closes the file only if
' FreeFile already ran, and returns False.
ERR_HANDLE:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        If fn <> 0 Then FileClose(fn)
        SaveDataToFile = False
    End Function


    ''' <summary>
    ''' lngSign, blnNew and strName go to WriteProFile together with m_JSJ_Type. A drawing is
    ''' attempted only when WriteProFile returns True.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        ' The form's values are passed through UpdateData(True, Me) before the project is written.
        UpdateData(True, Me)

        If WriteProFile(lngSign, blnNew, strName, m_JSJ_Type) Then
            '------------------------
            '         画图            '
            '------------------------
            Dim strTmp As String
            Dim blnCurrentResult As Boolean
            ' With gblnDrawWithAcad set, the command is empty for a new project and is the
            ' project's .dwg under strPath otherwise. Without it, FangAnTu.exe from the
            ' application folder runs with argument 20.
            If gblnDrawWithAcad Then
                If blnNew Then
                    strTmp = ""
                Else
                    strTmp = strPath & "\" & strName & ".dwg"
                End If
            Else
                strTmp = app.path & "\FangAnTu.exe 20"
            End If
            ' Starts the command in the work directory with a normal window and high priority. A
            ' False result shows an error and returns without loading the picture.
            blnCurrentResult = SuperShell(strTmp, getWorkPath & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS)
            If Not blnCurrentResult Then
                MsgBox("画图出错!!")
                Exit Sub
            End If

            ' The picture is looked up by the same strName that WriteProFile received.
            LoadOnePic(strName)
        End If
    End Sub

    Private Sub LoadOnePic(ByVal FileName As String)
        ' Shows strPath\FileName.wmf in the image control. When the file does not exist, the
        ' control is left unchanged and no error is raised.
        If File.Exists(strPath & "\" & FileName & ".wmf") Then _
            Me.AxImageShow1.ShowImage(strPath & "\" & FileName & ".wmf")
    End Sub

End Class
