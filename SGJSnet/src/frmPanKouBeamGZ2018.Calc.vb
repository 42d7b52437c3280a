' Runs the beam support frame calculation for this form. Calc copies a dependent input, validates
' with CheckData and builds the comma-separated spacing list in mstrDisSave. SaveDataToFile then
' writes every parameter, one per line, to CAL_TPANKOUBEAMNEW.DAT in the CFG folder. Calc starts
' JS.exe with argument 312 and waits for it; if its CAL_XXXX.DAT output appears,
' gclsOutPut.WriteBook produces the report and both files are deleted. Dialog handlers pass values
' through the shared global gstrReturnVal, clearing it around each use so a stale result is never
' applied.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Public Class frmPanKouBeamGZ2018
    Inherits SGJSnet.BaseForm
    Public WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Calc reads this value as the total length when it derives the first entry of the spacing
    ''' list.
    ''' </summary>
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' Sets the module flag and draws the diagram before setControl adjusts the wind-load control.
    ''' </summary>
    Private Sub frmPanKouBeamGZ2018_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化变量
        glngModSign = 1
        DrawWMFPic()
        Call setControl()
    End Sub

    ''' <summary>
    ''' calType 1 requests the table-style report; any other value goes straight to WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strExe As String, i As Integer, ii As Integer
        ' In the parallel layout the two spacings must match, so ButtonEdit3 is copied into
        ' ButtonEdit4 before UpdateData and CheckData read it.
        If ComboBoxEdit2.SelectedIndex = 1 Then
            ButtonEdit4.Text = ButtonEdit3.Text
        End If
        UpdateData(True, Me)

        gstrReturnVal = ""
        ' Validation failure stops the run before any file is written or the solver is started.
        If CheckData() = False Then
            Exit Sub
        End If

        '重画
        DrawWMFPic()
        mstrDisSave = ""
        ' mstrDisSave must be built before SaveDataToFile, which writes it when automatic
        ' adjustment is selected. For example, TextEdit23 = 1.2, TextEdit14 = 0.6 and SpinEdit3 =
        ' 3 give a first entry of 300 and two entries of Int(600 / 2) = 300, so the result is
        ' "300,300,300".
        mstrDisSave = CStr((c2dbl(TextEdit23.Text) - c2dbl(TextEdit14.Text)) * 1000 / 2)
        '增加了最后一个跨一根小梁时
        If CInt(SpinEdit3.Text) = 1 Then
            ' With a count of 1 the first entry is half the whole of TextEdit23, e.g. 1.2 gives
            ' 600. The loop below then runs zero times, so its division by zero is never reached.
            mstrDisSave = CStr(c2dbl(TextEdit23.Text) * 1000 / 2)
        End If
        For i = 1 To CInt(SpinEdit3.Text) - 1
            ' Int truncates each share, so uneven splits lose the remainder. For example, 1.0 over
            ' 3 gaps gives 333 each.
            mstrDisSave = mstrDisSave & "," & Int(c2dbl(TextEdit14.Text) * 1000 / (CInt(SpinEdit3.Text) - 1))
        Next i
        '保存数据到文件
        If SaveDataToFile() = True Then
            '找文件是否存在
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Removing the previous output first means that, after the solver runs, the file's
                ' presence shows that this run produced it.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
            '进行结构计算
            strExe = app.path() & "\JS.exe 312"
            ' Shell waits for the solver to exit; style 2 starts it minimized with focus.
            Shell(strExe, AppWinStyle.MinimizedFocus, True)
            '循环等待至其退出
            System.Threading.Thread.Sleep(500)
            ' A missing output file after the wait means the solver produced nothing, so no report
            ' is written and the input file is left in place.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                '显示计算书
                If calType = 1 Then '表格
                    If gblnTable = True Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 53, Me)
                    End If

                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 53, Me)
                End If
                If Dir(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat") <> "" Then  '删除文件
                    Kill(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")
                End If
                ' Both the input and output files are removed only after the report has been
                ' written.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each check runs even after an earlier one fails, so several messages can appear. Focus ends
    ''' on the last failing control. Val turns blank or non-numeric text into 0, which fails the
    ''' greater-than-zero checks.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim tmpVal As Integer
        CheckData = True

        If Val(TextEdit3.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit3.Focus()
            CheckData = False
        End If
        If Val(TextEdit4.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit4.Focus()
            CheckData = False
        End If
        If Val(TextEdit25.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit25.Focus()
            CheckData = False
        End If

        tmpVal = ComboBoxEdit2.SelectedIndex
        If tmpVal = 1 Then

            ' Compares the parsed numbers, not the text, so "1.2" and "1.20" count as equal.
            If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then
                MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示")
                ButtonEdit4.Focus()
                CheckData = False
            End If
        End If

        CheckData = CheckData
    End Function

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        '改基本风压时,同时改风高度变化系数
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                PopupContainerEdit8.Text = "0.4"
            Case 1
                PopupContainerEdit8.Text = "0.5"
            Case 2
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()
    End Sub

    '将数据保存到文件(输入到cfg/CAL_TPANKOUBEAMNEW.DAT)
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error jumps to ErrorHandler, which reports it, returns False and closes the
        ' file.
        On Error GoTo ErrorHandler


        Dim szPath As String
        Dim i As Integer, ii As Integer
        Dim FileNum As Integer
        Dim tmpFloor As Integer, tmpF As Integer
        Dim tmp As String

        szPath = getCFGPath()

        If szPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        Else
            SaveDataToFile = True
        End If


        '将数据保存到文件(输入到cfg/CAL_TPANKOUBEAMNEW.DAT)
        FileNum = FreeFile()
        ' OpenMode.Output replaces any earlier file. The file carries no labels, so each value is
        ' identified only by its line position. Adding, removing or reordering a line shifts every
        ' value written after it.
        FileOpen(FileNum, szPath & "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)

        '盘扣式规范选择
        PrintLine(FileNum, getdata(FindValue("盘扣式规范选择", "")))
        '盘扣式结构重要性系数
        PrintLine(FileNum, getdata(FindValue("盘扣式结构重要性系数", "")))
        '盘扣式立杆钢管材质
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆钢管材质", "")))
        '盘扣式立杆钢管外径
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆钢管外径", "")))
        '盘扣式立杆钢管壁厚
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        '盘扣式横杆钢管外径
        PrintLine(FileNum, getdata(FindValue("盘扣式横杆钢管外径", "")))
        '盘扣式横杆钢管壁厚
        PrintLine(FileNum, getdata(FindValue("盘扣式横杆钢管壁厚", "")))
        '盘扣式立杆计算长度修正系数
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆计算长度修正系数", "")))
        '盘扣式双槽钢托梁型号1
        PrintLine(FileNum, getdata(FindValue("盘扣式双槽钢托梁型号1", "")))
        '盘扣式梁底支撑龙骨长度
        PrintLine(FileNum, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        '盘扣式梁底支撑龙骨长度
        PrintLine(FileNum, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        '盘扣式支架跨数
        PrintLine(FileNum, getdata(FindValue("盘扣式支架跨数", "")))
        '盘扣式顶部竖向栏杆围挡的高度
        PrintLine(FileNum, getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))
        '盘扣式堆放荷载
        PrintLine(FileNum, getdata(FindValue("盘扣式堆放荷载", "")))
        '盘扣式钢管强度折减系数1
        PrintLine(FileNum, getdata(FindValue("盘扣式钢管强度折减系数1", "")))
        '盘扣式立杆梁跨度方向间距1
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        '盘扣式梁底支撑木方间距1
        PrintLine(FileNum, getdata(FindValue("盘扣式梁底支撑木方间距1", "")))
        '梁底是否增加承重立杆2
        PrintLine(FileNum, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)
        '盘扣式脚手架步距1
        PrintLine(FileNum, getdata(FindValue("盘扣式脚手架步距1", "")))
        '盘扣式脚手架顶层步距1
        PrintLine(FileNum, getdata(FindValue("盘扣式脚手架顶层步距1", "")))
        '盘扣式脚手架搭设高度1
        PrintLine(FileNum, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        '盘扣式脚手架搭设宽度1
        PrintLine(FileNum, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        '盘扣式立杆伸出长度1
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆伸出长度1", "")))
        '盘扣式模板自重1
        PrintLine(FileNum, getdata(FindValue("盘扣式模板自重1", "")))
        '盘扣式混凝土和钢筋自重1
        PrintLine(FileNum, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        '盘扣式梁载面宽度1
        PrintLine(FileNum, getdata(FindValue("盘扣式梁载面宽度1", "")))
        '盘扣式梁载面高度1
        PrintLine(FileNum, getdata(FindValue("盘扣式梁载面高度1", "")))

        '盘扣式板厚1
        PrintLine(FileNum, "0")
        '盘扣式施工均布荷载标准值1
        PrintLine(FileNum, getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        '盘扣式立杆钢管类型1
        PrintLine(FileNum, getdata(FindValue("盘扣式立杆钢管类型1", "")))
        '盘扣式横杆钢管类型1
        PrintLine(FileNum, getdata(FindValue("盘扣式横杆钢管类型1", "")))
        '盘扣式梁底承重立杆根数
        PrintLine(FileNum, getdata(FindValue("盘扣式梁底承重立杆根数", "")))
        '盘扣式面板厚度
        PrintLine(FileNum, getdata(FindValue("盘扣式面板厚度", "")))
        '盘扣式面板剪切强度
        PrintLine(FileNum, getdata(FindValue("盘扣式面板剪切强度", "")))
        '盘扣式面板抗弯强度
        PrintLine(FileNum, getdata(FindValue("盘扣式面板抗弯强度", "")))
        '盘扣式面板弹性模量
        PrintLine(FileNum, getdata(FindValue("盘扣式面板弹性模量", "")))
        '盘扣式木方剪切强度
        PrintLine(FileNum, getdata(FindValue("盘扣式木方剪切强度", "")))
        '盘扣式木方抗弯强度
        PrintLine(FileNum, getdata(FindValue("盘扣式木方抗弯强度", "")))
        '盘扣式木方弹性模量
        PrintLine(FileNum, getdata(FindValue("盘扣式木方弹性模量", "")))
        '主梁信息20
        MainBeam(FileNum, False)
        '计算用龙骨间距（实际间距）
        tmp = mstrDis
        '梁高梁底增加承重杆间距调整(盘扣式钢管支撑架规范)
        If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            ' Both branches write "1". Only the spacing list chosen for tmp differs: mstrDisSave
            ' from Calc for automatic adjustment, or mstrDis otherwise.
            PrintLine(FileNum, "1")
            tmp = mstrDisSave
        Else
            PrintLine(FileNum, "1")
            tmp = mstrDis
        End If
        '盘扣式梁底次龙骨根数
        PrintLine(FileNum, getdata(FindValue("盘扣式梁底次龙骨根数", "")))
        ' When the extra-pole setting parses to 2, an empty line takes the place of the spacing
        ' list, so the line count stays the same.
        If Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 2 Then
            PrintLine(FileNum, "")
        Else
            PrintLine(FileNum, tmp)
        End If
        '盘扣式梁模板支架楼板荷载计算方式(盘扣式钢管支撑架规范JGJ166-2016)
        PrintLine(FileNum, getdata(FindValue("盘扣式梁模板支架楼板荷载计算方式", "")))
        '盘扣式梁支撑梁两侧的楼板厚度
        PrintLine(FileNum, getdata(FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))
        '盘扣式梁支撑梁两侧的楼板计算长度
        PrintLine(FileNum, getdata(FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))
        '盘扣式梁两侧板底横距
        PrintLine(FileNum, getdata(FindValue("盘扣式梁两侧板底横距", "")))
        '盘扣式梁两侧板底纵距
        PrintLine(FileNum, getdata(FindValue("盘扣式梁两侧板底纵距", "")))
        '次龙骨最旁边距墙体距离
        PrintLine(FileNum, "0")
        '盘扣式木方计算方法2
        If FindValue("盘扣式木方计算方法2", "") <> -1 Then
            ' FindValue returns -1 when the parameter is absent, and "1" is then written as the
            ' default.
            PrintLine(FileNum, getdata(FindValue("盘扣式木方计算方法2", "")))
        Else
            PrintLine(FileNum, "1")
        End If

        '盘扣式基本风压
        If FindValue("盘扣式基本风压", "") = -1 Then
            ' When the wind parameters are absent, four default lines are written, matching the
            ' four lines of the other branch.
            PrintLine(FileNum, "1")
            PrintLine(FileNum, "0.2")
            PrintLine(FileNum, "0.24")
            PrintLine(FileNum, "1.2")
        Else
            '盘扣式是否计算风载
            PrintLine(FileNum, getdata(FindValue("盘扣式是否计算风载", "")))
            '盘扣式重现期风压值
            PrintLine(FileNum, getdata(FindValue("盘扣式基本风压", "")))
            '盘扣式脚手架风荷载体型系数
            PrintLine(FileNum, getdata(FindValue("盘扣式风荷载体型系数", "")))
            '盘扣式风荷载高度变化系数
            PrintLine(FileNum, getdata(FindValue("盘扣式风荷载高度变化系数", "")))
        End If

        '盘扣式支架是否算地基
        If FindValue("盘扣式支架是否算地基", "") = -1 Then
            ' When the foundation parameters are absent, four default lines are written, which
            ' keeps the later positions aligned.
            PrintLine(FileNum, "0")
            PrintLine(FileNum, "170")
            PrintLine(FileNum, "0.25")
            PrintLine(FileNum, "0.4")
        Else
            PrintLine(FileNum, getdata(FindValue("盘扣式支架是否算地基", "")))
            '盘扣式支架地基承载力标准值
            PrintLine(FileNum, getdata(FindValue("盘扣式支架地基承载力标准值", "")))
            '盘扣式支架基础底面面积
            PrintLine(FileNum, getdata(FindValue("盘扣式支架基础底面面积", "")))
            '盘扣式支架脚手架地基承载力调整系数
            PrintLine(FileNum, getdata(FindValue("盘扣式支架脚手架地基承载力调整系数", "")))
        End If
        '盘扣式脚手架搭设宽度垂直风荷载方向1
        PrintLine(FileNum, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))
        '次龙骨信息50
        SecondBeam(FileNum, False)
        FileClose(FileNum)
        ' Leaves before ErrorHandler so that a successful save keeps its True result.
        Exit Function
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' Closes the file even on failure, so a later FreeFile and FileOpen is not blocked by an
        ' open handle.
        FileClose(FileNum)
    End Function

    ''' <summary>
    ''' Button index 1 opens the wind-load parameter window. Other buttons do nothing here.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe() '风荷载参数设置窗口
        End If
    End Sub

    ''' <summary>
    ''' Called after the support-beam material picker returns. A non-empty gstrReturnVal is shown in
    ''' the popup, and the global is cleared so the next picker starts empty.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        '修改了托梁时显示托梁材料
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
        End If
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""

    End Sub

    ''' <summary>
    ''' Works like TuoLangMatter, but for the secondary keel material popup.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        '修改了次龙骨时显示次龙骨材料
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
        End If
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""

    End Sub
    Private Sub loadpic()
        Dim sys_path As String

        sys_path = app.path()
        ' Appends the folder with a backslash when the path already ends in one, and with forward
        ' slashes otherwise.
        If Strings.Right(sys_path, 1) = "\" Then
            sys_path = sys_path & "bmp\"
        Else
            sys_path = sys_path & "/bmp/"
        End If

    End Sub
    Private Sub setControl()
        ' Shown only from Load, after the diagram has been drawn.
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Clears the global before opening the modal table so that a cancelled dialog leaves
        ' ButtonEdit6 unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub

    '侧面构造布置改变
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim lsys_path As String
        Dim tmp As Integer

        '判断是否显示图示
        lsys_path = app.path()
        If Strings.Right(lsys_path, 1) = "\" Then
            lsys_path = lsys_path & "bmp\"
        Else
            lsys_path = lsys_path & "/bmp/"
        End If

        '当选择组合时
        tmp = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True '组合时
        Select Case tmp
            ' Automatic layout: the keel spacing and pole count are editable. The parameter string
            ' is rewritten so it agrees with the "软件自动调整" text placed in ButtonEdit7.
            Case 0 '自动时
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
                '21盘扣式钢管支撑架修改
            Case 1 '间排平行
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ' Disabled because Calc overwrites ButtonEdit4 with ButtonEdit3 in this layout,
                ' and CheckData requires the two to be equal.
                ButtonEdit4.Enabled = False
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
            ' Any other layout is set manually: ButtonEdit7 is locked with its current text and
            ' ComboBoxEdit3 becomes editable.
            Case Else
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                SpinEdit3.Enabled = False
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = False
                ComboBoxEdit3.Enabled = True
        End Select
        '重画
        DrawWMFPic()
        ' The diagram is redrawn and the picture refreshed so that the new layout shows at once.
        PictureEdit1.Refresh()
    End Sub

End Class
