Imports DevExpress.XtraEditors
Imports PMAutoProjectTool.ExcelHelper
Imports PMAutoProjectTool.word
Imports PMAutoProjectTool
Imports UniteText.SpreadSheet
Imports Xceed.Words.NET
Imports Xceed.Document.NET

Partial Public Class frmXuanTiaoJSJ
    Inherits SGJSnet.BaseForm


    '将数据保存到文件
    Private Function SaveDataToFile() As Boolean

        ' Any runtime error from here on jumps to the err label, which closes the file if one was
        ' opened, shows the error text and makes the function return False.
        On Error GoTo err
        ' The % suffix makes all three Integer; iFileNo stays 0 until FreeFile runs, and the error
        ' handler relies on that to know whether a file needs closing.
        Dim iFileNo%, iTemp%, itemp2%
        Dim m_strPath As String
        ' An empty path means no CFG folder was found; the data file name is appended to this path
        ' with no separator added.
        m_strPath = getCFGPath()
        If m_strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            ' The return value has not been set yet, so leaving here returns the Boolean default,
            ' False, and no file is created.
            Exit Function
        End If
        ' Success is assumed from this point; only the error handler sets it back to False.
        SaveDataToFile = True
        iFileNo = FreeFile()
        ' OpenMode.Output creates the file or truncates an existing one, so each save rewrites the
        ' whole file from scratch.
        FileOpen(iFileNo, m_strPath & "CAL_TXUANTIAO.DAT", OpenMode.Output)

        ' Every record below is one unlabeled line passed through formatStr with the same width 15
        ' and "#" argument, so a value's meaning is its position; adding, removing or reordering a
        ' PrintLine shifts every later record. For Shanghai projects the first record is the fixed
        ' code 9 instead of the user's code choice.
        If mblnShangHai = True Then  '判断是否是上海项目
            PrintLine(iFileNo, formatStr("9", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式规范选择", "")), 15, "#", True))
        End If
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式结构重要性系数", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("拉环个数或螺栓对数", "")), 15, "#", True))
        ' The two fixed "1" records hold their positions in the sequence regardless of user input.
        PrintLine(iFileNo, formatStr("1", 15, "#", True))
        PrintLine(iFileNo, formatStr("1", 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式楼板厚度", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式保护层厚度", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢管类型", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式立杆的纵距", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式立杆的横距", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式步距", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式单双排脚手架类型", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式连墙件布置", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式脚手架搭设高度", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式小横杆上大横杆根数", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式是否计算风载", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式基本风压", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式地面粗糙度类别", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式脚手架类型", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式风荷载体型系数", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式脚手板类型", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式脚手板自重标准值", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式栏杆档板类型", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式栏杆脚手板标准值", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式安全网自重标准值", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式均布荷载标准值", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式同时施工层数", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式横向水平杆外伸长度", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式横杆布置", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式墙支点计算条件", "")), 15, "#", True))
        ' When the combo box is on any entry other than the first, the anchorage length is written
        ' as 0 instead of the stored value; either way exactly one record is written.
        If ComboBoxEdit6.SelectedIndex <> 0 Then
            PrintLine(iFileNo, formatStr("0", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式水平支撑梁锚固长度", "")), 15, "#", True))
        End If

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式水平支撑梁悬挑长度", "")), 15, "#", True))
        ' Three more fixed "1" records that keep later positions aligned.
        PrintLine(iFileNo, formatStr("1", 15, "#", True))
        PrintLine(iFileNo, formatStr("1", 15, "#", True))
        PrintLine(iFileNo, formatStr("1", 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式第一道支撑与墙的距离", "")), 15, "#", True))

        ' Both flags are converted to Integer here, so a stored value such as "1" compares equal
        ' to 1 below.
        iTemp = getdata(FindValue("悬挑式上部是否布置钢绳", ""))
        itemp2 = getdata(FindValue("悬挑式钢丝绳是否参与计算", ""))
        ' A 1 is written only when a rope is both placed on top and included in the calculation;
        ' any other combination writes 0.
        If iTemp = 1 And itemp2 = 1 Then
            PrintLine(iFileNo, formatStr("1", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr("0", 15, "#", True))
        End If

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式下部是否布置支杆", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式支撑间距", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式支撑数量", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式上部拉绳点与墙支点的距离", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式下部支点与墙支点的距离", "")), 15, "#", True))

        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式上部是否钢绳平行", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式下部是否支杆平行", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式连墙件类型", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式阳台作为锚固长度", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式连接螺栓直径", "")), 15, "#", True))
        PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式楼板混凝土号", "")), 15, "#", True))

        ' The main beam model number is coded by section kind: kind 1 writes the model as stored,
        ' kind 2 adds 100 and kind 0 adds 200, e.g. model 16 of kind 2 becomes 116. A kind outside
        ' 0 to 2 writes no record at all.
        Select Case Val(getdata(FindValue("悬挑式截面特征", "")))
            Case 1
                PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式工字钢型号", "")), 15, "#", True))
            Case 2
                PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 100, 15, "#", True))
            Case 0
                PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式工字钢型号", ""))) + 200, 15, "#", True))
        End Select

        ' Either branch writes two records: with sign 20 they are the coded secondary beam model
        ' (same +100/+200 scheme as the main beam) and the spacing multiple, otherwise both are
        ' the fixed value 1.
        If m_glngSign = 20 Then
            Select Case Val(getdata(FindValue("悬挑式次梁截面特征", "")))
                Case 1
                    PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式次梁工字钢型号", "")), 15, "#", True))
                Case 2
                    PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 100, 15, "#", True))
                Case 0
                    PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式次梁工字钢型号", ""))) + 200, 15, "#", True))
            End Select
            PrintLine(iFileNo, formatStr(getdata(FindValue("主梁间距几倍于立杆间距", "")), 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr("1", 15, "#", True))
            PrintLine(iFileNo, formatStr("1", 15, "#", True))
        End If

        ' FindValue returning -1 is answered with a default, here the code 500. Otherwise the
        ' strut section kind picks the code: 0 writes the angle model as stored, 1 adds 600 to the
        ' channel model (channel 10 gives 610), 2 writes 500, 3 writes 550 and 4 adds 800 to the
        ' I-beam model.
        If FindValue("悬挑式截面类型", "") = -1 Then
            PrintLine(iFileNo, formatStr("500", 15, "#", True))
        Else
            Select Case Val(getdata(FindValue("悬挑式截面类型", "")))
                Case 0
                    PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式角钢型号", "")), 15, "#", True))

                Case 2
                    PrintLine(iFileNo, formatStr("500", 15, "#", True))

                Case 1
                    PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式槽钢型号", ""))) + 600, 15, "#", True))
                Case 3
                    PrintLine(iFileNo, formatStr("550", 15, "#", True))
                Case 4
                    PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式支杆工字钢型号", ""))) + 800, 15, "#", True))

            End Select

        End If



        ' Tube size always takes two records, the first and second tube dimensions, with 48.0 and
        ' 3.5 used when the key is missing.
        If FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(iFileNo, formatStr("48.0", 15, "#", True))
            PrintLine(iFileNo, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢管长", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢管宽", "")), 15, "#", True))
        End If

        ' One record for the round bar diameter, 20.0 when the key is missing.
        If FindValue("悬挑式圆钢直径", "") = -1 Then
            PrintLine(iFileNo, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式圆钢直径", "")), 15, "#", True))
        End If

        ' The tie rod uses a similar coding to the strut above but with its own mapping: missing
        ' key or kind 3 writes 501, kind 2 writes 500, kind 4 writes 550, kind 1 adds 600 to the
        ' channel model and kind 0 writes the angle model as stored.
        If FindValue("悬挑式拉杆截面类型", "") = -1 Then
            PrintLine(iFileNo, formatStr("501", 15, "#", True))
        Else
            Select Case Val(getdata(FindValue("悬挑式拉杆截面类型", "")))

                Case 0
                    PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式拉杆角钢型号", "")), 15, "#", True))
                Case 2
                    PrintLine(iFileNo, formatStr("500", 15, "#", True))
                Case 1
                    PrintLine(iFileNo, formatStr(Val(getdata(FindValue("悬挑式拉杆槽钢型号", ""))) + 600, 15, "#", True))
                Case 3
                    PrintLine(iFileNo, formatStr("501", 15, "#", True))
                Case 4
                    PrintLine(iFileNo, formatStr("550", 15, "#", True))
            End Select


        End If
        ' Tie rod tube size, again two records with 48.0 and 3.5 when the key is missing.
        If FindValue("悬挑式拉杆钢管长", "") = -1 Then
            PrintLine(iFileNo, formatStr("48.0", 15, "#", True))
            PrintLine(iFileNo, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式拉杆钢管长", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式拉杆钢管宽", "")), 15, "#", True))
        End If
        If FindValue("悬挑式拉杆圆钢直径", "") = -1 Then
            PrintLine(iFileNo, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径", "")), 15, "#", True))
        End If

        ' A stored unloading option of 2 is written as 3; every other value is written unchanged.
        If Val(getdata(FindValue("悬挑式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(iFileNo, formatStr(3, 15, "#", True))

        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢丝绳卸荷计算", "")), 15, "#", True))
        End If

        Dim str As String
        ' The load parameters are kept as one comma-separated string; when it is empty a ten-item
        ' default list is used instead.
        str = getdata(FindValue("悬挑式荷载计算相关参数", ""))
        If str = "" Then str = "1,1,6,2,3,5,0.82,10,78900,5"
        ' Items 1 to 10 of the list are written as ten separate records in list order, e.g. with
        ' the default list the seventh record is 0.82.
        PrintLine(iFileNo, formatStr(GetSubStr(str, 1, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 2, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 3, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 4, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 5, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 6, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 7, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 8, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 9, ","), 15, "#", True))
        PrintLine(iFileNo, formatStr(GetSubStr(str, 10, ","), 15, "#", True))

        ' Wire rope specification and nominal tensile strength always take two records, both 0
        ' when the specification key is missing.
        If (FindValue("悬挑式钢丝绳规格型号", "")) = -1 Then
            PrintLine(iFileNo, formatStr("0", 15, "#", True))
            PrintLine(iFileNo, formatStr("0", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度", "")), 15, "#", True))
        End If

        ' Whether the embedded-part block uses defaults or stored values is decided only by the
        ' curing-days key; the other embedded-part keys are read without their own check.
        If (FindValue("预埋件混凝土养护天数", "")) = -1 Then
            ' The concrete grade is passed through yTable.GetFc rather than written as text; C30
            ' is used when the key is missing.
            PrintLine(iFileNo, formatStr(yTable.GetFc("C30"), 15, "#", True))
            PrintLine(iFileNo, formatStr("14", 15, "#", True))
            PrintLine(iFileNo, formatStr("0", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))

            ' Plate dimensions and anchor bar settings come in groups of three, one plain, one
            ' with suffix x and one with suffix s in the stored branch, and the defaults here
            ' follow the same grouping.
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("200", 15, "#", True))
            PrintLine(iFileNo, formatStr("20", 15, "#", True))
            PrintLine(iFileNo, formatStr("20", 15, "#", True))
            PrintLine(iFileNo, formatStr("20", 15, "#", True))
            PrintLine(iFileNo, formatStr("2", 15, "#", True))
            PrintLine(iFileNo, formatStr("2", 15, "#", True))
            PrintLine(iFileNo, formatStr("2", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))
            PrintLine(iFileNo, formatStr("3", 15, "#", True))
            PrintLine(iFileNo, formatStr("100", 15, "#", True))
            PrintLine(iFileNo, formatStr("100", 15, "#", True))
            PrintLine(iFileNo, formatStr("100", 15, "#", True))
            PrintLine(iFileNo, formatStr("150", 15, "#", True))
            PrintLine(iFileNo, formatStr("150", 15, "#", True))
            PrintLine(iFileNo, formatStr("150", 15, "#", True))
        Else
            ' The stored grade string is looked up through yTable.GetFc in the same way as the C30
            ' default above.
            PrintLine(iFileNo, formatStr(yTable.GetFc(getdata(FindValue("预埋件混凝土强度等级", ""))), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件混凝土养护天数", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚筋级别", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高1", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高2", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高3", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高x1", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高x2", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高x3", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高s1", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高s2", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚板的厚宽高s3", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的直径", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的直径x", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的直径s", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层数", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层数x", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层数s", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的排距", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的排距x", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的排距s", "")), 15, "#", True))

            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层距", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层距x", "")), 15, "#", True))
            PrintLine(iFileNo, formatStr(getdata(FindValue("预埋件锚固钢筋的层距s", "")), 15, "#", True))

        End If
        ' The last record is the wire rope coefficient, 8.0 when the key is missing.
        If FindValue("悬挑式钢丝绳系数", "") = -1 Then
            PrintLine(iFileNo, formatStr("8.0", 15, "#", True))
        Else
            PrintLine(iFileNo, formatStr(getdata(FindValue("悬挑式钢丝绳系数", "")), 15, "#", True))
        End If

        ' The file is closed before leaving so the data is flushed, and Exit Function keeps the
        ' success path from falling into the error handler.
        FileClose(iFileNo)
        Exit Function
err:
        ' Closing only when a file number was obtained avoids a second error when the failure
        ' happened before FreeFile ran.
        If iFileNo <> 0 Then FileClose(iFileNo)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        ' False tells the caller the data file is missing or incomplete and should not be used.
        SaveDataToFile = False
    End Function


End Class
