Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmKouJianJSJ
    Inherits BaseForm

    ''' <summary>
    ''' Returns True when both the line-by-line file and the keyed entries are written, and False
    ''' when the path is empty or any runtime error occurs. Each value's meaning is given only by
    ''' its line position, so inserting, removing or reordering a PrintLine shifts every later
    ''' value.
    ''' </summary>
    Private Function y_SaveDataToFile() As Boolean
        Dim ObjIniFile As New WINIF
        ' Any runtime error from here on jumps to ErrorHand, which reports it, returns False and
        ' closes the file number.
        On Error GoTo ErrorHand

        ' An empty configuration path stops the save before any file is opened or truncated.
        Dim strPath As String = getCFGPath()
        If strPath = "" Then
            MsgBox("CFG计算错误，请先检查安装路径!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        Dim strDataInit As String
        Dim blnreturn = True

        Dim lngf As Integer
        ' FreeFile supplies an unused file number, and OpenMode.Output recreates the file, so
        ' earlier content is replaced rather than appended to.
        lngf = FreeFile()
        FileOpen(lngf, IO.Path.Combine(strPath, "CAL_TKOUJIAN.ini"), OpenMode.Output)

        '保存截面数据文件
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式规范选择", "")), 15, "#", True))

        ' Every value goes through formatStr with the same arguments (15, "#", True), so all lines
        ' share one layout.
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式结构重要性系数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式动力荷载", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式动力荷载系数", "")), 15, "#", True))

        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式钢管类型", "")), 15, "#", True))

        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式立杆的纵距", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式立杆的横距", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式步距", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手架布置", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式连墙件布置", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手架搭设高度", "")), 15, "#", True))
        ' The double-tube height is written only when CheckBox1 is ticked; otherwise a 0 holds its
        ' place, so the line count stays fixed.
        If Me.CheckBox1.Checked Then
            PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式双管的高度", "")), 15, "#", True))
        Else
            PrintLine(lngf, formatStr(0, 15, "#", True))
        End If

        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式是否计算风载", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式基本风压", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式地面粗糙度类别", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手架类型", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式风荷载体型系数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手板类型", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手板自重标准值", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式栏杆档板类型", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式安全网自重标准值", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式均布荷载标准值", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式同时施工层数", "")), 15, "#", True))
        ' A literal 1 is written at this position whatever the user entered.
        PrintLine(lngf, formatStr("1", 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式基础底面面积", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式地基承载力标准值", "")), 15, "#", True))
        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式横杆布置", "")), 15, "#", True))

        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式连墙件类型", "")), 15, "#", True))

        PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True))

        ' This uses the same CheckBox1 condition as the double-tube height: the calculation method
        ' is written only when it is ticked, and 0 otherwise.
        If Me.CheckBox1.Checked Then
            PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式双钢管计算方法", "")), 15, "#", True))
        Else
            PrintLine(lngf, formatStr(0, 15, "#", True))
        End If
        ' With CheckBox2 ticked, a stored value of 2 is written as 3 and any other value is
        ' written unchanged, so "2" gives 3 and "1" gives 1. With CheckBox2 cleared, 0 is written.
        If Me.CheckBox2.Checked Then
            If Val(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
                PrintLine(lngf, formatStr(3, 15, "#", True))
            Else
                PrintLine(lngf, formatStr(Data.getdata(Data.FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True))
            End If
        Else
            PrintLine(lngf, formatStr(0, 15, "#", True))
        End If
        ' This is a comma-separated list of ten load parameters; when nothing is stored, the
        ' built-in default list is used, so the ten lines below are never drawn from an empty
        ' string.
        Dim strParameter As String = Data.getdata(Data.FindValue("扣件式荷载计算相关参数", ""))
        If strParameter = "" Then
            strParameter = "1,1,6,2,3,5,0.82,10,78900,5"
        End If
        ' Positions 1 to 10 of the list, split on commas, are written in order, one per line.
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 1, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 2, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 3, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 4, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 5, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 6, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 7, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 8, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 9, ","), 15, "#", True))
        PrintLine(lngf, formatStr(GetSubStr(strParameter, 10, ","), 15, "#", True))

        '关闭数据文件
        FileClose(lngf)

        ' The keyed writes happen only after FileClose, so the sequential lines are complete
        ' before section entries are added to the same file.
        ObjIniFile.Fname = IO.Path.Combine(strPath, "CAL_TKOUJIAN.ini")

        ObjIniFile.Lpname = "FRAME"
        ' FindValue returning -1 marks a missing key, and in that case a default ("0" here) is
        ' written. The sequential lines above do not make this check.
        If Data.FindValue("扣件式规范选择", "") = -1 Then
            strDataInit = "0"
        Else
            strDataInit = Data.getdata(Data.FindValue("扣件式规范选择", ""))
        End If
        ObjIniFile.WriString("nGuifan", strDataInit)

        ' Under LOAD, the importance and tube-strength coefficients default to "1.0" and the two
        ' dynamic-load values default to "0.0" when their keys are missing.
        ObjIniFile.Lpname = "LOAD"
        If Data.FindValue("扣件式结构重要性系数", "") = -1 Then
            strDataInit = "1.0"
        Else
            strDataInit = Data.getdata(Data.FindValue("扣件式结构重要性系数", ""))
        End If
        ObjIniFile.WriString("fImpCoff", strDataInit)
        If Data.FindValue("钢管强度折减系数", "") = -1 Then
            strDataInit = "1.0"
        Else
            strDataInit = Data.getdata(Data.FindValue("钢管强度折减系数", ""))
        End If
        ObjIniFile.WriString("fTubeStressCoff", strDataInit)
        '计算动载
        If Data.FindValue("扣件式动力荷载", "") = -1 Then
            strDataInit = "0.0"
        Else
            strDataInit = Data.getdata(Data.FindValue("扣件式动力荷载", ""))
        End If
        ObjIniFile.WriString("fDynamicLoad", strDataInit)                                   '动力荷载标准值
        If Data.FindValue("扣件式动力荷载系数", "") = -1 Then
            strDataInit = "0.0"
        Else
            strDataInit = Data.getdata(Data.FindValue("扣件式动力荷载系数", ""))
        End If
        ObjIniFile.WriString("fDynamicLoadCoff", strDataInit)                               '动力荷载系数
        ObjIniFile = Nothing            '清空对象
        Return blnreturn
' This label is reached only through On Error, because the Return above exits on the normal path.
ErrorHand:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        y_SaveDataToFile = False
        FileClose(lngf)
    End Function

    ''' <summary>
    ''' Only the button at index 1 opens the load-parameter form; other buttons on the editor do
    ''' nothing here.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    ''' <summary>
    ''' The extra button is hidden on every change and shown again only for index 2. Choosing index
    ''' 2 also opens the parameter form at once.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        DirectCast(ComboBoxEdit1.Properties, RepositoryItemButtonEdit).Buttons(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            DirectCast(ComboBoxEdit1.Properties, RepositoryItemButtonEdit).Buttons(1).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the table dialog opens, so a dialog that sets nothing (for
    ''' example one that is cancelled) leaves ButtonEdit1's text unchanged.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub

    ''' <summary>
    ''' Refills ComboBoxEdit15 with usage categories for the selected standard: indexes 0 and 2
    ''' share one list, index 3 has its own, and every other index uses a third list. The
    ''' dynamic-load inputs are enabled only for index 2.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Dim cbeitems = ComboBoxEdit15.Properties.Items
        cbeitems.Clear()
        If ComboBoxEdit9.SelectedIndex = 0 Or ComboBoxEdit9.SelectedIndex = 2 Then
            cbeitems.Add("砌筑工程作业")
            cbeitems.Add("其他主体结构工程作业")
            cbeitems.Add("装饰装修作业")
            cbeitems.Add("防护")
            cbeitems.Add("其他")
        ElseIf ComboBoxEdit9.SelectedIndex = 3 Then
            cbeitems.Add("混凝土、砌筑工程作业")
            cbeitems.Add("装饰装修工程作业")
            cbeitems.Add("普通钢结构脚手架作业")
            cbeitems.Add("轻型钢结构及空间网格结构脚手架作业")
            cbeitems.Add("防护作业")
        Else
            cbeitems.Add("装修脚手架")
            cbeitems.Add("混凝土、砌筑结构脚手架")
            cbeitems.Add("轻型钢结构及空间网格结构脚手架")
            cbeitems.Add("普通钢结构脚手架")
            cbeitems.Add("其他用途脚手架")
        End If
        If ComboBoxEdit9.SelectedIndex = 2 Then
            '扣件式动力荷载加载
            g_dynamicLoad.Enabled = True
            g_dynamicCoeff.Enabled = True
        Else
            g_dynamicLoad.Enabled = False
            g_dynamicCoeff.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit15 with the same five entries as the index 0/2 branch of ComboBoxEdit9's
    ''' handler.
    ''' </summary>
    Private Sub SetCombo()
        Dim cbeitems = ComboBoxEdit15.Properties.Items
        cbeitems.Clear()
        cbeitems.Add("砌筑工程作业")
        cbeitems.Add("其他主体结构工程作业")
        cbeitems.Add("装饰装修作业")
        cbeitems.Add("防护")
        cbeitems.Add("其他")
    End Sub

    ''' <summary>
    ''' Sets the uniform load value from the pair (standard index, usage index). For example,
    ''' standard 3 with usage 2 gives "3.0", and standard 1 with usage 4 falls to Case Else and
    ''' gives "2.5". The popup is closed afterwards so the new value is shown directly.
    ''' </summary>
    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        Dim ua, ub, uc As Integer
        If ComboBoxEdit9.SelectedIndex = 0 Or ComboBoxEdit9.SelectedIndex = 2 Then
            Select Case ComboBoxEdit15.SelectedIndex
                Case 0
                    PopupContainerEdit3.Text = "3.0"
                Case 1, 2
                    PopupContainerEdit3.Text = "2.0"
                Case 3
                    PopupContainerEdit3.Text = "1.0"
                Case Else
                    PopupContainerEdit3.Text = "2.5"
            End Select
        ElseIf ComboBoxEdit9.SelectedIndex = 3 Then
            Select Case ComboBoxEdit15.SelectedIndex
                Case 0
                    PopupContainerEdit3.Text = "3.0"
                Case 1
                    PopupContainerEdit3.Text = "2.0"
                Case 2
                    PopupContainerEdit3.Text = "3.0"
                Case 3
                    PopupContainerEdit3.Text = "2.0"
                Case Else
                    PopupContainerEdit3.Text = "1.0"
            End Select
        Else
            Select Case ComboBoxEdit15.SelectedIndex
                Case 0
                    PopupContainerEdit3.Text = "2.0"
                Case 1
                    PopupContainerEdit3.Text = "3.0"
                Case 2
                    PopupContainerEdit3.Text = "2.0"
                Case 3
                    PopupContainerEdit3.Text = "3.0"
                Case Else
                    PopupContainerEdit3.Text = "2.5"
            End Select
        End If
        PopupContainerEdit3.ClosePopup()
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    ''' <summary>
    ''' TextEdit3 and ComboBoxEdit2 are usable only while CheckBox1 is ticked, which is the same
    ''' condition the save uses for the double-tube lines.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            TextEdit3.Enabled = True
            ComboBoxEdit2.Enabled = True
        Else
            TextEdit3.Enabled = False
            ComboBoxEdit2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clearing CheckBox2 also resets ComboBoxEdit1 to index 0. If that changes the index,
    ''' ComboBoxEdit1's own handler then hides its parameter button.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            ComboBoxEdit1.Enabled = True
        Else
            ComboBoxEdit1.Enabled = False
            ComboBoxEdit1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The hint about crossbar layout appears for any editor button except the drop-down button.
    ''' </summary>
    Private Sub Combo_SetType_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Combo_SetType.ButtonClick
        If e.Button.Kind.ToString = "Combo" Then
        Else
            MsgBox("南方地区通常采用小横杆上铺设大横杆的方式(脚手板垂直于墙面铺设)；" & vbCrLf & "北方相反，传力方式各不同，具体根据当地情况选择进行计算。", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub Combo_SetType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_SetType.SelectedIndexChanged
        SetContorl()
    End Sub

    ''' <summary>
    ''' When Combo_JSJ is at index 0, the wall-tie type is forced to 5, the wall distance is
    ''' disabled, and the set type is locked at 0. Any other index re-enables these and sets the
    ''' wall-tie type to 0. Setting Combo_SetType here can re-enter this method through its handler;
    ''' the nested call assigns the same values. The number label then follows the set type.
    ''' </summary>
    Private Sub SetContorl()
        If Combo_JSJ.SelectedIndex = 0 Then
            Combo_WithWallType.SelectedIndex = 5
            Label_WallDist.Enabled = False
            Txt_WallDist.Enabled = False
            Label_Lb.Text = "立杆到墙的距离(m)"
            Combo_SetType.SelectedIndex = 0
            Combo_SetType.Enabled = False
        Else
            Combo_WithWallType.SelectedIndex = 0
            Label_WallDist.Enabled = True
            Txt_WallDist.Enabled = True
            Label_Lb.Text = "立杆横距或排距(m)"
            Combo_SetType.Enabled = True
        End If
        If Combo_SetType.SelectedIndex = 0 Then
            Label_Num.Text = "大横杆上主节点间小横杆根数"
        Else
            Label_Num.Text = "小横杆上主节点间大横杆根数"
        End If
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        SetContorl()
    End Sub

    Private Sub Txt_High_EditValueChanged(sender As Object, e As EventArgs) Handles Txt_High.EditValueChanged
        ' gstrJSJdata is rebuilt the same way by all four handlers, in the order height, Lb, h,
        ' tube-type index. For example, texts 20, 1.05 and 1.8 with tube index 0 give
        ' "20,1.05,1.8,0".
        gstrJSJdata = Txt_High.Text & "," & Txt_Lb.Text & "," & Txt_h.Text & "," & Combo_TubeType.SelectedIndex
    End Sub

    Private Sub Txt_Lb_EditValueChanged(sender As Object, e As EventArgs) Handles Txt_Lb.EditValueChanged
        gstrJSJdata = Txt_High.Text & "," & Txt_Lb.Text & "," & Txt_h.Text & "," & Combo_TubeType.SelectedIndex
    End Sub

    Private Sub Txt_h_EditValueChanged(sender As Object, e As EventArgs) Handles Txt_h.EditValueChanged
        gstrJSJdata = Txt_High.Text & "," & Txt_Lb.Text & "," & Txt_h.Text & "," & Combo_TubeType.SelectedIndex
    End Sub

    Private Sub Combo_TubeType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_TubeType.SelectedIndexChanged
        gstrJSJdata = Txt_High.Text & "," & Txt_Lb.Text & "," & Txt_h.Text & "," & Combo_TubeType.SelectedIndex
    End Sub

    ''' <summary>
    ''' Val of empty or non-numeric text is 0, so a blank importance coefficient also fails the 0.9
    ''' minimum, and focus moves to that box.
    ''' </summary>
    Private Function CheckDataList() As Boolean
        Dim blnReturn As Boolean = True
        If Val(TextEdit1.Text) < 0.9 Then
            MsgBox("结构重要性系数不能小于0.9")
            TextEdit1.Focus()
            blnReturn = False
        End If
        Return blnReturn
    End Function

    ''' <summary>
    ''' TextEdit4 accepts input only while CheckBox3 is ticked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            TextEdit4.Enabled = True
        Else
            TextEdit4.Enabled = False
        End If
    End Sub

    Private Sub Combo_JSJ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_JSJ.SelectedIndexChanged
        SetContorl()
    End Sub

    ''' <summary>
    ''' The module flag is set before the loading helpers run. The four group panels are then moved
    ''' onto LGroupControl6's position and hidden, so that only one panel occupies that area.
    ''' </summary>
    Private Sub frmLianQ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        glngModSign = 1
        LLoadCombo()
        Lloadpic()
        LComboClick()
        LmatCalculation()
        LGroupControl3.Location = LGroupControl6.Location    '3个规范控件的可见移到一起
        LGroupControl3.Visible = False
        LGroupControl4.Location = LGroupControl6.Location
        LGroupControl4.Visible = False
        LGroupControl7.Location = LGroupControl6.Location
        LGroupControl7.Visible = False
        LGroupControl8.Location = LGroupControl6.Location
        LGroupControl8.Visible = False
        '风荷载
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
        Wind_JSJ1.PopupContainerEdit3.Text = 0.3                   '基本风压
        Wind_JSJ1.PopupContainerEdit1.Text = 1                     '风压高度变化系数
        Wind_JSJ1.PopupContainerEdit2.Text = 1.28                  '风荷载体型系数
        Dim pSign As Drawing.Point
    End Sub
End Class
