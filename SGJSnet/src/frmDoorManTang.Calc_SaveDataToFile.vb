' The form checks two slab inputs, writes every scaffold and load parameter line by line to
' CAL_DoorManTang.DAT in the CFG directory, and runs JS.exe with argument 201. If CAL_XXXX.DAT
' exists after that run, it builds the report and deletes both files. Calc depends on
' SlabCheckData and then SaveDataToFile succeeding before it starts the external program. The
' order of PrintLine calls in SaveDataToFile fixes the line order of the written file. The
' remaining handlers keep dependent controls in step: two combo boxes choose a coefficient for
' PopupContainerEdit4, a check box enables a group of controls, and three text edits rebuild the
' shared gstrJSJdata string.
Imports UniteText
Imports DevExpress.XtraEditors.Controls
Imports System.Threading

Partial Public Class frmDoorManTang
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Calc runs its steps in a fixed order: UpdateData, validation, writing the input file,
    ''' removing any old result file, running the calculator, then producing output. calType 1 with
    ''' gblnTable set goes to ShowOut; every other combination goes to gclsOutPut.WriteBook with the
    ''' same arguments.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim str_reg_code As String
        Dim sInfo As String
        Dim AllCnStr As String
        Dim str_data As String
        Dim errFlag As Boolean
        Dim strExec As String
        str_data = ""
        sInfo = ""


        UpdateData(True, Me)
        ' When validation fails, Calc returns without writing anything; SlabCheckData has already
        ' shown its own message.
        If SlabCheckData() = False Then
            Exit Sub
        End If
        If SaveDataToFile() = True Then
            ' Any leftover CAL_XXXX.DAT is deleted before the run because the later Dir check
            ' treats the file's presence as proof that this run produced output. A stale file
            ' would otherwise trigger a report.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

            ' The executable path and its argument 201 are combined into one command string, which
            ' is handed to Shell.
            strExec = app.path() & "\JS.exe 201"
            Shell(strExec, AppWinStyle.MinimizedFocus, True)
            ' Shell is started with Wait set to True, so Calc continues once the calculator exits.
            ' After the fixed 500 ms pause, the report is built only if CAL_XXXX.DAT already
            ' exists. Otherwise Calc ends without any message.
            Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    If gblnTable Then
                        ' 输入归档信息
                        str_reg_code = "20043" '序列号
                        ' ShowOut receives the fixed code "20043" and the still-empty sInfo.
                        ShowOut(GetProInfo, str_reg_code, sInfo)
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 281&, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 281&, Me, "")
                End If

                ' Windows file names are case-insensitive, so this name matches the
                ' CAL_DoorManTang.DAT that SaveDataToFile writes. Both files are removed only
                ' after a report has been produced.
                Kill(getCFGPath() & "CAL_DoorManTang.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        Else
            ' This branch runs when SaveDataToFile returns False, and it shows the current
            ' Err.Description.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        End If
    End Sub
    ''' <summary>
    ''' The result starts as True, and each failed rule shows a message, moves focus to its control
    ''' and sets it to False. Both rules are always checked, so two messages can appear, and focus
    ''' then ends on FLWidthRatio.
    ''' </summary>
    Private Function SlabCheckData() As Boolean

        '开始对所有数据进行验证
        SlabCheckData = True

        ' Val reads the leading number of the text. "1.5" fails, "abc" gives 0 and fails, and "2"
        ' passes.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If

        ' The comparison is numeric. A short side of 6 against a long side of 4 fails, while equal
        ' values pass.
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If


    End Function
 
    ''' <summary>
    ''' Each of these three combo handlers forwards to Combo1Click with its own fixed argument: 2, 3
    ''' or 5.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Combo1Click(2)
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Combo1Click(3)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Combo1Click(5)
    End Sub
    ''' <summary>
    ''' The base MuFangSel is overridden with no action for this form.
    ''' </summary>
    Public Overrides Sub MuFangSel()

    End Sub

    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        frmMatterSelect.ShowMe()

    End Sub

    ''' <summary>
    ''' All six controls follow the check box state together, so unchecking it disables the whole
    ''' group.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        Label36.Enabled = CheckEdit1.Checked
        Label35.Enabled = CheckEdit1.Checked
        Label34.Enabled = CheckEdit1.Checked
        ButtonEdit3.Enabled = CheckEdit1.Checked
        TextEdit23.Enabled = CheckEdit1.Checked
        PopupContainerEdit4.Enabled = CheckEdit1.Checked
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before frmTable is shown modally, so only a value set during this
    ''' dialog is copied into ButtonEdit3. An empty result leaves the current text unchanged.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    ''' <summary>
    ''' Going by the Handles clauses, this handler runs when ComboBoxEdit9 changes, and the one
    ''' named after ComboBoxEdit9 runs when ComboBoxEdit7 changes.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        GetXisu_MB()
    End Sub
    ''' <summary>
    ''' The coefficient is chosen from both combos. ComboBoxEdit7 index 0 gives 0.8 when
    ''' ComboBoxEdit9 is 0, otherwise 0.4. Index 1 gives 0.9 or 0.5. Index 2 gives 1.0 whatever
    ''' ComboBoxEdit9 holds. Any other index, such as -1, leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_MB()

        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                If ComboBoxEdit9.SelectedIndex = 0 Then
                    PopupContainerEdit4.Text = "0.8"
                Else
                    PopupContainerEdit4.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit9.SelectedIndex = 0 Then
                    PopupContainerEdit4.Text = "0.9"
                Else
                    PopupContainerEdit4.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit4.Text = "1.0"
        End Select
        ' The popup is closed whether or not a value was set.
        PopupContainerEdit4.ClosePopup()
    End Sub
    ''' <summary>
    ''' ComboBoxEdit9 is re-enabled first so that an earlier lock from index 2 is undone. Index 2
    ''' then forces ComboBoxEdit9 back to 0 and locks it, because GetXisu_MB ignores it in that
    ''' case.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ComboBoxEdit9.Enabled = True
        If ComboBoxEdit7.SelectedIndex = 2 Then
            ComboBoxEdit9.SelectedIndex = 0
            ComboBoxEdit9.Enabled = False
        End If
        GetXisu_MB()
    End Sub
    ''' <summary>
    ''' Each value is fetched with FindValue, passed through getdata, and written with formatStr
    ''' using 15 and "#", one PrintLine per value. Inserting, removing or reordering a line shifts
    ''' every later line of the file. Any runtime error jumps to error_, which shows the message,
    ''' returns False and closes the file.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo error_
        Dim FileNumber As Integer
        Dim strcfg As String
        '得到计算目录
        strcfg = getCFGPath()

        ' The function exits here before the result is set to True, so it returns False.
        If strcfg = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        SaveDataToFile = True

        ' FreeFile supplies a file number that is not in use, so this file does not clash with
        ' other open files.
        FileNumber = FreeFile() ' 取得空闲文件。
        ' OpenMode.Output creates the file or replaces an existing one, so no earlier parameters
        ' survive.
        FileOpen(FileNumber, strcfg & "CAL_DoorManTang.DAT", OpenMode.Output)
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架规范选择", "")), 15, "#", True))       '1 标准规范选择
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架支撑形式", "")), 15, "#", True))   '2 门架支撑形式
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架类型", "")), 15, "#", True))       '3 门架类型
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架的几何尺寸ho", "")), 15, "#", True))       '5 门架几何尺寸 ho ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架的几何尺寸b", "")), 15, "#", True))       '5 门架几何尺寸 b ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架的几何尺寸h1", "")), 15, "#", True))       '5 门架几何尺寸 h1 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架的几何尺寸b1", "")), 15, "#", True))       '5 门架几何尺寸 b1 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架门架的几何尺寸h2", "")), 15, "#", True))       '5 门架几何尺寸 h2 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架步距", "")), 15, "#", True))       '5 门架几何尺寸 步距 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架跨距", "")), 15, "#", True))       '6 跨距 ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架每榀门架之间的距离", "")), 15, "#", True))       '每榀门架之间的距离
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架脚手架的搭设高度", "")), 15, "#", True))       '7 脚手架的搭设高度  ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架总榀数", "")), 15, "#", True))       '4 总榀数  ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架栏杆围挡高度", "")), 15, "#", True))       '7 围挡高度 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架立杆钢管类型", "")), 15, "#", True))       '13 立杆钢管类型
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架加强杆的钢管类型", "")), 15, "#", True))       '14 加强杆的钢管类型
        ' A constant 1 fills this line so that the following lines keep their positions.
        PrintLine(FileNumber, formatStr(1, 15, "#", True))                          '15 加固杆的钢管类型 参数未删除 存数据16个 同下面所需
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置基本风压", "")), 15, "#", True))       '18 荷载及内力计算参数 基本风压 ----------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置风荷载高度变化系数", "")), 15, "#", True))       '19 荷载及内力计算参数 风荷载高度变化系数 -------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置风荷载体型系数", "")), 15, "#", True))       '20 荷载及内力计算参数 风荷载体型系数 -------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置交叉支撑", "")), 15, "#", True))       '21 荷载及内力计算参数 交叉支撑 ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置水平架设置步", "")), 15, "#", True))       '22 荷载及内力计算参数 水平架 --------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置水平架设置设", "")), 15, "#", True))       '22 荷载及内力计算参数 水平架 --------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置脚手板设置步", "")), 15, "#", True))       '23 荷载及内力计算参数 脚手板 --------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置脚手板设置设", "")), 15, "#", True))       '23 荷载及内力计算参数 脚手板 --------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置连接棒", "")), 15, "#", True))       '24 荷载及内力计算参数 连接棒 -------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置锁臂", "")), 15, "#", True))       '25 荷载及内力计算参数 锁臂 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置固定底座", "")), 15, "#", True))       '26 荷载及内力计算参数 固定底座 ------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置可调底座", "")), 15, "#", True))       '27 荷载及内力计算参数 可调底座 -------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置可调托座", "")), 15, "#", True))       '28 荷载及内力计算参数 可调托座 ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置梯型架", "")), 15, "#", True))       '29 荷载及内力计算参数 梯型架 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置窄型架", "")), 15, "#", True))       '30 荷载及内力计算参数 窄型架 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置承托架", "")), 15, "#", True))       '31 荷载及内力计算参数 承托架 ---------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置梯子", "")), 15, "#", True))       '32 荷载及内力计算参数 梯子 -----------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑外径壁厚", "")), 15, "#", True))       '33 荷载及内力计算参数 剪刀撑外径壁厚 --------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑设置步", "")), 15, "#", True))       '34 荷载及内力计算参数 剪刀撑 --------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑设置设", "")), 15, "#", True))       '34 荷载及内力计算参数 剪刀撑 --------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆类型", "")), 15, "#", True))       '35 荷载及内力计算参数 水平加固杆类型 ----------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆设置步", "")), 15, "#", True))       '36 荷载及内力计算参数 水平加固杆 ----------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆设置设", "")), 15, "#", True))       '36 荷载及内力计算参数 水平加固杆 ----------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置每跨内直角扣件", "")), 15, "#", True))       '37 荷载及内力计算参数 每跨内直角扣件 ------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置每跨内旋转扣件", "")), 15, "#", True))       '38 荷载及内力计算参数 每跨内旋转扣件 ---------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置附件安全网重量", "")), 15, "#", True))       '39 荷载及内力计算参数 附件安全网重量 --------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置栏杆重量", "")), 15, "#", True))       '39 荷载及内力计算参数 栏杆重量 --------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置活荷载施工荷载均布标准", "")), 15, "#", True))       '40 荷载及内力计算参数 活荷载施工荷载均布标准 -------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("门架荷载参数设置同时施工层数", "")), 15, "#", True))       '41 荷载及内力计算参数 同时施工层数 ----------------------------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架一榀门架承载力修正系数", "")), 15, "#", True))       '66 门架承载力修正系数 ----------------------
        PrintLine(FileNumber, formatStr(getdata(FindValue("满堂架门架结构重要性系数", "")), 15, "#", True))       '67 结构重要系数 ------------------------------
        ' When the foundation check value equals True, four fixed values (0, 170, 0.25, 0.4) are
        ' written. Otherwise the check value and three foundation parameters are looked up. Both
        ' branches write exactly four lines, so the slab lines after them stay at the same
        ' positions.
        If FindValue("门架是否验算地基承载力", "") = True Then
            PrintLine(FileNumber, formatStr("0", 15, "#", True))
            PrintLine(FileNumber, formatStr("170", 15, "#", True))
            PrintLine(FileNumber, formatStr("0.25", 15, "#", True))
            PrintLine(FileNumber, formatStr("0.4", 15, "#", True))

        Else
            PrintLine(FileNumber, formatStr(getdata(FindValue("门架是否验算地基承载力", "")), 15, "#", True))
            PrintLine(FileNumber, formatStr(getdata(FindValue("门架地基参数地基承载力标准值", "")), 15, "#", True))
            PrintLine(FileNumber, formatStr(getdata(FindValue("门架地基参数基础底面扩展面积", "")), 15, "#", True))
            PrintLine(FileNumber, formatStr(getdata(FindValue("门架地基参数地基承降低系数", "")), 15, "#", True))


        End If
        ' 楼板验算
        PrintLine(FileNumber, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))

        ' The steel grade is written one higher than its stored value: 0 becomes 1, and 2 becomes
        ' 3.
        PrintLine(FileNumber, formatStr(Val(getdata(FindValue("钢筋级别", ""))) + 1, 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(FileNumber, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))


        ' The normal path closes the file and exits before the error_ label, so the handler code
        ' never runs after a successful write.
        FileClose(FileNumber)
        Exit Function

error_:
        ' The error message is shown here, and Calc's error branch shows Err.Description again.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' FileClose is still called so that the file number is released even when the write stops
        ' partway.
        FileClose(FileNumber)
    End Function

    Private Sub RadioGroup2_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub PopupContainerEdit5_Popup(sender As Object, e As EventArgs)
        If m_fLiveL_XiShu = 1.4 Then
        End If
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each of the three text edits rebuilds gstrJSJdata from all three current texts plus a
    ''' trailing 1. For example, 3, 4.5 and 2 give "3,4.5,2,1", so the string always reflects the
    ''' latest value of every field.
    ''' </summary>
    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged

        gstrJSJdata = TextEdit1.Text & "," & TextEdit2.Text & "," & TextEdit3.Text & ",1"
    End Sub

    Private Sub TextEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit3.EditValueChanged

        gstrJSJdata = TextEdit1.Text & "," & TextEdit2.Text & "," & TextEdit3.Text & ",1"
    End Sub

    Private Sub TextEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit2.EditValueChanged
        gstrJSJdata = TextEdit1.Text & "," & TextEdit2.Text & "," & TextEdit3.Text & ",1"
    End Sub

    ''' <summary>
    ''' This opens the structural coefficient dialog, passing 0 to ShowMe.
    ''' </summary>
    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

  
End Class
