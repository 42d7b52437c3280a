' Runs one beam-support calculation for this form. Calc takes the values from the controls, checks
' them with CheckData, and has SaveDataToFile write them in a fixed order to
' CAL_TPANKOUBEAMNEW.DAT. It then runs JS.exe and waits for it to finish. Only when JS.exe leaves
' CAL_XXXX.DAT behind is a report written; the temporary files are then deleted. The popup and
' table pickers pass their choice back through the shared gstrReturnVal, which each handler clears
' once it has read it.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPanKouBeam2018
    Inherits BaseForm

    Public WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit33 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Sets glngModSign before DrawWMFPic runs, and then has setControl disable TextEdit30 and show
    ''' the wind check box.
    ''' </summary>
    Private Sub frmPanKouBeam2018_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        Call DrawWMFPic()
        Call setControl()

    End Sub

    ''' <summary>
    ''' When calType is 1 and gblnTable is set, a message is shown in place of the report; any other
    ''' calType always writes the report. Any runtime error jumps to the handler and shows its
    ''' description.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strCal As String
        '生成参数文件

        On Error GoTo ErrorHandler
        ' For layout choice 1 or 3, ButtonEdit4 is copied from ButtonEdit3 before UpdateData, so
        ' the copied value is what gets saved. The case 1 check in CheckData then compares
        ' identical texts.
        If ComboBoxEdit2.SelectedIndex = 1 Or ComboBoxEdit2.SelectedIndex = 3 Then
            ButtonEdit4.Text = ButtonEdit3.Text
        End If
        Call UpdateData(True, Me)
        If Not CheckData() Then
            Exit Sub
        End If
        ' Clears any value left over from an earlier picker, so that no stale text is used while
        ' the picture is redrawn.
        gstrReturnVal = ""
        Call DrawWMFPic()
        If SaveDataToFile() Then
            ' Deletes the old result file before the run, so that finding it afterwards means this
            ' run produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
            strCal = app.Path & "\JS.exe 311"
            ' Shell waits for the program to finish before the 500 ms pause. With no result file,
            ' no report is produced or message shown.
            Shell(strCal, AppWinStyle.MinimizedFocus, True)
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation + vbOKOnly, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.Path & "\bmp\", app.Path & "\", 411, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.Path & "\bmp\", app.Path & "\", 411, Me, "")
                End If
                ' Once the report is written, the parameter file and the result file are deleted,
                ' so the next run starts with neither.
                If (Dir$(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat") <> "") Then Kill(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")
                If (Dir$(getCFGPath() & "yCAL_BEAM_H.WMF") <> "") Then
                End If
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Each failing check shows its message and moves focus, but checking goes on. Several messages
    ''' can therefore appear, and focus ends on the last failing field. Val turns non-numeric text
    ''' into 0, so "abc" also fails the greater-than-zero test.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim Flag As Boolean
        Flag = True
        
        If Val(Me.TextEdit3.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit3.Focus()
            Flag = False
        End If
        If Val(Me.TextEdit4.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit4.Focus()
            Flag = False
        End If
     
        If Val(Me.TextEdit25.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit25.Focus()
            Flag = False
        End If

        ' Only layout choice 1 requires the two spacings to be equal; every other choice skips
        ' this test.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 1

                If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then

                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", vbOKOnly, "提示")
                    ButtonEdit4.Focus()
                    Flag = False
                End If
        End Select

        CheckData = Flag
    End Function

    ''' <summary>
    ''' Maps choices 0, 1 and 2 to 0.4, 0.5 and 1.0. Any other index leaves the text as it is, and
    ''' the popup is closed in every case.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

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

    ''' <summary>
    ''' Writes one value per line in a fixed order that whoever reads the file must match, so lines
    ''' must never be reordered or dropped. Returns False only when no CFG path is found or an error
    ''' occurs.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        Dim strUnit As String
        Dim A As Single, B As Single
        Dim strTJDis As String
        Dim intFile As Integer
        On Error GoTo ErrorHandler
        strUnit = getCFGPath()
        If strUnit = "" Then
            MsgBox("计算错误，请先安装CFG!", vbOKOnly + vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' Set before any writing starts, so that only the error handler can turn the result into
        ' False.
        SaveDataToFile = True
        intFile = FreeFile
        FileOpen(intFile, strUnit & "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)
        '模型信息   
        PrintLine(intFile, getdata(FindValue("盘扣式规范选择", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式结构重要性系数", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式立杆钢管材质", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式立杆钢管外径", "")))     '立杆钢管外径
        PrintLine(intFile, getdata(FindValue("盘扣式立杆钢管壁厚", "")))       '立杆钢管壁厚
        PrintLine(intFile, getdata(FindValue("盘扣式横杆钢管外径", "")))      '梁模板立杆横杆钢管直径
        PrintLine(intFile, getdata(FindValue("盘扣式横杆钢管壁厚", "")))      '梁模板立杆横杆钢管壁厚


        PrintLine(intFile, getdata(FindValue("盘扣式立杆计算长度修正系数", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式双槽钢托梁型号1", ""))) '槽钢托梁

        PrintLine(intFile, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式梁两侧立杆间距", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式双槽钢上顶托间距", "")))

        PrintLine(intFile, getdata(FindValue("盘扣式支架跨数", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式堆放荷载", ""))) '堆载荷载
        PrintLine(intFile, getdata(FindValue("盘扣式钢管强度折减系数1", ""))) '钢管强度折减系数
        PrintLine(intFile, getdata(FindValue("盘扣式立杆梁跨度方向间距1", ""))) '立杆梁跨度方向间距
        PrintLine(intFile, getdata(FindValue("盘扣式梁底支撑木方间距1", ""))) '梁底支撑木方间距
        ' Writes the stored choice plus 7; for example, a stored 1 is written as 8.
        PrintLine(intFile, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)                 '梁底增加承重立杆
        '步距
        PrintLine(intFile, getdata(FindValue("盘扣式脚手架步距1", "")))
        '顶层步距
        PrintLine(intFile, getdata(FindValue("盘扣式脚手架顶层步距1", "")))
        '支架高度
        PrintLine(intFile, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        '基础宽度
        PrintLine(intFile, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        '立杆超出顶层水平杆
        PrintLine(intFile, getdata(FindValue("盘扣式立杆伸出长度1", "")))

        PrintLine(intFile, getdata(FindValue("盘扣式模板自重1", ""))) '模板自重
        PrintLine(intFile, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式梁载面宽度1", ""))) '梁宽度
        PrintLine(intFile, getdata(FindValue("盘扣式梁载面高度1", ""))) '梁高度
        ' Writes a fixed 0 at this position, in place of a form value.
        PrintLine(intFile, "0")

        PrintLine(intFile, getdata(FindValue("盘扣式施工均布荷载标准值1", ""))) '施工均布荷载标准值
        PrintLine(intFile, getdata(FindValue("盘扣式立杆钢管类型1", ""))) '立杆钢管类型
        PrintLine(intFile, getdata(FindValue("盘扣式横杆钢管类型1", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式梁底承重立杆根数", ""))) '梁底承重立杆根数

        '模板面板信息'
        PrintLine(intFile, getdata(FindValue("盘扣式面板厚度", ""))) '面板厚度
        PrintLine(intFile, getdata(FindValue("盘扣式面板剪切强度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式面板抗弯强度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式面板弹性模量", "")))

        '模板方木信息
        PrintLine(intFile, getdata(FindValue("盘扣式木方剪切强度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式木方抗弯强度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式木方弹性模量", "")))
        '主梁
        MainBeam(intFile, False)
        ' Choices 0, 1 and values outside 0 to 3 take the spacing from mstrDis. They write flag 0
        ' when the adjustment mode is "软件自动调整" and 1 for any other mode. Choices 2 and 3 always
        ' write 1.
        If Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 0 Or Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 1 Then
            strTJDis = mstrDis
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(intFile, "0")
            Else
                PrintLine(intFile, "1")
            End If
        ElseIf Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 2 Or Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 3 Then
            ' Both values are multiplied by 1000, and the spacing is split symmetrically. For
            ' example, a length of 1.2 and a spacing of 0.6 give A=1200, B=600 and "300,600".
            A = Val(getdata(FindValue("盘扣式梁底支撑龙骨长度", ""))) * 1000
            B = Val(getdata(FindValue("盘扣式双槽钢上顶托间距", ""))) * 1000
            strTJDis = (A - B) / 2 & "," & B
            PrintLine(intFile, "1")
        Else
            strTJDis = mstrDis
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(intFile, "0")
            Else
                PrintLine(intFile, "1")
            End If
        End If
        '梁底次龙骨根数
        PrintLine(intFile, getdata(FindValue("盘扣式梁底次龙骨根数", "")))

        ' The spacing string is worked out above but written only here, after the secondary joist
        ' count, to keep the file order.
        PrintLine(intFile, strTJDis)

        PrintLine(intFile, getdata(FindValue("盘扣式梁模板支架楼板荷载计算方式", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))
        PrintLine(intFile, getdata(FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(intFile, "0")
        ' FindValue returns -1 when the item is missing; in that case 1 is written in its place.
        If FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(intFile, getdata(FindValue("盘扣式木方计算方法2", "")))
        Else
            PrintLine(intFile, "1")
        End If

        ' When the wind items are missing, four fixed defaults fill the same four lines, so the
        ' file keeps its layout either way.
        If FindValue("盘扣式基本风压", "") = -1 Then
            PrintLine(intFile, "1")
            PrintLine(intFile, "0.2")
            PrintLine(intFile, "0.24")
            PrintLine(intFile, "1.2")
        Else
            PrintLine(intFile, getdata(FindValue("盘扣式是否计算风载", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式基本风压", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式风荷载体型系数", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式风荷载高度变化系数", ""))) '风荷载高度变化系数μz
        End If


        ' The same rule applies to the foundation group: a missing item means four fixed defaults
        ' are written.
        If FindValue("盘扣式支架是否算地基", "") = -1 Then
            PrintLine(intFile, "0")
            PrintLine(intFile, "170")
            PrintLine(intFile, "0.25")
            PrintLine(intFile, "0.4")

        Else
            PrintLine(intFile, getdata(FindValue("盘扣式支架是否算地基", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式支架地基承载力标准值", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式支架基础底面面积", "")))
            PrintLine(intFile, getdata(FindValue("盘扣式支架脚手架地基承载力调整系数", "")))
        End If

        PrintLine(intFile, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))
        ' SecondBeam appends the final lines, and the file is closed only after it returns.
        SecondBeam(intFile, False)
        FileClose(intFile)
        Exit Function
' Closes the file and returns False, so Calc neither starts JS.exe nor writes a report.
ErrorHandler:
        MsgBox(Err.Description, vbOKOnly + vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(intFile)

    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As ButtonPressedEventArgs)

        If e.Button.Index = 1 Then frmHeZaiParam.ShowMe()

    End Sub

    ''' <summary>
    ''' Copies the picked value into PopupContainerEdit7 only when one was returned. It then closes
    ''' the popup and clears the shared value for the next pick.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()

        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit7.Text = gstrReturnVal
        End If
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""


    End Sub


    ''' <summary>
    ''' Works the same way as TuoLangMatter, but for PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()

        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit5.Text = gstrReturnVal
        End If
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""

    End Sub

    Private Sub loadpic()
        Dim strPath As String


        strPath = app.Path

        ' Adds "bmp\" when the application path already ends in a backslash, and "/bmp/"
        ' otherwise.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
       

    End Sub

    Private Sub setControl()
        TextEdit30.Enabled = False
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the shared value, opens frmTable as a modal dialog owned by frmM, and copies a
    ''' non-empty result into ButtonEdit6.
    ''' </summary>
    Private Sub ButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub
End Class
