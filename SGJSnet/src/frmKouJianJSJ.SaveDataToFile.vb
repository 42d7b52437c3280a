' Writes the fastener-type scaffold parameters to a fixed-layout data file and handles one combo
' box on the same form. SaveDataToFile reads each named value from Data through FindValue and
' getdata, passes it through formatStr with the same arguments, and writes it as its own line in
' CAL_TKOUJIAN.DAT under the path from getCFGPath. Values are identified only by their position,
' so the order of the PrintLine calls is the file format. CheckBox1 and CheckBox2 choose between
' stored values and fixed fallbacks, but every branch still writes exactly one line.
Imports DevExpress.XtraEditors
Partial Public Class frmKouJianJSJ
    Inherits BaseForm


    Private Sub ComboBoxEdit14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        ' Index 0 gives 0.16 and indexes 1 and 2 give 0.17; any other index leaves the text
        ' unchanged.
        Select Case ComboBoxEdit14.SelectedIndex

            Case 0
                ' The numeric literal is converted to a string when it is assigned to Text.
                PopupContainerEdit2.Text = 0.16


            Case 1, 2
                PopupContainerEdit2.Text = 0.17

        End Select
        ' Closes the popup after every selection, including ones that change nothing.
        PopupContainerEdit2.ClosePopup()
    End Sub


    ''' <summary>
    ''' Returns True once all lines are written, and False if the CFG path is empty or any runtime
    ''' error occurs while writing.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo MyHandle
        Dim n As Integer, ret As Boolean, s As String
        ' The returned path is joined directly to the file name, so it must already end where the
        ' file name can follow.
        Dim sFile As String = getCFGPath()
        If sFile = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ret = True

        n = FreeFile()
        ' Output mode creates the file or overwrites an existing one, so each call replaces the
        ' whole file.
        FileOpen(n, sFile & "CAL_TKOUJIAN.DAT", OpenMode.Output)

        '扣件式脚手架的相关参数
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式规范选择", "")), 15, "#", True)) '0 扣件式规范选择
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式结构重要性系数", "")), 15, "#", True)) '1 扣件式结构重要性系数
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式动力荷载", "")), 15, "#", True)) '2 扣件式动力荷载
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式动力荷载系数", "")), 15, "#", True)) '3 扣件式动力荷载系数
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数", "")), 15, "#", True)) '4 钢管强度折减系数
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式钢管类型", "")), 15, "#", True)) '5  扣件式钢管类型
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式立杆的纵距", "")), 15, "#", True)) '6立杆的纵距
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式立杆的横距", "")), 15, "#", True)) '7立杆的横距
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式步距", "")), 15, "#", True)) '8扣件式步距
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手架布置", "")), 15, "#", True)) '9扣件式脚手架布置
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式连墙件布置", "")), 15, "#", True))  '10连墙件布置
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手架搭设高度", "")), 15, "#", True))  '11搭设高度
        ' When CheckBox1 is off, a 0.0 placeholder keeps the next values at their positions.
        If CheckBox1.Checked = True Then
            PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式双管的高度", "")), 15, "#", True))
        Else
            PrintLine(n, formatStr(0.0, 15, "#", True))
        End If
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式是否计算风载", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式基本风压", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式地面粗糙度类别", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手架类型", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式风荷载体型系数", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手板类型", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手板自重标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式栏杆档板类型", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式安全网自重标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式均布荷载标准值", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式同时施工层数", "")), 15, "#", True))
        ' A constant 1 always fills position 28, whatever Data holds.
        PrintLine(n, formatStr("1", 15, "#", True))

        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式基础底面面积", "")), 15, "#", True))
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式地基承载力标准值", "")), 15, "#", True))
        '新形式 增加 横杆布置
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式横杆布置", "")), 15, "#", True))
        '新形式增加连墙件类型
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式连墙件类型", "")), 15, "#", True))
        '新形式增加内排架距离墙体长度
        PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True))
        ' This is the second value that depends on CheckBox1; its fallback is written as 0.
        If CheckBox1.Checked = True Then
            PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式双钢管计算方法", "")), 15, "#", True))
        Else
            PrintLine(n, formatStr(0, 15, "#", True))
        End If

        If CheckBox2.Checked = True Then
            ' A stored 2 is written as 3, and any other stored value is written as is; for
            ' example, a stored 1 is written as 1. When CheckBox2 is off, 0 is written.
            If Val(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
                PrintLine(n, formatStr(3, 15, "#", True))
            Else
                PrintLine(n, formatStr(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True))
            End If
        Else
            PrintLine(n, formatStr(0, 15, "#", True))
        End If

        '需要注意的几个参数
        s = Data.getdata(Data.FindValue("扣件式荷载计算相关参数", ""))
        ' If nothing is stored, a default list of ten comma-separated values is used so that
        ' positions 37 to 46 are still written.
        If s = "" Then
            s = "1,1,6,2,3,5,0.82,10,78900,5"
        End If
        ' Fields 1 to 10 of the list are taken in order with GetSubStr and each is written on its
        ' own line, which completes a 47-line file.
        PrintLine(n, formatStr(GetSubStr(s, 1, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 2, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 3, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 4, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 5, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 6, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 7, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 8, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 9, ","), 15, "#", True))
        PrintLine(n, formatStr(GetSubStr(s, 10, ","), 15, "#", True))


        ' The file is closed before the return on success, so the handler below runs only when a
        ' jump to it occurs.
        FileClose(n)
        Return ret
MyHandle:
        ' Any error raised after On Error lands here, shows its description, closes the handle and
        ' returns False; lines already written stay in the file.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        ret = False
        FileClose(n)
        Return ret
    End Function
End Class
